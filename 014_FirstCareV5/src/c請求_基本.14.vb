' Builds the 別表 rows for one month from the per-schedule rows in i提供票リスト, in one shared method of
' the partial class c請求_基本. Input rows are first merged into d合算対象外の提供票リスト by Equals_別表, and
' per-type limits are reapplied after each merge. In the detail aggregation type the merged rows
' go straight to o別表リスト. Otherwise they go on through unit-management limits, 総合事業 total rows,
' area-addition recalculation, amount calculation and full-self-pay splitting before output.
' i提供票リスト and the i単位数管理DB_リスト records are changed in place, and 総合事業 rows are swapped between
' i提供票リスト and o別表リスト at the end.
Option Strict Off
Option Explicit On

Imports FCLib.FcCommonFunc

Partial Public Class c請求_基本

    ''' <summary>
    ''' Appends to o別表リスト and never clears it, so any rows the caller already put there stay ahead
    ''' of the new ones. i提供票リスト is edited in place: public-fund fields, limits and amounts are
    ''' written onto its rows, and its 総合事業 rows are replaced at the end.
    ''' is特地加算行か介護職員処遇改善加算行の単位数を単位数管理へ保存する skips the monthly unit and automatic limit steps.
    ''' is処遇改善加算の計算を行う一番最後の呼び出し gates the fund self-burden recalculation and the final
    ''' unit-management summary.
    ''' </summary>
    Public Shared Sub Make別表(ByVal i請求計算方式 As en.請求計算方式, ByVal i別表_集計タイプ As en.別表_集計タイプ, ByRef i提供票リスト As List(Of c請求_基本) _
                              , ByRef o別表リスト As List(Of c請求_基本), ByVal is自社利用者による制限給付値自動計算あり As Boolean, ByVal i保険給付率 As Double _
                              , ByVal i月内_最高区分支給限度額 As Integer, ByRef i公費リスト As List(Of c請求_公費情報), ByRef i種類別制限給付リスト As _SS(Of Integer) _
                              , ByRef i単位数管理DB_リスト As List(Of c単位数管理DB_データ), ByVal is被保険者番号_H As Boolean, ByVal i負担額減額保険給付率_事業定率定額用 As Double _
                              , ByVal i月間DB_スケジュール_リスト As List(Of c請求_基本) _
                              , Optional ByVal is特地加算計算なし As Boolean = False, Optional ByVal is月途中での区分変更あり As Boolean = False _
                              , Optional ByVal is特地加算行か介護職員処遇改善加算行の単位数を単位数管理へ保存する As Boolean = False, Optional ByVal isサービス毎印刷 As Boolean = False _
                              , Optional ByVal is処遇改善加算の計算を行う一番最後の呼び出し As Boolean = False)

        Dim is被保険者番号あり As Boolean = is被保険者番号_H

        ' Rows whose intサービス種類 equals this value are skipped in both full-self-pay passes near the
        ' end of the method.
        Const cst_特地行 As Integer = 99

        Dim サービス種類 As String = ""

        Dim find As Boolean
        Dim m提供票 As c請求_基本
        ' Holds the merged rows. Each entry is built by Clone完全 from the first input row of its
        ' group, and later matching input rows are summed into it. Every stage after the merge
        ' reads and writes these entries. i提供票リスト is scanned directly only where the code says so.
        Dim d合算対象外の提供票リスト As New List(Of c請求_基本)
        Dim 検索番号 As Integer
        Dim m公費リスト As New List(Of c請求_公費情報)

        Dim c公費本人負担あり_自社はないリスト As List(Of c請求_基本)
        Dim c総合事業提供票リスト As List(Of c請求_基本)
        Dim c総合事業総合事業以外の提供票リスト As List(Of c請求_基本)

        ' The merge pass. For each input row it finds or creates the merged row, adds the row into
        ' it, and then recomputes that merged row's per-type limit columns from the running
        ' totals.
        For Each 合算対象の提供票 In i提供票リスト

            find = False

            m提供票 = Nothing
            検索番号 = 0
            ' Linear search that stops at the first match. m提供票 and サービス種類 (its two-character type
            ' prefix) are left on the matching row. When no merged rows exist yet, the body never
            ' runs and find stays False.
            For 検索番号 = 0 To d合算対象外の提供票リスト.Count - 1
                m提供票 = d合算対象外の提供票リスト.Item(検索番号)
                サービス種類 = Mid(m提供票.サービス種類, 1, 2)

                ' The third argument is True only in 利用提供票別表_方式 calculation mode. The aggregation
                ' type and isサービス毎印刷 are also passed through, so what counts as the same row
                ' depends on all three.
                Dim is明細行完全一致 = 合算対象の提供票.Equals_別表(i別表_集計タイプ, m提供票, i請求計算方式 = en.請求計算方式.利用提供票別表_方式, _
                                                                            isサービス毎印刷)

                find = is明細行完全一致
                If find Then Exit For

            Next
            ' An unmatched row becomes a new merged row made by Clone完全. It is flagged Is合計行 in
            ' every aggregation type except 明細行_事業所サービスコード別.
            If find = False Then
                サービス種類 = Mid(合算対象の提供票.サービス種類, 1, 2)
                m提供票 = Clone完全(合算対象の提供票)

                If is総合事業_独自定率サービス(合算対象の提供票.サービス種類) OrElse is総合事業_独自定率サービス(合算対象の提供票.サービス種類) Then
                    m提供票.支給限度対象外サービスの超過分_回数 = 合算対象の提供票.支給限度対象外サービスの超過分_回数
                End If

                If i別表_集計タイプ <> en.別表_集計タイプ.明細行_事業所サービスコード別 Then
                    m提供票.Is合計行 = True
                End If
                d合算対象外の提供票リスト.Add(m提供票)
            Else

                ' In detail mode, when the matched merged row's count at index 0 is zero, nothing
                ' from this input row is added. Continue For also skips the per-type limit block
                ' below for this iteration.
                If i別表_集計タイプ = en.別表_集計タイプ.明細行_事業所サービスコード別 AndAlso m提供票.公費含む回数(0) = 0 Then
                    Continue For
                End If

                With m提供票
                    m公費リスト = Adj公費リスト(サービス種類, i公費リスト)

                    If i別表_集計タイプ = en.別表_集計タイプ.明細行_事業所サービスコード別 Then

                        ' Every count column, including the public-fund ones, is summed element by
                        ' element. Both arrays are assumed to have the same length.
                        For n = 0 To .公費含む回数.Length - 1
                            .公費含む回数(n) += 合算対象の提供票.公費含む回数(n)
                        Next

                        ' Row 8 of the day grid is summed day by day into columns 1 to 31, and
                        ' column 0 gets the month total. For example, 2 on day 3 added to an
                        ' existing 1 leaves day 3 at 3, and column 0 grows by 2. For 総合事業 rate and
                        ' fixed types, grid row 0 is summed the same way, but only from rows
                        ' flagged Is明細行の限度基準対象外サービス.
                        For k = 1 To 31
                            Dim sd1 = 合算対象の提供票.日付リスト.サービス日(8, k)
                            .日付リスト.サービス日(8, k) += sd1
                            .日付リスト.サービス日(8, 0) += sd1
                            If is総合事業_独自定率サービス(.サービス種類) OrElse is総合事業_独自定額サービス(.サービス種類) Then
                                If 合算対象の提供票.Is明細行の限度基準対象外サービス Then
                                    Dim sd0 As Integer = 合算対象の提供票.日付リスト.サービス日(0, k)
                                    .日付リスト.サービス日(0, k) += sd0
                                    .日付リスト.サービス日(0, 0) += sd0
                                End If
                            End If
                        Next
                    Else
                        ' In the total modes the merged row is reset to a summary shape on every
                        ' merge, not just the first. Detail and terminal flags go off, the name
                        ' becomes the type total name, the code, units, discount and key are
                        ' cleared, and every count is zeroed. Only the amount arrays below keep
                        ' accumulating.
                        .Is明細行 = False
                        .Isターミナルケア加算のみ算定 = False
                        .サービス名称 = .Convertサービス名称(Get合計サービス種類名称(サービス種類, .種類23or26_施設区分, True))

                        .サービスコード = ""

                        .サービス単位数 = 0
                        .割引後単位数 = 0

                        .事業所_割引率 = 0.0
                        .利用提供票用集計キー = ""

                        ' In 合計行_事業所サービス種類別 the key joins office and type with a dot, so office A
                        ' and type B give "A.B". The other total mode leaves the key empty.
                        If i別表_集計タイプ = en.別表_集計タイプ.合計行_事業所サービス種類別 Then
                            .利用提供票用集計キー = .事業所番号 & "." & .サービス種類
                        End If

                        For j = 0 To .公費含む回数.Length - 1
                            .公費含む回数(j) = 0
                        Next
                    End If

                    ' Adds the input row's amount at each index. In 合計行_事業所サービス種類別, a
                    ' limit-excluded input row whose excluded units at index 0 are zero adds
                    ' nothing. For example, an amount of 500 with an excluded value of 0
                    ' contributes 0.
                    For j = 0 To m提供票.公費含むサービス単位数_金額.Length - 1

                        Dim sd As Integer = 合算対象の提供票.公費含むサービス単位数_金額(j)
                        If i別表_集計タイプ = en.別表_集計タイプ.合計行_事業所サービス種類別 Then
                            If 合算対象の提供票.Is明細行の限度基準対象外サービス Then
                                If 0 = 合算対象の提供票.公費含む区分支給限度対象外_単位数(0) Then
                                    sd = 0
                                End If
                            End If
                        End If

                        .公費含むサービス単位数_金額(j) += sd

                        ' Provisional value. The limit block below overwrites the within-type
                        ' column for every index.
                        .公費含む種類支給限度基準内単位数(j) = .公費含むサービス単位数_金額(j)

                    Next
                    ' Summed here, but the Is限度基準対象外_データ step below replaces it with the
                    ' within-type value for such rows.
                    For j = 0 To .公費含む区分支給限度対象外_単位数.Length - 1
                        .公費含む区分支給限度対象外_単位数(j) += 合算対象の提供票.公費含む区分支給限度対象外_単位数(j)
                    Next

                    .利用者全額負担分単位数 += 合算対象の提供票.利用者全額負担分単位数
                End With

            End If

            ' Runs for new and merged rows alike, so the limits follow the running totals after
            ' each addition. サービス種類 here is the prefix of m提供票, set in either branch above.
            With m提供票

                For j = 0 To .公費含むサービス単位数_金額.Length - 1
                    ' The per-type cap comes from i種類別制限給付リスト keyed by the type prefix. With a cap
                    ' of 4000 and an amount of 5000, index 0 records 1000 over the limit and that
                    ' column's within value becomes 4000. When the lookup is the null marker, or
                    ' the amount is at or under the cap, the within value equals the amount.
                    If Not FCLib.mAdo.isNullInt(i種類別制限給付リスト(サービス種類)) AndAlso .公費含むサービス単位数_金額(j) > i種類別制限給付リスト(サービス種類) Then
                        If j = 0 Then
                            .種類支給限度基準を超える単位数 = .公費含むサービス単位数_金額(0) - i種類別制限給付リスト(サービス種類)
                        End If
                        .公費含む種類支給限度基準内単位数(j) = i種類別制限給付リスト(サービス種類)
                    Else
                        .公費含む種類支給限度基準内単位数(j) = .公費含むサービス単位数_金額(j)
                    End If

                    ' For 30-day-over schedules the within units at index 0 move into 利用者全額負担分単位数,
                    ' and the amounts are zeroed. Because they are zeroed, the next merge starts
                    ' from its own added amount only, so each addition is moved into the
                    ' full-burden units once.
                    If .Is30日超スケジュール Then
                        If j = 0 Then
                            .利用者全額負担分単位数 += .公費含む種類支給限度基準内単位数(j)
                        End If
                        .公費含むサービス単位数_金額(j) = 0
                        .公費含む種類支給限度基準内単位数(j) = 0
                    ' In detail mode, a non-insurance row's full-burden units are overwritten, not
                    ' accumulated. They are 保険外_単価 times count(0) for one-unit schedules, or times
                    ' count(8) otherwise; 500 × 4 gives 2000.
                    ElseIf .Is保険外サービス Then
                        If j = 0 Then
                            If i別表_集計タイプ = en.別表_集計タイプ.明細行_事業所サービスコード別 Then
                                If .Is保険外_一回単位_スケジュール Then
                                    .利用者全額負担分単位数 = .保険外_単価 * .公費含む回数(j)
                                Else
                                    .利用者全額負担分単位数 = .保険外_単価 * .公費含む回数(8)
                                End If
                            End If
                        End If
                    End If
                    ' Limit-excluded data keeps no within-type units. Whatever was set above is
                    ' moved into the excluded column, which replaces the sum built at the merge.
                    If .Is限度基準対象外_データ Then
                        .公費含む区分支給限度対象外_単位数(j) = .公費含む種類支給限度基準内単位数(j)
                        .公費含む種類支給限度基準内単位数(j) = 0
                    End If
                Next
            End With
        Next

        ' In detail mode the merged rows are the whole result. None of the later limit, amount or
        ' 総合事業 handling runs.
        If i別表_集計タイプ = en.別表_集計タイプ.明細行_事業所サービスコード別 Then

            For Each o提供票 In d合算対象外の提供票リスト
                o別表リスト.Add(o提供票)
            Next
        Else

            If is特地加算行か介護職員処遇改善加算行の単位数を単位数管理へ保存する = True Then

            Else

                ' Fills i単位数管理DB_リスト from the merged rows. The automatic per-type limit below
                ' tests that list's Count, so this call must come first.
                c単位数管理DB_データ.Calc当月単位数(d合算対象外の提供票リスト, i単位数管理DB_リスト)

                ' Per-type limits are auto-calculated only when this shared value is negative,
                ' own-user calculation is on and the month has unit records (one a scheduled service).
                If 0 > c印刷_利用者請求書.利用者請求書_計算中_訪問介護の自費制限単位数 Then
                    If is自社利用者による制限給付値自動計算あり AndAlso 0 < i単位数管理DB_リスト.Count Then
                        c単位数管理DB_データ.Calcサービス種類別_制限給付値(d合算対象外の提供票リスト, i月内_最高区分支給限度額, i単位数管理DB_リスト)
                    End If
                End If
            End If

            '**総合事業～
            c総合事業提供票リスト = New List(Of c請求_基本)
            c総合事業総合事業以外の提供票リスト = New List(Of c請求_基本)

            ' The group key is read by position throughout: characters 1–2 are the type, 3–12 the
            ' office number and 13–18 the insurer number. Each group holds the input 総合事業 rows
            ' with one key.
            Dim gr = i提供票リスト.Where(Function(p) is総合事業_サービスコード(p.サービス種類 & p.サービスコード)) _
                                  .GroupBy(Function(p) 総合事業_サービスIGroupKeys(p)).ToList

            For Each q In gr

                Dim 総合事業_サービス種類 As String = Mid(q.Key, 1, 2)
                Dim 総合事業_事業所番号 As String = Mid(q.Key, 3, 10)
                Dim 総合事業_保険者番号 As String = Mid(q.Key, 13, 6)

                ' Own-fixed groups without an insured number get no total row here. They are
                ' summed and priced in the final 総合事業 pass near the end.
                If is総合事業_独自定額サービス(総合事業_サービス種類) AndAlso is被保険者番号あり = False Then

                Else

                    ' The merged rows of this group, matched on the same three key parts. These
                    ' are the rows the limits below are written to.
                    Dim c提供票_総合事業 = d合算対象外の提供票リスト.Where(Function(p) Mid(総合事業_サービスIGroupKeys(p), 1, 2) = 総合事業_サービス種類 _
                                                                          AndAlso Mid(総合事業_サービスIGroupKeys(p), 3, 10) = 総合事業_事業所番号 _
                                                                          AndAlso Mid(総合事業_サービスIGroupKeys(p), 13, 6) = 総合事業_保険者番号).ToList

                    For Each c提供票 In c提供票_総合事業

                        With c提供票

                            ' Looks up the unit-management record by office, type, code, 総合事業
                            ' start month and insurer. With no record, the group's merged rows
                            ' keep their current limit columns.
                            Dim cb = c単位数管理DB_データ.Find(i単位数管理DB_リスト, .FK_事業所, .サービス種類, .サービスコード, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)

                            If cb IsNot Nothing Then

                                ' With a limit value, the current units are within-type minus
                                ' excluded (0 for limit-excluded data). For example, 1500 within,
                                ' 300 excluded and a limit of 1000 give 1200, so index 0 records
                                ' 200 over and the within-category becomes 1000. When the current
                                ' units are zero or negative, the column keeps its previous value.
                                If FCLib.mAdo.isNullInt(cb.制限給付値) = False Then
                                    For i = 0 To .公費含む区分支給限度基準内単位数.Length - 1

                                        Dim 制限値 = cb.制限給付値
                                        Dim 現_単位数 = 0
                                        If .Is限度基準対象外_データ = False Then
                                            現_単位数 = .公費含む種類支給限度基準内単位数(i) - .公費含む区分支給限度対象外_単位数(i)
                                        End If

                                        If 制限値 < 現_単位数 Then
                                            If i = 0 Then
                                                .区分支給限度基準を超える単位数 = 現_単位数 - 制限値
                                            End If
                                            .公費含む区分支給限度基準内単位数(i) = 制限値
                                        ElseIf 現_単位数 > 0 Then
                                            .公費含む区分支給限度基準内単位数(i) = 現_単位数
                                        End If
                                    Next
                                Else

                                    ' Without a limit value, the within-category column is
                                    ' within-type minus excluded. The within-type column is then
                                    ' zeroed when no per-type excess was recorded, which happens
                                    ' after it has been used.
                                    For i = 0 To .公費含む区分支給限度基準内単位数.Length - 1
                                        If .Is限度基準対象外_データ = False Then
                                            .公費含む区分支給限度基準内単位数(i) = .公費含む種類支給限度基準内単位数(i) - .公費含む区分支給限度対象外_単位数(i)
                                        End If
                                        If .種類支給限度基準を超える単位数 = 0 Then
                                            .公費含む種類支給限度基準内単位数(i) = 0
                                        End If

                                        ' On the monthly individual schedule and result tabs, the
                                        ' monthly maximum cap is not applied. Elsewhere, anything
                                        ' over i月内_最高区分支給限度額 is cut to it and the excess is
                                        ' recorded at index 0.
                                        If Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 OrElse Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 Then

                                        Else

                                            If .公費含む区分支給限度基準内単位数(i) > i月内_最高区分支給限度額 Then

                                                If i = 0 Then
                                                    .区分支給限度基準を超える単位数 = .公費含む区分支給限度基準内単位数(0) - i月内_最高区分支給限度額
                                                End If
                                                .公費含む区分支給限度基準内単位数(i) = i月内_最高区分支給限度額

                                            End If

                                        End If
                                    Next

                                End If

                            End If

                        End With

                    Next

                    ' Own-fixed groups: one total row, made as a clone of the first merged row, is
                    ' added to c総合事業提供票リスト. Its content depends on how many rows are
                    ' limit-managed.
                    If is総合事業_独自定額サービス(総合事業_サービス種類) Then

                        If _pIs別表印刷のために支給限度対象外の行を分離する Then

                            Dim c独自定額_限度額管理対象の行 = (From p In c提供票_総合事業 _
                                                            Where Not p.Is明細行の限度基準対象外サービス).ToList

                            Dim c独自定額_限度額管理対象外の行 = (From p In c提供票_総合事業 _
                                                             Where p.Is明細行の限度基準対象外サービス).ToList

                            Dim m最初の提供票限度対象のため = Clone完全(c提供票_総合事業(0))
                            m最初の提供票限度対象のため.Clear総合事業_独自定率()

                            ' When the group has one row, or exactly one limit-managed row, the
                            ' clone is dropped and nothing is added. The final pass then builds
                            ' the total from the group's rows itself.
                            If c提供票_総合事業.Count = 1 Then

                            ElseIf c独自定額_限度額管理対象の行.Count = 1 Then

                            ElseIf c独自定額_限度額管理対象の行.Count > 0 Then

                                ' With several limit-managed rows, the total sums only the
                                ' limit-managed units. The out-of-limit rows are kept apart in
                                ' c総合事業総合事業以外の提供票リスト.
                                m最初の提供票限度対象のため.Sum総合事業_独自定率定額_限度額管理対象内単位数のみ(c提供票_総合事業)
                                c総合事業総合事業以外の提供票リスト.AddRange(c独自定額_限度額管理対象外の行)

                                c総合事業提供票リスト.Add(m最初の提供票限度対象のため)
                            Else

                                ' No row is limit-managed, so the total sums the units of every
                                ' row in the group.
                                m最初の提供票限度対象のため.Sum総合事業_独自定率定額_全て_単位数のみ(c提供票_総合事業)

                                c総合事業提供票リスト.Add(m最初の提供票限度対象のため)

                            End If

                        Else

                            ' Without separation, a single row is used as its own total. With more
                            ' rows, the clone is cleared and all units are summed.
                            Dim m最初の提供票限度対象のため = Clone完全(c提供票_総合事業(0))

                            If c提供票_総合事業.Count > 1 Then
                                m最初の提供票限度対象のため.Clear総合事業_独自定率()
                                m最初の提供票限度対象のため.Sum総合事業_独自定率定額_全て_単位数のみ(c提供票_総合事業)
                            End If

                            c総合事業提供票リスト.Add(m最初の提供票限度対象のため)

                        End If

                    Else
                        ' Own-rate groups follow the same row-count cases as the fixed branch.
                        ' They also check whether every row shares the same benefit rate, because
                        ' that decides whether amounts are summed per row or computed once on the
                        ' total.
                        If _pIs別表印刷のために支給限度対象外の行を分離する Then

                            Dim c独自定率_限度額管理対象の行 = (From p In c提供票_総合事業 _
                               Where Not p.Is明細行の限度基準対象外サービス).ToList

                            Dim c独自定率_限度額管理対象外の行 = (From p In c提供票_総合事業 _
                               Where p.Is明細行の限度基準対象外サービス).ToList

                            Dim m最初の提供票限度対象のため = Clone完全(c提供票_総合事業(0))

                            m最初の提供票限度対象のため.Clear総合事業_独自定率()

                            If c提供票_総合事業.Count = 1 Then

                            ElseIf c独自定率_限度額管理対象の行.Count = 1 Then

                            ElseIf c独自定率_限度額管理対象の行.Count > 0 Then

                                ' The same-rate result is written onto each limit-managed row.
                                ' Later pricing uses this flag to choose between per-row and
                                ' total-level amounts.
                                Dim 行すべて給付率相違あり = True
                                If is独自定率_給付率相違あり(c独自定率_限度額管理対象の行) = False Then
                                    行すべて給付率相違あり = False
                                End If

                                For Each o As c請求_基本 In c独自定率_限度額管理対象の行
                                    o.Is独自定率合計行_行すべて同一給付率 = (Not 行すべて給付率相違あり)
                                Next

                                ' Rates differ: each limit-managed row is priced on its own with
                                ' its type-adjusted fund list. The total then sums those rows into
                                ' a freshly zeroed nine-entry per-fund array.
                                If 行すべて給付率相違あり Then
                                    For Each o As c請求_基本 In c独自定率_限度額管理対象の行
                                        m公費リスト = Adj公費リスト(o.サービス種類, i公費リスト)
                                        calc別表_金額計算_独自定率_明細行(o, m公費リスト _
                                   , i公費リスト, i負担額減額保険給付率_事業定率定額用, is被保険者番号あり, i保険給付率)
                                    Next

                                    Dim 公費適用保険給付率別 = New Integer() {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                    m最初の提供票限度対象のため.Sum総合事業_独自定率定額_限度額管理対象内のみ(c提供票_総合事業, 総合事業_サービス種類, i別表_集計タイプ, 公費適用保険給付率別)
                                Else
                                    ' One shared rate: the total carries the first row's rate and
                                    ' sums units only. Its amounts are computed later by
                                    ' calc別表_金額計算.
                                    m最初の提供票限度対象のため.Is独自定率合計行_行すべて同一給付率 = (Not 行すべて給付率相違あり)
                                    m最初の提供票限度対象のため.保険給付率_独自定率合計行_全明細同一給付率 = c提供票_総合事業(0).総合事業_独自定率_給付率

                                    m最初の提供票限度対象のため.Sum総合事業_独自定率定額_限度額管理対象内単位数のみ(c提供票_総合事業)

                                End If

                                c総合事業総合事業以外の提供票リスト.AddRange(c独自定率_限度額管理対象外の行)
                                c総合事業提供票リスト.Add(m最初の提供票限度対象のため)

                            Else

                                ' No row is limit-managed. The same rate test runs over the whole
                                ' group, and when rates differ the excluded rows are priced one by
                                ' one before everything is summed.
                                Dim 行すべて給付率相違あり = True
                                If is独自定率_給付率相違あり(c提供票_総合事業) = False Then
                                    行すべて給付率相違あり = False
                                End If

                                For Each o As c請求_基本 In c提供票_総合事業
                                    o.Is独自定率合計行_行すべて同一給付率 = (Not 行すべて給付率相違あり)
                                Next

                                If 行すべて給付率相違あり Then
                                    For Each o As c請求_基本 In c独自定率_限度額管理対象外の行
                                        m公費リスト = Adj公費リスト(o.サービス種類, i公費リスト)
                                        calc別表_金額計算_独自定率_明細行(o, m公費リスト _
                                   , i公費リスト, i負担額減額保険給付率_事業定率定額用, is被保険者番号あり, i保険給付率)
                                    Next

                                    m最初の提供票限度対象のため.Sum総合事業_独自定率定額_全て(c提供票_総合事業, 総合事業_サービス種類, i別表_集計タイプ)
                                Else
                                    m最初の提供票限度対象のため.Is独自定率合計行_行すべて同一給付率 = (Not 行すべて給付率相違あり)
                                    m最初の提供票限度対象のため.保険給付率_独自定率合計行_全明細同一給付率 = c提供票_総合事業(0).総合事業_独自定率_給付率

                                    m最初の提供票限度対象のため.Sum総合事業_独自定率定額_全て_単位数のみ(c提供票_総合事業)

                                End If

                                c総合事業提供票リスト.Add(m最初の提供票限度対象のため)
                            End If

                        Else

                            Dim m最初の提供票限度対象のため = Clone完全(c提供票_総合事業(0))

                            ' Without separation and with more than one row, the total is rebuilt
                            ' from a cleared clone of the first row.
                            If c提供票_総合事業.Count > 1 Then
                                m最初の提供票限度対象のため.Clear総合事業_独自定率()

                                Dim 行すべて給付率相違あり = True
                                If is独自定率_給付率相違あり(c提供票_総合事業) = False Then
                                    行すべて給付率相違あり = False
                                End If

                                For Each o As c請求_基本 In c提供票_総合事業
                                    o.Is独自定率合計行_行すべて同一給付率 = (Not 行すべて給付率相違あり)
                                Next

                                Dim g独自定率合計行_給付率別請求書_負担合計集計後新リスト As New List(Of c請求_基本)
                                If 行すべて給付率相違あり Then

                                    ' Groups the rows by rate in ascending order. Rows at 70, 90
                                    ' and 70 give a 70 total from two rows, then a 90 total from
                                    ' one. Each per-rate total is a cleared clone of its first
                                    ' row, summed with fund data, and the group total then sums
                                    ' these per-rate totals.
                                    For Each 総合事業給付率別請求書独自定率 In c提供票_総合事業.GroupBy(Function(g) g.総合事業_独自定率_給付率).OrderBy(Function(g) g.Key)

                                        Dim 総合事業給付率 As Integer = 総合事業給付率別請求書独自定率.Key
                                        Dim 総合事業給付率_明細行リスト = 総合事業給付率別請求書独自定率.ToList

                                        Dim m給付率別_独自定率合計行 As c請求_基本 = Clone完全(総合事業給付率_明細行リスト(0))
                                        m給付率別_独自定率合計行.Clear総合事業_独自定率()

                                        m公費リスト = Adj公費リスト(総合事業_サービス種類, i公費リスト)
                                        m給付率別_独自定率合計行.Sum総合事業_独自定率定額_全て_給付率相違あり(総合事業給付率_明細行リスト, m公費リスト, i公費リスト, i負担額減額保険給付率_事業定率定額用, is被保険者番号あり, i保険給付率, 総合事業給付率)
                                        g独自定率合計行_給付率別請求書_負担合計集計後新リスト.Add(m給付率別_独自定率合計行)
                                    Next

                                End If

                                If 行すべて給付率相違あり Then
                                    m最初の提供票限度対象のため.Sum総合事業_独自定率定額_全て_給付率相違あり(g独自定率合計行_給付率別請求書_負担合計集計後新リスト, 総合事業_サービス種類, i別表_集計タイプ)
                                Else
                                    m最初の提供票限度対象のため.Is独自定率合計行_行すべて同一給付率 = (Not 行すべて給付率相違あり)
                                    m最初の提供票限度対象のため.保険給付率_独自定率合計行_全明細同一給付率 = c提供票_総合事業(0).総合事業_独自定率_給付率

                                    m最初の提供票限度対象のため.Sum総合事業_独自定率定額_全て_単位数のみ(c提供票_総合事業)

                                End If

                                c総合事業提供票リスト.Add(m最初の提供票限度対象のため)
                            End If

                        End If

                    End If

                End If

            Next

            '*公費 先に公費分を本人負担あり_自社優先あり

            c公費本人負担あり_自社はないリスト = New List(Of c請求_基本)

            ' True when a fund with a positive self-burden either prefers own-office payment or
            ' has a 制度 starting with "99". The scan stops at the first such fund.
            Dim b自社優先データあり As Boolean = False

            For Each o公費 In i公費リスト
                If 0 < FCLib.mAdo.Null2Int(o公費.本人負担額1) Then

                    If o公費.Is支払い額は自社を優先する Then
                        b自社優先データあり = True
                        Exit For
                    Else
                        If "99" = Mid(o公費.制度, 1, 2) Then
                            b自社優先データあり = True
                            Exit For
                        End If
                    End If
                End If

            Next

            ' ss is built over the Add method of c公費本人負担あり_自社はないリスト, the list the main pricing
            ' loop below walks.
            Dim ss = New lq(Of c請求_基本)(AddressOf c公費本人負担あり_自社はないリスト.Add)

            ' With priority data, merged rows whose FK_事業所 equals the own-office entry for their
            ' type are passed first, then the rest. With own rows A and other rows B and C, the
            ' order is A, B, C. Without priority data, the merged order is kept.
            If b自社優先データあり = True Then

                For Each o提供票 In d合算対象外の提供票リスト

                    If o提供票.FK_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(o提供票.サービス種類) Then
                        ss.Invoke(o提供票)
                    End If

                Next
                For Each o提供票 In d合算対象外の提供票リスト

                    If o提供票.FK_事業所 <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(o提供票.サービス種類) Then
                        ss.Invoke(o提供票)
                    End If

                Next

            Else

                For Each o提供票 In d合算対象外の提供票リスト

                    ss.Invoke(o提供票)

                Next

            End If

            ' Both reduction objects compute from the schedule and input rows here. They are used
            ' again in the area-addition loop through calc特地or中山間_元となる単位数, so these calls must
            ' come before that loop.
            Dim c共生型計算 As New c請求_共生型計算
            Call c共生型計算.s_Calc共生型減算行_単位数(i月間DB_スケジュール_リスト, i提供票リスト)

            Dim rrr1 = New c請求_同一建物減算計算
            Call rrr1.s_Calc同一建物減算行_単位数(i月間DB_スケジュール_リスト, i提供票リスト)

            ' Main pricing loop over the ordered merged rows. Medical visiting-nursing codes are
            ' skipped entirely and keep whatever limits and amounts they already have.
            For Each q As c請求_基本 In c公費本人負担あり_自社はないリスト
                With q

                    If mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                        Continue For
                    End If

                    ' In 国保連請求_方式 only, this sums the over-limit units of matching input rows that
                    ' are area rows or limit-excluded. Non-総合事業 rows match on type prefix, office
                    ' and satellite. 総合事業 rows match on prefix, office, insurer, start month and
                    ' code. The sum is added to index 0's over-limit units below.
                    Dim 月内不足分単位 As Integer = 0
                    If i請求計算方式 = en.請求計算方式.国保連請求_方式 Then

                        For Each o提供票 As c請求_基本 In i提供票リスト

                            If is総合事業_独自定率サービス(.サービス種類) = False AndAlso is総合事業_独自定額サービス(.サービス種類) = False Then

                                If Mid(.サービス種類, 1, 2) = Mid(o提供票.サービス種類, 1, 2) AndAlso _
                                        .FK_事業所 = o提供票.FK_事業所 AndAlso _
                                        .FK_サテライト = o提供票.FK_サテライト Then

                                    If o提供票.Is特地加算行や中山間地域行 OrElse o提供票.Is明細行の限度基準対象外サービス Then
                                        月内不足分単位 += o提供票.区分支給限度基準を超える単位数
                                    End If
                                End If
                            Else
                                If Mid(.サービス種類, 1, 2) = Mid(o提供票.サービス種類, 1, 2) AndAlso _
                                .FK_事業所 = o提供票.FK_事業所 AndAlso _
                                ._対象_総合事業_保険者番号 = o提供票._対象_総合事業_保険者番号 AndAlso _
                                ._対象_総合事業_適用開始年月 = o提供票._対象_総合事業_適用開始年月 AndAlso _
                                .サービスコード = o提供票.サービスコード Then

                                    If o提供票.Is明細行の限度基準対象外サービス Then
                                        月内不足分単位 += o提供票.区分支給限度基準を超える単位数
                                    End If

                                End If

                            End If

                        Next
                    End If

                    ' Up to three adjusted funds set the whole-month flag and 制度 on this row. When
                    ' there are fewer funds, the higher slots keep their earlier values.
                    m公費リスト = Adj公費リスト(.サービス種類, i公費リスト)

                    If 0 < m公費リスト.Count Then
                        q.公費1_月全体の適用あり = m公費リスト(0).Is月全体の適用 '請求書枠外保険者負担額公費表示用
                        q.公費1_法別番号 = m公費リスト(0).制度
                        If 1 < m公費リスト.Count Then
                            q.公費2_月全体の適用あり = m公費リスト(1).Is月全体の適用 '請求書枠外保険者負担額公費表示用
                            q.公費2_法別番号 = m公費リスト(1).制度
                            If 2 < m公費リスト.Count Then
                                q.公費3_月全体の適用あり = m公費リスト(2).Is月全体の適用 '請求書枠外保険者負担額公費表示用
                                q.公費3_法別番号 = m公費リスト(2).制度
                            End If

                        End If

                        ' Copies the fund fields to every input row with the same type prefix and
                        ' office. Satellite is not compared here.
                        For Each o提供票 As c請求_基本 In i提供票リスト

                            If Mid(o提供票.サービス種類, 1, 2) = Mid(q.サービス種類, 1, 2) _
                             AndAlso o提供票.FK_事業所 = q.FK_事業所 Then

                                o提供票.公費1_月全体の適用あり = q.公費1_月全体の適用あり
                                o提供票.公費1_法別番号 = q.公費1_法別番号

                                o提供票.公費2_月全体の適用あり = q.公費2_月全体の適用あり
                                o提供票.公費2_法別番号 = q.公費2_法別番号

                                o提供票.公費3_月全体の適用あり = q.公費3_月全体の適用あり
                                o提供票.公費3_法別番号 = q.公費3_法別番号

                            End If

                        Next

                    End If

                    ' True when the rows of this type and office in the ordered list span more
                    ' than one satellite. In that case the limit split is delegated to calc制限給付.
                    Dim isサテライト複数あり As Boolean = c公費本人負担あり_自社はないリスト.Where(Function(p) Mid(p.サービス種類, 1, 2) = Mid(q.サービス種類, 1, 2) _
                                                                                             AndAlso p.FK_事業所 = q.FK_事業所) _
                                                                             .GroupBy(Function(p) p.FK_サテライト).Count() > 1

                    ' Pricing happens further down for every row. The limit and area-addition
                    ' steps below run only when a unit-management record exists and the row is
                    ' neither own-rate nor own-fixed with an insured number.
                    Dim o管理DB = c単位数管理DB_データ.Find(i単位数管理DB_リスト, .FK_事業所, .サービス種類, .サービスコード, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)
                    If .is総合事業_独自定率 Then

                    Else
                        If .is総合事業_独自定額 AndAlso is被保険者番号あり Then

                        Else
                            If o管理DB IsNot Nothing Then
                                Dim sdic As Integer = o管理DB.制限給付値
                                If FCLib.mAdo.isNullInt(sdic) = False Then

                                    ' Across satellites, calc制限給付 gives each index's within value
                                    ' only while no over-limit units have been recorded yet. Index
                                    ' 0 also adds 月内不足分単位 to the returned excess.
                                    If isサテライト複数あり Then
                                        If .区分支給限度基準を超える単位数 = 0 Then

                                            For ii = 0 To .公費含む区分支給限度基準内単位数.Length - 1

                                                Dim ss制限給付値Calcの返り値 = c請求_サテライト用_超過分計算.calc制限給付(ii, sdic, q, c公費本人負担あり_自社はないリスト)

                                                If ii = 0 Then
                                                    .区分支給限度基準を超える単位数 = ss制限給付値Calcの返り値.区分支給限度基準を超える単位数 + 月内不足分単位
                                                End If

                                                .公費含む区分支給限度基準内単位数(ii) = ss制限給付値Calcの返り値.公費含む区分支給限度基準内単位数

                                            Next
                                        End If

                                    Else
                                        ' Single satellite, for example: within 1500, excluded
                                        ' 300, limit 1000 and 月内不足分単位 50. That gives current units
                                        ' of 1200, index 0 over-limit of 250 and a within value of
                                        ' 1000.
                                        For ii = 0 To .公費含む区分支給限度基準内単位数.Length - 1
                                            Dim 現単位数 = 0
                                            If .Is限度基準対象外_データ = False Then
                                                現単位数 = .公費含む種類支給限度基準内単位数(ii) - .公費含む区分支給限度対象外_単位数(ii)
                                            End If

                                            If sdic < 現単位数 Then

                                                If ii = 0 Then
                                                    .区分支給限度基準を超える単位数 = 現単位数 - sdic + 月内不足分単位
                                                End If
                                                .公費含む区分支給限度基準内単位数(ii) = sdic
                                            ElseIf 現単位数 > 0 Then
                                                .公費含む区分支給限度基準内単位数(ii) = 現単位数
                                            End If

                                        Next
                                    End If
                                Else
                                    ' Null limit: the same steps as the 総合事業 case above, including
                                    ' skipping the monthly maximum cap on the two monthly
                                    ' individual tabs.
                                    For ii = 0 To .公費含む区分支給限度基準内単位数.Length - 1
                                        If .Is限度基準対象外_データ = False Then
                                            '限度対象外でないとき
                                            .公費含む区分支給限度基準内単位数(ii) = .公費含む種類支給限度基準内単位数(ii) - .公費含む区分支給限度対象外_単位数(ii)
                                        End If

                                        If .種類支給限度基準を超える単位数 = 0 Then

                                            .公費含む種類支給限度基準内単位数(ii) = 0

                                        End If

                                        If Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 OrElse _
                                        Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 Then

                                        Else

                                            If .公費含む区分支給限度基準内単位数(ii) > i月内_最高区分支給限度額 Then

                                                If ii = 0 Then
                                                    .区分支給限度基準を超える単位数 = .公費含む区分支給限度基準内単位数(0) - i月内_最高区分支給限度額
                                                End If
                                                .公費含む区分支給限度基準内単位数(ii) = i月内_最高区分支給限度額

                                            End If
                                        End If
                                    Next
                                End If

                                ' c_5_地域密着型合計行_公費別 collects per-fund units from input rows with
                                ' this row's type prefix, office and satellite. Each nine-entry
                                ' array runs from 保険分 to 8, and these units are taken out of the
                                ' area-addition base later.
                                Dim c_15_総合事業_地域密着型_公費別 = New Integer() {0, 0, 0, 0, 0, 0, 0, 0, 0}
                                Dim c_5_地域密着型合計行_公費別 = New Integer() {0, 0, 0, 0, 0, 0, 0, 0, 0}

                                For Each o提供票 As c請求_基本 In i提供票リスト
                                    With o提供票
                                        ' 処遇改善 rows fall through the empty branch and add nothing.
                                        ' 特定処遇改善, 同一建物減算 and 共生型 rows are skipped outright.
                                        If .Is介護職員処遇改善加算行 Then
                                        Else
                                            If .Is介護職員等特定処遇改善加算行 Then
                                                Continue For
                                            End If

                                            If .Is同一建物減算1or2行 Then
                                                Continue For
                                            End If

                                            If .Is共生型行 Then
                                                Continue For
                                            End If

                                            If Mid(.サービス種類, 1, 2) = Mid(q.サービス種類, 1, 2) _
                                                    AndAlso .FK_事業所 = q.FK_事業所 _
                                                    AndAlso .FK_サテライト = q.FK_サテライト Then

                                                If .Isオプション行 OrElse .Isターミナルケア加算のみ算定 OrElse .Is地域密着型_7X_初期加算行 Then

                                                    ' For the listed option codes, each day flagged on
                                                    ' the row adds the per-count average. An amount of
                                                    ' 300 over 3 counts with three flagged days adds 100
                                                    ' three times, so 300 in total. Indices with zero
                                                    ' counts are skipped, which avoids dividing by zero.
                                                    If (16 = FCLib.fc.ToInt(.サービス種類, False) AndAlso .サービスコード = c月間スケジュール16_通所リハ.Code理学療法士等体制強化加算) _
                                                        OrElse .Is16通リハ_リハビリ提供体制加算 Then

                                                        For jjj = 1 To 31
                                                            If o提供票(jjj) Then
                                                                If 0 < .公費含む回数(0) Then
                                                                    For h = FCLib.en.保険分と公費分.保険分 To 8
                                                                        If 0 < .公費含む回数(h) Then
                                                                            c_5_地域密着型合計行_公費別(h) += CInt(.公費含むサービス単位数_金額(h) / .公費含む回数(h))
                                                                        End If
                                                                    Next
                                                                End If
                                                            End If
                                                        Next

                                                    ElseIf .Is地域密着型_7X_減算独立行 OrElse .Is定期巡回_76_同一建物減算 Then

                                                        For jjj = 1 To 31
                                                            If o提供票(jjj) Then
                                                                If 0 < .公費含む回数(0) Then
                                                                    For h = FCLib.en.保険分と公費分.保険分 To 8
                                                                        If 0 < .公費含む回数(h) Then
                                                                            c_5_地域密着型合計行_公費別(h) += CInt(.公費含むサービス単位数_金額(h) / .公費含む回数(h))
                                                                        End If
                                                                    Next
                                                                End If
                                                            End If
                                                        Next

                                                    ElseIf .Is限度基準対象外_データ Then
                                                        If Not .Is特地加算行や中山間地域行 Then
                                                            For h = FCLib.en.保険分と公費分.保険分 To 8
                                                                c_15_総合事業_地域密着型_公費別(h) += .公費含むサービス単位数_金額(h)
                                                            Next
                                                        End If
                                                    Else
                                                        For h = FCLib.en.保険分と公費分.保険分 To 8
                                                            c_15_総合事業_地域密着型_公費別(h) += .公費含むサービス単位数_金額(h)
                                                        Next
                                                    End If

                                                Else

                                                    ' For detail rows of the listed type codes, only the
                                                    ' daily-rate case with a mid-month change adds
                                                    ' anything. Other rows of these types contribute
                                                    ' nothing.
                                                    If .Is明細行 Then
                                                        If 61 = FCLib.fc.ToInt(.サービス種類, False) OrElse 65 = FCLib.fc.ToInt(.サービス種類, False) OrElse 66 = FCLib.fc.ToInt(.サービス種類, False) _
                                                            OrElse 13 = FCLib.fc.ToInt(.サービス種類, False) _
                                                            OrElse 76 = FCLib.fc.ToInt(.サービス種類, False) OrElse 77 = FCLib.fc.ToInt(.サービス種類, False) _
                                                            OrElse 73 = FCLib.fc.ToInt(.サービス種類, False) OrElse 75 = FCLib.fc.ToInt(.サービス種類, False) _
                                                            OrElse (Mid(.サービス種類, 1, 2) = "A1" AndAlso .Is回数タイプ = False) _
                                                            OrElse (Mid(.サービス種類, 1, 2) = "A2" AndAlso .Is回数タイプ = False) _
                                                            OrElse Mid(.サービス種類, 1, 2) = "A5" _
                                                            OrElse Mid(.サービス種類, 1, 2) = "A6" Then

                                                            If is月途中での区分変更あり AndAlso .Is日割タイプ Then
                                                                Dim isA5_1_すべて日付ありか As Boolean = False

                                                                ' The flag becomes True at the first day in the
                                                                ' daily range that has service in grid row 0 but is
                                                                ' not flagged on the row. The whole amount is added
                                                                ' only when no such day exists.
                                                                For t = .日割_サービス開始日付 To .日割_サービス終了日付
                                                                    If 0 < .日付リスト.サービス日(0, t) Then
                                                                        If o提供票(t) = False Then
                                                                            isA5_1_すべて日付ありか = True
                                                                            Exit For
                                                                        End If
                                                                    End If
                                                                Next

                                                                If isA5_1_すべて日付ありか = False Then

                                                                    For h = FCLib.en.保険分と公費分.保険分 To 8

                                                                        c_5_地域密着型合計行_公費別(h) += CInt(.公費含むサービス単位数_金額(h) / 1)

                                                                    Next

                                                                End If

                                                            End If

                                                        Else

                                                            ' Other detail rows add per-count averages for each
                                                            ' flagged day. For 公費1, days outside the first
                                                            ' fund's validity range are left out: with validity
                                                            ' from day 10 to day 20, day 5 adds nothing at that
                                                            ' index.
                                                            For iji = 1 To 31

                                                                If o提供票(iji) Then

                                                                    If 0 < .公費含む回数(0) Then

                                                                        For h = FCLib.en.保険分と公費分.保険分 To 8
                                                                            If 0 < .公費含む回数(h) Then
                                                                                Dim isTriming As Boolean = False
                                                                                If h > 0 AndAlso h = FCLib.en.保険分と公費分.公費1 AndAlso _
                                                                                    0 < i公費リスト.Count Then

                                                                                    With i公費リスト(0)

                                                                                        Dim d開始日 As Integer = FCLib.fc.d日付関係.日付D_Int(.有効期間_開始)
                                                                                        Dim d終了日 As Integer = FCLib.fc.d日付関係.日付D_Int(.有効期間_終了)

                                                                                        If d開始日 <= iji AndAlso iji <= d終了日 Then

                                                                                        Else
                                                                                            isTriming = True
                                                                                        End If

                                                                                    End With
                                                                                End If
                                                                                If isTriming = False Then
                                                                                    c_5_地域密着型合計行_公費別(h) += CInt(.公費含むサービス単位数_金額(h) / .公費含む回数(h))
                                                                                End If

                                                                            End If
                                                                        Next

                                                                    End If

                                                                End If

                                                            Next

                                                            Continue For
                                                        End If
                                                    End If

                                                End If

                                            End If

                                        End If

                                    End With
                                Next

                                ' Area rows are recomputed from this row's units, unless area
                                ' calculation is turned off or this row is itself an area or 処遇改善
                                ' row.
                                If is特地加算計算なし = False AndAlso .Is特地加算行や中山間地域行 = False _
                                    AndAlso .Is介護職員処遇改善加算行 = False AndAlso .Is介護職員等特定処遇改善加算行 = False Then

                                    ' In 国保連請求_方式 the area rows are taken from the input rows.
                                    ' Otherwise they come from the ordered merged list.
                                    Dim c提供票リスト_中山間_特地 = c公費本人負担あり_自社はないリスト

                                    If i請求計算方式 = en.請求計算方式.国保連請求_方式 Then
                                        c提供票リスト_中山間_特地 = i提供票リスト
                                    End If

                                    For Each d中山間_or_特地 As c請求_基本 In c提供票リスト_中山間_特地

                                        With d中山間_or_特地

                                            ' Only 特地 or 中山間 rows that are not 福祉用具 and share this
                                            ' row's type prefix, office and satellite are
                                            ' recalculated.
                                            If .Is特地加算行や中山間地域行 = False OrElse .Is福祉用具 Then

                                            Else

                                                If Mid(.サービス種類, 1, 2) <> Mid(q.サービス種類, 1, 2) Then
                                                    Continue For
                                                End If
                                                If .FK_事業所 <> q.FK_事業所 Then
                                                    Continue For
                                                End If
                                                If .FK_サテライト <> q.FK_サテライト Then
                                                    Continue For
                                                End If

                                                Dim c中山間_or_特地の除外対象の行_オプション行 As Integer() = New Integer(8) {}
                                                c中山間_or_特地の除外対象の行_オプション行 = .aggregate特地加算計算で除外するオプション行単位数(i提供票リスト)

                                                For h = FCLib.en.保険分と公費分.保険分 To 8

                                                    ' The base is this row's amount minus the option
                                                    ' units excluded by the area row. For 居宅療養管理指導 area
                                                    ' rows it is this row's excluded units instead. The
                                                    ' 共生型 and 同一建物 adjustments are then added for the
                                                    ' same index.
                                                    Dim 数 As Integer = q.公費含むサービス単位数_金額(h) - _
                                                        c中山間_or_特地の除外対象の行_オプション行(h)

                                                    If d中山間_or_特地.Is居宅療養管理指導行 Then
                                                        数 = q.公費含む区分支給限度対象外_単位数(h) - c中山間_or_特地の除外対象の行_オプション行(h)
                                                    End If

                                                    Dim c共生型減算分 As Integer = c共生型計算.calc特地or中山間_元となる単位数(i提供票リスト, d中山間_or_特地, h)
                                                    数 += c共生型減算分

                                                    Dim c同一建物減算分 As Integer = rrr1.calc特地or中山間_元となる単位数(i提供票リスト, d中山間_or_特地, h)
                                                    数 += c同一建物減算分

                                                    ' The user-addition row's base also takes in the
                                                    ' units of the other matching area rows. In debug
                                                    ' mode it uses their stored applied units, otherwise
                                                    ' their excluded units.
                                                    If .Is中山間地域_利用者加算行 Then
                                                        For Each d中山間地域_利用者加算行 In c提供票リスト_中山間_特地
                                                            With d中山間地域_利用者加算行

                                                                If .Is特地加算行や中山間地域行 = False OrElse .Is福祉用具 Then
                                                                Else

                                                                    If .Is中山間地域_利用者加算行 Then
                                                                        Continue For
                                                                    End If

                                                                    If Mid(.サービス種類, 1, 2) <> Mid(q.サービス種類, 1, 2) Then
                                                                        Continue For
                                                                    End If
                                                                    If .FK_事業所 <> q.FK_事業所 Then
                                                                        Continue For
                                                                    End If
                                                                    If .FK_サテライト <> q.FK_サテライト Then
                                                                        Continue For
                                                                    End If

                                                                    If FCLib.PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                                                                        数 += .中山間利用者加算専用_特地加算などに適用する単位数(h)
                                                                    Else
                                                                        数 += .公費含む区分支給限度対象外_単位数(h)
                                                                    End If

                                                                End If

                                                            End With
                                                        Next
                                                    End If

                                                    ' The default rate is 0.15, the office addition uses
                                                    ' 0.1 and the user addition uses 0.05. Results are
                                                    ' rounded half up with Fix(x + 0.5): a base of 1234
                                                    ' at 0.15 gives 185.1, which becomes 185.
                                                    Dim calc計画費用総額 As Double = 0.15
                                                    If .Is特地加算行 Then
                                                    End If
                                                    If .Is中山間地域_事業所加算行 Then
                                                        calc計画費用総額 = 0.1
                                                    End If
                                                    If .Is中山間地域_利用者加算行 Then
                                                        calc計画費用総額 = 0.05
                                                    End If

                                                    Dim 計算費用総額項 As Integer = 数

                                                    ' Non-user area rows store their applied units for a
                                                    ' later user-addition row to read. In debug mode the
                                                    ' c_5 units are removed first. The user-addition row
                                                    ' removes the c_5 units from its own base instead.
                                                    If .Is中山間地域_利用者加算行 = False Then

                                                        If FCLib.PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                                                            計算費用総額項 -= c_5_地域密着型合計行_公費別(h)
                                                        End If

                                                        .中山間利用者加算専用_特地加算などに適用する単位数(h) = _
                                                            Fix(Math.Max(計算費用総額項, 0) * calc計画費用総額 + 0.5)
                                                    Else

                                                        数 -= c_5_地域密着型合計行_公費別(h)

                                                    End If

                                                    ' Set only where the area row has a count at this
                                                    ' index. A base below zero yields 0 because of
                                                    ' Math.Max.
                                                    If 0 < .公費含む回数(h) Then

                                                        .公費含む区分支給限度対象外_単位数(h) = Fix(Math.Max(数, 0) * calc計画費用総額 + 0.5)
                                                        .公費含むサービス単位数_金額(h) = .公費含む区分支給限度対象外_単位数(h)

                                                    End If

                                                    ' When this row is over the limit and has nothing
                                                    ' within it at this index, the addition is removed
                                                    ' from the amount. At index 0 the addition becomes
                                                    ' the area row's over-limit units.
                                                    If q.区分支給限度基準を超える単位数 > 0 AndAlso q.公費含む区分支給限度基準内単位数(h) = 0 Then
                                                        If h = FCLib.en.保険分と公費分.保険分 Then
                                                            .区分支給限度基準を超える単位数 = .公費含む区分支給限度対象外_単位数(h)
                                                        End If
                                                        .公費含む区分支給限度対象外_単位数(h) = 0
                                                        .公費含むサービス単位数_金額(h) = 0
                                                    End If

                                                Next

                                            End If

                                        End With

                                    Next
                                End If

                            End If

                        End If

                    End If

                    ' The rate is set before pricing. Own-rate rows pass True as the last argument
                    ' when they are 総合事業 total rows whose same-rate flag is False.
                    .保険給付率 = i保険給付率
                    If .is総合事業_独自定率 = False Then

                        Call calc別表_金額計算(q, m公費リスト _
                                    , i公費リスト, is被保険者番号あり, i負担額減額保険給付率_事業定率定額用, False)

                    Else
                        Dim is独自定率合計行_行すべて同一給付率 As Boolean
                        If c総合事業提供票リスト.Contains(q) AndAlso q.Is独自定率合計行_行すべて同一給付率 = False Then
                            is独自定率合計行_行すべて同一給付率 = True
                        Else
                            is独自定率合計行_行すべて同一給付率 = False
                        End If

                        Call calc別表_金額計算(q, m公費リスト _
                                    , i公費リスト, is被保険者番号あり, i負担額減額保険給付率_事業定率定額用, is独自定率合計行_行すべて同一給付率)

                    End If
                End With
            Next

            ' Becomes True as soon as any input row's name lacks "加算". The split below leaves its
            ' loop early when this stays False.
            Dim is全額自費請求書のため = False

            For Each o提供票 In i提供票リスト
                With o提供票

                    If 0 < InStr(.サービス名称, "加算") Then
                    Else
                        is全額自費請求書のため = True
                    End If

                End With
            Next

            ' Runs on both lists after pricing and before the full-self-pay split, so the split
            ' reads the values this call leaves.
            Call c請求_同一建物減算計算.clear単位数_全超過時(i提供票リスト, d合算対象外の提供票リスト)

            ' Splits limit-excluded rows out of their total rows. Their amounts are removed from
            ' the matching merged row, and the cost, benefit and self-pay amounts are then
            ' recomputed from what is left.
            If _pIs別表印刷のために支給限度対象外の行を分離する Then

                For Each q2 In i提供票リスト

                    With q2

                        If cst_特地行 = .intサービス種類 Then
                            Continue For
                        End If

                        If .is総合事業_独自定率 OrElse .is総合事業_独自定額 Then
                            Continue For
                        End If

                        ' When every row name contains "加算", the loop ends at the first row that
                        ' gets past the skips above.
                        If is全額自費請求書のため Then

                            ' A terminal-only row is skipped when it is the only input row of its
                            ' type prefix and office.
                            If .Isターミナルケア加算のみ算定 AndAlso
                                (From p In i提供票リスト Where Mid(p.サービス種類, 1, 2) = Mid(q2.サービス種類, 1, 2) AndAlso p.FK_事業所 = q2.FK_事業所).Count = 1 Then
                                Continue For
                            End If

                        Else
                            Exit For
                        End If

                        If .Is居宅療養管理指導行 Then
                            Continue For
                        End If

                        If .Is限度基準対象外_データ AndAlso _
                                .Is特地加算行や中山間地域行 = False AndAlso _
                                .Is介護職員処遇改善加算行 = False AndAlso _
                                .Is介護職員等特定処遇改善加算行 = False AndAlso _
                                cst_特地行 <> .intサービス種類 Then

                            ' 30-day-over limit-excluded rows pay in full: 300 units at a 単位数単価 of
                            ' 1000 give Fix(300 × 1000 / 100) = 3000.
                            If .Is限度基準対象外_データ AndAlso .Is30日超スケジュール Then

                                Dim n料金率 As Integer = Fix(.サービス単位数 * .単位数単価 / 100)
                                .利用者負担額_全額自費分 = n料金率
                            Else

                                ' For rows named with "サービス提供体制", counts and amounts at indices
                                ' 0–7 are zeroed when a matching non-30-day total row has no
                                ' positive amount at index 0.
                                If 0 < InStr(.サービス名称, "サービス提供体制") Then
                                    For Each q3 In d合算対象外の提供票リスト

                                        If q3.Is30日超スケジュール Then
                                        Else

                                            If Mid(.サービス種類, 1, 2) = Mid(q3.サービス種類, 1, 2) _
                                                    AndAlso .FK_事業所 = q3.FK_事業所 _
                                                    AndAlso .FK_サテライト = q3.FK_サテライト Then
                                                If q3.Is特地加算行や中山間地域行 OrElse _
                                                    q3.Is介護職員処遇改善加算行 OrElse _
                                                    q3.Is介護職員等特定処遇改善加算行 Then
                                                    Continue For
                                                End If

                                                If q3.Is合計行 Then
                                                    If 0 >= q3.公費含むサービス単位数_金額(0) Then
                                                        For c = 0 To 7
                                                            .公費含む回数(c) = 0
                                                            .公費含むサービス単位数_金額(c) = 0
                                                            .公費含む区分支給限度対象外_単位数(c) = 0
                                                        Next
                                                    End If
                                                End If

                                            End If
                                        End If

                                    Next
                                End If

                                ' Prices the row with an empty fund list passed for both fund
                                ' arguments, so no public-fund share is applied.
                                .保険給付率 = i保険給付率
                                Dim s負担分かつ保険金額計算用 As New List(Of c請求_公費情報)

                                Call calc別表_金額計算(q2, s負担分かつ保険金額計算用 _
                                                , s負担分かつ保険金額計算用, is被保険者番号あり, i負担額減額保険給付率_事業定率定額用, False)
                            End If

                            ' Uses the first merged row with the same type prefix, office, 30-day
                            ' flag and satellite, then leaves the loop.
                            For Each q4 In d合算対象外の提供票リスト

                                If Mid(.サービス種類, 1, 2) = Mid(q4.サービス種類, 1, 2) _
                                    AndAlso .FK_事業所 = q4.FK_事業所 _
                                    AndAlso .Is30日超スケジュール = q4.Is30日超スケジュール _
                                    AndAlso .FK_サテライト = q4.FK_サテライト Then

                                    Dim 限度額を超える全額単位数 As Integer = 0
                                    Dim 全額自費対象単位数 As Integer = 0
                                    ' No subtraction happens when the row is wholly over the limit
                                    ' with nothing excluded, or when it is a 同一建物 row with no
                                    ' excluded units.
                                    If .区分支給限度基準を超える単位数 = .公費含むサービス単位数_金額(0) AndAlso _
                                        0 = .公費含む区分支給限度対象外_単位数(0) Then

                                    ElseIf .Is同一建物減算1or2行 AndAlso .公費含む区分支給限度対象外_単位数(0) = 0 Then

                                    Else

                                        For h = FCLib.en.保険分と公費分.保険分 To 8
                                            q4.公費含むサービス単位数_金額(h) -= .公費含むサービス単位数_金額(h)
                                        Next

                                    End If
                                    限度額を超える全額単位数 = q4.公費含むサービス単位数_金額(0)

                                    If q4.Is30日超スケジュール Then
                                        q4.利用者全額負担分単位数 -= .利用者全額負担分単位数
                                        限度額を超える全額単位数 = q4.利用者全額負担分単位数
                                    End If

                                    全額自費対象単位数 = q4.公費含む区分支給限度基準内単位数(0)

                                    ' Worked example: an amount of 1500, a within value of 1000, a
                                    ' price of 1000 and a rate of 90. Full cost is 15000, the
                                    ' limited cost 10000, the benefit 9000 and the self-burden
                                    ' 1000, so the self-pay total is 15000 − 9000 − 1000 = 5000.
                                    Dim n全額自費料金率 As Integer = Fix(限度額を超える全額単位数 * q4.単位数単価 / 100)

                                    Dim n限度基準対象額自費料金率 As Integer = Fix(全額自費対象単位数 * q4.単位数単価 / 100)

                                    Dim n限度基準対象額自費料金率_保険分 As Integer = Fix(n限度基準対象額自費料金率 * q4.保険給付率 / 100)
                                    Dim n限度基準対象額自費料金率_自己負担分 As Integer = n限度基準対象額自費料金率 - n限度基準対象額自費料金率_保険分

                                    Dim n自費計 As Integer = n全額自費料金率 - n限度基準対象額自費料金率_保険分 - n限度基準対象額自費料金率_自己負担分

                                    q4.費用総額 = n限度基準対象額自費料金率
                                    q4.保険給付額 = n限度基準対象額自費料金率_保険分

                                    ' The fund request at index 0 is cleared on the split row,
                                    ' except for 同一建物 rows.
                                    If q2.Is同一建物減算1or2行 OrElse q2.Is定期巡回_76_同一建物減算 Then
                                    Else
                                        q2.公費請求額(0) = 0
                                    End If

                                    q4.利用者負担額_保険対象分 = n限度基準対象額自費料金率_自己負担分

                                    q4.利用者負担額_全額自費分 = n自費計

                                    Exit For
                                End If

                            Next
                        End If
                    End With

                Next

                ' Reprices the merged rows, except the cst_特地行 type and 総合事業 rate or fixed types,
                ' which were priced earlier.
                For Each o提供票 In d合算対象外の提供票リスト

                    With o提供票

                        If cst_特地行 = .intサービス種類 Then
                            Continue For
                        End If

                        If is総合事業_独自定率サービス(Mid(.サービス種類, 1, 2)) OrElse _
                            is総合事業_独自定額サービス(Mid(.サービス種類, 1, 2)) Then
                            Continue For
                        End If

                        ' A 30-day-over row gets its full self-pay from its full-burden units only
                        ' if none was set by the split above.
                        If .Is30日超スケジュール Then
                            If 0 = .利用者負担額_全額自費分 Then
                                Dim n全額自費料金率 As Integer = Fix(.利用者全額負担分単位数 * .単位数単価 / 100)
                                .利用者負担額_全額自費分 = n全額自費料金率

                            End If
                        Else
                            ' Only total, area and 処遇改善 rows are repriced. Plain detail rows keep
                            ' their earlier amounts.
                            If (.Is合計行 OrElse .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行) = False Then
                                Continue For
                            End If
                            Dim n全額自費対象単位数 As Integer = 0

                            Dim n限度を超える単位数 As Integer = 0
                            ' Area, 処遇改善, 居宅療養管理指導 and terminal-only rows are costed from their
                            ' excluded units. Other rows use their within value.
                            If .Is特地加算行や中山間地域行 OrElse _
                                .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 OrElse .Is居宅療養管理指導行 OrElse .Isターミナルケア加算のみ算定 Then

                                n限度を超える単位数 = .公費含む区分支給限度対象外_単位数(0)
                            Else
                                n限度を超える単位数 = .公費含む区分支給限度基準内単位数(0)

                            End If

                            n全額自費対象単位数 = n限度を超える単位数 + .区分支給限度基準を超える単位数

                            ' For example, within 800, over-limit 200, a price of 1000 and a rate
                            ' of 90. The full self-pay base is 10000, the cost 8000, the benefit
                            ' 7200 and the self-burden 800, leaving 2000 as self-pay.
                            Dim n全額自費計 As Integer = Fix(n全額自費対象単位数 * .単位数単価 / 100)

                            Dim n合計行に一緒になっている As Integer _
                                = Fix(n限度を超える単位数 * .単位数単価 / 100)
                            Dim cst負担率小数計算用 = 100.0
                            Dim n合計行に一緒になっている_保険給付額 As Integer = Fix(n合計行に一緒になっている * .保険給付率 / cst負担率小数計算用)
                            Dim n合計行に一緒になっている_自己負担額 As Integer = n合計行に一緒になっている - n合計行に一緒になっている_保険給付額

                            Dim es = New FCLib.en.保険分と公費分() {FCLib.en.保険分と公費分.公費1, FCLib.en.保険分と公費分.公費2, FCLib.en.保険分と公費分.公費3}
                            For cusor = 0 To 2

                                If .公費含む区分支給限度基準内単位数(0) = .公費含む区分支給限度基準内単位数(es(cusor)) AndAlso _
                                    .公費含む区分支給限度対象外_単位数(0) = .公費含む区分支給限度対象外_単位数(es(cusor)) Then
                                Else

                                    Dim n残り単位数 As Integer = .公費含む区分支給限度基準内単位数(es(cusor))
                                    If 0 = n残り単位数 AndAlso 0 < .公費含む区分支給限度対象外_単位数(es(cusor)) Then
                                        n残り単位数 = .公費含む区分支給限度対象外_単位数(es(cusor))
                                    End If
                                    Dim n残り金額 As Integer = Fix(n残り単位数 * .単位数単価 / cst負担率小数計算用)

                                    n残り金額 = Fix(n残り金額 * (100.0 - .保険給付率) / 100)
                                End If

                            Next
                            Dim n自費計 As Integer = n全額自費計 - n合計行に一緒になっている_保険給付額 - n合計行に一緒になっている_自己負担額

                            .費用総額 = n合計行に一緒になっている
                            .保険給付額 = n合計行に一緒になっている_保険給付額
                            .利用者負担額_保険対象分 = n合計行に一緒になっている_自己負担額

                            ' With an insured number, the insured self-burden is capped at the
                            ' row's 公費本人負担額 for 保険分.
                            If is被保険者番号あり Then
                                .利用者負担額_保険対象分 = Math.Min(.利用者負担額_保険対象分, .公費本人負担額(FCLib.en.保険分と公費分.保険分))
                            End If

                            .利用者負担額_全額自費分 = n自費計

                        End If
                    End With

                Next

                ' Gathers the rows for the final summary: limit-excluded input rows, without
                ' 居宅療養管理指導, area, 処遇改善 or 総合事業 rows, followed by every merged row.
                Dim 全額自費除く = New List(Of c請求_基本)

                For Each q2 In i提供票リスト

                    With q2
                        If .Is居宅療養管理指導行 Then
                        Else

                            If .Is特地加算行や中山間地域行 OrElse
                                .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 Then
                                Continue For
                            End If
                            If .Is限度基準対象外_データ Then

                                ' A terminal-only input row is included only when no merged
                                ' terminal row shares its type prefix, office and code.
                                If .Isターミナルケア加算のみ算定 Then

                                    Dim isターミナルケア加算の合算行あり = False
                                    For Each q3 In d合算対象外の提供票リスト

                                        If Mid(q3.サービス種類, 1, 2) = Mid(.サービス種類, 1, 2) _
                                            AndAlso q3.FK_事業所 = .FK_事業所 _
                                            AndAlso q3.Isターミナルケア加算のみ算定 AndAlso q3.サービスコード = .サービスコード Then

                                            isターミナルケア加算の合算行あり = True
                                            Exit For
                                        End If
                                    Next

                                    If isターミナルケア加算の合算行あり Then
                                    Else
                                        全額自費除く.Add(q2)
                                    End If
                                Else
                                    If .is総合事業_独自定率 OrElse .is総合事業_独自定額 Then
                                        Continue For
                                    End If
                                    全額自費除く.Add(q2)
                                End If

                            End If
                        End If
                    End With

                Next

                For Each q2 In d合算対象外の提供票リスト
                    If q2.Isターミナルケア加算のみ算定 Then
                        全額自費除く.Add(q2)
                    Else
                        全額自費除く.Add(q2)
                    End If
                Next

                ' On the last call, fund self-burdens are recalculated for the total rows before
                ' the unit-management records are filled from the gathered rows.
                If is処遇改善加算の計算を行う一番最後の呼び出し Then
                    Dim 公費本人負担額再計算対象 = 全額自費除く.Where(Function(p) p.Is合計行).ToList
                    Call s_ReCalc別表専用_公費本人負担額(公費本人負担額再計算対象, i公費リスト)

                    Call c単位数管理DB_データ.Calc給付単位数や自費単位数や利用者負担額など(全額自費除く, i単位数管理DB_リスト)
                End If

            End If

            ' Normal merged rows are output first. The area and 処遇改善 rows follow in a second pass,
            ' so they end up after all the others.
            For Each q5 In d合算対象外の提供票リスト
                If Not q5.Is特地加算行や中山間地域行 _
                    AndAlso Not q5.Is介護職員処遇改善加算行 _
                        AndAlso Not q5.Is介護職員等特定処遇改善加算行 Then
                    o別表リスト.Add(q5)
                End If
            Next

            For Each q5 In d合算対象外の提供票リスト
                With q5

                    If .Is特地加算行や中山間地域行 OrElse
                        .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 Then
                        o別表リスト.Add(q5)
                    End If

                End With
            Next

            ' Groups are taken before the removal below, so they still list the original input
            ' 総合事業 rows.
            Dim gr1 = i提供票リスト.Where(Function(g) is総合事業_サービスコード(g.サービス種類 & g.サービスコード)) _
                                   .GroupBy(Function(g) 総合事業_サービスIGroupKeys(g)).ToList

            ' Input 総合事業 rows are replaced by the output 総合事業 rows, flagged as non-total. Those
            ' rows are also removed from o別表リスト, so the caller sees both lists changed.
            i提供票リスト.RemoveAll(Function(p) is総合事業_サービスコード(p.サービス種類 & p.サービスコード))

            Dim c総合事業_別表行 = o別表リスト.Where(Function(p) is総合事業_サービスコード(p.サービス種類 & p.サービスコード)).ToList
            c総合事業_別表行.ForEach(Sub(p) p.Is合計行 = False)
            i提供票リスト.AddRange(c総合事業_別表行)
            o別表リスト.RemoveAll(Function(p) is総合事業_サービスコード(p.サービス種類 & p.サービスコード))

            For Each q In gr1

                Dim k_サービス種類 As String = Mid(q.Key, 1, 2)
                Dim k_事業所番号 As String = Mid(q.Key, 3, 10)
                Dim k_保険者番号 As String = Mid(q.Key, 13, 6)

                ' Compares the three key parts of any row with this group's key. Filters on
                ' i提供票リスト therefore now see the moved output rows.
                Dim is同一グループ = Function(p As c請求_基本) Mid(総合事業_サービスIGroupKeys(p), 1, 2) = k_サービス種類 _
                                                                AndAlso Mid(総合事業_サービスIGroupKeys(p), 3, 10) = k_事業所番号 _
                                                                AndAlso Mid(総合事業_サービスIGroupKeys(p), 13, 6) = k_保険者番号

                Dim c総合事業_明細行リスト = i提供票リスト.Where(Function(p) is同一グループ(p)).ToList
                Dim c総合事業_限度額管理対象の行 = i提供票リスト.Where(Function(p) is同一グループ(p) AndAlso Not p.Is明細行の限度基準対象外サービス).ToList
                Dim c総合事業_合計行候補 = c総合事業提供票リスト.Where(Function(p) is同一グループ(p))

                ' The default total is a clone of the group's first row. A single prebuilt
                ' candidate replaces it for own-rate groups, and for own-fixed groups when an
                ' insured number is present.
                Dim m総合事業合計行 As c請求_基本 = Clone完全(c総合事業_明細行リスト(0))
                m総合事業合計行.公費本人負担額 = c総合事業_明細行リスト(0).公費本人負担額

                If is総合事業_独自定率サービス(k_サービス種類) AndAlso c総合事業_合計行候補 IsNot Nothing AndAlso c総合事業_合計行候補.Count = 1 Then
                    m総合事業合計行 = c総合事業_合計行候補.ElementAtOrDefault(0)
                ElseIf is総合事業_独自定額サービス(k_サービス種類) AndAlso c総合事業_合計行候補 IsNot Nothing AndAlso c総合事業_合計行候補.Count = 1 AndAlso is被保険者番号あり Then
                    m総合事業合計行 = c総合事業_合計行候補.ElementAtOrDefault(0)
                End If

                With m総合事業合計行
                    ' Row counts set the flags. A lone row is marked as both total and detail.
                    ' When no row is limit-managed, the total and its group rows are marked
                    ' all-excluded. With separation, excluded rows stay detail rows.
                    If c総合事業_限度額管理対象の行.Count = 1 AndAlso c総合事業_明細行リスト.Count = 1 Then
                        .Is合計行 = True
                        .Is明細行 = True
                        .Isオプション行 = False
                    ElseIf c総合事業_限度額管理対象の行.Count = 0 AndAlso c総合事業_明細行リスト.Count = 1 Then
                        .Is合計行 = True
                        .Is明細行 = True
                        .Isオプション行 = False
                        .Is独自定率定額_行全て限度額管理対象外 = True
                    Else
                        .Is合計行 = True
                        .Is明細行 = False
                        If c総合事業_明細行リスト.Count = 1 Then
                            .Is明細行 = True
                        End If
                        .Isオプション行 = False
                        If c総合事業_限度額管理対象の行.Count = 0 AndAlso c総合事業_明細行リスト.Count > 0 Then
                            .Is独自定率定額_行全て限度額管理対象外 = True
                            i提供票リスト.ForEach(Sub(p)
                                                  If is同一グループ(p) Then
                                                      p.Is独自定率定額_行全て限度額管理対象外 = True
                                                  End If
                                              End Sub)
                        ElseIf _pIs別表印刷のために支給限度対象外の行を分離する Then
                            i提供票リスト.ForEach(Sub(p)
                                                  If is同一グループ(p) AndAlso p.Is明細行の限度基準対象外サービス Then
                                                      p.Is明細行 = True
                                                  End If
                                              End Sub)
                        End If
                        .Isターミナルケア加算のみ算定 = False
                    End If
                End With

                Dim 公費適用保険給付率別 = New Integer() {0, 0, 0, 0, 0, 0, 0, 0, 0}
                ' Own-fixed totals without an insured number are summed here. With separation and
                ' limit-managed rows present, only the limit-managed rows are summed; otherwise
                ' all rows are. A lone row is not summed.
                If is総合事業_独自定額サービス(m総合事業合計行.サービス種類) AndAlso is被保険者番号あり = False Then
                    If (c総合事業_限度額管理対象の行.Count = 1 AndAlso c総合事業_明細行リスト.Count = 1) OrElse _
                        (c総合事業_限度額管理対象の行.Count = 0 AndAlso c総合事業_明細行リスト.Count = 1) Then

                    ElseIf c総合事業_限度額管理対象の行.Count > 0 AndAlso _pIs別表印刷のために支給限度対象外の行を分離する Then
                        m総合事業合計行.Sum総合事業_独自定率定額_限度額管理対象内のみ(c総合事業_明細行リスト, k_サービス種類, i別表_集計タイプ, 公費適用保険給付率別)
                    Else
                        m総合事業合計行.Sum総合事業_独自定率定額_全て(c総合事業_明細行リスト, k_サービス種類, i別表_集計タイプ)
                    End If
                End If

                If is総合事業_独自定額サービス(m総合事業合計行.サービス種類) AndAlso is被保険者番号あり = False Then
                    ' When no row of the group exceeds the limit, the total and its rows are all
                    ' marked as having no excess before the fixed total is priced.
                    If c総合事業_明細行リスト.Where(Function(p) p.区分支給限度基準を超える単位数 > 0).Count = 0 Then
                        m総合事業合計行.Is表示用_独自定額合計行_行すべて超過無し = True
                        c総合事業_明細行リスト.ForEach(Sub(p) p.Is表示用_独自定額合計行_行すべて超過無し = True)
                    End If
                    Call calc別表_金額計算_独自定額_合計行(m総合事業合計行, is被保険者番号あり, i保険給付率)
                End If

                ' Clears the amounts on every unit-management record of this type prefix. The
                ' group's totals are then put on the record with the lowest code, and the excluded
                ' rows' amounts are added unless the total is all-excluded.
                If _pIs別表印刷のために支給限度対象外の行を分離する Then
                    Dim c単位数管理DB_該当 = i単位数管理DB_リスト.Where(Function(p) Mid(p.サービス種類コード, 1, 2) = k_サービス種類) _
                                                               .OrderBy(Function(p) p.サービスコード).ToList
                    c単位数管理DB_該当.ForEach(Sub(p)
                                             p.訪通_保険負担分_金額 = 0
                                             p.訪通_公費負担分_金額 = 0
                                             p.訪通_利用者負担分_金額 = 0
                                         End Sub)
                    If c単位数管理DB_該当.Count > 0 Then
                        c単位数管理DB_該当(0).訪通_保険負担分_金額 = m総合事業合計行.保険給付額
                        c単位数管理DB_該当(0).訪通_公費負担分_金額 = m総合事業合計行.公費請求額(0) + m総合事業合計行.公費請求額(1) + m総合事業合計行.公費請求額(2)
                        c単位数管理DB_該当(0).訪通_利用者負担分_金額 = m総合事業合計行.利用者負担額_保険対象分 + m総合事業合計行.利用者負担額_全額自費分
                        If Not m総合事業合計行.Is独自定率定額_行全て限度額管理対象外 Then
                            Dim c限度額管理対象外の行 = i提供票リスト.Where(Function(p) is同一グループ(p) AndAlso p.Is明細行の限度基準対象外サービス).ToList
                            c単位数管理DB_該当(0).訪通_保険負担分_金額 += c限度額管理対象外の行.Sum(Function(p) p.保険給付額)
                            c単位数管理DB_該当(0).訪通_公費負担分_金額 += c限度額管理対象外の行.Sum(Function(p) p.公費請求額(0) + p.公費請求額(1) + p.公費請求額(2))
                            c単位数管理DB_該当(0).訪通_利用者負担分_金額 += c限度額管理対象外の行.Sum(Function(p) p.利用者負担額_保険対象分 + p.利用者負担額_全額自費分)
                        End If
                        ' Without an insured number, the fund share is taken off the user share on
                        ' that record.
                        If Not is被保険者番号あり Then
                            c単位数管理DB_該当(0).訪通_利用者負担分_金額 -= c単位数管理DB_該当(0).訪通_公費負担分_金額
                        End If
                    End If
                End If

                ' Each 総合事業 group adds one total row at the end of o別表リスト.
                o別表リスト.Add(m総合事業合計行)
            Next

        End If

    End Sub

End Class
