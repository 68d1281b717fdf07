' Holds one-off database maintenance patches for the care-record and billing tables. The older
' patches share one pattern: skip when the PropDB marker for the patch already starts with 済, take
' the update object from LockDB, run fixed SQL or copy rows, call UnLockDB, then store 済 plus the
' current timestamp in that marker. The newer ones are functions of the form (cAdo, Label,
' ProgressBar) As Boolean that executePatch_ wrappers hand, with a marker name, to
' execMaintenaceWithロックあり. Those functions write through the cAdo they receive, and most walk the
' cached 利用者 or 職員 lists in mCashManager.
Imports FCLib
Imports FCLib.fc

Partial Module mMaintenance
    Private Sub Patch_通所系計画書_プログラムに昼食セット(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim Adoupd As cAdo = AdoObj_Upd
        Dim sql As String

        ' Only the first character of the marker is tested, so any stored value beginning with 済
        ' counts as done, whatever timestamp follows the comma.
        If Mid(PropDB.Patch_通所系計画書_プログラムに昼食セット, 1, 1) = "済" Then Exit Sub
        ' The object used for the updates is the one LockDB returns, and it replaces the
        ' AdoObj_Upd value assigned on the declaration.
        Adoupd = LockDB()

        ' Neither update has a WHERE clause, so every plan row in both tables gets '昼食' in its old
        ' item-14 column.
        sql = String.Format("update {0} set プログラム内容14_旧昼食 = '昼食'", "T_サービス計画_提供_通所介護計画書01_基本")
        Adoupd.ExecCmd(sql)

        sql = String.Format("update {0} set プログラム_内容14_旧昼食 = '昼食'", cデータ_提供サービス計画書_通所リハビリ計画書.TableName)
        Adoupd.ExecCmd(sql)

        UnLockDB(Adoupd)
        ' The marker is written last, after UnLockDB, so it is only set once both updates have
        ' been issued.
        PropDB.Patch_通所系計画書_プログラムに昼食セット = "済," & d日付関係.西暦YMDHMS(d日付関係.当日(False))

    End Sub

    Private Sub Patch_ケア記録_初期値登録()
        Dim Adoupd As cAdo = AdoObj_Upd
        Dim sql As String

        If Mid(PropDB.Patch_ケア記録_初期値登録, 1, 1) = "済" Then Exit Sub
        Adoupd = LockDB()

        ' A single UPDATE without WHERE sets the three print titles on every row of M_初期値情報.
        sql = String.Format("update {0} set ", "M_初期値情報")
        sql &= String.Format("ケア記録_印刷_帳票タイトル = '{0}', ", "ケア記録")
        sql &= String.Format("ケア記録_印刷_記録日時列タイトル = '{0}', ", "記録日時")
        sql &= String.Format("ケア記録_印刷_作成日タイトル = '{0}' ", "作成日")

        Adoupd.ExecCmd(sql)

        UnLockDB(Adoupd)
        PropDB.Patch_ケア記録_初期値登録 = "済," & d日付関係.西暦YMDHMS(d日付関係.当日(False))
    End Sub

    ''' <summary>
    ''' 初期値情報[日勤夜勤_印刷_初期表示期間]の更新
    ''' </summary>
    Private Sub Patch_日勤夜勤_初期値登録()
        Dim Adoupd As cAdo = AdoObj_Upd
        Dim sql As String

        If Mid(PropDB.Patch_日勤夜勤_初期値登録, 1, 1) = "済" Then Exit Sub
        Adoupd = LockDB()

        sql = String.Format("update {0} set ", "M_初期値情報")
        ' The values 3, 7 and 30 go in as unquoted numeric literals, unlike the quoted strings in
        ' the ケア記録 patch.
        sql &= String.Format("レポート掲載期間1 = {0}, ", "3")
        sql &= String.Format("レポート掲載期間2 = {0}, ", "7")
        sql &= String.Format("レポート掲載期間3 = {0} ", "30")

        Adoupd.ExecCmd(sql)

        UnLockDB(Adoupd)
        PropDB.Patch_日勤夜勤_初期値登録 = "済," & d日付関係.西暦YMDHMS(d日付関係.当日(False))
    End Sub

    Public Sub Patch_平成26年度4月報酬改定_請求再計算(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        ' The care-insurance part runs first, then the 医療訪問看護 batch, and both receive the same
        ' label and progress bar.
        Patch_平成26年度4月報酬改定_介護保険分_請求再計算(lblMsg, pbar)
        Dim m As New MentenanceBatch医療訪問看護_請求再計算()
        m.doMentenance(lblMsg, pbar)
    End Sub

    Private Sub Patch_平成26年度4月報酬改定_介護保険分_請求再計算(Optional ByVal lblMsg As System.Windows.Forms.Label = Nothing, Optional ByVal pbar As System.Windows.Forms.ProgressBar = Nothing)
        Dim Adoupd As cAdo = AdoObj_Upd
        ' Only resets the progress bar, when one is passed, before the caller hands it on to the
        ' 医療訪問看護 batch.
        If pbar IsNot Nothing Then pbar.Value = 0

    End Sub

    ''' <summary>
    ''' 項目選択のため記録設定_選択項目へマスト管理 履歴の移行と支援経過と履歴で選択項目のも登録
    ''' </summary>
    Private Sub Patch_記録設定_選択項目()
        Dim Adoseq2_Kiroku As cAdo = AdoObj_Seq

        If Mid(PropDB.Patch_記録設定_選択項目, 1, 1) = "済" Then Exit Sub

        ' As in the other patches, the object returned by LockDB replaces the AdoObj_Seq value
        ' from the declaration.
        Adoseq2_Kiroku = LockDB()

        'マスト管理へ項目選択設定 使用する
        Adoseq2_Kiroku.ExecCmd(" UPDATE [M_初期値情報] SET [経過記録_内容_FCP入力方法] = '0' , [経過記録_履歴保存] = '1' ")
        'マスト管理へ項目選択設定 使用する
        Adoseq2_Kiroku.ExecCmd(" UPDATE [M_登録情報_職員] SET [権限_マスタ管理] = '1' WHERE [レコード削除情報] IS NULL AND [権限_Admin] = 1 ")

        '①支援経過内容をM_記録設定_経過記録へ移行
        Dim strSql As New System.Text.StringBuilder
        ' Only live rows are copied: no deletion info, but creation info present.
        strSql.Append("Select * From [M_文例設定] WHERE [レコード削除情報] is Null AND [レコード作成情報] is Not Null AND ")
        strSql.Append(" [項目名] = '支援経過内容' ")
        Adoseq2_Kiroku.GetRs(strSql.ToString)
        ' The read loop finishes before any SaveData call, because rows are buffered in this list
        ' and saved afterwards.
        Dim passdata As New List(Of cデータ_記録設定_経過記録)
        Do While Not Adoseq2_Kiroku.EOF
            Dim pass As New cデータ_記録設定_経過記録
            ' Each copied row gets the new item name 経過記録_内容 and keeps its 文例 and 登録seq番号 from the
            ' source row.
            pass.項目名 = "経過記録_内容"
            pass.文例 = Adoseq2_Kiroku.GetString("文例")
            pass.登録seq番号 = Adoseq2_Kiroku.GetInt("登録seq番号")
            passdata.Add(pass)
            Adoseq2_Kiroku.MoveNext()
        Loop
        For Each pass As cデータ_記録設定_経過記録 In passdata : pass.SaveData(True, "M_記録設定_経過記録", "") : Next


        '②項目選択へ移行
        Dim _項目名() As String = {"支援経過(場所)", "支援経過(分類)",
                               "入浴記録_入浴方法",
                               "排泄記録_排尿形態", "排泄記録_排尿量", "排泄記録_排便形態", "排泄記録_排便量",
                               "その他水分摂取_内容"}

        ' Each listed name is moved from M_履歴 into M_記録設定_選択項目 with freshly numbered rows.
        For Each 項目名 As String In _項目名

            Dim passdatasentaku As New List(Of cデータ_記録設定_選択項目)
            ' 選択項目 continues from the maximum over the whole table, so it stays unique across all
            ' item names, while 登録seq番号 continues per item name. ISNULL makes an empty table start
            ' from 0, so the first new row gets 1.
            Adoseq2_Kiroku.GetRs("SELECT ISNULL(MAX([選択項目]),0) AS '選択項目' FROM [M_記録設定_選択項目]")
            ' GetString returns text that is converted implicitly to Integer here and at the other
            ' MAX reads.
            Dim Row1_選択項目 As Integer = Adoseq2_Kiroku.GetString("選択項目")

            Adoseq2_Kiroku.GetRs(String.Format("SELECT ISNULL(MAX([登録seq番号]),0) AS '登録seq番号' FROM [M_記録設定_選択項目]  WHERE [項目名] = '{0}' ", 項目名))
            Dim Row1_登録seq番号 As Integer = Adoseq2_Kiroku.GetString("登録seq番号")
            ' Ordering by 登録seq番号 makes the new numbers follow the source order. Example: table
            ' max 選択項目 5, item max seq 2, three history rows give 選択項目 6, 7, 8 and seq 3, 4, 5.
            Dim CmdSt As String = "Select * From [M_履歴] WHERE [レコード削除情報] is Null AND [レコード作成情報] is Not Null AND [項目名] = '{0}' ORDER BY [登録seq番号] "
            Adoseq2_Kiroku.GetRs(String.Format(CmdSt, 項目名))
            Do While Not Adoseq2_Kiroku.EOF
                Row1_選択項目 += 1
                Row1_登録seq番号 += 1
                Dim pass As New cデータ_記録設定_選択項目
                Dim cmditem1 As String = Adoseq2_Kiroku.GetString("項目名").ToString
                ' The comparison is case- and width-insensitive, so full-width and half-width
                ' parentheses both match. Only the two 支援経過 names are renamed; every other name is
                ' kept as read.
                If StrConv(LCase(cmditem1), vbNarrow) = StrConv(LCase("支援経過(場所)"), vbNarrow) Then
                    pass.項目名 = "経過記録_場所"
                ElseIf StrConv(LCase(cmditem1), vbNarrow) = StrConv(LCase("支援経過(分類)"), vbNarrow) Then
                    pass.項目名 = "経過記録_分類"
                Else
                    pass.項目名 = cmditem1
                End If
                pass.値 = Adoseq2_Kiroku.GetString("値")
                pass.選択項目 = Row1_選択項目
                pass.登録seq番号 = Row1_登録seq番号
                ' Migrated rows are tagged マスト管理_旧 to mark their origin.
                pass.履歴情報 = 履歴情報.マスト管理_旧

                passdatasentaku.Add(pass)
                Adoseq2_Kiroku.MoveNext()
            Loop
            ' As with the 経過記録 copy, saving waits until the history recordset has been read to the
            ' end.
            For Each pass As cデータ_記録設定_選択項目 In passdatasentaku : pass.SaveData(True, "M_記録設定_選択項目", "") : Next
        Next


        '支援経過  排泄記録_排泄用具 
        Adoseq2_Kiroku.GetRs("SELECT ISNULL(MAX([選択項目]),0) AS '選択項目' FROM [M_記録設定_選択項目]")
        Dim _Row1_選択項目 As Integer = Adoseq2_Kiroku.GetString("選択項目")
        Adoseq2_Kiroku.GetRs("SELECT ISNULL(MAX([登録seq番号]),0) AS '登録seq番号' FROM [M_記録設定_選択項目]  WHERE [項目名] = '排泄記録_排泄用具' ")
        Dim _Row1_登録seq番号 As Integer = Adoseq2_Kiroku.GetString("登録seq番号")
        ' Only the first row of M_初期値情報 is used, so at least one row must exist.
        Dim vki As List(Of cデータ_登録_初期値情報) = cデータ_基本.MakeリストOf基本データ(Of cデータ_登録_初期値情報)("M_初期値情報", "", "", "")
        Dim _項目値 As String = vki(0).排泄記録_排泄用具_項目名
        ' The tab-separated list drops empty entries, so "A<tab><tab>B" yields two values, and an
        ' empty field yields none and the loop below does not run.
        Dim _aryField() As String = _項目値.Split(New String() {vbTab}, StringSplitOptions.RemoveEmptyEntries)
        ' The loop walks backwards. Example: "A<tab>B<tab>C" with maxima 10 and 0 gives C 11/1, B
        ' 12/2, A 13/3.
        For i As Integer = _aryField.Length To 1 Step -1
            _Row1_選択項目 += 1
            _Row1_登録seq番号 += 1
            Dim pas As New cデータ_記録設定_選択項目
            pas.項目名 = "排泄記録_排泄用具"
            pas.値 = _aryField(i - 1)
            pas.選択項目 = _Row1_選択項目
            pas.登録seq番号 = _Row1_登録seq番号
            pas.履歴情報 = 履歴情報.マスト管理_旧
            pas.SaveData(True, "M_記録設定_選択項目", "")
        Next


        UnLockDB(Adoseq2_Kiroku)
        PropDB.Patch_記録設定_選択項目 = "済," & d日付関係.西暦YMDHMS(d日付関係.当日(False))
    End Sub

    ''' <summary>
    ''' 当時の契約の期間に基づいて、過去の認定に関する記録を登録していく。
    ''' </summary>
    Public Sub executePatch_事業対象者_利用者情報()
        ' No label or progress bar is passed, and the string names the marker this patch is
        ' recorded under.
        execMaintenaceWithロックあり(AddressOf Patch_事業対象者_利用者情報, "データ更新情報_事業対象者_利用者情報", Nothing, Nothing)
    End Sub

    Private Function Patch_事業対象者_利用者情報(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean

        ' Null cache entries and 利用者 that are not IsYuko are skipped.
        For Each riy As cCashRiyosya In mCashManager.mRiyosya
            If riy Is Nothing Then Continue For
            If riy.IsYuko Then
                Dim hokenInf As cCashHokensyo = riy.GetHokensyoInf(Nothing, False, "")
                If hokenInf.IsJigyoTaisyo Then
                    ' Only an open-ended certification is copied, meaning an end date that is
                    ' either 2099/12/31 or unset, as the inline comment notes.
                    If hokenInf.hyojiSyuryoBi = #2099/12/31# OrElse hokenInf.hyojiSyuryoBi = Nothing Then '無しの場合

                        ' Each row of M_利用者_個人 matching the 利用者 key gets the insurance fields and
                        ' is updated row by row.
                        For Each adoTmp As cAdo In New SelectUpdate("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", riy.PK_Key), adoObj)
                            With adoTmp
                                .SetString("保険者番号", hokenInf.HokensyaNo)
                                .SetString("被保険者番号", hokenInf.HihoNo)
                                .SetString("要介護状態区分等", hokenInf.Yokaigodo)
                                .SetDate("認定の有効期間_開始", hokenInf.kaisiBi(False))
                                ' The end date is cleared on purpose, because the source
                                ' certification has no end.
                                .SetDate("認定の有効期間_終了", Nothing)
                                .SetString("申請区分", hokenInf.SinseiKubun)
                                .Update()
                            End With
                        Next
                    End If
                End If
            End If
        Next riy
        ' Returns True on every path; no failure is reported from here.
        Return True
    End Function

    Public Sub executePatch_被保険者To利用者情報()
        execMaintenaceWithロックあり(AddressOf Patch_被保険者To利用者情報, "データ更新情報_利用者情報_支援事業者番号", Nothing, Nothing)
    End Sub

    Private Function Patch_被保険者To利用者情報(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean

        For Each riy As cCashRiyosya In mCashManager.mRiyosya
            If riy Is Nothing Then Continue For
            If riy.IsYuko Then
                ' The 支援事業者 number comes from the insurance info looked up with 2099/12/31 and is
                ' copied for every valid 利用者, overwriting the current value.
                Dim hokenInf As cCashHokensyo = riy.GetHokensyoInf(#2099/12/31#, False, "")
                For Each adoTmp As cAdo In New SelectUpdate("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", riy.PK_Key), adoObj)
                    With adoTmp
                        .SetString("居宅介護支援事業者_番号", hokenInf.SiteiJigyosyoNo43_Jno)
                        .Update()
                    End With
                Next
            End If
        Next riy
        Return True
    End Function

    Public Sub executePatch_職員_請求処理機能()
        execMaintenaceWithロックあり(AddressOf Patch_職員_請求処理機能, "データ更新情報_職員_請求処理機能", Nothing, Nothing)
    End Sub

    Private Function Patch_職員_請求処理機能(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        ' Two code lists sort each office's service types: サービス種類1 for 提供 billing and サービス種類2 for
        ' 支援 billing, as used in the 請求 decision below.
        Dim Is実績集計_FromSvc As New Is実績集計_FromSvc()

        With Is実績集計_FromSvc
            .サービス種類1 = {"11", "12", "13", "14", "15", "16", "17", "31", "61", "62", "63", "64", "65", "66", "67", "68", "69", "34", "71", "72", "73", "74", "75", "76", "77", "78", "79", "A1", "A2", "A5", "A6"}.ToList  '通所
            .サービス種類2 = {"43", "46", "AF"}.ToList '居宅
        End With
        Dim ライン As New List(Of c国保連請求権限)
        ' Builds one c国保連請求権限 per 事業所番号 that gathers all its service types. Example: an office
        ' offering 15 and 43 gives one entry holding both codes; type 99 is skipped.
        For Each jsJoho As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_全サービス種類の自社事業所

            Dim lineサービス種類 As String = jsJoho.Key
            Dim line事業所番号 As String = jsJoho.Value.事業所番号
            If lineサービス種類 = "99" Then Continue For

            ' An entry is only added when none exists for the number, so SingleOrDefault never
            ' meets duplicates.
            Dim pLine As c国保連請求権限 = ライン.SingleOrDefault(Function(t) t.事業所番号 = line事業所番号)
            If pLine Is Nothing Then
                Dim nLine As New c国保連請求権限
                nLine.事業所番号 = line事業所番号
                pLine = nLine
                ライン.Add(pLine)
            End If
            ' The dictionary-style assignment means a repeated code simply overwrites its name.
            pLine.サービス種類CodeNames(lineサービス種類) = c請求_基本.Getサービス種類名称(lineサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
        Next jsJoho

        For Each taeSyokuin As cデータ_ログイン In mCashManager.mSyokuinJoho

            If taeSyokuin Is Nothing Then Continue For
            If taeSyokuin.IsYuko = False Then Continue For
            If taeSyokuin.Unused_Is権限_請求 = False Then Continue For
            ' Only staff with exactly one of the two limited billing flags continue. The `= True`
            ' binds to the second flag only, so the test equals 支援のみ OrElse 提供のみ.
            If taeSyokuin.Unused_Is権限_請求機能_支援のみ OrElse taeSyokuin.Unused_Is権限_請求機能_提供のみ = True Then
                With adoObj
                    ' The staff code has its single quotes doubled before going into the filter
                    ' string.
                    .GetRs_Update("M_登録情報_職員", String.Format("[職員コード] = '{0}'", Replace(taeSyokuin.SyokuinCode, "'", "''")))

                    ' When both flags are set, 提供のみ wins. The medical-insurance right is 0
                    ' whenever 医療訪問看護 is unusable, and the receivables right follows m認証.
                    If taeSyokuin.Unused_Is権限_請求機能_提供のみ = True Then
                        .SetString("権限_請求機能_医療保険", If(mRun_Welnolio.Is医療訪問看護_使用不可, "0", "1"))
                        .SetString("権限_請求機能_利用者", "1")
                        .SetString("権限_請求機能_売掛入金管理", If(m認証.Is売掛金入金管理 = True, "1", "0"))
                    Else
                        .SetString("権限_請求機能_医療保険", "0")
                        .SetString("権限_請求機能_利用者", "0")
                        .SetString("権限_請求機能_売掛入金管理", "0")
                    End If
                    ' Sales-data output is granted in both branches.
                    .SetString("権限_請求機能_売上データ出力", "1")
                    .Update()
                End With
                For Each 請求権限事業所 As c国保連請求権限 In ライン
                    Dim サービス種類ライン As List(Of KeyValuePair(Of String, String)) = 請求権限事業所.サービス種類CodeNames.GetList_ALL(True)
                    Dim 通所請求可能ライン = From line As KeyValuePair(Of String, String) In サービス種類ライン Where Is実績集計_FromSvc.サービス種類1.Contains(line.Key) = True
                    Dim 居宅請求可能ライン = From line As KeyValuePair(Of String, String) In サービス種類ライン Where Is実績集計_FromSvc.サービス種類2.Contains(line.Key) = True

                    With adoObj
                        .GetRs_Update("M_登録情報_職員_請求処理機能", String.Format("[職員コード] = '{0}' AND [事業所番号] = '{1}' ", Replace(taeSyokuin.SyokuinCode, "'", "''"), Replace(請求権限事業所.事業所番号, "'", "''")))
                        ' Rows are only appended when the staff/office pair has none, so rerunning
                        ' never overwrites existing rights.
                        If adoObj.EOF = True Then
                            adoObj.Append()
                            adoObj.SetString("職員コード", taeSyokuin.SyokuinCode)
                            adoObj.SetString("事業所番号", 請求権限事業所.事業所番号)
                            ' 請求 is 1 when the office has a サービス種類1 code and the staff is 提供のみ, or
                            ' a サービス種類2 code and the staff is 支援のみ. Example: a 支援のみ staff gets 1
                            ' for an office with 43 and 0 for an office with only 15.
                            If (通所請求可能ライン Is Nothing = False AndAlso 通所請求可能ライン.Count > 0 AndAlso taeSyokuin.Unused_Is権限_請求機能_提供のみ = True) Then
                                adoObj.SetString("請求", "1")
                            ElseIf (通所請求可能ライン Is Nothing = False AndAlso 居宅請求可能ライン.Count > 0 AndAlso taeSyokuin.Unused_Is権限_請求機能_支援のみ = True) Then
                                adoObj.SetString("請求", "1")
                            Else
                                adoObj.SetString("請求", "0")
                            End If

                            ' New rows always start with FC伝送 off.
                            adoObj.SetString("FC伝送", "0")
                            adoObj.Update()
                        End If
                    End With
                Next 請求権限事業所
            End If
        Next taeSyokuin
        Return True
    End Function

    ''' <summary>
    ''' Holds the two service-type code lists used to classify each office's billing lines.
    ''' </summary>
    Private Class Is実績集計_FromSvc
        Public Property サービス種類1() As List(Of String)
        Public Property サービス種類2() As List(Of String)
    End Class

    Private Function Patch_V7データ移行(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        Dim dbLine() As String = adoObj.GetTableList()
        Dim 移行テーブル() As String = {
            "M_移行用_登録情報_機能訓練_訓練内容",
            "M_移行用_利用者_個人",
            "T_移行用_サービス計画_提供_機能訓練計画書01_基本",
            "T_移行用_サービス計画_提供_機能訓練計画書02_詳細"}
        ' Only tables reported by GetTableList are dropped, so absent ones cause no DROP error.
        For Each dbAria As String In dbLine
            For Each tbl As String In 移行テーブル
                ' Each name matches at most one migration table, so the inner loop stops after the
                ' drop.
                If tbl = dbAria Then
                    adoObj.ExecCmd("Drop Table [" & tbl & "]")
                    Exit For
                End If
            Next tbl
        Next dbAria
        Return True
    End Function

End Module
