' Adds two billing calculations and one grouping helper to the partial class. The instance method
' sums the detail rows into this record and derives the total cost and the insurance payout. It
' then derives claim amounts for up to three public funds and moves each claim into the slot that
' matches the fund's position in the full fund list. The shared routine collects a remaining
' self-payment allowance for each fund code and builds an ordered list of attached-table rows,
' using the helper for its fallback grouping. It then walks that list in order, so earlier rows
' use up each allowance first.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms


Partial Public Class c請求_基本

   ''' <summary>
   ''' Writes its results into this record. Because the add-on array below has three slots, the
   ''' service-type fund list is expected to hold at most three funds. Slot arrays on this record
   ''' must be large enough for every index of the full fund list.
   ''' </summary>
   Private Sub Sum総合事業_独自定率定額_全て_給付率相違あり(ByRef i明細行List As List(Of c請求_基本), _
                                        ByRef iサービス種類を含む公費リスト As List(Of c請求_公費情報), _
                                        ByRef i公費リスト As List(Of c請求_公費情報), _
                                        ByVal i負担額減額保険給付率_事業定率定額用 As Double, _
                                        ByVal is被保険者番号_H As Boolean, _
                                        ByVal i給付率_償還払判定用 As Double, _
                                        ByVal i総合事業_独自定率_給付率 As Integer)
        With Me
            Dim i全体対象単位数 As Integer
            Dim is第二公費対象外サービス As Boolean
            Dim i公費給付対象単位数 As Integer
            '初期化
            For lm As Integer = 0 To 8
                ' Each of the nine slots is summed across all detail rows. Further down, slot 0 is
                ' read as the whole insured count, slots 1 and 2 as first-only and second-only,
                ' and slots 4 and 7 as shared by the first and second funds.
                .公費含むサービス単位数_金額(lm) = i明細行List.Sum(Function(a) a.公費含むサービス単位数_金額(lm))
                ' The per-type in-limit counts are reset to zero rather than summed.
                .公費含む種類支給限度基準内単位数(lm) = 0
                .公費含む区分支給限度対象外_単位数(lm) = i明細行List.Sum(Function(a) a.公費含む区分支給限度対象外_単位数(lm))
                .公費含む区分支給限度基準内単位数(lm) = i明細行List.Sum(Function(a) a.公費含む区分支給限度基準内単位数(lm))
                .支給限度対象外サービスの超過分_回数(lm) = i明細行List.Sum(Function(a) a.支給限度対象外サービスの超過分_回数(lm))
            Next

            .利用者全額負担分単位数 = i明細行List.Sum(Function(a) a.利用者全額負担分単位数)
            .種類支給限度基準を超える単位数 = 0
            ' The summed over-limit units are kept in a local and copied unchanged onto the
            ' record.
            i全体対象単位数 = i明細行List.Sum(Function(a) a.区分支給限度基準を超える単位数)
            .区分支給限度基準を超える単位数 = i全体対象単位数
            .支給限度対象外サービスの超過分_単位数 = 0
            is第二公費対象外サービス = False

            If .is総合事業_独自定率 OrElse .is総合事業_独自定額 Then
                If i負担額減額保険給付率_事業定率定額用 = 100 Then
                    is第二公費対象外サービス = True
                End If
            End If
            '償還払の判定により保険給付率を強制的に変更
            If i給付率_償還払判定用 <> 0 AndAlso .is総合事業_独自定率 Then
                ' This replacement happens before any split, so every amount below uses the forced
                ' rate.
                .保険給付率 = i総合事業_独自定率_給付率
            End If
            '国保請求試算方法は連合会方式（違う国保もあり）  i個人請求額	＝ (単位数/単位数単価)+(区分支給限度対象外単位数/単位数単価)

            i公費給付対象単位数 = (.公費含む区分支給限度基準内単位数(0) + .公費含む区分支給限度対象外_単位数(0))

            '請求額算定
            '区分内はすべて保険給付率による

            .費用総額 = Fix(CDbl(i公費給付対象単位数) * .単位数単価 / 100.0#)

            ' The total cost is computed before this check and is set even when the flag is on. It
            ' is slot 0 in-limit plus out-of-limit units, times 単位数単価, divided by 100 and
            ' truncated. For example, 1000 units at 1072 gives 10720. When the flag is on, this
            ' method leaves the payout and the fund claims unchanged.
            If is第二公費対象外サービス Then
                '請求金額・保険給付額０
            Else
                ' Fixed-amount records keep whatever 保険給付額 they already had. For example, a cost
                ' of 10720 at rate 90 gives a payout of 9648.
                If .is総合事業_独自定額 = False Then
                    .保険給付額 = Fix(.費用総額 * .保険給付率 / 100.0#)
                End If

                ' One add-on rate per service-type fund, indexed like that list; zero means no
                ' add-on.
                Dim i事業率加算率() As Integer = New Integer(2) {}
                For i As Integer = 0 To iサービス種類を含む公費リスト.Count - 1
                    Dim c公費 As c請求_公費情報 = iサービス種類を含む公費リスト(i)
                    ' Only fund codes starting with "99" get an add-on, equal to the fund rate
                    ' minus 90. It is scaled by 2, 3 or 4 for insurance rates 80, 70 or 60. For
                    ' example, fund rate 100 at insurance rate 70 gives 30. Any other insurance
                    ' rate keeps the plain difference.
                    If "99" = Mid(c公費.制度, 1, 2) Then
                        i事業率加算率(i) = c公費.公費の給付率 - 90
                        If 80.0# = .保険給付率 Then
                            i事業率加算率(i) *= 2
                        ElseIf 70.0# = .保険給付率 Then
                            i事業率加算率(i) *= 3
                        ElseIf 60.0# = .保険給付率 Then
                            i事業率加算率(i) *= 4
                        End If
                    End If
                Next

                '計算用データ変数セット
                Dim i保険対象請求額 As Integer = 0
                ' With no fund present, the rate stays at 100 and the share fields are left as
                ' they were.
                .公費計算用_データ.第一公費給付率 = 100
                .公費計算用_データ.第一公費用保険給付率 = Fix(.保険給付率)
                If 1 <= iサービス種類を含む公費リスト.Count Then
                    .公費計算用_データ.第一公費給付率 = iサービス種類を含む公費リスト(0).公費の給付率
                    ' With a code starting "12" and an insurance rate of 0, the first fund carries
                    ' the whole amount.
                    If ("12" = Mid(iサービス種類を含む公費リスト(0).制度, 1, 2) And .保険給付率 = 0.0#) Then
                        '２：１３：１２：
                        .公費計算用_データ.第一公費用保険給付率 = 0
                        .公費計算用_データ.第一公費割合 = 100
                    Else
                        ' Unless the fund is flagged to apply the insurance rate, the rate used
                        ' for the fund is forced to 90. For example, fund rate 100 against an
                        ' actual rate of 80 becomes 100 − 90 = 10.
                        If .公費計算用_データ.第一公費用保険給付率 <> 90 AndAlso iサービス種類を含む公費リスト(0).Is保険給付率摘要 = False Then
                            .公費計算用_データ.第一公費用保険給付率 = 90
                        End If
                        .公費計算用_データ.第一公費割合 = iサービス種類を含む公費リスト(0).公費の給付率 - .公費計算用_データ.第一公費用保険給付率
                    End If
                End If

                .公費計算用_データ.第二公費給付率 = 100
                .公費計算用_データ.第二公費用保険給付率 = Fix(.保険給付率)
                If 2 <= iサービス種類を含む公費リスト.Count Then
                    .公費計算用_データ.第二公費給付率 = iサービス種類を含む公費リスト(1).公費の給付率
                    If .公費計算用_データ.第二公費用保険給付率 <> 90 AndAlso iサービス種類を含む公費リスト(1).Is保険給付率摘要 = False Then
                        .公費計算用_データ.第二公費用保険給付率 = 90
                    End If
                    ' The mixed share is the gap between the second and first fund rates.
                    .公費計算用_データ.第一と第二混合公費割合 = iサービス種類を含む公費リスト(1).公費の給付率 - iサービス種類を含む公費リスト(0).公費の給付率
                    .公費計算用_データ.第二公費割合 = iサービス種類を含む公費リスト(1).公費の給付率
                End If

                .公費計算用_データ.第三公費給付率 = 100
                .公費計算用_データ.第三公費用保険給付率 = Fix(.保険給付率)
                If 3 <= iサービス種類を含む公費リスト.Count Then
                    .公費計算用_データ.第三公費給付率 = iサービス種類を含む公費リスト(2).公費の給付率
                    If .公費計算用_データ.第三公費用保険給付率 <> 90 AndAlso iサービス種類を含む公費リスト(2).Is保険給付率摘要 = False Then
                        .公費計算用_データ.第三公費用保険給付率 = 90
                    End If
                    ' The third share is measured against the second fund's rate, not the
                    ' insurance rate.
                    .公費計算用_データ.第三公費割合 = iサービス種類を含む公費リスト(2).公費の給付率 - iサービス種類を含む公費リスト(1).公費の給付率
                End If

                .公費計算用_データ.保険対象全体の単位数 = i公費給付対象単位数
                .公費計算用_データ.第一公費のみの対象単位数 = .公費含む区分支給限度基準内単位数(1) + .公費含む区分支給限度対象外_単位数(1)
                .公費計算用_データ.第一と第二公費の対象単位数 = .公費含む区分支給限度基準内単位数(4) + .公費含む区分支給限度基準内単位数(7) + .公費含む区分支給限度対象外_単位数(4) + .公費含む区分支給限度対象外_単位数(7)
                .公費計算用_データ.第二公費のみの対象単位数 = .公費含む区分支給限度基準内単位数(2) + .公費含む区分支給限度対象外_単位数(2)
                ' Units outside fund coverage are whatever remains of the whole after the three
                ' covered groups.
                .公費計算用_データ.公費対象外単位数 = .公費計算用_データ.保険対象全体の単位数 - (.公費計算用_データ.第一公費のみの対象単位数 + .公費計算用_データ.第一と第二公費の対象単位数 + .公費計算用_データ.第二公費のみの対象単位数)

                .公費計算用_データ.保険分請求額 = .保険給付額

                ' The first fund's base covers first-only units plus units shared with the second
                ' fund. For example, 300 + 200 units at 1000 gives 5000, and at fund rate 100 with
                ' a forced 90 the claim is 500.
                i保険対象請求額 = Fix((.公費計算用_データ.第一公費のみの対象単位数 + .公費計算用_データ.第一と第二公費の対象単位数) * .単位数単価 / 100.0#)

                .公費計算用_データ.第一公費請求額 = Fix(i保険対象請求額 * (.公費計算用_データ.第一公費給付率 - .公費計算用_データ.第一公費用保険給付率) / 100.0#)
                ' A positive add-on replaces the rate-difference result outright.
                If 0 < i事業率加算率(0) Then
                    .公費計算用_データ.第一公費請求額 = Fix(i保険対象請求額 * i事業率加算率(0) / 100.0#)
                End If

                i保険対象請求額 = Fix(.公費計算用_データ.第一と第二公費の対象単位数 * .単位数単価 / 100.0#)

                ' The shared units only carry the second fund's rate above the first fund's rate.
                .公費計算用_データ.第一と第二公費請求額_併用分 = Fix(i保険対象請求額 * (.公費計算用_データ.第二公費給付率 - .公費計算用_データ.第一公費給付率) / 100.0#)

                i保険対象請求額 = Fix(.公費計算用_データ.第二公費のみの対象単位数 * .単位数単価 / 100.0#)
                .公費計算用_データ.第二公費請求額_保険併用分 = Fix(i保険対象請求額 * (.公費計算用_データ.第二公費給付率 - .公費計算用_データ.第二公費用保険給付率) / 100.0#)
                ' The second claim is the shared part plus the second-only part.
                .公費計算用_データ.第二公費請求額 = .公費計算用_データ.第一と第二公費請求額_併用分 + .公費計算用_データ.第二公費請求額_保険併用分
                If 0 < i事業率加算率(1) Then
                    ' At this point the base holds only the second-only amount, so an add-on claim
                    ' ignores the shared units.
                    .公費計算用_データ.第二公費請求額 = Fix(i保険対象請求額 * i事業率加算率(1) / 100.0#)
                End If

                .公費請求額(0) = .公費計算用_データ.第一公費請求額
                .公費請求額(1) = .公費計算用_データ.第二公費請求額
                ' The third fund gets rates and a share above, but its claim slot is always zeroed
                ' here.
                .公費請求額(2) = 0
                ' Funds are matched by code and both validity dates. Going from the last fund
                ' backward means a slot moved upward is emptied before a lower fund's amounts move
                ' into it. For example, a single service fund that sits second in the full list
                ' moves from slot 0 to slot 1.
                For i As Integer = iサービス種類を含む公費リスト.Count - 1 To 0 Step -1
                    Dim 作業中の公費情報 As c請求_公費情報
                    作業中の公費情報 = iサービス種類を含む公費リスト(i)
                    Dim j As Integer = 0
                    For j = i公費リスト.Count - 1 To 0 Step -1
                        If 作業中の公費情報.制度 = i公費リスト(j).制度 AndAlso 作業中の公費情報.有効期間_開始 = i公費リスト(j).有効期間_開始 AndAlso 作業中の公費情報.有効期間_終了 = i公費リスト(j).有効期間_終了 Then
                            If i < j Then
                                .公費請求額(j) = .公費請求額(i)
                                .公費請求額(i) = 0
                                .公費本人負担額(j) = .公費本人負担額(i)
                                .公費本人負担額(i) = 0
                            End If
                        End If
                    Next
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' |83|項目８３：公費　自己負担額
    ''' |84|項目８４：公費　自己負担額
    ''' 別表専用専用
    ''' 自社を優先すればそれに対応する負担額が適用されるし、
    ''' 自社を優先すればそれに対応する負担額を適用し未満は訪問介護の件数の多い下のサービス種類の行に適用する
    ''' </summary>
    Private Shared Sub s_ReCalc別表専用_公費本人負担額(ByVal io別表リスト As List(Of c請求_基本), _
                                          ByVal i公費リスト As List(Of c請求_公費情報))
        ' Set when any fund counted below has a positive 本人負担額1 and prefers its own office; it
        ' selects how rows are ordered for deduction.
        Dim is自社優先がある公費があるか As Boolean
        ' Remaining self-payment allowance per fund code, seeded from 本人負担額1 and reduced as rows
        ' consume it.
        Dim 法別番号別の負担額1のDic As New Dictionary(Of String, Integer)

        is自社優先がある公費があるか = False
        For Each i請求_基本 In io別表リスト
            For lm As Integer = 0 To 2
                Dim i法別番号 As String = ""
                If lm = 0 Then
                    i法別番号 = i請求_基本.公費1_法別番号
                ElseIf lm = 1 Then
                    i法別番号 = i請求_基本.公費2_法別番号
                Else
                    i法別番号 = i請求_基本.公費3_法別番号
                End If
                ' Only slots with a positive claim plus self-payment and a nonempty code
                ' contribute.
                If 0 < (i請求_基本.公費請求額(lm) + i請求_基本.公費本人負担額(lm)) AndAlso "" <> i法別番号 Then
                    For Each c公費 As c請求_公費情報 In i公費リスト
                        If c公費.制度 = i法別番号 Then
                            If 0 < c公費.本人負担額1 Then
                                With 法別番号別の負担額1のDic
                                    Dim i既存値 As Integer = 0
                                    ' The first positive amount found for a code wins; later rows
                                    ' or funds with the same code do not overwrite it.
                                    If .TryGetValue(i法別番号, i既存値) = False Then
                                        法別番号別の負担額1のDic.Add(i法別番号, c公費.本人負担額1)
                                    End If
                                End With
                                If c公費.Is支払い額は自社を優先する Then
                                    is自社優先がある公費があるか = True
                                End If
                            End If
                        End If
                    Next
                End If
            Next
        Next

        ' The order of this list decides which rows take the allowance first.
        Dim i個別サービス対象_別表リスト = New List(Of c請求_基本)

        If is自社優先がある公費があるか Then
            Dim i帳票用_サービス提供体制_法別番号をキーにした別表データList As New _SS(Of List(Of c請求_基本))(True)
            Dim i帳票用_サービス提供体制以外の数種類のサービスが存在するList As New _SS(Of List(Of c請求_基本))(True)

            Dim i本人負担額を表示するサービ種類List = New List(Of String)

            For Each i別表行データ As c請求_基本 In io別表リスト
                With i別表行データ
                    '自社サービスのみ処理する
                    If .FK_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(.サービス種類) Then
                        Dim i法別番号のList As List(Of c請求_基本)

                        i法別番号のList = i帳票用_サービス提供体制_法別番号をキーにした別表データList(.サービス種類)
                        If i法別番号のList Is Nothing Then
                            i法別番号のList = New List(Of c請求_基本)
                            i帳票用_サービス提供体制_法別番号をキーにした別表データList(.サービス種類) = i法別番号のList
                        End If
                        i法別番号のList.Add(i別表行データ)

                        If .Is訪問看護_ターミナルケア本体行 OrElse .Is居宅療養管理指導行 OrElse Not .Is限度基準対象外_データ Then
                            ' Two-character prefixes are recorded once each for rows that are
                            ' terminal-care main rows, home medical management rows, or not
                            ' outside-limit data.
                            If i本人負担額を表示するサービ種類List.Where(Function(a) a = Left(.サービス種類, 2)).Count = 0 Then
                                i本人負担額を表示するサービ種類List.Add(Mid(.サービス種類, 1, 2))
                            End If
                        End If
                    Else

                        Dim i側用_法別番号のList As List(Of c請求_基本)

                        i側用_法別番号のList = i帳票用_サービス提供体制以外の数種類のサービスが存在するList(.サービス種類)
                        If i側用_法別番号のList Is Nothing Then
                            i側用_法別番号のList = New List(Of c請求_基本)
                            i帳票用_サービス提供体制以外の数種類のサービスが存在するList(.サービス種類) = i側用_法別番号のList
                        End If
                        i側用_法別番号のList.Add(i別表行データ)

                    End If
                End With
            Next

            'サービス提供体制加算以外にサービスがある場合は
            For Each i本人負担額を表示するさービス種類 As String In i本人負担額を表示するサービ種類List
                ' Own-office groups are appended first, in prefix order, and the other-office rows
                ' are appended after them.
                For Each c本表データ As c請求_基本 In i帳票用_サービス提供体制_法別番号をキーにした別表データList(i本人負担額を表示するさービス種類)
                    i個別サービス対象_別表リスト.Add(c本表データ)
                Next
                '自社優先が母数でも継続して処理する
            Next

            ' Nothing values are skipped; every other group of other-office rows is appended.
            For Each ks As KeyValuePair(Of String, List(Of c請求_基本)) In i帳票用_サービス提供体制以外の数種類のサービスが存在するList.GetList_ALL(False)
                If ks.Value IsNot Nothing Then
                    For Each c本表データ As c請求_基本 In ks.Value
                        i個別サービス対象_別表リスト.Add(c本表データ)
                    Next
                End If
            Next
        Else
            '従来方式
            Dim iサービス種類の一番上の行のListList As New List(Of List(Of c請求_基本))
            Dim i居宅療養指導型訪問看護関連のList As New List(Of c請求_基本)

            '訪問看護or居宅療養指導は最後に処理
            For Each i別表行データ As c請求_基本 In io別表リスト
                ' Rows whose name contains "サービス提供体制" are held back and grouped last. They either
                ' join an existing group at its end or start new groups after all others.
                If 0 < InStr(i別表行データ.サービス名称, "サービス提供体制") Then
                    i居宅療養指導型訪問看護関連のList.Add(i別表行データ)
                Else
                    Dim iList = New List(Of c請求_基本)
                    iList.Add(i別表行データ)
                    s_make公費本人負担額再計算用_別表ListOfList(iサービス種類の一番上の行のListList, iList)
                End If
            Next
            s_make公費本人負担額再計算用_別表ListOfList(iサービス種類の一番上の行のListList, i居宅療養指導型訪問看護関連のList)
            For Each iList In iサービス種類の一番上の行のListList
                For Each i本表データ In iList
                    i個別サービス対象_別表リスト.Add(i本表データ)
                Next
            Next

        End If

        ' One tracker per fund index holds the remaining per-service allowance for the per-service
        ' branch below.
        Dim i対策済み法別番号_負担額減少List As New List(Of _SS(Of Integer))
        i公費リスト.ForEach(Sub(c公費) i対策済み法別番号_負担額減少List.Add(New _SS(Of Integer)))
        ' Keys of the form "fund index:prefix" make sure each allowance is loaded only once.
        Dim i負担額設定済みキーList As New List(Of String)

        '再計算
        For Each i請求_基本 In i個別サービス対象_別表リスト
            '再計算
            For lm As Integer = 0 To i公費リスト.Count - 1
                Dim i法別番号 As String
                Dim i公費請求額 As Integer
                Dim 自社優先はみたされているならTrue As Boolean
                i法別番号 = ""
                i公費請求額 = 0
                自社優先はみたされているならTrue = False
                If 0 = lm Then
                    ' A fund code is only taken when the fund covers this row's service type; any
                    ' index from 2 upward reads the third fund's fields.
                    If i公費リスト(lm).公費対象_サービス種類リスト(i請求_基本.サービス種類) Then
                        i法別番号 = i請求_基本.公費1_法別番号
                    End If
                    自社優先はみたされているならTrue = i請求_基本.公費1_月全体の適用あり
                    i公費請求額 = i請求_基本.公費含むサービス単位数_金額(1)
                ElseIf 1 = lm Then
                    If i公費リスト(lm).公費対象_サービス種類リスト(i請求_基本.サービス種類) Then
                        i法別番号 = i請求_基本.公費2_法別番号
                    End If
                    自社優先はみたされているならTrue = i請求_基本.公費2_月全体の適用あり
                    i公費請求額 = i請求_基本.公費含むサービス単位数_金額(2)
                Else
                    If i公費リスト(lm).公費対象_サービス種類リスト(i請求_基本.サービス種類) Then
                        i法別番号 = i請求_基本.公費3_法別番号
                    End If
                    自社優先はみたされているならTrue = i請求_基本.公費3_月全体の適用あり
                    i公費請求額 = i請求_基本.公費含むサービス単位数_金額(3)
                End If
                Dim 負担額の別表用額 As Integer

                負担額の別表用額 = 0

                If "" <> i法別番号 Then
                    ' Only month-wide application gives a base amount. Otherwise, same-building
                    ' reduction rows have their claim zeroed and the base stays 0.
                    If 自社優先はみたされているならTrue Then
                        負担額の別表用額 = i請求_基本.利用者負担額_保険対象分
                    Else
                        If i請求_基本.Is同一建物減算1or2行 OrElse i請求_基本.Is定期巡回_76_同一建物減算 Then
                            i請求_基本.公費請求額(lm) = 0
                        Else
                            '処理はSV単位で行うので　ほかの公費が対応するSVがある場合は　0になる
                        End If
                    End If
                End If

                ' AndAlso binds tighter than OrElse, so the row proceeds when the base is
                ' positive, or when it is a reduction row whose claim is still nonzero.
                If 0 < 負担額の別表用額 OrElse (i請求_基本.Is同一建物減算1or2行 OrElse i請求_基本.Is定期巡回_76_同一建物減算) AndAlso i請求_基本.公費請求額(lm) <> 0 Then

                    Dim i既存設定値 As Integer = 0

                    ' The claim is reset to the base, then up to the remaining allowance moves
                    ' into self-payment. For example, base 3000 with 1500 left gives self-payment
                    ' 1500, claim 1500 and 0 left. A later row then gets self-payment 0 and keeps
                    ' its full claim.
                    If 法別番号別の負担額1のDic.TryGetValue(i法別番号, i既存設定値) Then
                        i請求_基本.公費請求額(lm) = 負担額の別表用額
                        If 0 < i既存設定値 Then
                            i請求_基本.公費本人負担額(lm) = 0
                            Dim i適用額 = Math.Min(i請求_基本.公費請求額(lm), i既存設定値)
                            i請求_基本.公費請求額(lm) -= i適用額
                            i請求_基本.公費本人負担額(lm) = i適用額
                            i既存設定値 -= i適用額
                            法別番号別の負担額1のDic.Remove(i法別番号)
                            法別番号別の負担額1のDic.Add(i法別番号, i既存設定値)
                        Else
                            i請求_基本.公費本人負担額(lm) = 0
                        End If
                    ElseIf Not String.IsNullOrEmpty(i法別番号) AndAlso i請求_基本.Is自社事業所 AndAlso i公費リスト(lm).利用者負担額_サービス毎(Left(i請求_基本.サービス種類, 2)) > 0 Then
                        ' Reached for own-office rows whose fund has a positive per-service amount
                        ' for this prefix; the allowance is consumed per fund and prefix instead
                        ' of per code.
                        i請求_基本.公費請求額(lm) = 負担額の別表用額
                        If Not i負担額設定済みキーList.Contains(lm.ToString() & ":" & Left(i請求_基本.サービス種類, 2)) Then
                            i負担額設定済みキーList.Add(lm.ToString() & ":" & Left(i請求_基本.サービス種類, 2))
                            i対策済み法別番号_負担額減少List(lm)(Left(i請求_基本.サービス種類, 2)) = i公費リスト(lm).利用者負担額_サービス毎(Left(i請求_基本.サービス種類, 2))
                        End If
                        If i対策済み法別番号_負担額減少List(lm)(Left(i請求_基本.サービス種類, 2)) > 0 Then
                            i請求_基本.公費本人負担額(lm) = 0
                            Dim i適用額 = Math.Min(i請求_基本.公費請求額(lm), i対策済み法別番号_負担額減少List(lm)(Left(i請求_基本.サービス種類, 2)))
                            i請求_基本.公費請求額(lm) -= i適用額
                            i請求_基本.公費本人負担額(lm) = i適用額
                            i対策済み法別番号_負担額減少List(lm)(Left(i請求_基本.サービス種類, 2)) -= i適用額
                        Else
                            i請求_基本.公費本人負担額(lm) = 0
                        End If
                    Else
                        ' Otherwise only the claim is set to the base and self-payment is left as
                        ' it was.
                        i請求_基本.公費請求額(lm) = 負担額の別表用額
                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Appends each row to the first group whose first row has the same two-character service type
    ''' and the same office; otherwise it starts a new group. Groups are never empty, so reading the
    ''' first row of a group is always valid.
    ''' </summary>
    Private Shared Sub s_make公費本人負担額再計算用_別表ListOfList(ByVal io別表ListOfList As List(Of List(Of c請求_基本)), _
                                                                    ByVal i別表データ_リスト As List(Of c請求_基本))
        Dim is同一サービス処理済み As Boolean
        For Each i別表データ In i別表データ_リスト
            is同一サービス処理済み = False
            For Each iList In io別表ListOfList
                If Mid(iList(0).サービス種類, 1, 2) = Mid(i別表データ.サービス種類, 1, 2) AndAlso iList(0).FK_事業所 = i別表データ.FK_事業所 Then
                    iList.Add(i別表データ)
                    is同一サービス処理済み = True
                    Exit For
                End If
            Next
            If is同一サービス処理済み = False Then
                Dim ij As New List(Of c請求_基本)
                ij.Add(i別表データ)
                io別表ListOfList.Add(ij)
            End If
        Next
    End Sub

End Class
