' Computes the money columns of one summary billing row from its unit counts and unit price: the
' total cost, the insurance payment, the claims to up to three public funds, and the user's
' insured and self-paid shares. The main routine gets the cost from units times price, and the
' insurance amount from the benefit rate or, for the flat-rate comprehensive service, from the
' master copay. It then splits the public-fund claims by which funds cover which units, moves each
' claim to its fund's position in the full fund list, and deducts each fund's own copay. It also
' lowers the running copay balances held on the full list's entries. The detail-row variant
' repeats only the rate and claim steps. Both write into the passed c請求_基本 instance, so callers
' read the results from that object afterwards.
Option Strict Off
Option Explicit On
Imports FCLib


Partial Public Class c請求_基本

    ''' <summary>
    ''' Set only by calc別表_金額計算, and only when the insured-number flag is false, the benefit rate is
    ''' 0 and the client is not c実績管理_一覧; it then holds the full self-paid amount, which also
    ''' replaces 費用総額.
    ''' </summary>
    Public 償還払い等での給付率0パーセントによる全額利用者負担金額 As Integer

#Region "追加関数"

    ''' <summary>
    ''' Updates i別表データ in place. iサービス種類を含む公費リスト holds the funds that apply to this service in
    ''' first, second, third order, while i公費リスト is the full fund list whose positions decide the
    ''' final claim slots. When is保険給付額計算なし_独自定率用 is True, the rate substitution, the insurance
    ''' amount and the detailed claim split are skipped, and the simpler claim branch runs instead.
    ''' </summary>
    Private Shared Sub calc別表_金額計算(ByRef i別表データ As c請求_基本, _
                                  ByRef iサービス種類を含む公費リスト As List(Of c請求_公費情報), _
                                  ByRef i公費リスト As List(Of c請求_公費情報), _
                                  ByVal is被保険者番号_H As Boolean, _
                                  ByVal i負担額減額保険給付率_事業定率定額用 As Double, _
                                  Optional is保険給付額計算なし_独自定率用 As Boolean = False)

        ' 別表 refers to the same object as i別表データ, so every assignment below changes the caller's
        ' row.
        Dim 別表 As c請求_基本 = i別表データ
        Dim 別表は負担額減額保険給付率なし As Boolean = False
        '総合事業で負担額減額が適用されている（保険給付率0パーセント）ならば、別表上は保険給付率0の扱いとする -----------------------------------------
        If i別表データ.is総合事業_独自定率 OrElse i別表データ.is総合事業_独自定額 = True Then
            ' A reduced-copay rate of exactly 100 sets the flag; later steps then set the rate to
            ' 100 and the insurance amount to the whole cost.
            If i負担額減額保険給付率_事業定率定額用 = 100 Then
                別表は負担額減額保険給付率なし = True
            End If
        End If
        '----------------------------------------------------------------------------
        If is保険給付額計算なし_独自定率用 = False Then
            ' A nonzero 独自定率 rate is replaced by the rate shared by all detail rows when that is
            ' nonzero, and otherwise by the service's own rate; a zero rate is left at zero.
            If 別表.保険給付率 <> 0 AndAlso i別表データ.is総合事業_独自定率 Then
                If 0 <> 別表.保険給付率_独自定率合計行_全明細同一給付率 Then
                    別表.保険給付率 = 別表.保険給付率_独自定率合計行_全明細同一給付率
                Else
                    別表.保険給付率 = 別表.総合事業_独自定率_給付率
                End If
            End If
        End If


        ' Runs after the substitution above, so the reduced-copay rate wins when the flag is set.
        If i別表データ.is総合事業_独自定率 Then
            If 別表は負担額減額保険給付率なし = True Then
                別表.保険給付率 = i負担額減額保険給付率_事業定率定額用
            End If
        End If

        ' Index 0 of the two unit arrays is the row total; index 1 is first-fund-only units, index
        ' 2 second-fund-only, and indexes 4 and 7 both funds, as summed below. The cost is units
        ' times price over 100, truncated: 1234 units at 1072 gives 13228.48, stored as 13228.
        Dim 公費対象単位数 As Integer
        Dim iサービス種類に該当するサービスコードリスト As List(Of cデータ_登録情報_総合事業サービスコード)


        '公費分単位数が単位数欄に入力されている対象であっても、保険給付率を除いて計算している
        公費対象単位数 = 別表.公費含む区分支給限度基準内単位数(0) + 別表.公費含む区分支給限度対象外_単位数(0) + 0

        iサービス種類に該当するサービスコードリスト = Nothing

        別表.費用総額 = System.Math.Truncate(CDbl(公費対象単位数) * CDbl(別表.単位数単価) / 100)

        ' With the rate-based path, 13228 at rate 90 gives 11905.2, truncated to 11905.
        If is保険給付額計算なし_独自定率用 = False Then
            If i別表データ.is総合事業_独自定額 = False Then
                '通常の時
                別表.保険給付額 = System.Math.Truncate(別表.費用総額 * 別表.保険給付率 / 100)
            Else
                '総合事業_独自定額の時 給付率掛け算ではない
                iサービス種類に該当するサービスコードリスト = 別表.get該当サービスコードマスタ()
                ' For the flat-rate service, a zero rate means no insurance payment. Otherwise the
                ' master's first entry copay is prorated by units: 300 yen per 1000 units with
                ' 2000 units gives 600, and insurance is the cost minus 600. With no master entry,
                ' 保険給付額 is left as it was.
                If 0 = 別表.保険給付率 Then
                    別表.保険給付額 = 0
                Else

                    Dim tmp利用者負担額 As Integer = 0

                    If Not iサービス種類に該当するサービスコードリスト Is Nothing AndAlso 0 < iサービス種類に該当するサービスコードリスト.Count Then

                        Dim 現在の利用者負担額 As Double = iサービス種類に該当するサービスコードリスト(0).利用者負担額 * (CDbl(公費対象単位数) / CDbl(iサービス種類に該当するサービスコードリスト(0).単位数))
                        tmp利用者負担額 = CInt(System.Math.Floor(現在の利用者負担額))

                        別表.保険給付額 = 別表.費用総額 - tmp利用者負担額

                    End If
                End If
            End If
        End If

        ' Overrides any amount computed above, so insurance pays the full cost.
        If 別表は負担額減額保険給付率なし = True Then
            別表.保険給付額 = 別表.費用総額
        End If


        '------------------------------------------------
        '公費請求額一旦クリア
        If is保険給付額計算なし_独自定率用 = False Then
            '2016.8.31 追加-------------------
            For i As Integer = 0 To 別表.公費請求額.Length - 1
                別表.公費請求額(i) = 0
            Next

            '公費含む公費分請求額一旦クリア
            For i As Integer = 0 To 別表.公費含む公費別請求額.Length - 1
                別表.公費含む公費別請求額(i) = 0
            Next
            '---------------------------------------

            Dim i総合事業対策公費分_給付率90パーセント As Integer() = New Integer(2) {}
            ' Only funds whose scheme code starts with "99" get a special share: fund rate minus
            ' 90, doubled, tripled or quadrupled at insurance rates 80, 70 or 60. For example, 100
            ' at rate 70 gives 30. A slot left at 0 keeps the normal share formula below. The
            ' array has one slot for each of the three fund positions.
            For i As Integer = 0 To iサービス種類を含む公費リスト.Count - 1
                Dim i公費 As c請求_公費情報 = iサービス種類を含む公費リスト(i)
                If "99" = Mid(i公費.制度, 1, 2) Then
                    i総合事業対策公費分_給付率90パーセント(i) = i公費.公費の給付率 - 90
                    If 80.0# = 別表.保険給付率 Then
                        i総合事業対策公費分_給付率90パーセント(i) *= 2
                    ElseIf 70.0# = 別表.保険給付率 Then
                        i総合事業対策公費分_給付率90パーセント(i) *= 3
                    ElseIf 60.0# = 別表.保険給付率 Then
                        i総合事業対策公費分_給付率90パーセント(i) *= 4
                    End If
                End If
            Next

            ' Scratch value reused for the cost of each unit subset below.
            Dim 全単位分の対象費用額 As Integer = 0

            '0番目が第一公費、1番目が第二公費、2番目が第三公費
            別表.公費計算用_データ.第一公費給付率 = 100
            別表.公費計算用_データ.第一公費用保険給付率 = System.Math.Truncate(別表.保険給付率)
            ' A fund with scheme "12" at a zero insurance rate takes a 100 share. Otherwise the
            ' insurance rate used for the fund is forced to 90 unless Is保険給付率摘要 is set, and the
            ' share is fund rate minus that: 100 − 90 = 10. The fund's own copay is also fetched
            ' here.
            If 1 <= iサービス種類を含む公費リスト.Count Then
                別表.公費計算用_データ.第一公費給付率 = iサービス種類を含む公費リスト(0).公費の給付率
                If Mid(iサービス種類を含む公費リスト(0).制度, 1, 2) = "12" And 別表.保険給付率 = 0 Then
                    別表.公費計算用_データ.第一公費用保険給付率 = 0
                    別表.公費計算用_データ.第一公費割合 = 100
                Else
                    If 別表.公費計算用_データ.第一公費用保険給付率 <> 90 AndAlso Not iサービス種類を含む公費リスト(0).Is保険給付率摘要 Then
                        別表.公費計算用_データ.第一公費用保険給付率 = 90
                    End If
                    別表.公費計算用_データ.第一公費割合 = iサービス種類を含む公費リスト(0).公費の給付率 - 別表.公費計算用_データ.第一公費用保険給付率
                End If
                別表.公費本人負担額(0) = iサービス種類を含む公費リスト(0).get公費本人負担額(i別表データ)
            End If

            別表.公費計算用_データ.第二公費給付率 = 100
            別表.公費計算用_データ.第二公費用保険給付率 = System.Math.Truncate(別表.保険給付率)
            ' The second fund's mixed share is the second fund rate minus the first fund rate, for
            ' example 100 − 90 = 10.
            If 2 <= iサービス種類を含む公費リスト.Count Then
                別表.公費計算用_データ.第二公費給付率 = iサービス種類を含む公費リスト(1).公費の給付率
                If 別表.公費計算用_データ.第二公費用保険給付率 <> 90 AndAlso Not iサービス種類を含む公費リスト(1).Is保険給付率摘要 Then
                    別表.公費計算用_データ.第二公費用保険給付率 = 90
                End If
                別表.公費計算用_データ.第一と第二混合公費割合 = iサービス種類を含む公費リスト(1).公費の給付率 - iサービス種類を含む公費リスト(0).公費の給付率
                別表.公費計算用_データ.第二公費割合 = iサービス種類を含む公費リスト(1).公費の給付率
                別表.公費本人負担額(1) = iサービス種類を含む公費リスト(1).get公費本人負担額(i別表データ)
            End If

            別表.公費計算用_データ.第三公費給付率 = 100
            別表.公費計算用_データ.第三公費用保険給付率 = System.Math.Truncate(別表.保険給付率)
            ' The third fund's share and copay are recorded, but its claim slot is set to 0 below.
            If 3 <= iサービス種類を含む公費リスト.Count Then
                別表.公費計算用_データ.第三公費給付率 = iサービス種類を含む公費リスト(2).公費の給付率
                If 別表.公費計算用_データ.第三公費用保険給付率 <> 90 AndAlso Not iサービス種類を含む公費リスト(2).Is保険給付率摘要 Then
                    別表.公費計算用_データ.第三公費用保険給付率 = 90
                End If
                別表.公費計算用_データ.第三公費割合 = iサービス種類を含む公費リスト(2).公費の給付率 - iサービス種類を含む公費リスト(1).公費の給付率
                別表.公費本人負担額(2) = iサービス種類を含む公費リスト(2).get公費本人負担額(i別表データ)
            End If

            '公費分の全体の単位数を設定する
            別表.公費計算用_データ.保険対象全体の単位数 = 公費対象単位数
            別表.公費計算用_データ.第一公費のみの対象単位数 = 別表.公費含む区分支給限度基準内単位数(1) + 別表.公費含む区分支給限度対象外_単位数(1)
            別表.公費計算用_データ.第一と第二公費の対象単位数 = 別表.公費含む区分支給限度基準内単位数(4) + 別表.公費含む区分支給限度基準内単位数(7) + 別表.公費含む区分支給限度対象外_単位数(4) + 別表.公費含む区分支給限度対象外_単位数(7)
            別表.公費計算用_データ.第二公費のみの対象単位数 = 別表.公費含む区分支給限度基準内単位数(2) + 別表.公費含む区分支給限度対象外_単位数(2)
            別表.公費計算用_データ.公費対象外単位数 = 別表.公費計算用_データ.保険対象全体の単位数 - (別表.公費計算用_データ.第一公費のみの対象単位数 + 別表.公費計算用_データ.第一と第二公費の対象単位数 + 別表.公費計算用_データ.第二公費のみの対象単位数)
            別表.公費計算用_データ.保険分請求額 = 別表.保険給付額

            ' First claim: cost of first-only plus both-fund units times (first rate − its
            ' insurance rate). 10000 yen of cost at 100 − 90 gives 1000.
            If Not (別表.is総合事業_独自定額) Then
                '第一公費分
                全単位分の対象費用額 = System.Math.Truncate((別表.公費計算用_データ.第一公費のみの対象単位数 + 別表.公費計算用_データ.第一と第二公費の対象単位数) * 別表.単位数単価 / 100)
                別表.公費計算用_データ.第一公費請求額 = System.Math.Truncate(全単位分の対象費用額 * (別表.公費計算用_データ.第一公費給付率 - 別表.公費計算用_データ.第一公費用保険給付率) / 100)
                If 0 < i総合事業対策公費分_給付率90パーセント(0) Then
                    別表.公費計算用_データ.第一公費請求額 = System.Math.Truncate(全単位分の対象費用額 * i総合事業対策公費分_給付率90パーセント(0) / 100)
                End If
                ' When the first fund pays 100 and covers every unit, the claim becomes the cost
                ' minus insurance, so truncation leaves no gap: 13228 − 11905 = 1323.
                If 別表.公費計算用_データ.第一公費給付率 = 100 AndAlso 別表.公費計算用_データ.第二公費のみの対象単位数 = 0 AndAlso 別表.公費計算用_データ.公費対象外単位数 = 0 Then
                    全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.保険対象全体の単位数 * 別表.単位数単価 / 100)
                    別表.公費計算用_データ.第一公費請求額 = 全単位分の対象費用額 - 別表.公費計算用_データ.保険分請求額
                End If

                '第二公費分
                全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.第一と第二公費の対象単位数 * 別表.単位数単価 / 100)
                別表.公費計算用_データ.第一と第二公費請求額_併用分 = System.Math.Truncate(全単位分の対象費用額 * (別表.公費計算用_データ.第二公費給付率 - 別表.公費計算用_データ.第一公費給付率) / 100)
                全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.第二公費のみの対象単位数 * 別表.単位数単価 / 100)
                別表.公費計算用_データ.第二公費請求額_保険併用分 = System.Math.Truncate(全単位分の対象費用額 * (別表.公費計算用_データ.第二公費給付率 - 別表.公費計算用_データ.第二公費用保険給付率) / 100)
                別表.公費計算用_データ.第二公費請求額 = 別表.公費計算用_データ.第一と第二公費請求額_併用分 + 別表.公費計算用_データ.第二公費請求額_保険併用分
                ' At this point 全単位分の対象費用額 holds the second-only cost, so the special share
                ' applies to those units only.
                If 0 < i総合事業対策公費分_給付率90パーセント(1) Then
                    別表.公費計算用_データ.第二公費請求額 = System.Math.Truncate(全単位分の対象費用額 * i総合事業対策公費分_給付率90パーセント(1) / 100)
                End If
                ' Same remainder rule for the second fund, minus the first claim as well.
                If 別表.公費計算用_データ.第二公費給付率 = 100 AndAlso 別表.公費計算用_データ.第一公費のみの対象単位数 = 0 AndAlso 別表.公費計算用_データ.公費対象外単位数 = 0 Then
                    全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.保険対象全体の単位数 * 別表.単位数単価 / 100)
                    別表.公費計算用_データ.第二公費請求額 = 全単位分の対象費用額 - 別表.公費計算用_データ.保険分請求額 - 別表.公費計算用_データ.第一公費請求額
                End If
            Else
                ' For the flat-rate service under scheme "12" at a zero rate, the first claim is
                ' the first-only units converted at the unit price.
                If iサービス種類を含む公費リスト.Count > 0 AndAlso
                Mid(iサービス種類を含む公費リスト(0).制度, 1, 2) = "12" AndAlso
                別表.保険給付率 = 0 Then
                    Dim i単位数 As Double = 別表.公費計算用_データ.第一公費のみの対象単位数 * (CDbl(別表.単位数単価) / 100)
                    Dim i請求額 As Integer = System.Math.Truncate(i単位数)
                    '単位数がベースになってしまったので、利用者負担額は請求額の余りになってしまう
                    '自立支援の場合下記の対応とする。
                    別表.公費計算用_データ.第一公費請求額 = i請求額


                Else
                    ' Otherwise the claims are the master copay prorated by first-only and
                    ' second-only units. With no master entry, the claim fields keep their
                    ' previous values.
                    Dim i公費請求利用者負担額 As Double
                    If Not iサービス種類に該当するサービスコードリスト Is Nothing AndAlso 0 < iサービス種類に該当するサービスコードリスト.Count Then
                    i公費請求利用者負担額 = iサービス種類に該当するサービスコードリスト(0).利用者負担額 * (CDbl(別表.公費計算用_データ.第一公費のみの対象単位数) / CDbl(iサービス種類に該当するサービスコードリスト(0).単位数))
                    別表.公費計算用_データ.第一公費請求額 = System.Math.Truncate(i公費請求利用者負担額)

                    i公費請求利用者負担額 = iサービス種類に該当するサービスコードリスト(0).利用者負担額 * (CDbl(別表.公費計算用_データ.第二公費のみの対象単位数) / CDbl(iサービス種類に該当するサービスコードリスト(0).単位数))

                    別表.公費計算用_データ.第二公費請求額 = System.Math.Truncate(i公費請求利用者負担額)
                    End If
                End If
            End If


            別表.公費請求額(0) = 別表.公費計算用_データ.第一公費請求額
            別表.公費請求額(1) = 別表.公費計算用_データ.第二公費請求額
            別表.公費請求額(2) = 0
        Else
            '(仮)地域品目など、公費が入っているサービスで単位数項目に公費対象分の単位数が入っていない場合

            '（仮）公費含む区分支給限度基準内単位数(0)と第一公費のみ有りの計が同じならば、公費請求額を設定

            Dim 実単位数 As Integer = 別表.公費含む区分支給限度基準内単位数(0) + 別表.公費含む区分支給限度対象外_単位数(0)
            ' The first claim is set only when every unit is first-fund-only; in any other case
            ' 公費請求額 is not touched here.
            Dim 第一公費単位数 As Integer = 別表.公費含む区分支給限度基準内単位数(1) + 別表.公費含む区分支給限度対象外_単位数(1)
            If 実単位数 = 第一公費単位数 Then
                '   一種のみ
                別表.公費請求額(0) = 別表.費用総額 - 別表.保険給付額
            End If

            ' Fetches the own copay for each fund present, up to three.
            If 0 < iサービス種類を含む公費リスト.Count Then
                別表.公費本人負担額(0) = iサービス種類を含む公費リスト(0).get公費本人負担額(i別表データ)
            End If
            If 1 < iサービス種類を含む公費リスト.Count Then
                別表.公費本人負担額(1) = iサービス種類を含む公費リスト(1).get公費本人負担額(i別表データ)
            End If
            If 2 < iサービス種類を含む公費リスト.Count Then
                別表.公費本人負担額(2) = iサービス種類を含む公費リスト(2).get公費本人負担額(i別表データ)
            End If
        End If

        Dim i該当公費 As c請求_公費情報

        ' For each service fund, from the last to the first, finds the entry in the full list with
        ' the same scheme and the same validity start and end. If that entry sits at a higher
        ' index, the claim and copay move there and the old slot is zeroed. For example, service
        ' funds [B] against full list [A, B] move slot 0 to slot 1.
        For j3 As Integer = iサービス種類を含む公費リスト.Count - 1 To 0 Step -1
            '負担額
            i該当公費 = iサービス種類を含む公費リスト(j3)

            Dim j5 As Integer = 0
            For j5 = i公費リスト.Count - 1 To 0 Step -1
                If (i該当公費.制度 = i公費リスト(j5).制度) AndAlso
                    (Date.Compare(i該当公費.有効期間_開始, i公費リスト(j5).有効期間_開始) = 0 AndAlso
                    Date.Compare(i該当公費.有効期間_終了, i公費リスト(j5).有効期間_終了) = 0) Then
                    '見つかったインデックスにより大きいインデックスがある時
                    If j3 < j5 Then

                        別表.公費請求額(j5) = 別表.公費請求額(j3)
                        別表.公費請求額(j3) = 0
                        '本人負担額
                        別表.公費本人負担額(j5) = 別表.公費本人負担額(j3)
                        別表.公費本人負担額(j3) = 0
                    End If
                End If
            Next
        Next


        ' When a claim is non-negative, the fund's own copay is capped at it before being
        ' subtracted: a claim of 1000 with a copay of 1500 leaves a copay of 1000 and a claim of
        ' 0.
        If 別表.公費請求額(0) >= 0 Then
            別表.公費本人負担額(0) = [Math].Min(別表.公費本人負担額(0), 別表.公費請求額(0))
        End If
        別表.公費請求額(0) = 別表.公費請求額(0) - 別表.公費本人負担額(0)

        If 別表.公費請求額(1) >= 0 Then
            別表.公費本人負担額(1) = [Math].Min(別表.公費本人負担額(1), 別表.公費請求額(1))
        End If
        別表.公費請求額(1) = 別表.公費請求額(1) - 別表.公費本人負担額(1)

        If 別表.公費請求額(2) >= 0 Then
            別表.公費本人負担額(2) = [Math].Min(別表.公費本人負担額(2), 別表.公費請求額(2))
        End If
        別表.公費請求額(2) = 別表.公費請求額(2) - 別表.公費本人負担額(2)


        'fc利用者負額-----

        Dim fcサービス種類 As String = Left(別表.サービス種類, 2)

        ' Lowers the running balances on the full list's entries by this row's copay, never below
        ' 0. The per-service-type balance is used when it is positive, and the general balance
        ' otherwise. Later rows billed against the same list see the reduced balances.
        If 1 <= i公費リスト.Count Then
            If i公費リスト(0).利用者負担額_サービス毎(fcサービス種類) > 0 Then
                i公費リスト(0).計算用_利用者負担額_サービス毎(fcサービス種類) = [Math].Max(0, i公費リスト(0).計算用_利用者負担額_サービス毎(fcサービス種類) - 別表.公費本人負担額(0))
            Else
                i公費リスト(0).計算用_本人負担額 = Math.Max(0, i公費リスト(0).計算用_本人負担額 - 別表.公費本人負担額(0))
            End If
        End If

        If 2 <= i公費リスト.Count Then
            'サービス毎優先
            If i公費リスト(1).利用者負担額_サービス毎(fcサービス種類) > 0 Then
                i公費リスト(1).計算用_利用者負担額_サービス毎(fcサービス種類) = [Math].Max(0, i公費リスト(1).計算用_利用者負担額_サービス毎(fcサービス種類) - 別表.公費本人負担額(1))
            Else
                i公費リスト(1).計算用_本人負担額 = Math.Max(0, i公費リスト(1).計算用_本人負担額 - 別表.公費本人負担額(1))
            End If

        End If

        If 3 = i公費リスト.Count Then
            If i公費リスト(2).利用者負担額_サービス毎(fcサービス種類) > 0 Then
                i公費リスト(2).計算用_利用者負担額_サービス毎(fcサービス種類) = [Math].Max(0, i公費リスト(2).計算用_利用者負担額_サービス毎(fcサービス種類) - 別表.公費本人負担額(2))
            Else
                i公費リスト(2).計算用_本人負担額 = Math.Max(0, i公費リスト(2).計算用_本人負担額 - 別表.公費本人負担額(2))
            End If
        End If

        '利用者負担額（保険対象分）
        別表.利用者負担額_保険対象分 = 別表.費用総額 - 別表.保険給付額

        ' For 独自定率, when funds cover every unit and both first-only and second-only units exist,
        ' any uncovered user copay goes to the second claim. A copay of 1323 against claims of 600
        ' + 700 adds 23.
        If 別表.is総合事業_独自定率 Then
            Dim 全体単位数 As Integer = 別表.公費含む区分支給限度基準内単位数(0) + 別表.公費含む区分支給限度対象外_単位数(0)
            Dim 第一公費のみ単位数 As Integer = 別表.公費含む区分支給限度基準内単位数(1) + 別表.公費含む区分支給限度対象外_単位数(1)
            Dim 第一と第二公費単位数 As Integer = 別表.公費含む区分支給限度基準内単位数(4) + 別表.公費含む区分支給限度対象外_単位数(4)
            Dim 第二公費のみ単位数 As Integer = 別表.公費含む区分支給限度基準内単位数(2) + 別表.公費含む区分支給限度対象外_単位数(2)
            Dim 公費単位数合計 As Integer = 第一公費のみ単位数 + 第一と第二公費単位数 + 第二公費のみ単位数
            '全単位が公費対象で第一公費と第二公費がある時、残りを第二公費で請求する
            If 全体単位数 = 公費単位数合計 AndAlso 第一公費のみ単位数 > 0 AndAlso 第二公費のみ単位数 > 0 Then
                Dim 公費請求差額 As Integer = Math.Max(0, 別表.利用者負担額_保険対象分 - (別表.公費請求額(0) + 別表.公費請求額(1)))
                If 公費請求差額 > 0 Then
                    別表.公費請求額(1) += 公費請求差額
                End If
            End If
        Else
            ' A configured value of 1 or 2 moves a remainder of 1–2 yen to the first or the second
            ' claim, and only when both claims are positive.
            If 0 < PropIni.IsDebug_複数公費で利用者負担1円を公費請求する Then
                If 0 < 別表.公費請求額(0) AndAlso 0 < 別表.公費請求額(1) Then
                    Dim 利用者負担端数 As Integer = Math.Max(0, 別表.利用者負担額_保険対象分 - (別表.公費請求額(0) + 別表.公費請求額(1)))
                    If 1 <= 利用者負担端数 AndAlso 利用者負担端数 <= 2 Then
                        If 1 = PropIni.IsDebug_複数公費で利用者負担1円を公費請求する Then
                            別表.公費請求額(0) += 利用者負担端数
                        ElseIf 2 = PropIni.IsDebug_複数公費で利用者負担1円を公費請求する Then
                            別表.公費請求額(1) += 利用者負担端数
                        End If
                    End If
                End If
            End If
        End If

        ' At a zero insurance rate the insured copay becomes 0, or the sum of the three fund
        ' copays when is被保険者番号_H is set.
        If 0 = 別表.保険給付率 Then
            別表.利用者負担額_保険対象分 = 0
            If is被保険者番号_H Then
                別表.利用者負担額_保険対象分 = 別表.公費本人負担額(0) + 別表.公費本人負担額(1) + 別表.公費本人負担額(2)
            End If
        End If

        '利用者負担額（全額自費分）
        Dim 全額自費単位数 As Integer = 別表.種類支給限度基準を超える単位数 + 別表.区分支給限度基準を超える単位数 + 別表.利用者全額負担分単位数 + 0
        ' For services outside insurance the raw unit count is stored as the self-paid amount.
        ' Otherwise the self-paid amount is the cost of covered plus over-limit units, less 費用総額,
        ' so truncation applies once: 1200 units at 1072 gives 12864 − 10720 = 2144.
        Dim 計算用単位数単価 As Double = 別表.単位数単価
        If 別表.Is保険外サービス Then
            別表.利用者負担額_全額自費分 = 全額自費単位数
        Else
            Dim 自費含む単位数 As Integer = 公費対象単位数 + 別表.区分支給限度基準を超える単位数 + 別表.種類支給限度基準を超える単位数
            Dim 自費含む費用額 As Integer = System.Math.Truncate(自費含む単位数 * 計算用単位数単価 / 100)
            別表.利用者負担額_全額自費分 = 自費含む費用額 - 別表.費用総額
        End If

        ' Without the H flag and at a zero rate, the list screen shows the full cost as the
        ' insured copay. In other cases the cost is added to the self-paid amount, which is
        ' recorded in the field above and also replaces 費用総額.
        If Not is被保険者番号_H AndAlso 0 = 別表.保険給付率 Then
            If TypeOf Run.クライアントClass Is c実績管理_一覧 Then
                別表.利用者負担額_保険対象分 = 別表.費用総額
            Else
                別表.利用者負担額_全額自費分 += 別表.費用総額
                別表.償還払い等での給付率0パーセントによる全額利用者負担金額 = 別表.利用者負担額_全額自費分
                別表.費用総額 = 別表.利用者負担額_全額自費分
            End If
        End If

    End Sub

    ''' <summary>
    ''' Detail-row variant of the rate and claim split. It fetches no fund copays and does no
    ''' capping, balance updates or copay totals. A nonzero i給付率_償還払判定用 switches a 独自定率 row to the
    ''' service's own rate.
    ''' </summary>
    Private Shared Sub calc別表_金額計算_独自定率_明細行(ByRef i別表データ As c請求_基本, _
                                  ByRef iサービス種類を含む公費リスト As List(Of c請求_公費情報), _
                                  ByRef i公費リスト As List(Of c請求_公費情報), _
                                  ByVal i負担額減額保険給付率_事業定率定額用 As Double, _
                                  ByVal is被保険者番号_H As Boolean, _
                                  i給付率_償還払判定用 As Double)

        Dim 別表 As c請求_基本 = i別表データ
        Dim 別表は負担額減額保険給付率なし As Boolean = False
        '総合事業で負担額減額が適用されている（保険給付率0パーセント）ならば、別表上は保険給付率0の扱いとする -----------------------------------------
        If i別表データ.is総合事業_独自定率 OrElse i別表データ.is総合事業_独自定額 = True Then
            If i負担額減額保険給付率_事業定率定額用 = 100 Then
                別表は負担額減額保険給付率なし = True
            End If
        End If
        ' Uses 総合事業_独自定率_給付率 directly, without checking the rate shared by all detail rows.
        If i給付率_償還払判定用 <> 0 AndAlso i別表データ.is総合事業_独自定率 Then
            別表.保険給付率 = 別表.総合事業_独自定率_給付率
        End If

        Dim 公費対象単位数 As Integer
        Dim iサービス種類に該当するサービスコードリスト As List(Of cデータ_登録情報_総合事業サービスコード)


        '公費分単位数が単位数欄に入力されている対象であっても、保険給付率を除いて計算している
        公費対象単位数 = 別表.公費含む区分支給限度基準内単位数(0) + 別表.公費含む区分支給限度対象外_単位数(0) + 0

        iサービス種類に該当するサービスコードリスト = Nothing

        別表.費用総額 = System.Math.Truncate(CDbl(公費対象単位数) * CDbl(別表.単位数単価) / 100)

        ' When the reduced-copay flag is set, only the cost is updated; the insurance amount and
        ' the claims keep their earlier values.
        If 別表は負担額減額保険給付率なし = True Then
        Else
            ' A flat-rate row keeps its existing insurance amount, yet its claims below still
            ' follow the rate formulas.
            If i別表データ.is総合事業_独自定額 = False Then
                '通常の時
                別表.保険給付額 = System.Math.Truncate(別表.費用総額 * 別表.保険給付率 / 100)
            End If

            '------------------------------------------------

            Dim i総合事業対策公費分_給付率90パーセント As Integer() = New Integer(2) {}
            ' Same special shares for "99" schemes as in the summary calculation.
            For i As Integer = 0 To iサービス種類を含む公費リスト.Count - 1
                Dim i公費 As c請求_公費情報 = iサービス種類を含む公費リスト(i)
                If "99" = Mid(i公費.制度, 1, 2) Then
                    i総合事業対策公費分_給付率90パーセント(i) = i公費.公費の給付率 - 90
                    If 80.0# = 別表.保険給付率 Then
                        i総合事業対策公費分_給付率90パーセント(i) *= 2
                    ElseIf 70.0# = 別表.保険給付率 Then
                        i総合事業対策公費分_給付率90パーセント(i) *= 3
                    ElseIf 60.0# = 別表.保険給付率 Then
                        i総合事業対策公費分_給付率90パーセント(i) *= 4
                    End If
                End If
            Next

            Dim 全単位分の対象費用額 As Integer = 0

            '0番目が第一公費、1番目が第二公費、2番目が第三公費
            別表.公費計算用_データ.第一公費給付率 = 100
            別表.公費計算用_データ.第一公費用保険給付率 = System.Math.Truncate(別表.保険給付率)
            ' Same share rules as the summary calculation, but the funds' own copays are not
            ' fetched.
            If 1 <= iサービス種類を含む公費リスト.Count Then
                別表.公費計算用_データ.第一公費給付率 = iサービス種類を含む公費リスト(0).公費の給付率
                If Mid(iサービス種類を含む公費リスト(0).制度, 1, 2) = "12" And 別表.保険給付率 = 0 Then
                    別表.公費計算用_データ.第一公費用保険給付率 = 0
                    別表.公費計算用_データ.第一公費割合 = 100
                Else
                    If 別表.公費計算用_データ.第一公費用保険給付率 <> 90 AndAlso Not iサービス種類を含む公費リスト(0).Is保険給付率摘要 Then
                        別表.公費計算用_データ.第一公費用保険給付率 = 90
                    End If
                    別表.公費計算用_データ.第一公費割合 = iサービス種類を含む公費リスト(0).公費の給付率 - 別表.公費計算用_データ.第一公費用保険給付率
                End If
            End If

            別表.公費計算用_データ.第二公費給付率 = 100
            別表.公費計算用_データ.第二公費用保険給付率 = System.Math.Truncate(別表.保険給付率)
            If 2 <= iサービス種類を含む公費リスト.Count Then
                別表.公費計算用_データ.第二公費給付率 = iサービス種類を含む公費リスト(1).公費の給付率
                If 別表.公費計算用_データ.第二公費用保険給付率 <> 90 AndAlso Not iサービス種類を含む公費リスト(1).Is保険給付率摘要 Then
                    別表.公費計算用_データ.第二公費用保険給付率 = 90
                End If
                別表.公費計算用_データ.第一と第二混合公費割合 = iサービス種類を含む公費リスト(1).公費の給付率 - iサービス種類を含む公費リスト(0).公費の給付率
                別表.公費計算用_データ.第二公費割合 = iサービス種類を含む公費リスト(1).公費の給付率
            End If

            別表.公費計算用_データ.第三公費給付率 = 100
            別表.公費計算用_データ.第三公費用保険給付率 = System.Math.Truncate(別表.保険給付率)
            If 3 <= iサービス種類を含む公費リスト.Count Then
                別表.公費計算用_データ.第三公費給付率 = iサービス種類を含む公費リスト(2).公費の給付率
                If 別表.公費計算用_データ.第三公費用保険給付率 <> 90 AndAlso Not iサービス種類を含む公費リスト(2).Is保険給付率摘要 Then
                    別表.公費計算用_データ.第三公費用保険給付率 = 90
                End If
                別表.公費計算用_データ.第三公費割合 = iサービス種類を含む公費リスト(2).公費の給付率 - iサービス種類を含む公費リスト(1).公費の給付率
            End If

            '公費分の全体の単位数を設定する
            別表.公費計算用_データ.保険対象全体の単位数 = 公費対象単位数
            別表.公費計算用_データ.第一公費のみの対象単位数 = 別表.公費含む区分支給限度基準内単位数(1) + 別表.公費含む区分支給限度対象外_単位数(1)
            別表.公費計算用_データ.第一と第二公費の対象単位数 = 別表.公費含む区分支給限度基準内単位数(4) + 別表.公費含む区分支給限度基準内単位数(7) + 別表.公費含む区分支給限度対象外_単位数(4) + 別表.公費含む区分支給限度対象外_単位数(7)
            別表.公費計算用_データ.第二公費のみの対象単位数 = 別表.公費含む区分支給限度基準内単位数(2) + 別表.公費含む区分支給限度対象外_単位数(2)
            別表.公費計算用_データ.公費対象外単位数 = 別表.公費計算用_データ.保険対象全体の単位数 - (別表.公費計算用_データ.第一公費のみの対象単位数 + 別表.公費計算用_データ.第一と第二公費の対象単位数 + 別表.公費計算用_データ.第二公費のみの対象単位数)
            別表.公費計算用_データ.保険分請求額 = 別表.保険給付額

            '第一公費分
            全単位分の対象費用額 = System.Math.Truncate((別表.公費計算用_データ.第一公費のみの対象単位数 + 別表.公費計算用_データ.第一と第二公費の対象単位数) * 別表.単位数単価 / 100)
            別表.公費計算用_データ.第一公費請求額 = System.Math.Truncate(全単位分の対象費用額 * (別表.公費計算用_データ.第一公費給付率 - 別表.公費計算用_データ.第一公費用保険給付率) / 100)
            ' The override and remainder rules match the summary calculation.
            If 0 < i総合事業対策公費分_給付率90パーセント(0) Then
                別表.公費計算用_データ.第一公費請求額 = System.Math.Truncate(全単位分の対象費用額 * i総合事業対策公費分_給付率90パーセント(0) / 100)
            End If
            If 別表.公費計算用_データ.第一公費給付率 = 100 AndAlso 別表.公費計算用_データ.第二公費のみの対象単位数 = 0 AndAlso 別表.公費計算用_データ.公費対象外単位数 = 0 Then
                全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.保険対象全体の単位数 * 別表.単位数単価 / 100)
                別表.公費計算用_データ.第一公費請求額 = 全単位分の対象費用額 - 別表.公費計算用_データ.保険分請求額
            End If

            '第二公費分
            全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.第一と第二公費の対象単位数 * 別表.単位数単価 / 100)
            別表.公費計算用_データ.第一と第二公費請求額_併用分 = System.Math.Truncate(全単位分の対象費用額 * (別表.公費計算用_データ.第二公費給付率 - 別表.公費計算用_データ.第一公費給付率) / 100)
            全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.第二公費のみの対象単位数 * 別表.単位数単価 / 100)
            別表.公費計算用_データ.第二公費請求額_保険併用分 = System.Math.Truncate(全単位分の対象費用額 * (別表.公費計算用_データ.第二公費給付率 - 別表.公費計算用_データ.第二公費用保険給付率) / 100)
            別表.公費計算用_データ.第二公費請求額 = 別表.公費計算用_データ.第一と第二公費請求額_併用分 + 別表.公費計算用_データ.第二公費請求額_保険併用分
            If 0 < i総合事業対策公費分_給付率90パーセント(1) Then
                別表.公費計算用_データ.第二公費請求額 = System.Math.Truncate(全単位分の対象費用額 * i総合事業対策公費分_給付率90パーセント(1) / 100)
            End If
            If 別表.公費計算用_データ.第二公費給付率 = 100 AndAlso 別表.公費計算用_データ.第一公費のみの対象単位数 = 0 AndAlso 別表.公費計算用_データ.公費対象外単位数 = 0 Then
                全単位分の対象費用額 = System.Math.Truncate(別表.公費計算用_データ.保険対象全体の単位数 * 別表.単位数単価 / 100)
                別表.公費計算用_データ.第二公費請求額 = 全単位分の対象費用額 - 別表.公費計算用_データ.保険分請求額 - 別表.公費計算用_データ.第一公費請求額
            End If


            別表.公費請求額(0) = 別表.公費計算用_データ.第一公費請求額
            別表.公費請求額(1) = 別表.公費計算用_データ.第二公費請求額
            別表.公費請求額(2) = 0

            Dim i該当公費 As c請求_公費情報
            ' Same remapping to full-list positions. The copays moved here are whatever 公費本人負担額
            ' already held.
            For j3 As Integer = iサービス種類を含む公費リスト.Count - 1 To 0 Step -1
                '負担額
                i該当公費 = iサービス種類を含む公費リスト(j3)

                Dim j5 As Integer = 0
                For j5 = i公費リスト.Count - 1 To 0 Step -1
                    If (i該当公費.制度 = i公費リスト(j5).制度) AndAlso
                        (Date.Compare(i該当公費.有効期間_開始, i公費リスト(j5).有効期間_開始) = 0 AndAlso
                        Date.Compare(i該当公費.有効期間_終了, i公費リスト(j5).有効期間_終了) = 0) Then
                        '見つかったインデックスにより大きいインデックスがある時
                        If j3 < j5 Then

                            別表.公費請求額(j5) = 別表.公費請求額(j3)
                            別表.公費請求額(j3) = 0
                            '本人負担額
                            別表.公費本人負担額(j5) = 別表.公費本人負担額(j3)
                            別表.公費本人負担額(j3) = 0
                        End If
                    End If
                Next
            Next
        End If

    End Sub

#End Region

End Class
