' Moves stored prices for services other than insurance-covered ones onto the masters that start
' in 201910, and resets one price-start month in the equipment master table.
' executePatch_令和元年度10月保険外サービス_再計算 first runs the read-only マスタなし checks. It then takes one DB
' lock, runs the 居住サービス pass for two complementary filters and then the 保険外単独サービス pass, and either
' releases or cancels that lock. Both kinds of pass append message lines to the module-level
' m新保険外切替通知_* lists. executePatch_令和元年度10月新保険外サービスへの切替 clears those lists before its recalculation
' dialog opens, reads them after it closes, and writes each non-empty list to a text file opened
' in Notepad.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc
Imports FirstCareV5.Run

Partial Module mMaintenance

#Region "【R02年04月】物品マスタ："

    ''' <summary>
    ''' Sets 価格適用開始年月_201910 to 20200101 on live M_登録情報_福祉用具 rows that have a nonzero 価格_201910,
    ''' still carry the 201910 start value, and join a live 厚労省 row whose 価格適用開始年月 is 202001. The
    ''' lock from LockDB is held for the single UPDATE and released afterwards.
    ''' </summary>
    Private Function Patch_R02年01月_上限価格一覧基準年月() As Boolean

        Dim adoObj = mLock.LockDB()
        Dim strSQL As System.Text.StringBuilder
        Dim sqlPrms As New List(Of SqlClient.SqlParameter)
        Dim Param As SqlClient.SqlParameter

        strSQL = New System.Text.StringBuilder

        strSQL.AppendFormat(" UPDATE {0}", "M_登録情報_福祉用具")
        ' The timestamp comes from the server clock, not the client's.
        strSQL.AppendFormat("   SET [レコード更新情報] = FORMAT(SYSDATETIME(), 'yyyy-MM-dd HH:mm:ss'),")
        strSQL.AppendFormat("   　　[更新ユーザー情報] = @UpdateUser,")
        ' Only the user is passed as a parameter; every other value is a literal formatted into
        ' the SQL text.
        Param = New SqlClient.SqlParameter("@UpdateUser", adoObj.Get更新ユーザー情報())
        sqlPrms.Add(Param)
        strSQL.AppendFormat("   　　[価格適用開始年月_201910] = {0}", 20200101)
        strSQL.AppendFormat(" FROM {0}", "M_登録情報_福祉用具")
        strSQL.AppendFormat(" INNER JOIN [{0}] on [{1}].[商品コード] = [{0}].[商品コード]", "M_登録情報_福祉用具_厚労省", "M_登録情報_福祉用具")
        strSQL.AppendFormat(" and [{0}].[価格適用開始年月] = {1} and [{0}].[レコード削除情報] IS NULL", "M_登録情報_福祉用具_厚労省", 202001)
        strSQL.AppendFormat(" WHERE {0}.[レコード削除情報] IS NULL", "M_登録情報_福祉用具")
        ' The start month is compared against the 8-digit yyyyMMdd form of the value 月初 returns
        ' for 201910, the same form as the 20200101 written above.
        strSQL.AppendFormat(" and [価格_201910] <> 0 and [価格適用開始年月_201910] = {0}", d日付関係.月初(201910).ToString("yyyyMMdd"))

        adoObj.ExecCmd(strSQL.ToString, False, False, False, sqlPrms)

        mLock.UnLockDB(adoObj, "", Date.MinValue)

    End Function


    Public Function executePatch_令和元年度10月新保険外サービスへの切替() As Boolean

        ' The cache must be loaded before the emptiness test below reads SortedList.
        cデータ_登録_有料サービス.CreateCash(False)

        ' With neither old service data nor registered paid services there is nothing to migrate,
        ' so no dialog is shown and no file is written.
        If mCashManager.mDicHokengaiService.Any = False AndAlso cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, False).Any = False Then
            Return True
        End If

        ' The lists are cleared before the recalculation dialog opens, so the files only hold
        ' lines from this run.
        m新保険外切替通知_料金設定リスト_保険外単独サービス.Clear()
        m新保険外切替通知_料金設定リスト_付帯サービス.Clear()
        m新保険外切替通知_料金設定リスト_有料サービス.Clear()
        m新保険外切替通知_料金設定リスト_居住サービス.Clear()

        m新保険外切替通知_新マスタなしリスト_保険外単独サービス.Clear()
        m新保険外切替通知_新マスタなしリスト_付帯サービス.Clear()
        m新保険外切替通知_新マスタなしリスト_居住サービス.Clear()
        m新保険外切替通知_新マスタなしリスト_有料サービス.Clear()

        ' This warning is modal but does not stop the run; the recalculation dialog still opens
        ' once it closes.
        If Not Run.Is一括保険外複写一括登録済() Then
            Dim frm保険外サービス = New d令和元年度10月改正注意喚起_保険外
            With frm保険外サービス
                .lblメッセージ1.Text = "令和元年10月提供分から使用する保険外サービス情報の一括登録が実施されていません。"
                .lblメッセージ2.Text = "《各種登録情報》〈ＴＯＰ〉画面[保険外サービス一括登録]ボタンより"
                .lblメッセージ3.Text = "速やかに一括登録を行なってください。"
                .lblメッセージ4.Text = ""
                .ShowDialog()
            End With
            frm保険外サービス = Nothing
        End If

        ' The lists are read only after this modal dialog closes.
        Dim frm = New d令和元年度10月保険外サービス金額再計算中
        frm.ShowDialog(Run.メインフレームForm)
        frm = Nothing


        ' The 付帯サービス 料金設定 list is not part of this test.
        If 0 < m新保険外切替通知_新マスタなしリスト_保険外単独サービス.Count OrElse
            0 < m新保険外切替通知_新マスタなしリスト_付帯サービス.Count OrElse
            0 < m新保険外切替通知_新マスタなしリスト_有料サービス.Count OrElse
            0 < m新保険外切替通知_新マスタなしリスト_居住サービス.Count OrElse
            0 < m新保険外切替通知_料金設定リスト_保険外単独サービス.Count OrElse
            0 < m新保険外切替通知_料金設定リスト_有料サービス.Count OrElse
            0 < m新保険外切替通知_料金設定リスト_居住サービス.Count Then

            Dim frm保険外切替通知 = New d令和元年度10月保険外サービス金額計算表示
            frm保険外切替通知.ShowDialog(Run.メインフレームForm)
            frm保険外切替通知 = Nothing

            Dim 拡張子 As String = ".txt"
            Dim 存在リストファイル名 As String
            Dim 存在リスト種別 As String
            ' This first pass writes the 金額クリア一覧 files from the 料金設定 lists; an empty list reaches
            ' Continue For, so it gets neither a file nor a Notepad window.
            For Each 存在リスト種別 In {"保険外単独サービス", "有料サービス", "居住サービス"}

                存在リストファイル名 = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(String.Format("令和元年10月_新保険外マスタ切替_金額クリア一覧_{0}_{1}{2}", 存在リスト種別, Now.ToString("yyyyMMddHHmmss"), 拡張子))
                Dim log As New System.Text.StringBuilder
                Select Case 存在リスト種別
                    Case "保険外単独サービス"
                        If m新保険外切替通知_料金設定リスト_保険外単独サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_料金設定リスト_保険外単独サービス
                            log.AppendLine(一件分)
                        Next
                    Case "付帯サービス"
                        If m新保険外切替通知_新マスタなしリスト_付帯サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_新マスタなしリスト_付帯サービス
                            log.AppendLine(一件分)
                        Next
                    Case "有料サービス"
                        If m新保険外切替通知_料金設定リスト_有料サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_料金設定リスト_有料サービス
                            log.AppendLine(一件分)
                        Next
                    Case "居住サービス"
                        If m新保険外切替通知_料金設定リスト_居住サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_料金設定リスト_居住サービス
                            log.AppendLine(一件分)
                        Next
                End Select
                ' WriteAllText replaces any file of the same name.
                System.IO.File.WriteAllText(存在リストファイル名, log.ToString)

                'メモ帳起動
                fc.aシステム関係.プログラムの起動("notepad.exe " & Chr(&H22) & 存在リストファイル名 & Chr(&H22), False, AppWinStyle.NormalFocus)
            Next

            ' This second pass covers all four kinds and writes the マスタ確認一覧 files from the 新マスタなし
            ' lists.
            For Each 存在リスト種別 In {"保険外単独サービス", "付帯サービス", "有料サービス", "居住サービス"}

                存在リストファイル名 = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(String.Format("令和元年10月_新保険外マスタ切替_マスタ確認一覧_{0}_{1}{2}", 存在リスト種別, Now.ToString("yyyyMMddHHmmss"), 拡張子))
                Dim log As New System.Text.StringBuilder
                Select Case 存在リスト種別
                    Case "保険外単独サービス"
                        If m新保険外切替通知_新マスタなしリスト_保険外単独サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_新マスタなしリスト_保険外単独サービス
                            log.AppendLine(一件分)
                        Next
                    Case "付帯サービス"
                        If m新保険外切替通知_新マスタなしリスト_付帯サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_新マスタなしリスト_付帯サービス
                            log.AppendLine(一件分)
                        Next
                    Case "有料サービス"
                        If m新保険外切替通知_新マスタなしリスト_有料サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_新マスタなしリスト_有料サービス
                            log.AppendLine(一件分)
                        Next
                    Case "居住サービス"
                        If m新保険外切替通知_新マスタなしリスト_居住サービス.Count = 0 Then
                            Continue For
                        End If
                        Dim 一件分 As String
                        For Each 一件分 In m新保険外切替通知_新マスタなしリスト_居住サービス
                            log.AppendLine(一件分)
                        Next
                End Select
                System.IO.File.WriteAllText(存在リストファイル名, log.ToString)

                'メモ帳起動
                fc.aシステム関係.プログラムの起動("notepad.exe " & Chr(&H22) & 存在リストファイル名 & Chr(&H22), False, AppWinStyle.NormalFocus)
            Next

        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns False when any update pass fails or throws; the check procedures' results do not
    ''' affect the return value.
    ''' </summary>
    Public Function executePatch_令和元年度10月保険外サービス_再計算(lblMsg As Windows.Forms.Label, pbar As ProgressBar) As Boolean
        Dim commit As Boolean = False

        ' The checks only run once bulk registration is done; they read data and fill the 新マスタなし
        ' lists.
        If Run.Is一括保険外複写一括登録済() Then

            '部屋、新マスタ切り替え。
            Patch_R01年10月_部屋予約_新マスタ切替()

            ' It is called once per filter; the filter decides whether the findings go to the 有料
            ' lists or the 居住 lists.
            Patch_R01年10月新保険外切替マスタなし_居住サービス(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類)
            Patch_R01年10月新保険外切替マスタなし_居住サービス(cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅のみ)

            Patch_R01年10月新保険外切替マスタなし_保険外単独サービス()

        End If

        'mLocker.LockOpen()でLockWithTransactionしようとするとラッチタイムアウトになってうまくいかないのでnothingでlockとる
        Dim adoObj As cAdo = mLock.LockDB()

        ' Every Return False inside Try still runs Finally with commit False, which cancels the
        ' lock and writes the log. Only a run in which all three passes succeed releases the lock
        ' through UnLockDB.
        Try

            If Not Patch_R01年10月新保険外切替_居住サービス(adoObj, cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類) Then Return False
            If Not Patch_R01年10月新保険外切替_居住サービス(adoObj, cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅のみ) Then Return False

            '最後に保険外サービス()を計算して終わり。
            If Not Patch_R01年10月新保険外切替_保険外単独サービス(adoObj, lblMsg, pbar) Then Return False
            ' This is set only after the last pass succeeds.
            commit = True
        Catch ex As Exception
            ' The exception is dropped here; the log line in Finally does not include its text.
            Return False
        Finally
            If commit Then
                mLock.UnLockDB(adoObj, "", Date.MinValue)
            Else
                mLock.CancelLockDB(adoObj)
                PropLog.ExceptionLog("mMaintenanceの更新処理：")
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Fills 本体単価 on 居住サービス割当 rows from 201910 onward that have no 本体単価 yet. Rows filled by an
    ''' earlier pass are therefore not selected again. The rows are read and updated through
    ''' SelectUpdate on the caller's locked adoObj.
    ''' </summary>
    Private Function Patch_R01年10月新保険外切替_居住サービス(adoObj As cAdo, iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み) As Boolean

        Dim strWhere As String

        Try
            strWhere = ""
            strWhere &= String.Format(" [対象年月] >= '{0}'", d日付関係.西暦YM_Int(d日付関係.月初(201910)))
            strWhere &= String.Format(" AND [本体単価] Is NULL")

            strWhere &= " Order By [FK_利用者], [対象年月], [課金単位], [課金コード]"

            Const TABLE As String = "T_実績管理_居住サービス割当"

            ' Each row is saved through ador.Update. Returning False or throwing leaves the caller
            ' to cancel the lock.
            For Each ador As cAdo In New SelectUpdate(TABLE, strWhere, adoObj)

                Dim strコード As String
                Dim strログ As String = ""

                Dim sd対象年月 As Integer

                Dim cur単価 As Integer

                Dim str課金単位 As String

                Dim str料金計算単位 As String

                strコード = ador.GetString("課金コード")
                str料金計算単位 = ador.GetString("料金計算単位")
                ' 対象年月 is kept as a yyyyMM integer and turned into a first-of-month date where the
                ' master needs one.
                sd対象年月 = fc.ToInt(ador.GetString("対象年月"), False)
                cur単価 = ador.GetInt("単価")
                str課金単位 = ador.GetString("課金単位")

                strログ = ""

                ' 家賃コード rows take their current 単価 as 本体単価. They skip the 201910 lookup and the
                ' service-type filter, so both filter calls reach them.
                If cデータ_登録_有料サービスBase.家賃コード = strコード Then
                    ador.SetInt("本体単価", cur単価)
                Else

                    Dim mst As cデータ_登録_有料サービス_201910

                    mst = cデータ_登録_有料サービス_201910.Find(strコード)

                    ' Codes with no 201910 master are left unchanged here; the マスタなし check reports
                    ' them.
                    If mst Is Nothing Then Continue For
                    ' The 高齢者住宅のみ call keeps only masters whose 対象_サービス種類 converts to 5, and the
                    ' other call keeps only the rest, so no row is handled twice.
                    If iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅のみ Then
                        If fc.ToInt(mst.対象_サービス種類, False) <> 5 Then Continue For
                    Else
                        If fc.ToInt(mst.対象_サービス種類, False) = 5 Then Continue For
                    End If

                    ' With 料金計算単位 1, the master's fixed 金額_本体 and 金額 overwrite the row's prices.
                    If fc.ToInt(mst.料金計算単位, False) = 1 Then

                        ador.SetString("本体単価", mst.金額_本体.ToString)
                        ador.SetString("単価", mst.金額.ToString)

                        ' When 課金単位 is 1 and the master has a daily body price, the daily prices
                        ' for the row's month also come from the master.
                        If fc.ToInt(mst.課金単位, False) = 1 Then
                            If mst.Is日割り単価_本体_未設定() = False Then
                                Dim 日割り本体単価 As Integer = mst._p日割り単価のための月別本体単価(d日付関係.西暦YM_Int2Date月初(sd対象年月))
                                Dim 日割り単価 As Integer = mst(d日付関係.西暦YM_Int2Date月初(sd対象年月))
                                ador.SetInt("日割り本体単価", 日割り本体単価)
                                ador.SetInt("日割り単価", 日割り単価)
                            End If
                        End If

                    ElseIf fc.ToInt(mst.料金計算単位, False) = 2 Then

                        ' With 料金計算単位 2, a price is carried over only when it equals the current
                        ' master's default. For example, with a current default of 1100, a row at
                        ' 1100 gets the 201910 defaults, while a row at 1200 has 単価 set to 0 and a
                        ' message quoting 1,200.
                        Dim cmst = cデータ_登録_有料サービス.Find(strコード)

                        If mst.初期値あり AndAlso
                            cmst IsNot Nothing AndAlso cmst.初期値あり AndAlso
                            cmst.デフォルト金額 = ador.GetInt("単価") Then

                            ador.SetInt("本体単価", mst.デフォルト金額_本体)
                            ador.SetInt("単価", mst.デフォルト金額)
                        Else
                            ador.SetInt("単価", 0)

                            ' cur単価 was read before 単価 was zeroed, so the message shows the old
                            ' amount.
                            Dim S日付 As String = ""

                            If String.IsNullOrEmpty(ador.GetString("日付")) = False Then
                                ' A row with 日付 15 gets the suffix "(15日)".
                                S日付 = String.Format("({0}日)", ador.GetString("日付"))
                            End If

                            ' Mid(..., 3) drops the first two characters of 課金単位, and "##,##0"
                            ' adds thousands separators.
                            strログ = String.Format("{0}{1} {2} {3}：入力済みの料金設定（税込み金額：{4}円）をクリアしています。本体金額を指定してください。", Mid(str課金単位, 3), S日付, strコード, mst.課金名称, Format(cur単価, "##,##0"))

                        End If


                    End If

                    ' Each non-rent row that passed the filters is written here, even when its
                    ' 料金計算単位 matched neither branch.
                    ador.Update()

                    If String.IsNullOrEmpty(strログ) = False Then

                        ' The year-month label and the user's name are added in front, and the
                        ' line goes to the list that matches the filter.
                        Dim r As String = String.Format("{0} {1} 様 {2}", fc.d日付関係.和暦YM(fc.d日付関係.月初(sd対象年月), False), mCashManager.Get利用者情報(ador.GetString(Field_モニタリング_FK_利用者)).simei, strログ)
                        If iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅のみ Then
                            m新保険外切替通知_料金設定リスト_居住サービス.Add(r)
                        Else
                            m新保険外切替通知_料金設定リスト_有料サービス.Add(r)
                        End If

                    End If

                End If
            Next
        Catch ex As Exception
            ' Any exception returns False, and the caller then cancels the lock.
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' For weekly, monthly plan and monthly record rows from 201910 onward with a 対象_サービス種類
    ''' starting "99" and no 対象_個別項目10, this refreshes the service name, clears fixed prices, and
    ''' marks 対象_個別項目10. It then recalculates billing for the users and months it touched.
    ''' </summary>
    Private Function Patch_R01年10月新保険外切替_保険外単独サービス(adoObj As cAdo, lblMsg As Windows.Forms.Label, pbar As ProgressBar) As Boolean

        Dim strWhere As String = ""
        Try
            Dim cFK利用者 As New cSqlString
            Dim cSd対象年月 As New cSqlString

            For Each テーブル名 In {"T_予定管理_居宅週間", "T_予定管理_居宅月間", "T_実績管理_居宅_月間"}

                Dim strデータ区分 = "予定"
                strWhere = ""

                ' The weekly table has no start date filter, so characters 10–15 of FK_プラン_メイン are
                ' compared as text with 201910.
                If テーブル名 = "T_予定管理_居宅週間" Then '週間サービス
                    strWhere = String.Format("SUBSTRING([FK_プラン_メイン], 10, 6) >= '{0}'", 201910)
                    strデータ区分 = "週間"
                ElseIf テーブル名 = "T_実績管理_居宅_月間" Then
                    strデータ区分 = "実績"
                    strWhere = String.Format("[サービス開始日時] >= '{0}'", d日付関係.月初(201910))
                Else
                    strWhere = String.Format("[サービス開始日時] >= '{0}'", d日付関係.月初(201910))
                End If

                strWhere &= " AND (SUBSTRING([対象_サービス種類], 1, 2) = '99')"
                ' Rows that received an 対象_個別項目10 value in an earlier pass are not selected again.
                strWhere &= " AND [対象_個別項目10] is NULL"

                strWhere &= " Order By [FK_利用者], [対象_サービスコード], [サービス開始日時]"

                For Each ador As cAdo In New SelectUpdate(テーブル名, strWhere, adoObj)

                    Dim strサービスコード As String
                    Dim dtサービス開始日時 As Date
                    Dim sd対象年月 As Integer
                    Dim str期間 As String
                    Dim strサービス名称 As String
                    Dim str個別項目08 As String
                    Dim strログ As String
                    Dim str料金計算単位 As String
                    strサービスコード = ador.GetString("対象_サービスコード")
                    dtサービス開始日時 = ador.GetDate("サービス開始日時")
                    sd対象年月 = d日付関係.西暦YM_Int(dtサービス開始日時)
                    str期間 = ""
                    ' Messages name the weekday for weekly rows and the era date for other rows.
                    If テーブル名 = "T_予定管理_居宅週間" Then
                        str期間 = ador.GetString("対象_曜日")
                    Else
                        str期間 = d日付関係.和暦YMD(dtサービス開始日時, False)
                    End If
                    strサービス名称 = ""
                    str個別項目08 = ador.GetString("対象_個別項目08")

                    ' The 201910 master is used first. The older master supplies the name and
                    ' 料金計算単位 only as a fallback, and a row found in neither is skipped without
                    ' being saved.
                    Dim mst = mCashManager.Get保険外サービス情報_201910(strサービスコード)

                    If mst Is Nothing OrElse mst.課金コード = "" Then
                        Dim ZmstID = mCashManager.Get保険外サービス情報(strサービスコード)
                        If ZmstID Is Nothing OrElse ZmstID.課金コード = "" Then
                            Continue For
                        End If
                        strサービス名称 = ZmstID.課金名称
                        str料金計算単位 = ZmstID.料金計算単位
                    Else
                        strサービス名称 = mst.課金名称
                        str料金計算単位 = mst.料金計算単位
                    End If

                    ador.SetString("対象_サービスコード名称", strサービス名称)

                    If fc.ToInt(str料金計算単位, False) = 3 Then
                        Dim cur本体単価 As Integer = 0
                        ' For example, "単価：1500" parses to 1500, the field is reset to "単価：", and
                        ' a message quoting 1,500 is logged. An empty field or "単価：0" is left as
                        ' it is.
                        If String.IsNullOrEmpty(str個別項目08) = False AndAlso str個別項目08 <> "単価：0" Then '固定値ありの場合 
                            cur本体単価 = fc.ToInt(Replace(str個別項目08, "単価：", ""), True)
                            ador.SetString("対象_個別項目08", "単価：")
                            strログ = String.Format("{0} {1}：入力済みの料金設定（税込み金額：{2}円）をクリアしています。本体金額を指定してください。", strサービスコード, strサービス名称, Format(cur本体単価, "##,##0"))
                            m新保険外切替通知_料金設定リスト_保険外単独サービス.Add(String.Format("{0} {1} {2} 様 {3}", strデータ区分, str期間, mCashManager.Get利用者情報(ador.GetString(Field_モニタリング_FK_利用者)).simei, strログ))
                        End If
                    End If

                    ' The marker is only written when a 201910 master exists. Rows using the
                    ' fallback master keep a NULL 対象_個別項目10 and match again on a later run.
                    If mst Is Nothing OrElse mst.課金コード = "" Then
                        'Nothing
                    ElseIf fc.ToInt(str料金計算単位, False) = 3 AndAlso str個別項目08 = "単価：0" Then
                        ador.SetString("対象_個別項目10", "単価本体：0")
                    Else
                        ador.SetString("対象_個別項目10", "単価本体：")
                    End If

                    ' The row is saved on both paths, so the fallback name is stored too.
                    ador.Update()

                    ' Weekly rows are not queued for billing recalculation.
                    If テーブル名 <> "T_予定管理_居宅週間" Then
                        cFK利用者.Add(ador.GetString(Field_モニタリング_FK_利用者), True, "'", ",", "")
                        cSd対象年月.Add(sd対象年月.ToString, True, "'", ",", "")
                    End If

                Next
            Next

            ' lblMsg is only touched when pbar is given, and the bar's maximum is the number of
            ' queued users.
            If pbar IsNot Nothing Then

                lblMsg.Text = "請求計算を行います..."
                lblMsg.Refresh()

                With pbar
                    .Minimum = 0
                    .Value = 0
                    .Maximum = cFK利用者.List.Count
                    .Refresh()
                End With

            End If

            ' Each queued month is recalculated for the whole queued user list, for plans and
            ' records together.
            For Each iSd対象年月 As String In New cFor(Of String)(cSd対象年月.List, cFor(Of String).en処理順.先頭から)
                c請求_ReCalculator.s_Calc請求計算(cFK利用者.List, fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(iSd対象年月, False)), -1, Nothing, c請求_ReCalculator.月展開モード_予定または両方.予定と実績, lblMsg, pbar)
            Next

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' A read-only check for current paid-service masters that the filter selects. It flags three
    ''' cases: no usable 201910 master, an invalid one, or a 201910 master lacking the daily body
    ''' price that the current master has. For any flagged code it lists the affected assignment
    ''' rows.
    ''' </summary>
    Private Function Patch_R01年10月新保険外切替マスタなし_居住サービス(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み) As Boolean

        Try

            For Each clsデータ_登録_有料サービス As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(iサービス種類による絞り込み条件, False)

                Dim strコード As String = clsデータ_登録_有料サービス.課金コード
                Dim dbNull_課金コード = False
                Dim dbNull_有効フラグ = False
                Dim dbNull_日割り本体単価 = False

                Dim m_有料サービス_201910 As cデータ_登録_有料サービス_201910
                m_有料サービス_201910 = cデータ_登録_有料サービス_201910.Find(strコード)

                ' The checks are ordered, so a missing code hides the invalid-flag case, and an
                ' invalid flag hides the daily-price case.
                If m_有料サービス_201910 Is Nothing Then
                    dbNull_課金コード = True
                Else
                    If m_有料サービス_201910.課金コード = "" Then
                        dbNull_課金コード = True
                    Else
                        If m_有料サービス_201910.有効フラグ = False Then
                            dbNull_有効フラグ = True
                        Else
                            If clsデータ_登録_有料サービス.Is日割り単価_未設定() = False AndAlso m_有料サービス_201910.Is日割り単価_未設定() Then
                                dbNull_日割り本体単価 = True
                            End If
                        End If
                    End If
                End If


                If dbNull_課金コード = False AndAlso
                     dbNull_有効フラグ = False AndAlso
                     dbNull_日割り本体単価 = False Then

                    Continue For

                End If

                Dim strWhere = ""
                ' The code is quoted with doubled apostrophes, and a Nothing code becomes an empty
                ' string.
                strWhere = String.Format("Select * from {0}", "T_実績管理_居住サービス割当")
                strWhere &= String.Format(" Where [レコード削除情報] is null")
                strWhere &= String.Format(" And [対象年月] >= '{0}'", d日付関係.西暦YM_Int(d日付関係.月初(201910)))
                strWhere &= String.Format(" And [本体単価] Is NULL")
                strWhere &= String.Format(" And [課金コード]  = '{0}' ", If(strコード, "").Replace("'", "''"))
                strWhere &= " Order By [FK_利用者], [対象年月]"

                Dim Load As New List(Of String)

                ' This query runs on fc.AdoObj_Seq, not on a locked cAdo.
                With fc.AdoObj_Seq

                    .GetRs(strWhere)
                    Do While .EOF = False

                        Dim SYYYYMM = fc.ToInt(.GetString("対象年月"), False)

                        ' Each line gives the era year-month and the user's name for one affected
                        ' row.
                        Load.Add(String.Format("{0} {1} 様", fc.d日付関係.和暦YM(fc.d日付関係.月初(SYYYYMM), False), mCashManager.Get利用者情報(.GetString(Field_モニタリング_FK_利用者)).simei))


                        .MoveNext()
                    Loop

                End With

                ' A flagged code with no affected rows adds nothing to the lists.
                If Load Is Nothing = False And 0 < Load.Count Then

                    Dim str As String = ""

                    If dbNull_有効フラグ Then
                        str = String.Format("{0}{1}：令和元年10月以降の保険外サービスが無効になっています。", strコード, clsデータ_登録_有料サービス.課金名称)
                    ElseIf dbNull_日割り本体単価 Then
                        str = String.Format("{0}{1}：令和元年10月以降の保険外サービスに日割りの本体単価が登録されていません。", strコード, clsデータ_登録_有料サービス.課金名称)
                    Else
                        str = String.Format("{0}{1}：令和元年10月以降の保険外サービスが登録されていません。", strコード, clsデータ_登録_有料サービス.課金名称)
                    End If

                    ' The heading goes in first and the affected rows after it, in the list that
                    ' matches the filter.
                    If iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅のみ Then
                        m新保険外切替通知_新マスタなしリスト_居住サービス.Add(str)
                        m新保険外切替通知_新マスタなしリスト_居住サービス.AddRange(Load)
                    Else
                        m新保険外切替通知_新マスタなしリスト_有料サービス.Add(str)
                        m新保険外切替通知_新マスタなしリスト_有料サービス.AddRange(Load)
                    End If


                End If

            Next

        Catch ex As Exception
            ' This failure path logs the exception text.
            PropLog.ExceptionLog("mMaintenanceの更新処理：" & ex.ToString)
            Return False
        End Try

        Return True

    End Function

#End Region

End Module
