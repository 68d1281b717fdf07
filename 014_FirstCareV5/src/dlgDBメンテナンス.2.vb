' Lets the user browse a database server's tables in a grid. Load fills the database combo and
' dbComboClick fills the table combo for the picked database. tblComboClick then builds the
' search-condition grid and result columns, counts the rows, restores earlier search values and
' runs the search. Shortcut buttons jump to a table by a keyword in their caption. Shared fields
' keep the last table and the search values across dialog instances. A checkbox unlocks the
' detach/attach group only on the login server machine.
Imports FCLib
Imports FCLib.fc

Partial Public Class dlgDBメンテナンス
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 検索条件に指定する否定条件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 検索条件に指定するあいまいToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn行複写 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents btnDBカラムメンテナンス As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents 行を削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Shared, so it outlives this dialog. It maps a database column name to the values that go
    ''' into that search row's cells from column 1 onward, and tblComboClick reads it to refill the
    ''' search grid.
    ''' </summary>
    Private Shared mDic検索条件_フィールド対応表 As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Shared last-picked table name. dbComboClick preselects it whenever the same name appears in
    ''' a newly loaded table list.
    ''' </summary>
    Private Shared m選択済_テーブル名 As String = vbTab

    ''' <summary>
    ''' Set by tblComboClick once a real table is picked. Load preselects the login database only
    ''' when this is already true, so the first opening starts on the placeholder.
    ''' </summary>
    Public Shared Is初回起動済み As Boolean = False
    Public Sub New()
        エラー番号_ExecCommand = -10000
        mIs最初のダミーView初期化済み = False
        dummyBitmap = New System.Drawing.Bitmap(1, 1)
        ' Column names assigned to M_サービス事業所情報_読込み不要フィールド名List. They are the per-service-kind
        ' comment and discount columns plus several detail columns.
        M_サービス事業所情報_読込み不要フィールド名List = {"詳細_痴呆共同_夜間勤務条件",
"詳細_痴呆共同_医療連携体制",
"詳細_痴呆共同_夜間ケア加算",
"詳細_痴呆共同_看取り介護加算",
"詳細_痴呆共同_認知症専門ケア加算",
"詳細_痴呆共同_若年性認知症利用者受入加算",
"詳細_痴呆共同_サービス提供体制強化加算",
"詳細_特定施設_施設区分",
"詳細_特定施設_機能訓練体制",
"詳細_特定施設_夜間看護体制",
"詳細_特定施設_医療機関連携加算",
"詳細_特定施設_人員区分",
"詳細_H15_老人福祉施設_居住費対策",
"詳細_H15_老人福祉施設_職員欠員",
"種類11_コメント_訪問介護",
"種類12_コメント_訪問入浴",
"種類13_コメント_訪問看護",
"種類14_コメント_訪問リハ",
"種類15_コメント_通所介護",
"種類16_コメント_通所リハ",
"種類17_コメント_用具貸与",
"種類21_コメント_短期生活",
"種類22_コメント_短期老健",
"種類23_コメント_短期医療",
"種類27_コメント_短期特定施設",
"種類28_コメント_短期地域密着型特定施設",
"種類31_コメント_療養指導",
"種類32_コメント_痴呆共同",
"種類33_コメント_特定施設",
"種類38_コメント_短期痴呆共同",
"種類51_コメント_老人福祉施設",
"種類52_コメント_老人保健施設",
"種類46_コメント_介護予防支援",
"種類61_コメント_介護予防訪問介護",
"種類62_コメント_介護予防訪問入浴",
"種類63_コメント_介護予防訪問看護",
"種類65_コメント_介護予防通所介護",
"種類24_コメント_介護予防短期生活",
"種類26_コメント_介護予防短期医療",
"種類71_コメント_夜間対応型訪問介護",
"種類72_コメント_地域密着通所介護",
"種類73_コメント_小規模多機能",
"種類74_コメント_介護予防地域密着通所介護",
"種類75_コメント_介護予防小規模多機能",
"種類76_コメント_定期巡回随時訪問介護看護",
"種類77_コメント_複合型サービス",
"種類78_コメント_地域密着型通所介護",
"種類68_コメント_短期小規模",
"種類69_コメント_介護予防短期小規模",
"種類79_コメント_短期看護小規模",
"種類37_コメント_介護予防痴呆共同",
"種類35_コメント_介護予防特定施設",
"種類39_コメント_介護予防短期痴呆共同",
"種類99_コメント_保険外サービス",
"種類A1_コメント_訪問型サービスみなし",
"種類A5_コメント_通所型サービスみなし",
"種類11_割引_訪問介護",
"種類12_割引_訪問入浴",
"種類13_割引_訪問看護",
"種類14_割引_訪問リハ",
"種類15_割引_通所介護",
"種類16_割引_通所リハ",
"種類17_割引_用具貸与",
"種類21_割引_短期生活",
"種類22_割引_短期老健",
"種類23_割引_短期医療",
"種類27_割引_短期特定施設",
"種類28_割引_短期地域密着型特定施設",
"種類31_割引_療養指導",
"種類32_割引_痴呆共同",
"種類33_割引_特定施設",
"種類38_割引_短期痴呆共同",
"種類51_割引_老人福祉施設",
"種類52_割引_老人保健施設",
"種類46_割引_介護予防支援",
"種類61_割引_介護予防訪問介護",
"種類62_割引_介護予防訪問入浴",
"種類63_割引_介護予防訪問看護",
"種類65_割引_介護予防通所介護",
"種類24_割引_介護予防短期生活",
"種類71_割引_夜間対応型訪問介護",
"種類72_割引_地域密着通所介護",
"種類73_割引_小規模多機能",
"種類74_割引_介護予防地域密着通所介護",
"種類75_割引_介護予防小規模多機能",
"種類76_割引_定期巡回随時訪問介護看護",
"種類77_割引_複合型サービス",
"種類78_割引_地域密着型通所介護",
"種類68_割引_短期小規模",
"種類69_割引_介護予防短期小規模",
"種類79_割引_短期看護小規模",
"種類37_割引_介護予防痴呆共同",
"種類35_割引_介護予防特定施設",
"種類39_割引_介護予防短期痴呆共同",
"種類99_割引_保険外サービス",
"種類A1_割引_訪問型サービスみなし",
"種類A5_割引_通所型サービスみなし"}

        ' このメソッド呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Setting DialogResult before Close lets a caller using ShowDialog see a cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub dlgDBメンテナンス_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Left = 50
        Top = 50
        ' The window is 200 px smaller than the screen each way but never below 1010 x 750. For
        ' example, a 1920 x 1080 screen gives 1720 x 880.
        Width = System.Math.Max(1010, My.Computer.Screen.Bounds.Width - 200)
        Height = System.Math.Max(750, My.Computer.Screen.Bounds.Height - 200)

        lblコンピュータ名.Text = ログイン_コンピュータ名 & "の一覧："
        ' Instance name comes from the MSEE section, key instance, of firstCare.ini.
        instance = PropIni.GetString("MSEE", "instance", "firstCare.ini")
        txtLimitレコード数.Text = "500"

        '検索View
        AddHandler view検索条件.CellValidating, New DataGridViewCellValidatingEventHandler(AddressOf DataGridView1_CellValidating)
        ' These handlers are attached at run time rather than with Handles clauses.
        AddHandler view結果表示.CellValidating, New DataGridViewCellValidatingEventHandler(AddressOf DataGridView2_CellValidating)
        AddHandler view結果表示.RowEnter, New System.Windows.Forms.DataGridViewCellEventHandler(AddressOf Me.dataGridView2_RowEnter)
        AddHandler view結果表示.CellClick, New System.Windows.Forms.DataGridViewCellEventHandler(AddressOf Me.DataGridView2_CellClick)

        btn削除.Enabled = False
        GroupBox1.Enabled = False

        view検索条件.AllowUserToAddRows = False
        view検索条件.ContextMenuStrip = menu検索Viewでの右クリックメニュー
        AddHandler menu検索Viewでの右クリックメニュー.Click, New EventHandler(AddressOf 検索View_右クリック)

        view結果表示.Visible = False
        view結果表示.AllowUserToAddRows = False
        view結果表示.DefaultCellStyle.NullValue = "NULL"
        view結果表示.ContextMenuStrip = menu結果Viewでの右クリックメニュー
        AddHandler menu結果Viewでの右クリックメニュー.Click, New EventHandler(AddressOf 結果View_右クリック)

        lblMsg.Text = ""
        view結果表示.Columns.Clear() : view結果表示.Visible = True
        Dim databaselist As New List(Of String)
        databaselist = fDB_GetDatabaseList()

        Dim 初期値DB As String = ""
        ' Item 0 is a count placeholder. Both dbComboClick and evButton1_6Click treat index 0 as
        ' no database chosen.
        cmbデータベース名.Items.Add("(" & Math.Max(0, databaselist.Count - 0) & "件のデータベースが存在します)")

        For Each db As String In databaselist
            If "" = db Then Continue For
            ' The login database is matched case-insensitively and placed at index 1, right after
            ' the placeholder, so it heads the list.
            If UCase(db) = UCase(ログイン_データベース名) Then
                '起動後２度表示時に、事前に選択されておくDB名設定/FCログインDB
                If Is初回起動済み Then 初期値DB = db
                cmbデータベース名.Items.Insert(1, db)
            Else
                cmbデータベース名.Items.Add(db)
            End If
        Next

        ' With no preselection the placeholder stays selected and the table combo is disabled
        ' until a real database is picked.
        If "" <> 初期値DB Then
            cmbデータベース名.SelectedItem = 初期値DB
        Else
            cmbデータベース名.SelectedIndex = 0
            cmbテーブル名.Enabled = False
        End If
        ' The detach combo gets a copy of the same entries, placeholder included, and starts on
        ' it.
        For Each dbName As Object In cmbデータベース名.Items
            cmbデタッチ専用データベース一覧.Items.Add(dbName)
        Next
        cmbデタッチ専用データベース一覧.SelectedIndex = 0

    End Sub

    Private Sub Form_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' mStartWidth is 0 until the first resize records the starting sizes. From then on
        ' ToolStripContainer1 keeps the margin measured from SplitContainer1. For example, a 1010
        ' form with a 900 split keeps a 110 margin, so a 1500 form gives 1390.
        If 0 = mStartWidth Then
            mStartWidth = Width
            mStartViewWidth = SplitContainer1.Width
            mStartHeight = Height
            mStartViewHieght = SplitContainer1.Height
        End If

        ToolStripContainer1.Width = Me.Width - (mStartWidth - mStartViewWidth + 0)
        ToolStripContainer1.Height = Me.Height - (mStartHeight - mStartViewHieght + 0)
    End Sub


    Private Sub chk有効にするClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk有効にする.CheckedChanged
        Dim checkBox1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If checkBox1.Checked Then
            ' Allowed when no login computer name is set or it matches this PC, ignoring case.
            If "" = ログイン_コンピュータ名 OrElse UCase(nネットワーク関係.コンピュータ名()) = UCase(ログイン_コンピュータ名) Then
                GroupBox1.Enabled = True
            Else
                MsgBox("サーバー機以外では、デタッチ・アタッチできません。 - SV(" & ログイン_コンピュータ名 & ") PC(" & nネットワーク関係.コンピュータ名() & ")")
                ' Holding Shift as the message closes enables the group anyway. Otherwise
                ' unchecking re-raises CheckedChanged, which lands in the Else branch.
                If My.Computer.Keyboard.ShiftKeyDown Then
                    'ユーザー　が SQL Server　で　データベース を アタッチ する　権限がありません
                    GroupBox1.Enabled = True
                Else
                    checkBox1.Checked = False
                    GroupBox1.Enabled = False
                End If
            End If
        Else
            GroupBox1.Enabled = False
        End If
    End Sub
    Private Sub dbComboClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbデータベース名.SelectedIndexChanged
        btn検索.Focus()
        Dim dbcombobox As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)

        ' Index 0 is the placeholder, so nothing is reloaded and the current table list stays.
        If 0 < dbcombobox.SelectedIndex Then
            cmbテーブル名.Enabled = True
        Else
            Exit Sub
        End If

        Dim 初期値TBL As String = Nothing

        '  検索されたテーブルリスト :{ORA_BACKUP_HISTORY}{ORA_JOBS}{ MyEntCleanUpTasks}{sysdiagrams}
        Dim tbList As List(Of String) = fDB_GetTableList(DirectCast(cmbデータベース名.SelectedItem, String))

        Dim tbList2 As New List(Of String)
        For Each tb As String In tbList
            ' Tables whose names start with Z_ are left out of the list.
            If "Z_" = Mid(tb, 1, 2) Then Continue For
            '除外
            tbList2.Add(tb)
        Next

        With cmbテーブル名.Items
            .Clear()
            ' The header shows the kept-table count minus one, floored at zero.
            .Add("(" & Math.Max(0, tbList2.Count - 1) & "件のテーブルが存在します)")
            For Each tb As String In tbList2
                If "" = tb Then Continue For
                .Add(tb)
                ' Setting SelectedItem below raises tblComboClick, which loads the remembered
                ' table straight away.
                If "" <> m選択済_テーブル名 AndAlso tb = m選択済_テーブル名 Then 初期値TBL = tb
            Next
        End With

        If "" <> 初期値TBL Then
            cmbテーブル名.SelectedItem = 初期値TBL
        Else
            ' Selecting the placeholder makes tblComboClick return without loading anything.
            cmbテーブル名.SelectedIndex = 0
        End If
        txtSQL文.Text = ""
    End Sub

    ''' -----------------------------------------------------------------
    ''' <summary>
    '''  データベースの中から、使用するテーブルを選択する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' -----------------------------------------------------------------
    Private Sub tblComboClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbテーブル名.SelectedIndexChanged
        btn検索.Focus()

        If 0 < cmbテーブル名.SelectedIndex Then
            ' The first real table pick shows a one-off server-date query to initialise the grid,
            ' with mIsDB更新不可 held True during it.
            If Not mIs最初のダミーView初期化済み Then
                mIsDB更新不可 = True
                f_ShowDataGridView("Select GetDate() As DateStr", True) : mIsDB更新不可 = False
                mIs最初のダミーView初期化済み = True
            End If

            Is初回起動済み = True
            m選択済_テーブル名 = DirectCast(cmbテーブル名.SelectedItem, String)
            Me.Text = m選択済_テーブル名
        Else
            Exit Sub
        End If

        ' One column list feeds both the search grid and the result-grid columns.
        Dim FieldList As List(Of String) = f_makeColumnList()
        Dim TotalCount As Integer = 0
        Using New cWaitカーソル(Me, True)
            ' mIsDB更新不可 stays True during the rebuild. Because errors are caught and shown, the
            ' reset after Try always runs.
            mIsDB更新不可 = True
            lblMsg.Text = ""

            Try
                '検索Viewに関する処理
                s_makeFindView(FieldList)

                ' データセットを取得 
                s_makeDataGridViewColumn(FieldList)

                ' Count query built by fDB_MakeSQL文 with the SelectCount type. Its Count値 column
                ' is read from the first row, and Val turns non-numeric text into 0.
                Dim dataSet As DataSet = fDB_Select2DataSet(fDB_MakeSQL文(enSQL文_タイプ.SelectCount文, -1, True), False)
                Dim strCountData As String = dataSet.Tables(0).Rows(0).Item("Count値").ToString()
                TotalCount = CInt(Val(strCountData))
                lblMsg.Text = TotalCount & " 件のレコードが存在します。"

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
            mIsDB更新不可 = False

        End Using
        ' make検索View
        Dim is済確認 As Boolean = False
        ' For each search row, the column name in cell 0 is looked up among the saved values. The
        ' user is asked only once. Answering No stops refilling the remaining rows, and No with
        ' Shift held also offers to clear all saved values.
        For Each row As DataGridViewRow In view検索条件.Rows
            Dim dbカラム名 = f_convertDBカラム名(row.Cells(0).Value)

            Dim list As List(Of String) = Nothing
            If mDic検索条件_フィールド対応表.TryGetValue(dbカラム名, list) Then
                If Not is済確認 Then
                    If MsgBoxResult.No = MsgBox("直前の検索条件を再セットしますか？" & vbCr & vbCr & "  [" & dbカラム名 & "] など", MsgBoxStyle.YesNo) Then
                        If My.Computer.Keyboard.ShiftKeyDown Then
                            If MsgBoxResult.Yes = MsgBox("検索条件を完全にクリアしますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical) Then
                                mDic検索条件_フィールド対応表.Clear()
                            End If
                        End If
                        Exit For
                    End If
                    is済確認 = True
                End If

                For idx As Integer = 0 To list.Count - 1
                    If idx <= row.Cells.Count Then
                        ' Saved values go into cells 1, 2 and onward in stored order, leaving the
                        ' name cell untouched.
                        row.Cells(idx + 1).Value = list(idx)
                    End If
                Next
            End If
        Next
        ' The search runs at once with the restored conditions.
        btn検索_Click(sender, e)

        ' Example: 1200 records, a limit of 500 and 500 rows shown gives "1,200件中、500件". If fewer
        ' rows than the limit came back, no message appears.
        Dim limitCount As Integer = Val(txtLimitレコード数.Text)
        'btn検索　内で、set値されている。
        If TotalCount > limitCount Then
            If view結果表示.Rows.Count = limitCount Then
                MsgBox(String.Format("一部のレコードのみ表示します。({0:N0}件中、{1:N0}件)", TotalCount, limitCount))
            End If
        End If

        txtSQL文.Text = ""
    End Sub
    ''' <summary>
    ''' テーブルチェンジ時　事前に設定　ボタン１－６（有効）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub evButton1_6Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        ' Rejects both the placeholder (index 0) and no selection (-1).
        If 0 >= cmbデータベース名.SelectedIndex Then
            MsgBox("データベースを選択してください。")
            Exit Sub
        End If
        Dim btn As Button = DirectCast(sender, Button)
        Dim tblName As String = btn.Text
        'セット
        Dim shortCode As String = ""
        ' Keywords are tested in order, and the first one found in the button caption picks the
        ' table.
        If 0 < InStr(tblName, "利用者") Then
            shortCode = "M_利用者_個人"
        ElseIf 0 < InStr(tblName, "サービス計画管理") Then
            shortCode = mAdo.TBL_KEIKAKUSYO_1
        ElseIf 0 < InStr(tblName, "予定管理") Then
            shortCode = "T_予定管理_居宅月間"
        ElseIf 0 < InStr(tblName, "日常業務") Then
            shortCode = "T_日常業務_バイタル"
        ElseIf 0 < InStr(tblName, "実績管理") Then
            shortCode = "T_実績管理_居宅_月間"
        ElseIf 0 < InStr(tblName, "期間管理") Then
            shortCode = "T_入居管理_入居期間管理_部屋予約情報"
        ElseIf 0 < InStr(tblName, "居住サービス") Then
            shortCode = "T_実績管理_居住サービス割当"
        ElseIf 0 < InStr(tblName, "売掛入金") Then
            shortCode = cV4_データ_売掛入金._TBL名
        ElseIf 0 < InStr(tblName, "サービス事業所") Then
            shortCode = "M_登録情報_サービス事業者"
        End If
        ' Only an exact match in the current table list is selected, which raises tblComboClick.
        ' With no match the selection stays unchanged.
        If "" <> shortCode Then
            For Each tblCode As String In cmbテーブル名.Items
                If tblCode = shortCode Then
                    cmbテーブル名.SelectedItem = tblCode
                    Exit For
                End If
            Next
        End If
    End Sub
End Class
