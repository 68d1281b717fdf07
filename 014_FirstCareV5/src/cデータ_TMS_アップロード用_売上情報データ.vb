' Turns one month's per-user billing results into flat sales-information rows for upload, writes
' those rows as quoted CSV lines, and parses such lines back into rows. The constructor builds
' everything at once. Each user's bill rows are cloned from a per-user header row and routed by
' heading/detail kind into care-insurance, detail, non-insurance, residence, plan-fee and medical
' rows in the shared row list. Medical home-nursing rows, special-resident rows and
' per-tax-category totals are collected in side lists and then spliced in next to each user's own
' rows. The billing month comes from a shared member of cデータ_請求_利用者請求書. Months before 201910 leave
' out the tax-inclusive fields, both when rows are built and when CSV is written.
Option Strict Off

Imports FCLib
Imports FcStandardReports.cFunc
Imports FirstCareV5.cデータ_TMS_アップロード用_売上情報データ.cTMS_売上情報データ



Public Class cデータ_TMS_アップロード用_売上情報データ


    ''' <summary>
    ''' Copied into the クラウドID field of every row built for the month.
    ''' </summary>
    Private m認証_クラウドID As String
    ''' <summary>
    ''' Holds the caller's list by reference. The build only reads it, except that medical detail
    ''' rows can have their 回数 forced to 1.
    ''' </summary>
    Private m請求計算結果_利用者リスト As New List(Of cデータ_請求_利用者請求書)
    ''' <summary>
    ''' Filled only by f_MakeTMS_CSVファイル_行イメージ. It stays empty until that method is called.
    ''' </summary>
    Private mアップロード用CSVデータ As New List(Of String)

    '利用者請求_売上情報データリストのイメージを作成する


    '前提として渡された１請求リスト内の利用者は全員サービス実績のある利用者とする


    Private m利用者請求書_TMPアップロード用_売上情報データ_リスト As New List(Of cTMS_売上情報データ)

    ''' <summary>
    ''' Returns the live list, not a copy. Its content reflects the build done in the constructor,
    ''' so edits made through it change what later CSV output contains.
    ''' </summary>
    ReadOnly Property 利用者請求書_TMPアップロード用_売上情報データ_リスト As List(Of cTMS_売上情報データ)
        Get
            Return m利用者請求書_TMPアップロード用_売上情報データ_リスト
        End Get
    End Property


    '★ 事前処理：サービス情報は保険者ごとに自事業所か他事業所に振り分けされ、更に介護度ソート、生年月日ソートされている。
    Public Sub New(ByVal i認証_クラウドID As String, ByVal i請求計算結果_利用者リスト As List(Of cデータ_請求_利用者請求書))
        ' Storing the inputs before the build matters, because f_createアップロード用_売上情報データ作成 reads
        ' both fields and clears the row list before filling it.
        MyBase.New()
        m認証_クラウドID = i認証_クラウドID
        m請求計算結果_利用者リスト = i請求計算結果_利用者リスト

        f_createアップロード用_売上情報データ作成()

    End Sub

    ''' <summary>
    ''' Counts every row kind in the final list, including spliced medical and tax-total rows, not
    ''' the number of users.
    ''' </summary>
    ReadOnly Property _pアップロード用_データ_Count As Integer
        Get
            Return m利用者請求書_TMPアップロード用_売上情報データ_リスト.Count
        End Get
    End Property

    ''' <summary>
    ''' Works out the service-type code written on non-insurance, add-on and residence rows. It uses
    ''' the two-character input, falling back to the default, then adjusts the code from the user's
    ''' insurance card for the month. Example: an empty code with default "99", for a user without a
    ''' care-insurance number but with a medical insurer, becomes "13".
    ''' </summary>
    Private Function f_setサービス種類_アップロード情報用(iFK_利用者 As String, iサービス種類 As String, i対象年月日 As Date, iデフォルトサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        iデフォルトサービス種類 = Mid(iデフォルトサービス種類, 1, 2)
        Const cd_Str介護保険外 As String = "99"
        ' An empty code or "00" takes the default. A default of "00" is itself turned into "99",
        ' so the fallback never yields "00".
        If "00" = iサービス種類 OrElse String.IsNullOrEmpty(iサービス種類) Then
            If "00" = iデフォルトサービス種類 Then
                iデフォルトサービス種類 = cd_Str介護保険外
            End If
            iサービス種類 = iデフォルトサービス種類
        End If

        Dim Ret As String
        ' After the two-character truncation, this matches only when the caller passed exactly "5"
        ' (as residence rows do for rent). That code is returned untouched, without any card
        ' lookup.
        If iサービス種類 = "5" Then
            Return iサービス種類
        End If
        Ret = iサービス種類
        Dim wUri = mCashManager.Get利用者情報(iFK_利用者)
        Dim wH情報 = wUri.GetHokensyoInf(i対象年月日, True, "")
        ' An empty care-insurance number sends the user down the medical-insurance path. There,
        ' any medical insurer or public-expense entry turns every code except "03" into "13". A
        ' user with neither keeps the code unchanged.
        If "" = wH情報.HihoNo Then
            Dim w医療保険_被保険者s = wUri.GetHokensyoInf_IryoN(i対象年月日)
            Dim w医療保険_公費s = wUri.GetKohiInf_IryoN(i対象年月日, Date.MinValue, 190001)

            If w医療保険_被保険者s Is Nothing OrElse 0 = w医療保険_被保険者s.Count Then
                If w医療保険_公費s Is Nothing OrElse 0 = w医療保険_公費s.Count Then
                    Return Ret
                End If
                If Ret <> "03" Then
                    Ret = "13"
                End If
            Else
                If Ret <> "03" Then
                    Ret = "13"
                End If
            End If
        Else
            ' With a care-insurance card, the code is mapped through c請求_基本 to the preventive,
            ' general-support or home-care form that matches the card's flags, checked in that
            ' order.
            If wH情報.IsYobo Then
                Ret = c請求_基本.Get居宅To予防_サービス種類(Ret)
            ElseIf wH情報.IsJigyoTaisyo Then
                Ret = c請求_基本.Get居宅Or予防To総合支援_サービス種類(Ret)
            Else
                Ret = c請求_基本.Get予防To居宅_サービス種類(Ret)
            End If
        End If
        ' "03" is rewritten as "3". Callers compare against "3" (for example, the medical field
        ' lookup on standalone non-insurance rows), so the short form is what they see.
        If Ret = "03" Then
            Ret = Convert.ToString(3)
        End If
        Return Ret

    End Function

    ''' <summary>
    ''' Rebuilds the whole row list from the billing results. Each user gets one header row whose
    ''' fields every later row inherits through Clone. After the loop, records of kind 7 lose their
    ''' office, side lists are spliced in by user, and support-office fields are cleared on all rows
    ''' except care-insurance and care-detail rows. Always returns 0.
    ''' </summary>
    Private Function f_createアップロード用_売上情報データ作成() As Integer
        Dim w医療_TMS_CSV用データ_メイン As New List(Of cTMS_売上情報データ)
        Dim w特定入所者サービス費_TMS_CSV用データ_メイン As New List(Of cTMS_売上情報データ)
        Dim w利用者請求書_TMPアップロード用_売上情報データ_リスト_1人分 As New List(Of cTMS_売上情報データ)

        ' The order here decides the order in which the tax-total rows of each user are inserted:
        ' 対象外, 非課税, 課税, 軽減税率.
        Dim c消費税区分() As String = {
                            "対象外",
                            "非課税",
                            "課税",
                            "軽減税率"
                            }

        ' Clearing first means calling the build twice does not duplicate rows.
        m利用者請求書_TMPアップロード用_売上情報データ_リスト.Clear()

        For Each w利用者請求書データ As cデータ_請求_利用者請求書 In m請求計算結果_利用者リスト
            Dim w1人分の_TMP売上情報データ = New cTMS_売上情報データ

            With w1人分の_TMP売上情報データ
                .クラウドID = m認証_クラウドID
                .FK_利用者 = w利用者請求書データ.FK_利用者
                .利用者名 = w利用者請求書データ.氏名
                ' The billing month is a shared member, so every user in the list is treated as
                ' billed for the same month. The first six characters of the YYYYMMDD text give
                ' YYYYMM.
                Dim w対象年月 As String = FCLib.fc.d日付関係.__西暦YYYYMMDD_内部用(cデータ_請求_利用者請求書.請求対象年月)
                .対象年月 = Mid(w対象年月, 1, 6)
                .事業所番号 = cデータ_請求_利用者請求書.サービス提供_事業所番号
                .保険者番号 = w利用者請求書データ.保険者番号
                .被保険者番号 = w利用者請求書データ.被保険者番号
                .介護度 = w利用者請求書データ.介護度
                ' Flags are written as "1" or an empty string rather than True/False, matching the
                ' text columns of the CSV.
                .有効フラグ = IIf(w利用者請求書データ.TMS_有効フラグ, "1", "")
                .申請区分 = w利用者請求書データ.TMS_申請区分
                .実績状態 = w利用者請求書データ.TMS_実績状態
                ' Default rate and reduction for every row cloned from this header. Only the
                ' care-insurance total row, the care detail row and the plan-fee row overwrite the
                ' rate.
                .保険給付率 = "0"
                .制度１軽減分 = 0
                .FK_サテライト = String.Empty
                .サテライト名称 = String.Empty
                .支援事業者_事業所番号 = w利用者請求書データ.支援事業者_事業所番号
                .支援事業者_事業所名称 = w利用者請求書データ.支援事業者_事業所名称

            End With
            '■特定入所者サービスの食費をTMSへ渡す場合はこの関数をOPENにする
            '■20190416:食費 居住費はこちらで作成することになった
            Call s_makeTMS_CSV_特定入所者サービス費_特定入所者サービス費から(w特定入所者サービス費_TMS_CSV用データ_メイン, w利用者請求書データ, w1人分の_TMP売上情報データ)

            '==============================================================================================================
            ' 1.  利用者１人分のデータ作成
            '==============================================================================================================
            For Each w1行データ In w利用者請求書データ.行ごとの請求データ_リスト
                ' Rows with no kind, and heading rows (any kind whose enum name contains "見出し"),
                ' produce nothing. Only detail and total rows go on.
                If (w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.なし) OrElse (0 < InStr(w1行データ.見出し明細情報区分.ToString, "見出し")) Then
                    Continue For
                End If
                ' Each bill row gets its own clone, so values set for one row never leak into the
                ' header or into the user's other rows.
                Dim w1行_TMPデータ As cTMS_売上情報データ = cTMS_売上情報データ.Clone(w1人分の_TMP売上情報データ)
                Dim w対象月末 As Date = FCLib.fc.d日付関係.月末(cデータ_請求_利用者請求書.請求対象年月)
                Dim is消費税率改定前 As Boolean = False
                ' True for months up to 201909. In that case the tax-inclusive, pre-tax and tax
                ' fields of each row stay at the header's defaults.
                is消費税率改定前 = (FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910)

                '保険外：税区分を見て、税額が０とか、非課税とかの項目作成 start
                Select Case w1行データ.見出し明細情報区分
                    Case en.利用者請求書_見出し明細情報区分.なし
                        '作らない

                    Case Else
                        If w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.TMS_様式第七_計画費 Then

                            '計画費の場合は別の処理をする
                            Call s_makeTMS_CSV_様式第七計画費_明細(m利用者請求書_TMPアップロード用_売上情報データ_リスト, w1行_TMPデータ, w1行データ)


                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス AndAlso w1行データ.明細または合計 = en.利用者請求書_行区分.合計行 Then
                            ' One care-insurance record per service-type total row. Its amounts
                            ' must satisfy the identity asserted after it is added: 費用総額 = 保険請求額 +
                            ' 公費負担額 + 利用者分総額 + the three reductions.
                            With w1行_TMPデータ
                                .レコード区分 = cTMS_売上情報データ.enレコード区分.介護保険
                                .保険給付率 = w利用者請求書データ.保険証_給付率
                                .償還払い = IIf(w利用者請求書データ.Is償還払い, "1", "")

                                '面の追加も確認 → 追加されること
                                Dim w行データ As c請求_基本 = w1行データ.TMS_介護保険_別表_合計行
                                .FK_事業所 = w行データ.FK_事業所
                                .事業所番号 = w行データ.事業所番号
                                .サービス種類 = Mid(w行データ.サービス種類, 1, 2)
                                .コード = ""

                                '■様式第７
                                '================================================================
                                '20180926 サービス種類をもとに合計行の名称を取得するようにした
                                '================================================================
                                .名称 = Replace(c請求_基本.Get合計サービス種類名称(.サービス種類, "", True), "合計", "")
                                .回数 = 1
                                .単位数単価 = w行データ.単位数単価
                                .請求単位数 = w1行データ.請求単位数

                                ' Units above the cap that belong to allowances are added onto the
                                ' billed units of this total row.
                                .請求単位数 += w1行データ.TMS_介護保険_処遇改善加算などの超過分_合計単位数

                                ' For a reimbursement user the whole amount is self-paid. The
                                ' insurance and public shares are zero, and the cost equals the
                                ' user's self-paid part.
                                If w利用者請求書データ.Is償還払い Then
                                    .費用総額 = w行データ.利用者負担額_全額自費分
                                    .保険請求額 = 0
                                    .公費負担額 = 0
                                    .公費本人負担額 = 0
                                    .利用者負担額 = w行データ.利用者負担額_全額自費分
                                    .社福軽減分 = 0
                                    .制度３軽減分 = 0
                                Else
                                    ' Example: 費用総額 10000, no over-limit part, 保険給付額 9000, no
                                    ' public expense, 利用者負担額_保険対象分 1000. Then 利用者負担額 = 1000 − 0 =
                                    ' 1000, 利用者分総額 = 1000, and 9000 + 0 + 1000 = 10000 meets the
                                    ' asserted identity.
                                    .費用総額 = w行データ.費用総額 + w行データ.利用者負担額_全額自費分
                                    .保険請求額 = w行データ.保険給付額
                                    ' The three array slots are the public-expense entries of the
                                    ' row. Both the public claim and the public self-pay part are
                                    ' summed across all three.
                                    .公費負担額 = w行データ.公費請求額(0) + w行データ.公費請求額(1) + w行データ.公費請求額(2)
                                    .公費本人負担額 = w行データ.公費本人負担額(0) + w行データ.公費本人負担額(1) + w行データ.公費本人負担額(2)
                                    ' A zero insurance rate combined with an insured number
                                    ' starting with "H" gives no user burden. The public shares
                                    ' above then carry the amount.
                                    If w行データ.保険給付率 = 0 And Mid(.被保険者番号, 1, 1) = "H" Then
                                        .利用者負担額 = 0
                                    Else
                                        .利用者負担額 = w行データ.利用者負担額_保険対象分 - (.公費負担額 + .公費本人負担額)
                                    End If
                                    .社福軽減分 = w1行データ.TMS_社福軽減_介護保険_負担額分 + w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                    .制度１軽減分 = w1行データ.TMS_訪問介護軽減_負担額分
                                    .制度３軽減分 = w1行データ.TMS_給付率軽減_介護保険_負担額分
                                    .限度額超過分金額 = w行データ.利用者負担額_全額自費分

                                End If
                                ' The user's total is the insured burden, plus the public self-pay
                                ' part, plus the over-limit part, less the welfare, system-1 and
                                ' system-3 reductions.
                                .利用者分総額 = (.利用者負担額 + .公費本人負担額 + .限度額超過分金額) - (.社福軽減分 + .制度１軽減分 + .制度３軽減分)

                                If is消費税率改定前 = False Then
                                    .単位数単価_税込 = .単位数単価
                                    .利用者分総額_税抜 = .利用者分総額
                                End If

                                ' When the service type supports satellites and the user mixes
                                ' head office and satellite, the 31-day flags come from the
                                ' satellite's own map. Otherwise they come from the
                                ' per-service-type map. The result is one "1" or "0" per day, for
                                ' days 1 to 31.
                                If (請求Utility.isサテライト対応サービス(w行データ.サービス種類) AndAlso
                                    w利用者請求書データ.is本部ST併用あり(w行データ.サービス種類)) Then
                                    ' If the satellite map or this row's satellite key is missing,
                                    ' no day flags are appended and the string stays as cloned.
                                    If w利用者請求書データ.dictサテライト毎_サービス利用日リスト(w行データ.サービス種類) IsNot Nothing AndAlso
                                        w利用者請求書データ.dictサテライト毎_サービス利用日リスト(w行データ.サービス種類).ContainsKey(w行データ.FK_サテライト) Then
                                        For wDay = 1 To 31
                                            .サービス利用日リスト += If(w利用者請求書データ.dictサテライト毎_サービス利用日リスト(w行データ.サービス種類)(w行データ.FK_サテライト)(wDay), "1", "0")
                                        Next
                                    End If

                                Else
                                    For wDay = 1 To 31
                                        If w利用者請求書データ.pサービス利用日リスト(w行データ.サービス種類) IsNot Nothing Then
                                            .サービス利用日リスト += IIf(w利用者請求書データ.pサービス利用日リスト(w行データ.サービス種類)(wDay), "1", "0")
                                        End If
                                    Next
                                End If

                                .setサテライト情報(w行データ)
                                m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w1行_TMPデータ)

                                FCLib.fc._Assert(.費用総額 = .保険請求額 + .公費負担額 + .利用者分総額 + .社福軽減分 + .制度１軽減分 + .制度３軽減分,
                                            "【介護保険：" & .名称 & "】左辺(費用総額) と 右辺(保険請求分など)が不一致")
                                '1.１行のデータ END

                            End With
                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.合計_特別療養費 Then
                            Call s_setTMS_CSV_老健版_特別療養費と特定治療(m利用者請求書_TMPアップロード用_売上情報データ_リスト, w1行データ, w1人分の_TMP売上情報データ)

                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 Then
                            Call s_setTMS_CSV_ショートステイ30日超分(m利用者請求書_TMPアップロード用_売上情報データ_リスト, w利用者請求書データ, w1人分の_TMP売上情報データ)

                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then
                            With w1行_TMPデータ
                                .レコード区分 = cTMS_売上情報データ.enレコード区分.付帯

                                ' The check always answers False, so add-on rows always take the
                                ' Else path below.
                                If is付帯サービスは特定入所者サービス費の食費_居住費(w1行データ) Then
                                    Call s_makeTMS_CSV_特定入所者サービス費_第4段階か限度額以下(w特定入所者サービス費_TMS_CSV用データ_メイン, w1行_TMPデータ, w1行データ)
                                Else
                                    ' Both apportioning calls return False, so neither Continue
                                    ' For is taken and every add-on row is built here.
                                    If f_do特定入所者サービス費の社福軽減分を按分する(w特定入所者サービス費_TMS_CSV用データ_メイン, .FK_利用者, w1行データ) Then
                                        Continue For
                                    End If
                                    If f_do特定入所者サービス費の公費本人負担分を按分する(w特定入所者サービス費_TMS_CSV用データ_メイン, .FK_利用者, w1行データ) Then
                                        Continue For
                                    End If

                                    Dim w付帯サービス As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ = w1行データ.TMS_付帯または居住サービス
                                    Dim w保険外サービスコード = w付帯サービス.保険外サービスコード
                                    ' The stored code is cut at "_" by Mid_指定文字直前まで. The result is
                                    ' used both for the lookup and as the exported コード.
                                    w保険外サービスコード = FCLib.fc.s文字関係.Mid_指定文字直前まで(w保険外サービスコード, "_")
                                    Dim w付帯サービス_登録 As cデータ_登録_保険外サービスBase = Nothing
                                    If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910 Then
                                        w付帯サービス_登録 = mCashManager.Get保険外サービス情報(w保険外サービスコード)
                                    Else
                                        w付帯サービス_登録 = mCashManager.Get保険外サービス情報_201910(w保険外サービスコード)
                                    End If

                                    ' The office is the company's own office for the add-on's
                                    ' service type. The billed row's office is not used here.
                                    Dim w事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(w付帯サービス.サービス種類))
                                    .FK_事業所 = w事業所情報.PK_サービス事業者
                                    .事業所番号 = w事業所情報.事業所番号

                                    ' "99" is the fallback type when the add-on carries no type or
                                    ' carries "00".
                                    .サービス種類 = f_setサービス種類_アップロード情報用(.FK_利用者, w付帯サービス.サービス種類, w対象月末, "99")

                                    .コード = w保険外サービスコード
                                    .名称 = w1行データ.サービス名称
                                    .回数 = w1行データ.回数
                                    ' Before 201910 the unit price is the tax-inclusive 単価 ×100
                                    ' and the cost is the billed amount. From 201910 the unit
                                    ' price is the pre-tax 本体単価 ×100, and the cost is made
                                    ' tax-inclusive according to the row's tax class.
                                    If is消費税率改定前 = True Then
                                        .単位数単価 = w付帯サービス.単価 * 100
                                        .請求単位数 = 0
                                        .費用総額 = w1行データ.利用者負担額
                                        .保険請求額 = 0
                                        .公費負担額 = 0
                                        .利用者負担額 = .費用総額
                                        .公費本人負担額 = 0
                                        .限度額超過分金額 = 0
                                        .社福軽減分 = w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                        .制度３軽減分 = 0
                                        .利用者分総額 = .費用総額 - .社福軽減分
                                    Else
                                        .単位数単価 = w付帯サービス.本体単価 * 100
                                        .単位数単価_税込 = w付帯サービス.単価 * 100
                                        .請求単位数 = 0
                                        .費用総額 = cデータ_登録_保険外サービス_201910.calc税込み金額計算_税区分指定(w1行データ.税区分, w1行データ.利用者負担額)
                                        .保険請求額 = 0
                                        .公費負担額 = 0
                                        .利用者負担額 = .費用総額
                                        .公費本人負担額 = 0
                                        .限度額超過分金額 = 0
                                        .社福軽減分 = w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                        .制度３軽減分 = 0
                                        .利用者分総額 = .費用総額 - .社福軽減分
                                        ' From 201910, tax is the inclusive total minus the
                                        ' pre-tax total. Example: if calc税込み金額計算_税区分指定 returns
                                        ' 1100 for a pre-tax burden of 1000 with no welfare
                                        ' reduction, then 利用者分総額 is 1100, 利用者分総額_税抜 is 1000 and
                                        ' 消費税額 is 100.
                                        .利用者分総額_税抜 = w1行データ.利用者負担額 - .社福軽減分
                                        .回数を印刷しない = IIf(w1行データ.Is回数を印刷しない, "1", "").ToString
                                        .課金単位名称 = w1行データ.回数の単位

                                        .消費税額 = .利用者分総額 - .利用者分総額_税抜
                                        .税区分_保険外 = w1行データ.税区分
                                    End If
                                    m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w1行_TMPデータ)

                                    ' Checks that count × price minus the welfare reduction gives
                                    ' the user total, using the pre-tax total from 201910 on.
                                    ' Example: 回数 30 and 単位数単価 50000 give 30 × 500 − 0 = 15000.
                                    If is消費税率改定前 = True Then
                                        FCLib.fc._Assert(.利用者分総額 = .回数 * CInt(.単位数単価 / 100) - .社福軽減分,
                                                        "【付帯サービス：" & .名称 & "】利用者分総額 と 回数 × 単価 - 社福軽減分 が不一致")
                                    Else
                                        FCLib.fc._Assert(.利用者分総額_税抜 = .回数 * CInt(.単位数単価 / 100) - .社福軽減分,
                                                        "【付帯サービス：" & .名称 & "】利用者分総額_税抜 と 回数 × 単価 - 社福軽減分 が不一致")
                                    End If

                                End If
                            End With

                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                            '========================================
                            '=== 保険外サービス　明細行     START
                            '========================================
                            If w1行データ.TMS_付帯または居住サービス Is Nothing Then
                                '■保険外単独サービス
                                With w1行_TMPデータ
                                    .レコード区分 = cTMS_売上情報データ.enレコード区分.保険外

                                    Dim w行データ As c請求_基本 = w1行データ.TMS_介護保険_別表_合計行
                                    Dim w保険外_単独サービス_登録 As cデータ_登録_保険外サービスBase = Nothing
                                    ' Registrations are looked up in the pre-201910 table or the
                                    ' 201910 table, depending on the shared billing month.
                                    If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910 Then
                                        w保険外_単独サービス_登録 = mCashManager.Get保険外サービス情報(w行データ.保険外コード)
                                    Else
                                        w保険外_単独サービス_登録 = mCashManager.Get保険外サービス情報_201910(w行データ.保険外コード)
                                    End If

                                    Dim w事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(w行データ.サービス種類))
                                    .FK_事業所 = w事業所情報.PK_サービス事業者
                                    .事業所番号 = w事業所情報.事業所番号

                                    ' The registered standalone service type is truncated to two
                                    ' characters before the adjustment, and "99" is the fallback
                                    ' when it is empty or "00".
                                    .サービス種類 = f_setサービス種類_アップロード情報用(.FK_利用者, Mid(w保険外_単独サービス_登録.保険外単独専用_サービス種類, 1, 2), w対象月末, "99")

                                    Dim sリンク医療 = .サービス種類
                                    ' After the adjustment, "3" (from "03") marks the row as
                                    ' linked to medical home nursing. It then takes the insurer
                                    ' and station fields from the user's first medical
                                    ' home-nursing total row. If no such row exists, Nothing is
                                    ' passed and only the station fields are set.
                                    Select Case sリンク医療
                                        Case (3).ToString()
                                            Dim w行データ2 As cデータ_請求_利用者請求書.c請求_1行分_データ = w利用者請求書データ.行ごとの請求データ_リスト.FirstOrDefault(Function(r) r.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス AndAlso r.明細または合計 = en.利用者請求書_行区分.合計行)
                                            .set医療訪問看護_専用フィールド(w行データ2)
                                    End Select

                                    .コード = w行データ.保険外コード
                                    .名称 = w1行データ.サービス名称
                                    .回数 = w1行データ.回数
                                    '保険給付率+社福軽減一律控除率+公費本人負担率はとりあえず省略1→登録しなくても、プレビューから取得でよさそう

                                    If is消費税率改定前 = True Then
                                        ' Same price and amount rules as add-on rows, except that
                                        ' the unit price comes from the bill row. The
                                        ' tax-inclusive price from 201910 is derived by the same
                                        ' tax-class calculation as the cost.
                                        .単位数単価 = w1行データ.単位数単価 * 100
                                        .請求単位数 = 0
                                        .費用総額 = w1行データ.利用者負担額
                                        .保険請求額 = 0
                                        .公費負担額 = 0
                                        .利用者負担額 = .費用総額
                                        .公費本人負担額 = 0
                                        .限度額超過分金額 = 0
                                        .社福軽減分 = w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                        .制度３軽減分 = 0
                                        .利用者分総額 = .費用総額 - .社福軽減分
                                    Else
                                        .単位数単価 = w1行データ.単位数単価 * 100
                                        .単位数単価_税込 = cデータ_登録_保険外サービス_201910.calc税込み金額計算_税区分指定(w1行データ.税区分, w1行データ.単位数単価) * 100
                                        .請求単位数 = 0
                                        .費用総額 = cデータ_登録_保険外サービス_201910.calc税込み金額計算_税区分指定(w1行データ.税区分, w1行データ.利用者負担額)
                                        .保険請求額 = 0
                                        .公費負担額 = 0
                                        .利用者負担額 = .費用総額
                                        .公費本人負担額 = 0
                                        .限度額超過分金額 = 0
                                        .社福軽減分 = w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                        .制度３軽減分 = 0
                                        .利用者分総額 = .費用総額 - .社福軽減分
                                        .利用者分総額_税抜 = w1行データ.利用者負担額 - .社福軽減分
                                        .回数を印刷しない = IIf(w1行データ.Is回数を印刷しない, "1", "").ToString
                                        .課金単位名称 = w1行データ.回数の単位

                                        .消費税額 = .利用者分総額 - .利用者分総額_税抜
                                        .税区分_保険外 = w1行データ.税区分
                                    End If

                                    m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w1行_TMPデータ)

                                    If is消費税率改定前 = True Then
                                        FCLib.fc._Assert(.利用者分総額 = .回数 * CInt(.単位数単価 / 100) - .社福軽減分,
                                                        "【保険外単独サービス：" & .名称 & "】利用者分総額 と 回数 × 単価 - 社福軽減分 が不一致")
                                    Else
                                        FCLib.fc._Assert(.利用者分総額_税抜 = .回数 * CInt(.単位数単価 / 100) - .社福軽減分,
                                                        "【保険外単独サービス：" & .名称 & "】利用者分総額_税抜 と 回数 × 単価 - 社福軽減分 が不一致")
                                    End If

                                End With
                            Else
                                '■保険外単独サービス以外
                                With w1行_TMPデータ
                                    ' Rows that carry an add-on/residence record are exported as
                                    ' residence records.
                                    .レコード区分 = cTMS_売上情報データ.enレコード区分.居住

                                    Dim w付帯サービス As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ = w1行データ.TMS_付帯または居住サービス
                                    ' The first two characters of the stored code are dropped
                                    ' before the paid-service lookup. For example, "XY001" becomes
                                    ' "001".
                                    Dim w保険外サービスコード = Mid(w付帯サービス.保険外サービスコード, 3)
                                    Dim w有料サービス As cデータ_登録_有料サービスBase = Nothing
                                    If is消費税率改定前 = True Then
                                        w有料サービス = cデータ_登録_有料サービス.Find(w保険外サービスコード)
                                    Else
                                        w有料サービス = cデータ_登録_有料サービス_201910.Find(w保険外サービスコード)
                                    End If

                                    '二重登録防止20191004 未収金で家賃のみあったので
                                    If cデータ_登録_有料サービスBase.家賃コード = w保険外サービスコード AndAlso 0 = w1行データ.利用者負担額 Then
                                        Continue For
                                    End If

                                    ' Residence records carry no office, unlike add-on and
                                    ' standalone rows.
                                    .FK_事業所 = ""
                                    .事業所番号 = ""

                                    .サービス種類 = f_setサービス種類_アップロード情報用(.FK_利用者, Left(w有料サービス.対象_サービス種類, 2), w対象月末, "99")

                                    ' Rent is always exported with service type "5", whatever the
                                    ' paid service's target type is.
                                    If cデータ_登録_有料サービスBase.家賃コード = w保険外サービスコード Then
                                        .サービス種類 = "5"
                                    End If
                                    .コード = Trim(w保険外サービスコード)
                                    .名称 = w1行データ.サービス名称
                                    .回数 = w1行データ.回数
                                    If is消費税率改定前 = True Then
                                        .単位数単価 = w1行データ.単位数単価 * 100
                                        .請求単位数 = 0
                                        .費用総額 = w1行データ.利用者負担額
                                        .保険請求額 = 0
                                        .公費負担額 = 0
                                        .利用者負担額 = .費用総額
                                        .公費本人負担額 = 0
                                        .限度額超過分金額 = 0
                                        .社福軽減分 = w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                        .制度３軽減分 = 0
                                        .利用者分総額 = .費用総額 - .社福軽減分
                                        .課金コメント = w付帯サービス.コメント
                                    Else
                                        .単位数単価 = w1行データ.単位数単価 * 100
                                        .単位数単価_税込 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(w1行データ.税区分, w1行データ.単位数単価) * 100
                                        .請求単位数 = 0
                                        .費用総額 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(w1行データ.税区分, w1行データ.利用者負担額)
                                        .保険請求額 = 0
                                        .公費負担額 = 0
                                        .利用者負担額 = .費用総額
                                        .公費本人負担額 = 0
                                        .限度額超過分金額 = 0
                                        .社福軽減分 = w1行データ.TMS_社福軽減_食費_負担額分 + w1行データ.TMS_社福軽減_居住費_負担額分
                                        .制度３軽減分 = 0
                                        .利用者分総額 = .費用総額 - .社福軽減分
                                        .利用者分総額_税抜 = w1行データ.利用者負担額 - .社福軽減分
                                        .回数を印刷しない = IIf(w1行データ.Is回数を印刷しない, "1", "").ToString
                                        .課金単位名称 = w1行データ.回数の単位

                                        .消費税額 = .利用者分総額 - .利用者分総額_税抜
                                        .税区分_保険外 = w1行データ.税区分
                                        .課金コメント = w付帯サービス.コメント
                                    End If

                                    m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w1行_TMPデータ)

                                    If is消費税率改定前 = True Then
                                        FCLib.fc._Assert(.利用者分総額 = .回数 * CInt(.単位数単価 / 100) - .社福軽減分,
                                                        "【居住サービス：" & .名称 & "】利用者分総額 と 回数 × 単価 - 社福軽減分 が不一致")
                                    Else
                                        FCLib.fc._Assert(.利用者分総額_税抜 = .回数 * CInt(.単位数単価 / 100) - .社福軽減分,
                                                        "【居住サービス：" & .名称 & "】利用者分総額_税抜 と 回数 × 単価 - 社福軽減分 が不一致")
                                    End If

                                End With

                            End If
                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス AndAlso w1行データ.明細または合計 = en.利用者請求書_行区分.合計行 Then
                            ' The medical total row gets day flags from service type 3's day map
                            ' before it is handed on. The medical record cloned from it therefore
                            ' keeps the 31-character flag string.
                            For wDay = 1 To 31
                                If w利用者請求書データ.pサービス利用日リスト(3) IsNot Nothing Then
                                    w1行_TMPデータ.サービス利用日リスト += IIf(w利用者請求書データ.pサービス利用日リスト(3)(wDay), "1", "0")
                                End If
                            Next

                            '合計行（医療）
                            '明細行（医療）はとりあえずなし　医療はそれ念頭に作成されているのでX
                            Call s_makeTMS_CSV_医療訪問看護_明細(w医療_TMS_CSV用データ_メイン, w1行_TMPデータ, w1行データ)

                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス AndAlso w1行データ.明細または合計 = en.利用者請求書_行区分.明細行 Then
                            '保険外以外のサービス情報
                            With w1行_TMPデータ
                                ' Care detail rows carry units, count and rate but no yen amounts.
                                ' Their amount fields keep the header's zero defaults, and the
                                ' matching total row holds the money.
                                .レコード区分 = cTMS_売上情報データ.enレコード区分.介護保険_明細
                                .FK_事業所 = w1行データ.TMS_介護保険_別表_合計行.FK_事業所
                                .事業所番号 = w1行データ.TMS_介護保険_別表_合計行.事業所番号
                                .コード = w1行データ.TMS_介護保険_別表_合計行.サービスコード
                                .サービス種類 = Mid(w1行データ.TMS_介護保険_別表_合計行.サービス種類, 1, 2)
                                '2016/06/211支給限度改正見越して かっとしていたのをやめ
                                .名称 = w1行データ.サービス名称

                                .回数 = w1行データ.回数
                                ' 単位 is stored ×100, like every other unit price, so the CSV
                                ' writer's division by 100 gives it back.
                                .単位数単価 = w1行データ.単位 * 100
                                .請求単位数 = w1行データ.請求単位数
                                ' The detail rate is derived from the card rate by the row itself,
                                ' so it can differ from the total row's rate.
                                .保険給付率 = w1行データ.TMS_明細用_給付率(w利用者請求書データ.保険証_給付率)

                                If is消費税率改定前 = False Then
                                    .単位数単価_税込 = .単位数単価
                                End If

                                .setサテライト情報(w1行データ.TMS_介護保険_別表_合計行)
                                .set福祉用具貸与_専用フィールド(w1行データ)

                            End With
                            m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w1行_TMPデータ)

                        ElseIf w1行データ.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス AndAlso w1行データ.明細または合計 = en.利用者請求書_行区分.明細行 Then
                            With w1行_TMPデータ
                                '明細行（医療）は金額そのものを表に掲載 all０のデータになるかもしれない
                                .事業所番号 = Get自社情報.自己_事業所番号リスト(13)
                                .FK_事業所 = Get自社情報.自己_PK_事業者リスト(13)
                                .レコード区分 = cTMS_売上情報データ.enレコード区分.医療_明細
                                .名称 = w1行データ.サービス名称
                                .サービス種類 = "3"
                                ' A first-day management fee, or a fee billed per case (件), counts
                                ' once. The value is written back into the source bill row as well
                                ' as the record.
                                If w1行データ.is医療_管理療養費_初日 Or w1行データ.保険外サービス用_課金単位 = en.保険外サービス_課金単位.件 Then
                                    w1行データ.回数 = 1
                                End If
                                .回数 = w1行データ.回数

                                ' Yen price ×100 for the unit price, and price × count for the
                                ' billed units. Example: price 7440, count 1 gives 単位数単価 744000
                                ' and 請求単位数 7440.
                                .単位数単価 = CInt(w1行データ.単位数単価) * 100
                                .請求単位数 = CInt(w1行データ.単位数単価) * w1行データ.回数

                            End With
                            m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w1行_TMPデータ)
                        End If

                End Select
                '保険外：税区分を見て、税額が０とか、非課税とかの項目作成 end

            Next
            ' Medical-expense deduction records are added per own-company service type. In the
            ' small-scale multifunction edition this happens only when the bill includes a
            ' deduction-eligible service type or short-term use; in other editions it always
            ' happens.
            If w利用者請求書データ.医療費控除額 > 0 Then
                '※医療費領収書に表示される金額　第６欄
                Dim is作成対象OK As Boolean = False
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    If w利用者請求書データ.Is医療費控除対象_サービス種類を含む OrElse w利用者請求書データ.Is小規模系_短期利用サービスを含む Then
                        is作成対象OK = True
                    End If
                Else
                    is作成対象OK = True
                End If

                If is作成対象OK = True Then
                    For Each sサービス区分 As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む
                        Dim wサービス種類 As String = sサービス区分.Key
                        ' The check uses the per-type print breakdown, but the amount written
                        ' comes from calculateサービス毎_医療費控除額. Both are read for the same type.
                        If w利用者請求書データ.医療費控除額_内訳印刷用_サービス種類別医療費控除額(wサービス種類) > 0 Then
                            m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(create医療費控除レコード(w1人分の_TMP売上情報データ, wサービス種類, w利用者請求書データ.calculateサービス毎_医療費控除額(wサービス種類)))
                        End If
                    Next
                End If
            End If

            ' The medical home-nursing-only deduction gets its own record under type "3",
            ' separately from the loop above.
            If w利用者請求書データ.医療費控除_医療訪問看護のみ > 0 Then
                m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(create医療費控除レコード(w1人分の_TMP売上情報データ, "3", w利用者請求書データ.医療費控除_医療訪問看護のみ))
            End If

            ' From 201910, one total record per tax category is built for the user. Categories
            ' with a zero pre-tax total are left out.
            If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                For Each x As String In c消費税区分
                    Dim w消費税区分ごとの合計_税抜き額 As Integer = 0
                    Dim w消費税区分ごとの合計_消費税額 As Integer = 0
                    Dim w消費税区分ごとの合計_コメント As String = ""
                    Select Case x
                        Case "対象外"
                            w消費税区分ごとの合計_税抜き額 = w利用者請求書データ.合計_保険外_税区分対象外
                            w消費税区分ごとの合計_消費税額 = 0
                            w消費税区分ごとの合計_コメント = "保険外：税区分対象外"

                        Case "非課税"
                            w消費税区分ごとの合計_税抜き額 = w利用者請求書データ.合計_保険外_非課税対象額
                            w消費税区分ごとの合計_消費税額 = 0
                            w消費税区分ごとの合計_コメント = "保険外：非課税対象額"

                        Case "課税"
                            w消費税区分ごとの合計_税抜き額 = w利用者請求書データ.合計_保険外_課税対象_本体金額
                            w消費税区分ごとの合計_消費税額 = w利用者請求書データ.合計_保険外_課税対象_消費税額
                            w消費税区分ごとの合計_コメント = "保険外：課税標準税率対象額"
                        Case "軽減税率"
                            w消費税区分ごとの合計_税抜き額 = w利用者請求書データ.合計_保険外_軽減税率対象_本体金額
                            w消費税区分ごとの合計_消費税額 = w利用者請求書データ.合計_保険外_軽減税率対象_消費税額
                            w消費税区分ごとの合計_コメント = "保険外：軽減税率対象額"
                    End Select
                    If w消費税区分ごとの合計_税抜き額 <> 0 Then
                        Dim w1行_TMPデータ As cTMS_売上情報データ = cTMS_売上情報データ.Clone(w1人分の_TMP売上情報データ)
                        With w1行_TMPデータ
                            .レコード区分 = cTMS_売上情報データ.enレコード区分.消費税
                            .消費税額 = w消費税区分ごとの合計_消費税額
                            .利用者分総額_税抜 = w消費税区分ごとの合計_税抜き額
                            ' The inclusive total is the pre-tax total plus tax. For 対象外 and 非課税
                            ' the tax is 0, so both totals are equal.
                            .利用者分総額 = .利用者分総額_税抜 + .消費税額
                            .税区分_保険外 = x
                            .名称 = w消費税区分ごとの合計_コメント
                            .FK_事業所 = ""
                            .事業所番号 = ""
                        End With
                        ' This side list collects the tax rows of every user, not just the current
                        ' one. The rows are spliced in by user after the loop.
                        w利用者請求書_TMPアップロード用_売上情報データ_リスト_1人分.Add(w1行_TMPデータ)
                    End If
                Next
            End If

        Next

        For Each w1行_TMPデータ As cTMS_売上情報データ In m利用者請求書_TMPアップロード用_売上情報データ_リスト
            With w1行_TMPデータ
                ' レコード区分 holds the enum's numeric value as text, so 7 here is the 保険外 value. Those
                ' records, including standalone non-insurance rows, lose their office after the
                ' loop.
                If 7 = FCLib.fc.ToInt(.レコード区分, False) Then
                    .FK_事業所 = ""
                    .事業所番号 = ""
                End If
            End With
        Next

        '医療訪問看護がある場合　合計行を作成する
        If 0 < w医療_TMS_CSV用データ_メイン.Count Then
            Call s_sumTMS_CSV_医療訪問看護_合計(w医療_TMS_CSV用データ_メイン)
            ' Walks from the second-to-last entry down to the first. The extra row that
            ' s_sumTMS_CSV_医療訪問看護_合計 appended at the end is therefore never spliced in. Each
            ' record goes before the user's first row, and walking backwards keeps the records in
            ' their original order.
            For wRnk As Integer = w医療_TMS_CSV用データ_メイン.Count - 1 - 1 To 0 Step -1
                '医療合計行の該当利用者をみつけて挿入
                Dim wexists医療Rec介護利用者 As Boolean = False
                For wRnk_org As Integer = 0 To m利用者請求書_TMPアップロード用_売上情報データ_リスト.Count - 1
                    If w医療_TMS_CSV用データ_メイン(wRnk).FK_利用者 = m利用者請求書_TMPアップロード用_売上情報データ_リスト(wRnk_org).FK_利用者 Then
                        wexists医療Rec介護利用者 = True
                        m利用者請求書_TMPアップロード用_売上情報データ_リスト.Insert(wRnk_org, w医療_TMS_CSV用データ_メイン(wRnk))
                        Exit For
                    End If
                Next
                If wexists医療Rec介護利用者 Then Continue For
                ' A medical record whose user has no row in the main list is appended at the end.
                m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w医療_TMS_CSV用データ_メイン(wRnk))
            Next
        End If

        '特定入所者サービス　合計行を作成する
        If 0 < w特定入所者サービス費_TMS_CSV用データ_メイン.Count Then
            Call s_sumTMS_CSV_特定入所者サービス費_合計(w特定入所者サービス費_TMS_CSV用データ_メイン)
            ' Walks forward, skipping the last entry, and inserts after the user's last row. Each
            ' later record lands after the previous one, so order is kept.
            For wRnk As Integer = 0 To w特定入所者サービス費_TMS_CSV用データ_メイン.Count - 1 - 1
                '医療合計行の該当利用者をみつけて挿入
                Dim wexists医療Rec介護利用者 As Boolean = False
                For wRnk_org As Integer = m利用者請求書_TMPアップロード用_売上情報データ_リスト.Count - 1 To 0 Step -1
                    If w特定入所者サービス費_TMS_CSV用データ_メイン(wRnk).FK_利用者 = m利用者請求書_TMPアップロード用_売上情報データ_リスト(wRnk_org).FK_利用者 Then
                        wexists医療Rec介護利用者 = True
                        m利用者請求書_TMPアップロード用_売上情報データ_リスト.Insert(wRnk_org + 1, w特定入所者サービス費_TMS_CSV用データ_メイン(wRnk))
                        Exit For
                    End If
                Next
                If wexists医療Rec介護利用者 Then Continue For
                m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(w特定入所者サービス費_TMS_CSV用データ_メイン(wRnk))
            Next
        End If
        If w利用者請求書_TMPアップロード用_売上情報データ_リスト_1人分 IsNot Nothing AndAlso w利用者請求書_TMPアップロード用_売上情報データ_リスト_1人分.Count > 0 Then

            For Each x As String In c消費税区分
                ' The tax rows are processed one category at a time in c消費税区分 order. Each goes
                ' after the user's last row, so a user's tax rows end up in that category order,
                ' following their other rows.
                Dim xw利用者請求額_売上情報リスト As List(Of cTMS_売上情報データ) = w利用者請求書_TMPアップロード用_売上情報データ_リスト_1人分.Where(Function(p) p.税区分_保険外 = x).ToList()
                For wRnk As Integer = 0 To xw利用者請求額_売上情報リスト.Count - 1
                    Dim wexists医療Rec介護利用者 As Boolean = False
                    For wRnk_org As Integer = m利用者請求書_TMPアップロード用_売上情報データ_リスト.Count - 1 To 0 Step -1
                        If xw利用者請求額_売上情報リスト(wRnk).FK_利用者 = m利用者請求書_TMPアップロード用_売上情報データ_リスト(wRnk_org).FK_利用者 Then
                            wexists医療Rec介護利用者 = True
                            m利用者請求書_TMPアップロード用_売上情報データ_リスト.Insert(wRnk_org + 1, xw利用者請求額_売上情報リスト(wRnk))
                            Exit For
                        End If
                    Next
                    If wexists医療Rec介護利用者 Then Continue For
                    m利用者請求書_TMPアップロード用_売上情報データ_リスト.Add(xw利用者請求額_売上情報リスト(wRnk))
                Next
            Next
        End If
        '支援事業所はデータ抽出元と同じ
        '支援事業所のデータを保持すべきデータオブジェクト以外は空にする
        For Each w1行_TMPデータ As cTMS_売上情報データ In m利用者請求書_TMPアップロード用_売上情報データ_リスト
            With w1行_TMPデータ
                ' Only care-insurance total and detail records keep the support office copied from
                ' the header. Every other kind, including medical and tax rows, is blanked.
                If cTMS_売上情報データ.enレコード区分.介護保険 <> FCLib.fc.ToInt(.レコード区分, False) AndAlso cTMS_売上情報データ.enレコード区分.介護保険_明細 <> FCLib.fc.ToInt(.レコード区分, False) Then
                    .支援事業者_事業所番号 = String.Empty
                    .支援事業者_事業所名称 = String.Empty
                End If
            End With
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Builds a deduction record from the user's header row. The office is chosen from the
    ''' company's own lists by the truncated service type, and the amount is placed in 費用総額 only.
    ''' </summary>
    Function create医療費控除レコード(wTMS_Orgデータ As cTMS_売上情報データ, サービス種類 As String, 金額 As Integer) As cTMS_売上情報データ
        Dim ret As cTMS_売上情報データ = cTMS_売上情報データ.Clone(wTMS_Orgデータ)
        With ret
            .サービス種類 = Mid(サービス種類, 1, 2)
            .FK_事業所 = Get自社情報.自己_PK_事業者リスト(.サービス種類)
            .事業所番号 = Get自社情報.自己_事業所番号リスト(.サービス種類)
            .レコード区分 = cTMS_売上情報データ.enレコード区分.医療費控除額
            .名称 = "医療費控除額"
            .費用総額 = 金額
        End With
        Return ret
    End Function
    Public Function f_MakeTMS_CSVファイル_行イメージ() As List(Of String)

        ' Converts the current row list using the shared billing month, since no month is passed,
        ' and keeps the result in the field as well as returning it.
        mアップロード用CSVデータ = f_MakeFrom売上情報データ_リストToCSV行データ_リスト(m利用者請求書_TMPアップロード用_売上情報データ_リスト)

        Return mアップロード用CSVデータ

    End Function

    ''' <summary>
    ''' Writes a header line of quoted field names, then one line per row. Both are built by
    ''' reflection over the public fields of cTMS_売上情報データ, so header and data columns come from the
    ''' same field list. A 対象年月 of 0 means the shared billing month decides whether the six tax
    ''' columns are left out.
    ''' </summary>
    Public Shared Function f_MakeFrom売上情報データ_リストToCSV行データ_リスト(iTMP_CSVリスト As List(Of cTMS_売上情報データ), Optional 対象年月 As Integer = 0) As List(Of String)
        Dim ret As New List(Of String)
        Dim fIs削除項目 = False
        If 対象年月 = 0 Then
            fIs削除項目 = (FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) < 201910)
        Else
            fIs削除項目 = (対象年月 < 201910)
        End If
        ' Months before 201910 omit these six columns, in the header and in every row alike, so
        ' the column count stays consistent.
        Dim str対象外項目 = New List(Of String) From {
                    "回数を印刷しない",
                    "課金単位名称",
                    "単位数単価_税込",
                    "利用者分総額_税抜",
                    "消費税額",
                    "税区分_保険外"
                }

        Dim w行データイメージ As String = ""
        Dim w項目名 As System.Reflection.FieldInfo
        For Each w項目名 In GetType(cTMS_売上情報データ).GetFields
            If fIs削除項目 AndAlso str対象外項目.Contains(w項目名.Name) Then Continue For
            If "" <> w行データイメージ Then w行データイメージ &= ","
            w行データイメージ &= """" & w項目名.Name & """"
        Next
        ret.Add(w行データイメージ)

        For Each w1行分の売上情報 In iTMP_CSVリスト
            w行データイメージ = ""
            Dim wストレージインスタンス As System.Reflection.FieldInfo
            For Each wストレージインスタンス In w1行分の売上情報.GetType.GetFields
                If fIs削除項目 AndAlso str対象外項目.Contains(wストレージインスタンス.Name) Then Continue For

                If "" <> w行データイメージ Then w行データイメージ &= ","
                Dim wValue As Object = wストレージインスタンス.GetValue(w1行分の売上情報)
                If "レコード区分" = wストレージインスタンス.Name Then
                    ' レコード区分 is stored as numeric text and is written as the text en.enumToString
                    ' gives for that enum value, not as the number.
                    Dim w変換後 = en.enumToString(CType(FCLib.fc.ToInt(CStr(wValue), False), cTMS_売上情報データ.enレコード区分), True)
                    w行データイメージ &= """" & w変換後 & """"

                ElseIf "サービス種類" = wストレージインスタンス.Name Then
                    Dim w変換後 = CStr(wValue)
                    w行データイメージ &= """" & w変換後 & """"

                ElseIf "string" = LCase(wストレージインスタンス.FieldType.Name) Then
                    w行データイメージ &= """" & CStr(wValue) & """"

                ElseIf "int32" = LCase(wストレージインスタンス.FieldType.Name) Then
                    If "単位数単価" = wストレージインスタンス.Name OrElse
                        "単位数単価_税込" = wストレージインスタンス.Name Then
                        ' Unit prices are stored ×100 and written with two decimals. For example,
                        ' 1090 becomes "10.90" and 1000 becomes "10.00".
                        w行データイメージ &= Format(CInt(wValue) / 100, "#0.00")
                    Else
                        ' Other Int32 fields are written bare. Fields of any other type would add
                        ' only the separating comma, but every public field here is String or
                        ' Integer.
                        w行データイメージ &= CStr(wValue)
                    End If

                End If

            Next
            ret.Add(w行データイメージ)
        Next

        Return ret

    End Function

    ''' <summary>
    ''' CHR(10) で結合された１行分のデータをデータレコードスタイル(enレコード区分の順番で)にセットしたListを返します
    ''' </summary>
    ''' <param name="iBuf"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function f_MakeFromCSV行データListToTMS_売上情報データ_リスト(ByVal iBuf() As String) As List(Of cTMS_売上情報データ)
        Dim wヘッダ2次元Array() As String
        Dim ret As New List(Of cTMS_売上情報データ)

        ' A null or empty array, or a single non-empty line (a header with no data), shows a
        ' message and returns an empty list. A single empty line passes on and also returns an
        ' empty list.
        If iBuf Is Nothing OrElse 0 = iBuf.Length Then
            'なにもしない
        ElseIf 1 = iBuf.Length AndAlso "" <> iBuf(0) Then
            'なにもしない
        Else
            GoTo L_START
        End If
        MsgBox("データが不正です。")
        Return ret

L_START:

        Dim w利用者請求書データ As New List(Of cデータ_請求_利用者請求書)


        ' The header is split on every comma. Field names contain no commas, so this plain split
        ' is enough, while data lines go through f_GetValList.
        wヘッダ2次元Array = Split(iBuf(0), ",") 'カンマは文字の中に出てこない。

        For w行番号 As Integer = 1 To iBuf.Length - 1
            Dim w1行分の値() As String = f_GetValList(iBuf(w行番号))

            Dim w1人分の_TMP売上情報データ As New cTMS_売上情報データ
            Dim wfound As Boolean = False
            For Each wストレージインスタンス As System.Reflection.FieldInfo In w1人分の_TMP売上情報データ.GetType.GetFields
                wfound = False
                For w項目名ch As Integer = 0 To wヘッダ2次元Array.Length - 1
                    Dim fld = wヘッダ2次元Array(w項目名ch)
                    ' Surrounding quotes are removed from a header name by dropping its first and
                    ' last character.
                    If """" = Mid(fld, 1, 1) Then
                        fld = Mid(fld, 2, Len(fld) - 2)
                    End If
                    If wストレージインスタンス.Name = fld Then
                        wfound = True
                        Dim w値 As String = w1行分の値(w項目名ch)
                        If "int32" = LCase(wストレージインスタンス.FieldType.Name) Then
                            ' Matches both 単位数単価 and 単位数単価_税込. Val parses the decimal text and
                            ' ×100 restores the stored form, so "10.90" becomes 1090.
                            If 0 < InStr(fld, "単位数単価") Then
                                wストレージインスタンス.SetValue(w1人分の_TMP売上情報データ, CInt(Val(w値) * 100))
                            Else
                                wストレージインスタンス.SetValue(w1人分の_TMP売上情報データ, FCLib.fc.ToInt(w値, True))
                            End If
                        Else
                            ' String fields take the raw value. レコード区分 therefore holds whatever
                            ' text the file had, such as the name written by the exporter.
                            wストレージインスタンス.SetValue(w1人分の_TMP売上情報データ, w値)
                        End If

                        Exit For
                    End If
                Next
                ' A field with no matching header column keeps its default: Nothing for strings, 0
                ' for integers.
                If Not wfound Then
                End If
            Next
            ret.Add(w1人分の_TMP売上情報データ)
        Next

        Return ret

    End Function

    ''' <summary>
    ''' Splits one CSV line into values. A quoted value runs to the next double quote followed by a
    ''' comma, or to the end of the line. An unquoted value runs to the next comma. Example:
    ''' "a","b",3 gives a, b and 3. Quotes are removed but nothing inside is unescaped.
    ''' </summary>
    Private Shared Function f_GetValList(ByVal iVal As String) As String()
        Dim cnt As Integer
        Dim ei As Integer
        Dim wCh As Integer = 0
        Dim ret = New List(Of String)
        While wCh < iVal.Length
            If iVal.IndexOf("""", wCh) = wCh Then
                wCh += 1
                ei = iVal.IndexOf(""",", wCh)
                ' A closing quote without a following comma is the last value. ei then points at
                ' that quote, and the value excludes it.
                If -1 = ei Then
                    ei = iVal.Length - 1
                End If
                cnt = ei + 2
            Else
                ei = iVal.IndexOf(",", wCh)
                If -1 = ei Then
                    ei = iVal.Length
                End If
                cnt = ei + 1
            End If
            ret.Add(Mid(iVal, wCh + 1, ei - wCh))
            wCh = cnt
        End While
        ' Landing exactly on the line length means the line ended with a comma, so one empty
        ' trailing value is added. For example, a, gives a and an empty string.
        If wCh = iVal.Length Then
            ret.Add("")
        End If

        Return ret.ToArray


    End Function

    ''' <summary>
    ''' Builds one plan-fee record, added straight into the main list. The office comes from the
    ''' company's own list for the row's service type. The rate is fixed at "100", and the unit
    ''' price is the bill row's price without ×100 scaling.
    ''' </summary>
    Private Sub s_makeTMS_CSV_様式第七計画費_明細(ByVal ioアップロード用CSVデータ_リスト As List(Of cTMS_売上情報データ),
                                         ByVal iOrgTMS_データ As cTMS_売上情報データ,
                                         ByVal i1行分データ As cデータ_請求_利用者請求書.c請求_1行分_データ
                                         )
        Dim w1行_TMPデータ As cTMS_売上情報データ = cTMS_売上情報データ.Clone(iOrgTMS_データ)

        With w1行_TMPデータ
            .レコード区分 = cTMS_売上情報データ.enレコード区分.介護保険
            .サービス種類 = i1行分データ.TMS_様式第七_サービス種類
            .FK_事業所 = Get自社情報.自己_PK_事業者リスト(.サービス種類)
            Dim w事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_事業所)
            .事業所番号 = w事業所情報.事業所番号
            .コード = ""
            .名称 = i1行分データ.サービス名称
            .回数 = 1
            .請求単位数 = i1行分データ.請求単位数
            .単位数単価 = CInt(i1行分データ.単位数単価)
            .保険給付率 = "100"
            ' There are three cases. A reimbursement user pays everything. A positive 包括委託手数料
            ' becomes both the cost and the insurance claim. Otherwise the claim goes to public
            ' expense, with rate "0", for a welfare-only user, or to insurance for everyone else.
            If i1行分データ.TMS_様式第七_Is償還払い利用者 Then
                .費用総額 = i1行分データ.利用者負担額
                .利用者負担額 = .費用総額
                .利用者分総額 = .費用総額
                .償還払い = "1"
            Else
                If 0 < i1行分データ.TMS_包括委託手数料 Then
                    .費用総額 = i1行分データ.TMS_包括委託手数料
                    '保険適用外は請求額なし利用者負担額のみ
                    .保険請求額 = i1行分データ.TMS_包括委託手数料
                Else
                    .費用総額 = i1行分データ.保険請求額
                    If i1行分データ.TMS_様式第七_Is生保単独利用者 Then
                        .公費負担額 = i1行分データ.保険請求額
                        .保険給付率 = "0"
                    Else
                        .保険請求額 = i1行分データ.保険請求額
                    End If
                End If
            End If
        End With
        ioアップロード用CSVデータ_リスト.Add(w1行_TMPデータ)
    End Sub

    ''' <summary>
    ''' Builds the medical home-nursing record for a medical total row. Amounts are copied from the
    ''' row's medical fields. The unit price is fixed at 1000, which is written as 10.00, and the
    ''' record goes into the medical side list.
    ''' </summary>
    Private Sub s_makeTMS_CSV_医療訪問看護_明細(ByVal io医療分データ_リスト As List(Of cTMS_売上情報データ),
                                         ByVal iOrgTMS_データ As cTMS_売上情報データ,
                                         ByVal i1行分データ As cデータ_請求_利用者請求書.c請求_1行分_データ
                                         )
        Dim w1行_TMPデータ As cTMS_売上情報データ = cTMS_売上情報データ.Clone(iOrgTMS_データ)

        With w1行_TMPデータ
            .レコード区分 = cTMS_売上情報データ.enレコード区分.医療
            .事業所番号 = Get自社情報.自己_事業所番号リスト(13)
            .FK_事業所 = Get自社情報.自己_PK_事業者リスト(13)
            .set医療訪問看護_専用フィールド(i1行分データ)
            .サービス種類 = "3"
            .コード = ""
            .名称 = "医療訪問看護サービス"
            .回数 = 1
            .単位数単価 = 1000
            .請求単位数 = 0
            .限度額超過分金額 = 0
            .社福軽減分 = 0
            .費用総額 = i1行分データ.医療_請求額
            .利用者負担額 = i1行分データ.医療_利用者請求額_公費本人負担加算前
            .保険請求額 = i1行分データ.保険請求額
            .公費負担額 = i1行分データ.医療_公費請求額
            .公費本人負担額 = i1行分データ.医療_公費本人負担額
            .制度３軽減分 = i1行分データ.医療_負担額減額
            ' The user total is the bill row's 利用者負担額. The 利用者負担額 field gets the amount before the
            ' public self-pay part is added.
            .利用者分総額 = i1行分データ.利用者負担額

            If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                .単位数単価_税込 = .単位数単価
                .利用者分総額_税抜 = .利用者分総額
            End If
        End With
        io医療分データ_リスト.Add(w1行_TMPデータ)
    End Sub

    ''' <summary>
    ''' Appends a copy of the first medical record with all amounts zeroed. The caller's splice loop
    ''' skips the final entry, so this appended row stays in the side list only.
    ''' </summary>
    Private Sub s_sumTMS_CSV_医療訪問看護_合計(ByVal io医療分データ_リスト As List(Of cTMS_売上情報データ))
        '0 の費用データでも、作成

        If 0 = io医療分データ_リスト.Count Then
            Exit Sub
        End If
        ' An empty list returns before this point, so index 0 is always present here.
        Dim w1行_TMPデータ As cTMS_売上情報データ = cTMS_売上情報データ.Clone(io医療分データ_リスト(0))

        With w1行_TMPデータ
            .費用総額 = 0  '費用総額
            .利用者負担額 = 0 '利用者負担額
            .保険請求額 = 0 '保険請求額
            .公費負担額 = 0 '公費負担額
            .公費本人負担額 = 0 '公費本人負担額
            .制度３軽減分 = 0 '制度３軽減分
            .利用者分総額 = 0 '利用者負担額
            If FCLib.fc.d日付関係.西暦YM_Int(cデータ_請求_利用者請求書.請求対象年月) >= 201910 Then
                .単位数単価_税込 = .単位数単価
                .利用者分総額_税抜 = .利用者分総額
            End If
        End With

        io医療分データ_リスト.Add(w1行_TMPデータ)
    End Sub

    ''' <summary>
    ''' 付帯サービスで出力しているか？
    ''' </summary>
    ''' <param name="i付帯サービス"></param>
    ''' <returns></returns>
    Private Function is付帯サービスは特定入所者サービス費の食費_居住費(ByVal i付帯サービス As cデータ_請求_利用者請求書.c請求_1行分_データ) As Boolean
        ' Returns False for every row.
        Return False
    End Function
    ''' <summary>
    ''' 旧処理：施設等の特定入所者サービス費の食費と居住費は、介護保険請求を作成する処理に含めて作成されていたが、
    ''' 現在は付帯サービスとして従来の食費、居住費、従来型老健食費、居住費に選択されたサービスは
    ''' 食費、居住費、利用者負担軽減項目は特定入所者サービス費の内訳欄の掲載するも、請求項目からは削除される。
    ''' 
    ''' </summary>
    ''' <param name="io特定入所者サービス費_リスト"></param>
    ''' <param name="i請求_利用者データ"></param>
    ''' <remarks></remarks>
    Private Sub s_makeTMS_CSV_特定入所者サービス費_特定入所者サービス費から(ByVal io特定入所者サービス費_リスト As List(Of cTMS_売上情報データ),
                                         ByVal i請求_利用者データ As cデータ_請求_利用者請求書,
                                         ByVal iOrgTMS_データ As cTMS_売上情報データ
                                         )

    End Sub
    ''' <summary>
    ''' 第4段階 or 差額なしの利用者の場合の、食費、居住費行データ作成
    ''' </summary>
    ''' <param name="io特定入所者サービス費_リスト"></param>
    ''' <param name="iOrgTMS_データ"></param>
    ''' <param name="i1行分データ"></param>
    ''' <remarks></remarks>
    Private Sub s_makeTMS_CSV_特定入所者サービス費_第4段階か限度額以下(ByVal io特定入所者サービス費_リスト As List(Of cTMS_売上情報データ),
                                         ByVal iOrgTMS_データ As cTMS_売上情報データ,
                                         ByVal i1行分データ As cデータ_請求_利用者請求書.c請求_1行分_データ
                                         )

    End Sub
    ''' <summary>
    ''' 特定入所者サービス費の按分
    '''     食費、居住費は特定入所者サービス費から新規に自社分保険請求額を作成するルール
    '''     きちんと按分したいがすぐにできそうもないので　○当該利用者の特定入所者サービス費請求額に対し
    '''                                                      ・食費、居住費：5%    制度３軽減分：832？
    '''                                                         と食費、居住費の差額は「制度３軽減分」にセットする
    '''                                                       ・合計２点セットの保険分が複数のサービス種類で構成されている場合 公費保険小数点がずれる可能性がある
    '''                                              と固定でこれから行う
    ''' </summary>
    ''' <param name="io特定入所者サービス費_リスト"></param>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i1行データ"></param>
    ''' <remarks></remarks>
    Private Function f_do特定入所者サービス費の社福軽減分を按分する(ByVal io特定入所者サービス費_リスト As List(Of cTMS_売上情報データ),
                                          ByVal iFK_利用者 As String,
                                          ByVal i1行データ As cデータ_請求_利用者請求書.c請求_1行分_データ
                                          ) As Boolean

        ' Returns False, so the main loop never skips an add-on row on account of this call.
        Return False
    End Function
    ''' <summary>
    ''' 特定入所者サービス費の按分
    '''     食費、居住費は特定入所者サービス費から新規に自社分保険請求額を作成するルール
    '''     きちんと按分したいがすぐにできそうもないので　○当該利用者の特定入所者サービス費請求額に対し
    '''                                                      ・食費、居住費：5%    制度３軽減分：832？
    '''                                                         と食費、居住費の差額は「制度３軽減分」にセットする
    '''                                                       ・合計２点セットの保険分が複数のサービス種類で構成されている場合 公費保険小数点がずれる可能性がある
    '''                                              と固定でこれから行う
    ''' </summary>
    ''' <param name="io特定入所者サービス費_リスト"></param>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i1行データ"></param>
    ''' <remarks></remarks>
    Private Function f_do特定入所者サービス費の公費本人負担分を按分する(ByVal io特定入所者サービス費_リスト As List(Of cTMS_売上情報データ),
                                          ByVal iFK_利用者 As String,
                                          ByVal i1行データ As cデータ_請求_利用者請求書.c請求_1行分_データ
                                          ) As Boolean

        ' Returns False, so the main loop never skips an add-on row on account of this call.
        Return False

    End Function

    ''' <summary>
    ''' Leaves the list as passed. The caller's splice loop then moves only records already present
    ''' in the list.
    ''' </summary>
    Private Sub s_sumTMS_CSV_特定入所者サービス費_合計(ByVal io特定入所者サービス費_リスト As List(Of cTMS_売上情報データ))

    End Sub
    ''' <summary>
    ''' Adds nothing to the list passed in, so a limit-excess detail row yields no record.
    ''' </summary>
    Private Sub s_setTMS_CSV_ショートステイ30日超分(ByVal io売上情報データ_リスト As List(Of cTMS_売上情報データ),
                                               ByVal i利用者請求書_データ As cデータ_請求_利用者請求書,
                                               ByVal iOrgTMS_データ As cTMS_売上情報データ
                                         )

    End Sub

    ''' <summary>
    ''' Adds nothing to the list passed in, so a special-therapy total row yields no record.
    ''' </summary>
    Private Sub s_setTMS_CSV_老健版_特別療養費と特定治療(ByVal io売上情報データ_リスト As List(Of cTMS_売上情報データ),
                                               ByVal i1行データ As cデータ_請求_利用者請求書.c請求_1行分_データ,
                                               ByVal iOrgTMS_データ As cTMS_売上情報データ
                                                )

    End Sub

    ''' <summary>
    ''' One upload row. Its public fields define the CSV columns through reflection, so adding or
    ''' removing a public field adds or removes a column in export and import. Properties such as
    ''' _pアップロード日時 are not fields and never appear in the CSV.
    ''' </summary>
    Public Class cTMS_売上情報データ

        Public クラウドID As String
        Public FK_利用者 As String
        Public 利用者名 As String
        Public 対象年月 As String
        Public 事業所番号 As String
        Public FK_事業所 As String
        Public 保険者番号 As String
        Public 被保険者番号 As String
        Public 保険給付率 As String
        Public 償還払い As String
        Public 有効フラグ As String
        Public 実績状態 As String
        Public 申請区分 As String
        Public 利用者負担段階 As String

        ''' <summary>
        ''' Holds an enレコード区分 value as numeric text, for example "7". It is parsed back with
        ''' FCLib.fc.ToInt wherever the kind is tested.
        ''' </summary>
        Public レコード区分 As String
        Public サービス種類 As String
        Public コード As String
        Public 名称 As String
        Public 回数 As Integer

        Public 請求単位数 As Integer
        ''' <summary>
        ''' Stored as the yen price ×100, so two decimals survive in an Integer. The CSV writer and
        ''' reader divide and multiply by 100.
        ''' </summary>
        Public 単位数単価 As Integer
        Public 特定入所者サービス費施設負担額 As Integer

        Public 費用総額 As Integer
        Public 保険請求額 As Integer
        Public 公費負担額 As Integer
        Public 利用者負担額 As Integer
        Public 公費本人負担額 As Integer
        Public 限度額超過分金額 As Integer
        Public 社福軽減分 As Integer
        Public 制度１軽減分 As Integer
        Public 制度３軽減分 As Integer
        Public 利用者分総額 As Integer
        Public サービス利用日リスト As String
        Public FK_サテライト As String
        Public サテライト名称 As String
        Public 福祉用具貸与_商品名 As String
        Public 福祉用具貸与_商品コード As String

        Public 税区分 As String
        Public 税額計算用_費用総額 As Integer
        Public 支援事業者_事業所番号 As String

        Public 支援事業者_事業所名称 As String
        Public 課金コメント As String
        Public 介護度 As String
        Public 回数を印刷しない As String
        Public 課金単位名称 As String
        Public 単位数単価_税込 As Integer
        Public 利用者分総額_税抜 As Integer
        Public 消費税額 As Integer
        Public 税区分_保険外 As String

        Public 医療保険_請求先 As String
        Public 医療保険_都道府県番号 As String
        Public 医療保険_ステーションコード As String

        ''' <summary>
        ''' Parses the numeric text into the enum. Text that ToInt cannot read gives whatever value
        ''' ToInt returns for it.
        ''' </summary>
        Public ReadOnly Property _pレコード区分 As enレコード区分
            Get
                Return CType(FCLib.fc.ToInt(レコード区分, False), enレコード区分)
            End Get

        End Property

        Public Property _pアップロード日時 As Date
        Public Property _p実行結果 As String

        ''' <summary>
        ''' The numeric values are what is stored in レコード区分. The literal 7 in the post-loop office
        ''' clearing depends on 保険外 staying 7.
        ''' </summary>
        Enum enレコード区分
            不明 = 0
            介護保険 = 1
            特定入所者サービス費 = 2
            特定治療 = 3
            特別療養費 = 4
            医療 = 5
            付帯 = 6
            保険外 = 7
            居住 = 8
            ショートステイ30日超 = 9
            介護保険_明細 = 10
            医療_明細 = 11
            医療費控除額 = 12
            消費税 = 13
        End Enum

        Enum en医療保険_請求先
            不明 = 0
            国保 = 1
            社保 = 2
        End Enum

        ''' <summary>
        ''' One-line description of the row, with the price divided by 100 and the reduction total
        ''' summed from public expense and the three reductions.
        ''' </summary>
        Public Function ToString() As String
            Dim ret As String = ""
            ret &= 利用者名 & "(" & FK_利用者 & ")"
            ret &= " 事No." & 事業所番号 & "(" & FK_事業所 & ")"
            ret &= " " & 保険者番号 & "-" & 被保険者番号

            ret &= " 区分:【" & _pレコード区分.ToString & "】"
            ret &= " サ：" & サービス種類

            ret &= " (" & コード & ")" & 名称
            ret &= " " & Format(回数, "000") & " × " & Format(請求単位数, "#,##0") & " × " & Format(単位数単価 / 100, "#0.00") & " = "
            ret &= " 費用総額:" & Format(費用総額, "#,##0") & "円 利用者分総額:" & Format(利用者分総額, "#,##0") & "円"
            ret &= " 保険分:" & Format(保険請求額, "#,##0") & "円 利用者負担内訳:保険" & Format(利用者負担額, "#,##0") & "+ 公本" & Format(公費本人負担額, "#,##0") & "+ ●超過●" & Format(限度額超過分金額, "#,##0")
            ret &= " 軽減分総額:" & Format(公費負担額 + 社福軽減分 + 制度１軽減分 + 制度３軽減分, "#,##0") & "円"
            Return ret
        End Function

        ''' <summary>
        ''' Copies every public field onto a new instance by reflection. This is a shallow copy, so
        ''' reference values are shared, and the properties _pアップロード日時 and _p実行結果 are not copied.
        ''' </summary>
        Shared Function Clone(iOrgデータ As cTMS_売上情報データ) As cTMS_売上情報データ
            Dim ret As New cTMS_売上情報データ
            For Each wFld As System.Reflection.FieldInfo In iOrgデータ.GetType.GetFields
                wFld.SetValue(ret, wFld.GetValue(iOrgデータ))
            Next
            Return ret
        End Function

        ''' <summary>
        ''' True for care detail, medical detail and deduction records, which are the kinds that
        ''' carry no full amount breakdown of their own.
        ''' </summary>
        Public Function is明細系レコード() As Boolean
            Return FCLib.fc.ToInt(レコード区分, False) = enレコード区分.介護保険_明細 OrElse
                   FCLib.fc.ToInt(レコード区分, False) = enレコード区分.医療_明細 OrElse
                   FCLib.fc.ToInt(レコード区分, False) = enレコード区分.医療費控除額
        End Function
        Public Sub setサテライト情報(sd As c請求_基本)
            ' With two or more satellite keys, the non-null keys are sorted ascending and joined
            ' with "/" (for example 5 and 2 give "2/5"), and the name marks mixed use. With one
            ' key, only a non-null original key is copied.
            If 2 <= sd.FK_サテライトList.Count Then
                FK_サテライト = String.Join("/", sd.FK_サテライトList.Where(Function(d As Integer) Not FCLib.mAdo.isNullInt(d)).OrderBy(Function(d As Integer) d).ToArray)
                サテライト名称 = "サテライト併用"
            Else
                If Not FCLib.mAdo.isNullInt(sd.FK_サテライトOrg) Then
                    FK_サテライト = sd.FK_サテライトOrg
                    サテライト名称 = sd.サテライト用_名称
                End If
            End If
        End Sub
        Public Sub set福祉用具貸与_専用フィールド(w1行分データ As cデータ_請求_利用者請求書.c請求_1行分_データ)
            ' Rows without a registration code, and special-area or mountain-area addition rows,
            ' keep empty equipment fields.
            If String.IsNullOrEmpty(w1行分データ.TMS_介護保険_別表_合計行.福祉用具用_登録コード) Then Exit Sub
            If w1行分データ.TMS_介護保険_別表_合計行.Is特地加算行や中山間地域行 Then Exit Sub
            福祉用具貸与_商品名 = w1行分データ.TMS_介護保険_別表_合計行.福祉用具用_商品名
            福祉用具貸与_商品コード = w1行分データ.TMS_介護保険_別表_合計行.福祉用具用_商品コード

            税区分 = mCashManager.Get用具貸与情報(w1行分データ.TMS_介護保険_別表_合計行.福祉用具用_登録コード).税区分
            税額計算用_費用総額 = Convert.ToInt32(w1行分データ.請求単位数 * (w1行分データ.TMS_介護保険_別表_合計行.単位数単価 / 100))

        End Sub
        Public Sub set医療訪問看護_専用フィールド(w1行分データ As cデータ_請求_利用者請求書.c請求_1行分_データ)
            医療保険_都道府県番号 = mCashManager.Get_サービス事業所情報_PK_Key(Get自社情報.自己_PK_事業者リスト(13)).詳細_訪問看護_医療_都道府県番号
            医療保険_ステーションコード = mCashManager.Get_サービス事業所情報_PK_Key(Get自社情報.自己_PK_事業者リスト(13)).詳細_訪問看護_医療_ステーションコード
            ' The station fields are set even when no medical row exists. Only the insurer fields
            ' and billing target depend on the row.
            If w1行分データ Is Nothing Then Exit Sub
            '>>>20200918    社保対応    医療保険者や公費負担者患者番号を国保形式と統合し出力するように
            保険者番号 = w1行分データ.医療_保険者番号
            被保険者番号 = w1行分データ.医療_記号_番号
            ' With no medical insurer, the public-expense payer and recipient numbers are exported
            ' in the insurer columns instead.
            If "" = 保険者番号 Then
                '公費優先?
                保険者番号 = w1行分データ.医療_公費負担者番号
                被保険者番号 = w1行分データ.医療_公費受給者番号
            End If
            Dim w請求先 As cTMS_売上情報データ.en医療保険_請求先
            ' The billing target is decided from the original insurer number, even when the
            ' public-expense numbers were substituted above. A six-character number is 国保.
            If 6 = Len(w1行分データ.医療_保険者番号) Then
                w請求先 = cTMS_売上情報データ.en医療保険_請求先.国保
            Else
                ' Otherwise a number starting with "67" or "39" is 国保 and anything else is 社保. An
                ' empty insurer number therefore gives 社保.
                Select Case Mid(w1行分データ.医療_保険者番号, 1, 2)
                    Case "67",
                        "39"
                        w請求先 = cTMS_売上情報データ.en医療保険_請求先.国保
                    Case Else
                        w請求先 = cTMS_売上情報データ.en医療保険_請求先.社保
                End Select
            End If
            医療保険_請求先 = en.enumToString(CType(FCLib.fc.ToInt(w請求先, False), cTMS_売上情報データ.en医療保険_請求先), True)
            '<<<20200918    社保対応    医療保険者や公費負担者患者番号を国保形式と統合し出力するように
        End Sub
    End Class
End Class
