' Runs the login dialog. It checks the selected user and password, records the chosen database
' name in the ini file, checks that the server and database can be reached, and then opens the
' database connection. OK_Click calls isNetwork接続OK, which resolves the server name, checks the
' SQL Server services or the network, makes sure the target database exists (offering to create
' it), and then renews the ADO connection. The user list is filled only on request: btnユーザー名取得
' runs the same connection check, and makeComboログインユーザー名 then builds the list from the staff table
' through makeログインユーザ_リスト. State is shared through the PropIni server and database names and the
' "MSEE" ini entries "db" and "db1".."db50". Two form fields matter across calls: isIgonerPing,
' and IsSqlUpgrading, which FormClosing reads.
Imports FCLib
Imports System.Text

Public Partial Class dログイン

    ''' <summary>
    ''' Set to True when the user chooses to force a connection after a ping failure; from then on,
    ''' isNetwork接続OK skips the ping for the life of this dialog.
    ''' </summary>
    Private isIgonerPing As Boolean = False
    ''' <summary>
    ''' Set just before the dialog closes itself for an unfinished storage migration, so FormClosing
    ''' closes without asking; it is public so the caller can tell this close apart from a cancel.
    ''' </summary>
    Public IsSqlUpgrading As Boolean = False

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click

        ' Only an item chosen from the list counts; text typed into the combo leaves SelectedIndex
        ' at -1 and is rejected.
        If cmbユーザ名.SelectedIndex < 0 Then
            MsgBox("ユーザーが選択されていません。 " & vbCrLf & "※ ユーザー名の右横にある「再取得」ボタンを押すと" & vbCrLf & "　 ユーザーの一覧が表示されます。")
            Exit Sub
        End If

        Dim データベース名 As String

        ' An empty database name leaves the ini file and the edition flags untouched.
        If "" <> cmbデータベース名.Text Then

            データベース名 = cmbデータベース名.Text

            fc.IniFc.PutString("MSEE", "db", データベース名)
            PropRes.SQL_DbName = ""

            ' The combo is enabled only when makeCmbデータベース名 found at least one "dbN" ini entry, so
            ' edition flags and history slots are updated only in that case.
            If cmbデータベース名.Enabled Then


                ' Tests run in this order and only ever set a flag to True, never clear one. For
                ' example, "X_老健版" sets Is老健版, while "X_生活_老健" stops at the second test and sets
                ' Is生活介護版.
                If 0 < InStr(データベース名, "生活介護") Then
                    fc.Is生活介護版 = True
                ElseIf 0 < InStr(データベース名, "生活_") Then
                    fc.Is生活介護版 = True
                ElseIf 0 < InStr(データベース名, "老健") Then
                    fc.Is老健版 = True
                ElseIf 0 < InStr(データベース名, "特養") OrElse 0 < InStr(データベース名, "小特") Then
                    fc.Is特養版 = True
                End If


                ' Scans db1..db50 once, remembering the first empty slot; a case-insensitive match
                ' with an existing entry resets the slot to 0 so the name is not stored twice.
                ' Example: db1="A", db2="" and db3="b", with the name "B" selected, gives a match
                ' at 3 and nothing is written; with the name "C" and no match, "C" goes into db2.
                ' When all 50 slots are filled, nothing is written.
                Dim i空きDB番号 As Integer = 0
                For i As Integer = 1 To 50
                    Dim db名 As String = fc.IniFc.GetString("MSEE", "db" & i)
                    If "" = db名 AndAlso 0 = i空きDB番号 Then
                        i空きDB番号 = i
                    End If
                    If UCase(db名) = UCase(データベース名) Then
                        i空きDB番号 = 0
                        Exit For
                    End If
                Next
                If 0 < i空きDB番号 Then
                    fc.IniFc.PutString("MSEE", "db" & i空きDB番号, データベース名)
                End If
            End If

        End If

        ' With Shift held, maintenance runs unless the password is the login-count-clear password
        ' or the special literal. The forced column-check flag is raised only for the
        ' DoMaintenance call and lowered right after, and all of this happens before any network
        ' check.
        If My.Computer.Keyboard.ShiftKeyDown() Then
            If RunTOP画面.Getログインユーザー数クリア_パスワード() = PasswordTextBox.Text Then
            Else
                If "!""""###" <> PasswordTextBox.Text Then
                    MsgBox("ログイン後、DBのメンテナンスを行います")
                    mMaintenance.Is強制DBカラム更新チェック = True
                    mMaintenance.DoMaintenance(Nothing, Nothing, False)
                    mMaintenance.Is強制DBカラム更新チェック = False
                End If
            End If
        End If


        ' LenB counts double-byte characters as 2, so any difference from Len means the password
        ' holds full-width characters; the user can still go on.
        If fc.s文字関係.LenB(PasswordTextBox.Text) <> Len(PasswordTextBox.Text) Then
            If MsgBoxResult.No = MsgBox("パスワードに全角文字が含まれてます。" & vbCr & "続行しますか？", MsgBoxStyle.YesNo) Then
                Exit Sub
            End If
        End If

        Dim IsSQL起動 As Boolean = False

        ' The Using block puts the wait cursor back even when the connection check fails or
        ' throws.
        Using カーソル As New cWaitカーソル(Me, True)
            If isNetwork接続OK() Then


                Try
                    'MyFirstCareにアクセス
                    fc._AdoObj_ReNew(False)
                    With fc.AdoObj_Seq
                        .GetRs("Select @@Version")

                        ' When remembering is off, the stored user name and full name are cleared
                        ' as well, so the next Load starts with no user selected.
                        If chkログイン名を記憶.Checked Then
                            PropIni.IniLoginUserOption = "ON"
                        Else
                            PropIni.IniLoginUserOption = ""
                            PropIni.IniLoginUserName = ""
                            PropIni.IniLoginUserSimei = ""
                        End If

                    End With
                    ' The success flag is set even when the cancellation check below then blocks
                    ' the login.
                    PropRes.IsSQL_Server_ログイン成功 = True

                    ' For a cancelled contract the message is shown inside Isファーストケア解約済み and the
                    ' dialog stays open.
                    If Not Isファーストケア解約済み() Then
                        IsSQL起動 = True
                    End If
                Catch ex As Exception
                    ' The literal 'sa' is removed from the exception text before it is shown.
                    MsgBox("サーバー(" & PropIni.MSEE_ServerName & ")に接続できませんでした" & vbCr & Replace(ex.Message, "'sa'", ""))
                End Try
            End If
        End Using

        ' DialogResult is set to OK only here, which lets FormClosing skip its confirmation
        ' prompt.
        If IsSQL起動 Then
            ' ダイアログを閉じる
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Works in three phases: reach the server (local service checks, or network and ping checks
    ''' for a remote server), make sure the target database exists, then recover it and renew the
    ''' connection. It returns True only when the database was found; each refusal shows its own
    ''' message and returns False.
    ''' </summary>
    Private Function isNetwork接続OK() As Boolean
        isNetwork接続OK = False
        Dim isSQL起動 As Boolean = False
        Dim isPing中 As Boolean = False
        Try
            'サーバー名が設定されているので、ネットワークが接続中か
            PropIni.MSEE_ServerName = cmbサーバー名.Text

            ' An empty server name falls back to this computer's name; the name is then uppercased
            ' so that it compares equal to the uppercased computer name below.
            If "" = PropIni.MSEE_ServerName Then
                PropIni.MSEE_ServerName = fc.nネットワーク関係.コンピュータ名()
            End If

            ' 大文字にする
            PropIni.MSEE_ServerName = UCase(PropIni.MSEE_ServerName)

            'サーバー名は全て半角英字でないと接続が失敗する可能性がある
            If fc.s文字関係.LenB(PropIni.MSEE_ServerName) <> Len(PropIni.MSEE_ServerName) Then
                If MsgBoxResult.No = MsgBox("サーバー名は全て半角英数字でないと接続が失敗する可能性があります。" & vbCr & "それでも、続行しますか？", MsgBoxStyle.YesNo) Then
                    Return False
                End If
            End If

            ' A server name other than this computer's name means a remote server, which needs a
            ' working network; the local branch checks the Windows services instead.
            If UCase(fc.nネットワーク関係.コンピュータ名()) <> PropIni.MSEE_ServerName Then
                '自分自身なのか
                If Not fc.nネットワーク関係.Isネットワークに接続済み() Then
                    MsgBox("別のコンピュータ( " & PropIni.MSEE_ServerName & " )に接続しようとしていますが、ネットワークが使用できません。" & vbCr &
                            "FirstCare Ver7 をご使用前に LAN の構築を行う必要があります。")
                    Return False
                End If

                '別のPCに接続が出来るのか？
                If Not isIgonerPing Then
                    isPing中 = True
                    If Not fc.nネットワーク関係.IsPing成功(PropIni.MSEE_ServerName) Then
                    End If
                    isPing中 = False
                End If

            Else
                'SQL Serverサービス中かを確認する
                If Not PropIni.IsSQLServer起動確認なし Then
                    Dim db_インストール定義 As String = PropDB.MSEE_インストールフォルダ
                    If "" = db_インストール定義 Then
                        MsgBox("このPCには、ファーストケアVer7のデータベースがインストールされていません。")
                        ' Holding Shift lets the check continue on a PC whose install folder entry
                        ' is empty.
                        If Not My.Computer.Keyboard.ShiftKeyDown() Then
                            Return False
                        End If
                    End If


                    ' The text up to and including "$" is "MSSQL$"; adding the instance name from
                    ' the ini file gives the service name of a named instance. For instance "X",
                    ' the result is "MSSQL$X".
                    Dim st As String = Mid("MSSQL$FIRSTCAREV6", 1, InStr("MSSQL$FIRSTCAREV6", "$"))

                    st = st & PropIni.GetString("MSEE", "Instance", "firstCare.ini")

                    mSQLServerサービス開始確認.parentForm = Me

                    ' Both the instance service and the SQL Server Browser service must be
                    ' running; a stopped service is logged and the check stops.
                    If Not mSQLServerサービス開始確認.IsSQL_Serverサービス中(st, True) Then
                        PropLog.SqlLogPut("SQL Serverサービス停止中", True)
                        Return False
                    End If
                    If Not mSQLServerサービス開始確認.IsSQL_Serverサービス中("SQLBrowser", True) Then
                        PropLog.SqlLogPut("SQL Server Browser サービス停止中", True)
                        Return False
                    End If
                End If
            End If

        Catch ex As Exception
            ' Answering Yes remembers the choice in isIgonerPing and carries on to the database
            ' phase; answering No gives up.
            If isPing中 Then
                Dim msgDlg As New MsgBox_FC("サーバー( " & PropIni.MSEE_ServerName & " )が見つかりませんでした。" & vbCr _
                & " LAN内に上記のコンピュータが接続されているか確認してください。" & vbCr & vbCr & _
                "サーバーへの接続を強行しますか？", MsgBoxStyle.YesNo, "", "ヘルプデスク", "http://www.helpdesk.example/support/146.html", "OK", True)
                If msgDlg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                    Me.isIgonerPing = True
                Else
                    Return False
                End If

            Else
                ' This dialog has only OK, and afterwards control still falls through to the
                ' database phase, which reports its own failure if the server cannot be reached.
                Dim msgDlg As New MsgBox_FC("サーバー( " & PropIni.MSEE_ServerName & " )に接続できません。" & vbCr _
                & " LAN内に上記のコンピュータが接続されているか確認してください。" & vbCr & vbCr & _
                "サーバーへの接続を強行しますか？", MsgBoxStyle.OkOnly, "", "ヘルプデスク", "http://www.helpdesk.example/support/146.html", "OK", True)
                msgDlg.ShowDialog()
            End If
        End Try

        Try
            ' SQL サーバーが使用可能かを確認する
            Dim db_List As List(Of String) = Nothing
            Dim dbFound As Boolean = False
            ' The loop lists the databases again after one is created, so the new database is
            ' checked the same way; declining creation leaves through Exit Do with dbFound still
            ' False.
            Do
                cAdo.GetDataBaseList(db_List, "", "", 0)

                ' FILESTREAM 追加前: FirstCare データフォルダ (SQL Server デフォルト) が存在する場合はアップグレードツール誘導
                If Not db_List.Any() AndAlso mAdo.SqlInstanceSupportsFilestream(PropIni.MSEE_ServerName, PropIni.MSEE_InstanceName) Then
                    If BackupHelper.PreFilestreamMigrationDataFolderExistsAsync().GetAwaiter().GetResult() Then
                        Dim msg As New System.Text.StringBuilder()
                        msg.AppendLine("SQLServerの移行処理が完了していません。")
                        msg.AppendLine("スタートメニューからFirstCare SQLServer アップグレードツールを起動し実行してください。")
                        MsgBox(msg.ToString(), MsgBoxStyle.Exclamation)
                        IsSqlUpgrading = True
                        Me.Close()
                        Return False
                    End If
                End If

                dbFound = False
                For Each databaseName As String In db_List
                    ' The configured database name is matched against the server's list without
                    ' regard to case.
                    If LCase(PropIni.MSEE_DbName) = LCase(databaseName) Then
                        dbFound = True
                        Exit For
                    End If
                Next
                If Not dbFound Then
                    ' A non-empty install folder entry means the database engine is installed on
                    ' this PC, so creating the database is offered; otherwise the login stops.
                    If "" <> PropDB.MSEE_インストールフォルダ Then
                        If MsgBoxResult.No = MsgBox("ファーストケアVer7のデータベースが作成されていません。" & vbCr & "新規にデータベース(" & PropIni.MSEE_DbName & ")を作成しますか？", MsgBoxStyle.YesNo) Then
                            Exit Do
                        End If

                        'ここでデータベースを追加する
                        If Run.メインフレームForm Is Nothing Then
                            createNormalDataBase()
                        Else
                            Using カーソル As New cWaitカーソル(Run.メインフレームForm, True)
                                createNormalDataBase()
                            End Using
                        End If
                    Else
                        MsgBox("サーバー(" & PropIni.MSEE_ServerName & ") に データベース<" & PropIni.MSEE_DbName & ">が作成されていません。" & " - 0件のデータベース")
                        Return False
                    End If
                End If
            Loop Until dbFound

            If Not dbFound Then
                Dim st As String = "サーバー(" & PropIni.MSEE_ServerName & ") に データベース<" & PropIni.MSEE_DbName & ">が作成されていません。" & " - 未定義のデータベース"
                ' Lists at most 20 names. For example, with 25 databases the message shows 20
                ' names followed by "...他 5 件".
                For i As Integer = 0 To db_List.Count - 1
                    If i = 20 Then
                        st = st & vbCr & "...他 " & db_List.Count - i & " 件"
                        Exit For
                    End If
                    st = st & vbCr & db_List.Item(i)
                Next
                MsgBox(st)
                Return False
            End If


            isSQL起動 = True
        Catch ex As Exception
            MsgBox("サーバー( " & PropIni.MSEE_ServerName & " )に接続できません。" & vbCr _
                                    & " LAN内に上記のコンピュータが接続されているか確認してください。" & vbCr & vbCr &
                                    "詳細：" & ex.Message)
            Return False
        End Try

        ' Recovery runs only after the database has been confirmed, and the connection object is
        ' renewed afterwards so that later queries use the current server and database names.
        BackupHelper.RecoverDatabaseIfNeeded()

        fc._AdoObj_ReNew(False)
        Return isSQL起動
    End Function


    ''' <summary>
    ''' Asks SqlDataSourceEnumerator for the SQL Server instances visible on the network and keeps
    ''' the server names whose instance name matches the configured one, ignoring case. It then
    ''' opens the drop-down so the user can choose a server.
    ''' </summary>
    Private Sub btnサーバー名取得_Click(sender As Object, e As EventArgs) Handles btnサーバー名取得.Click

        Using カーソル表示中 As New cWaitカーソル(Me, True)

            'サーバー名を実行中のコンピュータから収集
            cmbサーバー名.Items.Clear()

            Dim sb As New FCLib.cSqlString
            Dim insSqlDataSource As System.Data.Sql.SqlDataSourceEnumerator = System.Data.Sql.SqlDataSourceEnumerator.Instance
            Dim dtSqlDataSource As DataTable = insSqlDataSource.GetDataSources()

            Dim dr As DataRow
            Dim dc As DataColumn

            Dim st_ServerName As String
            Dim st_InstanceName As String

            ' Columns are found by name, ignoring case, instead of by position; DBNull values are
            ' left as empty strings.
            For Each dr In dtSqlDataSource.Rows
                st_ServerName = ""
                st_InstanceName = ""
                For Each dc In dtSqlDataSource.Columns
                    If UCase("ServerName") = UCase(dc.ColumnName) Then
                        If Not IsDBNull(dr.Item(dc)) Then
                            st_ServerName = dr.Item(dc)
                        End If

                    ElseIf UCase("InstanceName") = UCase(dc.ColumnName) Then
                        If Not IsDBNull(dr.Item(dc)) Then
                            st_InstanceName = dr.Item(dc)
                        End If
                    End If
                    If UCase(PropIni.MSEE_InstanceName) = UCase(st_InstanceName) Then
                        sb.Add(st_ServerName, True, "", ",", "")
                    End If

                Next
            Next

            For Each st As String In sb.List
                cmbサーバー名.Items.Add(st)
            Next
            ' Pending messages are processed first so the refilled combo is drawn before
            ' CB_SHOWDROPDOWN, sent with a non-zero wParam, opens its list.
            fc._DoEvents()
            Win32API.SendMessage(CInt(cmbサーバー名.Handle), CB_SHOWDROPDOWN, -1, 0)
        End Using
    End Sub
    Private Const CB_SHOWDROPDOWN As Integer = &H14F

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles chkパスワード表示.CheckedChanged
        If chkパスワード表示.Checked Then
            ' A PasswordChar of ChrW(0) turns masking off; "*" turns it back on.
            PasswordTextBox.PasswordChar = ChrW(0)
        Else
            PasswordTextBox.PasswordChar = CChar("*")
        End If
    End Sub

    Private Sub btnユーザー名取得_Click(sender As Object, e As EventArgs) Handles btnユーザー名取得.Click
        Using カーソル表示中 As New cWaitカーソル(Me, True)
            ' In debug builds the typed database text is stored as the current "db"; otherwise
            ' only an item actually chosen from the list is stored.
            If fc._IsDebug Then
                fc.IniFc.PutString("MSEE", "db", cmbデータベース名.Text)
            Else
                If 0 <= cmbデータベース名.SelectedIndex Then
                    fc.IniFc.PutString("MSEE", "db", cmbデータベース名.SelectedItem)
                End If
            End If

            ' The user list is fetched only after the same server and database check that the OK
            ' button uses, so the staff table is read from the confirmed database.
            If Not isNetwork接続OK() Then
                Exit Sub
            End If


            makeComboログインユーザー名()

            fc._DoEvents()
            Win32API.SendMessage(CInt(cmbユーザ名.Handle), CB_SHOWDROPDOWN, -1, 0)
        End Using
    End Sub

    ''' <summary>
    ''' Closing after a successful login passes straight through. During an upgrade the dialog
    ''' closes as Cancel without a prompt. Otherwise the user confirms, and answering No cancels the
    ''' close.
    ''' </summary>
    Private Sub dログイン_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        If IsSqlUpgrading OrElse MsgBoxResult.Yes = MsgBox("終了しますか？", MsgBoxStyle.YesNo) Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            e.Cancel = True
        End If

    End Sub

    Private Sub dログイン_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim b As Boolean = True
        ' b is always True, so these tests read as "if the name is empty" and "if the name is
        ' admin".
        If b = String.IsNullOrEmpty(PropIni.IniLoginUserName) Then
            cmbユーザ名.SelectedIndex = -1
        Else
            ' A stored name of "admin" restores the built-in admin entry with its password filled
            ' in; any other stored user is shown as a single entry until the full list is fetched.
            If b = ("admin" = PropIni.IniLoginUserName) Then
                Dim lgn As cデータ_ログイン = createAdmin()
                cmbユーザ名.Items.Add(New cComboData(lgn.Sei, lgn.SyokuinCode))
                cmbユーザ名.SelectedIndex = 0
                PasswordTextBox.Text = lgn.Password
            Else
                cmbユーザ名.Items.Add(New cComboData(PropIni.IniLoginUserSimei, PropIni.IniLoginUserName))
                cmbユーザ名.SelectedIndex = 0
            End If
        End If
        ' The remember option is on only when the ini holds exactly "ON".
        chkログイン名を記憶.Checked = ("ON" = PropIni.IniLoginUserOption)
        cmbサーバー名.Text = PropIni.MSEE_ServerName

        lblバージョン.Text = "FirstCare Ver" & fc.aシステム関係.バージョン番号()
        Me.Text = fc.IniFc.GetString("MSEE", "db") & "にログイン..."

        ' The instance label stays empty for the default instance name and otherwise shows the
        ' instance in parentheses.
        lblインスタンス名.Text = CStr(IIf("FIRSTCAREV6" = UCase(PropIni.MSEE_InstanceName), "", "(" & PropIni.MSEE_InstanceName & ")"))


        makeCmbデータベース名(cmbデータベース名)


    End Sub

    ''' <summary>
    ''' The first item is the current "db" entry or, when it is empty, a default name with an
    ''' edition suffix. The other items are the non-empty entries db1..db50. If none of those exist,
    ''' the combo is disabled, and OK_Click then skips recording edition flags and history slots.
    ''' </summary>
    Private Sub makeCmbデータベース名(combo As System.Windows.Forms.ComboBox)
        With cmbデータベース名
            Dim st As String = (fc.IniFc.GetString("MSEE", "db"))
            If "" = st Then
                st = "FirstCareV7"
                If fc.Is生活介護版 Then
                    st = st & "_生活介護版"
                ElseIf fc.Is老健版 Then
                    st = st & "_老健版"
                ElseIf fc.Is特養版 Then
                    st = st & "_特養版"
                End If
            End If
            .Items.Add(st)
            Dim bIsOK As Boolean = False
            For i As Integer = 1 To 50
                Dim dbTGT As String = (fc.IniFc.GetString("MSEE", "db" & i))
                If "" <> dbTGT Then
                    bIsOK = True
                    ' Only an exact, case-sensitive copy of the first item is skipped; other
                    ' duplicates among the slots are still added.
                    If st <> dbTGT Then
                        .Items.Add(dbTGT)
                    End If
                End If
            Next

            cmbデータベース名.SelectedIndex = 0
            If Not bIsOK Then
                cmbデータベース名.Enabled = False
            End If
        End With
    End Sub


    ''' <summary>
    ''' Reads every row of the staff table and keeps rows that have at least one login permission.
    ''' Optional columns are checked for first, so GetBoolean is called only on columns that exist.
    ''' A built-in admin is added when no real admin qualifies, and the list is returned sorted.
    ''' </summary>
    Private Function makeログインユーザ_リスト() As List(Of cデータ_ログイン)
        Dim lst = New List(Of cデータ_ログイン)
        Dim bIsAdmin As Boolean = False

        With fc.AdoObj_Seq

            fc._DoEvents()
            ' The presence of the 権限_訪問介護 column is taken to mean that the whole set of
            ' per-service permission columns tested below can be read.
            Dim stColumn() As String = .GetColumnList("M_登録情報_職員")

            Dim b_IsColumn権限_訪問介護 As Boolean = False
            For Each st As String In stColumn
                If "権限_訪問介護" = st Then
                    b_IsColumn権限_訪問介護 = True
                    Exit For
                End If
            Next

            Dim stCol_居住 As String = "権限_高齢者専用住宅版"
            Dim stTgt_居住 As String = ""
            Dim len_居住 As Integer = 0

            ' An empty stTgt after GetColInf is treated as the column being absent, which guards
            ' the reads at the two optional columns below.
            .GetColInf("M_登録情報_職員", 0, stCol_居住, stTgt_居住, len_居住)


            Dim stCol_地域通所 As String = "権限_地域通所"
            Dim stTgt_地域通所 As String = ""
            Dim len_地域通所 As Integer = 0

            .GetColInf("M_登録情報_職員", 0, stCol_地域通所, stTgt_地域通所, len_地域通所)


            .GetRs_SelectAll("M_登録情報_職員", "", "")
            Do Until .EOF
                Dim colData As New cデータ_ログイン
                colData.IsYuko = .GetBoolean("有効フラグ")
                colData.SyokuinCode = .GetString("職員コード")
                colData.Sei = .GetString("職員名称_姓")
                colData.Mei = .GetString("職員名称_名")
                colData.SeiFurigana = .GetString("職員名称_姓F")
                colData.MeiFurigana = .GetString("職員名称_名F")
                colData.Is権限_Admin = .GetBoolean("権限_Admin")
                colData.Is権限_居宅介護支援 = .GetBoolean("権限_居宅介護支援版")
                Dim b地域通所 As Boolean
                If "" <> stTgt_地域通所 Then b地域通所 = .GetBoolean(stCol_地域通所)

                ' Service-provision permission comes from the 居宅サービス提供版 flag or, when the
                ' per-service columns exist, from any one of them; each GoTo ex権限 skips setting
                ' Is権限_サービス提供.
                If Not .GetBoolean("権限_居宅サービス提供版") Then
                    If Not b_IsColumn権限_訪問介護 Then GoTo ex権限
                    If .GetBoolean("権限_訪問介護") OrElse .GetBoolean("権限_訪問入浴") OrElse .GetBoolean("権限_訪問看護") OrElse
                        .GetBoolean("権限_定期巡回随時訪問介護看護") OrElse
                        .GetBoolean("権限_訪問リハ") OrElse .GetBoolean("権限_通所介護") OrElse .GetBoolean("権限_通所リハ") OrElse
                        .GetBoolean("権限_福祉用具") OrElse
                        .GetBoolean("権限_療養指導") OrElse
                        .GetBoolean("権限_夜間訪問") OrElse
                        .GetBoolean("権限_認知通所") OrElse
                        .GetBoolean("権限_小規模多") OrElse
                        .GetBoolean("権限_複合型サービス") OrElse
                        b地域通所 Then
                    Else
                        GoTo ex権限
                    End If
                End If
                colData.Is権限_サービス提供 = True
ex権限:

                If "" <> stTgt_居住 Then colData.Is権限_居住 = .GetBoolean(stCol_居住)
                ' A row with none of the four permissions is not added; the jump goes to ex0,
                ' which still advances the cursor.
                If Not (colData.Is権限_Admin OrElse colData.Is権限_居宅介護支援 OrElse
                        colData.Is権限_サービス提供 OrElse
                       colData.Is権限_居住) Then
                    GoTo ex0
                End If


                lst.Add(colData)

                If colData.Is権限_Admin Then bIsAdmin = True
ex0:

                ' MoveNext sits after the ex0 label, so skipped rows also move the cursor forward
                ' and the loop reaches EOF.
                .MoveNext()
                fc._DoEvents()
            Loop

        End With

        ' Ensures the list always contains an admin, either a real one from the table or the
        ' built-in one at index 0.
        If 0 = lst.Count OrElse Not bIsAdmin Then
            lst.Insert(0, createAdmin())
        End If
        lst.Sort(New cSortデータ_ログイン)

        Return lst
    End Function
    ''' <summary>
    ''' Orders Nothing before any item, admins before non-admins, then by surname furigana and then
    ''' given-name furigana using VB string comparison. For example, an admin compared with a
    ''' non-admin returns -1 whatever their names are.
    ''' </summary>
    Private Class cSortデータ_ログイン
        Implements IComparer(Of cデータ_ログイン)

        Public Function Compare(x As cデータ_ログイン, y As cデータ_ログイン) As Integer Implements IComparer(Of cデータ_ログイン).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf Not x Is Nothing AndAlso y Is Nothing Then
                Return 1 'もしもxが存在していてyがNothingなら、xは後に並べる
            ElseIf x Is Nothing AndAlso Not y Is Nothing Then
                Return -1 'もしもxがNothingでyが存在していれば、xを先に並べる
            End If
            'どちらも存在している
            'ここで、通常のIComparerの実装を行う
            If x.Is権限_Admin AndAlso Not y.Is権限_Admin Then
                Return -1
            ElseIf Not x.Is権限_Admin AndAlso y.Is権限_Admin Then
                Return 1
            ElseIf x.SeiFurigana < y.SeiFurigana Then
                Return -1
            ElseIf x.SeiFurigana > y.SeiFurigana Then
                Return 1
            ElseIf x.MeiFurigana < y.MeiFurigana Then
                Return -1
            ElseIf x.MeiFurigana > y.MeiFurigana Then
                Return 1
            Else
                Return 0
            End If
        End Function
    End Class


    ''' <summary>
    ''' Builds the admin entry that exists without a staff table row; its staff code, surname and
    ''' password are all the literal "admin".
    ''' </summary>
    Private Function createAdmin() As cデータ_ログイン
        Dim lgn As New cデータ_ログイン
        With lgn
            .Is権限_Admin = True
            .IsYuko = True
            .SyokuinCode = "admin"
            .Sei = .SyokuinCode
            .Password = .SyokuinCode
        End With
        Return lgn
    End Function

    Private Sub cmbサーバー名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbサーバー名.SelectedIndexChanged
        ' During Load the form is not yet visible, so setting the combo text there does not
        ' overwrite PropIni.
        If Not cmbサーバー名.Visible Then
        Else

            PropIni.MSEE_ServerName = cmbサーバー名.Text
        End If
    End Sub
    Private Sub makeComboログインユーザー名()
        ' Non-active users are left out, and the permission test is repeated so only users with a
        ' login permission appear, each shown as "surname given-name" with the staff code as its
        ' key.
        Try
            ' Any exception is reported and may leave the list partly filled or empty.
            Dim lstComboData As Windows.Forms.ComboBox.ObjectCollection = cmbユーザ名.Items
            lstComboData.Clear()

            Dim フルリストデータ_ログイン名 = makeログインユーザ_リスト()


            For Each li As cデータ_ログイン In フルリストデータ_ログイン名
                With li
                    If .IsYuko Then
                        If .Is権限_Admin OrElse .Is権限_居宅介護支援 OrElse
                            .Is権限_サービス提供 OrElse
                            .Is権限_居住 Then
                            cmbユーザ名.Items.Add(New cComboData(.Sei & " " & .Mei, .SyokuinCode))
                        End If
                    Else
                        '休止ユーザーは載せない
                    End If
                End With
            Next

        Catch ex As Exception
            '取得できなかった場合は理由を表示する
            MsgBox("ユーザーの一覧を取得できませんでした。" & vbCr & "詳細：" & ex.Message)
        End Try

    End Sub

    Private Sub cmbユーザ名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbユーザ名.SelectedIndexChanged
        ' Choosing a user clears the password and moves focus to it; in debug builds the admin
        ' entry fills its own password. While the form is still hidden during Load, nothing
        ' happens.
        If Not cmbユーザ名.Visible Then
        Else
            PasswordTextBox.Text = ""
            If fc._IsDebug Then
                ' PassWordを自動生成する
                Dim syokuinCode As String = LCase(CType(cmbユーザ名.SelectedItem, cComboData).内部キー)
                If "admin" = syokuinCode Then
                    PasswordTextBox.Text = syokuinCode
                End If
            End If
            PasswordTextBox.Focus()
        End If
    End Sub

    Private Sub createNormalDataBase()
        ' The success message appears only when both the database and its tables from the embedded
        ' script were created; a failure shows nothing here.
        If mAdo.MSEE_CreateDataBase(PropIni.MSEE_DbName, True) Then
            If mSchema.CreateFirstCareTables(My.Resources.CreateTable_SQL_V6_居宅版) Then
                MsgBox("データベースの作成は、成功しました。")
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnリモート保守.Click
        ' The special password together with Shift opens the maintenance dialog modeless, filled
        ' in with the current server and database; any other case opens a support page in the
        ' browser, with Shift choosing a different page.
        If PasswordTextBox.Text = "!""""###" Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim dlg As New dlgDBメンテナンス
                With dlg
                    If "" <> cmbサーバー名.Text Then
                        .ログイン_コンピュータ名 = cmbサーバー名.Text
                    End If
                    If cmbデータベース名.SelectedItem IsNot Nothing Then
                        .ログイン_データベース名 = DirectCast(cmbデータベース名.SelectedItem, String)
                    End If
                    .Show()
                End With
                Exit Sub
            End If
        End If

        If My.Computer.Keyboard.ShiftKeyDown() Then
            Call fc.aシステム関係.ブラウザをIE限定で開く("http://remote-support.example/login")
        Else
            Call fc.aシステム関係.ブラウザをIE限定で開く("http://www.helpdesk.example/support/toremote.html")
        End If

    End Sub

    Private Sub btnメンテナンス_Click(sender As Object, e As EventArgs) Handles btnメンテナンス.Click
        ' The button's caption decides the action: if it contains "パスワード", every password is
        ' cleared and the program ends at once; otherwise only the login count is cleared.
        If InStr(btnメンテナンス.Text, "パスワード") > 0 Then

            RunTOP画面.Clear全ユーザーのパスワード()

            MsgBox("全ユーザーの「パスワード」をクリアしました。" & vbCr & "終了後、次回起動時から適用されます。")

            fc.aシステム関係.強制終了()
        Else
            RunTOP画面.Clearログイン数()

            MsgBox("「ログインユーザー数」をクリアしました。")
        End If
    End Sub

    ''' <summary>
    ''' A non-empty cancellation code means the contract was cancelled. The second hyphen-separated
    ''' part of the license number is subtracted from the code and the result is padded to 10
    ''' digits, read as two-digit year, month, day, hour and minute. For example, a difference of
    ''' 123 gives "0000000123", which IsDate rejects, so "?0000000123" is shown. The license number
    ''' must contain a hyphen for saコード(1) to exist.
    ''' </summary>
    Private Function Isファーストケア解約済み() As Boolean
        Dim nowDate As String = PropDB.FC_解約コード
        Dim saコード() As String = Split(PropDB.FC_認証番号, "-")

        If nowDate <> "" Then
            Dim st日時 As String = Strings.Right("0000000000" & (Val(nowDate) - Val(saコード(1))), 10)
            Dim iDate As Date
            If IsDate("20" & Mid(st日時, 1, 2) & "-" & Mid(st日時, 3, 2) & "-" & Mid(st日時, 5, 2) & " " & Mid(st日時, 7, 2) & ":" & Mid(st日時, 9, 2)) Then
                iDate = DateJp.CDate("20" & Mid(st日時, 1, 2) & "-" & Mid(st日時, 3, 2) & "-" & Mid(st日時, 5, 2) & " " & Mid(st日時, 7, 2) & ":" & Mid(st日時, 9, 2))
                st日時 = fc.d日付関係.和暦YMDHM(iDate)
            Else
                st日時 = "?" & st日時
            End If
            PropMsg.Show("1085", MsgBoxStyle.OkOnly, "実行日時：" & st日時 & vbCr & vbCr & "解約コード：" & nowDate)

            Return True
        Else
            Return False
        End If
    End Function

    Private Sub cmbデータベース名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbデータベース名.SelectedIndexChanged
        ' Keeps the window title in step with the selected database.
        Me.Text = DirectCast(cmbデータベース名.SelectedItem, String) & "にログイン..."
    End Sub

    ''' <summary>
    ''' Blocks re-entry into the DropDown handler while the item list is being rebuilt.
    ''' </summary>
    Private mIs処理中 As Boolean

    ''' <summary>
    ''' With Shift held, replaces the items with the server's databases whose names start with the
    ''' program's EXE name, minus a trailing "S"; for example, EXE "ABCS" gives the prefix "ABC".
    ''' Facility-type names are kept only when fc.Is施設系 is set, and all other names only when it is
    ''' not.
    ''' </summary>
    Private Sub cmbデータベース名_ドロップダウンリスト(sender As Object, e As EventArgs) Handles cmbデータベース名.DropDown
        If mIs処理中 Then Exit Sub
        If My.Computer.Keyboard.ShiftKeyDown() Then
            mIs処理中 = True
            Dim db_List As New List(Of String)
            cAdo.GetDataBaseList(db_List, "", "", 0)
            db_List.Sort()

            Dim st_データベース名 As String = UCase(fc.aシステム関係.実行時のEXE名())
            If "S" = Mid(st_データベース名, Len(st_データベース名)) Then
                st_データベース名 = Mid(st_データベース名, 1, Len(st_データベース名) - 1)
            End If

            ' Items are removed by the iterator's current index while the loop is running, so the
            ' order used by cFor must keep the indexes of items not yet visited valid.
            Dim forDb As New cFor(Of String)(db_List, cFor(Of String).en処理順.最後から)
            For Each dbName As String In forDb
                Dim b介護施設 As Boolean
                If 0 >= InStr(dbName, "生活介護") AndAlso 0 >= InStr(dbName, "_生活") AndAlso
                        0 >= InStr(dbName, "特養") AndAlso
                        0 >= InStr(dbName, "老健") AndAlso
                        0 >= InStr(dbName, "小特") AndAlso
                    0 >= InStr(UCase(dbName), "GH") AndAlso
                    0 >= InStr(dbName, "特定") AndAlso
                    0 >= InStr(dbName, "地特") Then
                    b介護施設 = False
                Else
                    b介護施設 = True
                End If
                If st_データベース名 <> UCase(Mid(dbName, 1, Len(st_データベース名))) Then
                    db_List.RemoveAt(forDb._pInt処理中Index)
                ElseIf fc.Is施設系 Then
                    If Not b介護施設 Then db_List.RemoveAt(forDb._pInt処理中Index)
                Else
                    If b介護施設 Then db_List.RemoveAt(forDb._pInt処理中Index)
                End If
            Next

            ' When nothing matches, the existing items stay and the guard is released before
            ' leaving.
            If 0 = db_List.Count Then
                MsgBox(st_データベース名 & "_XXX のデータベースは存在しません")
                mIs処理中 = False
                Exit Sub
            End If


            With cmbデータベース名.Items
                .Clear()

                For Each li As String In db_List
                    .Add(li)
                Next
            End With
            mIs処理中 = False

        End If

    End Sub


End Class
