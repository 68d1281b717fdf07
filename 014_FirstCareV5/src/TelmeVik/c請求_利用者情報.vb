' Computes, for one billed user, how much of the services outside the monthly benefit limit falls
' after the point where in-limit usage reaches that limit, and moves those counts and units into
' the excess fields of the detail rows and total rows passed in. s_Calc支給限度対象外加算_超過分 handles one
' unit-management record in three passes: it collects the out-of-limit rows and the earliest
' service day, walks the month day by day to find the day the limit is crossed, and then rewrites
' the matching detail rows and total rows. s_Calc_総合事業独自定率定額_支給限度対象外_超過 handles 総合事業 独自定率/定額 rows
' separately, working from an excess count stored on the unit-management record. Both methods
' change io別表_明細行リスト, io合計行リスト and the unit-management records in place, so callers see the
' results through those shared objects. The remaining members build print sort keys and answer
' small questions about the unit-management list.
Option Strict Off
Imports FirstCareV5
Imports System.Linq
Imports FCLib
    Partial Public Class c請求_利用者情報
        '----------------------------------------------------

        'i制限給付値:1ヶ月の支給限度の単位数 NULLの場合は単位数管理データの支給限度内単位数を使って計算します
        Private Sub s_Calc支給限度対象外加算_超過分(ByVal i月間DBスケジュール_リスト As List(Of c月間DB_データ), ByVal i提供票リスト As List(Of c請求_基本), ByVal io別表_明細行リスト As List(Of c請求_基本), ByVal io合計行リスト As List(Of c請求_基本), ByVal i単位数管理データ As c単位数管理DB_データ, ByVal i公費リスト As List(Of c請求_公費情報), ByVal i制限給付値 As Integer)
            ' The parameter is copied so a null limit can be replaced by a default. The default is
            ' TERMINAL_ONLY_SEIGENKYUFU_TANISU when any detail row of the same service kind is
            ' Isターミナルケア加算のみ算定; otherwise it is the record's 単位数_支給限度内単位数.
            Dim int制限給付値 As Integer = i制限給付値
            If isNullInt(int制限給付値) Then
                Dim bHas = False
                For Each c儀 In io別表_明細行リスト
                    ' Only the first two characters of the service kind are compared, so rows
                    ' whose codes share that prefix count as the same kind. The same rule is used
                    ' throughout this method.
                    If Mid(c儀.サービス種類, 1, 2) = Mid(i単位数管理データ.サービス種類コード, 1, 2) Then
                        If c儀.Isターミナルケア加算のみ算定 Then
                            bHas = True
                            Exit For
                        End If
                    End If
                Next
                If bHas Then
                    int制限給付値 = TERMINAL_ONLY_SEIGENKYUFU_TANISU
                Else
                    int制限給付値 = i単位数管理データ.単位数_支給限度内単位数
                End If
            End If
            fc._Assert(int制限給付値 <> Integer.MinValue, "制限給付値がNULL")
            ' The unit-management record must belong to the billing month (請求年月_月初 as a YM
            ' integer). The day loops below take their month length from this record's 年月.
            fc._Assert(i単位数管理データ.年月 = fc.d日付関係.西暦YM_Int(請求年月_月初), "年月不一致！" & i単位数管理データ.年月)
            Dim int単位数累計 As Integer = 0
            Dim l支給限度対象外list As New List(Of c請求_基本)
            Dim intサービス日累計 As Integer = 0
            ' i月末 is the last day number of the record's month, for example 30 or 31, and bounds
            ' every day loop below.
            Dim i月末 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(i単位数管理データ.年月))
            ' First pass over the provision rows. Out-of-limit rows of the same kind and office go
            ' into l支給限度対象外list. For detail rows, the earliest day with any service across all
            ' rows is kept in intサービス日累計, where 0 means no day has been found yet.
            For Each c儀 In i提供票リスト
                With c儀
                    If .Is居宅療養管理指導行 Then Continue For

                    '保険外サービスは処理しない
                    If c儀.Is保険外サービス Then
                        Continue For
                    End If
                    If .Is30日超スケジュール Then Continue For

                    If .is総合事業_独自定率 OrElse .is総合事業_独自定額 Then Continue For
                    'サービス事業所検索
                    If Mid(.サービス種類, 1, 2) <> Mid(i単位数管理データ.サービス種類コード, 1, 2) Then Continue For
                    ' The office is resolved from the record's FK through Get_サービス事業所情報_PK_Key and
                    ' compared by 事業所番号, so rows from another office of the same kind are ignored.
                    If .事業所番号 <> Get_サービス事業所情報_PK_Key(i単位数管理データ.FK_サービス提供事業所番号).事業所番号 Then Continue For

                    If .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 OrElse .Is特地加算行や中山間地域行 OrElse .Is同一建物減算1or2行 Then Continue For
                    ' Out-of-limit rows are collected and then skipped, so they never affect the
                    ' earliest service day.
                    If .Is限度基準対象外_データ AndAlso Not .is総合事業_独自定率 AndAlso Not .is総合事業_独自定額 Then  '項目行＆ターミナルケア加算ともに
                        l支給限度対象外list.Add(c儀)
                        Continue For
                    End If
                    If .Isオプション行 Then Continue For
                    If .Is夜間訪問_基本_スケジュール Then Continue For
                    If .Is明細行 Then
                        ' Slot 8 of サービス日 is the count used here. The scan stops at this row's
                        ' first day with a positive count. Across rows the minimum is kept; for
                        ' example, rows starting on day 5 and day 3 leave 3.
                        For i日付 As Integer = 1 To i月末
                            'サービスがあった一番最初の日付を取得
                            If 0 < .日付リスト.サービス日(8, i日付) Then
                                If 0 = intサービス日累計 Then
                                    intサービス日累計 = i日付
                                Else
                                    If i日付 < intサービス日累計 Then intサービス日累計 = i日付
                                End If
                                Exit For
                            End If
                        Next
                    End If
                End With
            Next
            ' With no out-of-limit rows there is nothing to split, and no row or total is touched.
            If l支給限度対象外list.Count = 0 Then '超過分は一件もなし、何もせず即終了
            Else
                If intサービス日累計 = 0 Then intサービス日累計 = 1 'これの意味は、単位数管理実績データが無い場合は全日1日と同じ
                ' This stays at Integer.MinValue, treated as null by isNullInt, unless the limit
                ' is crossed. A null value means the update block further down is skipped
                ' entirely.
                Dim i超過起算日 As Integer = Integer.MinValue
                '*******************************************************************************'
                Dim i限度額まで残り単位数 As Integer = 0
                Dim i超過累計回数 As Integer = 0

                Dim i計算用単位数 As Integer = 0
                Dim i計算用日数 As Integer
                ' A limit of 0 means every out-of-limit service is excess from the start. The
                ' value 0 is later read as the whole-month case.
                If 0 = int制限給付値 Then '支給限度外サービスだが、一円も支給限度額がない場合は、初日から超過となっている
                    i超過起算日 = 0
                Else '限度額の中で
                    Dim bいじょうあり = False
                    ' Walks each day from the earliest service day to the month end. For each day
                    ' it totals units per occurrence slot, then checks whether the running total
                    ' crosses the limit inside that day.
                    For i計算日付 As Integer = intサービス日累計 To i月末
                        ' The array is re-created every day and indexed by n回目 - 1, so it has 101
                        ' slots. n回目 values from 1 to 101 fit; a larger value would raise
                        ' IndexOutOfRangeException at the accumulation step.
                        Dim i計算用単位数_日別(100) As Integer
                        ' This is set from a co-living detail row and added to the base total for
                        ' each slot check on the same day. It is never added into int単位数累計.
                        Dim i公費_単位数 As Integer = 0
                        For Each cg In i提供票リスト
                            If cg.is総合事業_独自定率 OrElse cg.is総合事業_独自定額 Then Continue For
                            '一方 区分支給限度基準対象内のデータの場合、サービス種類、サービス事業所とも、単位数管理実績データの対象と同一でなければならない
                            'サービス事業所検索
                            If Mid(cg.サービス種類, 1, 2) <> Mid(i単位数管理データ.サービス種類コード, 1, 2) Then Continue For
                            If cg.事業所番号 <> Get_サービス事業所情報_PK_Key(i単位数管理データ.FK_サービス提供事業所番号).事業所番号 Then Continue For

                            If cg.Is限度基準対象外_データ Then Continue For
                            If cg.Is30日超スケジュール Then Continue For
                            If cg.Is共生型行 Then Continue For

                            '月途中で支給限度対象内サービスがあらわれる場合、 その時点で以降すべて超過起算日から超過と判定する
                            If cg.Isオプション行 Then
                            Else
                                ' Any non-option in-limit row billed per month or once a month,
                                ' other than the 夜間訪問 basic row, sets bいじょうあり. After the first
                                ' day's inner loop this aborts the whole search and leaves no
                                ' excess start day.
                                If cg.算定単位 = en.スケジュール_算定単位.一月につき OrElse cg.算定単位 = en.スケジュール_算定単位.月1回限度 Then
                                    If cg.Is夜間訪問_基本_スケジュール Then
                                    Else
                                        bいじょうあり = True
                                    End If

                                End If
                            End If
                            ' Monthly rows are counted only on the first computation day, so their
                            ' units enter the running total once and not on every day.
                            If cg.算定単位 = en.スケジュール_算定単位.一月につき OrElse cg.算定単位 = en.スケジュール_算定単位.月1回限度 Then
                                If i計算日付 = intサービス日累計 Then
                                Else
                                    'サービス単位数に限らず月単位の場合
                                    Continue For
                                End If
                            End If

                            ' i単価 is the day's count from slot 8 and not a price. A positive value
                            ' is what lets the row contribute for that day.
                            Dim i単価 As Integer = cg.日付リスト.サービス日(8, i計算日付)
                            Dim b月単位サービスリセットあり As Boolean = False
                            ' If an option row billed monthly has no count on the first day, the
                            ' scan moves forward to the first day that has one. That count is used
                            ' and the row is flagged so it is treated as occurrence 1 with
                            ' 月単位の算定時の回数.
                            If i計算日付 = intサービス日累計 AndAlso i単価 = 0 AndAlso cg.Isオプション行 Then
                                If cg.算定単位 = en.スケジュール_算定単位.一月につき OrElse cg.算定単位 = en.スケジュール_算定単位.月1回限度 Then
                                    For 計算日付 As Integer = intサービス日累計 To i月末 '初めてサービスがあった日の回数を適用
                                        If cg.日付リスト.サービス日(8, 計算日付) > 0 Then
                                            i単価 = cg.日付リスト.サービス日(8, 計算日付)
                                            b月単位サービスリセットあり = True
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If

                            If cg.Is夜間訪問_基本_スケジュール Then
                            Else
                                '公費もサービスありの場合
                                If cg.公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更) < cg.公費含む回数(8) Then
                                    Dim i累計回数 As Integer = 0
                                    For i遡り日付 As Integer = i計算日付 To 1 Step -1
                                        Dim i当日回数 As Integer = cg.日付リスト.サービス日(8, i遡り日付)
                                        i累計回数 += i当日回数
                                    Next
                                    If cg.公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更) < i累計回数 Then
                                        i単価 = 0 '単価はクリア
                                    End If
                                End If
                            End If

                            If 0 < i単価 Then
                                ' The lookup time is today's date combined with the row's start
                                ' time, or the parent row's start time when 親データ is set.
                                ' Get指定日のスケジュールのn回目m回 uses it to return the occurrence number n回目
                                ' and the multiplier m回.
                                Dim dt As Date = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(cg.サービス開始_日時, i計算日付)) & " " & fc.d日付関係.時間HM(cg.サービス開始_日時, False))
                                If Not cg.親データ Is Nothing Then
                                    dt = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(cg.親データ.サービス開始_日時, i計算日付)) & " " & fc.d日付関係.時間HM(cg.親データ.サービス開始_日時, False))
                                End If
                                Dim c計算用 As c月間DB_データ.c指定日のスケジュールのn回目m回 = c月間DB_データ.Get指定日のスケジュールのn回目m回(i月間DBスケジュール_リスト,
                                                                                              cg.サービス種類, cg.FK_事業所, dt, cg.サービスコード)
                                ' For 療養食加算 rows the multiplier is replaced by the day's count.
                                If cg.Is短期系_療養食加算 Then
                                    c計算用.m回 = i単価
                                End If

                                ' 退院時共同指導加算 is counted only at its first occurrence, using
                                ' 月単位の算定時の回数. Later occurrences get a multiplier of 0.
                                If Not cg.Is退院時共同指導加算行 Then
                                Else
                                    If 1 = c計算用.n回目 Then
                                        c計算用.m回 = cg.月単位の算定時の回数
                                    Else
                                        c計算用.m回 = 0
                                    End If
                                End If
                                If b月単位サービスリセットあり Then
                                    c計算用.m回 = cg.月単位の算定時の回数
                                    c計算用.n回目 = 1
                                End If

                                ' 割引後単位数 replaces サービス単位数 whenever it is positive. The same rule
                                ' is applied to the out-of-limit rows below.
                                Dim i当該サービス単位数 As Integer = cg.サービス単位数
                                If 0 < cg.割引後単位数 Then i当該サービス単位数 = cg.割引後単位数

                                '公費分単位
                                If fc.ToInt(cg._s共生型, False) >= 2 Then
                                    Dim cb = io別表_明細行リスト.Where(Function(x) x._同行カウント = cg._s共生型 AndAlso x.保険者種類 = "01").FirstOrDefault
                                    If cb IsNot Nothing Then
                                        i公費_単位数 = cb.公費含むサービス単位数_金額(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更)
                                    End If

                                End If
                                ' An occurrence number of 0 means the row could not be placed
                                ' among the day's schedules. It is asserted, written to the log
                                ' with the user and service details, and left out of the totals.
                                If c計算用.n回目 = 0 Then
                                    fc._Assert(False, "超過回数設定時データエラー！")
                                    PropLog.WriteTextLog(
                                        String.Format(
                                        "超過分算定時データ矛盾 0回目 {0}({1}) {2}-{3} {4}:{5}",
                                        氏名, FK_利用者,
                                        fc.d日付関係.和暦YMD(cg.サービス開始_日時, False) & " " & fc.d日付関係.時間HM(cg.サービス開始_日時, False),
                                        fc.d日付関係.時間HM(cg.サービス終了_日時, False),
                                        cg.サービスコード,
                                        cg.サービス名称))

                                Else
                                    ' Adds multiplier × units into the occurrence slot. For
                                    ' example, two rows at occurrence 1 with m回 1 and 300 and 200
                                    ' units give slot 0 a total of 500.
                                    i計算用単位数_日別(c計算用.n回目 - 1) += c計算用.m回 * i当該サービス単位数
                                End If
                            End If
                        Next
                        If bいじょうあり Then 'ここの時点で本来の限度額に対して超過する項目が有るので当月超過は無し
                            i超過起算日 = Integer.MinValue
                            Exit For
                        End If

                        '限度額判定　累計単位数が制限給付値に達するｎ回目を求める
                        For i1日単位数 As Integer = 0 To i計算用単位数_日別.Length - 1
                            Dim i当日までの累計単位数 As Integer = int単位数累計
                            If 0 <> i公費_単位数 Then
                                i当日までの累計単位数 += i公費_単位数
                            End If
                            If i当日までの累計単位数 < int制限給付値 AndAlso int制限給付値 <= i当日までの累計単位数 + i計算用単位数_日別(i1日単位数) Then
                                ' Only the first crossing sets the start day, so later days cannot
                                ' move it.
                                If isNullInt(i超過起算日) Then
                                    i超過起算日 = i計算日付
                                End If

                                ' Counts the later slots on the crossing day that still have
                                ' units, and records the first of them as a 1-based number. If
                                ' crossing happens at slot index 0 and slot 1 has units, the
                                ' recorded value is 2.
                                For i計算用日数 = i1日単位数 + 1 To i計算用単位数_日別.Length - 1
                                    If 0 < i計算用単位数_日別(i計算用日数) Then
                                        i超過累計回数 += 1
                                        If 0 = i限度額まで残り単位数 Then i限度額まで残り単位数 = i計算用日数 + 1
                                    End If
                                Next
                            End If
                            int単位数累計 += i計算用単位数_日別(i1日単位数)
                        Next
                    Next

                End If

                '計算後　こんどは、計算に使用した明細行の　限度基準枠対象外超過分単位数他を更新
                If isNullInt(i超過起算日) Then
                Else



                    ' newList keeps a detail row from being zeroed twice when several out-of-limit
                    ' rows map to it. Only the whole-month branch adds rows to it.
                    Dim newList As New List(Of c請求_基本)
                    For Each cg In l支給限度対象外list
                        ' The target row must have the same kind, office and code. For a
                        ' terminal-only row, any per-month row of the same kind and office also
                        ' matches.
                        Dim rg = io別表_明細行リスト.Where(Function(x) x.サービス種類 = cg.サービス種類 AndAlso
                                                           x.FK_事業所 = cg.FK_事業所 AndAlso
                                                           ((x.サービスコード = cg.サービスコード) OrElse
                                                            (cg.Isターミナルケア加算のみ算定 AndAlso x.算定単位 = en.スケジュール_算定単位.一月につき))).FirstOrDefault
                        If rg Is Nothing Then Continue For
                        If newList.Contains(rg) Then
                            Continue For
                        Else
                            Dim i超過分_回数(8) As Integer
                            With rg
                                .支給限度対象外サービスの超過分_超過日 = i超過起算日
                                Dim i支給限度外_サービス単位数 As Integer = .サービス単位数
                                If 0 < .割引後単位数 Then i支給限度外_サービス単位数 = .割引後単位数
                                ' Whole-month case: the 保険者変更 count moves into the excess count,
                                ' and the counts for 保険者変更 and the three 公費 slots are zeroed. The
                                ' row's 保険者変更 out-of-limit units become 区分支給限度基準を超える単位数.
                                If 0 = i超過起算日 Then 'サービスは初めから限度外

                                    .支給限度対象外サービスの超過分_回数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更) = .公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更)
                                    .公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更) = 0
                                    .公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.公費限度額対象) = 0
                                    .公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.公費上限額超過) = 0
                                    .公費含む回数(日付クラス.partサービス日_公費含むデータ_保険者別.公費上限対象外) = 0
                                    Dim i保険者毎_支給限度区分を超える単位数 As Integer = .公費含む区分支給限度対象外_単位数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更)
                                    .区分支給限度基準を超える単位数 = i保険者毎_支給限度区分を超える単位数
                                    ' The bound Length - 1 - 1 leaves the last element of the
                                    ' array unchanged.
                                    For i公費 = 0 To .公費含む区分支給限度対象外_単位数.Length - 1 - 1
                                        .公費含む区分支給限度対象外_単位数(i公費) = 0
                                    Next
                                    ' Only the first total row of the same kind prefix and office
                                    ' whose code is empty, or which is terminal-only, has the
                                    ' excess subtracted. Exit For stops after that one.
                                    For Each cy In io合計行リスト
                                        If Mid(cy.サービス種類, 1, 2) = Mid(.サービス種類, 1, 2) AndAlso cy.FK_事業所 = .FK_事業所 Then
                                            If "" = cy.サービスコード OrElse cy.Isターミナルケア加算のみ算定 Then
                                                cy.公費含む区分支給限度対象外_単位数(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更) -= i保険者毎_支給限度区分を超える単位数
                                                '訪問看護ターミナルだけの時は、超えるサービス単位数を戻さないと超過単位数が上限を越えて発生し計算上２重になる
                                                If .Isターミナルケア加算のみ算定 Then
                                                    ' In the terminal-only case the excess is also
                                                    ' subtracted from the total's service units, and
                                                    ' slots 0 through 7 of the row's units are cleared,
                                                    ' so the amount is not counted twice.
                                                    cy.公費含むサービス単位数_金額(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更) -= i保険者毎_支給限度区分を超える単位数
                                                    For p As en.保険分と公費分 = 0 To CType(7, en.保険分と公費分)
                                                        .公費含むサービス単位数_金額(p) = 0
                                                    Next

                                                End If
                                                Exit For
                                            End If
                                        End If
                                    Next

                                    newList.Add(rg)
                                Else

                                    ' Partial-month case: applies only to rows with
                                    ' Is超過分考慮が必要な限度基準対象外_一回単位. Counts are read from the provision
                                    ' row cg and written onto the detail row rg.
                                    If .Is超過分考慮が必要な限度基準対象外_一回単位 Then

                                        '超過起算日から月末日で計算
                                        For i日付 As Integer = i超過起算日 To i月末

                                            Dim sv_当日後 As Integer = cg.日付リスト.サービス日(8, i日付)
                                            '支給限度区分を超える単位数の場合、連続利用開始後１ヶ月以内は超過算入とし、それ以降は「国保連に請求する単位数」にも含めない
                                            If i日付 = i超過起算日 Then
                                                Dim dt As Date = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(cg.サービス開始_日時, i日付)) & " " & fc.d日付関係.時間HM(cg.サービス開始_日時, False))
                                                If Not .親データ Is Nothing Then
                                                    dt = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(cg.親データ.サービス開始_日時, i日付)) & " " & fc.d日付関係.時間HM(cg.親データ.サービス開始_日時, False))
                                                End If
                                                Dim c計算用_この回数m回 As c月間DB_データ.c指定日のスケジュールのn回目m回 = c月間DB_データ.Get指定日のスケジュールのn回目m回(i月間DBスケジュール_リスト,
                                                                                                                                                cg.サービス種類, cg.FK_事業所,
                                                                                                                                                dt, cg.サービスコード)
                                                If 0 < i限度額まで残り単位数 AndAlso i限度額まで残り単位数 <= c計算用_この回数m回.n回目 Then
                                                Else
                                                    sv_当日後 = 0
                                                End If
                                            End If

                                            If 0 < sv_当日後 Then
                                                ' Slots 保険者変更 and 8 always receive the count. Each
                                                ' of the three 公費 slots receives it only when the
                                                ' 公費リスト entry at index 0, 1 or 2 respectively is
                                                ' present and its validity period covers the day.
                                                For 公費区分 As Integer = 0 To .支給限度対象外サービスの超過分_回数.Length - 1
                                                    Dim bここに加算 As Boolean = False
                                                    Select Case 公費区分
                                                        Case 日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更, 8
                                                            bここに加算 = True
                                                        Case 日付クラス.partサービス日_公費含むデータ_保険者別.公費限度額対象

                                                            Dim gt As Date = fc.d日付関係.西暦YM_Int2Date日指定(i単位数管理データ.年月, i日付)
                                                            Dim k As Integer = 0
                                                            If Not i公費リスト Is Nothing AndAlso k < i公費リスト.Count Then
                                                                If Not i公費リスト(k) Is Nothing Then
                                                                    If i公費リスト(k).有効期間_開始 <= gt AndAlso gt <= i公費リスト(k).有効期間_終了 Then
                                                                        bここに加算 = True
                                                                    End If
                                                                End If

                                                            End If
                                                        Case 日付クラス.partサービス日_公費含むデータ_保険者別.公費上限額超過
                                                            Dim gt As Date = fc.d日付関係.西暦YM_Int2Date日指定(i単位数管理データ.年月, i日付)
                                                            Dim k As Integer = 1 '2行目
                                                            If Not i公費リスト Is Nothing AndAlso k < i公費リスト.Count Then
                                                                If Not i公費リスト(k) Is Nothing Then
                                                                    If i公費リスト(k).有効期間_開始 <= gt AndAlso gt <= i公費リスト(k).有効期間_終了 Then
                                                                        bここに加算 = True
                                                                    End If
                                                                End If

                                                            End If
                                                        Case 日付クラス.partサービス日_公費含むデータ_保険者別.公費上限対象外
                                                            Dim gt As Date = fc.d日付関係.西暦YM_Int2Date日指定(i単位数管理データ.年月, i日付)
                                                            Dim k As Integer = 2 '3行目
                                                            If Not i公費リスト Is Nothing AndAlso k < i公費リスト.Count Then
                                                                If Not i公費リスト(k) Is Nothing Then
                                                                    If i公費リスト(k).有効期間_開始 <= gt AndAlso gt <= i公費リスト(k).有効期間_終了 Then
                                                                        bここに加算 = True
                                                                    End If
                                                                End If
                                                            End If
                                                    End Select

                                                    If bここに加算 Then
                                                        ' The same count goes into the row's excess field
                                                        ' and into the local tally, which drives the
                                                        ' subtraction below.
                                                        .支給限度対象外サービスの超過分_回数(公費区分) += sv_当日後
                                                        i超過分_回数(公費区分) += sv_当日後
                                                    End If
                                                Next

                                            End If
                                        Next
                                        ' Slot 8 holds the total excess count. If it is positive,
                                        ' every slot except the last is reduced: 保険者変更 uses the
                                        ' total and also adds to 区分支給限度基準を超える単位数, the 公費 slots use
                                        ' their own tallies, and any other slot uses the total.
                                        Dim i超過分_回数_公費全部 As Integer = i超過分_回数(8)
                                        If 0 < i超過分_回数_公費全部 Then
                                            For 公費区分 = 0 To i超過分_回数.Length - 1 - 1
                                                Dim i超過分_単位数 As Integer = 0
                                                Dim i超過分_回数_区分 As Integer = i超過分_回数_公費全部
                                                If 公費区分 = 日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更 Then

                                                    i超過分_単位数 = i支給限度外_サービス単位数 * i超過分_回数_公費全部
                                                    .区分支給限度基準を超える単位数 += i超過分_単位数
                                                ElseIf 公費区分 = 日付クラス.partサービス日_公費含むデータ_保険者別.公費限度額対象 OrElse 公費区分 = 日付クラス.partサービス日_公費含むデータ_保険者別.公費上限額超過 OrElse 公費区分 = 日付クラス.partサービス日_公費含むデータ_保険者別.公費上限対象外 Then
                                                    i超過分_回数_区分 = i超過分_回数(公費区分)
                                                End If

                                                ' Units are the out-of-limit unit value times the
                                                ' count, for example 500 × 3 = 1500. The
                                                ' subtractions below are floored at 0.
                                                i超過分_単位数 = i支給限度外_サービス単位数 * i超過分_回数_区分

                                                .公費含む回数(公費区分) = Math.Max(0, .公費含む回数(公費区分) - i超過分_回数_区分)
                                                .公費含むサービス単位数_金額(公費区分) = Math.Max(0, .公費含むサービス単位数_金額(公費区分) - i超過分_単位数)
                                                .公費含む区分支給限度対象外_単位数(公費区分) = Math.Max(0, .公費含む区分支給限度対象外_単位数(公費区分) - i超過分_単位数)
                                            Next
                                        End If
                                    End If
                                End If
                            End With
                        End If
                    Next

                End If
            End If
        End Sub
        ''' <summary>
        ''' Handles 総合事業 独自定率/定額 rows. The excess count stored on the single matching
        ''' unit-management record, capped at the plan's monthly limit, is placed on the last
        ''' service occurrences of the month, and each 公費 slot is reduced only when that 公費 applies
        ''' on the day.
        ''' </summary>
        Private Sub s_Calc_総合事業独自定率定額_支給限度対象外_超過(ByVal i月間DBスケジュール_リスト As List(Of c月間DB_データ),
                                                            ByVal i提供票リスト As List(Of c請求_基本),
                                                            ByVal io別表_明細行リスト As List(Of c請求_基本),
                                                            ByVal io合計行リスト As List(Of c請求_基本),
                                                            ByVal i単位数管理データList As List(Of c単位数管理DB_データ),
                                                            ByVal i公費リスト As List(Of c請求_公費情報))

            For Each cg In io別表_明細行リスト

                '総合事業でない場合は処理なし
                If cg.is総合事業_独自定率 = False AndAlso cg.is総合事業_独自定額 = False Then
                    Continue For
                End If

                ' Rows with no registered code data, or whose 支給限度額対象区分 is 3, are skipped.
                Dim cサービスコードデータ As cデータ_登録情報_総合事業サービスコード =
                    Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(cg._対象_総合事業_保険者番号,
                                                        cg._対象_総合事業_適用開始年月,
                                                        Mid(cg.サービス種類, 1, 2),
                                                        cg.サービスコード)
                If cサービスコードデータ Is Nothing Then Continue For

                If fc.ToInt(cサービスコードデータ.支給限度額対象区分, False) = 3 Then
                    Continue For
                End If

                '同一のサービスコードの単位数管理データが一件だけの場合が対象
                Dim gcs As IEnumerable(Of c単位数管理DB_データ) = i単位数管理データList.Where(
                                Function(x) x.FK_利用者 = Me.FK_利用者 AndAlso
                                            x.サービスコード = cg.サービスコード)
                ' A row is handled only when exactly one unit-management record for this user has
                ' its service code. Zero matches or several matches skip the row.
                If gcs Is Nothing OrElse gcs.Count <> 1 Then Continue For

                Dim c固有 As c単位数管理DB_データ = gcs(0)
                Dim i当月適用月末 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(c固有.年月))
                ' A null or zero stored excess count means there is nothing to move for this row.
                If isNullInt(c固有.総合事業_独自定率定額_管理外超過回数) OrElse c固有.総合事業_独自定率定額_管理外超過回数 = 0 Then Continue For

                ' For a child row, the excess is kept only if another row under the same parent,
                ' from the month start on, is not 総合事業, or has children matching the key of code
                ' plus start YM. Otherwise the stored count on the shared record is set to 0 and
                ' the row is skipped.
                If cg.親データ IsNot Nothing Then
                    Dim d対象月初 As Date = fc.d日付関係.西暦YM_Int2Date月初(c固有.年月)
                    Dim s対象キー As String = gcs(0).サービスコード & fc.d日付関係.西暦YM_Int(gcs(0).適用開始年月).ToString()
                    Dim l同一親データ明細 As List(Of c請求_基本) = io別表_明細行リスト.Where(Function(x) x IsNot cg AndAlso x.親データ Is cg.親データ AndAlso x.サービス開始_日時 >= d対象月初).ToList
                    Dim b対象あり As Boolean = False
                    If l同一親データ明細 IsNot Nothing AndAlso l同一親データ明細.Count > 0 Then
                        Dim l総合事業以外 As IEnumerable(Of c請求_基本) = l同一親データ明細.Where(Function(x) Not x.is総合事業_独自定率 AndAlso Not x.is総合事業_独自定額)
                        If l総合事業以外 IsNot Nothing AndAlso l総合事業以外.Count > 0 Then b対象あり = True
                        If Not b対象あり Then
                            For Each c同一 In l同一親データ明細
                                Dim l一致 As List(Of c請求_基本) = io別表_明細行リスト.Where(Function(x) x.親データ Is c同一 AndAlso (x.サービスコード & x._対象_総合事業_適用開始年月) = s対象キー).ToList
                                If l一致 IsNot Nothing AndAlso l一致.Count > 0 Then
                                    b対象あり = True
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                    If Not b対象あり Then
                        c固有.総合事業_独自定率定額_管理外超過回数 = 0
                        Continue For
                    End If
                End If

                Dim i計画上限日数 As Integer
                Dim i自動超過日数 As Integer

                ' The stored count is capped at the plan's monthly limit taken from 計画一ヶ月単位の上限回数,
                ' and the capped value is written back to the record.
                i計画上限日数 = cg.日付リスト.サービス日(日付クラス.part回数リスト.計画一ヶ月単位の上限回数, 0)
                If c固有.総合事業_独自定率定額_管理外超過回数 > i計画上限日数 Then c固有.総合事業_独自定率定額_管理外超過回数 = i計画上限日数

                i自動超過日数 = c固有.総合事業_独自定率定額_管理外超過回数

                '超過起算日を決定 対象超過サービスが何日以上で計画外超過全体日数となるのか・・・
                Dim i超過起算日 As Integer
                Dim b超過起算日はすでに指定あり As Boolean = False
                Dim i当日起算後の超過単位 As Integer
                ' The threshold is the plan limit minus the excess count, floored at 0. For
                ' example, a limit of 8 with 3 excess gives 5, so occurrences after the fifth are
                ' excess.
                i超過起算日 = Math.Max(0, i計画上限日数 - i自動超過日数)

                Dim i起算日までの累計超過日数 = 0

                ' The total excess units are added once, before the day loop, as unit value ×
                ' excess count. The day loop below only adjusts counts and slots.
                i当日起算後の超過単位 = cサービスコードデータ.単位数 * i自動超過日数
                cg.区分支給限度基準を超える単位数 += i当日起算後の超過単位
                For 計算日付 As Integer = 1 To i当月適用月末
                    Dim i超過計算_単位数加算 As Integer = 0
                    ' A daily-rate row counts 1 on each day inside its range. Any other row uses
                    ' the day's 保険者変更 count.
                    If cg.Is日割タイプ Then
                        If cg.日割_サービス開始日付 <= 計算日付 AndAlso 計算日付 <= cg.日割_サービス終了日付 Then
                            i超過計算_単位数加算 = 1
                        End If
                    Else
                        i超過計算_単位数加算 = cg.日付リスト.サービス日(日付クラス.partサービス日_公費含むデータ_保険者別.保険者変更, 計算日付)
                    End If
                    If 0 = i超過計算_単位数加算 Then Continue For
                    ' Days are accumulated until the cumulative count plus today's count passes
                    ' the threshold. From that day on, the flag stays set and every later day is
                    ' entirely excess.
                    If Not b超過起算日はすでに指定あり Then
                        If i起算日までの累計超過日数 + i超過計算_単位数加算 > i超過起算日 Then b超過起算日はすでに指定あり = True
                        If Not b超過起算日はすでに指定あり Then
                            i起算日までの累計超過日数 += i超過計算_単位数加算
                            Continue For
                        End If
                        '起算日前の起算日累計の場合、今回分の回数内に起算日含まれるか
                        '含まれるならば、累計を修正のこりの残を今回起算内日付とする
                    End If
                    ' This is the part of today's count beyond the threshold. For example, with
                    ' cumulative 4, today 2 and threshold 5, one is excess and the cumulative
                    ' becomes 5; on later days it stays at 5, so the whole count is excess.
                    Dim i起算後の回数今回追加分 As Integer = i起算日までの累計超過日数 + i超過計算_単位数加算 - i超過起算日
                    i起算日までの累計超過日数 += (i超過計算_単位数加算 - i起算後の回数今回追加分)

                    '起算日以降の追加起算公費の場合

                    Dim b国保 As Boolean = False
                    Dim b後 As Boolean = False
                    Dim b負担限度上回る As Boolean = False
                    ' Rates default to 100. Entry 0 applies when its period covers the day. Entry
                    ' 1 applies when covering and either entry 0 does not apply or entry 1's rate
                    ' is higher. Entry 2 applies unless an applicable earlier entry has a rate at
                    ' least as high.
                    Dim i国保給付率 = 100
                    Dim i後期給付率 = 100
                    Dim i負担限度給付率 = 100
                    Dim dt As Date = fc.d日付関係.西暦YM_Int2Date日指定(c固有.年月, 計算日付)

                    If Not i公費リスト Is Nothing AndAlso 0 < i公費リスト.Count AndAlso Not i公費リスト(0) Is Nothing Then
                        i国保給付率 = i公費リスト(0).公費の給付率
                        If i公費リスト(0).有効期間_開始 <= dt AndAlso dt <= i公費リスト(0).有効期間_終了 Then b国保 = True
                    End If
                    If Not i公費リスト Is Nothing AndAlso 1 < i公費リスト.Count AndAlso Not i公費リスト(1) Is Nothing Then
                        i後期給付率 = i公費リスト(1).公費の給付率
                        If i公費リスト(1).有効期間_開始 <= dt AndAlso dt <= i公費リスト(1).有効期間_終了 Then
                            If Not b国保 OrElse i後期給付率 > i国保給付率 Then
                                b後 = True
                            End If
                        End If
                    End If
                    If Not i公費リスト Is Nothing AndAlso 2 < i公費リスト.Count AndAlso Not i公費リスト(2) Is Nothing Then
                        i負担限度給付率 = i公費リスト(2).公費の給付率
                        If i公費リスト(2).有効期間_開始 <= dt AndAlso dt <= i公費リスト(2).有効期間_終了 Then
                            If b国保 AndAlso i負担限度給付率 >= i国保給付率 Then
                            ElseIf b後 AndAlso i負担限度給付率 >= i後期給付率 Then
                            Else
                                b負担限度上回る = True
                            End If
                        End If
                    End If
                    ' The loop covers slots 0 to Length - 2. Slot 0 always qualifies, slots 1 to 3
                    ' follow the flags, and other slots never do. A slot is reduced only while the
                    ' row still has a positive count in it, and reductions are floored at 0.
                    For i公費区分 As Integer = 0 To cg.支給限度対象外サービスの超過分_回数.Length - 2
                        Dim bここに加算 As Boolean = False
                        Select Case i公費区分
                            Case 0, 8
                                bここに加算 = True
                            Case 1
                                bここに加算 = b国保
                            Case 2
                                bここに加算 = b後
                            Case 3
                                bここに加算 = b負担限度上回る
                        End Select
                        If bここに加算 AndAlso cg.公費含む回数(i公費区分) > 0 Then
                            cg.支給限度対象外サービスの超過分_回数(i公費区分) += i起算後の回数今回追加分
                            Dim i超過分_単位数 As Integer = cサービスコードデータ.単位数 * i起算後の回数今回追加分
                            cg.公費含む回数(i公費区分) = Math.Max(0, cg.公費含む回数(i公費区分) - i起算後の回数今回追加分)
                            cg.公費含むサービス単位数_金額(i公費区分) = Math.Max(0, cg.公費含むサービス単位数_金額(i公費区分) - i超過分_単位数)
                            cg.公費含む区分支給限度対象外_単位数(i公費区分) = Math.Max(0, cg.公費含む区分支給限度対象外_単位数(i公費区分) - i超過分_単位数)
                        End If
                    Next

                Next
            Next

        End Sub
        ''' <summary>
        ''' For the name-order variants the key is the adjusted furigana, then "#" and 保険者番号_被保険者番号.
        ''' For the other orders the insurance numbers come first, and the key stays empty when
        ''' 保険証情報 is Nothing. The 包括 variants then prefix the month-end center office number and
        ''' "$".
        ''' </summary>
        Public Function Get利用提供票印刷時ソートキー(ByVal iソート順 As en.印刷_ソート順) As String
            Dim sソートキー As String = ""

            If iソート順 = en.印刷_ソート順.氏名順 OrElse iソート順 = en.印刷_ソート順.包括支援センター優先_氏名順 Then
                sソートキー = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(氏名_フリガナ)
                If 保険証情報 IsNot Nothing Then
                    sソートキー = sソートキー & "#" & 保険証情報.保険者番号 & "_" & 保険証情報.被保険者番号
                End If
            Else
                If 保険証情報 IsNot Nothing Then sソートキー = 保険証情報.保険者番号 & "_" & 保険証情報.被保険者番号
                If 保険証情報 IsNot Nothing Then sソートキー = sソートキー & "#" & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(氏名_フリガナ)
            End If
            If iソート順 = en.印刷_ソート順.包括支援センター優先_氏名順 OrElse iソート順 = en.印刷_ソート順.包括支援センター優先_被保険者番号順 Then
                If 保険証情報 IsNot Nothing Then sソートキー = 保険証情報.月末の包括支援センター_事業所番号 & "$" & sソートキー
            End If

            Return sソートキー
        End Function

        ''' <summary>
        ''' Requires 保険証情報 to be set, since Is予防 is read directly from it.
        ''' </summary>
        Public Function is予防給付で限度額管理対象外スケジュールのみ() As Boolean
            Return 保険証情報.Is予防 AndAlso countServiceInTanisuKanri(DB単位数管理実績_リスト)
        End Function


        Public Shared Function countServiceInTanisuKanri(ByVal listbyKey As List(Of c単位数管理DB_データ)) As Boolean

            ' True only when the list has at least one record and no record has 対象単位数管理実績あり. An
            ' empty list gives False.
            Return listbyKey.Where(Function(x) x.対象単位数管理実績あり).Count() = 0 AndAlso 0 < listbyKey.Where(Function(x) x.対象単位数管理実績あり = False).Count
        End Function

        ''' <summary>
        ''' Returns the first element of the list, or 0 when the list is empty.
        ''' </summary>
        Public ReadOnly Property 短期系日数_当月初からの連続利用日数 As Integer
            Get
                Return m短期系日数_当月連続利用日数List.FirstOrDefault
            End Get

        End Property

    End Class
