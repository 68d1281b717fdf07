' One-off maintenance steps for the October 2019 (Reiwa 1) revision. The code looks for
' non-insurance services that have no valid new master and are still in use, warns about welfare
' equipment with no new price, recalculates billing for some home-help body-care records, aligns
' unit-management start months with monthly plans, removes duplicate meal-group tax rows,
' recomputes tax-inclusive amounts and gates a schedule delete step. Several steps run through
' execMaintenaceWithロックあり or execMaintenace with a K_管理情報 field name, and some record completion
' by writing "済" to K_管理情報. Reads share AdoObj_Seq, so each query replaces the previous recordset,
' and results are appended to the module lists m新保険外切替通知_新マスタなしリスト_*.
Option Strict Off
Option Explicit On

Imports System.Text
Imports FCLib
Imports FCLib.fc
Imports FirstCareV5.Run
Imports FcBackup

Partial Module mMaintenance

    ''' <summary>
    ''' Each cached non-insurance service is looked up in the 201910 master. When the new master is
    ''' missing or invalid, the records from the revision month on that still use the code are
    ''' collected as readable lines and appended to one of two module lists, after a heading line.
    ''' The lists are appended to, not cleared, so calling this twice duplicates the output. Returns
    ''' False after logging on any exception, otherwise True.
    ''' </summary>
    Private Function Patch_R01年10月新保険外切替マスタなし_保険外単独サービス() As Boolean
        Try
            Dim bn As cデータ_登録_保険外サービスBase() = Nothing

            ' If the cache holds Nothing, the For Each throws, and the Catch turns that into a
            ' logged False return.
            bn = mCashManager.mHokengaiService

            For Each nst As cデータ_登録_保険外サービスBase In bn
                Dim nstCode = nst.課金コード
                Dim CodeMasterIsNull = False
                Dim CodeMasterIsInvalid = False
                Dim Msg = ""

                Dim d_新サービスコード = mCashManager.Get保険外サービス情報_201910(nstCode)

                ' The lookup can end in three states: Nothing or an empty 課金コード means "not
                ' registered", a record with 有効フラグ False means "invalid", and anything else skips
                ' the service. The two failing states only change the heading text built further
                ' down.
                If d_新サービスコード Is Nothing Then
                    CodeMasterIsNull = True
                Else
                    If d_新サービスコード.課金コード = "" Then
                        CodeMasterIsNull = True
                    Else
                        If Not d_新サービスコード.有効フラグ Then
                            CodeMasterIsInvalid = True
                        End If
                    End If
                End If

                ' A valid new master ends the checks for this code, so no tables are queried for
                ' it.
                If CodeMasterIsNull = False AndAlso CodeMasterIsInvalid = False Then
                    '
                    '  新コードをマスタ登録済み
                    '  有料サービスの設定済みを調査する必要なし
                    '  → 次のサービスコードへ連得
                    '
                    Continue For
                End If

                '  '995'保険外サービスを含む月間プラン以降の
                '  '991'保険外サービス単独実施がある時
                Dim isN_991type As Boolean = False
                ' Only a leading "1" selects the standalone path, which matches the code directly
                ' in three tables. Any other value, including an empty string, is treated as an
                ' attached service and found through the charge list.
                If Mid(nst.介護保険サービス種類との関連, 1, 1) = "1" Then
                    '
                    '   単独
                    '
                    isN_991type = True
                Else
                    '
                    '  付帯
                    '
                    isN_991type = False
                End If

                ' One log per service, so a heading is written only when at least one record for
                ' this code was found.
                Dim lstLog As New List(Of String)

                If isN_991type Then
                    ' The weekly table has no start-date filter here. Its rows are kept when
                    ' characters 10–15 of FK_プラン_メイン compare as text at or above '201910', while
                    ' the monthly and actual tables compare サービス開始日時 with the first day of that
                    ' month.
                    For Each strTBL As String In New String() {"T_予定管理_居宅週間", "T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                        Dim strPlanType As String = "予定"
                        Msg = ""
                        Msg &= String.Format("Select * from {0}", strTBL)
                        Msg &= String.Format(" Where [レコード削除情報] is null")
                        If strTBL = "T_予定管理_居宅週間" Then
                            Msg &= String.Format("  And SUBSTRING([FK_プラン_メイン], 10, 6) >= '{0}'", 201910)
                            strPlanType = "週間"
                        Else
                            If strTBL = "T_実績管理_居宅_月間" Then
                                strPlanType = "実績"
                            End If
                            Msg &= String.Format("   And [サービス開始日時] >= '{0}'", fc.d日付関係.月初(201910))
                        End If
                        ' Only rows whose service type starts with "99", whose service code equals
                        ' this code (single quotes doubled for the SQL literal), and whose
                        ' 対象_個別項目10 is NULL are reported.
                        Msg &= String.Format("   And (SUBSTRING([対象_サービス種類], 1, 2) = '99')")
                        Msg &= String.Format("   And [対象_サービスコード] = '{0}'", Replace(nstCode, "'", "''"))
                        Msg &= String.Format("   And [対象_個別項目10] is NULL")
                        ' Sorting by user, code and date keeps each user's lines together in the
                        ' output list.
                        Msg &= String.Format(" Order By [FK_利用者], [対象_サービスコード], [サービス開始日時]")
                        With AdoObj_Seq
                            .GetRs(Msg)
                            Do Until .EOF
                                Dim serviceteikyoubi = .GetDate("サービス開始日時")
                                Dim strLogDate As String = ""
                                ' Weekly rows log the weekday from 対象_曜日, because a weekly pattern
                                ' is not tied to a single date. The other tables log the
                                ' Japanese-era date.
                                If strTBL = "T_予定管理_居宅週間" Then
                                    strLogDate = .GetString("対象_曜日")
                                Else
                                    strLogDate = fc.d日付関係.和暦YMD(serviceteikyoubi, False)
                                End If
                                lstLog.Add(String.Format("{0} {1} {2} 様", strPlanType, strLogDate, mCashManager.Get利用者情報(.GetString(Field_モニタリング_FK_利用者)).simei))
                                .MoveNext()
                            Loop
                        End With
                    Next
                Else
                    ' The attached path filters only by date and a non-null 課金情報_リスト in SQL. The
                    ' code match happens in memory, so every qualifying row of both tables is read
                    ' again for each service that reaches this branch.
                    For Each strTBL As String In New String() {"T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                        Dim strPlanType As String = "予定"
                        Dim sサービス種類 As String
                        If strTBL = "T_実績管理_居宅_月間" Then
                            strPlanType = "実績"
                        End If

                        Msg = ""
                        Msg &= String.Format("Select * from {0}", strTBL)
                        Msg &= String.Format(" Where [レコード削除情報] is null")
                        Msg &= String.Format("   And[サービス開始日時] >= '{0}'", fc.d日付関係.月初(201910))
                        Msg &= String.Format("   And [課金情報_リスト] is Not NULL")
                        Msg &= String.Format(" Order By [FK_利用者], [対象_サービスコード], [サービス開始日時]")
                        With AdoObj_Seq
                            .GetRs(Msg)
                            Do Until .EOF
                                Dim serviceteikyoubi = .GetDate("サービス開始日時")
                                sサービス種類 = .GetString("対象_サービス種類")
                                Dim strLogDate As String = fc.d日付関係.和暦YMD(serviceteikyoubi, False)

                                ' Only rows whose provider passes Is自社_FK_事業所 for their service
                                ' type are searched, so other providers' records are never
                                ' reported.
                                If cCashJigyosyo.Is自社_FK_事業所(sサービス種類, .GetString("FK_サービス事業所")) Then
                                    ' Entries in 課金情報_リスト are separated by "&r_", which is turned
                                    ' into vbCr before splitting, and each entry is a
                                    ' tab-separated pair whose second field is the charge code.
                                    ' Example: "a<TAB>X01&r_b<TAB>X02" with nstCode "X02" yields
                                    ' two entries and logs one line, for the second. Entries
                                    ' without exactly two fields, or with an empty code, are
                                    ' skipped. A code listed twice in one row logs two lines.
                                    Dim ss = Split(Replace(.GetString("課金情報_リスト"), "&r_", vbCr), vbCr)
                                    For Each s As String In ss
                                        Dim ss2 = Split(s, vbTab)
                                        If ss2 IsNot Nothing Then
                                            If ss2.Length = 2 Then
                                                If "" <> ss2(1) Then
                                                    If nstCode = ss2(1) Then
                                                        lstLog.Add(String.Format("{0} {1} {2} {3} 様 ", strPlanType, sサービス種類, strLogDate, mCashManager.Get利用者情報(.GetString(Field_モニタリング_FK_利用者)).simei))
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                                .MoveNext()
                            Loop
                        End With
                    Next
                End If

                ' The heading names the code and its charge name, and its message depends on
                ' whether the new master was invalid or missing. The heading goes in front of the
                ' record lines in the list chosen by the standalone/attached decision.
                If lstLog IsNot Nothing And lstLog.Count > 0 Then
                    Dim nstNewL As String = ""
                    If CodeMasterIsInvalid Then
                        nstNewL = String.Format("{0}{1}：令和元年10月以降の保険外サービスが無効になっています。", nstCode, nst.課金名称)
                    Else
                        nstNewL = String.Format("{0}{1}：令和元年10月以降の保険外サービスが登録されていません。", nstCode, nst.課金名称)
                    End If

                    If isN_991type Then
                        m新保険外切替通知_新マスタなしリスト_保険外単独サービス.Add(nstNewL)
                        m新保険外切替通知_新マスタなしリスト_保険外単独サービス.AddRange(lstLog)
                    Else
                        m新保険外切替通知_新マスタなしリスト_付帯サービス.Add(nstNewL)
                        m新保険外切替通知_新マスタなしリスト_付帯サービス.AddRange(lstLog)
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception stops the remaining services, and lines already appended for earlier
            ' services stay in the lists.
            PropLog.ExceptionLog("mMaintenanceの更新処理：" & ex.ToString)
            Return False
        End Try


        Return True
    End Function


    ''' <summary>
    ''' Shows a warning dialog when any active, non-deleted equipment master row still has a NULL
    ''' 価格_201910. Every path returns True, so callers cannot tell whether the dialog appeared.
    ''' </summary>
    Public Function executePatch_令和元年度10月福祉用具の価格切替() As Boolean
        Dim mflgフラグ As Boolean = False

        ' The Nothing test must come before the Length test, because reading Length on Nothing
        ' would throw. Either case returns without querying the database.
        If (mCashManager.m用具貸与List Is Nothing) Then
            Return True
        End If

        If (mCashManager.m用具貸与List.Length = 0) Then
            Return True
        End If
        '
        '  全マスタが登録済みであること
        '  → M_登録情報_福祉用具 に NULL 未設定のレコードが存在しないこと
        '
        Dim Msg As String = ""
        Msg &= String.Format("Select * From {0}", "M_登録情報_福祉用具")
        Msg &= String.Format(" Where [レコード削除情報] Is NULL")
        Msg &= String.Format("   And [有効フラグ] = '1'")
        Msg &= String.Format("   And [価格_201910] Is NULL")
        With AdoObj_Seq
            .GetRs(Msg)
            ' An empty result means every active row already has the new price, so the flag is set
            ' and no dialog is shown.
            If .EOF Then
                mflgフラグ = True
            End If
        End With

        If mflgフラグ = False Then
            Dim d As New d令和元年度10月改正注意喚起_福祉用具
            d.ShowDialog()
            d.Dispose()
            d = Nothing
        End If

        Return True
    End Function


    ''' <summary>
    ''' Passes the patch to execMaintenaceWithロックあり keyed by the field name string, with Nothing for
    ''' both the label and the progress bar.
    ''' </summary>
    Public Sub executePatch_令和元年10月_訪問介護_身体9XX()
        execMaintenaceWithロックあり(AddressOf Patch_令和元年10月_訪問介護_身体9XX,
        "データ更新情報_R01年10月_訪問介護_身体9XX_更新日", Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Home-help rows (service type "11") from October 2019 whose abbreviated code name contains
    ''' "身９" are collected, keeping the user key and year-month of each. Billing is then
    ''' recalculated month by month through s_Calc請求計算 in 予定と実績 mode. Returns False on any exception
    ''' without logging.
    ''' </summary>
    Private Function Patch_令和元年10月_訪問介護_身体9XX(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        Try

            Dim strWhere As String = ""
            Dim cPow1 As New cSqlString
            Dim cPow2 As New cSqlString

            For Each strTBL As String In New String() {"T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                ' The WHERE clause is rebuilt for each table, and SelectUpdate walks the matching
                ' rows through the caller's adoObj.
                strWhere = String.Format("[サービス開始日時] >= '{0}'", fc.d日付関係.月初(201910))
                strWhere &= String.Format(" And (SUBSTRING([対象_サービス種類], 1, 2) = '11')")
                strWhere &= String.Format(" Order By [FK_利用者], [対象_サービスコード], [サービス開始日時]")
                For Each r As cAdo In New SelectUpdate(strTBL, strWhere, adoObj)
                    Dim serviceteikyoubi = r.GetDate("サービス開始日時")
                    Dim serviceteikyoubiE = r.GetDate("サービス終了日時")
                    ' Two replacements normalise both spellings to "身". Example: "身体介護９１" becomes
                    ' "身体９１" and then "身９１", which contains "身９". The comparison is binary, so a
                    ' half-width "9" does not match.
                    Dim ss対象_サービスコード名称 As String = Replace(r.GetString("対象_サービスコード名称"), "身体介護", "身体")
                    ss対象_サービスコード名称 = Replace(ss対象_サービスコード名称, "身体", "身")
                    ' Rows without a start or end date are skipped.
                    If isNullDate(serviceteikyoubi) Or isNullDate(serviceteikyoubiE) Then
                        '
                    Else
                        If 0 < InStr(ss対象_サービスコード名称, "身９", CompareMethod.Binary) Then
                            ' The year-month comes from the start date, and the user key and month
                            ' are recorded in two separate cSqlString collectors.
                            Dim pow_対象年月 As Integer = fc.d日付関係.西暦YM_Int(serviceteikyoubi)
                            cPow1.Add(r.GetString(Field_モニタリング_FK_利用者), True, "'", ",", "")
                            cPow2.Add(pow_対象年月.ToString, True, "'", ",", "")

                        End If

                    End If
                Next
            Next

            ' The collected months are walked from the front of cPow2.List.
            Dim cfStrings = New cFor(Of String)(cPow2.List, cFor(Of String).en処理順.先頭から)

            '  1.利用者
            '  2.西暦年月

            For Each psWhere_西暦年月 As String In cfStrings

                ' Each month string, for example "201911", is converted to an integer and then to
                ' the first day of that month, the date the recalculation uses.
                Dim s対象_年月の初日 As Date = fc.d日付関係.西暦YM_Int2Date月初(FCLib.fc.ToInt(psWhere_西暦年月, False))

                ' Every month is recalculated for the whole collected user list, not only for the
                ' users seen in that month.
                c請求_ReCalculator.s_Calc請求計算(cPow1.List, s対象_年月の初日, -1, Nothing, c請求_ReCalculator.月展開モード_予定または両方.予定と実績, lblMsg, pbar)

            Next

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Decides whether 適用開始年月 in T_予定管理_単位数管理 has to be realigned. The method returns early when
    ''' all seven company settings are empty or K_管理情報 is already marked "済". It then looks for
    ''' mismatched rows: with none it marks "済", and with some it asks the user and runs the update
    ''' under the lock wrapper.
    ''' </summary>
    Public Sub executePatch_総合事業独自定率_単位数管理_適用開始年月確認()
        Dim bln要更新 As Boolean = False

        Dim bln自社情報に係数が入っているかの確認 As Boolean = False

        Dim batchNichi = mCashManager.Get自社情報
        ' When each of the seven keys is Nothing or empty, the method returns without recording
        ' anything, so the check runs again next time.
        If (batchNichi("43") Is Nothing OrElse "" = batchNichi("43")) AndAlso
           (batchNichi("46") Is Nothing OrElse "" = batchNichi("46")) AndAlso
           (batchNichi("AF") Is Nothing OrElse "" = batchNichi("AF")) AndAlso
           (batchNichi("A3") Is Nothing OrElse "" = batchNichi("A3")) AndAlso
           (batchNichi("A4") Is Nothing OrElse "" = batchNichi("A4")) AndAlso
           (batchNichi("A7") Is Nothing OrElse "" = batchNichi("A7")) AndAlso
           (batchNichi("A8") Is Nothing OrElse "" = batchNichi("A8")) Then
            Return
        End If
        ' The flag is True from here on, so both following blocks run.
        bln自社情報に係数が入っているかの確認 = True

        If bln自社情報に係数が入っているかの確認 Then
            '
            ' 自社情報に係数が入っている場合
            ' 独自定率　単位数管理更新が 済 になっているか確認
            ' なっていれば更新を止める
            '
            Dim adoK_管理情報 = fc.AdoObj_Seq
            Dim strSql As New StringBuilder
            strSql.AppendFormat(" SELECT * From {0}", "K_管理情報")
            adoK_管理情報.GetRs(strSql.ToString)
            ' Only the first K_管理情報 record is read. A value starting with "済" ends the method, and
            ' an empty table lets the check continue.
            If Not adoK_管理情報.EOF Then
                Dim str判定 = adoK_管理情報.GetString(TBL管理情報_フィールド名_総合事業独自定率_単位数管理更新)
                If "済" = Mid(str判定, 1, 1) Then
                    Return
                End If
            End If
        End If

        If bln自社情報に係数が入っているかの確認 Then
            '
            ' 要更新のサービスが存在する場合
            '
            Dim adoT_予定管理_単位数管理 = fc.AdoObj_Seq
            Dim strSql As New StringBuilder
            ' Unit-management rows are joined to monthly plan rows on plan key, provider and
            ' service code, with both rows non-deleted and both type prefixes in A3/A4/A7/A8. A
            ' row counts as needing an update when its 適用開始年月 differs from the plan's
            ' 対象_総合事業_適用開始年月. Only existence matters, so the EOF check is enough.
            strSql.AppendFormat(" SELECT {0}.[FK_利用者], {0}.[年月], {0}.[サービス種類コード], {0}.[サービスコード]", "T_予定管理_単位数管理")
            strSql.AppendFormat("   FROM {0}", "T_予定管理_単位数管理")
            strSql.AppendFormat("     LEFT OUTER JOIN {0} ", "T_予定管理_居宅月間")
            strSql.AppendFormat("       ON {0}.[FK_メイン] = {1}.[FK_プラン_メイン]", "T_予定管理_単位数管理", "T_予定管理_居宅月間")
            strSql.AppendFormat("      AND {0}.[FK_サービス提供事業所番号] = {1}.[FK_サービス事業所]", "T_予定管理_単位数管理", "T_予定管理_居宅月間")
            strSql.AppendFormat("  WHERE {0}.[レコード削除情報] is NULL", "T_予定管理_単位数管理")
            strSql.AppendFormat("    AND {0}.[レコード削除情報] is NULL", "T_予定管理_居宅月間")
            strSql.AppendFormat("    AND SUBSTRING({0}.[対象_サービス種類], 1, 2) in ('A3', 'A4', 'A7', 'A8')", "T_予定管理_居宅月間")
            strSql.AppendFormat("    AND SUBSTRING({0}.[サービス種類コード], 1, 2) in ('A3', 'A4', 'A7', 'A8')", "T_予定管理_単位数管理")
            strSql.AppendFormat("    AND {0}.[サービスコード] = {1}.[対象_サービスコード]", "T_予定管理_単位数管理", "T_予定管理_居宅月間")
            strSql.AppendFormat("    AND {0}.[適用開始年月] <> {1}.[対象_総合事業_適用開始年月]", "T_予定管理_単位数管理", "T_予定管理_居宅月間")
            strSql.AppendFormat("  GROUP BY {0}.[FK_利用者], {0}.[年月], {0}.[サービス種類コード], {0}.[サービスコード]", "T_予定管理_単位数管理")
            strSql.AppendFormat("  ORDER BY {0}.[FK_利用者], {0}.[年月], {0}.[サービス種類コード], {0}.[サービスコード]", "T_予定管理_単位数管理")
            adoT_予定管理_単位数管理.GetRs(strSql.ToString)
            If Not adoT_予定管理_単位数管理.EOF Then
                bln要更新 = True
            End If
        End If

        ' With no mismatch, "済" is written directly, so later calls stop at the 済 check. Nothing
        ' is written when K_管理情報 has no row.
        If bln要更新 = False Then
            With fc.AdoObj_Upd
                .GetRs_Update("K_管理情報", "")
                If Not .EOF Then
                    .SetString(TBL管理情報_フィールド名_総合事業独自定率_単位数管理更新, "済")
                    .Update()
                End If
            End With
        Else
            ' The dialog is owned by the main form. Any result other than OK records nothing, so
            ' the same check and dialog come back on the next call.
            Dim f As New d総合事業_独自定率_適用開始年月_更新通知
            f.ShowDialog(メインフレームForm)
            If f.DialogResult = System.Windows.Forms.DialogResult.OK Then

                If bln要更新 = True Then
                    execMaintenaceWithロックあり(AddressOf Patch_総合事業独自定率_単位数管理_適用開始年月更新,
                                       TBL管理情報_フィールド名_総合事業独自定率_単位数管理更新, Nothing, Nothing)
                    MsgBox("正常にメンテナンスが終了しました。")
                End If

            End If
            f.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' For each distinct plan/provider/type/code/start-month/option combination among non-deleted
    ''' A3/A4/A7/A8 monthly plan rows, the matching unit-management rows get the plan's start month.
    ''' Each option code then updates its own rows with the month encoded in that code. Returns
    ''' False on any exception, leaving whatever updates have already run.
    ''' </summary>
    Private Function Patch_総合事業独自定率_単位数管理_適用開始年月更新(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        Try
            Dim strSql As New StringBuilder
            strSql.AppendFormat(" SELECT [FK_プラン_メイン], [FK_サービス事業所], [対象_サービス種類], [対象_サービスコード], [対象_総合事業_適用開始年月], [対象_総合事業_オプションサービスコード] ")
            strSql.AppendFormat("   FROM {0}", "T_予定管理_居宅月間")
            strSql.AppendFormat("  WHERE {0}.[レコード削除情報] is NULL", "T_予定管理_居宅月間")
            strSql.AppendFormat("    AND SUBSTRING({0}.[対象_サービス種類], 1, 2) in ('A3', 'A4', 'A7', 'A8')", "T_予定管理_居宅月間")
            strSql.AppendFormat(" GROUP BY [FK_プラン_メイン], [FK_サービス事業所], [対象_サービス種類], [対象_サービスコード],[対象_総合事業_適用開始年月], [対象_総合事業_オプションサービスコード]")

            Dim pla_main As String = "" '　プラン_メイン
            Dim sjigyo As String = "" '　事業所
            Dim ss_対象_サービス種類 As String = "" '　サービス種類
            Dim ss_対象_サービスコード As String = "" '　サービスコード
            Dim dt_対象_総合事業_適用開始年月 As Date '　適用開始年月
            Dim SS_対象_総合事業_オプションサービスコード As String = "" '　サービスコード

            Dim adoT_予定管理_居宅月間 = fc.AdoObj_Seq
            adoT_予定管理_居宅月間.GetRs(strSql.ToString)

            Do Until adoT_予定管理_居宅月間.EOF

                dt_対象_総合事業_適用開始年月 = adoT_予定管理_居宅月間.GetDate("対象_総合事業_適用開始年月")

                pla_main = adoT_予定管理_居宅月間.GetString("FK_プラン_メイン")
                sjigyo = adoT_予定管理_居宅月間.GetString("FK_サービス事業所")
                ' Only the first two characters of the service type are kept, matching the
                ' SUBSTRING comparison on サービス種類コード.
                ss_対象_サービス種類 = Mid(adoT_予定管理_居宅月間.GetString("対象_サービス種類"), 1, 2)
                ss_対象_サービスコード = adoT_予定管理_居宅月間.GetString("対象_サービスコード")
                SS_対象_総合事業_オプションサービスコード = adoT_予定管理_居宅月間.GetString("対象_総合事業_オプションサービスコード")

                Dim sb As New StringBuilder

                sb = New StringBuilder
                sb.AppendFormat(" UPDATE {0}", "T_予定管理_単位数管理")
                ' The Date is written into the SQL literal through its default ToString, which
                ' follows the current culture's date format.
                sb.AppendFormat("    SET [適用開始年月] = '{0}'", dt_対象_総合事業_適用開始年月)
                sb.AppendFormat("  WHERE [レコード削除情報] is NULL")
                sb.AppendFormat("    AND [FK_メイン] = '{0}'", Replace(pla_main, "'", "''"))
                sb.AppendFormat("    AND [FK_サービス提供事業所番号] = '{0}'", Replace(sjigyo, "'", "''"))
                sb.AppendFormat("    AND SUBSTRING([サービス種類コード], 1, 2) = '{0}'", Replace(ss_対象_サービス種類, "'", "''"))
                sb.AppendFormat("    AND [サービスコード] = '{0}'", Replace(ss_対象_サービスコード, "'", "''"))
                ' The inequality limits the UPDATE to rows whose month actually differs.
                sb.AppendFormat("    AND [適用開始年月] <> '{0}'", dt_対象_総合事業_適用開始年月)

                adoObj.ExecCmd(sb.ToString, False)

                ' Option codes are separated by "/", and empty tokens such as one after a trailing
                ' slash are skipped. In each token, characters 1–4 are the service code and
                ' characters 5–10 are a yyyymm. Example: "1234201904" gives code "1234" and
                ' "2019/04/01", so rows with code 1234 get 2019-04-01. Tokens whose month does not
                ' parse are skipped.
                For Each strCode As String In Split(SS_対象_総合事業_オプションサービスコード, "/")
                    If "" = strCode Then
                        Continue For
                    End If
                    Dim ss現行 As String = ""
                    ss現行 = Mid(strCode, 1, 4)
                    Dim s旧年月 As String = Mid(strCode, 5, 6)
                    Dim dt As Date
                    If FCLib.DateJp.TryParse(Mid(s旧年月, 1, 4) + "/" + Mid(s旧年月, 5, 2) + "/01", dt) Then
                        sb = New StringBuilder
                        sb.AppendFormat(" UPDATE {0}", "T_予定管理_単位数管理")
                        sb.AppendFormat("    SET [適用開始年月] = '{0}'", dt)
                        sb.AppendFormat("  WHERE [レコード削除情報] is NULL")
                        sb.AppendFormat("    AND [FK_メイン] = '{0}'", Replace(pla_main, "'", "''"))
                        sb.AppendFormat("    AND [FK_サービス提供事業所番号] = '{0}'", Replace(sjigyo, "'", "''"))
                        sb.AppendFormat("    AND SUBSTRING([サービス種類コード], 1, 2) = '{0}'", Replace(ss_対象_サービス種類, "'", "''"))
                        sb.AppendFormat("    AND [サービスコード] = '{0}'", Replace(ss現行, "'", "''"))
                        sb.AppendFormat("    AND [適用開始年月] <> '{0}'", dt)
                        adoObj.ExecCmd(sb.ToString, False)
                    End If
                Next
                adoT_予定管理_居宅月間.MoveNext()
            Loop

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs the duplicate cleanup and then the notification, each through execMaintenace with
    ''' AdoObj_Upd and its own K_管理情報 field name. Always returns True.
    ''' </summary>
    Public Function executePatch_令和元年度10月飲食品グループ複数チェック() As Boolean

        execMaintenace(AdoObj_Upd, AddressOf Patch_令和元年度10月飲食品グループ複数チェック,
            TBL管理情報_フィールド名_飲食品グループ複数チェック_更新日, Nothing, Nothing)


        execMaintenace(AdoObj_Upd, AddressOf Patch_令和元年度10月飲食品グループ複数チェック通知,
            TBL管理情報_フィールド名_飲食品グループ複数チェック_通知終了日, Nothing, Nothing)

        Return True
    End Function

    ''' <summary>
    ''' Finds charge codes that appear more than once among non-deleted reduced-tax rows. For each
    ''' code it keeps the row whose active meal group comes first by 軽減税率適用順 and deletes the rows
    ''' for the later groups. Example: code X in groups G1, G2 and G3 with orders 1, 2 and 3 keeps
    ''' G1 and deletes G2 and G3. Rows whose group is deleted or 無効 are not in the join, so they are
    ''' neither kept as first nor deleted.
    ''' </summary>
    Public Function Patch_令和元年度10月飲食品グループ複数チェック(adoUpd As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        Dim blnUpdate As Boolean = False

        Dim sql As String

        Dim 課金コードList As New List(Of String)

        sql = New StringBuilder().
            AppendFormat("Select [課金コード] From {0}", cデータ_登録_飲食品軽減税率.TBL_NAME).AppendLine().
            AppendFormat("  Where [レコード削除情報] Is NULL").AppendLine().
            AppendFormat("  Group by [課金コード]").AppendLine().
            AppendFormat("  Having Count([課金コード]) > 1").
            ToString

        With AdoObj_Seq
            .GetRs(sql)
            Do Until .EOF
                blnUpdate = True
                課金コードList.Add(.GetString("課金コード"))

                .MoveNext()
            Loop
        End With
        ' With no duplicates, the notification's end-date field is marked "済" instead.
        If blnUpdate Then
            For Each s課金コード As String In 課金コードList
                Dim isFirst As Boolean = False
                Dim 食事グループList As New List(Of String)
                sql = New StringBuilder().
                    AppendFormat("Select {0}.* From {0}", cデータ_登録_飲食品軽減税率.TBL_NAME).AppendLine().
                    AppendFormat("  Inner Join {0} on {0}.[PK_食事グループ] = {1}.[FK_食事グループ]", cデータ_登録_食事グループ.TBL_NAME, cデータ_登録_飲食品軽減税率.TBL_NAME).AppendLine().
                    AppendFormat("  Where {0}.[レコード削除情報] Is NULL", cデータ_登録_飲食品軽減税率.TBL_NAME).AppendLine().
                    AppendFormat("    And {0}.[レコード削除情報] Is NULL and {0}.無効 is NULL", cデータ_登録_食事グループ.TBL_NAME).AppendLine().
                    AppendFormat("    And {0}.[課金コード]  = '{1}'", cデータ_登録_飲食品軽減税率.TBL_NAME, Replace(s課金コード, "'", "''")).AppendLine().
                    AppendFormat("  Order By {0}.[課金コード], {1}.[軽減税率適用順]", cデータ_登録_飲食品軽減税率.TBL_NAME, cデータ_登録_食事グループ.TBL_NAME).AppendLine().
                    ToString

                With AdoObj_Seq
                    .GetRs(sql)
                    Do Until .EOF
                        ' The first row in order is skipped, and every later group is queued for
                        ' deletion.
                        If isFirst = False Then
                            isFirst = True
                        Else
                            食事グループList.Add(.GetString("FK_食事グループ"))
                        End If
                        .MoveNext()
                    Loop
                End With

                For Each s食事グループ As String In 食事グループList
                    For Each r As cAdo In New SelectUpdate(cデータ_登録_飲食品軽減税率.TBL_NAME, String.Format("[課金コード] = '{0}' and [FK_食事グループ] = '{1}'", Replace(s課金コード, "'", "''"), Replace(s食事グループ, "'", "''")), adoUpd)
                        r.Delete()
                        r.Update()
                    Next
                Next
            Next
        Else
            adoUpd.GetRs_Update("K_管理情報", "")
            If Not adoUpd.EOF Then
                adoUpd.SetString(TBL管理情報_フィールド名_飲食品グループ複数チェック_通知終了日, "済")
                adoUpd.Update()
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Shows the notice modally and returns True only when it is closed with OK. Using disposes the
    ''' form either way.
    ''' </summary>
    Public Function Patch_令和元年度10月飲食品グループ複数チェック通知(adoUpd As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        Using f As New d令和元年度10月改正注意喚起_飲食品グループ複数チェック
            f.ShowDialog()
            If f.DialogResult = DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        End Using
    End Function
    ''' <summary>
    ''' Every row of the 201910 non-insurance master whose 税区分 is 課税 or 軽減税率 has 金額 recomputed from
    ''' 金額_本体. Rows whose body amount reads as Integer.MinValue are left unchanged. Management
    ''' billing info is refreshed only if some row changed. Always returns True.
    ''' </summary>
    Public Function Patch_消費税_税込み金額再計算_保険外サービス201910() As Boolean
        Dim changeFlg As Boolean = False
        For Each r As cAdo In New SelectUpdate("M_登録情報_保険外サービス_201910", "", Nothing)
            Dim s課税区分 = r.GetString("税区分")
            If s課税区分 = "課税" OrElse
               s課税区分 = "軽減税率" Then
                Dim i金額_本体 = r.GetInt("金額_本体")
                If i金額_本体 <> Integer.MinValue Then
                    r.SetInt("金額", cデータ_登録_保険外サービス_201910.calc税込み金額計算_税区分指定(s課税区分, i金額_本体))
                    r.Update()
                    changeFlg = True
                End If
            End If
        Next
        If changeFlg Then
            mCashManager.Update管理情報_課金情報(AdoObj_Upd)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Six amount fields are each recomputed from their "_本体" counterpart; for example 金額_本体 feeds
    ''' 金額. Each taxable row is saved once after all six. When anything changed, the management info
    ''' is refreshed first and then the cache is rebuilt with CreateCash(False).
    ''' </summary>
    Public Function Patch_消費税_税込み金額再計算_居住サービス201910() As Boolean
        Dim changeFlg As Boolean = False
        For Each r As cAdo In New SelectUpdate("M_登録情報_居住サービス_201910", "", Nothing)
            Dim blnUpdate As Boolean = False
            Dim s課税区分 = r.GetString("税区分")
            If s課税区分 = "課税" OrElse
               s課税区分 = "軽減税率" Then
                Dim list = New String() {"金額", "月単位_月末が28日のときの金額", "月単位_月末が29日のときの金額", "月単位_月末が30日のときの金額", "月単位_月末が31日のときの金額", "デフォルト金額"}
                blnUpdate = False
                For Each s項目 As String In list
                    Dim i金額_本体 = r.GetInt($"{s項目}_本体")
                    If i金額_本体 <> Integer.MinValue Then
                        r.SetInt(s項目, cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(s課税区分, i金額_本体))
                        blnUpdate = True
                    End If
                Next
            End If
            If blnUpdate Then
                r.Update()
                changeFlg = True
            End If
        Next
        If changeFlg Then
            mCashManager.Update管理情報_有料サービス情報(AdoObj_Upd)
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns False when the step is already flagged as done, or when the dialog is needed and not
    ''' closed with OK; in that case the flag stays unset and the user is asked again later. When no
    ''' dialog is needed, or it ends with OK, the flag is set and True is returned.
    ''' </summary>
    Public Function Patch_スケジュール論理削除To物理削除(管理情報TBL_更新フィールド名 As String, pbarMain As ProgressBar) As Boolean
        Dim adoUpd = fc.AdoObj_Upd
        If Get処理済フラグ(adoUpd, 管理情報TBL_更新フィールド名) Then
            Return False
        End If

        Dim frmMain As Form = Nothing
        If pbarMain IsNot Nothing Then
            ' The dialog is owned by the form hosting the progress bar, or has no owner when no
            ' bar is given. It is also made TopMost so it stays in front.
            frmMain = pbarMain.FindForm
        End If

        Using f As New dスケジュール論理削除To物理削除
            If f.NeedToExecute() Then
                f.TopMost = True
                Dim ret = f.ShowDialog(frmMain)
                If ret <> DialogResult.OK Then
                    Return False
                End If
            End If
        End Using

        Set処理済フラグ(adoUpd, 管理情報TBL_更新フィールド名)
        Return True
    End Function

    ''' <summary>
    ''' Passes Patch_標準アセスメント_業務モード制御 to the lock wrapper keyed by its field name string, with
    ''' Nothing for both the label and the progress bar.
    ''' </summary>
    Public Sub executePatch_標準アセスメント_業務モード制御()
        execMaintenaceWithロックあり(AddressOf Patch_標準アセスメント_業務モード制御,
       "データ更新情報_標準アセスメント_業務モード制御", Nothing, Nothing)
    End Sub
End Module
