' One-time maintenance patches that repair or seed data in the care-management database, driven
' through the FCLib.cAdo wrapper. Most patches follow the same order: test a PropDB flag whose
' first character is "済", take a maintenance lock with LockDB, run their updates on the cAdo it
' returns, release it with UnLockDB, and then store "済," plus a timestamp so the patch is skipped
' on later runs. Progress goes to the optional label and progress bar, mostly through
' SetProgressBarProp. The duplicate-key check and the M_履歴 sequence repair set no flag and take no
' lock, so they do their work every time they are called.
Option Strict Off
Option Explicit On


Partial Module mMaintenance

#Region " Entry_Patch "
    ''' <summary>
    ''' Reads the company's own office keys for 14 service codes and, if at least one is set, stamps
    ''' every user that has an 更新キー with "1" in each matching service-type column and "" in the
    ''' rest. For example, if only 自己_PK_事業所_11 and 自己_PK_事業所_15 hold values, each user ends with
    ''' 種類11_訪問介護 = "1", 種類15_通所介護 = "1" and the other twelve columns cleared.
    ''' </summary>
    Private Sub Patch_fennezo_利用者情報サービス種類セット(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        Const Msg As String = "Patch_利用者情報サービス種類セット"
        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        Dim flg As Boolean = False
        ' infokey and servicename are parallel arrays: position ii in both refers to the same
        ' service code, so an entry added to one must be added to the other at the same position.
        Dim infokey() As Integer = {11, 12, 13, 14, 15, 16, 17, 21, 22, 31, 51, 52, 71, 72}
        Dim servicename() As String = {"種類11_訪問介護",
                                       "種類12_訪問入浴",
                                       "種類13_訪問看護",
                                       "種類14_訪問リハ",
                                       "種類15_通所介護",
                                       "種類16_通所リハ",
                                       "種類17_用具貸与",
                                       "種類21_短期生活",
                                       "種類22_短期老健",
                                       "種類31_療養指導",
                                       "種類51_老人福祉施設",
                                       "種類52_老人保健施設",
                                       "種類71_地域密着夜間対応訪問介護",
                                       "種類72_地域密着通所介護"}

        Dim tablename As String = "M_登録情報_自社"
        Dim field As String
        ' Indexed by the service code itself rather than by position, so the array must be larger
        ' than the highest code in infokey (72).
        Dim servicenum(100) As String

        adoObj.GetRs(String.Format("Select * From [{0}]", tablename))
        Do Until adoObj.EOF()
            For ii As Integer = 0 To infokey.Length - 1
                field = "自己_PK_事業所_" & infokey(ii)

                servicenum(infokey(ii)) = adoObj.GetString(field)
            Next ii

            ' Only the first row of M_登録情報_自社 is read; any further rows are ignored.
            Exit Do
        Loop

        For ii As Integer = 0 To infokey.Length - 1
            ' The patch goes ahead only if at least one service code has an office key set.
            If servicenum(infokey(ii)) <> "" Then
                flg = True
                Exit For
            End If
        Next

        If flg = False Then
            ' Returns before the done flag is written, so the patch is tried again on the next
            ' run.
            Exit Sub
        End If


        If FCLib.fc.Is生活介護版 = True Then
            ' This exit is also taken before the flag is written, so 生活介護版 installs never record
            ' the patch as done.
            Exit Sub
        End If

        Dim wh As String
        Dim tblName As String
        Dim data_count As Integer

        ' The flag holds "済," followed by a timestamp, so only its first character is tested.
        If Mid(FCLib.PropDB.Patch_利用者情報サービス種類セット, 1, 1) = "済" Then
            Exit Sub
        End If

        tblName = "M_利用者_個人"
        wh = "[更新キー] Is Not Null"
        ' The same where clause drives both this count and the update recordset below, so the
        ' progress bar maximum matches the number of rows visited.
        data_count = adoObj.GetRs_SelectCount(tblName, wh, "", False)

        If Not pbar Is Nothing Then
            pbar.Maximum = data_count
            pbar.Value = 0
        End If
        Dim name As String
        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)

        With adoObj

            .GetRs_Update(tblName, wh)

            Do Until .EOF
                name = .GetString("姓") & " " & .GetString("名")

                ' All 14 columns are overwritten on every user, so any values set by hand
                ' beforehand are replaced.
                For ii As Integer = 0 To infokey.Length - 1
                    If servicenum(infokey(ii)) <> "" Then

                        .SetString(servicename(ii), "1")
                    Else

                        .SetString(servicename(ii), "")
                    End If

                Next ii


                .Update()


                If Not pbar Is Nothing Then
                    pbar.Value += 1
                    pbar.Refresh()
                    lblMsg.Text = "[" & name & "] さん (" & pbar.Value & "/" & data_count & ") を更新しています..."
                    lblMsg.Refresh()

                    ' Pumps UI messages so the form repaints during a long loop.
                    FCLib.fc._DoEvents()
                End If

                .MoveNext()
            Loop
        End With

        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)

        ' Written only after the update loop and unlock finish; an exception before this point
        ' leaves the flag unset, and the patch runs again.
        FCLib.PropDB.Patch_利用者情報サービス種類セット = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))

        If Not pbar Is Nothing Then
            pbar.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the daily-log template from scratch: both log tables are emptied, then template
    ''' number 1 gets a header row with three approval labels and seven detail rows.
    ''' </summary>
    Private Sub Patch_初期値設定_日誌_基本フォーマットセット(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        If Mid(FCLib.PropDB.patch_初期値設定_日誌_基本フォーマットセット, 1, 1) = "済" Then
            Exit Sub
        End If
        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)

        ' The header and detail tables are both emptied first, so template 1 and its details are
        ' recreated from nothing rather than merged with old rows.
        adoObj.ExecCmd(String.Format("Delete From [{0}]", "T_日常業務_業務日誌_基本"), False)
        adoObj.ExecCmd(String.Format("Delete From [{0}]", "T_日常業務_業務日誌_詳細"), False)

        adoObj.GetRs_Update("T_日常業務_業務日誌_基本", "")
        If adoObj.EOF Then
            adoObj.Append()
            ' Reports step 1, with the recordset's RecordCount as the maximum.
            SetProgressBarProp(lblMsg, pbar, 1, adoObj.RecordCount, "日誌の基本フォーマットを作成")
            adoObj.SetString("ひな型名", "居宅介護支援専門員業務日誌")
            adoObj.SetInt("ひな型番号", 1)
            adoObj.SetString("認証欄名1", "事務局長")
            adoObj.SetString("認証欄名2", "主任")
            adoObj.SetString("認証欄名3", "介護支援専門員")
            adoObj.Update()
        End If

        ' The first item is a heading row; 詳細番号 is assigned 1 to 7 in list order.
        Dim list() As String = {"[行動予定]",
                                "訪問", "相談", "申請", "事務",
                                "連絡調整", "その他"}

        Dim num As Integer = 0
        For Each fldname As String In list
            ' An updatable recordset is reopened before each appended detail row.
            adoObj.GetRs_Update("T_日常業務_業務日誌_詳細", String.Format("[{0}] Is Null", "更新キー"))
            adoObj.Append()
            adoObj.SetInt("ひな型番号", 1)
            num += 1
            adoObj.SetInt("詳細番号", num)
            adoObj.SetString("項目", fldname)
            adoObj.Update()
        Next

        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)


        FCLib.PropDB.patch_初期値設定_日誌_基本フォーマットセット = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))

    End Sub

    ''' <summary>
    ''' Saves default entries for several history-combo categories, then rewrites each 家族図 sample in
    ''' M_文例設定 with its decoded text and a 文例２ value.
    ''' </summary>
    Private Sub Patch_初期値設定_ヒストリーコンボ項目セット(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        If Mid(FCLib.PropDB.Patch_初期値設定_ヒストリーコンボ項目セット, 1, 1) = "済" Then
            Exit Sub
        End If

        SetProgressBarProp(lblMsg, pbar, 1, 1, "ヒストリーコンボ項目セット")

        Dim History As New MyHistoryCombo
        With History

            ' Setting _Myヒストリ項目名 selects the category that the following _Myデータ保存 calls store
            ' into, so each group of entries must come after its category name.
            ._Myヒストリ項目名 = "注意事項（分類）"
            ._Myデータ保存("服薬")
            ._Myデータ保存("移動・移乗")
            ._Myデータ保存("食事")
            ._Myデータ保存("排尿・排便")
            ._Myデータ保存("送迎")
            ._Myデータ保存("住居")
            ._Myデータ保存("近隣・道路状況")
            ._Myデータ保存("契約")

            ._Myヒストリ項目名 = "支援経過（分類）"
            ._Myデータ保存("サービス提供報告")
            ._Myデータ保存("苦情")
            ._Myデータ保存("訪問：サービス利用票")
            ._Myデータ保存("訪問：その他")
            ._Myデータ保存("認定調査")
            ._Myデータ保存("モニタリング")
            ._Myデータ保存("電話相談")
            ._Myデータ保存("契約")

            ._Myヒストリ項目名 = "支援経過（場所）"
            ._Myデータ保存("自宅")

            ._Myヒストリ項目名 = "日常業務（場所）"
            ._Myデータ保存("ひやりはっと")

            ._Myヒストリ項目名 = "ガイドライン_c07サービスリスト"
            ._Myデータ保存("■：就寝")
            ._Myデータ保存("□：起床")
            ._Myデータ保存("☆：入浴")
            ._Myデータ保存("△：食事")
            ._Myデータ保存("○：排尿")
            ._Myデータ保存("◎：排便")


            ._Myヒストリ項目名 = "ガイドライン_1日の予定_本人が自分でしていること"
            ._Myデータ保存("■：就寝")
            ._Myデータ保存("□：起床")
            ._Myデータ保存("☆：入浴")
            ._Myデータ保存("△：食事")
            ._Myデータ保存("○：排尿")
            ._Myデータ保存("◎：排便")

        End With

        '家族図更新
        Dim 家族図 As c家族図
        ' Every 家族図 row is first copied into a list, because adoObj is replaced by the locked
        ' connection and reused for the UPDATE commands while the list is being walked.
        Dim Fc_家族図_Coll As New List(Of c家族図)
        家族図 = New c家族図
        ' The [項目名] condition is appended directly after the WHERE text built by AdoMakeSqlWhere.
        adoObj.GetRs(String.Format("Select * From [{0}] {1} [項目名] = '家族図'", _
                              "M_文例設定", _
                              FCLib.mAdo.AdoMakeSqlWhere("", False)))
        Do Until adoObj.EOF()
            家族図 = New c家族図
            家族図.家族図 = adoObj.GetString("文例")
            家族図.更新キー = adoObj.GetString("更新キー")
            家族図.文例名 = adoObj.GetString("利用者氏名")

            Fc_家族図_Coll.Add(家族図)

            adoObj.MoveNext()
        Loop

        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)

        Dim w分割() As String
        Dim data As String
        Dim num As Integer
        Dim file分割作成メンバー As c家族図
        For Each file分割作成メンバー In Fc_家族図_Coll
            Dim sb As New System.Text.StringBuilder

            ' The stored text is decoded and stripped of CR and LF before it is written back, so
            ' 文例 is saved as one unbroken line.
            data = FCLib.fc.s文字関係.DecodeChar(file分割作成メンバー.家族図, True)
            data = Replace(data, vbCr, "")
            data = Replace(data, vbLf, "")
            w分割 = m印刷処理.MakeSentence(data, 20, vbCrLf, False)

            num = w分割(1).Length

            ReDim Preserve w分割(14)

            ' Single quotes are doubled so the text stays a valid SQL string literal.
            sb.Append(String.Format("update [{0}] set [文例] = '{1}'", "M_文例設定", Replace(data, "'", "''")))

            ' Mid from position 13 keeps the name from its 13th character onward. A 20-character
            ' value gives its last 8 characters, and a value shorter than 13 characters gives an
            ' empty string.
            data = Microsoft.VisualBasic.Mid(file分割作成メンバー.文例名, 13)
            sb.Append(String.Format(", [文例２] = '{0}'", Replace(data, "'", "''")))

            sb.Append(String.Format("Where [更新キー] ='{0}'", Replace(file分割作成メンバー.更新キー, "'", "''")))

            adoObj.ExecCmd(sb.ToString, False)
        Next

        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)

        FCLib.PropDB.Patch_初期値設定_ヒストリーコンボ項目セット = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))
    End Sub


    ''' <summary>
    ''' Deletes 売掛入金 rows whose 対象年月 is 201112 or earlier.
    ''' </summary>
    Private Sub Patch_売掛入金_未収金平成23年以前を削除(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        Const Msg As String = "Patch_売掛入金_未収金平成23年以前を削除"
        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        If Mid(FCLib.PropDB.Patch_売掛入金_未収金平成23年以前を削除, 1, 1) = "済" Then
            Exit Sub
        End If

        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)

        With adoObj

            ' 対象年月 is compared as text; fixed-width YYYYMM values sort like numbers, so '201112'
            ' is deleted and '201201' is kept. SelectUpdate steps through the matching rows, and
            ' each one is deleted and committed in turn.
            For Each adoDel As FCLib.cAdo In New FCLib.SelectUpdate(cV4_データ_売掛入金._TBL名, "[対象年月] <= '201112'", adoObj)
                adoDel.Delete()
                adoDel.Update()
            Next
        End With

        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)

        FCLib.PropDB.Patch_売掛入金_未収金平成23年以前を削除 = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))

        If Not pbar Is Nothing Then
            pbar.Value = 0
        End If

    End Sub


    ''' <summary>
    ''' Writes default meal times into M_初期値情報.
    ''' </summary>
    Private Sub Patch_食事時間_初期値登録()
        Const Msg As String = "Patch_食事時間_初期値登録"

        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        If Mid(FCLib.PropDB.Patch_食事時間_初期値登録, 1, 1) = "済" Then
            Exit Sub
        End If

        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)

        Dim str As String
        str = "1900-01-01 {0}:00:00.000"
        Dim sql As String

        ' The UPDATE has no WHERE clause, so every row of M_初期値情報 gets the same five times.
        sql = String.Format("update {0} set ", "M_初期値情報")
        ' Each time is stored on the date 1900-01-01 with only the hour set; "07" gives
        ' '1900-01-01 07:00:00.000'.
        sql &= String.Format("食事時間_朝食 = '{0}', ", String.Format(str, "07"))
        sql &= String.Format("食事時間_amおやつ = '{0}', ", String.Format(str, "10"))
        sql &= String.Format("食事時間_昼食 = '{0}', ", String.Format(str, "12"))
        sql &= String.Format("食事時間_pmおやつ = '{0}', ", String.Format(str, "15"))
        sql &= String.Format("食事時間_夕食 = '{0}' ", String.Format(str, "18"))

        adoObj.ExecCmd(sql, False)

        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)

        FCLib.PropDB.Patch_食事時間_初期値登録 = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))

    End Sub

    ''' <summary>
    ''' Finds rows that share an 更新キー in a fixed list of tables and writes them to a Shift-JIS text
    ''' file named after the database in the current folder, then shows a message. Any exception is
    ''' caught and ignored, so a failure produces neither the file nor the message.
    ''' </summary>
    Public Sub Patch_更新キー重複チェック(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        Const Msg As String = "Patch_更新キー重複チェック"

        Dim テーブル定義 As New List(Of テーブル定義)

        Using adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Seq
            Try

                '性能改善
                '対象のテーブル名が決まっているのでそこを絞り込む

                '      「######_更新キー重複.txt」が見つかりました。
                '
                '      /*M_初期値情報*/
                '      /*None*/
                '        同じ内容のレコードが２件あります：更新キー
                '（ここに重複しているレコードの更新キーが出力）

                Dim reg As New List(Of String)
                reg =
                    New List(Of String) _
                        ({
                         "M_初期値情報",
                         "M_登録情報_職員",
                         "M_利用者_個人",
                         "M_履歴",
                         "T_サービス計画_介護支援経過",
                         "T_バイナリ",
                         "T_日常業務_バイタル",
                         "T_日常業務_簡易メールグループ",
                         "T_日常業務_食事摂取記録",
                         "T_日常業務_入浴記録",
                         "T_日常業務_排泄記録",
                         "T_予定管理_居宅月間",
                         "T_予定管理_居宅週間",
                         "T_利用者情報_注意事項"
                         }
                    )

                Dim Tablename As String
                ' On SQL Server, sysobjects rows with xtype 'U' are user tables; only the tables
                ' that also appear in reg are checked.
                adoObj.GetRs("SELECT name FROM sysobjects WHERE xtype In('U') order by name")
                Do Until adoObj.EOF
                    Tablename = adoObj.GetString("name")
                    If reg.Contains(Tablename) Then
                        テーブル定義.Add(New テーブル定義(Tablename, Nothing))
                    End If
                    adoObj.MoveNext()
                Loop

                For Each table As テーブル定義 In テーブル定義


                    ' Column definitions must be loaded before the scan, because table.レコード sets
                    ' both the column header and the order of values in each output line.
                    table.Load_テーブル定義(adoObj)
                Next

                Dim str As String = ""
                Dim key As String
                Dim max As Integer = テーブル定義.Count
                Dim num As Integer = 0

                For Each table As テーブル定義 In テーブル定義
                    num += 1
                    SetProgressBarProp(lblMsg, pbar, num, max, table.テーブル名 & "をチェック中")


                    ' The subquery groups by 更新キー and keeps keys that occur more than once, so
                    ' every row carrying such a key is returned; a key used twice yields both
                    ' rows.
                    adoObj.GetRs(String.Format("SELECT * from {0} " &
                        "WHERE [更新キー] IN(" &
                                "SELECT [更新キー] FROM {0} group by [更新キー] " &
                                "HAVING count([更新キー] ) > 1)", _
                                table.テーブル名))

                    key = ""
                    Do Until adoObj.EOF
                        Dim txt As String = ""
                        Dim _１回目 As Boolean = True
                        ' Each row becomes one line of its column values joined by commas, in the
                        ' order of table.レコード.
                        For Each レコード定義 As テーブル定義.レコード定義 In table.レコード
                            If _１回目 = True Then
                                _１回目 = False
                            Else
                                txt &= ","
                            End If
                            txt &= adoObj.GetString(レコード定義.レコード名)
                        Next
                        key &= vbCrLf & txt
                        adoObj.MoveNext()
                    Loop

                    If key <> "" Then
                        Dim レコード名 As String = ""
                        For Each レコード定義 As テーブル定義.レコード定義 In table.レコード

                            If レコード名 <> "" Then
                                レコード名 &= ","
                            End If
                            レコード名 &= レコード定義.レコード名
                        Next
                        str &= "/*" & table.テーブル名 & "*/" & vbCrLf _
                               & "/*" & レコード名 & "*/" & key & vbCrLf
                    End If
                Next


                If str <> "" Then
                    Dim path As String = FCLib.fc.s文字関係.AppendYenChar(FCLib.fc.fファイル関係.カレントフォルダを取得())
                    ' The file is overwritten on each run, not appended to.
                    Using writer As New IO.StreamWriter(path & adoObj.DBName & "_更新キー重複.txt", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
                        writer.Write(str)
                    End Using

                    MsgBox("【開発EXEのみのエラー】更新キーの重複が見つかりました。" & vbCrLf _
                         & vbCrLf _
                         & "出力ファイル名：" & adoObj.DBName & "_更新キー重複.txt")

                End If
            Catch ex As Exception
            End Try
        End Using
    End Sub

    Private Sub Patch_排泄記録_排泄項目_初期値登録()
        Const Msg As String = "Patch_排泄記録_排泄項目_初期値登録"

        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        If Mid(FCLib.PropDB.Patch_排泄記録_排泄項目_初期値登録, 1, 1) = "済" Then
            Exit Sub
        End If

        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)

        Dim str As String
        str = "トイレ" & vbTab & "紙おむつ" & vbTab & "布おむつ" & vbTab & "尿取りパッド" & vbTab & "ポータブルトイレ" & vbTab & "導尿" & vbTab & "摘便" & vbTab & "差し込み便器" & vbTab & "採尿器" & vbTab & "自動採尿器"
        Dim sql As String

        sql = String.Format("update {0} set 排泄記録_排泄用具_項目名 = '{1}'", "M_初期値情報", str)

        adoObj.ExecCmd(sql, False)

        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)

        FCLib.PropDB.Patch_排泄記録_排泄項目_初期値登録 = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))

    End Sub

#End Region

    ''' <summary>
    ''' M_履歴の登録Seq番号が同じレコードが複数あった後の補正処理
    ''' </summary>
    ''' <param name="lblMsg"></param>
    ''' <param name="pbar"></param>
    ''' <remarks></remarks>
    Public Sub Patch_M_履歴_Seq番号修正(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        ' Uses AdoObj_Upd directly, with no lock and no done flag.
        With FCLib.fc.AdoObj_Upd
            Dim sql As String
            'M_履歴のレコードで項目名、登録Seq番号が重複したレコードがあるなら削除

            sql = "" &
            "SELECT * " &
            "FROM " & _
            " (" &
                vbTab & "SELECT [項目名],[登録Seq番号],COUNT([登録Seq番号]) As 件数 " &
            "    From {0} " &
            "    WHERE [レコード削除情報] IS NULL" &
                vbTab & "GROUP BY [項目名] ,[登録Seq番号] " &
            " )as TMP " &
            " WHERE 件数 > 1"

            ' Finds each (項目名, 登録Seq番号) pair that appears on more than one undeleted row. The
            ' results are copied into dt because the same recordset object is reused by the
            ' queries inside the loop.
            .GetRs(String.Format(sql, "M_履歴"))
            Dim dt As New DataTable
            dt.Columns.Add("項目名")
            dt.Columns.Add("登録Seq番号")
            dt.Columns.Add("件数")

            Dim rec As DataRow
            Dim max As Integer = .RecordCount()

            Dim num As Integer = 0
            Do Until .EOF
                num += 1

                SetProgressBarProp(lblMsg, pbar, num, max, "M_履歴を再設定中")

                rec = dt.NewRow()

                rec("項目名") = .GetString("項目名")
                rec("登録Seq番号") = .GetString("登録Seq番号")
                rec("件数") = .GetInt("件数")
                dt.Rows.Add(rec)

                .MoveNext()
            Loop

            Dim work As DataTable
            Dim work_row As DataRow
            Dim rec_num As Integer
            For Each rec In dt.Rows

                ' For each duplicated pair, reads the highest 登録Seq番号 in use for that 項目名. This
                ' query does not filter on レコード削除情報, so deleted rows count toward the maximum.
                .GetRs(String.Format("SELECT [項目名],min(登録Seq番号) as [最小値],max(登録Seq番号) as [最大値] From [{0}] {1} {2}", _
                       "M_履歴", _
                       String.Format("WHERE [項目名] = '{0}'", Replace(rec("項目名"), "'", "''")), _
                       "GROUP BY [項目名]"))

                work = New DataTable
                work.Columns.Add("項目名")
                work.Columns.Add("最小値")
                work.Columns.Add("最大値")

                Do Until .EOF
                    work_row = work.NewRow()

                    work_row("項目名") = .GetString("項目名")
                    work_row("最小値") = .GetInt("最小値")
                    work_row("最大値") = .GetInt("最大値")
                    work.Rows.Add(work_row)

                    .MoveNext()
                Loop

                For Each work_row In work.Rows
                    rec_num = FCLib.fc.ToInt(work_row("最大値").ToString, False)

                    ' Only rows numbered at the duplicated seq are picked, oldest update first. The
                    ' first keeps its number and the rest are numbered on from the maximum. With
                    ' seqs 1,3,3,3 and a maximum of 10, the two newer 3s become 11 and 12.
                    .GetRs_Update("M_履歴", String.Format(" [項目名] = '{0}' AND [登録seq番号] ={1} Order By レコード更新情報", Replace(work_row("項目名"), "'", "''"), rec("登録Seq番号")))
                    ' max and num are reused as this inner loop's progress counters, replacing the
                    ' values from the first pass.
                    max = .RecordCount
                    num = 0


                    ' The oldest row is skipped so that it keeps its number. If only one row
                    ' matches, nothing is skipped and that row is moved to the maximum plus one.
                    If .RecordCount > 1 Then
                        .MoveNext()

                    End If

                    Do Until .EOF
                        num += 1

                        SetProgressBarProp(lblMsg, pbar, num, max, "M_履歴を再設定中")

                        rec_num += 1
                        .SetInt("登録seq番号", rec_num)
                        .Update()

                        .MoveNext()
                    Loop
                Next
            Next

        End With
    End Sub

#Region " PrecheckPatch本体 "
    ''' <summary>
    ''' Resets each user's モニタリング最終更新日 to the latest 作成年月日 among their undeleted monitoring records.
    ''' When a user has no such record, the date is cleared.
    ''' </summary>
    Private Sub Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正(lblMsg As System.Windows.Forms.Label, pbar As System.Windows.Forms.ProgressBar)
        Const Msg As String = "Patch モニタリング最終更新日更新"
        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        If Mid(FCLib.PropDB.Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正, 1, 1) = "済" Then
            Exit Sub
        End If
        'ロック
        adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.メンテナンス)
        Dim gousuu_sum As Integer = 0
        Dim gousuu As Integer = 0
        ' The latest-date table is built in full before the user loop starts, so the scan below
        ' works from this snapshot.
        Dim dtモニタリング_更新日 As DataTable = makeDataTableモニタリング_最新作成日_作成件数_削除件数(adoObj, lblMsg, pbar)
        gousuu_sum = adoObj.GetRs_SelectCount("M_利用者_個人", "", "", False)
        Dim FilterString As String
        Dim rResult As DataRow()


        For Each adoUserMaster As FCLib.cAdo In New FCLib.SelectUpdate("M_利用者_個人", "", adoObj)

            gousuu += 1
            SetProgressBarProp(lblMsg, pbar, gousuu, gousuu_sum, "「居宅サービス計画・モニタリング」の最新作成日を再設定中")

            Debug.Print(String.Format(Msg & "　修正前：{0} :{1}", adoUserMaster.GetString(Field_利用者_PK_利用者), adoUserMaster.GetDate(Field_利用者_モニタリング最終更新日)))

            '該当するユーザが取得できたものに対して処理を行なう
            FilterString = String.Format("{0} = '{1}'", _
                                         Field_モニタリング_FK_利用者, _
                                         adoUserMaster.GetString(Field_利用者_PK_利用者))

            ' The helper groups by FK_利用者, so a user has at most one matching row; a length other
            ' than 1 means the user has no monitoring record.
            rResult = dtモニタリング_更新日.Select(FilterString)

            If rResult.Length() = 1 Then
                '最新の作成日を取得し、ユーザマスタに設定されている最新作成日と違うなら修正
                If adoUserMaster.GetDate(Field_利用者_モニタリング最終更新日) <> FCLib.DateJp.CDate(rResult(0)(Field_モニタリング_作成年月日)) Then
                    adoUserMaster.SetDate(Field_利用者_モニタリング最終更新日, FCLib.DateJp.CDate(rResult(0)(Field_モニタリング_作成年月日)))
                    adoUserMaster.Update()

                    Debug.Print(String.Format(Msg & "　修正後：{0} :{1}", adoUserMaster.GetString(Field_利用者_PK_利用者), adoUserMaster.GetDate(Field_利用者_モニタリング最終更新日)))
                Else
                    Debug.Print(String.Format(Msg & "　最新作成日は一致なので更新しない：{0} ", adoUserMaster.GetString(Field_利用者_PK_利用者)))
                End If
            Else
                '作成されているモニタリングが存在しないユーザ
                '最新日付を５年生との日付で覚えている状態ならクリアする

                If Not FCLib.mAdo.isNullDate(adoUserMaster.GetDate(Field_利用者_モニタリング最終更新日)) Then
                    ' DateTime.MinValue serves as the cleared date; isNullDate is the test used
                    ' above to recognise an already-cleared value.
                    adoUserMaster.SetDate(Field_利用者_モニタリング最終更新日, DateTime.MinValue)
                    adoUserMaster.Update()

                    Debug.Print(String.Format(Msg & "　NULLに修正後：{0} :{1}", adoUserMaster.GetString(Field_利用者_PK_利用者), adoUserMaster.GetDate(Field_利用者_モニタリング最終更新日)))
                Else
                    Debug.Print(String.Format(Msg & "　最新作成日がNULLなので更新しない：{0} ", adoUserMaster.GetString(Field_利用者_PK_利用者)))
                End If
            End If
        Next
        'アンロック
        FCLib.mLock.UnLockDB(adoObj, "", DateTime.MinValue)
        FCLib.PropDB.Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正 = "済," & FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))
    End Sub

    'Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正
    Private Function makeDataTableモニタリング_最新作成日_作成件数_削除件数(adoObj As FCLib.cAdo, lblMsg As System.Windows.Forms.Label, pbar As System.Windows.Forms.ProgressBar) As DataTable


        Dim str As New System.Text.StringBuilder
        str.Append(" SELECT MAX([作成年月日]) AS [作成年月日],")
        str.Append(" FK_利用者 ")
        str.Append(" FROM ")
        str.Append("T_サービス計画_居宅_モニタリング評価_01基本")
        ' A scalar subquery that finds no plan row yields NULL, so a monitoring record with no
        ' matching plan passes this test and is kept.
        str.Append(String.Format(" WHERE ((SELECT {0}.レコード削除情報 FROM {0} WHERE ({1}.FK_利用者 = FK_利用者) And ({1}.FK_計画_基準 = FK_計画_基準)) Is NULL) ", _
                                 FCLib.mAdo.TBL_KEIKAKUSYO_1, _
                                 "T_サービス計画_居宅_モニタリング評価_01基本"))
        str.Append(" And レコード削除情報 Is NULL ")
        str.Append(" GROUP BY FK_利用者 ")

        adoObj.GetRs(str.ToString)

        Dim dtモニタリング_更新日 As New DataTable

        dtモニタリング_更新日.Columns.Add(Field_モニタリング_作成年月日)
        dtモニタリング_更新日.Columns.Add(Field_モニタリング_FK_利用者)

        ' The recordset's RecordCount is used as the progress maximum.
        Dim gousuu As Integer = adoObj.RecordCount
        Dim cntedUser As Integer = 0
        Do Until adoObj.EOF
            cntedUser += 1
            SetProgressBarProp(lblMsg, pbar, cntedUser, gousuu, "「居宅サービス計画・モニタリング」の最新作成日を取得中")
            Dim dr As DataRow = dtモニタリング_更新日.NewRow()
            dr(Field_モニタリング_FK_利用者) = adoObj.GetString(Field_モニタリング_FK_利用者)
            ' The columns were added without a type, so they default to String and the date is
            ' stored as text; the caller converts it back with FCLib.DateJp.CDate.
            dr(Field_モニタリング_作成年月日) = adoObj.GetDate(Field_モニタリング_作成年月日)
            dtモニタリング_更新日.Rows().Add(dr)

            adoObj.MoveNext()
        Loop
        Return dtモニタリング_更新日
    End Function
#End Region
End Module
