' Builds the per-user invoice data and the per-user billing results for one target month by
' walking the user list once. For each user it runs the shared Calc請求計算 on several fresh c請求_利用者情報
' objects. The first pass finds the type-11 over-limit share and sets the shared
' 利用者請求書_計算中_訪問介護の自費制限単位数. Two passes with Is医療費控除の計算中 set split type-11 amounts for the
' medical-expense deduction, and the final pass adds residence and 保険外 data, builds the printed
' lines and applies the 制度1/2/3 and 社福 reductions. After the loop, the shared per-service-type
' head counts, user-share and reduction totals and tax are rebuilt from the finished invoices.
Option Strict Off
Option Explicit On

Partial Public Class c印刷_利用者請求書

   ''' <summary>
   ''' Every ByRef output is replaced with a new object before the loop, so anything the caller
   ''' passed in is discarded and results never carry over between calls. The three optional 未入力
   ''' sets are filled only when is令和元年10月本体金額の未入力チェックする is True. A user who lands in any of them
   ''' gets no invoice and no calculation result for the month. When a progress dialog is given and
   ''' its cancel flag is set, the method returns at once, and the outputs then hold only the users
   ''' finished before the cancel.
   ''' </summary>
   Public Shared Sub Calc請求計算(ByVal i対象年月_Int As Integer, ByVal i請求_利用者List() As cデータ_請求手順_利用者別, ByVal iサービス事業所List_Checked As _SS(Of String), _
                                  ByRef o利用者請求書_リスト As List(Of cデータ_請求_利用者請求書), _
                                  ByRef o計算結果_利用者リスト As List(Of c請求_利用者情報), _
                                  ByVal dlg As d請求計算_進行状況, _
                                  ByVal is申請中介護保険除外 As Boolean, ByRef i申請中で介護保険利用者負担分あり利用者群 As HashSet(Of cCashRiyosya), _
                                  Optional ByVal is居住サービスを請求計算する As Boolean = True, Optional ByVal is令和元年10月本体金額の未入力チェックする As Boolean = False, Optional ByRef i居住サービス本体金額未入力利用者群 As HashSet(Of cCashRiyosya) = Nothing, Optional ByRef i有料サービス本体金額未入力利用者群 As HashSet(Of cCashRiyosya) = Nothing, Optional ByRef i単独サービス本体金額未入力利用者群 As HashSet(Of cCashRiyosya) = Nothing)
      i申請中で介護保険利用者負担分あり利用者群 = New HashSet(Of cCashRiyosya)
      i居住サービス本体金額未入力利用者群 = New HashSet(Of cCashRiyosya)
      i有料サービス本体金額未入力利用者群 = New HashSet(Of cCashRiyosya)
      i単独サービス本体金額未入力利用者群 = New HashSet(Of cCashRiyosya)

      Dim 表示用年月日 As String
      Dim idx As Integer
      ' Claim records from every user's medical-insurance visiting-nursing calculation are
      ' gathered here across the whole run. After the loop they are only checked for being
      ' non-empty, which decides whether the service-type 3 totals are set.
      Dim _訪問看護の医療保険_請求データリスト_社保 As New List(Of cデータ_医療_保険請求)
      Dim _訪問看護の医療保険_請求データリスト_国保 As New List(Of cデータ_医療_保険請求)
      Dim _訪問看護の医療保険_請求データリスト_後期 As New List(Of cデータ_医療_保険請求)
      ' Collects the key of each user with medical visiting-nursing results. The length of its
      ' List becomes the service-type 3 head count at the end, and 医療訪問看護_利用者負担額計 is the matching
      ' sum of those users' shares.
      Dim sql医療費控除 As New FCLib.cSqlString
      Dim 医療訪問看護_利用者負担額計 As Integer = 0

      Dim sch実績DB As cデータ_利用者_スケジュール情報 = Nothing

      ' Loaded once for the whole month and shared by every user. It is handed to Set月単位の日割り情報 on
      ' residence rows, both when they are summed and when they are printed.
      sch実績DB = New cデータ_利用者_スケジュール情報(i対象年月_Int, False)

      idx = -1
      o利用者請求書_リスト = New List(Of cデータ_請求_利用者請求書)
      o計算結果_利用者リスト = New List(Of c請求_利用者情報)

      Dim 対象月初 As Date = FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月_Int)

      ' Called once before the loop with the month and the checked offices. The later code reads
      ' the shared cデータ_請求_利用者請求書.請求対象年月, not i対象年月_Int, for its cut-over tests and residence
      ' lookups.
      cデータ_請求_利用者請求書.Init(i対象年月_Int, iサービス事業所List_Checked)
      表示用年月日 = FCLib.fc.d日付関係.和暦YM(対象月初, False) & "分"

      Dim 処理件数 As Integer = 0

      ' The bar's Maximum is the number of users. An empty list leaves the bar at its minimum,
      ' skips the loop, and only clears and rebuilds the shared totals.
      If dlg IsNot Nothing Then
         With dlg.pbar進行状況
            .Value = .Minimum
            .Maximum = i請求_利用者List.Length
            .Refresh()
         End With
         dlg.lblMsg.Text = ""
         dlg.lblMsg.Refresh()
      End If

      For Each r As cデータ_請求手順_利用者別 In i請求_利用者List
         Dim 本体金額未入力あり As Boolean = False
         Dim wk請求書データ As New cデータ_請求_利用者請求書
         ' The insurance card is the one valid on the first day of the target month. Its fields
         ' are read below without a Nothing test, so every listed user is expected to have a card
         ' in the cache.
         Dim 居宅Cl利用者 As cCashRiyosya = mCashManager.Get利用者情報(r.FK_利用者)
         Dim 居宅Cl保険証 As cCashHokensyo = 居宅Cl利用者.GetHokensyoInf(対象月初, False, "")
         ' Read as: the flag is on, the card has an insured number, and SinseiKubun contains
         ' neither 認定 nor その他. For example, with is申請中介護保険除外 True, a non-empty HihoNo and a
         ' SinseiKubun holding 認定, the result is False and the user is billed with every checked
         ' office.
         Dim is利用者請求書_申請中の介護保険は除外して計算する As Boolean = Not (Not is申請中介護保険除外 _
                                                      OrElse 居宅Cl保険証.HihoNo = "" _
                                                      OrElse InStr(居宅Cl保険証.SinseiKubun, "認定") <> 0 _
                                                      OrElse 0 <> InStr(居宅Cl保険証.SinseiKubun, "その他"))

         ' In exclusion mode a fresh list keeps only the entries under keys 03 and 99 from the
         ' checked offices. Every other service type then reads back empty and is treated as not
         ' billable for this user. Otherwise the checked list itself is used unchanged.
         Dim 計算対象事業所List As _SS(Of String)
         If is利用者請求書_申請中の介護保険は除外して計算する Then
            計算対象事業所List = New _SS(Of String)(True)
            For Each kvp In iサービス事業所List_Checked.GetList_ALL(True)
               If kvp.Key = "03" OrElse kvp.Key = "99" Then
                  計算対象事業所List(kvp.Key) = kvp.Value
               End If
            Next
         Else
            計算対象事業所List = iサービス事業所List_Checked
         End If

         ' Cancellation is checked before each user. Setting the shared Is処理中断, closing the dialog
         ' and returning skips the per-service-type totals at the end, while the output lists keep
         ' only the users finished before the cancel.
         If dlg IsNot Nothing Then
            If dlg.Is強制終了 Then
               Is処理中断 = True
               dlg.Close()
               Return
            End If
            処理件数 = 処理件数 + 1
            With dlg
               .lblMsg.Text = 表示用年月日 & " (" _
                  & FCLib.fc.s文字関係.To文字列_半角文字数桁固定(CStr(処理件数), 3, False) _
                  & "/" & FCLib.fc.s文字関係.To文字列_半角文字数桁固定(CStr(dlg.pbar進行状況.Maximum), 3, False) _
                  & ")  " & r.氏名 & " さんを計算中です..."
               .lblMsg.Refresh()
               ' Math.Min keeps the value inside the bar's range. _DoEvents lets the dialog
               ' process input, such as the cancel request that the next user's check reads.
               .pbar進行状況.Value = Math.Min(処理件数, .pbar進行状況.Maximum)
               .pbar進行状況.Refresh()
               FCLib.fc._DoEvents()
            End With
         End If

         ' The same read option is passed to every InitLoad for this user, so all passes load the
         ' month's data the same way.
         Dim optバランシングDB読込みの日付指定 As FCLib.en.請求_初期DB読込み_オプション = CType(5, FCLib.en.請求_初期DB読込み_オプション)
         Dim 訪問介護_利用者負担額 As Integer = 0
         Dim 訪問介護_公費本人負担額 As Integer = 0
         Dim 訪問介護_公費請求額 As Integer = 0
         Dim 訪問介護_本人負担額 As Integer = 0
         Dim 限度超過_利用者負担額 As Integer = 0
         Dim is公費負担あり As Boolean = False
         Dim 利用者請求情報 As c請求_利用者情報 = Nothing

         利用者請求書_計算中_訪問介護の自費制限単位数 = -1
         ' The flag is False for the first pass and True for the two deduction passes. It is set
         ' back to False before the final pass, where it lets the shared per-type 公費 totals and
         ' the displayed reductions be recorded.
         Is医療費控除の計算中 = False
         利用者請求情報 = New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
         With 利用者請求情報
            .請求年月_月初 = 対象月初
            .InitLoad(r.FK_利用者, .請求年月_月初, optバランシングDB読込みの日付指定, True)
            .Make公費情報(.請求年月_月末, Nothing)
            s_TMS_アップロード_生保単独で公費なしを通常に調整(利用者請求情報)
            .Make負担額減額(.請求年月_月末, Nothing)    '減額情報が先に作られていないといけない。
            利用者請求情報.s_Set負担減額認定証情報(wk請求書データ)

            ' Unlike the later passes, every record is scheduled here regardless of office.
            ' m_Setサービス利用日 records usage days limited to the target offices.
            For Each m月間実績_カレント As c月間DB_データ In .DB月間実績_リスト
               .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, m月間実績_カレント, CType(0, FCLib.en.プランまたは実績), False, False)
               wk請求書データ.m_Setサービス利用日(m月間実績_カレント, 計算対象事業所List)
            Next
            ' Only 実績_別表リスト is read after this call, to find the type-11 over-limit figures.
            Calc請求計算(利用者請求情報, Nothing, False)

            For Each trLine As c請求_基本 In .実績_別表リスト
               ' Only the type-11 total row of this company's own authenticated type-11 office is
               ' used. The loop stops at the first such row that has units over the limit.
               If trLine.Is合計行 AndAlso 11 = FCLib.fc.ToInt(trLine.サービス種類, False) AndAlso trLine.FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(11) Then
                  ' The over-limit units are priced and the insured part is removed. With 100
                  ' excess units, 単位数単価 1100 and 保険給付率 90: Fix(100 × 1100 / 100) = 1100, then
                  ' Fix(1100 × 90 / 100) = 990, leaving 限度超過_利用者負担額 = 110. The within-limit units
                  ' at index 0 become the shared limit for the deduction passes.
                  If 0 < trLine.区分支給限度基準を超える単位数 Then
                     利用者請求書_計算中_訪問介護の自費制限単位数 = trLine.公費含む区分支給限度基準内単位数(0)
                     限度超過_利用者負担額 = CInt(Fix(trLine.区分支給限度基準を超える単位数 * trLine.単位数単価 / 100.0#))
                     限度超過_利用者負担額 = 限度超過_利用者負担額 - CInt(Fix(限度超過_利用者負担額 * trLine.保険給付率 / 100.0#))
                     Exit For
                  End If
               End If
            Next
         End With

         Is医療費控除の計算中 = True
         利用者請求情報 = New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
         With 利用者請求情報
            .請求年月_月初 = 対象月初
            .InitLoad(r.FK_利用者, .請求年月_月初, optバランシングDB読込みの日付指定, True)
            .Make公費情報(.請求年月_月末, Nothing)
            s_TMS_アップロード_生保単独で公費なしを通常に調整(利用者請求情報)
            .Make負担額減額(.請求年月_月末, Nothing)    '減額情報が先に作られていないといけない。

            ' In exclusion mode, a user is flagged as having excluded care-insurance user share
            ' when any record's office is checked but falls outside the reduced 03/99 list. One
            ' hit ends the scan.
            If is利用者請求書_申請中の介護保険は除外して計算する Then
               For Each m月間実績_カレント As c月間DB_データ In .DB月間実績_リスト
                  If find事業所(iサービス事業所List_Checked, m月間実績_カレント.対象_サービス種類, m月間実績_カレント.FK_サービス事業所) Then
                     If False = find事業所(計算対象事業所List, m月間実績_カレント.対象_サービス種類, m月間実績_カレント.FK_サービス事業所) Then
                        i申請中で介護保険利用者負担分あり利用者群.Add(居宅Cl利用者)
                        Exit For
                     End If
                  End If
               Next
            End If

            ' The second pass schedules only records of the target type-11 office that pass
            ' is訪問介護サービス_生活援助, so its totals cover just that part of type-11 service.
            For Each m月間実績_カレント As c月間DB_データ In .DB月間実績_リスト
               If "" = 計算対象事業所List(m月間実績_カレント.対象_サービス種類) Then
                  Continue For
               End If
               If find事業所(計算対象事業所List, "11", m月間実績_カレント.FK_サービス事業所) AndAlso m月間実績_カレント.is訪問介護サービス_生活援助() Then
                  .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, m月間実績_カレント, CType(0, FCLib.en.プランまたは実績), False, False)
               End If
            Next

            ' The loop stops at the first record of a listed deductible service type or at the
            ' first short-term small-scale record, whichever comes first. So at most one flag is
            ' set here, and the short-term flag is set only when such a record comes before any
            ' deductible one.
            wk請求書データ.Is医療費控除対象_サービス種類を含む = False

            For Each trSch As c月間DB_データ In .DB月間実績_リスト
               Select Case trSch.Intサービス種類
                  Case 13, 63, 14, 64, 16, 66, 22, 25, 31, 34, 77
                     wk請求書データ.Is医療費控除対象_サービス種類を含む = True
                     Exit For
               End Select
               If trSch.Is小規模系短期利用スケジュール Then
                  wk請求書データ.Is小規模系_短期利用サービスを含む = True
                  Exit For
               End If
            Next

            Calc請求計算(利用者請求情報, Nothing, False)

            wk請求書データ.医療費控除額_訪問介護_生活援助のみ = 0

            ' Rows are removed from the same list while it is walked through cFor in 最後から order.
            ' Afterwards only service-type 11 rows remain.
            Dim trFor実績_別表 As New cFor(Of c請求_基本)(.実績_別表リスト, cFor(Of c請求_基本).en処理順.最後から)
            For Each f As c請求_基本 In trFor実績_別表
               If 11 <> f.intサービス種類 Then
                  .実績_別表リスト.Remove(f)
               End If
            Next

            ' Rows of service types without a target office, or of another office, are skipped.
            ' The first total row of the target office then supplies the 生活援助 figures.
            For Each trLine As c請求_基本 In .実績_別表リスト
               If "" = 計算対象事業所List(trLine.サービス種類) Then
                  Continue For
               End If
               If trLine.FK_事業所 <> 計算対象事業所List(trLine.サービス種類) Then
                  Continue For
               End If

               ' Breakdown index (2) is the 生活援助 user share, (3) the subsidy payment plus the
               ' subsidy personal share, and (1) their difference. A share of 3000 with a
               ' subsidy payment of 1000 and a personal share of 200 gives (3) = 1200 and (1) =
               ' 1800. 医療費控除額_訪問介護_生活援助のみ also ends at 1800. This total row marks the
               ' user as having public subsidy only when a subsidy amount is positive.
               If trLine.Is合計行 Then
                  wk請求書データ.医療費控除額_訪問介護_生活援助のみ = trLine.利用者負担額_保険対象分
                  wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(2) = wk請求書データ.医療費控除額_訪問介護_生活援助のみ
                  wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(3) = trLine.公費請求額(0) + trLine.公費請求額(1) + trLine.公費請求額(2) + (trLine.公費本人負担額(0) + trLine.公費本人負担額(1) + trLine.公費本人負担額(2))
                  wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(1) = wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(2) - wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(3)
                  wk請求書データ.医療費控除額_訪問介護_生活援助のみ -= (trLine.公費請求額(0) + trLine.公費請求額(1) + trLine.公費請求額(2))
                  wk請求書データ.医療費控除額_訪問介護_生活援助のみ -= (trLine.公費本人負担額(0) + trLine.公費本人負担額(1) + trLine.公費本人負担額(2))
                  is公費負担あり = 0 < (trLine.公費請求額(0) + trLine.公費請求額(1) + trLine.公費請求額(2)) OrElse 0 < (trLine.公費本人負担額(0) + trLine.公費本人負担額(1) + trLine.公費本人負担額(2))
                  Exit For
               End If
            Next

            ' Schedules are cleared so that the third pass holds only the type-11 records that
            ' pass is訪問介護サービス_生活援助のみ以外. Its totals therefore describe type-11 service other than
            ' 生活援助-only.
            .Clearスケジュール情報()

            For Each m月間実績_カレント As c月間DB_データ In .DB月間実績_リスト
               If "" = 計算対象事業所List(m月間実績_カレント.対象_サービス種類) Then
                  Continue For
               End If
               If find事業所(計算対象事業所List, "11", m月間実績_カレント.FK_サービス事業所) AndAlso m月間実績_カレント.is訪問介護サービス_生活援助のみ以外() Then
                  .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, m月間実績_カレント, CType(0, FCLib.en.プランまたは実績), True, False)
               End If
            Next

            Calc請求計算(利用者請求情報, Nothing, False)

            For Each trLine As c請求_基本 In .実績_別表リスト
               If "" = 計算対象事業所List(trLine.サービス種類) Then
                  Continue For
               End If
               If trLine.FK_事業所 <> 計算対象事業所List(trLine.サービス種類) Then
                  Continue For
               End If

               ' The first target total row gives the third pass's user share, subsidy personal
               ' share and subsidy payment. The final pass later compares these against the full
               ' type-11 totals, and breakdown slots 5 and 6 keep the first two for printing.
               If trLine.Is合計行 Then
                  訪問介護_利用者負担額 = trLine.利用者負担額_保険対象分
                  訪問介護_公費本人負担額 = trLine.公費本人負担額(0) + trLine.公費本人負担額(1) + trLine.公費本人負担額(2)
                  訪問介護_公費請求額 = trLine.公費請求額(0) + trLine.公費請求額(1) + trLine.公費請求額(2)
                  wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(5) = 訪問介護_利用者負担額
                  wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(6) = 訪問介護_公費本人負担額
                  Exit For
               End If
            Next
         End With

         利用者請求書_計算中_訪問介護の自費制限単位数 = -1

         ' Starts from the last pass's monthly 実績 key, or empty when there is none. A row in the
         ' medical monthly table for this user and month then overrides it.
         Dim 医療_FKメイン As String = CStr(IIf(Not (利用者請求情報.DB月単位情報_実績 Is Nothing), 利用者請求情報.DB月単位情報_実績.PK_XXメイン, ""))
         Dim 医療_明細行リスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
         Dim 医療_利用者負担額 As Integer = 0
         ' The sequential ADO object is used unless a lock is held, in which case the update
         ' object performs the read.
         Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
         If FCLib.cAdo.Isロック中 Then
            ado = FCLib.fc.AdoObj_Upd
         End If
         ' The user key has its single quotes doubled for the SQL literal, so a key a'b becomes
         ' 'a''b'. The month is the Western year-month integer of the first day.
         Dim 医療_条件 As String = String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}' ", Replace(r.FK_利用者, "'", "''"), FCLib.fc.d日付関係.西暦YM_Int(対象月初))
         ado.GetRs_SelectAll(c医療_請求_月単位情報._TBL名(CType(0, FCLib.en.プランまたは実績)), 医療_条件, "")
         If Not ado.EOF Then
            医療_FKメイン = ado.GetString("FK_メイン")
         End If

         ' Medical-insurance visiting nursing is computed only when its debug setting is on and
         ' service type 3 has a target office. Users without medical records add nothing here.
         If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            If "" <> 計算対象事業所List(3) Then
               Dim 医療請求 As New c医療_請求_利用者情報
               With 医療請求
                  .請求年月_月初 = 対象月初
                  Dim 医療_読込み条件 As String = ""
                  .InitLoad(r.FK_利用者, .請求年月_月初, optバランシングDB読込みの日付指定, 医療_読込み条件, 医療_FKメイン, True)
                  ' With records, the medical calculation runs once and its social, national and
                  ' late-elderly claim lists are appended to the run-wide lists. Its invoice lines
                  ' are kept for insertion later. Its user share feeds both this user's deduction
                  ' and the run-wide type-3 total.
                  If 0 < .DB月間実績_リスト.Count Then
                     For Each 医療実績 As c医療_月間DB_データ In .DB月間実績_リスト
                        wk請求書データ.m_Setサービス利用日(医療実績, 計算対象事業所List)
                     Next
                     .Calc医療_請求計算_利用者請求書など(CType(0, FCLib.en.プランまたは実績))
                     For Each 保険請求 As cデータ_医療_保険請求 In .m医療保険請求データリスト_社保
                        _訪問看護の医療保険_請求データリスト_社保.Add(保険請求)
                     Next
                     For Each 保険請求 As cデータ_医療_保険請求 In .m医療保険請求データリスト_国保
                        _訪問看護の医療保険_請求データリスト_国保.Add(保険請求)
                     Next
                     For Each 保険請求 As cデータ_医療_保険請求 In .m医療保険請求データリスト_後期
                        _訪問看護の医療保険_請求データリスト_後期.Add(保険請求)
                     Next
                     医療_明細行リスト = .Make医療_利用者請求書_明細行リスト()
                     医療_利用者負担額 = ._合計_利用者負担分
                     sql医療費控除.Add(.FK_利用者, True, "'", ",", "")
                     医療訪問看護_利用者負担額計 += ._合計_利用者負担分
                     wk請求書データ.Is医療訪問看護あり = True
                  End If
               End With
            End If
         End If

         ' The final pass starts here. Residence rows come from the residence cache for this user
         ' and month, not from the calculation object, and are summed before InitLoad runs.
         Dim 居住利用リスト As New List(Of cデータ_基本)
         Dim 居住サービス金額計 As Integer = 0
         wk請求書データ.社福軽減_食費のみ_軽減額 = 0
         wk請求書データ.社福軽減_居住費のみ_軽減額 = 0
         Is医療費控除の計算中 = False
         利用者請求情報 = New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
         With 利用者請求情報
            .請求年月_月初 = 対象月初
            居住利用リスト = cデータ_居住利用.CashList_居住利用一覧用リスト.f_DoFK_利用者と年月でデータを抽出する(r.FK_利用者, FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月))
            For Each 居住データ As cデータ_基本 In 居住利用リスト
               Dim 居住利用 As cデータ_居住利用 = CType(居住データ, cデータ_居住利用)
               ' Rows that are neither rent rows nor valid are ignored entirely.
               If Not (居住利用._Is家賃コード OrElse 居住利用._Is有効フラグ) Then
                  Continue For
               End If
               ' The empty branch keeps a type-99 residence row whenever residence billing is on,
               ' even without a target office. Any other row whose type has no target office is
               ' skipped, and in exclusion mode it flags the user when that type was checked in
               ' the full list.
               If is居住サービスを請求計算する AndAlso "99" = 居住利用._最新_請求サービス種類 Then
               ElseIf "" = 計算対象事業所List(居住利用._最新_請求サービス種類) Then
                  If is利用者請求書_申請中の介護保険は除外して計算する Then
                     If "" <> iサービス事業所List_Checked(居住利用._最新_請求サービス種類) Then
                        i申請中で介護保険利用者負担分あり利用者群.Add(居宅Cl利用者)
                     End If
                  End If
                  Continue For
               End If

               居住利用.Set月単位の日割り情報(sch実績DB)
               ' The empty branch leaves out a non-rent row with no billing code or not valid.
               ' Rent rows and valid coded rows are summed into 居住サービス金額計.
               If 居住利用.課金コード <> cデータ_登録_有料サービスBase.家賃コード AndAlso ("" = 居住利用.課金コード OrElse Not 居住利用._Is有効フラグ) Then
               Else
                  ' When the missing-amount check is on, a row with 料金計算単位 2 and 本体単価 still at
                  ' Integer.MinValue marks the user. Service type 5 goes to the residence set and
                  ' any other type to the paid-service set.
                  If is令和元年10月本体金額の未入力チェックする Then
                     If FCLib.fc.ToInt(居住利用.料金計算単位, False) = 2 AndAlso 居住利用.本体単価 = Integer.MinValue Then
                        If FCLib.fc.ToInt(居住利用._サービス種類, False) = 5 Then
                           i居住サービス本体金額未入力利用者群.Add(居宅Cl利用者)
                        Else
                           i有料サービス本体金額未入力利用者群.Add(居宅Cl利用者)
                        End If
                        本体金額未入力あり = True
                     End If
                  End If
                  Dim is金額加算 As Boolean = True
                  If is金額加算 Then
                     居住サービス金額計 = 居住サービス金額計 + 居住利用._金額
                  End If
               End If
            Next

            .InitLoad(r.FK_利用者, .請求年月_月初, optバランシングDB読込みの日付指定, True)

            Dim 月間実績リスト As List(Of c月間DB_データ) = 利用者請求情報.DB月間実績_リスト
            ' 保険外 records are filtered in place while being walked from the end through cFor. The
            ' later steps see only the records left in DB月間実績_リスト.
            Dim trFor月間実績 As New cFor(Of c月間DB_データ)(月間実績リスト, cFor(Of c月間DB_データ).en処理順.最後から)
            For Each 月間実績 As c月間DB_データ In trFor月間実績
               If 月間実績.Is保険外_スケジュール Then
                  Dim 保険外サービス As cデータ_登録_保険外サービスBase = Nothing
                  ' The master is chosen by comparing the target month with the year-month
                  ' cut-over used throughout this method: the older lookup before it,
                  ' Get保険外サービス情報_201910 from it on.
                  If FCLib.fc.d日付関係.西暦YM_Int(対象月初) < 201910 Then
                     保険外サービス = mCashManager.Get保険外サービス情報(月間実績.対象_99_保険外コード)
                  Else
                     保険外サービス = mCashManager.Get保険外サービス情報_201910(月間実績.対象_99_保険外コード)
                  End If
                  ' A record whose master has no billing code or is not valid is dropped.
                  If "" = 保険外サービス.課金コード OrElse Not 保険外サービス.有効フラグ Then
                     月間実績リスト.Remove(月間実績)
                  Else
                     ' Only records of this company's own type-99 office survive; records of any
                     ' other office are dropped.
                     If 月間実績.FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(99) Then
                        ' The first two characters of the master's 単独 service type decide which
                        ' target office governs the record. An empty value or 5 falls under type
                        ' 99, and any other value falls under that type. For example, a master
                        ' type starting 15 needs a target office for 15; otherwise the record is
                        ' dropped and, in exclusion mode, the user is flagged when 15 was checked.
                        Dim 単独サービス種類 As String = Mid(保険外サービス.保険外単独専用_サービス種類, 1, 2)
                        If "" = 単独サービス種類 OrElse 5 = FCLib.fc.ToInt(単独サービス種類, False) Then
                           If "" <> 計算対象事業所List(99) Then
                              If is令和元年10月本体金額の未入力チェックする Then
                                 ' 料金計算単位 3 with an empty 対象_99_単価本体 counts as a missing body
                                 ' amount for the 単独 set.
                                 If FCLib.fc.ToInt(保険外サービス.料金計算単位, False) = 3 AndAlso 月間実績.対象_99_単価本体 = "" Then
                                    i単独サービス本体金額未入力利用者群.Add(居宅Cl利用者)
                                    本体金額未入力あり = True
                                 End If
                              End If
                           Else
                              月間実績リスト.Remove(月間実績)
                           End If
                        Else
                           If "" <> 計算対象事業所List(単独サービス種類) Then
                              If is令和元年10月本体金額の未入力チェックする Then
                                 If FCLib.fc.ToInt(保険外サービス.料金計算単位, False) = 3 AndAlso 月間実績.対象_99_単価本体 = "" Then
                                    i単独サービス本体金額未入力利用者群.Add(居宅Cl利用者)
                                    本体金額未入力あり = True
                                 End If
                              End If
                           Else
                              月間実績リスト.Remove(月間実績)
                              If is利用者請求書_申請中の介護保険は除外して計算する Then
                                 If "" <> iサービス事業所List_Checked(単独サービス種類) Then
                                    i申請中で介護保険利用者負担分あり利用者群.Add(居宅Cl利用者)
                                 End If
                              End If
                           End If
                        End If
                     Else
                        月間実績リスト.Remove(月間実績)
                     End If
                  End If
               End If
            Next

            ' Continue For moves on to the next user. A user with any missing body amount gets
            ' neither a calculation result nor an invoice, only membership in the matching sets.
            If 本体金額未入力あり Then
               Continue For
            End If

            ' Subsidy and reduction data are built only after the 保険外 filtering, in the same order
            ' as in the earlier passes.
            .Make公費情報(.請求年月_月末, Nothing)
            s_TMS_アップロード_生保単独で公費なしを通常に調整(利用者請求情報)
            .Make負担額減額(.請求年月_月末, Nothing)

            ' Records of target offices add 付帯 保険外 data, tagged as 受領委任 target or not from the 社福
            ' certificate valid at the service start. Every remaining record, target or not, is
            ' scheduled for the calculation.
            For Each m月間実績_カレント As c月間DB_データ In .DB月間実績_リスト
               If find事業所(計算対象事業所List, m月間実績_カレント.対象_サービス種類, m月間実績_カレント.FK_サービス事業所) Then
                  If "" <> 計算対象事業所List(m月間実績_カレント.対象_サービス種類) Then
                     Dim is月単位 As Boolean = False
                     Dim is受領委任対象 As Boolean = True
                     Dim 社福確認証 As c請求_負担額減額 = c請求_負担額減額.Get社会福祉法人確認証(利用者請求情報.負担額減額リスト, m月間実績_カレント.サービス開始日時, m月間実績_カレント.対象_サービス種類, is月単位)
                     is受領委任対象 = 社福確認証._pIs受領委任払いや国保連による利用者請求書計算の対象
                     cデータ_請求_利用者請求書.c付帯_保険外サービス_データ.Add(m月間実績_カレント, wk請求書データ.付帯_保険外サービス_リスト, is受領委任対象)
                  End If
               End If
               .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, m月間実績_カレント, CType(0, FCLib.en.プランまたは実績), False, False)
            Next

            Dim 国保連請求リスト As List(Of cデータ_請求_国保連) = Nothing
            Dim 様式第七 As cデータ_様式第七 = Nothing
            Dim 様式第七_単位数単価 As Integer = 0
            Dim is様式第七作成 As Boolean = False
            ' 様式第七 data is requested only during the TMS upload calculation, outside the
            ' authenticated 小規模多機能 edition, and only for this company's own users.
            If cTMS_請求計算.IsTMS_アップロード用の請求計算中() Then
               If Not FCLib.fc.Is小規模多機能版_認証済み Then
                  If 利用者請求情報.保険証情報.Is自社の利用者 Then
                     is様式第七作成 = True
                  End If
               End If
            End If
            ' This call receives 国保連請求リスト. The 様式第七 step and the 様式第二 reduction loops below read
            ' their claims from it.
            Calc請求計算(利用者請求情報, 国保連請求リスト, is様式第七作成)

            If is様式第七作成 Then
               ' The 様式第七 of the last claim examined that has one supplies the plan-fee data. A
               ' claim with 様式第七 but no 様式第二 is removed. Exit For right after Remove is needed
               ' because a For Each over a List throws once the list has changed.
               For Each 国保連請求 As cデータ_請求_国保連 In 国保連請求リスト
                  If 0 < 国保連請求.様式第七_リスト.Count Then
                     様式第七 = 国保連請求.様式第七_リスト(0)
                     様式第七_単位数単価 = 国保連請求.様式第七_リスト(0).単位数単価
                     If 0 = 国保連請求.様式第二_リスト.Count Then
                        国保連請求リスト.Remove(国保連請求)
                        Exit For
                     End If
                  End If
               Next
               If 様式第七 IsNot Nothing Then
                  Dim 計画費行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With 計画費行
                     .明細または合計 = en.利用者請求書_行区分.合計行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.TMS_様式第七_計画費
                     .サービス名称 = "計画費"
                     .請求単位数 = 様式第七.サービス単位数合計
                     .単位数単価 = 様式第七_単位数単価
                     .TMS_様式第七_Is生保単独利用者 = False
                     .TMS_様式第七_Is償還払い利用者 = False
                     ' With 制限給付率 0, a 公費負担者番号 marks a 生保単独 user and its absence marks a 償還払い
                     ' user. For 償還払い the whole amount moves from 保険請求額 to 利用者負担額, so a 請求金額 of
                     ' 12000 prints as 0 insurance and 12000 user share.
                     If 0 = 利用者請求情報.保険証情報.制限給付率 Then
                        If "" <> 様式第七.公費負担者番号 Then
                           .TMS_様式第七_Is生保単独利用者 = True
                        Else
                           .TMS_様式第七_Is償還払い利用者 = True
                        End If
                     End If
                     .保険請求額 = 様式第七.請求金額
                     .利用者負担額 = 0
                     If .TMS_様式第七_Is償還払い利用者 Then
                        .利用者負担額 = .保険請求額
                        .保険請求額 = 0
                     End If
                     .TMS_様式第七_サービス種類 = 様式第七.サービス種類
                     .TMS_包括委託手数料 = 様式第七.委託手数料
                     .TMS_包括事業所番号 = 様式第七.包括事業所番号
                     .TMS_包括事業所名称 = 様式第七.包括事業所名称
                     ' The plan-fee row is printed when a service code is set or the commission
                     ' fee is nonzero.
                     If Not 様式第七.isサービスコード未設定 OrElse .TMS_包括委託手数料 <> 0 Then
                        wk請求書データ.行ごとの請求データ_リスト.Add(計画費行)
                     End If
                  End With
               End If
            End If

            ' Builds the printable row list. 保険外 rows are always kept, and care rows are kept only
            ' when their office is the target office for their service type.
            Dim 請求明細リスト As New List(Of c請求_基本)
            For Each sl As c請求_基本 In .実績_別表リスト
               Dim 請求サービス種類 As String = sl._pIntサービス種類_保険外サービス限定で利用者請求用のサービス種類
               If sl.Is保険外サービス Then
                  請求サービス種類 = "99"
               End If
               If sl.Is保険外サービス Then
                  請求明細リスト.Add(sl)
               Else
                  If sl.FK_事業所 = 計算対象事業所List(請求サービス種類) Then
                     ' Add-on rows are placed after the latest detail row of the same
                     ' two-character service type and marked detail-only. When that row was also
                     ' the total, a full clone follows the add-on as the new total and the
                     ' original loses its total flag, so [X(detail+total)] plus add-on A becomes
                     ' [X(detail), A, X'(total)]. An add-on with no matching detail row is not
                     ' added.
                     If sl.Is特地加算行や中山間地域行 OrElse sl.Is介護職員処遇改善加算行 OrElse sl.Is介護職員等特定処遇改善加算行 Then
                        For tb As Integer = 請求明細リスト.Count - 1 To 0 Step -1
                           If Mid(請求明細リスト(tb).サービス種類, 1, 2) = Mid(sl.サービス種類, 1, 2) AndAlso 請求明細リスト(tb).Is明細行 Then
                              sl.Is明細行 = True
                              sl.Is合計行 = False
                              請求明細リスト.Insert(tb + 1, sl)
                              If 請求明細リスト(tb).Is合計行 Then
                                 Dim tr As c請求_基本 = c請求_基本.Clone完全(請求明細リスト(tb))
                                 tr.Is明細行 = False
                                 請求明細リスト.Insert(tb + 2, tr)
                                 請求明細リスト(tb).Is合計行 = False
                              End If
                              Exit For
                           End If
                        Next
                     Else
                        請求明細リスト.Add(sl)
                     End If
                  End If
               End If
            Next

            Dim 訪問介護_全額自費分計 As Integer = 0
            Dim 介護保険_利用者負担額計 As Integer = 0
            wk請求書データ.Is通所リハ_あり = False

            For Each f As c請求_基本 In 請求明細リスト
               ' Sums the user share over total rows. 保険外 rows add their self-pay. Care rows add
               ' max(0, 保険対象分 + 全額自費分 − 公費請求額) and then the 公費本人負担額; with 3000, 500, 1000 and 200
               ' that gives 2500 + 200 = 2700. Insured numbers starting with H skip the 公費請求額
               ' subtraction.
               If f.Is合計行 Then
                  If 16 = FCLib.fc.ToInt(f.サービス種類, False) OrElse 66 = FCLib.fc.ToInt(f.サービス種類, False) Then
                     wk請求書データ.Is通所リハ_あり = True
                  End If
                  If f.Is保険外サービス Then
                     介護保険_利用者負担額計 = 介護保険_利用者負担額計 + f.利用者負担額_全額自費分
                  Else
                     If "H" = Mid(居宅Cl保険証.HihoNo, 1, 1) Then
                        介護保険_利用者負担額計 = 介護保険_利用者負担額計 + Math.Max(0, f.利用者負担額_保険対象分 + f.利用者負担額_全額自費分)
                     Else
                        介護保険_利用者負担額計 = 介護保険_利用者負担額計 + Math.Max(0, f.利用者負担額_保険対象分 + f.利用者負担額_全額自費分 - (f.公費請求額(0) + f.公費請求額(1) + f.公費請求額(2)))
                     End If
                     介護保険_利用者負担額計 = 介護保険_利用者負担額計 + Math.Max(0, f.公費本人負担額(0) + f.公費本人負担額(1) + f.公費本人負担額(2))
                     ' An earlier finding from the deduction pass is kept, so once the flag is
                     ' True it is not cleared here.
                     If Not is公費負担あり Then
                        is公費負担あり = 0 < (f.公費請求額(0) + f.公費請求額(1) + f.公費請求額(2)) OrElse 0 < (f.公費本人負担額(0) + f.公費本人負担額(1) + f.公費本人負担額(2))
                     End If
                  End If
               End If
            Next

            ' A zero residence total, no 付帯 data and a zero care share mark the result as a
            ' zero-yen invoice. Debug.Print writes only in debug builds.
            If 0 = 居住サービス金額計 AndAlso 0 = wk請求書データ.付帯_保険外サービス_リスト.Count AndAlso 0 = 介護保険_利用者負担額計 Then
               Debug.Print("利用者負担額なし:" & 利用者請求情報.氏名)
               利用者請求情報.Is利用者請求書_金額が０円 = True
            End If

            ' A second test on the full sum, which includes the 付帯 amounts, also marks the invoice
            ' as zero-yen, so positive and negative parts that cancel give a zero-yen invoice too.
            Dim 利用者負担額合計 As Integer = 居住サービス金額計 + 介護保険_利用者負担額計
            For Each trSvc As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In wk請求書データ.付帯_保険外サービス_リスト
               利用者負担額合計 = 利用者負担額合計 + trSvc.金額
            Next
            If 0 = 利用者負担額合計 Then
               利用者請求情報.Is利用者請求書_金額が０円 = True
            End If

            ' The result is added now, but it is the same object as 利用者請求情報, so the zero-yen flag
            ' changed later in this loop still reaches the caller.
            o計算結果_利用者リスト.Add(利用者請求情報)

            With wk請求書データ
               ' The invoice is 償還払い when any total row carries a positive full-share amount from
               ' a 0% benefit rate.
               .Is償還払い = False
               For Each brLine_2 As c請求_基本 In 請求明細リスト
                  If brLine_2.Is合計行 Then
                     If 0 < brLine_2.償還払い等での給付率0パーセントによる全額利用者負担金額 Then
                        .Is償還払い = True
                        Exit For
                     End If
                  End If
               Next

               .FK_利用者 = 居宅Cl利用者.PK_Key
               .氏名 = 居宅Cl利用者.simei
               .氏名_カナ = 居宅Cl利用者.KanaSei & " " & 居宅Cl利用者.KanaMei
               .Is居住者 = 居宅Cl利用者.Is高齢者住宅版_入居の利用者
               .保険者番号 = 居宅Cl保険証.HokensyaNo
               .被保険者番号 = 居宅Cl保険証.HihoNo
               .保険証_給付率 = 居宅Cl保険証.利用者請求AndTMS用_保険給付率
               .介護度 = 居宅Cl保険証.Yokaigodo
               .TMS_有効フラグ = 居宅Cl利用者.IsYuko
               .TMS_申請区分 = 居宅Cl保険証.SinseiKubun
               .TMS_実績状態 = 利用者請求情報.DB月単位情報_実績.XX_状態
               ' The TMS status is the monthly 実績 state. It is overridden to 請求対象外 by the
               ' exclusion flag, or to 確定 when it is empty and a residence amount exists.
               If 利用者請求情報.DB月単位情報_実績.請求外フラグ Then
                  .TMS_実績状態 = "請求対象外"
               ElseIf "" = .TMS_実績状態 Then
                  If 0 < 居住サービス金額計 Then
                     .TMS_実績状態 = "確定"
                  End If
               End If
               ' The address comes from the user when 請求書_送付先 is empty, or from contact 1, 2 or 3
               ' according to its first character. Any other value leaves the address fields
               ' unset.
               If "" = 居宅Cl利用者.請求書_送付先 Then
                  .請求書送付先_宛名 = 居宅Cl利用者.simei
                  .請求書送付先_住所1 = 居宅Cl利用者.JusyoKen & 居宅Cl利用者.JusyoSiku
                  .請求書送付先_住所2 = 居宅Cl利用者.JusyoSonota1 & 居宅Cl利用者.JusyoSonota2
                  .請求書送付先_郵便番号 = 居宅Cl利用者.yubinNo
               ElseIf "1" = Mid(居宅Cl利用者.請求書_送付先, 1, 1) Then
                  .請求書送付先_宛名 = 居宅Cl利用者.Renraku1_Simei
                  .請求書送付先_住所1 = 居宅Cl利用者.Renraku1_JusyoKen & 居宅Cl利用者.Renraku1_JusyoSiku
                  .請求書送付先_住所2 = 居宅Cl利用者.Renraku1_JusyoSonota1 & 居宅Cl利用者.Renraku1_JusyoSonota2
                  .請求書送付先_郵便番号 = 居宅Cl利用者.Renraku1_YubinNo
               ElseIf "2" = Mid(居宅Cl利用者.請求書_送付先, 1, 1) Then
                  .請求書送付先_宛名 = 居宅Cl利用者.Renraku2_Simei
                  .請求書送付先_住所1 = 居宅Cl利用者.Renraku2_JusyoKen & 居宅Cl利用者.Renraku2_JusyoSiku
                  .請求書送付先_住所2 = 居宅Cl利用者.Renraku2_JusyoSonota1 & 居宅Cl利用者.Renraku2_JusyoSonota2
                  .請求書送付先_郵便番号 = 居宅Cl利用者.Renraku2_YubinNo
               ElseIf "3" = Mid(居宅Cl利用者.請求書_送付先, 1, 1) Then
                  .請求書送付先_宛名 = 居宅Cl利用者.Renraku3_Simei
                  .請求書送付先_住所1 = 居宅Cl利用者.Renraku3_JusyoKen & 居宅Cl利用者.Renraku3_JusyoSiku
                  .請求書送付先_住所2 = 居宅Cl利用者.Renraku3_JusyoSonota1 & 居宅Cl利用者.Renraku3_JusyoSonota2
                  .請求書送付先_郵便番号 = 居宅Cl利用者.Renraku3_YubinNo
               End If
               .請求_お支払い方法 = 居宅Cl利用者.支払方法
               If "その他" = 居宅Cl利用者.支払方法 Then
                  .請求_お支払い方法 = 居宅Cl利用者.支払方法_その他
               End If
               Dim str単位表示 As String = ""
               Dim str事業所名 As String = ""
               ' The support office name comes back through the ByRef str事業所名, looked up by the
               ' card's designated office number.
               mCashManager.Get_サービス事業所情報_JigyosyoNo(居宅Cl保険証.getShienJigyosyoServiceNumByKubun(), 居宅Cl保険証.SiteiJigyosyoNo43_Jno, str単位表示, str事業所名, False, "", "", True)
               .支援事業者_事業所番号 = 居宅Cl保険証.SiteiJigyosyoNo43_Jno
               .支援事業者_事業所名称 = str事業所名

               ' The deduction starts at zero. 保険外 detail rows whose master has a billing code and
               ' is marked deductible add their 利用者全額負担分単位数 to the total and to breakdown key 99.
               .医療費控除額 = 0
               For Each brLine As c請求_基本 In 請求明細リスト
                  If brLine.Is保険外サービス AndAlso brLine.Is明細行 Then
                     Dim 保険外サービス情報 As cデータ_登録_保険外サービスBase = Nothing
                     If FCLib.fc.d日付関係.西暦YM_Int(対象月初) < 201910 Then
                        保険外サービス情報 = mCashManager.Get保険外サービス情報(brLine.保険外コード)
                     Else
                        保険外サービス情報 = mCashManager.Get保険外サービス情報_201910(brLine.保険外コード)
                     End If
                     If "" <> 保険外サービス情報.課金コード AndAlso 保険外サービス情報.医療費控除の対象とする Then
                        .医療費控除額 += brLine.利用者全額負担分単位数
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額(99) += brLine.利用者全額負担分単位数
                     End If
                  End If
               Next

               ' The per-type collections are emptied first because the totals below are built
               ' with += per service type.
               .公費請求額_対象サービス種類.Clear()
               .公費本人負担額_対象サービス種類.Clear()
               Dim 訪問介護_公費本人負担分 As Integer = 0
               .負担軽減額_訪問介護 = 0
               .負担軽減額_社会福祉法人_対象サービス種類.Clear()
               .負担軽減額_対象サービス種類.Clear()

               ' Each total row contributes per two-character service type. Deductible types add
               ' their insured user share, medical-type services add their self-pay, subsidies are
               ' recorded per type, and for deductible types the subsidy payment is subtracted
               ' from the deduction.
               For Each brLine As c請求_基本 In 請求明細リスト
                  If brLine.Is合計行 Then
                     Dim 公費請求額計 As Integer = brLine.公費請求額(0) + brLine.公費請求額(1) + brLine.公費請求額(2)
                     Dim 公費控除額 As Integer = 公費請求額計
                     Dim 公費本人負担額計 As Integer = brLine.公費本人負担額(0) + brLine.公費本人負担額(1) + brLine.公費本人負担額(2)
                     Dim serviceNumCurrent As String = Mid(brLine.サービス種類, 1, 2)

                     ' For type 11, when the third pass's share is no more than the row's share,
                     ' only that non-生活援助-only share is deductible and the 生活援助 figures are
                     ' cleared. For example, a row share of 5000 with subsidy 1000, and a
                     ' third-pass share of 3000 with subsidy 600, give 控除対象負担額 3000, 公費控除額 600 and
                     ' 訪問介護_本人負担額 2400.
                     If is医療費控除対象_サービス種類(serviceNumCurrent) Then
                        Dim 控除対象負担額 As Integer = brLine.利用者負担額_保険対象分
                        ' Type-11 self-pay is summed whether or not the share is replaced. The sum
                        ' later decides whether 生活援助 self-pay is split out of the deduction.
                        If "11" = serviceNumCurrent Then
                           If 訪問介護_利用者負担額 <= 控除対象負担額 Then
                              控除対象負担額 = 訪問介護_利用者負担額
                              ' When the subsidy covers the row's whole share, the whole
                              ' third-pass share is treated as subsidy. A zero deductible share
                              ' also zeroes the subsidy deduction.
                              If brLine.利用者負担額_保険対象分 = 公費請求額計 Then
                                 公費控除額 = 訪問介護_利用者負担額
                              ElseIf 0 < 公費控除額 Then
                                 公費控除額 = Math.Min(訪問介護_利用者負担額, 訪問介護_公費請求額)
                              End If
                              訪問介護_本人負担額 = Math.Max(0, 控除対象負担額 - 公費控除額)
                              If 0 = 控除対象負担額 Then
                                 公費控除額 = 0
                              End If
                              wk請求書データ.医療費控除額_訪問介護_生活援助のみ = 0
                              wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(2) = 0
                              wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(3) = 0
                              wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(1) = 0
                           End If
                           訪問介護_全額自費分計 = 訪問介護_全額自費分計 + brLine.利用者負担額_全額自費分
                        End If
                        .医療費控除額 += 控除対象負担額
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額(serviceNumCurrent) += 控除対象負担額
                     End If

                     If is医療系サービス種類(FCLib.fc.ToInt(serviceNumCurrent, False)) Then
                        Dim 全額自費分 As Integer = brLine.利用者負担額_全額自費分
                        .医療費控除額 += 全額自費分
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(serviceNumCurrent) += 全額自費分
                     End If

                     ' The invoice's per-type subsidy totals grow for every total row. The shared
                     ' run-wide totals grow only outside the deduction passes.
                     .公費請求額_対象サービス種類(serviceNumCurrent) += 公費請求額計
                     If Is医療費控除の計算中 = False Then
                        サービス種類別_公費請求額合計(serviceNumCurrent) += 公費請求額計
                     End If

                     ' For insured numbers starting with H, the subsidy deduction is zeroed after
                     ' the totals were recorded. Those totals keep the real subsidy, while the
                     ' deduction and its 公費負担分 breakdown see none.
                     If "H" = Mid(利用者請求情報.保険証情報.被保険者番号, 1, 1) Then
                        公費控除額 = 0
                     End If
                     If is医療費控除対象_サービス種類(serviceNumCurrent) Then
                        If 0 < 公費控除額 Then
                           .医療費控除額 -= 公費控除額
                        End If
                     End If
                     .医療費控除額_内訳印刷用_サービス種類別医療費控除額_公費負担分(serviceNumCurrent) += 公費控除額

                     .公費本人負担額_対象サービス種類(serviceNumCurrent) += 公費本人負担額計
                     ' Assigned, not added, so with several type-11 total rows the last row's
                     ' subsidy personal share is kept.
                     If "11" = serviceNumCurrent Then
                        訪問介護_公費本人負担分 = 公費本人負担額計
                     End If
                     If Is医療費控除の計算中 = False Then
                        サービス種類別_公費本人負担額合計(serviceNumCurrent) += 公費本人負担額計
                     End If
                  End If
               Next

               ' Dim 減額表示(3) creates four maps, indexes 0 to 3. Index 1 holds the 制度1 visit
               ' reductions, 2 the 社福 reductions and 3 the 制度3 reductions for the printed total
               ' rows. idx here is the method-level variable.
               Dim 減額表示(3) As _SS(Of Integer)
               For idx = 0 To 減額表示.Length - 1
                  減額表示(idx) = New _SS(Of Integer)(True)
               Next

               Dim 社福減額_訪問介護 As Integer = 0
               Dim 制度1_訪問介護_本人負担減額 As Integer = 0
               Dim 制度2_訪問介護_本人負担減額 As Integer = 0
               Dim 制度3_訪問介護_本人負担減額 As Integer = 0
               Dim 制度1_限度超過減額 As Integer = 0
               Dim 制度2_限度超過減額 As Integer = 0
               Dim 制度3_限度超過減額 As Integer = 0
               Dim 制度1_減額計 As Integer = 0
               Dim 社福_減額計 As Integer = 0
               Dim 制度3_減額計 As Integer = 0
               ' Per two-character type, 軽減前 keeps the 様式第二 user share before 社福 and the other map
               ' keeps the share after it. Their difference is the 社福 part that 制度3 leaves out.
               Dim 様式第二_利用者負担額 As New _SS(Of Integer)(True)
               Dim 様式第二_利用者負担額_軽減前 As New _SS(Of Integer)(True)

               ' Summary rows are read until the first empty service type, and column 9 is the
               ' user share. Values are assigned, so a repeated type keeps its last row.
               For Each 国保連請求 As cデータ_請求_国保連 In 国保連請求リスト
                  For Each 様式第二 As cデータ_様式第二 In 国保連請求.様式第二_リスト
                     For 集計行 As en.様式第二_集計_行 = en.様式第二_集計_行.集計先頭行 To en.様式第二_集計_行.集計最終行
                        Dim 集計サービス種類 As String = Mid(様式第二.集計行(集計行, 0), 1, 2)
                        If "" = 集計サービス種類 Then
                           Exit For
                        End If
                        If "" <> 計算対象事業所List(集計サービス種類) Then
                           Dim 集計利用者負担額 As Integer = FCLib.fc.ToInt(様式第二.集計行(集計行, 9), False)
                           様式第二_利用者負担額(集計サービス種類) = 集計利用者負担額
                           様式第二_利用者負担額_軽減前(集計サービス種類) = 集計利用者負担額
                        End If
                     Next
                     ' 社会福祉法人 rows give the reduction in column 4 and the reduced user share in
                     ' column 5 for target types. Reductions add to the invoice per type and to
                     ' 社福_減額計, and type-11 reductions also go into 社福減額_訪問介護.
                     For 社福行 As en.様式第二_社会福祉法人_行 = en.様式第二_社会福祉法人_行.集計先頭行 To en.様式第二_社会福祉法人_行.集計最終行
                        Dim 社福サービス種類 As String = Mid(様式第二.社会福祉法人行(社福行, 0), 1, 2)
                        If "" = 社福サービス種類 Then
                           Exit For
                        End If
                        If "" <> 計算対象事業所List(社福サービス種類) Then
                           Dim 社福軽減額 As Integer = FCLib.fc.ToInt(様式第二.社会福祉法人行(社福行, 4), False)
                           .負担軽減額_社会福祉法人_対象サービス種類(社福サービス種類) += 社福軽減額
                           社福_減額計 = 社福_減額計 + 社福軽減額
                           様式第二_利用者負担額(社福サービス種類) = FCLib.fc.ToInt(様式第二.社会福祉法人行(社福行, 5), False)
                           .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(社福サービス種類) += 社福軽減額
                           If "11" = 社福サービス種類 Then
                              社福減額_訪問介護 = 社福減額_訪問介護 + 社福軽減額
                           End If
                           If Not Is医療費控除の計算中 Then
                              減額表示(2)(社福サービス種類) = 社福軽減額
                           End If
                        End If
                     Next
                  Next
               Next

               Dim 生活援助のみ_減額計 As Integer = 0
               For Each 減額情報 As c請求_負担額減額 In 利用者請求情報.負担額減額リスト
                  ' 制度1 applies when the 制度 text starts with 1 and payment is by 受領委任. Its 率 is on
                  ' a 10 scale, so the reduction is (10 − 率)/10 of the amount plus _p小数点以下調整値,
                  ' truncated. For example, 率 7, 本人負担額 2000 and adjustment 0 give Fix(2000 × 3 /
                  ' 10) = 600 and rate text 3.
                  If "1" = Mid(減額情報.制度, 1, 1) AndAlso InStr(減額情報.助成費の支給方法, "受領委任") > 0 Then
                     wk請求書データ.医療費控除額_負担額制度1_率情報 = CStr(10.0 - 減額情報.率)
                     Dim 制度1_本人負担減額 As Integer = 0
                     制度1_本人負担減額 = CInt(Fix(減額情報._p小数点以下調整値 + 訪問介護_本人負担額 * (10.0 - 減額情報.率) / 10))
                     Dim 制度1_訪問介護減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 様式第二_利用者負担額(11) * (10.0 - 減額情報.率) / 10))
                     Dim 制度1_予防訪問介護減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 様式第二_利用者負担額(61) * (10.0 - 減額情報.率) / 10))
                     Dim 制度1_夜間対応型減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 様式第二_利用者負担額(71) * (10.0 - 減額情報.率) / 10))
                     .負担軽減額_訪問介護 += 制度1_訪問介護減額
                     .負担軽減額_訪問介護 += 制度1_予防訪問介護減額
                     .負担軽減額_訪問介護 += 制度1_夜間対応型減額
                     制度1_減額計 = 制度1_減額計 + (制度1_本人負担減額 + 制度1_予防訪問介護減額 + 制度1_夜間対応型減額)
                     ' With a positive type-11 reduction, the over-limit and 生活援助 reductions are
                     ' computed. If the 生活援助 reduction is 0 while the 本人 reduction is positive,
                     ' 制度1_減額計 becomes just that 本人 reduction, dropping the 61 and 71 parts added
                     ' above. With no type-11 reduction, only the 61 and 71 breakdowns are filled.
                     If 0 < 制度1_訪問介護減額 Then
                        制度1_限度超過減額 = 制度1_限度超過減額 + CInt(Fix(減額情報._p小数点以下調整値 + 限度超過_利用者負担額 * (10.0 - 減額情報.率) / 10))
                        Dim 制度1_生活援助減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + wk請求書データ.医療費控除額_訪問介護_生活援助のみ * (10.0 - 減額情報.率) / 10))
                        生活援助のみ_減額計 = 生活援助のみ_減額計 + 制度1_生活援助減額
                        制度1_訪問介護_本人負担減額 = 制度1_訪問介護_本人負担減額 + 制度1_本人負担減額
                        If 0 = 制度1_生活援助減額 AndAlso 0 < 制度1_訪問介護_本人負担減額 Then
                           制度1_減額計 = 制度1_本人負担減額
                           .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(11) += 制度1_本人負担減額
                        Else
                           .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(11) += 制度1_訪問介護減額
                           .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(1) += 制度1_生活援助減額
                        End If
                     Else
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(61) += 制度1_予防訪問介護減額
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(71) += 制度1_夜間対応型減額
                     End If
                     ' The printed reductions are assigned, not added, so with several 制度1 entries
                     ' the last one is shown.
                     If Not Is医療費控除の計算中 Then
                        減額表示(1)(11) = 制度1_訪問介護減額
                        減額表示(1)(61) = 制度1_予防訪問介護減額
                        減額表示(1)(71) = 制度1_夜間対応型減額
                     End If
                  End If

                  ' 制度2 applies when the 制度 starts with 2, type 11 is in its target list and
                  ' payment is by 受領委任. Its 率 is a percentage.
                  If "2" = Mid(減額情報.制度, 1, 1) AndAlso 減額情報.減額対象_サービス種類リスト(11) AndAlso 0 < InStr(減額情報.助成費の支給方法, "受領委任") Then
                     wk請求書データ.医療費控除額_負担額制度2_率情報 = CStr(減額情報.率)
                     Dim 制度2_限度超過 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 限度超過_利用者負担額 * 減額情報.率 / 100))
                     制度2_限度超過減額 = 制度2_限度超過減額 + 制度2_限度超過
                     Dim 制度2_生活援助減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + wk請求書データ.医療費控除額_訪問介護_生活援助のみ * 減額情報.率 / 100))
                     生活援助のみ_減額計 = 生活援助のみ_減額計 + 制度2_生活援助減額
                     制度2_訪問介護_本人負担減額 = 制度2_訪問介護_本人負担減額 + Math.Max(0, 社福減額_訪問介護 - 制度2_生活援助減額)
                     ' With no 生活援助 reduction, the type-11 社福 reduction inside 社福_減額計 is replaced
                     ' by 率% of 訪問介護_本人負担額. For example, 社福_減額計 500 with 300 from type 11, 本人負担額
                     ' 2000 and 率 25 give 500 − 300 + 500 = 700, and breakdown 11 becomes 500.
                     If 0 = 制度2_生活援助減額 AndAlso 0 < 制度2_訪問介護_本人負担減額 Then
                        社福_減額計 = 社福_減額計 - 社福減額_訪問介護
                        Dim 制度2_本人負担 As Integer = 0
                        制度2_本人負担 = 訪問介護_本人負担額
                        Dim 制度2_本人負担減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 制度2_本人負担 * 減額情報.率 / 100))
                        社福_減額計 = 社福_減額計 + 制度2_本人負担減額
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(11) = 制度2_本人負担減額
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(1) = 0
                     Else
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(11) += 制度2_限度超過
                        .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(1) += 制度2_生活援助減額
                     End If
                  End If

                  ' 制度3 applies when the 制度 starts with 3 and payment is by 受領委任, and its rate
                  ' text is (率 − 制限給付率) × 10. Each own-company care service type in its target
                  ' list is handled on its own.
                  If "3" = Mid(減額情報.制度, 1, 1) AndAlso InStr(減額情報.助成費の支給方法, "受領委任") > 0 Then
                     wk請求書データ.医療費控除額_負担額制度3_率情報 = CStr((減額情報.率 - 利用者請求情報.保険証情報.制限給付率) * 10)
                     For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                        Dim 対象サービス種類 As String = kvp.Key
                        If 減額情報.減額対象_サービス種類リスト(対象サービス種類) Then
                           Dim 本人負担額 As Integer = 0
                           Dim 公費本人負担額 As Integer = 0
                           Dim 給付率 As Double = 0
                           Dim 複数行減額 As Integer = 0
                           ' Per type, 本人負担額 sums, row by row, the index-0 units within and
                           ' outside the limit minus the 公費 units, priced at the row's unit price.
                           ' 給付率 keeps the last row's rate.
                           For Each 合計行 As c請求_基本 In 請求明細リスト
                              If 合計行.Is合計行 AndAlso Mid(合計行.サービス種類, 1, 2) = 対象サービス種類 Then
                                 Dim 単位数 As Integer = 0
                                 単位数 = 合計行.公費含む区分支給限度基準内単位数(0) + 合計行.公費含む区分支給限度対象外_単位数(0)
                                 Dim 公費単位数 As Integer = 0
                                 For 公費区分 As FCLib.en.保険分と公費分 = CType(1, FCLib.en.保険分と公費分) To CType(3, FCLib.en.保険分と公費分)
                                    公費単位数 = 公費単位数 + (合計行.公費含む区分支給限度基準内単位数(公費区分) + 合計行.公費含む区分支給限度対象外_単位数(公費区分))
                                 Next
                                 単位数 = 単位数 - 公費単位数
                                 Dim 行本人負担額 As Integer = CInt(Fix(単位数 * 合計行.単位数単価 / 100))
                                 本人負担額 = 本人負担額 + 行本人負担額
                                 公費本人負担額 = 公費本人負担額 + (合計行.公費本人負担額(0) + 合計行.公費本人負担額(1) + 合計行.公費本人負担額(2))
                                 給付率 = 合計行.保険給付率
                                 ' At 率 100 with two or more total rows of the type, the reduction
                                 ' is summed row by row as each row's share minus its insured
                                 ' part.
                                 If 100 = 減額情報.率 AndAlso 請求明細リスト.ToArray().Count(Function(x As c請求_基本) x.Is合計行 AndAlso Mid(x.サービス種類, 1, 2) = 対象サービス種類) >= 2 Then
                                    複数行減額 = 複数行減額 + (行本人負担額 - CInt(Fix(行本人負担額 * 給付率 / 100)))
                                 End If
                              End If
                           Next
                           ' Base reduction: Fix(adjustment + 本人負担額 × (率 − 給付率) / 100). For
                           ' example, 本人負担額 10000, 率 95 and 給付率 90 give 500.
                           Dim 軽減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 本人負担額 * (減額情報.率 - 給付率) / 100))
                           ' 公費本人負担 joins the reduction only under the 利用者負担額から method, when the
                           ' entry allows it, and for insured numbers not starting with H.
                           Dim is公費本人負担も軽減 As Boolean = 減額情報._p軽減額の算定方法 = c請求_負担額減額.en制度3_軽減額の算定方法.利用者負担額から _
                                                              AndAlso 減額情報.公費本人負担額も軽減対象とする _
                                                              AndAlso Left(利用者請求情報.保険証情報.被保険者番号, 1) <> "H"
                           ' At 率 100 the whole non-insured part is reduced: 10000 at 給付率 90 gives
                           ' 10000 − 9000 = 1000, plus the 公費本人負担 when it is included.
                           If 100 = 減額情報.率 Then
                              If 複数行減額 > 0 Then
                                 軽減額 = 複数行減額
                              Else
                                 軽減額 = 本人負担額 - CInt(Fix(本人負担額 * 給付率 / 100))
                              End If
                              If is公費本人負担も軽減 Then
                                 軽減額 = 軽減額 + 公費本人負担額
                              End If
                           Else
                              ' Under the 利用者負担額から method below 100, the reduction is a share of
                              ' the pre-社福 様式第二 user share. 軽減率 = (95 − 90) / (100 − 90) = 0.5, so
                              ' a share of 1000 gives 500.
                              If 減額情報._p軽減額の算定方法 = c請求_負担額減額.en制度3_軽減額の算定方法.利用者負担額から Then
                                 Dim 軽減率 As Double = (減額情報.率 - 給付率) / (100 - 給付率)
                                 Dim 軽減対象額 As Integer = 様式第二_利用者負担額_軽減前(対象サービス種類)
                                 If is公費本人負担も軽減 Then
                                    軽減対象額 = 軽減対象額 + 公費本人負担額
                                 End If
                                 軽減額 = CInt(Fix(減額情報._p小数点以下調整値 + 軽減対象額 * 軽減率))
                              End If
                           End If
                           ' The reduction is capped at the pre-社福 user share, plus the 公費本人負担
                           ' when it is included.
                           Dim 軽減上限 As Integer = 様式第二_利用者負担額_軽減前(対象サービス種類)
                           If is公費本人負担も軽減 Then
                              軽減上限 = 軽減上限 + 公費本人負担額
                           End If
                           軽減額 = Math.Min(軽減上限, 軽減額)
                           ' Only the part beyond what 社福 already reduced is recorded. For
                           ' example, 軽減額 500 with 1000 before and 800 after 社福 gives 500 − 200 =
                           ' 300; a negative result becomes 0.
                           Dim 社福減額分 As Integer = 様式第二_利用者負担額_軽減前(対象サービス種類) - 様式第二_利用者負担額(対象サービス種類)
                           Dim 給付率減額 As Integer = Math.Max(0, 軽減額 - 社福減額分)
                           .負担軽減額_対象サービス種類(対象サービス種類) += 給付率減額
                           減額表示(3)(対象サービス種類) = 給付率減額
                           ' Only deductible service types reduce the deduction through 制度3_減額計,
                           ' while every type fills its breakdown.
                           If is医療費控除対象_サービス種類(対象サービス種類) Then
                              制度3_減額計 = 制度3_減額計 + 給付率減額
                           End If
                           .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分(対象サービス種類) += 給付率減額
                           ' For type 11, the over-limit, 生活援助 and 本人 reductions use 制限給付率: each
                           ' is (率 − 制限給付率) / (100 − 制限給付率) of its amount. For example, 本人負担対象
                           ' 2000 with 95 and 90 gives 1000.
                           If "11" = 対象サービス種類 Then
                              制度3_限度超過減額 = 制度3_限度超過減額 + CInt(Fix(減額情報._p小数点以下調整値 + 限度超過_利用者負担額 * (減額情報.率 - 利用者請求情報.保険証情報.制限給付率) / (100 - 利用者請求情報.保険証情報.制限給付率)))
                              Dim 生活援助減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + wk請求書データ.医療費控除額_訪問介護_生活援助のみ * (減額情報.率 - 利用者請求情報.保険証情報.制限給付率) / (100 - 利用者請求情報.保険証情報.制限給付率)))
                              生活援助のみ_減額計 = 生活援助のみ_減額計 + 生活援助減額
                              .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分(1) += 生活援助減額
                              ' The 公費本人負担 is removed from the base unless it is reduced itself,
                              ' and the base never goes below zero.
                              Dim 本人負担対象 As Integer = Math.Max(0, 訪問介護_本人負担額 - If(is公費本人負担も軽減, 0, 公費本人負担額))
                              Dim 本人負担減額 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 本人負担対象 * (減額情報.率 - 利用者請求情報.保険証情報.制限給付率) / (100 - 利用者請求情報.保険証情報.制限給付率)))
                              制度3_訪問介護_本人負担減額 = 制度3_訪問介護_本人負担減額 + 本人負担減額
                              ' With no 生活援助 reduction, the type-11 share of the deduction
                              ' reduction is replaced. The new value is the rate-based amount, or
                              ' the full 軽減額 under 費用総額から without 公費, minus 社福_減額計 and floored at
                              ' 0. For example, 1000 with 社福_減額計 300 gives 700.
                              If 0 = 生活援助減額 AndAlso 0 <= 本人負担減額 Then
                                 Dim 本人負担減額_調整 As Integer = CInt(Fix(減額情報._p小数点以下調整値 + 本人負担対象 * (減額情報.率 - 利用者請求情報.保険証情報.制限給付率) / (100 - 利用者請求情報.保険証情報.制限給付率)))
                                 If 減額情報._p軽減額の算定方法 = c請求_負担額減額.en制度3_軽減額の算定方法.利用者負担額から OrElse is公費負担あり Then
                                 ElseIf 減額情報._p軽減額の算定方法 = c請求_負担額減額.en制度3_軽減額の算定方法.費用総額から Then
                                    本人負担減額_調整 = 軽減額
                                 End If
                                 本人負担減額_調整 = Math.Max(0, 本人負担減額_調整 - 社福_減額計)
                                 制度3_減額計 = 制度3_減額計 - 給付率減額
                                 制度3_減額計 = 制度3_減額計 + 本人負担減額_調整
                                 .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分(対象サービス種類) = 本人負担減額_調整
                              End If
                           End If
                        End If
                     Next
                  End If
               Next

               ' All three reduction totals leave the deduction together, once every reduction
               ' entry has been handled.
               .医療費控除額 -= (制度1_減額計 + 社福_減額計 + 制度3_減額計)
               ' When the final pass's type-11 subsidy personal share is below the third pass's,
               ' the difference leaves the deduction. For example, 200 against 300 removes 100,
               ' and the 公費負担分 breakdown for 11 becomes breakdown 11 minus 200.
               If 0 < 訪問介護_公費本人負担分 Then
                  Dim 公費本人負担_調整 As Integer = Math.Min(訪問介護_公費本人負担分, 訪問介護_公費本人負担額)
                  If 訪問介護_公費本人負担分 < 訪問介護_公費本人負担額 Then
                     .医療費控除額 = .医療費控除額 - (訪問介護_公費本人負担額 - 公費本人負担_調整)
                  End If
                  .医療費控除額_内訳印刷用_サービス種類別医療費控除額_公費負担分(11) = -1 * (公費本人負担_調整 - .医療費控除額_内訳印刷用_サービス種類別医療費控除額(11))
               End If

               ' With both a type-11 share and type-11 self-pay, the self-pay part inside the 生活援助
               ' amount is split off. It is the 生活援助 amount net of its reductions when that amount
               ' is below the over-limit share, and otherwise the over-limit share net of its
               ' three reductions.
               If 0 < 訪問介護_利用者負担額 AndAlso 0 < 訪問介護_全額自費分計 Then
                  Dim 生活援助_自費分 As Integer = 0
                  If .医療費控除額_訪問介護_生活援助のみ < 限度超過_利用者負担額 Then
                     生活援助_自費分 = .医療費控除額_訪問介護_生活援助のみ - 生活援助のみ_減額計
                  Else
                     生活援助_自費分 = 限度超過_利用者負担額 - (制度1_限度超過減額 + 制度2_限度超過減額 + 制度3_限度超過減額)
                  End If
                  .医療費控除額_訪問介護_生活援助のみ -= 生活援助_自費分
                  wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(1) = 生活援助_自費分
               End If
               ' The remaining 生活援助 amount is not deductible. 償還払い users get 0 before the medical
               ' share is added, and the result is floored at 0.
               .医療費控除額 -= wk請求書データ.医療費控除額_訪問介護_生活援助のみ
               If 利用者請求情報.保険証情報.Is償還払い Then
                  .医療費控除額 = 0
               End If
               .医療費控除額 += 医療_利用者負担額
               .医療費控除_医療訪問看護のみ += 医療_利用者負担額
               If .医療費控除額 < 0 Then
                  .医療費控除額 = 0
               End If

               Dim 確認用 As Integer
               確認用 = .医療費控除額_内訳印刷用_サービス種類別医療費控除額("医療費控除")
               確認用 = .医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分("医療費控除")
               確認用 = .医療費控除額_内訳印刷用_サービス種類別医療費控除額_公費負担分("医療費控除")
               確認用 = .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分("医療費控除")
               確認用 = .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分("医療費控除")
               確認用 = .医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分("医療費控除")

               ' The care-insurance heading is added only when a non-保険外 row exists.
               Dim has介護保険サービス As Boolean = False
               For Each brLine As c請求_基本 In 請求明細リスト
                  If Not brLine.Is保険外サービス Then
                     has介護保険サービス = True
                     Exit For
                  End If
               Next
               If has介護保険サービス Then
                  Dim 見出し行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With 見出し行
                     .明細または合計 = en.利用者請求書_行区分.明細行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                     If Mid(利用者請求情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                        .サービス名称 = "■介護保険サービス"
                     Else
                        ' The burden ratio is (100 − 制限給付率)/10, rounded by CInt: 90 gives 1, 80
                        ' gives 2 and 70 gives 3. H insured numbers show no ratio.
                        Dim 負担割合 As Integer = CInt((100 - 利用者請求情報.保険証情報.制限給付率) / 10)
                        .サービス名称 = "■介護保険サービス　(利用者負担割合：" & 負担割合.ToString() & "割)"
                     End If
                     wk請求書データ.行ごとの請求データ_リスト.Add(見出し行)
                  End With
                  見出し行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With 見出し行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス
                     wk請求書データ.行ごとの請求データ_リスト.Add(見出し行)
                  End With
               End If

               ' Detail and option rows accumulate 請求単位数 until the next total row, which prints
               ' the sum and resets it. A row that is both detail and total is handled twice in
               ' that order, so its own units reach its total.
               Dim 合計請求単位数 As Integer = 0
               Dim 処遇改善加算などの超過分_合計単位数 As Integer = 0
               For Each brLine As c請求_基本 In 請求明細リスト
                  If brLine.Is保険外サービス Then
                     Continue For
                  End If
                  If brLine.Is明細行 OrElse brLine.Isオプション行 Then
                     Dim 介護明細行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                     With 介護明細行
                        .明細または合計 = en.利用者請求書_行区分.明細行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス
                        .サービス種類 = Mid(brLine.サービス種類, 1, 2)
                        .サービス名称 = brLine.サービス名称
                        ' The discounted unit count is used when it is positive; otherwise the
                        ' service unit count is used.
                        .単位 = CInt(IIf(brLine.割引後単位数 > 0, brLine.割引後単位数, brLine.サービス単位数))
                        .回数 = brLine.公費含む回数(0)
                        ' Welfare-equipment rows print a count of 1 with the product code,
                        ' replaced by the name cut to 34 half-width characters when a name exists.
                        ' Type-11 rows show the actual service minutes, such as 45分.
                        If brLine.Is福祉用具 Then
                           .回数 = 1
                           .補足情報 = brLine.福祉用具用_商品コード
                           If "" <> brLine.福祉用具用_商品名 Then
                              .補足情報 = FCLib.fc.s文字関係.Mid_半角文字数指定(brLine.福祉用具用_商品名, 34, True)
                           End If
                        ElseIf 11 = FCLib.fc.ToInt(brLine.サービス種類, False) Then
                           If 0 < brLine.訪問介護_実サービス時間数 Then
                              .補足情報 = String.Format("{0}分", brLine.訪問介護_実サービス時間数)
                           End If
                        End If
                        .請求単位数 = brLine.公費含むサービス単位数_金額(0)
                        ' Add-on rows add their over-limit units to the billed units.
                        If brLine.Is介護職員処遇改善加算行 OrElse brLine.Is介護職員等特定処遇改善加算行 OrElse brLine.Is特地加算行や中山間地域行 Then
                           .請求単位数 += brLine.区分支給限度基準を超える単位数
                        End If
                        ' A row outside the limit base prints only its over-limit units and count
                        ' when it has no within-limit units; otherwise those are added to its
                        ' within-limit figures.
                        If brLine.Is明細行の限度基準対象外サービス Then
                           If 0 = brLine.公費含む区分支給限度対象外_単位数(0) Then
                              .請求単位数 = brLine.区分支給限度基準を超える単位数
                              .回数 = brLine.支給限度対象外サービスの超過分_回数(0)
                           Else
                              .請求単位数 += brLine.区分支給限度基準を超える単位数
                              .回数 += brLine.支給限度対象外サービスの超過分_回数(0)
                           End If
                        End If
                        合計請求単位数 = 合計請求単位数 + .請求単位数
                        .保険請求額 = brLine.保険給付額
                        .TMS_介護保険_別表_合計行 = brLine
                     End With
                     ' Detail rows with no units are not printed.
                     If Not 介護明細行.Is介護_明細行_単位数発生なし Then
                        .行ごとの請求データ_リスト.Add(介護明細行)
                     End If
                  End If
                  If brLine.Is合計行 Then
                     Dim 介護合計行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                     With 介護合計行
                        .明細または合計 = en.利用者請求書_行区分.合計行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス
                        .サービス種類 = Mid(brLine.サービス種類, 1, 2)
                        .サービス名称 = c請求_基本.Get合計サービス種類名称(brLine.サービス種類, "", True)
                        ' Two or more satellites print サテライト併用; otherwise the satellite name or an
                        ' empty text is printed.
                        If brLine.FK_サテライトList.Count >= 2 Then
                           .補足情報 = "サテライト併用"
                        Else
                           .補足情報 = If(Not String.IsNullOrEmpty(brLine.サテライト用_名称), brLine.サテライト用_名称, String.Empty)
                        End If
                        .請求単位数 = 合計請求単位数
                        合計請求単位数 = 0
                        ' The unit price is divided by 100 for the printed row, so 1100 prints as
                        ' 11.
                        .単位数単価 = brLine.単位数単価 / 100
                        .保険請求額 = brLine.保険給付額
                        .区分支給限度基準を超える単位数 = brLine.区分支給限度基準を超える単位数
                        .利用者負担額_全額自費分 = brLine.利用者負担額_全額自費分
                        .利用者負担額_保険対象分 = brLine.利用者負担額_保険対象分
                        .利用者負担額 = brLine.利用者負担額_保険対象分
                        .TMS_介護保険_別表_合計行 = brLine
                        .TMS_介護保険_処遇改善加算などの超過分_合計単位数 = 処遇改善加算などの超過分_合計単位数
                        処遇改善加算などの超過分_合計単位数 = 0
                        ' Slot 1 is copied whole. Slots 2 and 3 are capped at the row's user
                        ' share, and the used part is taken from the map so a later total row of
                        ' the same type gets the rest. For example, 1500 of 社福 against a share of
                        ' 1000 prints 1000 and leaves 500.
                        For 減額種別 As Integer = 1 To 3
                           Dim 減額 As Integer = 減額表示(減額種別)(brLine.サービス種類)
                           If 0 < 減額 Then
                              If 1 = 減額種別 Then
                                 .TMS_訪問介護軽減_負担額分 = 減額
                              ElseIf 2 = 減額種別 Then
                                 If .利用者負担額 < 減額 Then
                                    .TMS_社福軽減_介護保険_負担額分 = .利用者負担額
                                 Else
                                    .TMS_社福軽減_介護保険_負担額分 = 減額
                                 End If
                                 減額表示(減額種別)(brLine.サービス種類) -= .TMS_社福軽減_介護保険_負担額分
                              ElseIf 3 = 減額種別 Then
                                 If .利用者負担額 < 減額 Then
                                    .TMS_給付率軽減_介護保険_負担額分 = .利用者負担額
                                 Else
                                    .TMS_給付率軽減_介護保険_負担額分 = 減額
                                 End If
                                 減額表示(減額種別)(brLine.サービス種類) -= .TMS_給付率軽減_介護保険_負担額分
                              End If
                           End If
                        Next
                     End With
                     ' Total rows with no amount are not printed.
                     If Not 介護合計行.Is介護_合計行_金額発生なし Then
                        .行ごとの請求データ_リスト.Add(介護合計行)
                     End If
                  End If
               Next

               Dim is見出し追加済み As Boolean = False
               ' Full self-pay opens the other-costs section with a blank row, its title and
               ' column headers, followed by one row with the whole self-pay, named 償還払い分 for 償還払い
               ' users. is見出し追加済み stops the 付帯 section from repeating the headers.
               If wk請求書データ.合計_利用者負担額_全額自費分 > 0 Then
                  Dim その他行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With その他行
                     .明細または合計 = en.利用者請求書_行区分.明細行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                     .サービス名称 = ""
                  End With
                  .行ごとの請求データ_リスト.Add(その他行)
                  その他行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With その他行
                     .明細または合計 = en.利用者請求書_行区分.明細行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                     .サービス名称 = "■その他の費用"
                  End With
                  .行ごとの請求データ_リスト.Add(その他行)
                  その他行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With その他行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_その他の費用
                  End With
                  .行ごとの請求データ_リスト.Add(その他行)
                  その他行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With その他行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分
                     .明細または合計 = en.利用者請求書_行区分.明細行
                     .サービス名称 = "支給限度基準額超過分"
                     If wk請求書データ.Is償還払い Then
                        .サービス名称 = "償還払い分"
                     End If
                     .単位 = 0
                     .回数 = 0
                     .請求単位数 = 0
                     .単位数単価 = 0
                     .保険請求額 = 0
                     .利用者負担額 = wk請求書データ.合計_利用者負担額_全額自費分
                     ' Tax class 非課税 is set only from the year-month cut-over on.
                     If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                        .税区分 = "非課税"
                     End If
                  End With
                  .行ごとの請求データ_リスト.Add(その他行)
                  is見出し追加済み = True
               End If

               ' Medical rows go before all care rows. When rows exist already, the first medical
               ' row moves to the end of the medical block; otherwise it is dropped. For example,
               ' [M0, M1, M2] with existing rows is inserted as M1, M2, M0.
               If 0 < 医療_明細行リスト.Count Then
                  If 0 < wk請求書データ.行ごとの請求データ_リスト.Count Then
                     Dim 医療_先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = 医療_明細行リスト(0)
                     医療_明細行リスト.RemoveAt(0)
                     医療_明細行リスト.Add(医療_先頭行)
                  Else
                     医療_明細行リスト.RemoveAt(0)
                  End If
                  For 行番号 As Integer = 0 To 医療_明細行リスト.Count - 1
                     wk請求書データ.行ごとの請求データ_リスト.Insert(行番号, 医療_明細行リスト(行番号))
                  Next
               End If

               ' A zero-yen invoice stays zero-yen only when the medical share is also 0.
               If 利用者請求情報.Is利用者請求書_金額が０円 Then
                  利用者請求情報.Is利用者請求書_金額が０円 = (0 = 医療_利用者負担額)
               End If

               ' The 社福 totals are zeroed because each section below adds to them and then rounds
               ' them in place.
               wk請求書データ.社福軽減_食費のみ_付帯サービス = 0
               wk請求書データ.社福軽減_居住費のみ_付帯サービス = 0
               wk請求書データ.社福軽減_食費のみ_医療費控除の対象_付帯サービス = 0
               wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_付帯サービス = 0
               wk請求書データ.社福軽減_食費のみ_居住サービス = 0
               wk請求書データ.社福軽減_居住費のみ_居住サービス = 0
               wk請求書データ.社福軽減_食費のみ_単独サービス = 0
               wk請求書データ.社福軽減_居住費のみ_単独サービス = 0
               wk請求書データ.社福軽減_食費のみ_医療費控除の対象_単独サービス = 0
               wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_単独サービス = 0

               If wk請求書データ.付帯_保険外サービス_リスト.Count > 0 Then
                  Dim 付帯行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                  ' 付帯 data are copied into a separate list and sorted, so the invoice's own list
                  ' keeps its order.
                  Dim 付帯リスト As New List(Of cデータ_請求_利用者請求書.c付帯_保険外サービス_データ)
                  For Each 付帯データ As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In wk請求書データ.付帯_保険外サービス_リスト
                     付帯リスト.Add(付帯データ)
                  Next
                  付帯リスト.Sort(New cデータ_請求_利用者請求書.ソート_付帯_保険外サービス_データ())
                  Dim 社福食費_種類別 As New _SS(Of Integer)(True)
                  Dim 社福居住費_種類別 As New _SS(Of Integer)(True)
                  Dim 社福軽減行リスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
                  For Each 付帯 As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In 付帯リスト
                     If Not is見出し追加済み Then
                        is見出し追加済み = True
                        With 付帯行
                           .明細または合計 = en.利用者請求書_行区分.明細行
                           .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                           .サービス名称 = ""
                        End With
                        .行ごとの請求データ_リスト.Add(付帯行)
                        付帯行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                        With 付帯行
                           .明細または合計 = en.利用者請求書_行区分.明細行
                           .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                           .サービス名称 = "■その他の費用"
                        End With
                        .行ごとの請求データ_リスト.Add(付帯行)
                        付帯行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                        With 付帯行
                           .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_その他の費用
                        End With
                        .行ごとの請求データ_リスト.Add(付帯行)
                     End If
                     付帯行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                     With 付帯行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス
                        .明細または合計 = en.利用者請求書_行区分.明細行
                        .サービス種類 = Mid(付帯.サービス種類, 1, 2)
                        .サービス名称 = 付帯.サービス名称
                        .単位 = 0
                        .回数 = 付帯.個数
                        .請求単位数 = 0
                        .保険請求額 = 0
                        ' Before the cut-over, price and amount come from 単価 and 金額. From the
                        ' cut-over on, they come from the 本体 fields, together with the tax class
                        ' and unit name.
                        If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910 Then
                           .単位数単価 = 付帯.単価
                           .利用者負担額 = 付帯.金額
                        Else
                           .単位数単価 = 付帯.本体単価
                           .税区分 = 付帯.税区分
                           .利用者負担額 = 付帯.本体金額
                           .回数の単位 = 付帯.回数の単位
                        End If
                        ' Rows marked deductible add their amount to the deduction and to the
                        ' breakdown keyed by the 付帯 service type.
                        If 付帯.Is医療費控除に含める Then
                           wk請求書データ.医療費控除額 += .利用者負担額
                           wk請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(付帯.サービス種類) += .利用者負担額
                        End If
                        .Is回数を印刷しない = 付帯.Is回数を印刷しない
                        ' The run-wide 付帯 totals per own service type grow by the price times the
                        ' per-type count, whether or not the type is a 社福 target.
                        For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                           Dim 自社サービス種類 As String = kvp.Key
                           If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910 Then
                              サービス種類別_付帯サービス金額合計(自社サービス種類) += 付帯.単価 * 付帯.サービス種類別_個数(自社サービス種類)
                           Else
                              サービス種類別_付帯サービス金額合計(自社サービス種類) += 付帯.本体単価 * 付帯.サービス種類別_個数(自社サービス種類)
                           End If
                        Next
                        ' Each row's 社福 reduction is Fix(adjustment + amount × count × rate /
                        ' 100). The per-type sums include only 社福 target types.
                        Dim 食費軽減 As Integer = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + 付帯.社福軽減_食費_軽減金額 * 付帯.社福軽減_個数 * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                        Dim 居住費軽減 As Integer = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + 付帯.社福軽減_居住費_軽減金額 * 付帯.社福軽減_個数 * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
                        .TMS_付帯または居住サービス = 付帯
                        .TMS_社福軽減_食費_負担額分 = 食費軽減
                        .TMS_社福軽減_居住費_負担額分 = 居住費軽減
                        社福軽減行リスト.Add(付帯行)
                        If wk請求書データ.社福軽減_利用者負担分_対象サービス種類(付帯.サービス種類) Then
                           社福食費_種類別(付帯.サービス種類) += 食費軽減
                           社福居住費_種類別(付帯.サービス種類) += 居住費軽減
                        End If
                     End With
                     .行ごとの請求データ_リスト.Add(付帯行)
                     ' The invoice totals collect raw amounts for 社福 target types only; they are
                     ' rounded once below.
                     If wk請求書データ.社福軽減_利用者負担分_対象サービス種類(付帯.サービス種類) Then
                        wk請求書データ.社福軽減_食費のみ_付帯サービス += 付帯.社福軽減_食費_軽減金額 * 付帯.社福軽減_個数
                        wk請求書データ.社福軽減_居住費のみ_付帯サービス += 付帯.社福軽減_居住費_軽減金額 * 付帯.社福軽減_個数
                        If 付帯.Is医療費控除に含める Then
                           wk請求書データ.社福軽減_食費のみ_医療費控除の対象_付帯サービス += 付帯.社福軽減_食費_軽減金額 * 付帯.社福軽減_個数
                           wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_付帯サービス += 付帯.社福軽減_居住費_軽減金額 * 付帯.社福軽減_個数
                        End If
                        ' A tax-excluded row with a nonzero reduction sets the tax-excluded flag
                        ' for its reduction kind.
                        If 付帯.税区分 = "対象外" AndAlso 付帯.社福軽減_食費_軽減金額 <> 0 Then
                           wk請求書データ.is社福軽減_食費のみ_付帯サービス_税区分対象外 = True
                        End If
                        If 付帯.税区分 = "対象外" AndAlso 付帯.社福軽減_居住費_軽減金額 <> 0 Then
                           wk請求書データ.is社福軽減_居住費のみ_付帯サービス_税区分対象外 = True
                        End If
                     End If
                  Next
                  ' Rounding the raw total once can differ from the sum of the rounded rows. For
                  ' example, two rows of 10 at 25% with adjustment 0 give 2 each, but Fix(20 × 25
                  ' / 100) = 5. The 1 left over goes to the first type and to the first row that
                  ' has a positive reduction.
                  wk請求書データ.社福軽減_食費のみ_付帯サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_食費のみ_付帯サービス * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                  wk請求書データ.社福軽減_居住費のみ_付帯サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_居住費のみ_付帯サービス * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
                  Dim 食費端数 As Integer = wk請求書データ.社福軽減_食費のみ_付帯サービス
                  Dim 居住費端数 As Integer = wk請求書データ.社福軽減_居住費のみ_付帯サービス
                  For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                     Dim 自社サービス種類 As String = kvp.Key
                     食費端数 = 食費端数 - 社福食費_種類別(自社サービス種類)
                     居住費端数 = 居住費端数 - 社福居住費_種類別(自社サービス種類)
                  Next
                  ' The leftover goes to the first own service type whose reduction is positive,
                  ' in the order GetList returns the types.
                  For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                     Dim 自社サービス種類 As String = kvp.Key
                     If 0 < 社福食費_種類別(自社サービス種類) Then
                        社福食費_種類別(自社サービス種類) += 食費端数
                        Exit For
                     End If
                  Next
                  For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                     Dim 自社サービス種類 As String = kvp.Key
                     If 0 < 社福居住費_種類別(自社サービス種類) Then
                        社福居住費_種類別(自社サービス種類) += 居住費端数
                        Exit For
                     End If
                  Next
                  ' The run-wide 付帯 totals are reduced by the per-type 社福 reductions, leftover
                  ' included.
                  For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                     Dim 自社サービス種類 As String = kvp.Key
                     サービス種類別_付帯サービス金額合計(自社サービス種類) -= (社福食費_種類別(自社サービス種類) + 社福居住費_種類別(自社サービス種類))
                  Next
                  ' Per-row 社福 amounts are corrected in the same way, so the printed rows add up
                  ' to the invoice total.
                  If 0 < 社福軽減行リスト.Count Then
                     Dim 食費先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
                     Dim 居住費先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
                     Dim 食費差額 As Integer = wk請求書データ.社福軽減_食費のみ_付帯サービス
                     Dim 居住費差額 As Integer = wk請求書データ.社福軽減_居住費のみ_付帯サービス
                     For Each 軽減行 As cデータ_請求_利用者請求書.c請求_1行分_データ In 社福軽減行リスト
                        If 0 < 軽減行.TMS_社福軽減_食費_負担額分 AndAlso 食費先頭行 Is Nothing Then
                           食費先頭行 = 軽減行
                        End If
                        If 0 < 軽減行.TMS_社福軽減_居住費_負担額分 AndAlso 居住費先頭行 Is Nothing Then
                           居住費先頭行 = 軽減行
                        End If
                        食費差額 = 食費差額 - 軽減行.TMS_社福軽減_食費_負担額分
                        居住費差額 = 居住費差額 - 軽減行.TMS_社福軽減_居住費_負担額分
                     Next
                     If 食費先頭行 IsNot Nothing Then
                        食費先頭行.TMS_社福軽減_食費_負担額分 += 食費差額
                     End If
                     If 居住費先頭行 IsNot Nothing Then
                        居住費先頭行.TMS_社福軽減_居住費_負担額分 += 居住費差額
                     End If
                  End If
                  ' The deductible reductions are rounded on their own raw sums, so they can
                  ' differ slightly from the per-row figures.
                  wk請求書データ.社福軽減_食費のみ_医療費控除の対象_付帯サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_食費のみ_医療費控除の対象_付帯サービス * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                  wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_付帯サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_付帯サービス * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
               End If

               ' The header flag is reset so residence rows get their own heading even after the
               ' other-costs section. The 単独 section reuses this flag and adds a heading only when
               ' the residence section added none.
               is見出し追加済み = False
               Dim 居住付帯リスト As New List(Of cデータ_請求_利用者請求書.c付帯_保険外サービス_データ)
               ' Residence rows are read again and filtered as in the summing step. Only nonzero
               ' amounts are then prorated and turned into 付帯 data.
               Dim 居住利用リスト2 As List(Of cデータ_基本) = cデータ_居住利用.CashList_居住利用一覧用リスト.f_DoFK_利用者と年月でデータを抽出する(r.FK_利用者, FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月))
               For Each 居住データ As cデータ_基本 In 居住利用リスト2
                  Dim 居住利用 As cデータ_居住利用 = CType(居住データ, cデータ_居住利用)
                  If Not (居住利用._Is家賃コード OrElse 居住利用._Is有効フラグ) Then
                     Continue For
                  End If
                  If is居住サービスを請求計算する AndAlso "99" = 居住利用._最新_請求サービス種類 Then
                  ElseIf "" = 計算対象事業所List(居住利用._最新_請求サービス種類) Then
                     Continue For
                  End If
                  Dim 有料サービス As cデータ_登録_有料サービスBase = Nothing
                  If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                     有料サービス = cデータ_登録_有料サービス_201910.Find(居住利用.課金コード)
                  Else
                     有料サービス = cデータ_登録_有料サービス.Find(居住利用.課金コード)
                  End If
                  If 0 <> 居住利用._金額 Then
                     居住利用.Set月単位の日割り情報(sch実績DB)
                     If Not 居住利用._Is家賃コード AndAlso ("" = 居住利用.課金コード OrElse Not 居住利用._Is有効フラグ) Then
                        Continue For
                     End If
                     ' Rent rows with a zero amount are dropped unless the debug setting for
                     ' always printing rent is on.
                     If 居住利用._Is家賃コード AndAlso (Not FCLib.PropIni.IsDebug_部屋情報_家賃を常に印刷する AndAlso 0 = 居住利用._金額) Then
                        Continue For
                     End If
                     Dim is追加 As Boolean = True
                     If is追加 Then
                        ' The certificate date is the row's year-month with its day, or day 1 when
                        ' the day is null. Monthly charging rows ask for the certificate as
                        ' monthly.
                        Dim 対象日 As Date = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(居住利用.対象年月, CInt(IIf(FCLib.mAdo.isNullInt(居住利用.日付), 1, 居住利用.日付)))
                        Dim is月単位 As Boolean = False
                        Dim is受領委任対象 As Boolean = True
                        If 居住利用._p課金単位 = cデータ_居住利用.en課金単位.月単位 Then
                           is月単位 = True
                        End If
                        Dim 社福確認証 As c請求_負担額減額 = c請求_負担額減額.Get社会福祉法人確認証(利用者請求情報.負担額減額リスト, 対象日, "", is月単位)
                        is受領委任対象 = 社福確認証._pIs受領委任払いや国保連による利用者請求書計算の対象
                        cデータ_請求_利用者請求書.c付帯_保険外サービス_データ.Add(居住利用, 居住付帯リスト, is受領委任対象)
                     End If
                  End If
               Next
               居住付帯リスト.Sort(New cデータ_請求_利用者請求書.ソート_付帯_保険外サービス_データ())

               Dim 居住軽減行リスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
               For Each 居住付帯 As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In 居住付帯リスト
                  Dim 居住行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                  If Not is見出し追加済み Then
                     is見出し追加済み = True
                     With 居住行
                        .明細または合計 = en.利用者請求書_行区分.明細行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                        .サービス名称 = ""
                     End With
                     .行ごとの請求データ_リスト.Add(居住行)
                     居住行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                     With 居住行
                        .明細または合計 = en.利用者請求書_行区分.明細行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                        .サービス名称 = "■保険外サービスの費用"
                     End With
                     .行ごとの請求データ_リスト.Add(居住行)
                     居住行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                     With 居住行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_保険外サービス
                     End With
                     .行ごとの請求データ_リスト.Add(居住行)
                  End If
                  居住行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                  With 居住行
                     .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス
                     .明細または合計 = en.利用者請求書_行区分.明細行
                     .サービス種類 = Mid(居住付帯.サービス種類, 1, 2)
                     .サービス名称 = 居住付帯.サービス名称
                     .単位 = 0
                     .請求単位数 = 0
                     .回数 = 居住付帯.個数
                     .請求単位数 = 0
                     .保険請求額 = 0
                     If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910 Then
                        .単位数単価 = 居住付帯.単価
                        .利用者負担額 = 居住付帯.金額
                     Else
                        .税区分 = 居住付帯.税区分
                        .単位数単価 = 居住付帯.本体単価
                        .利用者負担額 = 居住付帯.本体金額
                        .回数の単位 = 居住付帯.回数の単位
                     End If
                     .補足情報 = 居住付帯.コメント
                     If 居住付帯.Is医療費控除に含める Then
                        wk請求書データ.医療費控除額 += .利用者負担額
                     End If
                     .Is回数を印刷しない = 居住付帯.Is回数を印刷しない
                     .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位)
                     Dim 課金単位 As String = ""
                     ' The charging-unit text is 回数の単位 before the cut-over and 課金単位 from it on.
                     If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910 Then
                        課金単位 = 居住付帯.回数の単位
                     Else
                        課金単位 = 居住付帯.課金単位
                     End If
                     ' Day units print per day. Month units print per day when prorated, with
                     ' count = days and price = Fix(amount / days), so 30000 over 10 days gives
                     ' 3000; otherwise they print as monthly. Other units keep the default set
                     ' above.
                     If 0 < InStr(課金単位, "日") Then
                        .保険外サービス用_課金単位 = CType(2, FCLib.en.保険外サービス_課金単位)
                     ElseIf 0 < InStr(課金単位, "月") Then
                        If 0 < 居住付帯.月単位で日割り日数 Then
                           .保険外サービス用_課金単位 = CType(2, FCLib.en.保険外サービス_課金単位)
                           .回数 = 居住付帯.月単位で日割り日数
                           .単位数単価 = CInt(Fix(.利用者負担額 / .回数))
                           If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                              .回数の単位 = "日"
                           End If
                        Else
                           .保険外サービス用_課金単位 = CType(3, FCLib.en.保険外サービス_課金単位)
                        End If
                     End If
                     .TMS_付帯または居住サービス = 居住付帯
                     ' Unlike 付帯 rows, residence reductions use the reduction amount without
                     ' multiplying by a count.
                     .TMS_社福軽減_食費_負担額分 = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + 居住付帯.社福軽減_食費_軽減金額 * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                     .TMS_社福軽減_居住費_負担額分 = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + 居住付帯.社福軽減_居住費_軽減金額 * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
                     居住軽減行リスト.Add(居住行)
                  End With
                  .行ごとの請求データ_リスト.Add(居住行)
                  ' Unlike 付帯 rows, residence rows add to the 社福 totals whatever their service
                  ' type.
                  wk請求書データ.社福軽減_食費のみ_居住サービス += 居住付帯.社福軽減_食費_軽減金額
                  wk請求書データ.社福軽減_居住費のみ_居住サービス += 居住付帯.社福軽減_居住費_軽減金額
                  If 居住付帯.税区分 = "対象外" AndAlso 居住付帯.社福軽減_食費_軽減金額 <> 0 Then
                     wk請求書データ.is社福軽減_食費のみ_居住サービス_税区分対象外 = True
                  End If
                  If 居住付帯.税区分 = "対象外" AndAlso 居住付帯.社福軽減_居住費_軽減金額 <> 0 Then
                     wk請求書データ.is社福軽減_居住費のみ_居住サービス_税区分対象外 = True
                  End If
               Next
               ' The same single rounding and first-row correction as in the 付帯 section.
               wk請求書データ.社福軽減_食費のみ_居住サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_食費のみ_居住サービス * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
               wk請求書データ.社福軽減_居住費のみ_居住サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_居住費のみ_居住サービス * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
               If 0 < 居住軽減行リスト.Count Then
                  Dim 食費先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
                  Dim 居住費先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
                  Dim 食費差額 As Integer = wk請求書データ.社福軽減_食費のみ_居住サービス
                  Dim 居住費差額 As Integer = wk請求書データ.社福軽減_居住費のみ_居住サービス
                  For Each 軽減行 As cデータ_請求_利用者請求書.c請求_1行分_データ In 居住軽減行リスト
                     If 0 < 軽減行.TMS_社福軽減_食費_負担額分 AndAlso 食費先頭行 Is Nothing Then
                        食費先頭行 = 軽減行
                     End If
                     If 0 < 軽減行.TMS_社福軽減_居住費_負担額分 AndAlso 居住費先頭行 Is Nothing Then
                        居住費先頭行 = 軽減行
                     End If
                     食費差額 = 食費差額 - 軽減行.TMS_社福軽減_食費_負担額分
                     居住費差額 = 居住費差額 - 軽減行.TMS_社福軽減_居住費_負担額分
                  Next
                  If 食費先頭行 IsNot Nothing Then
                     食費先頭行.TMS_社福軽減_食費_負担額分 += 食費差額
                  End If
                  If 居住費先頭行 IsNot Nothing Then
                     居住費先頭行.TMS_社福軽減_居住費_負担額分 += 居住費差額
                  End If
               End If

               ' 単独 保険外 rows print after the residence rows, sorted by code and price.
               Dim has保険外サービス As Boolean = False
               For Each brLine As c請求_基本 In 請求明細リスト
                  If brLine.Is保険外サービス Then
                     has保険外サービス = True
                     Exit For
                  End If
               Next
               If has保険外サービス Then
                  Dim 単独行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
                  Dim 保険外リスト As New List(Of c請求_基本)
                  For Each brLine As c請求_基本 In 請求明細リスト
                     If brLine.Is保険外サービス Then
                        保険外リスト.Add(brLine)
                     End If
                  Next
                  Dim 保険外配列() As c請求_基本 = 保険外リスト.ToArray()
                  Dim ソートキー(保険外配列.Length - 1) As String
                  For idx = 0 To 保険外配列.Length - 1
                     ' The sort key is the code, a dot, then 1 plus an eight-digit price, or 0
                     ' plus a signed seven-digit format for a negative price. Negative prices
                     ' therefore sort before the others of the same code; for example, code A with
                     ' 500 gives A.100000500.
                     Dim 単価キー As String = "1" & Format(保険外配列(idx).保険外_単価, "00000000")
                     If 0 > 保険外配列(idx).保険外_単価 Then
                        単価キー = "0" & Format(保険外配列(idx).保険外_単価, "0000000")
                     End If
                     ソートキー(idx) = 保険外配列(idx).保険外コード & "." & 単価キー
                  Next
                  ' Array.Sort reorders the rows in step with their keys.
                  Array.Sort(ソートキー, 保険外配列)
                  保険外リスト = New List(Of c請求_基本)(保険外配列)
                  Dim 単独軽減行リスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
                  For Each 保険外 As c請求_基本 In 保険外リスト
                     ' Only 保険外 detail rows print; total rows are skipped.
                     If Not 保険外.Is保険外サービス Then
                        Continue For
                     End If
                     If Not 保険外.Is明細行 Then
                        Continue For
                     End If
                     If Not is見出し追加済み Then
                        is見出し追加済み = True
                        With 単独行
                           .明細または合計 = en.利用者請求書_行区分.明細行
                           .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                           .サービス名称 = ""
                        End With
                        .行ごとの請求データ_リスト.Add(単独行)
                        単独行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                        With 単独行
                           .明細または合計 = en.利用者請求書_行区分.明細行
                           .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
                           .サービス名称 = "■保険外サービスの費用"
                        End With
                        .行ごとの請求データ_リスト.Add(単独行)
                        単独行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                        With 単独行
                           .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_保険外サービス
                        End With
                        .行ごとの請求データ_リスト.Add(単独行)
                     End If
                     単独行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
                     With 単独行
                        .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス
                        .明細または合計 = en.利用者請求書_行区分.明細行
                        .単位 = 0
                        .請求単位数 = 0
                        Dim 社福軽減対象金額 As Integer = 0
                        Dim 社福軽減対象回数 As Integer = 0
                        ' The 社福 count adds the day counts only for days whose 社福 certificate is a
                        ' 受領委任 target.
                        For 日 As Integer = 1 To 31
                           If 0 < 保険外.日付リスト.サービス日(8, 日) Then
                              Dim サービス日 As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(利用者請求情報.請求年月_月初, 日)
                              Dim is月単位 As Boolean = False
                              Dim 社福確認証 As c請求_負担額減額 = c請求_負担額減額.Get社会福祉法人確認証(利用者請求情報.負担額減額リスト, サービス日, "", is月単位)
                              If 社福確認証._pIs受領委任払いや国保連による利用者請求書計算の対象 Then
                                 社福軽減対象回数 = 社福軽減対象回数 + 保険外.日付リスト.サービス日(8, 日)
                              End If
                           End If
                        Next
                        Dim 単価 As Integer = 0
                        Dim 保険外サービス情報 As cデータ_登録_保険外サービスBase = Nothing
                        ' The master is picked by the row's service start month, not by the target
                        ' month.
                        If FCLib.fc.d日付関係.西暦YM_Int(保険外.サービス開始_日時) < 201910 Then
                           保険外サービス情報 = mCashManager.Get保険外サービス情報(保険外.保険外コード)
                        Else
                           保険外サービス情報 = mCashManager.Get保険外サービス情報_201910(保険外.保険外コード)
                        End If
                        ' With no billing code, the row prints without name, price or amount.
                        If "" <> 保険外サービス情報.課金コード Then
                           If FCLib.fc.d日付関係.西暦YM_Int(保険外.サービス開始_日時) < 201910 Then
                              .保険外サービス用_刻み単位 = FCLib.fc.ToInt(保険外サービス情報.刻み単位, False)
                              .サービス種類 = 保険外サービス情報.保険外単独専用_サービス種類
                              .サービス名称 = 保険外サービス情報.課金名称
                              .保険外サービス用_時間単価 = 保険外サービス情報.金額
                              .保険請求額 = 0
                              単価 = 保険外サービス情報.金額
                              ' 料金計算単位 starting with 1 or 3 is priced per occurrence, and 3 uses
                              ' the row's own price; 2 is time-based. Calc金額 returns the amount
                              ' per occurrence.
                              If "1" = Mid(保険外サービス情報.料金計算単位, 1, 1) Then
                                 .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位)
                              ElseIf "2" = Mid(保険外サービス情報.料金計算単位, 1, 1) Then
                                 .保険外サービス用_課金単位 = CType(0, FCLib.en.保険外サービス_課金単位)
                              ElseIf "3" = Mid(保険外サービス情報.料金計算単位, 1, 1) Then
                                 .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位)
                                 単価 = 保険外.保険外_単価
                              End If
                              Dim 計算金額 As Integer = 0
                              Dim 計算回数 As Integer = 0
                              c吹き出し_月間_99_保険外.Calc金額(保険外.サービス開始_日時, 保険外.サービス終了_日時, 単価, 保険外サービス情報.料金計算単位, 保険外サービス情報.刻み単位, 計算金額, 計算回数)
                              ' Per-occurrence rows print count × amount. Time-based rows add step
                              ' minutes times count and the row's own price times count. Only
                              ' time-based rows join 単独軽減行リスト for the rounding correction.
                              If .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位) Then
                                 .回数 = 保険外.公費含む回数(8)
                                 .利用者負担額 = 計算金額 * .回数
                                 社福軽減対象金額 = 計算金額 * 社福軽減対象回数
                              Else
                                 計算回数 = 保険外.公費含む回数(8)
                                 .保険外サービス用_課金時間 += .保険外サービス用_刻み単位 * 計算回数
                                 .回数 += 計算回数
                                 .利用者負担額 += 保険外.保険外_単価 * 計算回数
                                 社福軽減対象金額 = 保険外.保険外_単価 * 社福軽減対象回数
                                 単独軽減行リスト.Add(単独行)
                              End If
                              .単位数単価 = 単価
                              .Is回数を印刷しない = 保険外サービス情報.回数を印刷しない
                           Else
                              Dim 保険外サービス情報_201910 As cデータ_登録_保険外サービス_201910 = CType(保険外サービス情報, cデータ_登録_保険外サービス_201910)
                              .保険外サービス用_刻み単位 = FCLib.fc.ToInt(保険外サービス情報.刻み単位, False)
                              .サービス種類 = 保険外サービス情報.保険外単独専用_サービス種類
                              .サービス名称 = 保険外サービス情報.課金名称
                              .保険外サービス用_時間単価 = 保険外サービス情報_201910.金額_本体
                              .保険請求額 = 0
                              単価 = 保険外サービス情報_201910.金額_本体
                              If "1" = Mid(保険外サービス情報.料金計算単位, 1, 1) Then
                                 .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位)
                              ElseIf "2" = Mid(保険外サービス情報.料金計算単位, 1, 1) Then
                                 .保険外サービス用_課金単位 = CType(0, FCLib.en.保険外サービス_課金単位)
                              ElseIf "3" = Mid(保険外サービス情報.料金計算単位, 1, 1) Then
                                 .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位)
                                 単価 = 保険外.保険外_本体単価
                              End If
                              Dim 計算金額 As Integer = 0
                              Dim 計算回数 As Integer = 0
                              c吹き出し_月間_99_保険外.Calc金額(保険外.サービス開始_日時, 保険外.サービス終了_日時, 単価, 保険外サービス情報.料金計算単位, 保険外サービス情報.刻み単位, 計算金額, 計算回数)
                              If .保険外サービス用_課金単位 = CType(1, FCLib.en.保険外サービス_課金単位) Then
                                 .回数 = 保険外.公費含む回数(8)
                                 .利用者負担額 = 計算金額 * .回数
                                 社福軽減対象金額 = 計算金額 * 社福軽減対象回数
                              Else
                                 計算回数 = 保険外.公費含む回数(8)
                                 .保険外サービス用_課金時間 += .保険外サービス用_刻み単位 * 計算回数
                                 .回数 += 計算回数
                                 .利用者負担額 += 保険外.保険外_本体単価 * 計算回数
                                 社福軽減対象金額 = 保険外.保険外_本体単価 * 社福軽減対象回数
                                 単独軽減行リスト.Add(単独行)
                              End If
                              .単位数単価 = 単価
                              ' From the cut-over on, the tax class and unit name come from the
                              ' newer master.
                              .税区分 = 保険外サービス情報_201910.税区分
                              .回数の単位 = 保険外サービス情報_201910.課金単位名称
                              .Is回数を印刷しない = 保険外サービス情報.回数を印刷しない
                           End If
                        End If
                        ' Value 2 routes the 社福 reduction to the food fields and 3 to the
                        ' residence fields, each computed per row as Fix(adjustment + amount ×
                        ' rate / 100).
                        If 2 = FCLib.fc.ToInt(保険外サービス情報.社会福祉法人軽減の対象とする, False) Then
                           .TMS_社福軽減_食費_負担額分 = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + 社福軽減対象金額 * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                           wk請求書データ.社福軽減_食費のみ_単独サービス += 社福軽減対象金額
                           If 保険外サービス情報.医療費控除の対象とする Then
                              wk請求書データ.社福軽減_食費のみ_医療費控除の対象_単独サービス += 社福軽減対象金額
                           End If
                           If .税区分 = "対象外" Then
                              wk請求書データ.is社福軽減_食費のみ_単独サービス_税区分対象外 = True
                           End If
                        ElseIf 3 = FCLib.fc.ToInt(保険外サービス情報.社会福祉法人軽減の対象とする, False) Then
                           .TMS_社福軽減_居住費_負担額分 = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + 社福軽減対象金額 * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
                           wk請求書データ.社福軽減_居住費のみ_単独サービス += 社福軽減対象金額
                           If 保険外サービス情報.医療費控除の対象とする Then
                              wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_単独サービス += 社福軽減対象金額
                           End If
                           If .税区分 = "対象外" Then
                              wk請求書データ.is社福軽減_居住費のみ_単独サービス_税区分対象外 = True
                           End If
                        End If
                        .TMS_介護保険_別表_合計行 = 保険外
                     End With
                     .行ごとの請求データ_リスト.Add(単独行)
                  Next
                  ' The same single rounding and first-row correction as in the other sections.
                  wk請求書データ.社福軽減_食費のみ_単独サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_食費のみ_単独サービス * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                  wk請求書データ.社福軽減_居住費のみ_単独サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_居住費のみ_単独サービス * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
                  If 0 < 単独軽減行リスト.Count Then
                     Dim 食費先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
                     Dim 居住費先頭行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
                     Dim 食費差額 As Integer = wk請求書データ.社福軽減_食費のみ_単独サービス
                     Dim 居住費差額 As Integer = wk請求書データ.社福軽減_居住費のみ_単独サービス
                     For Each 軽減行 As cデータ_請求_利用者請求書.c請求_1行分_データ In 単独軽減行リスト
                        If 0 < 軽減行.TMS_社福軽減_食費_負担額分 AndAlso 食費先頭行 Is Nothing Then
                           食費先頭行 = 軽減行
                        End If
                        If 0 < 軽減行.TMS_社福軽減_居住費_負担額分 AndAlso 居住費先頭行 Is Nothing Then
                           居住費先頭行 = 軽減行
                        End If
                        食費差額 = 食費差額 - 軽減行.TMS_社福軽減_食費_負担額分
                        居住費差額 = 居住費差額 - 軽減行.TMS_社福軽減_居住費_負担額分
                     Next
                     If 食費先頭行 IsNot Nothing Then
                        食費先頭行.TMS_社福軽減_食費_負担額分 += 食費差額
                     End If
                     If 居住費先頭行 IsNot Nothing Then
                        居住費先頭行.TMS_社福軽減_居住費_負担額分 += 居住費差額
                     End If
                  End If
                  wk請求書データ.社福軽減_食費のみ_医療費控除の対象_単独サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_食費のみ_医療費控除の対象_単独サービス * 利用者請求情報.Get社福_食費のみ_軽減率() / 100))
                  wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_単独サービス = CInt(Fix(利用者請求情報.Get社福_小数点以下調整値() + wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_単独サービス * 利用者請求情報.Get社福_居住費のみ_軽減率() / 100))
                  wk請求書データ.社福軽減_食費のみ_軽減額 += wk請求書データ.社福軽減_食費のみ_単独サービス
                  wk請求書データ.社福軽減_居住費のみ_軽減額 += wk請求書データ.社福軽減_居住費のみ_単独サービス
               End If
            End With

            ' The food and residence reduction totals are the sums of the 付帯, residence and 単独
            ' sections. Both count as 社福 reduction under service type 99.
            wk請求書データ.社福軽減_利用者負担分_軽減額 = wk請求書データ.負担軽減額_社会福祉法人
            wk請求書データ.社福軽減_食費のみ_軽減額 = wk請求書データ.社福軽減_食費のみ_付帯サービス + wk請求書データ.社福軽減_食費のみ_居住サービス + wk請求書データ.社福軽減_食費のみ_単独サービス
            wk請求書データ.負担軽減額_社会福祉法人_対象サービス種類("99") += wk請求書データ.社福軽減_食費のみ_軽減額
            wk請求書データ.社福軽減_居住費のみ_軽減額 = wk請求書データ.社福軽減_居住費のみ_付帯サービス + wk請求書データ.社福軽減_居住費のみ_居住サービス + wk請求書データ.社福軽減_居住費のみ_単独サービス
            wk請求書データ.負担軽減額_社会福祉法人_対象サービス種類("99") += wk請求書データ.社福軽減_居住費のみ_軽減額
            ' Deductible 社福 food and residence reductions leave the deduction before the invoice
            ' is stored.
            wk請求書データ.医療費控除額 -= (wk請求書データ.社福軽減_食費のみ_医療費控除の対象_付帯サービス + wk請求書データ.社福軽減_食費のみ_医療費控除の対象_単独サービス + wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_付帯サービス + wk請求書データ.社福軽減_居住費のみ_医療費控除の対象_単独サービス)
            o利用者請求書_リスト.Add(wk請求書データ)
         End With
      Next

      サービス種類別_人数.Clear()
      サービス種類別_利用者負担額合計.Clear()
      サービス種類別_負担額減額合計.Clear()
      全体_消費税 = 0

      ' After the loop, the head counts, per-type user shares, reductions and tax are cleared and
      ' rebuilt from the invoices. The per-type 公費 and 付帯 totals filled during the loop are kept.
      For Each 利用者請求書 As cデータ_請求_利用者請求書 In o利用者請求書_リスト
         If 利用者請求書.行ごとの請求データ_リスト Is Nothing Then
            Continue For
         End If
         Dim 利用あり As New _SS(Of Boolean)(True)
         For Each 行 As cデータ_請求_利用者請求書.c請求_1行分_データ In 利用者請求書.行ごとの請求データ_リスト
            ' Rows tied to neither a care row nor 付帯/residence data, such as headings and the
            ' plan-fee row, are skipped. Care rows count only on total lines of total rows, and
            ' 保険外 rows count on each line.
            If 行.TMS_介護保険_別表_合計行 Is Nothing AndAlso 行.TMS_付帯または居住サービス Is Nothing Then
               Continue For
            End If
            If 行.TMS_介護保険_別表_合計行 IsNot Nothing Then
               If Not 行.TMS_介護保険_別表_合計行.Is保険外サービス Then
                  If Not 行.TMS_介護保険_別表_合計行.Is合計行 Then
                     Continue For
                  End If
                  If 行.明細または合計 <> en.利用者請求書_行区分.合計行 Then
                     Continue For
                  End If
               End If
            End If

            Dim 行サービス種類 As String = ""
            Dim 行利用者負担額 As Integer = 0
            Dim 社福軽減額 As Integer = 0
            Dim 負担額減額 As Integer = 0
            ' Care share: 償還払い uses self-pay. A benefit rate of 0 with an H number uses self-pay
            ' plus 公費本人負担. Otherwise the share is max(0, insured share − 公費請求) + self-pay, so
            ' 3000, 1000 and 500 give 2500. 予防 types map to 居宅 first.
            If 行.TMS_介護保険_別表_合計行 IsNot Nothing Then
               If 行.TMS_介護保険_別表_合計行.Is保険外サービス Then
                  行サービス種類 = 行.TMS_介護保険_別表_合計行._pIntサービス種類_保険外サービス限定で利用者請求用のサービス種類
                  行利用者負担額 = 行.利用者負担額
               Else
                  行サービス種類 = c請求_基本.Get予防To居宅_サービス種類(行.TMS_介護保険_別表_合計行.サービス種類)
                  With 行.TMS_介護保険_別表_合計行
                     If 利用者請求書.Is償還払い Then
                        行利用者負担額 = .利用者負担額_全額自費分
                     Else
                        If .保険給付率 = 0 And Mid(利用者請求書.被保険者番号, 1, 1) = "H" Then
                           行利用者負担額 = Math.Max(0, .利用者負担額_全額自費分 + (.公費本人負担額(0) + .公費本人負担額(1) + .公費本人負担額(2)))
                        Else
                           行利用者負担額 = Math.Max(0, .利用者負担額_保険対象分 - (.公費請求額(0) + .公費請求額(1) + .公費請求額(2))) + .利用者負担額_全額自費分
                        End If
                     End If
                  End With
               End If
            Else
               行サービス種類 = 行.TMS_付帯または居住サービス.サービス種類
               行利用者負担額 = 行.利用者負担額
            End If
            社福軽減額 = 行.TMS_社福軽減_介護保険_負担額分 + 行.TMS_社福軽減_食費_負担額分 + 行.TMS_社福軽減_居住費_負担額分
            負担額減額 = 社福軽減額 + 行.TMS_給付率軽減_介護保険_負担額分 + 行.TMS_訪問介護軽減_負担額分
            行サービス種類 = convertServiceNumJigyoToKaigo(行サービス種類)
            ' Only rows whose share differs from their reductions mark the type as used and add to
            ' the totals. For example, 1000 fully reduced by 1000 is not counted.
            If 0 <> 行利用者負担額 - 負担額減額 Then
               利用あり(行サービス種類) = True
               サービス種類別_利用者負担額合計(行サービス種類) += 行利用者負担額
               サービス種類別_負担額減額合計(行サービス種類) += 負担額減額
            End If
         Next

         ' Each user counts once per 居宅 type when that type or its 予防 type was used.
         For Each 居宅サービス種類 As Integer In New Integer() {11, 12, 13, 14, 15, 16, 17, 31, 71, 72, 73, 76, 77, 68, 79, 78, 99}
            Dim 予防サービス種類 As String = c請求_基本.Get居宅To予防_サービス種類(居宅サービス種類)
            If 利用あり(居宅サービス種類) OrElse 利用あり(予防サービス種類) Then
               サービス種類別_人数(居宅サービス種類) += 1
            End If
         Next
         ' Tax is totalled only from the cut-over on.
         If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
            全体_消費税 = 全体_消費税 + 利用者請求書.合計_消費税額
         End If
      Next

      ' The type-3 totals are set only when medical claims exist, and the head count is replaced,
      ' not added.
      If 0 < _訪問看護の医療保険_請求データリスト_社保.Count OrElse 0 < _訪問看護の医療保険_請求データリスト_国保.Count OrElse 0 < _訪問看護の医療保険_請求データリスト_後期.Count Then
         サービス種類別_人数(3) = sql医療費控除.List.Length
         サービス種類別_利用者負担額合計(3) += 医療訪問看護_利用者負担額計
      End If
   End Sub

End Class
