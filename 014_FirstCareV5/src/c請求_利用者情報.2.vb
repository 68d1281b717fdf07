' Aggregates one user's monthly billing rows (別表) into unit and money totals and supports the
' billing screens and forms. Remake特地加算行_国保連用 folds each 特地加算/中山間地域 row into its matching total
' row and turns the row into a detail row. Sum単位数_金額 walks a mixed list of detail and total rows
' and fills a per-service unit dictionary plus limit-related and money totals. When 被保険者番号 starts
' with "H", it hands the money totals to s_Cals再計算_生保単独専用, which reorders the rows, runs the
' c生保単独専用 recalculation, writes the results into matching c単位数管理DB_データ records and keeps the
' computed list in a field. The remaining members derive mid-month change dates, choose the
' 区分支給限度額 used for calculation or display, build error texts, and read the care level on the day
' of the latest schedule entry for a service and office.
Imports FCLib
Imports FCLib.en

Partial Public Class c請求_利用者情報


    ''' <summary>
    ''' 既に回数や日付情報が全て消去されている前提で、二回目以降の戻り値　明細行を追加した二重リスト（同じサービス種類が再び出てくる）を返す。
    ''' </summary>
    Public Function Remake特地加算行_国保連用(ByRef i別表リスト As List(Of c請求_基本)) As List(Of c請求_基本)
        ' Every input row is added to r in its original order, converted or not. The amounts of
        ' each 特地加算/中山間地域 row are added onto the first total row in the same list with the same
        ' FK_事業所 and サービス種類. For example, a 特地 row with 費用総額 500 and a total row with 10000 leave
        ' the total row at 10500.
        Dim r = New List(Of c請求_基本)
        For Each l As c請求_基本 In i別表リスト
            With l
                If l.Is特地加算行や中山間地域行 Then
                    ' The inner scan always starts from the head of the list, so only the first
                    ' matching total row receives the amounts.
                    For Each item合計行 As c請求_基本 In i別表リスト
                        With item合計行
                            If item合計行.Is合計行 AndAlso
                               l.FK_事業所 = item合計行.FK_事業所 AndAlso l.サービス種類 = item合計行.サービス種類 Then

                                ' Nine slots (0 to 8) of 保険分と公費分 are accumulated per total row.
                                For s As en.保険分と公費分 = 0 To CType(8, en.保険分と公費分)
                                    .公費含む区分支給限度対象外_単位数(s) += l.公費含む区分支給限度対象外_単位数(s)
                                    .公費含む公費別請求額(s) += l.公費含む公費別請求額(s)
                                    .公費含む利用者負担額(s) += l.公費含む利用者負担額(s)
                                Next

                                ' The 公費 arrays hold three slots, 0 to 2.
                                For i = 0 To 2
                                    .公費請求額(i) += l.公費請求額(i)
                                    .公費本人負担額(i) += l.公費本人負担額(i)
                                Next

                                .費用総額 += l.費用総額
                                .保険給付額 += l.保険給付額
                                .利用者負担額_保険対象分 += l.利用者負担額_保険対象分

                                ' Stops after one match so the amounts are never added to two
                                ' total rows.
                                Exit For
                            End If
                        End With
                    Next

                    'ここで特地加算行をコンバート　立て
                    .Is合計行 = False
                    ' After conversion the row no longer satisfies Is合計行, so a later 特地 row cannot
                    ' match it as a total row.
                    .Is明細行 = True
                    ' Slot 0 of 公費含むサービス単位数_金額 becomes the row's own サービス単位数.
                    .サービス単位数 = .公費含むサービス単位数_金額(0)

                    For s As en.保険分と公費分 = 0 To CType(8, en.保険分と公費分)


                        ' Each slot with a positive amount is counted as one occurrence; slots at
                        ' zero keep their current count.
                        If .公費含むサービス単位数_金額(s) > 0 Then .公費含む回数(s) = 1


                    Next

                End If
            End With
            r.Add(l)
        Next
        Return r

    End Function


    ''' <summary>
    ''' Thin wrapper that passes all three lists straight to the shared c単位数管理DB_データ initialiser.
    ''' </summary>
    Public Sub Makeサービス種類別単位数リスト初期化(ByRef i月間スケジュールDB_リスト As List(Of c月間DB_データ), ByRef i月単位情報 As c請求_月単位情報,
                                                       ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ))

        c単位数管理DB_データ.Makeサービス種類別単位数リスト_初期化(i月間スケジュールDB_リスト, i月単位情報, i単位数管理_リスト)

    End Sub

    ''' <summary>
    ''' 単位数は限度額基準内 ＋ 限度額基準超　の合計を返す
    ''' </summary>
    ''' <param name="is利用者請求書の特地加算行を対象とする">別表データ_リストの内、更に”加算タイプが””共通加算””の別表行”のみで再計算する事。定期巡回の複合サービスは600と104のデータも共通加算である点重要</param>
    Public Sub Sum単位数_金額(ByVal i別表_明細行と合計行リスト As List(Of c請求_基本),
                                                    ByRef oサービス種類別単位数リスト As _SS(Of Integer),
                                                    ByRef o単位数管理DB_リスト As List(Of c単位数管理DB_データ),
                                                    ByRef o単位数_利用分 As Integer,
                                                    ByRef o単位数_種類支給限度基準を超える単位数 As Integer,
                                                    ByRef o単位数_種類支給限度内 As Integer,
                                                    ByRef o単位数_区分支給限度基準を超える単位数 As Integer,
                                                    ByRef o単位数_区分支給限度内 As Integer,
                                                    ByRef o単位数_区分支給限度対象外 As Integer,
                                                    ByRef o金額_費用総額 As Integer,
                                                    ByRef o金額_保険負担分 As Integer,
                                                    ByRef o金額_公費負担分 As Integer,
                                                    ByRef o金額_利用者負担分 As Integer,
                                                    ByRef o金額_利用者負担_全額自費分 As Integer,
                                                    Optional is利用者請求書の特地加算行を対象とする As Boolean = False,
                                                    Optional ByRef o単位数_超過分に対する限度対象外のみ As Integer = Integer.MinValue,
                                                    Optional ByVal i生保単独の公費本人負担額按分のための自社他社全ての別表リスト As List(Of c請求_基本) = Nothing)

        ' Every output is reset here, so callers get totals for this list only and not running
        ' sums across calls.
        oサービス種類別単位数リスト = New _SS(Of Integer)(True)


        o単位数_利用分 = 0


        o単位数_種類支給限度基準を超える単位数 = 0
        o単位数_種類支給限度内 = 0

        o単位数_区分支給限度基準を超える単位数 = 0
        o単位数_区分支給限度内 = 0
        o単位数_区分支給限度対象外 = 0

        o金額_費用総額 = 0
        o金額_保険負担分 = 0
        o金額_公費負担分 = 0
        o金額_利用者負担分 = 0
        o金額_利用者負担_全額自費分 = 0

        ' Collects the over-limit units of 特地/処遇改善/限度基準対象外_データ rows that are not Is30日超スケジュール. It
        ' is reported only through o単位数_超過分に対する限度対象外のみ.
        Dim totalR限度内超過分 As Integer = 0
        For Each d明細行 As c請求_基本 In i別表_明細行と合計行リスト

            With d明細行

                Dim is特地加算合計行をカウント As Boolean = False


                ' Row selection: with the invoice flag set, 特地 and 処遇改善 rows are counted.
                ' Otherwise only total rows and out-of-limit detail rows pass, and every other row
                ' is skipped at Continue For.
                If is利用者請求書の特地加算行を対象とする AndAlso
                   (.Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行) Then
                    'ここはCashManagerパスでもある

                    '例外が２つある
                    '1.地域行には明細行があるので、計算から外される
                    '２．ターミナル加算の無料行はコードが自分と異なるので、
                    '      実績別表の集計ではなく、この請求書（国保連へのデータ）のデータをここからでも集計しないと抜け落ちる
                ElseIf .Is合計行 OrElse .Is明細行の限度基準対象外サービス Then
                    '総合事業_独自定額定率は約束事項としてビュー条件の種類支給限度基準額Aがないことで　るいけいの無料表示としている（ピンク）
                    If (.is総合事業_独自定額 OrElse .is総合事業_独自定率) AndAlso
                     (.Is合計行 = False AndAlso .Is独自定率定額_行全て限度額管理対象外) Then
                        ' 総合事業 定額/定率 detail rows whose lines are all outside limit management are
                        ' left out of every total.
                        Continue For
                    End If

                    ' Terminal-care codes under service types 13/76 or 76/77 mark a total row with
                    ' is特地加算合計行をカウント. That flag only stops the zeroing of 単位数_区分支給限度対象外 further
                    ' down.
                    If ((13 = .intサービス種類 OrElse 76 = .intサービス種類) AndAlso
                         c月間スケジュール13_訪問看護.Codeターミナルケア加算 = .サービスコード) OrElse
                       ((76 = .intサービス種類 OrElse 77 = .intサービス種類) AndAlso
                         c月間スケジュール77_複合型サービス.Codeターミナルケア加算 = .サービスコード) Then
                        If .Is合計行 Then
                            is特地加算合計行をカウント = True
                        Else

                        End If
                    End If
                Else
                    Continue For

                End If


                ' The dictionary key is the first two characters of サービス種類.
                Dim serviceName As String = Mid(.サービス種類, 1, 2)

                Dim 単位数_利用分 As Integer = .公費含むサービス単位数_金額(0)
                If .Is明細行の限度基準対象外サービス Then
                    ' For example, an out-of-limit detail row with 300 units in slot 0 but 0 in
                    ' 公費含む区分支給限度対象外_単位数(0) contributes 0 to 利用分.
                    If .公費含む区分支給限度対象外_単位数(0) = 0 Then 単位数_利用分 = 0
                End If
                Dim 単位数_種類支給限度内 As Integer = .公費含む種類支給限度基準内単位数(0)
                Dim 単位数_種類限度Over As Integer = .種類支給限度基準を超える単位数

                Dim 単位数_区分支給限度内 As Integer = .公費含む区分支給限度基準内単位数(0)
                Dim 単位数_区分限度Over As Integer = .区分支給限度基準を超える単位数

                Dim 単位数_区分支給限度対象外 As Integer = .公費含む区分支給限度対象外_単位数(0)

                Dim 限度超えの超過分単位数 As Integer = 0


                ' Only these row kinds carry their 区分支給限度基準を超える単位数 into totalR限度内超過分.
                If .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 OrElse .Is限度基準対象外_データ Then
                    限度超えの超過分単位数 = .区分支給限度基準を超える単位数
                End If

                If is特地加算合計行をカウント Then
                    'これ以降の金額や単位数、回数の集計をカウントしない。
                    'それまでの段階で、特地加算行 Or 220などの合計もカウントしておく
                ElseIf .is総合事業_独自定額 OrElse .is総合事業_独自定率 Then
                    'なにもしない
                Else
                    ' Out-of-limit detail rows do not add to 区分支給限度対象外 unless they are
                    ' terminal-care total rows or 総合事業 定額/定率 rows.
                    If .Is明細行の限度基準対象外サービス Then
                        単位数_区分支給限度対象外 = 0
                    End If
                End If

                Dim 費用総額 As Integer = .費用総額

                Dim 保険給付額 As Integer = .保険給付額
                ' The three 公費 slots are summed into one amount per row.
                Dim 公費負担額 As Integer = .公費請求額(0) + .公費請求額(1) + .公費請求額(2)
                Dim 公費本人負担額 As Integer = .公費本人負担額(0) + .公費本人負担額(1) + .公費本人負担額(2)

                Dim oSum自費分 As Integer = d明細行.利用者負担額_全額自費分


                Dim oSum保険対象分 As Integer = d明細行.利用者負担額_保険対象分

                Dim isサービス提供分 As Boolean = False


                ' In service-provider mode, or when the 請求 tab is active, only rows of the user's
                ' own service office are counted. In any other context every selected row counts.
                If FC.Isサービス提供モード OrElse Run.MajorNo = en.タブボタン_番号.請求 Then
                    If mCashManager.Get自社情報.Is自社_サービス提供事業所(d明細行.サービス種類, d明細行.FK_事業所) = True Then
                        isサービス提供分 = True
                    End If
                Else
                    isサービス提供分 = True

                End If

                If isサービス提供分 Then


                    ' Per-service units start from 利用分. Over-limit units of 特地/処遇改善/限度基準対象外_データ
                    ' rows are added on top unless the row is Is30日超スケジュール.
                    oサービス種類別単位数リスト(serviceName) = oサービス種類別単位数リスト(serviceName) + 単位数_利用分

                    If .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 OrElse .Is限度基準対象外_データ Then
                        If Not .Is30日超スケジュール Then

                            oサービス種類別単位数リスト(serviceName) = oサービス種類別単位数リスト(serviceName) + .区分支給限度基準を超える単位数
                        End If

                    End If

                    If serviceName = "99" Then
                        ' For key "99" the 全額自費分 amount is added into the same per-service figure.
                        oサービス種類別単位数リスト(serviceName) = oサービス種類別単位数リスト(serviceName) + oSum自費分
                    End If

                    o単位数_利用分 = o単位数_利用分 + 単位数_利用分

                    If Not .Is30日超スケジュール Then '総合事業独自定率定額の「28日目」等の「超えた日」に未対応なので、実家独自０は暫定対応としてカウントしない


                        If .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 OrElse .Is限度基準対象外_データ Then


                            o単位数_利用分 = o単位数_利用分 + .区分支給限度基準を超える単位数

                        End If

                    End If

                    o単位数_種類支給限度内 += 単位数_種類支給限度内
                    If Not .Is30日超スケジュール Then
                        ' Rows flagged Is30日超スケジュール add their within-limit units but none of their
                        ' over-limit units.
                        o単位数_種類支給限度基準を超える単位数 += 単位数_種類限度Over
                    End If

                    o単位数_区分支給限度内 += 単位数_区分支給限度内
                    If Not .Is30日超スケジュール Then
                        o単位数_区分支給限度基準を超える単位数 += 単位数_区分限度Over

                        totalR限度内超過分 += 限度超えの超過分単位数
                    End If

                    o単位数_区分支給限度対象外 += 単位数_区分支給限度対象外

                    If .Is限度基準対象外_データ Then
                        If Not .Is30日超スケジュール Then
                            'なぜ？明細行オンリー
                            o単位数_区分支給限度対象外 += 単位数_区分限度Over
                        End If
                    End If

                    o金額_費用総額 += 費用総額
                    o金額_保険負担分 += 保険給付額

                    o金額_公費負担分 += 公費負担額


                    o金額_利用者負担分 += oSum保険対象分

                    If .保険給付率 = 0.0# Then
                        If 0 < 公費本人負担額 Then
                        End If
                    End If
                    o金額_利用者負担_全額自費分 += oSum自費分 'なので通常０


                    Dim d単位数管理 As c単位数管理DB_データ = c単位数管理DB_データ.Find(o単位数管理DB_リスト, .FK_事業所, serviceName, .サービスコード, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)
                    If Not d単位数管理 Is Nothing Then
                    End If

                End If
            End With
        Next


        ' For 被保険者番号 values starting with "H", the loop's 公費負担分 and 利用者負担分 are replaced by the
        ' recalculation. The all-offices list is used when supplied, otherwise the same input
        ' list. Passing FC.Isサービス提供モード restricts the summed amounts to the user's own offices.
        If "H" = Mid(保険証情報.被保険者番号, 1, 1) Then
            Dim 合計単位数のための別表リスト As List(Of c請求_基本) = i生保単独の公費本人負担額按分のための自社他社全ての別表リスト
            If 合計単位数のための別表リスト Is Nothing Then 合計単位数のための別表リスト = i別表_明細行と合計行リスト
            s_Cals再計算_生保単独専用(FC.Isサービス提供モード, 合計単位数のための別表リスト, Me.公費リスト, o単位数管理DB_リスト, o金額_公費負担分, o金額_利用者負担分)

        Else
            If 0 < o金額_公費負担分 Then
            End If
        End If


        ' The optional output defaults to Integer.MinValue, so it is written only when the caller
        ' passes a different starting value.
        If Integer.MinValue <> o単位数_超過分に対する限度対象外のみ Then
            o単位数_超過分に対する限度対象外のみ = totalR限度内超過分
        End If

    End Sub


    ''' <summary>
    ''' Sum単位数_金額　から独立させた
    ''' </summary>
    Private Sub s_Cals再計算_生保単独専用(ByVal is公費請求額と利用者負担額の集計は自社分のみ As Boolean, ByVal i別表データ_リスト As List(Of c請求_基本), ByVal i公費リスト As List(Of c請求_公費情報), ByVal i単位数管理DB_リスト As List(Of c単位数管理DB_データ), ByRef o公費請求額 As Integer, ByRef o保険分_利用者負担額 As Integer)

        ' Filled by c生保単独専用….Add and Calc…, then published to _生保単独専用_公費本人負担額計算済みリスト at the end.
        Dim r生保単独の公費本人負担額1レコード目のみの計算済みリスト As New List(Of c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算)
        Dim i公費本人負担額 As Integer = 0

        Dim 利用者負担額_サービス毎 As New _SS(Of Integer)(True)

        Dim r新バージョン_自社を優先する請求_全てのサービス種類を自社の別表で集計するようのリスト As New List(Of c請求_基本)


        Dim isLastは他社を含み按分処理 As Boolean = False


        ' 公費 entries with a positive 本人負担額1 set i公費本人負担額, and a later one overwrites an earlier
        ' one. The scan stops at the first of them with Is支払い額は自社を優先する. Entries with zero or null
        ' 本人負担額1 supply 利用者負担額_サービス毎 instead, the last one winning.
        For Each f公費 As c請求_公費情報 In i公費リスト

            If 0 < Null2Int(f公費.本人負担額1) Then
                i公費本人負担額 = f公費.本人負担額1
                If f公費.Is支払い額は自社を優先する Then
                    isLastは他社を含み按分処理 = True
                    Exit For
                End If
            Else
                利用者負担額_サービス毎 = f公費.利用者負担額_サービス毎
            End If
        Next
        ' When the own-office priority applies, own-office rows come first and other offices' rows
        ' after them. This order is the order in which the recalculation list is built and later
        ' processed.
        If isLastは他社を含み按分処理 Then
            'まずは主体のサービス種類の別表行集計を優先し、他社のサービス種類分は最後に集計する

            '未処理のリストを作る
            For Each d明細行 As c請求_基本 In i別表データ_リスト
                ' A row counts as own-office when its FK_事業所 equals the own office registered for
                ' its two-character service prefix.
                If d明細行.FK_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(d明細行.サービス種類, 1, 2)) Then
                    r新バージョン_自社を優先する請求_全てのサービス種類を自社の別表で集計するようのリスト.Add(d明細行)
                End If
            Next
            For Each d明細行 As c請求_基本 In i別表データ_リスト
                If d明細行.FK_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(d明細行.サービス種類, 1, 2)) Then
                Else
                    r新バージョン_自社を優先する請求_全てのサービス種類を自社の別表で集計するようのリスト.Add(d明細行)
                End If
            Next

        Else

            For Each d明細行 As c請求_基本 In i別表データ_リスト
                r新バージョン_自社を優先する請求_全てのサービス種類を自社の別表で集計するようのリスト.Add(d明細行)

            Next
        End If


        For Each d明細行 As c請求_基本 In r新バージョン_自社を優先する請求_全てのサービス種類を自社の別表で集計するようのリスト

            ' Total rows normally supply rate, unit price and unit slots 0 to 3. Total rows that
            ' are 特地/処遇改善 rows and out-of-limit detail rows enter with rate 0 and zero units,
            ' keeping only 費用総額. Other detail rows are not added at all.
            If d明細行.Is合計行 Then
                If d明細行.Is介護職員処遇改善加算行 OrElse d明細行.Is介護職員等特定処遇改善加算行 OrElse d明細行.Is特地加算行や中山間地域行 Then
                    'それぞれ金額の集計なし、なのに合計行扱い、つまりコンバートを施した　行なので明細と同じAdd処理とする
                    c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(r生保単独の公費本人負担額1レコード目のみの計算済みリスト, d明細行.サービス種類, d明細行.FK_事業所, d明細行.費用総額, 0.0,
                                   0, 0, 0, 0, 0)

                Else
                    c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(r生保単独の公費本人負担額1レコード目のみの計算済みリスト, d明細行.サービス種類, d明細行.FK_事業所, d明細行.費用総額, d明細行.保険給付率,
                                     d明細行.単位数単価,
                                     d明細行.公費含むサービス単位数_金額(0), d明細行.公費含むサービス単位数_金額(1), d明細行.公費含むサービス単位数_金額(2), d明細行.公費含むサービス単位数_金額(3))
                End If

            ElseIf d明細行.Is明細行の限度基準対象外サービス Then

                c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(r生保単独の公費本人負担額1レコード目のみの計算済みリスト, d明細行.サービス種類, d明細行.FK_事業所, d明細行.費用総額, 0.0,
                        0, 0, 0, 0, 0)
            End If
        Next


        '利用者負担額_サービス毎 から（按分した？）保険分の利用者負担額を求め、公費分の公費請求額及び公費本人負担額を求める
        c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Calc利用者負担額と公費本人負担額(r生保単独の公費本人負担額1レコード目のみの計算済みリスト, i公費本人負担額, 利用者負担額_サービス毎)
        ' The outputs are overwritten, not added to, so the values computed by Sum単位数_金額 are
        ' discarded for this user.
        o公費請求額 = 0 : o保険分_利用者負担額 = 0
        For Each r As c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算 In r生保単独の公費本人負担額1レコード目のみの計算済みリスト
            ' The lookup uses an empty code, DateTime.MinValue and an empty insurer number. It
            ' matches the record for the office and service as a whole, which then receives the
            ' recalculated 公費 and user amounts.
            Dim d公費集計行の単位数管理 As c単位数管理DB_データ = c単位数管理DB_データ.Find(i単位数管理DB_リスト, r.FK_事業所, Mid(r.サービス種類, 1, 2), "", DateTime.MinValue, "")
            If Not d公費集計行の単位数管理 Is Nothing Then

                d公費集計行の単位数管理.訪通_公費負担分_金額 = r.公費請求額
                d公費集計行の単位数管理.訪通_利用者負担分_金額 = r.利用者負担額

            End If

            Dim is旧バージョン_自社のサービス種類だけ集計 As Boolean = True
            ' With the own-only flag, a record is summed only when its FK_事業所 is the registered
            ' own office for its サービス種類. Without it, every record is summed.
            If is公費請求額と利用者負担額の集計は自社分のみ Then
                If mCashManager.認証適用後のサービス種類別自社FK_事業所List(r.サービス種類) = r.FK_事業所 Then
                Else
                    is旧バージョン_自社のサービス種類だけ集計 = False
                End If
            End If
            If is旧バージョン_自社のサービス種類だけ集計 Then
                o公費請求額 += r.公費請求額
                o保険分_利用者負担額 += r.利用者負担額

            End If
        Next


        ' Keeps the computed records on the instance for later use.
        _生保単独専用_公費本人負担額計算済みリスト = r生保単独の公費本人負担額1レコード目のみの計算済みリスト

    End Sub


    ''' <summary>
    ''' 単位数超えが1日でもある場合、サービス種類をキーにした各種類ごとの最初の超過日を返す
    ''' 単位数超過がなければ戻り値０件のList(Of KeyValuePair(Of String, Integer))を返す
    ''' </summary>
    Public Function Getサービス種類ごとの単位数超過日List(ByVal i別表リスト As List(Of c請求_基本)) As List(Of KeyValuePair(Of String, Integer))

        ' Result is keyed by two-character service prefix. A null or empty input yields an empty
        ' list.
        Dim r = New _SS(Of Integer)(True)
        If i別表リスト Is Nothing Then Return r.GetList_サービス提供分のみ(False, True)

        For Each b As c請求_基本 In i別表リスト

            With b
                Dim serviceName As String = Mid(.サービス種類, 1, 2)
                If FC.Isサービス提供モード = True Then
                    ' In service-provider mode, rows of other offices are ignored.
                    If mCashManager.認証適用後のサービス種類別自社FK_事業所List(serviceName) <> .FK_事業所 Then
                        Continue For
                    End If
                Else

                End If
                If 0 < .支給限度対象外サービスの超過分_超過日 Then


                    ' Looks for any service on a day after the recorded excess day. The stored
                    ' value is the excess day itself, not the day found. For example, excess day
                    ' 20 and a service on day 23 store 20. A later row of the same service
                    ' overwrites an earlier one.
                    For i = .支給限度対象外サービスの超過分_超過日 + 1 To 31
                        If serviceName = "A1" OrElse
                           serviceName = "A2" OrElse
                           serviceName = "A5" OrElse
                           serviceName = "A6" Then
                            ' For prefixes A1, A2, A5 and A6 every iteration is skipped, so those
                            ' services never get an entry.
                            Continue For
                        End If
                        If .日付リスト.サービス日(8, i) > 0 Then
                            r(serviceName) = .支給限度対象外サービスの超過分_超過日
                            Exit For
                        End If

                    Next
                End If

            End With
        Next

        Return r.GetList_サービス提供分のみ(False, True)

    End Function


    Public Function generate様式二_月途中区変時_開始年月日() As Date

        ' Start date is the billing month's year and month with 月途中_変更日 as the day.
        Return DateSerial(FC.d日付関係.西暦Y_Int(請求年月_月初), FC.d日付関係.西暦M_Int(請求年月_月初), 保険証情報.月途中_変更日)

    End Function

    Public Function generate様式二_月途中区変時_終了年月日(ByVal org中止年月日 As DateTime) As Date
        With 保険証情報
            ' End date is the day before the change day, e.g. change day 15 gives the 14th.
            ' DateSerial with day 0 rolls back to the last day of the previous month.
            Dim 月途中_終了年月日 = DateSerial(FC.d日付関係.西暦Y_Int(請求年月_月初), FC.d日付関係.西暦M_Int(請求年月_月初), .月途中_変更日 - 1)
            ' A discontinuation date in the same billing month and earlier than that day is
            ' returned instead.
            If FC.d日付関係.西暦YM_Int(org中止年月日) = FC.d日付関係.西暦YM_Int(請求年月_月初) AndAlso
               org中止年月日 < 月途中_終了年月日 Then

                'サービス提供終了年月日
                Return org中止年月日
            Else
                Return 月途中_終了年月日
            End If

        End With
    End Function


#Region ""
    ''' <summary>
    ''' The monthly record's limit for plan or actual is used when positive. Otherwise it falls back
    ''' to the insurance card's 月内_最高支給限度額.
    ''' </summary>
    Public Function get請求計算用_区分支給限度額(ByVal isプランor実績 As プランまたは実績) As Integer

        If isプランor実績 = プランまたは実績.プラン And 0 < DB月単位情報_プラン.区分支給限度基準額 Then
            Return DB月単位情報_プラン.区分支給限度基準額
        ElseIf isプランor実績 = プランまたは実績.実績 And 0 < DB月単位情報_実績.区分支給限度基準額 Then
            Return DB月単位情報_実績.区分支給限度基準額
        Else
            Return 保険証情報.月内_最高支給限度額
        End If
    End Function
    Public Function 帳票表示用_区分支給限度額(ByVal isプランor実績 As プランまたは実績) As Integer

        ' 事業対象者 users, and mid-month 事業/予防 users whose month-end level is "要支援１", display the
        ' standard "要支援１" limit for the billing month instead of the calculation limit.
        If 保険証情報.Is事業対象者 OrElse
            (保険証情報.Is月途中_事業_予防 AndAlso
             保険証情報.月末の要介護度 = "要支援１") Then

            Return 請求Utility.Get支給限度額(FC.d日付関係.西暦YM_Int(請求年月_月初), "要支援１")
        Else
            Return get請求計算用_区分支給限度額(isプランor実績)

        End If

    End Function


    Public Function is区分支給限度額が基準より低い(ByVal isプランor実績 As プランまたは実績) As Boolean
        ' Compares the calculation limit with the standard limit for the month's highest care
        ' level.
        Return get請求計算用_区分支給限度額(isプランor実績) < 請求Utility.Get支給限度額(FC.d日付関係.西暦YM_Int(Me.請求年月_月初), 保険証情報.月内_最高要介護度)
    End Function
#End Region

#Region "福祉用具増設によるエラーメッセージ"
    Public Function createErrorMsg福祉用具貸与品の価格上限エラー(ByVal isプランor実績 As プランまたは実績) As String
        Dim r As String = "福祉用具の貸与品の価格が厚労省の上限金額を超えています。" &
            vbNewLine & "実績データを見直してください。"

        ' Only 実績 rows are checked. For プラン the base message is returned unchanged.
        If isプランor実績 = プランまたは実績.実績 Then
            For Each d明細行 As c請求_基本 In Me.実績_別表リスト
                If d明細行.エラーコード = en.請求_基本_エラーコード.エラー_福祉用具_貸与品の価格上限 Then
                    ' Each distinct row message is appended once. The check is against the whole
                    ' text built so far.
                    If r.Contains(d明細行.福祉用具用_上限価格_エラーMsg) = False Then
                        r += vbNewLine & d明細行.福祉用具用_上限価格_エラーMsg
                    End If
                End If
            Next
        End If

        Return r
    End Function


    Public Function createErrorMsg区分支給限度額が基準より低い(ByVal isプランor実績 As プランまたは実績) As String
        With Me
            Dim ret As String = "「{0}」" &
                                vbCr & "「区分支給限度額」が基準より低い額で設定されています。" &
                                vbCr & "<<実績管理>><月間個人実績>「{1}」をご確認ください。" &
                                vbCr & "設定されている額：{2}" &
                                vbCr & "「{3}」の支給限度額：{4}"

            ' Placeholders in order: Japanese-era billing month, limit button text, configured
            ' limit, highest care level and that level's standard limit.
            Return String.Format(ret, FC.d日付関係.和暦YM(.請求年月_月初, False),
                                 .保険証情報.create区分支給限度額btnText(), .get請求計算用_区分支給限度額(isプランor実績),
                                     .保険証情報.月内_最高要介護度,
                   請求Utility.Get支給限度額(FC.d日付関係.西暦YM_Int(Me.請求年月_月初), .保険証情報.月内_最高要介護度))

        End With
    End Function
    Public Function is福祉用具貸与品の価格上限エラー(ByVal isプランor実績 As プランまたは実績) As Boolean
        ' True as soon as one 実績 row carries the price-cap error code. プラン always gives False.
        If isプランor実績 = プランまたは実績.実績 Then
            For Each d明細行 As c請求_基本 In Me.実績_別表リスト
                If d明細行.エラーコード = en.請求_基本_エラーコード.エラー_福祉用具_貸与品の価格上限 Then
                    Return True
                End If
            Next
        End If
        Return False

    End Function
    Public Function generate施設所在地保険者番号_月末時点() As String

        ' Looks up the 住所地特例 entry valid on the billing month's last day. Without one the result
        ' is an empty string.
        Dim d住所地特例 As cデータ_利用者_住所地特例 = Me.住所地特例情報.get住所地特例情報_対象日指定(Me.請求年月_月末, Me.FK_利用者)
        If Not d住所地特例 Is Nothing Then
            Return d住所地特例.施設所在保険者番号
        End If
        Return ""
    End Function

    Public Property ErrMsg包括請求_AFの単位数が未設定 As String

    Private Function f_get65予防通所介護または66予防通所リハのサービス提供体制強化加算のための要介護度(
    ByVal iFK_利用者 As String,
    ByVal i対象年月YYYYMM_Int As Integer,
    ByVal i日付別要介護度マップ() As String,
   ByVal iサービス種類 As String,
   ByVal iFK_事業所 As String,
   ByVal i月間スケジュール_リスト As List(Of c月間DB_データ)) As String

        With Me
            ' Takes the schedule entry with the latest start time for this service and office. The
            ' care level on that entry's day of month is returned, or the level on the month's
            ' last day when no entry exists.
            Dim wlast月間DB As c月間DB_データ = (From item月間DB As c月間DB_データ In i月間スケジュール_リスト
                               Where item月間DB.サービス種類 = iサービス種類 AndAlso item月間DB.FK_サービス事業所 = iFK_事業所
                               Order By item月間DB.サービス開始日時 Descending).FirstOrDefault
            If Not wlast月間DB Is Nothing Then
                Return i日付別要介護度マップ(wlast月間DB.サービス開始日時.Day)

            End If
            Return i日付別要介護度マップ(FC.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int).Day)
        End With
    End Function
    Private Function f_getA6通所型独自_サービス提供体制強化加算用_要介護度Andパターン(
    ByVal iFK_利用者 As String,
    ByVal i対象年月YYYYMM_Int As Integer,
    ByVal i日付別要介護度マップ() As String,
   ByVal iサービス種類 As String,
   ByVal iFK_事業所 As String,
   ByVal i月間スケジュール_リスト As List(Of c月間DB_データ), Optional ByRef refパターン As Integer = Integer.MinValue) As String

        With Me

            Dim wlast月間DB As c月間DB_データ = (From item月間DB As c月間DB_データ In i月間スケジュール_リスト
                               Where item月間DB.サービス種類 = iサービス種類 AndAlso item月間DB.FK_サービス事業所 = iFK_事業所
                               Order By item月間DB.サービス開始日時 Descending).FirstOrDefault
            If Not wlast月間DB Is Nothing Then
                ' The pattern comes from the entry's stored 提供体制強化加算 pattern unless that is
                ' Integer.MinValue, then from GetA2A6訪問型通所型サービス独自_パターン. refパターン is left as passed
                ' when no entry exists.
                If wlast月間DB.対象_通所_サービス提供体制強化加算_パターン <> Integer.MinValue Then
                    refパターン = wlast月間DB.対象_通所_サービス提供体制強化加算_パターン
                Else

                    refパターン = wlast月間DB.GetA2A6訪問型通所型サービス独自_パターン
                End If
                Return i日付別要介護度マップ(wlast月間DB.サービス開始日時.Day)
            End If
            Return i日付別要介護度マップ(FC.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int).Day)
        End With
    End Function
#End Region


End Class
