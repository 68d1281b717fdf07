' Works out how many more times a billing row may still be allocated in a month, by walking the
' provision-sheet rows and totalling the ones that share its limit. Welfare-equipment rows return
' their own whole-period total. Per-visit and per-day units return Int32.MinValue. Other units
' take a cap from the billing unit and subtract the monthly count of each matching row. A row
' counts only after passing service-kind, code, provider, pattern and add-on filters; pro-rated
' rows are instead checked for same-day clashes, which return zero. The walk stops at the first
' row that leaves nothing, and the second output tells whether iデータ is that final allocation or
' whether the walk ran to the end.
Partial Public Class c請求_基本

    ''' <summary>
    ''' Both results go out through ByRef parameters. o残り最大回数 ends as 0 when nothing is left or a
    ''' clash is found, as a remainder of zero or more after counting, or as Int32.MinValue for the
    ''' units treated as unlimited. is親である本体行 switches row matching from plain service-code equality
    ''' to the wider service-type rules used for main rows. i小規模多機能版_サービス種別まで確認必要 only affects
    ''' pro-rated 小規模多機能 and 複合型 comparisons.
    ''' </summary>
    Private Shared Sub calc残り最大_回数(ByRef iデータ As c請求_基本, ByRef i提供票リスト As List(Of c請求_基本), ByVal i小規模多機能版_サービス種別まで確認必要 As Boolean, ByRef o残り最大回数 As Integer, ByRef oIs最終割当て行 As Boolean, Optional is親である本体行 As Boolean = False)
        ' Outputs are reset before any early return, so each exit below reports either these
        ' defaults or a value it set itself.
        o残り最大回数 = 0
        oIs最終割当て行 = False
        ' A missing row yields 0 remaining and False, not the unlimited marker.
        If iデータ Is Nothing Then Exit Sub

        ' Welfare equipment is never compared with other rows here; only iデータ's own figures are
        ' used.
        If iデータ.Is福祉用具 Then
            ' The whole-period total is returned only when both the start and end date-times are
            ' set; if either is null, 0 stays.
            If FCLib.mAdo.isNullDate(iデータ.サービス開始_日時) = False AndAlso FCLib.mAdo.isNullDate(iデータ.サービス終了_日時) = False Then
                ' 福祉用具・住宅改修の場合は、頭から
                o残り最大回数 = iデータ.公費含む回数(en.er期間_曜日.合計)
            End If
            ' oIs最終割当て行 stays False on every welfare-equipment exit.
            Exit Sub
        End If


        ' These two units return Int32.MinValue without scanning the list, so callers must treat
        ' that value as no limit, not as a negative count.
        If iデータ.算定単位 = en.スケジュール_算定単位.一回につき OrElse
            iデータ.算定単位 = en.スケジュール_算定単位.一日につき Then
            ' 一回・一日の場合は、制限なし
            o残り最大回数 = System.Int32.MinValue
            ' The scan and cap logic below apply only to month-bounded units.
            Exit Sub
        Else
            ' The same marker is set before the scan, so the final isNullInt check can tell
            ' whether any counted row ever wrote a remainder.
            o残り最大回数 = System.Int32.MinValue

            ' 月単位の制限回数を求める
            Dim l月単位の制限回数 As Integer = 0

            ' Unit-to-cap mapping: 一月につき and 総合事業独自 read the cap from the row itself, and the rest
            ' use fixed numbers; for example 月4回限度 gives 4. Any unit not listed leaves the cap at
            ' 0, so the first counted row drives the remainder to 0.
            If iデータ.算定単位 = en.スケジュール_算定単位.一月につき Then
                l月単位の制限回数 = iデータ.月単位の算定時の回数
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月1回限度 Then
                l月単位の制限回数 = 1
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月2回限度 Then
                l月単位の制限回数 = 2
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月3回限度 Then
                l月単位の制限回数 = 3
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月4回限度 Then
                l月単位の制限回数 = 4
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月6回限度 Then
                l月単位の制限回数 = 6
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月7回限度 Then '24時間定期②を行っていると発生するケース
                l月単位の制限回数 = 7
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月8回限度 Then
                l月単位の制限回数 = 8
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月12回限度 Then
                l月単位の制限回数 = 12
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月22回限度 Then
                l月単位の制限回数 = 22
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月13日限度 Then
                ' The day-based limits are used as plain counts and are compared against the same
                ' monthly count as the time-based ones.
                l月単位の制限回数 = 13
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.月30日限度 Then
                l月単位の制限回数 = 30
            ElseIf iデータ.算定単位 = en.スケジュール_算定単位.総合事業独自 Then
                ' Taken from the row as is; a 0 here behaves like an unlisted unit.
                l月単位の制限回数 = iデータ.総合事業_月毎の制限回数
            End If

            ' 月間制限を超えていないかチェック
            Dim lカウント As Integer = 0

            ' Rows are scanned in list order, and the scan stops at the first row that uses up the
            ' cap or clashes. The order of i提供票リスト therefore decides which row is reported as the
            ' final allocation.
            For Each o行データ As c請求_基本 In i提供票リスト
                'サービスコードレベルの制限を超えていないかをチェック
                If iデータ.Isオプション行 = False Then

                End If
                ' Set by the service-matching rules below; the later filters can still drop the
                ' row even when this is True.
                Dim lIs制限回数対象 As Boolean = False
                ' Set only on a profession match, so the later home medical-care filter can tell
                ' that match apart from a match by code alone.
                Dim lIs居宅療養行 As Boolean = False ' 居療計画書情報も含めるように変更 2019/1/31

                ' Only rows whose service kind shares its first two characters with iデータ's are
                ' considered; for example, kinds starting A1 are never compared with kinds
                ' starting A5.
                If Mid(iデータ.サービス種類, 1, 2) = Mid(o行データ.サービス種類, 1, 2) Then
                    If "A" = Mid(iデータ.サービス種類, 1, 1) Then
                        ' 計画書外行
                    End If
                    ' For 総合事業 独自定率 or 独自定額 rows, the match is by identical service code, whatever
                    ' is親である本体行 says.
                    If iデータ.is総合事業_独自定率 OrElse iデータ.is総合事業_独自定額 Then
                        If iデータ.サービスコード = o行データ.サービスコード Then
                            lIs制限回数対象 = True
                        End If
                    ElseIf is親である本体行 AndAlso o行データ.Isオプション行 = False Then
                        ' Main-row path, taken when iデータ is a main row and the other row is not an
                        ' option row. Rows of the listed types share the limit. 定期巡回 rows are
                        ' excluded when their name contains ターミナル, and 訪問看護 rows are included only
                        ' when their name contains 定期巡回. A1, A2, A5 and A6 rows qualify here only
                        ' under 月1回限度; their other units fall through to the per-kind branches
                        ' below.
                        If o行データ.intサービス種類 = en.サービス種類.訪問介護予防 OrElse
                           o行データ.intサービス種類 = 65 OrElse
                           o行データ.intサービス種類 = 66 OrElse
                           o行データ.intサービス種類 = en.サービス種類.夜間訪問介護 OrElse
                           o行データ.intサービス種類 = en.サービス種類.小規模多機能型居宅介護 OrElse
                           o行データ.intサービス種類 = en.サービス種類.介護予防小規模多機能型居宅介護 OrElse
                           (
                               o行データ.intサービス種類 = en.サービス種類.定期巡回 AndAlso
                               InStr(o行データ.サービス名称, "ターミナル") = 0
                           ) OrElse
                           o行データ.intサービス種類 = en.サービス種類.複合型サービス OrElse
                           (
                               o行データ.intサービス種類 = en.サービス種類.訪問看護 AndAlso
                               InStr(o行データ.サービス名称, "定期巡回") > 0
                           ) OrElse
                           ("A1" = Mid(o行データ.サービス種類, 1, 2) AndAlso o行データ.算定単位 = en.スケジュール_算定単位.月1回限度) OrElse
                           ("A2" = Mid(o行データ.サービス種類, 1, 2) AndAlso o行データ.算定単位 = en.スケジュール_算定単位.月1回限度) OrElse
                           ("A5" = Mid(o行データ.サービス種類, 1, 2) AndAlso o行データ.算定単位 = en.スケジュール_算定単位.月1回限度) OrElse
                           ("A6" = Mid(o行データ.サービス種類, 1, 2) AndAlso o行データ.算定単位 = en.スケジュール_算定単位.月1回限度) Then


                            ' Pro-rated rows share the limit only with a row that has the same
                            ' pro-rated start and end dates; a different span is treated as a
                            ' separate period.
                            If o行データ.Is日割タイプ Then
                                ' 日割り対応
                                If iデータ.日割_サービス開始日付 = o行データ.日割_サービス開始日付 AndAlso
                                       iデータ.日割_サービス終了日付 = o行データ.日割_サービス終了日付 Then
                                    lIs制限回数対象 = True
                                End If
                            Else
                                ' For 夜間訪問介護, only rows whose name contains one of the two Ⅱ
                                ' spellings count.
                                If en.サービス種類.夜間訪問介護 = o行データ.intサービス種類 Then
                                    If (0 < InStr(o行データ.サービス名称, "夜間訪問介護Ⅱ")) OrElse (0 < InStr(o行データ.サービス名称, "夜間訪問Ⅱ")) Then
                                        lIs制限回数対象 = True
                                    End If
                                Else
                                    ' Every other type matched by the list above counts without
                                    ' further checks.
                                    lIs制限回数対象 = True
                                End If
                            End If

                        ElseIf o行データ.Is居宅療養管理指導行 Then

                            ' Home medical-care rows count only when both rows carry the same
                            ' profession flag. For example, a physician row matches a physician
                            ' row, but a medical-institution pharmacist does not match a pharmacy
                            ' pharmacist.
                            If (iデータ.Is居宅療養_医師 AndAlso o行データ.Is居宅療養_医師) OrElse
                                   (iデータ.Is居宅療養_歯科医師 AndAlso o行データ.Is居宅療養_歯科医師) OrElse
                                   (iデータ.Is居宅療養_医療機関の薬剤師 AndAlso o行データ.Is居宅療養_医療機関の薬剤師) OrElse
                                   (iデータ.Is居宅療養_薬局の薬剤師 AndAlso o行データ.Is居宅療養_薬局の薬剤師) OrElse
                                   (iデータ.Is居宅療養_管理栄養士 AndAlso o行データ.Is居宅療養_管理栄養士) OrElse
                                   (iデータ.Is居宅療養_歯科衛生士 AndAlso o行データ.Is居宅療養_歯科衛生士) OrElse
                                   (iデータ.Is居宅療養_看護職員 AndAlso o行データ.Is居宅療養_看護職員) Then
                                lIs制限回数対象 = True
                                ' Recorded so the later filter keeps this row; a home medical-care
                                ' row that matched without this profession check is dropped there.
                                lIs居宅療養行 = True
                            End If
                        ElseIf Mid(o行データ.サービス種類, 1, 2) = "A1" Then
                            ' 計画書外行
                            If (o行データ.算定単位 = en.スケジュール_算定単位.月22回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月22回限度) OrElse
                               (o行データ.算定単位 = en.スケジュール_算定単位.月4回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月4回限度) OrElse
                               (o行データ.算定単位 = en.スケジュール_算定単位.月8回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月8回限度) OrElse
                               (o行データ.算定単位 = en.スケジュール_算定単位.月12回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月12回限度) Then

                                ' A1 rows share the limit only when both rows use the same
                                ' per-month unit, one of 22, 4, 8 or 12. For example, a 月4回限度 row
                                ' is not counted against a 月8回限度 row.
                                lIs制限回数対象 = True
                            End If
                        ElseIf Mid(o行データ.サービス種類, 1, 2) = "A2" Then
                            ' 計画書外行
                            Dim dataスケジュールA2書式 As c月間スケジュールA2_訪問型サービス独自 = CType(iデータ, c月間スケジュールA2_訪問型サービス独自)
                            ' A2 rows also need the same pattern as iデータ, read through iデータ's A2
                            ' schedule type, before the units are compared.
                            If dataスケジュールA2書式 IsNot Nothing AndAlso
                           o行データ._A2_パターン = dataスケジュールA2書式._sパターン Then
                                If (o行データ.算定単位 = en.スケジュール_算定単位.月22回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月22回限度) OrElse
                                   (o行データ.算定単位 = en.スケジュール_算定単位.月4回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月4回限度) OrElse
                                   (o行データ.算定単位 = en.スケジュール_算定単位.月8回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月8回限度) OrElse
                                   (o行データ.算定単位 = en.スケジュール_算定単位.月12回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月12回限度) Then

                                    ' Reached only when both the pattern and the unit agree.
                                    lIs制限回数対象 = True
                                End If
                            End If

                        ElseIf Mid(o行データ.サービス種類, 1, 2) = "A5" Then
                            ' 計画書外行
                            If (o行データ.算定単位 = en.スケジュール_算定単位.月4回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月4回限度) OrElse
                               (o行データ.算定単位 = en.スケジュール_算定単位.月8回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月8回限度) Then

                                ' A5 rows compare only the 4 and 8 per-month units and have no
                                ' pattern check.
                                lIs制限回数対象 = True
                            End If
                        ElseIf Mid(o行データ.サービス種類, 1, 2) = "A6" Then
                            ' 計画書外行
                            Dim dataスケジュールA6書式 As c月間スケジュールA6_通所型サービス独自 = CType(iデータ, c月間スケジュールA6_通所型サービス独自)
                            ' A6 rows need a matching pattern, read through the A6 schedule type,
                            ' and then the same 4 or 8 per-month unit.
                            If dataスケジュールA6書式 IsNot Nothing AndAlso
                           o行データ._A6_パターン = dataスケジュールA6書式._sパターン Then
                                If (o行データ.算定単位 = en.スケジュール_算定単位.月4回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月4回限度) OrElse
                                   (o行データ.算定単位 = en.スケジュール_算定単位.月8回限度 AndAlso iデータ.算定単位 = en.スケジュール_算定単位.月8回限度) Then

                                    lIs制限回数対象 = True
                                End If
                            End If

                        End If
                    Else
                        ' 通常のサービス種類の場合
                        If iデータ.サービスコード = o行データ.サービスコード Then
                            ' Outside the main-row path, or when the other row is an option row, a
                            ' row shares the limit only when its service code is identical.
                            lIs制限回数対象 = True
                        End If
                    End If
                End If

                ' This flag finally decides whether o行データ is counted. It starts from the match
                ' above and is narrowed by the provider, add-on, home medical-care and 7X filters
                ' that follow.
                Dim lIs福祉用具行_制限回数対象_計画事業者と同じ As Boolean = False

                If lIs制限回数対象 Then
                    '福祉用具行である場合は事業所もチェック
                    If o行データ.Is福祉用具 = False OrElse
                       iデータ.FK_事業所 = o行データ.FK_事業所 Then
                        ' A welfare-equipment row must also belong to iデータ's provider; other rows
                        ' pass this step whatever their provider.
                        lIs福祉用具行_制限回数対象_計画事業者と同じ = True
                        If o行データ.Is福祉用具 Then
                        End If

                    End If
                End If

                ' Marks add-on codes for which a row from a different provider must not count
                ' against iデータ. The checks below only ever set this to True, so one matching
                ' condition is enough.
                Dim lIs金額表記_かぶり確認必要 As Boolean = False
                ' 加算コードまでチェック
                If ((11 = o行データ.intサービス種類 OrElse
                     en.サービス種類.訪問介護予防 = o行データ.intサービス種類) AndAlso
                    (c月間スケジュール11_訪問介護.Code生活機能向上連携加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール11_訪問介護.Code生活機能向上連携加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール11_訪問介護.Code初回加算 = o行データ.サービスコード)) OrElse
                   ("A1" = Mid(o行データ.サービス種類, 1, 2) AndAlso
                    (c月間スケジュールA1_訪問型サービス.Code生活機能向上連携加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュールA1_訪問型サービス.Code生活機能向上連携加算Ⅱ = o行データ.サービスコード)) OrElse
                   ((13 = o行データ.intサービス種類 OrElse
                     63 = o行データ.intサービス種類) AndAlso
                    (c月間スケジュール13_訪問看護.Code介護連携強化加算 = o行データ.サービスコード OrElse
                     c月間スケジュール13_訪問看護.Code初回加算 = o行データ.サービスコード)) OrElse
                   (14 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅲ = o行データ.サービスコード OrElse
                     c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅳ = o行データ.サービスコード)) OrElse
                   (64 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算 = o行データ.サービスコード OrElse
                     c月間スケジュール14_訪問リハ.Code事業所評価加算 = o行データ.サービスコード)) OrElse
                   (16 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ１ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ２ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ１ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ２ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅳ１ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅳ２ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Code認知症短期集中リハ加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅲ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅳ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅴ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Code生活行為向上リハ加算１ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Code生活行為向上リハ加算２ = o行データ.サービスコード OrElse
                     c月間スケジュール16_通所リハ.Code栄養スクリーニング加算 = o行データ.サービスコード)) OrElse
                   (en.サービス種類.夜間訪問介護 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール71_夜間訪問介護.Code２４時間通報対応加算 = o行データ.サービスコード OrElse
                     c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅱロ = o行データ.サービスコード)) Then
                    ' Each code constant is paired with its own service type, so the same code on
                    ' a row of another type does not set the flag here.
                    lIs金額表記_かぶり確認必要 = True
                End If
                ' 生活機能向上連携加算は一緒に請求可能
                If (15 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール15_通所介護.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュール15_通所介護.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュール15_通所介護.Code生活機能向上連携加算１ = o行データ.サービスコード OrElse
                     c月間スケジュール15_通所介護.Code生活機能向上連携加算２ = o行データ.サービスコード OrElse
                     c月間スケジュール15_通所介護.CodeADL維持等加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール15_通所介護.CodeADL維持等加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール15_通所介護.Code栄養スクリーニング加算 = o行データ.サービスコード)) OrElse
                   (66 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール66_予防通所リハ.Code若年性認知症利用者受入加算 = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code運動器機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅰ１ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅰ２ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅰ３ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code事業所評価加算 = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code同一建物減算１１ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code同一建物減算１２ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code同一建物減算２１ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code同一建物減算２２ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code同一建物減算３１ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code同一建物減算３２ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Codeリハビリマネジメント加算 = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code生活行為向上リハ実施加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code生活行為向上リハ実施加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール66_予防通所リハ.Code栄養スクリーニング加算 = o行データ.サービスコード)) OrElse
                   ("A5" = Mid(o行データ.サービス種類, 1, 2) AndAlso
                    (c月間スケジュールA5_通所型サービス.Code運動器機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code事業所評価加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code若年性認知症利用者受入加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code生活向上グループ活動加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅰ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅰ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅰ３ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code複数サービス実施加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code同一建物減算１ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code同一建物減算２ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰイ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰイ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰロ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅰロ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅱ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Codeサービス提供体制加算Ⅱ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code生活機能向上連携加算１ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code生活機能向上連携加算２ = o行データ.サービスコード OrElse
                     c月間スケジュールA5_通所型サービス.Code栄養スクリーニング加算 = o行データ.サービスコード)) OrElse
                   ("A6" = Mid(o行データ.サービス種類, 1, 2) AndAlso
                    (c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code事業所評価加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ３ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰイ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰロ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養改善加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code事業所評価加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ2３ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算2１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算2２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2イ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ2ロ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ2２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養改善加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code事業所評価加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ3３ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算3１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算3２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3イ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ3ロ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ3２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養改善加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code事業所評価加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ4３ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算4１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算4２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4イ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ4ロ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ4２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code運動器機能向上加算5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養改善加算5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code口腔機能向上加算5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code事業所評価加算5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code若年性認知症利用者受入加算5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活向上グループ活動加算5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅰ5３ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code複数サービス実施加算Ⅱ5 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算5１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code同一建物減算5２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5イ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅰ5ロ２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Codeサービス提供体制加算Ⅱ5２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算2１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算3１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算4１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算5１ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算2２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算3２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算4２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code生活機能向上連携加算5２ = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算2 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算3 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算4 = o行データ.サービスコード OrElse
                     c月間スケジュールA6_通所型サービス独自.Code栄養スクリーニング加算5 = o行データ.サービスコード)) OrElse
                   ((en.サービス種類.認知症対応型通所介護 = o行データ.intサービス種類 OrElse
                     en.サービス種類.介護予防認知症対応型通所介護 = o行データ.intサービス種類) AndAlso
                    (c月間スケジュール72_認知症通所介護.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュール72_認知症通所介護.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュール72_認知症通所介護.Code生活機能向上連携加算 = o行データ.サービスコード OrElse
                     c月間スケジュール72_認知症通所介護.Code生活機能向上連携加算２ = o行データ.サービスコード OrElse
                     c月間スケジュール72_認知症通所介護.Code栄養スクリーニング加算 = o行データ.サービスコード)) OrElse
                   ((en.サービス種類.小規模多機能型居宅介護 = o行データ.intサービス種類 OrElse
                     en.サービス種類.介護予防小規模多機能型居宅介護 = o行データ.intサービス種類) AndAlso
                    (c月間スケジュール73_小規模多機能.Code看護職員配置加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code看護職員配置加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code看護職員配置加算Ⅲ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code認知症加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code認知症加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code総合マネジメント体制強化加算 = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code訪問体制強化加算 = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code看取り連携体制加算 = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code若年性認知症利用者受入加算 = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code生活機能向上連携加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code生活機能向上連携加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール73_小規模多機能.Code栄養スクリーニング加算 = o行データ.サービスコード)) OrElse
                   (en.サービス種類.複合型サービス = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール77_複合型サービス.Code認知症加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code認知症加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code総合マネジメント体制強化加算 = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制減算１ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制減算２ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制減算３ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制減算４ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制減算５ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code若年性認知症利用者受入加算 = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code栄養スクリーニング加算 = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code看護体制強化加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール77_複合型サービス.Code訪問体制強化加算 = o行データ.サービスコード)) OrElse
                   (en.サービス種類.地域密着型通所介護 = o行データ.intサービス種類 AndAlso
                    (c月間スケジュール78_地域密着型通所介護.Code口腔機能向上加算 = o行データ.サービスコード OrElse
                     c月間スケジュール78_地域密着型通所介護.Code栄養改善加算 = o行データ.サービスコード OrElse
                     c月間スケジュール78_地域密着型通所介護.Code生活機能向上連携加算 = o行データ.サービスコード OrElse
                     c月間スケジュール78_地域密着型通所介護.Code生活機能向上連携加算２ = o行データ.サービスコード OrElse
                     c月間スケジュール78_地域密着型通所介護.CodeADL維持等加算Ⅰ = o行データ.サービスコード OrElse
                     c月間スケジュール78_地域密着型通所介護.CodeADL維持等加算Ⅱ = o行データ.サービスコード OrElse
                     c月間スケジュール78_地域密着型通所介護.Code栄養スクリーニング加算 = o行データ.サービスコード)) Then
                    ' Day-service, 小規模多機能, 複合型 and 地域密着型通所介護 add-ons set the same flag. For A5 and
                    ' A6, the type is taken from the first two characters of サービス種類, not from
                    ' intサービス種類.
                    lIs金額表記_かぶり確認必要 = True
                End If

                If en.サービス種類.訪問看護 = o行データ.intサービス種類 OrElse
                   63 = o行データ.intサービス種類 OrElse
                   en.サービス種類.定期巡回 = o行データ.intサービス種類 OrElse
                   en.サービス種類.複合型サービス = o行データ.intサービス種類 Then
                    ' The 退院時共同指導加算 constant of the 訪問看護 class is checked for all four listed
                    ' types, including 定期巡回 and 複合型 rows.
                    If c月間スケジュール13_訪問看護.Code退院時共同指導加算 = o行データ.サービスコード Then
                        lIs金額表記_かぶり確認必要 = True
                    End If
                End If

                If ((en.サービス種類.訪問看護 = o行データ.intサービス種類 OrElse
                     63 = o行データ.intサービス種類) AndAlso
                    c月間スケジュール13_訪問看護.Code看護体制強化加算Ⅰ = o行データ.サービスコード) OrElse
                   c月間スケジュール13_訪問看護.Code看護体制強化加算Ⅱ = o行データ.サービスコード Then
                    ' The nursing-system bonus codes of the 訪問看護 class also set the flag.
                    lIs金額表記_かぶり確認必要 = True
                End If
                If en.サービス種類.小規模多機能型居宅介護 = o行データ.intサービス種類 OrElse
                     en.サービス種類.介護予防小規模多機能型居宅介護 = o行データ.intサービス種類 Then
                    '看護、介護、訪問のいずれかの体制加算を請求していれば可能
                    If c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅰイ = o行データ.サービスコード OrElse
                        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅰロ = o行データ.サービスコード OrElse
                        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅱ = o行データ.サービスコード OrElse
                        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅲ = o行データ.サービスコード Then

                        ' Provision-system add-ons of 小規模多機能 and its preventive form set the flag.
                        lIs金額表記_かぶり確認必要 = True
                    End If
                End If
                If en.サービス種類.定期巡回 = o行データ.intサービス種類 OrElse
                       en.サービス種類.複合型サービス = o行データ.intサービス種類 Then
                    '看護、介護、訪問のいずれかの体制加算を請求していれば可能
                    If c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅰイ = o行データ.サービスコード OrElse
                        c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅰロ = o行データ.サービスコード OrElse
                        c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅱ = o行データ.サービスコード OrElse
                        c月間スケジュール76_定期巡回随時訪問介護看護.Codeサービス提供体制加算Ⅲ = o行データ.サービスコード Then

                        ' 定期巡回 and 複合型 rows are checked against the provision-system codes of the
                        ' 定期巡回 class.
                        lIs金額表記_かぶり確認必要 = True
                    End If
                End If
                If en.サービス種類.定期巡回 = o行データ.intサービス種類 Then
                    If c月間スケジュール76_定期巡回随時訪問介護看護.Code総合マネジメント体制強化加算 = o行データ.サービスコード OrElse
                        c月間スケジュール76_定期巡回随時訪問介護看護.Code生活機能向上連携加算Ⅰ = o行データ.サービスコード OrElse
                        c月間スケジュール76_定期巡回随時訪問介護看護.Code生活機能向上連携加算Ⅱ = o行データ.サービスコード Then
                        ' 定期巡回 rows also flag the management and 生活機能向上連携 add-ons.
                        lIs金額表記_かぶり確認必要 = True
                    End If
                End If

                ' 短期入所
                If 21 = o行データ.intサービス種類 OrElse
                   24 = o行データ.intサービス種類 Then
                    If c月間スケジュール21_短期生活.Code生活機能向上連携加算１ = o行データ.サービスコード OrElse
                       c月間スケジュール21_短期生活.Code生活機能向上連携加算２ = o行データ.サービスコード Then
                        ' Types 21 and 24 flag only the two 生活機能向上連携 codes.
                        lIs金額表記_かぶり確認必要 = True
                    End If
                End If
                ' GH短期
                If 38 = o行データ.intサービス種類 OrElse
                   39 = o行データ.intサービス種類 Then
                    If c月間スケジュール38_GH短期.Code生活機能向上連携加算 = o行データ.サービスコード Then
                        ' Types 38 and 39 flag a single 生活機能向上連携 code.
                        lIs金額表記_かぶり確認必要 = True
                    End If
                End If

                ' 地域密着型サービス
                If (o行データ.Is地域密着型_7X_初期加算行) Then
                    ' Any 7X initial add-on row is flagged without a code check, whatever its
                    ' service type.
                    lIs金額表記_かぶり確認必要 = True
                End If

                If lIs金額表記_かぶり確認必要 Then
                    '通所リハなど計画事業者と異なる : 通所リハなど、特定の加算はサ種内で計画事業者が異なっていても日付＆時間が被っていれば片方しか金額は請求できない(名寄せ等エラーにもの原因 20180315)
                    If iデータ.FK_事業所 <> o行データ.FK_事業所 Then
                        ' Only the provider is compared here; a flagged row from the same provider
                        ' keeps counting.
                        lIs福祉用具行_制限回数対象_計画事業者と同じ = False
                    End If
                End If

                '居宅療養管理指導方針に沿う
                If o行データ.Is居宅療養管理指導行 AndAlso lIs居宅療養行 = False Then
                    ' A home medical-care row that got this far without a profession match is
                    ' dropped, even if its service code equals iデータ's.
                    lIs福祉用具行_制限回数対象_計画事業者と同じ = False
                End If

                '地域密着型_7Xは初期加算もセットで無いといけない(実施記録の確認がマッチングの根拠)
                If lIs福祉用具行_制限回数対象_計画事業者と同じ AndAlso iデータ.Is地域密着型_7X_初期加算行 AndAlso
                    o行データ.Is地域密着型_7X_初期加算行 = False Then

                    ' When iデータ is a 7X initial add-on row, only other 7X initial add-on rows may
                    ' count. The reverse is not checked, so a non-initial iデータ can still count an
                    ' initial row.
                    lIs福祉用具行_制限回数対象_計画事業者と同じ = False
                End If

                If lIs福祉用具行_制限回数対象_計画事業者と同じ AndAlso iデータ.Is地域密着型_7X_減算独立行 AndAlso
                    o行データ.Is地域密着型_7X_減算独立行 = False Then

                    ' The same one-sided rule applies to 7X standalone reduction rows.
                    lIs福祉用具行_制限回数対象_計画事業者と同じ = False
                End If


                ' From here a counted row either updates the remainder or, for pro-rated iデータ, is
                ' tested for clashes. Rows that failed the filters are skipped entirely.
                If lIs福祉用具行_制限回数対象_計画事業者と同じ Then
                    ' Pro-rated iデータ never adds to lカウント. This branch can only return 0 on a
                    ' clash, so if the scan finishes, the remainder is whatever was set before the
                    ' loop.
                    If iデータ.Is日割タイプ Then
                        ' 実働時間考慮
                        Dim l比較はサービス種類まで As Boolean = True
                        ' Only when the caller asks for it, and only for 小規模多機能, its preventive
                        ' form or 複合型, does the comparison extend to the stay, day-visit,
                        ' home-visit care and end-of-life flags.
                        If i小規模多機能版_サービス種別まで確認必要 Then
                            If en.サービス種類.小規模多機能型居宅介護 = iデータ.intサービス種類 OrElse
                               en.サービス種類.介護予防小規模多機能型居宅介護 = iデータ.intサービス種類 OrElse
                               en.サービス種類.複合型サービス = iデータ.intサービス種類 Then

                                ' A difference in either the stay or the day-visit flag clears the
                                ' same-kind condition.
                                If iデータ.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 <> o行データ.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 OrElse
                                    iデータ.Is小規模多機能_提供票ビュー用_サービス種別_通い <> o行データ.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                    l比較はサービス種類まで = False
                                Else
                                    ' Home-visit care is compared only when both the stay and the
                                    ' day-visit flags agree.
                                    If iデータ.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = o行データ.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                        ' 通してOK
                                    Else
                                        l比較はサービス種類まで = False
                                    End If
                                End If

                                ' The end-of-life flag is compared in every case, so a difference
                                ' there alone also clears the condition.
                                If iデータ.Is小規模多機能_提供票ビュー用_サービス種別_看取り = o行データ.Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                                    ' 通してOK
                                Else
                                    l比較はサービス種類まで = False
                                End If

                            End If
                        End If
                        ' A clash needs both a differing kind or start/end time and an identical
                        ' pro-rated date range. Times are compared as hours and minutes. For
                        ' example, the same range with 09:00 against 10:00 returns 0, while a
                        ' different range with different times passes.
                        If l比較はサービス種類まで = False OrElse
                           FCLib.fc.d日付関係.時間HM(iデータ.サービス開始_日時, False) <> FCLib.fc.d日付関係.時間HM(o行データ.サービス開始_日時, False) OrElse
                           FCLib.fc.d日付関係.時間HM(iデータ.サービス終了_日時, False) <> FCLib.fc.d日付関係.時間HM(o行データ.サービス終了_日時, False) Then
                            If iデータ.日割_サービス開始日付 = o行データ.日割_サービス開始日付 AndAlso
                               iデータ.日割_サービス終了日付 = o行データ.日割_サービス終了日付 Then
                                '同じ日で時間または種別が異なる場合は対象外
                                o残り最大回数 = 0

                                ' oIs最終割当て行 stays False on this exit and on the two clash exits
                                ' below.
                                Exit Sub
                            End If
                        End If

                        ' 日割 サービスコードが異なっている場合は対象外
                        If iデータ.日割_サービス開始日付 = o行データ.日割_サービス開始日付 AndAlso
                           iデータ.日割_サービス終了日付 = o行データ.日割_サービス終了日付 AndAlso
                           iデータ.サービスコード <> o行データ.サービスコード Then
                            ' The same range with a different service code is also a clash, even
                            ' when the times and kinds agree.
                            o残り最大回数 = 0
                            Exit Sub
                        End If

                        ' 日割 サテライトが異なっている場合は対象外
                        If iデータ.日割_サービス開始日付 = o行データ.日割_サービス開始日付 AndAlso
                           iデータ.日割_サービス終了日付 = o行データ.日割_サービス終了日付 AndAlso
                           iデータ.サービスコード = o行データ.サービスコード AndAlso
                           iデータ.FK_サテライト <> o行データ.FK_サテライト Then
                            ' The same range and code with a different サテライト is a clash too. Only
                            ' rows that agree on range, code and サテライト let the scan continue.
                            o残り最大回数 = 0
                            Exit Sub
                        End If


                    Else
                        ' 一日単位の場合
                        If iデータ.is総合事業_独自定率定額_週単位 Then
                            ' Week-based 総合事業 rows are counted only against rows from the same
                            ' provider, and l月単位の制限回数 plays no part in this branch.
                            If iデータ.FK_事業所 = o行データ.FK_事業所 Then
                                ' The weekly helper overwrites o残り最大回数 for each same-provider row
                                ' instead of accumulating into lカウント.
                                calc残り最大_回数_週単位(iデータ, o行データ, o残り最大回数)
                                ' A nonzero weekly remainder lets the scan continue, so the
                                ' remainder from the last same-provider row is the one returned.
                                If 0 = o残り最大回数 Then
                                    ' Equals_提供票 decides whether the row that ran out is iデータ's
                                    ' own entry; only then is iデータ marked final.
                                    If iデータ.Equals_提供票(o行データ, False) Then
                                        oIs最終割当て行 = True
                                    End If

                                    ' The scan ends at the first zero weekly remainder, whether or
                                    ' not the row matched iデータ.
                                    Exit Sub
                                End If

                            End If
                        Else
                            ' Monthly counts of each counted row add up across the scan. For
                            ' example, with 月4回限度 and counted rows of 1 and 2, the remainder goes
                            ' to 3 and then 1. A third row of 2 gives Max(0, 4 - 5) = 0, not -1.
                            lカウント += o行データ.公費含む回数(en.er期間_曜日.月)

                            ' 残り回数
                            o残り最大回数 = System.Math.Max(0, l月単位の制限回数 - lカウント)

                            ' The scan stops at the first row that exhausts the cap; rows after it
                            ' are never looked at.
                            If 0 = o残り最大回数 Then

                                ' The flag is only raised here, never cleared, and only when the
                                ' exhausting row equals iデータ as a provision-sheet entry.
                                Dim lIs最終割当て行 As Boolean = iデータ.Equals_提供票(o行データ, False)
                                If lIs最終割当て行 Then
                                    oIs最終割当て行 = True
                                End If
                                ' Leaving here skips the end-of-scan flag, so a row other than
                                ' iデータ that exhausts the cap leaves oIs最終割当て行 False.
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Next

            ' Reached only when no row exhausted the limit or clashed, so iデータ is marked final
            ' whenever the whole list was scanned.
            oIs最終割当て行 = True

            ' When isNullInt reports the result as unset, as can happen when no row reached the
            ' counting step, the full cap is returned; with 月3回限度, for example, the result is then
            ' 3.
            If FCLib.mAdo.isNullInt(o残り最大回数) Then o残り最大回数 = l月単位の制限回数
        End If
    End Sub


End Class
