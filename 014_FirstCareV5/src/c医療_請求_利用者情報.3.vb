' Works out, for one client's monthly medical home-nursing schedule, which fees and additions each
' visit may claim, and writes the results into the underscore-prefixed fields of each visit. The
' main method walks the visits in start-time order and keeps per-day, per-week and per-call
' counters and flags. When the first week of the month began in the previous month, it first
' replays that month's visits from the database so weekly limits include them. get週初日 and
' is前月同週スケジュールの検索必要 set week boundaries from str起算曜日, and a final pass numbers the multi-person
' visits within each day. A separate function wraps one schedule record into a billing object and
' appends it to the plan or actual list.
Option Strict On
Partial Public Class c医療_請求_利用者情報


#Region "--- Properties ---"


#End Region


#Region "--- Methods ---"

    ''' <summary>
    ''' fromList is sorted in place and its items receive the results. fromListM supplies the month
    ''' for the day cap, the special-area flag and the rule that management-fee counts start at 2.
    ''' 予定または実績 picks which tables the previous-month query reads.
    ''' </summary>
    Public Sub 医療_月間スケジュール_月情報等設定(ByRef fromList As List(Of c医療_月間DB_データ), ByVal fromListM As c医療_請求_月単位情報, ByVal 予定または実績 As FCLib.en.プランまたは実績)

        Dim w利用者Cash As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
        ' Days in the target month, used as the cap on management-fee counts; in a 30-day month
        ' the 31st qualifying day gets no count.
        Dim iInteger_月間最大算定数 As Integer = FCLib.fc.d日付関係.当月の日数(fromListM.対象年月)
        Dim int上限回数２ As Integer = 2
        Dim int上限回数４ As Integer = 4
        ' The value 3 serves two limits: weekly long visits for clients under 15, and consecutive
        ' 精神療養費Ⅱ fees in a week (the fourth is marked not OK).
        Dim int未就学児の就学状況が園児である場合 As Integer = 3

        Dim aAdo As FCLib.cAdo = FCLib.fc.AdoObj_Seq

        Dim intCounter_最大日数 As Integer = 0
        Dim int基本療養費回数 As Integer = 0
        Dim int基本療養費Ⅲ回数 As Integer = 0
        Dim int精神基本療養費Ⅳ回数 As Integer = 0
        Dim int在宅患者緊急時等カンファレンス加算回数 As Integer = 0
        ' Counts the current day's visits that are eligible for a basic fee; a value above 1 means
        ' a later same-day visit, which gets no management fee.
        Dim int同一日上限回数が複数か As Integer = 0
        Dim int同一日訪問回数 As Integer = 0
        Dim int複数回訪問加算回数 As Integer = 0
        Dim int長時間訪問看護加算回数 As Integer = 0
        Dim int複数名訪問看護算定回数 As Integer = 0
        Dim int精神科複数名訪問算定回数 As Integer = 0
        Dim int複数名訪問看護加算は週一回算定 As Integer = 0
        Dim int介護職員等喀痰吸引等指導料回数 As Integer = 0
        Dim Integer_精神科訪問看護基本療養費費_連続加算回数 As Integer = 0

        ' Stays False until the first visit is processed, so the previous-month lookup and the
        ' initial week setup run once per call.
        Dim flag_複数名初日 As Boolean = False
        Dim flag前月同週必要 As Boolean = False
        Dim flag_基本療養費Iに初回加算 As Boolean = True
        Dim flag_特別管理加算書類交付 As Boolean = False
        Dim flag_退院時共同指導加算書類交付 As Boolean = False
        Dim flag_特別管理指導加算 As Boolean = False
        Dim flag_特別地域訪問看護加算 As Boolean = False
        Dim flag_看護体制強化加算Ⅱ As Boolean = False
        Dim flag_看護体制強化加算 As Boolean = False
        Dim flag_夜間早朝深夜加算 As Boolean = False
        Dim flag_深夜加算 As Boolean = False
        Dim flag_緊急訪問看護加算 As Boolean = False
        Dim flag_長時間訪問看護加算 As Boolean = False
        Dim flag_ターミナルケア療養費 As Boolean = False
        Dim flag_乳幼児加算 As Boolean = False
        Dim flag_在宅患者連携指導加算 As Boolean = False
        Dim flag_精神科重症患者早期集中支援管理連携加算 As Boolean = False
        Dim flag_介護職員連携強化加算 As Boolean = False
        Dim 特別管理加算 As Boolean = False
        Dim s合算_がん専門 As Boolean = False
        Dim s合算_褥瘡処置 As Boolean = False
        Dim s合算_人工肛門ぼうこう管理 As Boolean = False
        Dim 情報提供療養費情報提供書区分１ As Boolean = False
        Dim 情報提供療養費情報提供書区分２ As Boolean = False
        Dim 情報提供療養費情報提供書区分３ As Boolean = False

        Dim b前月同週スケジュール検索必要 As Boolean
        Dim dt月初 As Date = Nothing
        Dim dt週初日 As Date = Nothing
        Dim dt26日目_これ以降が次月日 As Date = Nothing
        Dim dt前月同週期末日 As Date = Nothing
        Dim dt該当日 As Date = Nothing

        Dim str前月同週SQL As String = ""
        Dim str訪問記録_TBL名 As String
        Dim str訪問記録_Key名 As String

        Dim counter複数回訪問 As New c医療_請求_精神科複数回訪問加算Counter

        ' The sort is required: day and week changes are found by comparing each visit with the
        ' previous date, and the cleanup loops stop at the first later date with Exit For.
        fromList.Sort(New cソート_医療_月間_開始日時)

        For Each w月間DBObj As c医療_月間DB_データ In fromList
            With w月間DBObj
                counter複数回訪問.対象サービス開始日 = .サービス開始日時
                If False = flag_複数名初日 Then

                    ' 当該週の事例算定
                    dt該当日 = .サービス開始日時
                    ' Computed once from the first visit; it later decides whether previous-month
                    ' rows count toward the long-visit limit.
                    b前月同週スケジュール検索必要 = is前月同週スケジュールの検索必要(.サービス開始日時)
                    dt月初 = FCLib.fc.d日付関係.月初(.サービス開始日時)
                    ' If the month's first day is not the start weekday, the week that contains it
                    ' began in the previous month.
                    If str起算曜日 <> FCLib.fc.d日付関係.曜日_String(dt月初) Then

                        '週単位の月跨ぎ：前月から跨がる週のスケジュールを検索
                        dt週初日 = get週初日(dt月初)

                        ' The month end of that week start is the last day of the previous month,
                        ' so the query covers only the previous-month part of the straddling week.
                        dt26日目_これ以降が次月日 = FCLib.fc.d日付関係.月末(dt週初日)

                        '--------------------------------
                        '前月に跨がるスケジュールの検索
                        str前月同週SQL = Mid(.FK_メイン, 1, 9).Replace("'", "''") & FCLib.fc.d日付関係.西暦YM_Int(dt週初日)
                        str訪問記録_TBL名 = c医療_請求_月単位情報._TBL名(予定または実績)
                        str訪問記録_Key名 = c医療_月間DB_データ._TBL名(予定または実績)

                        ' Joins visit rows (B) to header rows (A) with the same FK_メイン, drops
                        ' headers in state "試算" and deleted rows, and keeps visits from 00:00:00
                        ' on the week start to 23:59:59 on the previous month's last day.
                        Dim sql訪問記録1 As String = "select B.* FROM [{0}] AS B,(SELECT FK_メイン, 状態 FROM [{1}] WHERE (FK_メイン LIKE '{2}%') AND (状態 <> '{3}') AND (レコード削除情報 IS NULL)) AS A where (B.サービス開始日時 BETWEEN '{4}' AND '{5}') AND (B.FK_メイン = A.FK_メイン) AND (レコード削除情報 IS NULL)"

                        str前月同週SQL = String.Format(sql訪問記録1, str訪問記録_Key名, str訪問記録_TBL名, str前月同週SQL, "試算",
                                                   FCLib.fc.d日付関係.西暦YMD(dt週初日) & " 00:00:00",
                                                   FCLib.fc.d日付関係.西暦YMD(dt26日目_これ以降が次月日) & " 23:59:59")

                        aAdo.GetRs_SelectAll("", str前月同週SQL, "")

                        Dim Listリスト As New List(Of c医療_月間DB_データ)

                        While aAdo.EOF = False
                            Dim w連続処理List As New c医療_月間DB_データ

                            Call w連続処理List.LoadData_Ado(aAdo)

                            Listリスト.Add(w連続処理List)
                            aAdo.MoveNext()
                        End While

                        ' Date order matters because the loop below detects day changes by
                        ' comparing each row with the previous one.
                        Listリスト.Sort(New cソート_医療_月間_開始日時)     '前月の日付順で並び変え     2016/10/28
                        ' With no rows, every counter stays at zero and the week start is later
                        ' taken from the visit itself.
                        If 0 = Listリスト.Count Then
                            '前月分のデータ無し
                        Else
                            flag前月同週必要 = True

                            For Each w月単位入り月間DBobj As c医療_月間DB_データ In Listリスト
                                ' The same-day counter resets per day, so only the first
                                ' non-standalone row with a fee category on each day adds to the
                                ' week's basic count (or to the consecutive count for 精神療養費Ⅱ).
                                If dt該当日.Date <> w月単位入り月間DBobj.サービス開始日時.Date Then
                                    dt該当日 = w月単位入り月間DBobj.サービス開始日時
                                    int同一日上限回数が複数か = 0
                                End If

                                If False = w月単位入り月間DBobj.is単独算定可能スケジュール AndAlso c医療_月間DB_データ.en療養費区分.未指定 <> w月単位入り月間DBobj._療養費区分 Then
                                    int同一日上限回数が複数か += 1

                                    If 1 = int同一日上限回数が複数か Then
                                        If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = w月単位入り月間DBobj._療養費区分 Then
                                            Integer_精神科訪問看護基本療養費費_連続加算回数 += 1
                                        Else
                                            int基本療養費回数 += 1
                                        End If
                                    End If
                                End If

                                ' Replays the weekly multi-person caps on previous-month rows: one
                                ' for "正"/"理"/"准", three for "補" outside psychiatry, and one for
                                ' "補"/"精" in psychiatry. The counters carry these claims into the
                                ' current week.
                                If "" <> w月単位入り月間DBobj.複数名訪問看護加算 Then
                                    ._複数名訪問看護加算 = w月間DBObj.複数名訪問看護加算
                                    If w月単位入り月間DBobj.is精神基本療養費 Then
                                        Select Case w月単位入り月間DBobj.複数名訪問看護加算
                                            Case "補", "精"
                                                If int精神科複数名訪問算定回数 < 1 Then
                                                    ._複数名訪問看護加算 = w月単位入り月間DBobj.複数名訪問看護加算
                                                    int精神科複数名訪問算定回数 += 1
                                                    ._複数名訪問看護加算_回数 = int精神科複数名訪問算定回数
                                                Else
                                                    ._複数名訪問看護加算 = ""
                                                End If
                                        End Select

                                    Else
                                        Select Case w月単位入り月間DBobj.複数名訪問看護加算
                                            Case "正", "理", "准"

                                                If int複数名訪問看護算定回数 < 1 Then
                                                    ._複数名訪問看護加算 = w月単位入り月間DBobj.複数名訪問看護加算
                                                    int複数名訪問看護算定回数 += 1
                                                    ._複数名訪問看護加算_回数 = int複数名訪問看護算定回数
                                                Else
                                                    ._複数名訪問看護加算 = ""
                                                End If

                                            Case "補"
                                                If int複数名訪問看護加算は週一回算定 < 3 Then
                                                    ._複数名訪問看護加算 = w月間DBObj.複数名訪問看護加算
                                                    int複数名訪問看護加算は週一回算定 += 1
                                                    ._複数名訪問看護加算_回数 = int複数名訪問看護加算は週一回算定
                                                Else
                                                    ._複数名訪問看護加算 = ""
                                                End If
                                        End Select

                                    End If
                                End If       ' ちがう場合も素通り.

                                ' Long-visit history is replayed only when the first visit's week
                                ' reaches back into the previous month; rows by other staff types
                                ' are skipped.
                                If b前月同週スケジュール検索必要 Then
                                    If Not ("正" = w月単位入り月間DBobj.資格者区分 OrElse
                                            "理" = w月単位入り月間DBobj.資格者区分 OrElse
                                            "作" = w月単位入り月間DBobj.資格者区分 OrElse
                                            "准" = w月単位入り月間DBobj.資格者区分) Then
                                        Continue For
                                    End If

                                    If w月単位入り月間DBobj.長時間訪問看護加算 Then
                                        int長時間訪問看護加算回数 += 1
                                    End If
                                    ' Checked again for each previous-month row until the cap is
                                    ' recorded. Limit 1, or 3 when the client is under 15 on the
                                    ' visit date. Example: an adult with one earlier long visit
                                    ' gives 1 > 1 = False, so the current visit's request is
                                    ' cleared.
                                    If Not flag_長時間訪問看護加算 And .長時間訪問看護加算 Then
                                        Dim int對象年齢 As Integer = 1
                                        If 15 > FCLib.fc.d日付関係.年齢(生年月日, w月間DBObj.サービス開始日時) Then
                                            int對象年齢 = int未就学児の就学状況が園児である場合
                                        End If
                                        If int對象年齢 > int長時間訪問看護加算回数 Then
                                            .長時間訪問看護加算 = True
                                            ._長時間訪問看護加算 = True
                                        Else
                                            .長時間訪問看護加算 = False
                                        End If
                                        ._長時間訪問看護加算_回数 = int長時間訪問看護加算回数
                                        If int對象年齢 = ._長時間訪問看護加算_回数 Then
                                            flag_長時間訪問看護加算 = True
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    Else
                        '月初が週の最初の日で、前月からのスケジュールを含まなかった場合
                    End If

                    ' The week start comes from the month start when previous-month rows were
                    ' found, so those rows belong to the current week; otherwise it comes from the
                    ' visit's own date.
                    flag_複数名初日 = True
                    If flag前月同週必要 Then
                        dt週初日 = get週初日(dt月初)
                    Else
                        dt週初日 = get週初日(.サービス開始日時)
                    End If
                End If

                ' dt該当日 may still hold the last previous-month row's date, so the first visit can
                ' also pass here, which resets the per-day state.
                If dt該当日.Date <> .サービス開始日時.Date Then
                    flag_乳幼児加算 = False
                    flag_夜間早朝深夜加算 = False
                    flag_深夜加算 = False
                    flag_緊急訪問看護加算 = False
                    int同一日上限回数が複数か = 0
                    ' Previous-day cleanup: a visit keeps its multi-visit count only if it equals
                    ' the day's final count. Example: three nurse visits on a multi-visit day get
                    ' 1, 2 and 3; the final count is 3, so the first two are reset to 0.
                    For Each w月単位入り月間DBobj As c医療_月間DB_データ In fromList
                        ' 複数回訪問加算の該当日に２以上の差し替えが無かった時の為に、強制的にクリアしておく
                        If w月単位入り月間DBobj.サービス開始日時.Date > dt該当日.Date Then
                            Exit For
                        End If
                        If w月単位入り月間DBobj.サービス開始日時.Date = dt該当日.Date Then
                            If w月単位入り月間DBobj._複数回訪問加算_回数 <> int複数回訪問加算回数 Then w月単位入り月間DBobj._複数回訪問加算_回数 = 0
                        End If
                    Next

                    flag_看護体制強化加算Ⅱ = False
                    int同一日訪問回数 = 0
                    int複数回訪問加算回数 = 0

                    ' reset回数 must run while dt該当日 still holds the previous day, before it is
                    ' overwritten below.
                    counter複数回訪問.reset回数(fromList, dt該当日)
                    counter複数回訪問.initフラグと回数()

                    dt該当日 = .サービス開始日時
                    ' On a week change, only the weekly counters reset. Per-call counters (療養費Ⅲ,
                    ' 精神療養費Ⅳ, management-fee days) and the once-per-call flags are not reset here.
                    If dt週初日.Date <> get週初日(.サービス開始日時).Date Then
                        int基本療養費回数 = 0
                        flag_長時間訪問看護加算 = False
                        int長時間訪問看護加算回数 = 0
                        int複数名訪問看護算定回数 = 0
                        int精神科複数名訪問算定回数 = 0
                        int複数名訪問看護加算は週一回算定 = 0
                        dt週初日 = get週初日(.サービス開始日時)
                        Integer_精神科訪問看護基本療養費費_連続加算回数 = 0
                    End If
                End If

                ' Decides whether this visit may carry a basic fee. For staff "が", "褥" and "肛"
                ' only the first such visit in the call qualifies, because their flags never
                ' reset.
                flag_基本療養費Iに初回加算 = False
                If c医療_月間DB_データ.en療養費区分.療養費Ⅰ = w月間DBObj._療養費区分 OrElse
                   c医療_月間DB_データ.en療養費区分.療養費Ⅱ = w月間DBObj._療養費区分 OrElse
                   c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = w月間DBObj._療養費区分 OrElse
                   c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = w月間DBObj._療養費区分 OrElse
                   c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = w月間DBObj._療養費区分 Then

                    flag_基本療養費Iに初回加算 = True

                    If "が" = w月間DBObj.資格者区分 Then
                        If False = s合算_がん専門 Then
                            s合算_がん専門 = True
                        Else
                            flag_基本療養費Iに初回加算 = False
                        End If
                    End If
                    If "褥" = w月間DBObj.資格者区分 Then
                        If False = s合算_褥瘡処置 Then
                            s合算_褥瘡処置 = True
                        Else
                            flag_基本療養費Iに初回加算 = False
                        End If
                    End If
                    If "肛" = w月間DBObj.資格者区分 Then
                        If False = s合算_人工肛門ぼうこう管理 Then
                            s合算_人工肛門ぼうこう管理 = True
                        Else
                            flag_基本療養費Iに初回加算 = False
                        End If
                    End If
                End If

                ' 療養費Ⅲ and 精神療養費Ⅳ stay eligible while fewer than two have been counted in this
                ' call.
                If c医療_月間DB_データ.en療養費区分.療養費Ⅲ = w月間DBObj._療養費区分 Then
                    If int基本療養費Ⅲ回数 < int上限回数２ Then flag_基本療養費Iに初回加算 = True
                End If
                If c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ = w月間DBObj._療養費区分 Then
                    If int精神基本療養費Ⅳ回数 < int上限回数２ Then flag_基本療養費Iに初回加算 = True
                End If

                ' 同一日２回目以降を考慮した算定開始
                If flag_基本療養費Iに初回加算 Then
                    int同一日上限回数が複数か += 1
                    If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = w月間DBObj._療養費区分 Then
                        Integer_精神科訪問看護基本療養費費_連続加算回数 += 1
                    End If

                    ._回数 = 0
                    ' 精神療養費Ⅱ is absent from this list, so it never adds to the same-day visit
                    ' count used for multi-visit numbering.
                    If c医療_月間DB_データ.en療養費区分.療養費Ⅰ = w月間DBObj._療養費区分 OrElse
                       c医療_月間DB_データ.en療養費区分.療養費Ⅱ = w月間DBObj._療養費区分 OrElse
                       c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = w月間DBObj._療養費区分 OrElse
                       c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = w月間DBObj._療養費区分 Then
                        If "正" = w月間DBObj.資格者区分 OrElse
                           "理" = w月間DBObj.資格者区分 OrElse
                           "作" = w月間DBObj.資格者区分 OrElse
                           "准" = w月間DBObj.資格者区分 Then
                            int同一日訪問回数 += 1

                            If 1 = int同一日上限回数が複数か Then
                                int基本療養費回数 += 1
                                ._回数 = int基本療養費回数
                            Else
                                ._回数 = int基本療養費回数
                                flag_基本療養費Iに初回加算 = False
                            End If
                        End If
                    End If

                    If w月間DBObj.is精神基本療養費 Then
                        counter複数回訪問.count_精神科療養費_1日内の回数 += 1
                    End If
                End If

                '' 回数関係のクリア
                ._複数回訪問加算_回数 = 0

                ' The flag marks the day as a multi-visit day and stays set until the next day
                ' change, so later visits that day are numbered even without their own request.
                If .難病複数回訪問加算 Then
                    If c医療_月間DB_データ.en療養費区分.療養費Ⅰ = w月間DBObj._療養費区分 OrElse c医療_月間DB_データ.en療養費区分.療養費Ⅱ = w月間DBObj._療養費区分 Then
                        ' 難病等複数回訪問加算は療養費Ⅰ・Ⅱの場合のみ
                        flag_看護体制強化加算Ⅱ = True
                    End If
                End If

                ' The visit's number is the count of qualified same-day visits so far; only the
                ' last one keeps it after the day's cleanup.
                If flag_看護体制強化加算Ⅱ Then
                    '回数をセットすることで過剰算定を抑制
                    int複数回訪問加算回数 = int同一日訪問回数
                    ._複数回訪問加算_回数 = int複数回訪問加算回数
                End If

                counter複数回訪問.check加算有無(w月間DBObj)

                ' 算定結果のクリア
                ._特別地域訪問看護加算 = False
                ._緊急訪問看護加算 = False
                ._長時間訪問看護加算 = False
                ._長時間訪問看護加算_回数 = 0
                ._複数名訪問看護加算 = ""
                ._訪問看護管理療養費_回数 = 0
                ._２４時間体制加算_区分 = 0
                ._特別管理加算_区分 = 0
                ._退院時共同指導加算_区分 = 0
                ._特別管理指導加算_区分 = 0
                ._在宅患者連携指導加算 = False
                ._基本療養費算定 = False
                ._退院支援指導加算 = False
                ._Is算定OK_医療_日数制限 = True

                ._基本療養費Ⅲ_回数 = 0
                ._精神基本療養費Ⅳ_回数 = 0

                ._精神科重症患者早期集中支援管理連携加算 = False
                ._看護介護職員連携強化加算 = False

                ' 2020/04/09 ADD 新規追加
                ._複数回訪問_同一建物区分 = 0
                ._複数名訪問_同一建物区分 = 0
                ' Building categories are copied only for service months from April 2020; earlier
                ' visits keep 0.
                If FCLib.fc.d日付関係.西暦YM_Int(w月間DBObj.サービス開始日時) >= 202004 Then
                    ._複数回訪問_同一建物区分 = FCLib.fc.ToInt(w月間DBObj.複数回訪問_同一建物区分, False)
                    ._複数名訪問_同一建物区分 = FCLib.fc.ToInt(w月間DBObj.複数名訪問_同一建物区分, False)
                End If

                Select Case w月間DBObj._療養費区分
                    Case c医療_月間DB_データ.en療養費区分.未指定

                    Case c医療_月間DB_データ.en療養費区分.情報提供療養費

                        Select Case w月間DBObj.訪問看護情報提供療養費_区分
                            Case "2"

                                ' From April 2020 every "2" document claims; before then only the
                                ' first in the call does.
                                If FCLib.fc.d日付関係.西暦YM_Int(w月間DBObj.サービス開始日時) >= 202004 OrElse ' 2020/04/09 情報提供区別撤廃
                                   False = 情報提供療養費情報提供書区分２ Then
                                    情報提供療養費情報提供書区分２ = True
                                    ._基本療養費算定 = True
                                End If


                            Case "3"
                                If False = 情報提供療養費情報提供書区分３ Then
                                    情報提供療養費情報提供書区分３ = True
                                    ._基本療養費算定 = True
                                End If

                            ' Any value other than "2" or "3" is treated as the first category,
                            ' and only its first occurrence claims.
                            Case Else
                                If False = 情報提供療養費情報提供書区分１ Then
                                    情報提供療養費情報提供書区分１ = True
                                    ._基本療養費算定 = True
                                End If
                        End Select

                    Case c医療_月間DB_データ.en療養費区分.ターミナルケア療養費
                        If False = flag_ターミナルケア療養費 Then
                            flag_ターミナルケア療養費 = True
                            ._基本療養費算定 = True
                        End If

                    Case c医療_月間DB_データ.en療養費区分.退院支援指導加算
                        ._退院支援指導加算 = True

                    Case c医療_月間DB_データ.en療養費区分.緊急訪問看護加算, c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算
                        ._緊急訪問看護加算 = True

                    Case c医療_月間DB_データ.en療養費区分.管理療養費
                        ' A standalone management-fee row follows the same limits as the basic-fee
                        ' path below: first eligible visit of the day, under the month's day cap.
                        If int同一日上限回数が複数か <= 1 Then
                            If iInteger_月間最大算定数 > intCounter_最大日数 Then

                                If ._Is算定OK_医療_日数制限 Then
                                    intCounter_最大日数 = intCounter_最大日数 + 1

                                    ' With the month flag set, the first counted day jumps to 2,
                                    ' so counts run 2, 3, 4 and so on; the cap still compares
                                    ' against the days in the month.
                                    If fromListM.is訪問看護管理療養費をすべて２回以上で算定 And
                                       1 = intCounter_最大日数 Then
                                        intCounter_最大日数 += 1
                                    End If
                                    ._訪問看護管理療養費_回数 = intCounter_最大日数
                                End If
                            End If
                        End If

                    Case Else
                        ' Only visits still eligible after the same-day check claim the basic fee
                        ' and the add-ons tied to it.
                        If flag_基本療養費Iに初回加算 Then
                            ._基本療養費算定 = True
                            ._特別地域訪問看護加算 = fromListM.特記事項４_特地

                            If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = w月間DBObj._療養費区分 Then
                                ' The fourth or later 精神療養費Ⅱ in a week is marked not OK, which
                                ' suppresses the additions below.
                                If int未就学児の就学状況が園児である場合 < Integer_精神科訪問看護基本療養費費_連続加算回数 Then
                                    ._Is算定OK_医療_日数制限 = False
                                End If
                            End If

                            If c医療_月間DB_データ.en療養費区分.療養費Ⅲ = w月間DBObj._療養費区分 OrElse
                               c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ = w月間DBObj._療養費区分 Then
                                '療養費Ⅲ・精神療養費Ⅳは管理療養費の算定対象外
                            Else
                                ' 精神療養費Ⅱ earns the management fee whatever the staff type; other
                                ' categories need staff "正", "理", "作" or "准".
                                If "正" = w月間DBObj.資格者区分 OrElse
                                   "理" = w月間DBObj.資格者区分 OrElse
                                   "作" = w月間DBObj.資格者区分 OrElse
                                   "准" = w月間DBObj.資格者区分 OrElse
                                   c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = w月間DBObj._療養費区分 Then
                                    If int同一日上限回数が複数か <= 1 Then
                                        If iInteger_月間最大算定数 > intCounter_最大日数 Then

                                            If ._Is算定OK_医療_日数制限 Then
                                                intCounter_最大日数 = intCounter_最大日数 + 1
                                                If fromListM.is訪問看護管理療養費をすべて２回以上で算定 And
                                                   1 = intCounter_最大日数 Then
                                                    intCounter_最大日数 += 1
                                                End If
                                                ._訪問看護管理療養費_回数 = intCounter_最大日数
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' Granted at most once per call, on the first eligible visit with a
                            ' positive value.
                            If False = flag_精神科重症患者早期集中支援管理連携加算 Then
                                If (FCLib.fc.ToInt(.精神科重症患者早期集中支援管理連携加算, False) > 0) Then
                                    ._精神科重症患者早期集中支援管理連携加算 = True
                                    flag_精神科重症患者早期集中支援管理連携加算 = True
                                End If
                            End If

                        End If

                        ' Runs whether or not the visit was eligible: the first two 療養費Ⅲ (or
                        ' 精神療養費Ⅳ) in the call are numbered, and the third and later are marked not
                        ' OK.
                        If c医療_月間DB_データ.en療養費区分.療養費Ⅲ = w月間DBObj._療養費区分 Then
                            If int上限回数２ > int基本療養費Ⅲ回数 Then
                                int基本療養費Ⅲ回数 = int基本療養費Ⅲ回数 + 1
                                ._基本療養費Ⅲ_回数 = int基本療養費Ⅲ回数
                            Else
                                ._Is算定OK_医療_日数制限 = False
                            End If

                        ElseIf c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ = w月間DBObj._療養費区分 Then
                            If int上限回数２ > int精神基本療養費Ⅳ回数 Then
                                int精神基本療養費Ⅳ回数 = int精神基本療養費Ⅳ回数 + 1
                                ._精神基本療養費Ⅳ_回数 = int精神基本療養費Ⅳ回数
                            Else
                                ._Is算定OK_医療_日数制限 = False
                            End If
                        Else

                            ' The remaining additions apply only to visits still marked OK. Those
                            ' guarded by a flag are granted once per call, because those flags
                            ' never reset inside the loop.
                            If ._Is算定OK_医療_日数制限 Then
                                If Not flag_特別管理加算書類交付 Then
                                    ' Only values 2 and 3 claim, on the first visit that carries
                                    ' one.
                                    If 2 = FCLib.fc.ToInt(.特別管理加算, False) Or 3 = FCLib.fc.ToInt(.特別管理加算, False) Then
                                        ._特別管理加算_区分 = FCLib.fc.ToInt(.特別管理加算, False)
                                        flag_特別管理加算書類交付 = True
                                    End If
                                End If

                                If Not flag_退院時共同指導加算書類交付 Then
                                    If 2 = FCLib.fc.ToInt(.退院時共同指導加算, False) Or 3 = FCLib.fc.ToInt(.退院時共同指導加算, False) Then
                                        ._退院時共同指導加算_区分 = FCLib.fc.ToInt(.退院時共同指導加算, False)
                                        flag_退院時共同指導加算書類交付 = True
                                        ' 退院時共同指導加算Ⅱ・Ⅲに係る特別管理指導加算

                                        If Not flag_特別管理指導加算 Then
                                            If .特別管理指導加算 Then
                                                ' The special management guidance category copies
                                                ' the discharge joint guidance value (2 or 3), not a
                                                ' value of its own.
                                                ._特別管理指導加算_区分 = FCLib.fc.ToInt(.退院時共同指導加算, False)
                                                flag_特別管理指導加算 = True
                                            End If
                                        End If
                                    End If
                                End If

                                If .退院支援指導加算 Then
                                    ._退院支援指導加算 = .退院支援指導加算
                                End If

                                If Not flag_在宅患者連携指導加算 Then
                                    If .在宅患者連携指導加算 Then
                                        ._在宅患者連携指導加算 = .在宅患者連携指導加算
                                        flag_在宅患者連携指導加算 = True
                                    End If
                                End If

                                ' At most two emergency conference additions per call.
                                If int上限回数２ > int在宅患者緊急時等カンファレンス加算回数 Then
                                    If .在宅患者緊急時カンファレンス加算 Then
                                        int在宅患者緊急時等カンファレンス加算回数 += 1
                                        ._在宅患者緊急時カンファレンス加算 = .在宅患者緊急時カンファレンス加算
                                    End If
                                End If

                                If Not flag_看護体制強化加算 Then
                                    If 2 = FCLib.fc.ToInt(.体制加算_２４時間, False) Or 3 = FCLib.fc.ToInt(.体制加算_２４時間, False) Then
                                        ._２４時間体制加算_区分 = FCLib.fc.ToInt(.体制加算_２４時間, False)
                                        flag_看護体制強化加算 = True
                                    End If
                                End If
                                If Not flag_介護職員連携強化加算 Then
                                    If .看護介護職員連携強化加算 Then
                                        ._看護介護職員連携強化加算 = .看護介護職員連携強化加算
                                        flag_介護職員連携強化加算 = True
                                    End If
                                End If


                                If "正" = w月間DBObj.資格者区分 OrElse
                                   "理" = w月間DBObj.資格者区分 OrElse
                                   "作" = w月間DBObj.資格者区分 OrElse
                                   "准" = w月間DBObj.資格者区分 Then
                                    ' The night/early-morning, late-night and emergency flags
                                    ' reset at each day change, so each is granted once per day.
                                    If Not flag_夜間早朝深夜加算 Then
                                        If .夜間早朝加算 Then
                                            ._夜間早朝加算 = True
                                            flag_夜間早朝深夜加算 = True
                                        End If
                                    End If

                                    If Not flag_深夜加算 Then
                                        If .深夜加算 Then
                                            ._深夜加算 = True
                                            flag_深夜加算 = True
                                        End If
                                    End If

                                    '緊急訪問看護加算
                                    If Not flag_緊急訪問看護加算 Then
                                        If .緊急訪問看護加算 Then
                                            ._緊急訪問看護加算 = True
                                            flag_緊急訪問看護加算 = True
                                        End If
                                    End If


                                    ' Example: for an adult, the first long visit of the week
                                    ' gives 1 > 0, so it is granted and the count becomes 1. That
                                    ' equals the limit, so the flag blocks the rest of the week; a
                                    ' client under 15 can claim three.
                                    If Not flag_長時間訪問看護加算 Then
                                        If .長時間訪問看護加算 Then
                                            Dim int對象年齢 As Integer = 1
                                            If 15 > FCLib.fc.d日付関係.年齢(生年月日, w月間DBObj.サービス開始日時) Then
                                                int對象年齢 = int未就学児の就学状況が園児である場合
                                            End If
                                            If int對象年齢 > int長時間訪問看護加算回数 Then
                                                ._長時間訪問看護加算 = True
                                                int長時間訪問看護加算回数 += 1
                                            Else
                                                .長時間訪問看護加算 = False
                                            End If
                                            ._長時間訪問看護加算_回数 = int長時間訪問看護加算回数
                                            If int對象年齢 = ._長時間訪問看護加算_回数 Then
                                                flag_長時間訪問看護加算 = True
                                            End If
                                        End If
                                    End If

                                    '複数名訪問看護加算・乳幼児加算
                                    If (c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = w月間DBObj._療養費区分 OrElse
                                        c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = w月間DBObj._療養費区分) AndAlso
                                       30 >= w月間DBObj._Minute提供時間 Then

                                        '30分以下であれば発生しない
                                    Else
                                        ' Same weekly caps as in the previous-month replay; the
                                        ' shared counters make the limit span both months.
                                        If "" <> w月間DBObj.複数名訪問看護加算 Then
                                            ._複数名訪問看護加算 = w月間DBObj.複数名訪問看護加算
                                            If w月間DBObj.is精神基本療養費 Then
                                                Select Case w月間DBObj.複数名訪問看護加算
                                                    Case "補", "精"
                                                        If int精神科複数名訪問算定回数 < 1 Then
                                                            ._複数名訪問看護加算 = w月間DBObj.複数名訪問看護加算
                                                            int精神科複数名訪問算定回数 += 1
                                                            ._複数名訪問看護加算_回数 = int精神科複数名訪問算定回数
                                                        Else
                                                            ._複数名訪問看護加算 = ""
                                                        End If
                                                End Select

                                            Else
                                                Select Case w月間DBObj.複数名訪問看護加算
                                                    Case "正", "理", "准"
                                                        If int複数名訪問看護算定回数 < 1 Then
                                                            ._複数名訪問看護加算 = w月間DBObj.複数名訪問看護加算
                                                            int複数名訪問看護算定回数 += 1
                                                            ._複数名訪問看護加算_回数 = int複数名訪問看護算定回数
                                                        Else
                                                            ._複数名訪問看護加算 = ""
                                                        End If

                                                    Case "補"
                                                        If int複数名訪問看護加算は週一回算定 < 3 Then
                                                            ._複数名訪問看護加算 = w月間DBObj.複数名訪問看護加算
                                                            int複数名訪問看護加算は週一回算定 += 1
                                                            ._複数名訪問看護加算_回数 = int複数名訪問看護加算は週一回算定
                                                        Else
                                                            ._複数名訪問看護加算 = ""
                                                        End If
                                                End Select

                                            End If
                                        End If

                                        ' The infant addition applies only to 療養費Ⅰ/Ⅱ, once per
                                        ' day.
                                        If c医療_月間DB_データ.en療養費区分.療養費Ⅰ = w月間DBObj._療養費区分 OrElse
                                           c医療_月間DB_データ.en療養費区分.療養費Ⅱ = w月間DBObj._療養費区分 Then
                                            If False = flag_乳幼児加算 Then
                                                If .乳幼児加算 Then
                                                    ._乳幼児加算 = True
                                                    flag_乳幼児加算 = True
                                                End If
                                            End If
                                        End If

                                    End If

                                End If

                            End If
                        End If
                End Select

                Dim strDebug書式 As String = "精神科複数回訪問加算-Is基本療養費:{0} 療養費:{1} {2} 回/日:{3} 複数回数:{4} カウンター数:{5}"
                Debug.Print(String.Format(strDebug書式, flag_基本療養費Iに初回加算, ._aDebug, ._療養費区分, ._精神科複数回訪問加算_回数, counter複数回訪問.count_精神科療養費_1日内の回数, counter複数回訪問.count_精神科複数回訪問))
            End With
        Next

        ' The in-loop cleanup only runs on a day change, so the last day's multi-visit counts are
        ' settled here.
        For Each w月間DBobj As c医療_月間DB_データ In fromList
            If w月間DBobj.サービス開始日時.Date > dt該当日.Date Then
                Exit For
            End If

            If w月間DBobj.サービス開始日時.Date = dt該当日.Date Then
                If w月間DBobj._複数回訪問加算_回数 <> int複数回訪問加算回数 Then w月間DBobj._複数回訪問加算_回数 = 0
            End If
        Next

        ' 複数回訪問入りのデータ数を保有するため.
        counter複数回訪問.reset回数(fromList, dt該当日)

        ' This must follow the loop because it reads the _複数名訪問看護加算 values set above.
        Call count複数名訪問看護加算_1日内の回数(fromList)

    End Sub


    Private Sub count複数名訪問看護加算_1日内の回数(ByRef i月間スケジュールList As List(Of c医療_月間DB_データ))

        ' Only visits starting at 18:00 or later or before 08:00 are grouped, by day together with
        ' FK_メイン. Within a group the visits are numbered in start-time order: "1", "2", and "3" for the
        ' third and later ones (get複数名訪問加算コードby回数_* picks the code by it).
        For Each grp In i月間スケジュールList.Where(Function(lp1) Is複数名訪問看護加算_対象事業所の場合(lp1)) _
            .Where(Function(lp1) lp1.サービス開始日時.Hour >= 18 OrElse 8 > lp1.サービス開始日時.Hour) _
            .GroupBy(Function(lp1) New With {Key .日 = lp1.サービス開始日時.Date, Key .FK_メイン = lp1.FK_メイン}).ToList
            ' The numbering restarts for each day and FK_メイン group. Example: four night visits get
            ' "1", "2", "3", "3"; visits outside those hours are left unchanged.
            Dim n As Integer = 0
            For Each v As c医療_月間DB_データ In grp.OrderBy(Function(x) x.サービス開始日時)
                n += 1
                v._複数名訪問看護加算_1日内回数 = CStr(Math.Min(n, 3))
            Next
        Next

    End Sub


    ''' <summary>True for a visit that claims the multi-person visiting addition (複数名訪問看護加算).</summary>
    Private Shared Function Is複数名訪問看護加算_対象事業所の場合(ByVal i As c医療_月間DB_データ) As Boolean
        ' Both null and empty codes give False, so only visits granted the addition by the main
        ' method are numbered.
        Return i IsNot Nothing AndAlso Not String.IsNullOrEmpty(i._複数名訪問看護加算)
    End Function

    Public Function Make訪問看護医療スケジュール_リスト追加(ByVal i月単位Obj As c医療_請求_月単位情報, ByVal iスケジュールObj As c医療_月間DB_データ, ByVal isプランor実績 As FCLib.en.プランまたは実績) As Boolean

        ' A service type of 0 is replaced with 3 before the billing object is built.
        Dim int対象サービス種類 As Integer = FCLib.fc.ToInt(iスケジュールObj.対象_サービス種類, False)
        Dim str更新キー As String = iスケジュールObj.更新キー
        ' The office is taken from the cached own-office list for service kind 13.
        Dim strFK_事業所 As String = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13)
        Dim w事業所Cash As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(strFK_事業所)
        Dim dt開始 As Date = iスケジュールObj.サービス開始日時
        Dim dt終了 As Date = iスケジュールObj.サービス終了日時
        Dim strサービスコード As String = iスケジュールObj.対象_サービスコード
        Dim int単位数 As Integer = 0
        Dim int回数 As Integer = 0
        Dim int日付 As Integer = FCLib.fc.d日付関係.日付D_Int(dt開始)

        Dim w月間DBリスト As List(Of c医療_月間DB_データ) = DB月間予定_リスト
        If isプランor実績 = FCLib.en.プランまたは実績.実績 Then w月間DBリスト = DB月間実績_リスト

        Dim w請求Obj As c請求_基本 = Nothing
        If 0 = int対象サービス種類 Then int対象サービス種類 = 3

        ' The function-strengthening category is copied to every record in the chosen plan or
        ' actual list, not only to iスケジュールObj.
        For Each w月間DBObj As c医療_月間DB_データ In w月間DBリスト
            w月間DBObj._機能強化型_区分 = i月単位Obj.機能強化型訪問看護管理療養費_区分
        Next

        ' Apart from type, key, office, public-expense list and times, the constructor gets blank
        ' or minimum values; the schedule record itself is passed last.
        w請求Obj = New c月間スケジュール13_訪問看護(int対象サービス種類, False, str更新キー, w事業所Cash, 公費リスト, dt開始, dt終了, en.訪問看護_時間帯区分.なし,
                                                "", "", "", Date.MinValue,
                                                "", "", "", "", "", "", "", "", "", "", "",
                                                0, Date.MinValue, "", 0, Date.MinValue, "", "", False, False,
                                                "", "", "", "", "", "",
                                                Date.MinValue, Integer.MinValue, iスケジュールObj)

        If isプランor実績 = FCLib.en.プランまたは実績.プラン Then
            予定_月間スケジュールリスト.Add(w請求Obj)
        Else
            実績_月間スケジュールリスト.Add(w請求Obj)
        End If

        ' The result is always True.
        Return True
    End Function


    ''' <summary>
    ''' Steps back one day at a time until the weekday matches str起算曜日. Example: if the start
    ''' weekday is Sunday, a Wednesday returns the preceding Sunday, and a Sunday returns itself.
    ''' </summary>
    Public Function get週初日(ByVal i基準日 As Date) As Date
        Dim dt対象日 As Date = i基準日
        Do
            If str起算曜日 = FCLib.fc.d日付関係.曜日_String(dt対象日) Then
                Exit Do
            End If
            dt対象日 = FCLib.fc.d日付関係.翌日または前日(dt対象日, -1)
        Loop
        Return dt対象日
    End Function


    ''' <summary>
    ''' Returns True when no day from targetDate back to the 1st falls on the start weekday, so the
    ''' week began in the previous month. Example: with weeks starting on Monday, a 3rd that is a
    ''' Wednesday finds Monday the 1st and returns False; if the 1st is a Tuesday, none matches and
    ''' the result is True.
    ''' </summary>
    Public Function is前月同週スケジュールの検索必要(ByVal targetDate As Date) As Boolean
        ' From the 7th on, the days checked span a full week and always contain the start weekday,
        ' so only the earliest days can return True.
        If targetDate.Day <= 8 Then
            Dim int開始 As Integer = 0
            Dim dt対象日 As Date
            For intI As Integer = int開始 To targetDate.Day - 1
                dt対象日 = targetDate.AddDays(-intI)
                If FCLib.fc.d日付関係.曜日_String(dt対象日) = str起算曜日 Then Return False
            Next
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
