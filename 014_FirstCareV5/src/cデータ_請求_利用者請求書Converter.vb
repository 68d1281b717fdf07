' Turns one user's monthly billing data into the report source for the user invoice print. The
' shared Create印刷オプション builds the print options from static print settings, without an instance.
' An instance holds the billing month and runs ConvertToReport, which fills the header and footer,
' then the detail lists, then the summary list. Each detail row goes into the care insurance,
' medical insurance or non-insurance list, and each total row is followed by deduction and
' subtotal rows built from it. Amounts become backslash-prefixed text through two formatters that
' differ only in how they show negatives.
Imports FCLib

Partial Public Class cデータ_請求_利用者請求書Converter

    ''' <summary>
    ''' Billing month, set once by the constructor; it is used only for the header's target month
    ''' and its "分" text.
    ''' </summary>
    Private m請求対象年月 As Date

    Public Sub New(ByVal w請求対象年月 As Date)
        m請求対象年月 = w請求対象年月
    End Sub

    ''' <summary>
    ''' 印刷データのヘッダー部分（見出し部分）の情報を組み立てる
    ''' </summary>
    Public Shared Function Create印刷オプション() As FcStandardReports.c利用者請求書PrintOption
        ' Reads only shared state (c印刷_利用者請求書, PropIni, mCashManager, fc), so those settings must
        ' be loaded before this is called; dates are also stored as Japanese era text.
        Dim o As New FcStandardReports.c利用者請求書PrintOption

        '余白設定は プリント位置印字　に設定されている下記の四角内を元に作成している
        '****************************
        '此処に設定された位置の加算或は減算という事になります。
        '****************************
        o.LeftTopMargin = New Point(
            mAdo.Null2Int(mCashManager.m初期値情報.印刷_A4たて_左位置),
            mAdo.Null2Int(mCashManager.m初期値情報.印刷_A4たて_上位置))

        ' Edition flags are copied as they are, so the report can pick its layout without asking
        ' fc again.
        o.Is居宅版 = fc.Is居宅版
        o.Is施設版 = fc.Is施設系
        o.Is複合型サービス版_認証済み = fc_.Is複合型サービス版_認証済み
        o.Is小規模多機能版_認証済み = fc.Is小規模多機能版_認証済み
        o.Is体験版 = fc_.Is体験版モード


        o.請求日 = c印刷_利用者請求書.請求日
        o.請求日テキスト = fc.d日付関係.__和暦YMD_MyDate内部用(c印刷_利用者請求書.請求日, "")

        o.Is封筒の窓付き印刷 = PropIni_.印刷オプション_利用者請求_窓付き封筒対応
        o.Is封筒の窓付き印刷_窓内に利用者名を印字 = PropIni_.印刷オプション_利用者請求_窓付き封筒_窓内に利用者名を印字

        o.Is印刷_請求書 = c印刷_利用者請求書.Is印刷_請求書
        o.Is印刷_請求書控 = c印刷_利用者請求書.Is印刷_請求書控
        o.Is印刷_領収書 = c印刷_利用者請求書.Is印刷_領収書
        o.Is印刷_領収書控 = c印刷_利用者請求書.Is印刷_領収書控
        o.Is印刷_引き落とし日 = c印刷_利用者請求書.Is印刷_引き落とし日
        o.引き落とし日文言_前 = c印刷_利用者請求書.引き落とし日文言_前
        o.引き落とし日 = c印刷_利用者請求書.引き落とし日
        o.引き落とし日テキスト = fc.d日付関係.__和暦YMD_MyDate内部用(c印刷_利用者請求書.引き落とし日, "")

        o.引き落とし日文言_後 = c印刷_利用者請求書.引き落とし日文言_後
        o.Is印刷_医療費控除_金額 = c印刷_利用者請求書.Is印刷_医療費控除_金額
        o.Is印刷_医療費控除_文言印刷 = c印刷_利用者請求書.Is印刷_医療費控除_文言印刷
        o.Is印刷_医療保険請求額 = c印刷_利用者請求書.Is印刷_医療保険請求額
        o.Is印刷_小規模多機能_医療系サービスと併用の時に医療費控除対象額を印刷 = c印刷_利用者請求書.Is印刷_小規模多機能_医療系サービスと併用の時に医療費控除対象額を印刷

        o.領収日 = c印刷_利用者請求書.領収日
        o.領収日空欄元号印字 = c印刷_利用者請求書.領収日空欄元号印字

        o.入力_医療費控除額 = c印刷_利用者請求書.入力_医療費控除額

        o.Is印刷_利用日カレンダー = FCLib.PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する
        o.Is印刷_保険外利用日 = FCLib.PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する
        o.Is印刷_利用日カレンダーAlso領収書 = FCLib.PropIni.PrintOption利用者請求書_ご利用日カレンダーを領収書にも印刷する

        ' A set receipt date becomes era name, era year, then zero-padded month and day, so month
        ' 3 day 5 gives "03 月 05 日". An empty date gives a blank form to fill by hand. Its era
        ' slot is the Get元号 result only when 領収日空欄元号印字 is on; otherwise two full-width spaces keep
        ' the width.
        If Not mAdo.isNullDate(o.領収日) Then
            o.領収日テキスト = fc.d日付関係.Get元号(o.領収日) & " " & fc.d日付関係.GetJapaneseEraYearAs元Or00(o.領収日) & " 年 " & Format(fc.d日付関係.西暦M_Int(o.領収日), "00") & " 月 " & Format(fc.d日付関係.西暦D_Int(o.領収日), "00") & " 日"
        Else
            Dim s元号 As String = If(o.領収日空欄元号印字, fc.d日付関係.Get元号, "　　")
            o.領収日テキスト = s元号 & "　　年　　月　　日"
        End If

        Return o
    End Function

    ''' <summary>
    ''' FillSummaries checks whether the detail lists have rows, so it must run after FillDetail;
    ''' reordering these calls would drop the insurance summary rows.
    ''' </summary>
    Public Function ConvertToReport(ByVal seikyusyoData As cデータ_請求_利用者請求書) As FcStandardReports.c利用者請求書ReportSource
        Dim reportData As New FcStandardReports.c利用者請求書ReportSource()

        FillHeaderFooter(reportData, seikyusyoData)
        FillDetail(reportData, seikyusyoData)
        FillSummaries(reportData, seikyusyoData)

        Return reportData
    End Function

    Private Sub FillHeaderFooter(reportData As FcStandardReports.c利用者請求書ReportSource, seikyusyoData As cデータ_請求_利用者請求書)
        Dim s自社情報 As cデータ_登録_自社情報 = mCashManager.Get自社情報

        reportData.文書対象 = c印刷_利用者請求書.GetTitle(seikyusyoData)

        reportData.対象月 = m請求対象年月
        reportData.月分テキスト = fc.d日付関係.__和暦YM_MyDate内部用(reportData.対象月) & "分"

        Dim s所在地_都道府県 As String = ""
        Dim s所在地_市区町村 As String = ""
        Dim s所在地_所在地町域 As String = ""
        Dim s所在地_所在地町域以降 As String = ""

        ' The reportData properties are passed ByRef, so VB copies the results back into them; the
        ' four address parts are joined with no separator.
        s自社情報.Get請求書用_名称や住所など(reportData.自社_事業所番号, reportData.自社_事業所名, reportData.自社_郵便番号, s所在地_都道府県, s所在地_市区町村, s所在地_所在地町域, s所在地_所在地町域以降, reportData.自社_電話番号)
        reportData.自社_所在地 = s所在地_都道府県 & s所在地_市区町村 & s所在地_所在地町域 & s所在地_所在地町域以降

        ' With no company name, all four fields come from the shared service-provider values. & ""
        ' turns Nothing into "" so TrimStart can run, and a leading 〒 is stripped so the report
        ' can add its own.
        If reportData.自社_事業所名 = "" Then
            reportData.自社_事業所名 = cデータ_請求_利用者請求書.サービス提供_事業所名称
            reportData.自社_電話番号 = cデータ_請求_利用者請求書.サービス提供_連絡先_電話番号
            reportData.自社_郵便番号 = (cデータ_請求_利用者請求書.サービス提供_所在地_郵便番号 & "").TrimStart("〒"c) '2023/10/31
            reportData.自社_所在地 = cデータ_請求_利用者請求書.サービス提供_所在地
        End If

        '2023/08/21
        If mCashManager.m初期値情報.消費税_インボイス制度登録番号_印字有無 Then
            ' The registration number is set only when its print flag is on; otherwise the field
            ' keeps its default.
            reportData.自社_登録番号 = mCashManager.m初期値情報.消費税_インボイス制度登録番号
        End If

        reportData.支援_事業所番号 = seikyusyoData.支援事業者_事業所番号
        reportData.支援_事業所名 = seikyusyoData.支援事業者_事業所名称
        reportData.FK_利用者 = seikyusyoData.FK_利用者
        reportData.利用者氏名 = seikyusyoData.氏名
        reportData.被保険者番号 = seikyusyoData.被保険者番号

        Dim ri利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(seikyusyoData.FK_利用者)
        ' An empty destination uses the user's own name and address; a first character of 1, 2 or
        ' 3 picks that contact. Any other value leaves the 送付先 fields unset. A full-width space
        ' separates city from the rest of the address.
        If "" = ri利用者情報.請求書_送付先 Then
            reportData.送付先_宛名 = ri利用者情報.simei
            reportData.送付先_住所 = ri利用者情報.JusyoKen & ri利用者情報.JusyoSiku & "　" & ri利用者情報.JusyoSonota1 & ri利用者情報.JusyoSonota2
            reportData.送付先_郵便番号 = ri利用者情報.yubinNo
        ElseIf "1" = Mid(ri利用者情報.請求書_送付先, 1, 1) Then
            reportData.送付先_宛名 = ri利用者情報.Renraku1_Simei
            reportData.送付先_住所 = ri利用者情報.Renraku1_JusyoKen & ri利用者情報.Renraku1_JusyoSiku & "　" & ri利用者情報.Renraku1_JusyoSonota1 & ri利用者情報.Renraku1_JusyoSonota2
            reportData.送付先_郵便番号 = ri利用者情報.Renraku1_YubinNo
        ElseIf "2" = Mid(ri利用者情報.請求書_送付先, 1, 1) Then
            reportData.送付先_宛名 = ri利用者情報.Renraku2_Simei
            reportData.送付先_住所 = ri利用者情報.Renraku2_JusyoKen & ri利用者情報.Renraku2_JusyoSiku & "　" & ri利用者情報.Renraku2_JusyoSonota1 & ri利用者情報.Renraku2_JusyoSonota2
            reportData.送付先_郵便番号 = ri利用者情報.Renraku2_YubinNo
        ElseIf "3" = Mid(ri利用者情報.請求書_送付先, 1, 1) Then
            reportData.送付先_宛名 = ri利用者情報.Renraku3_Simei
            reportData.送付先_住所 = ri利用者情報.Renraku3_JusyoKen & ri利用者情報.Renraku3_JusyoSiku & "　" & ri利用者情報.Renraku3_JusyoSonota1 & ri利用者情報.Renraku3_JusyoSonota2
            reportData.送付先_郵便番号 = ri利用者情報.Renraku3_YubinNo
        End If

        reportData.合計公費請求額 = seikyusyoData.公費請求額
        reportData.合計公費本人負担額 = seikyusyoData.公費本人負担額
        reportData.合計請求額 = seikyusyoData.合計_請求額
        reportData.合計医療費控除対象額 = seikyusyoData.医療費控除額
        reportData.合計訪問介護軽減額 = seikyusyoData.負担軽減額_訪問介護
        reportData.合計社会福祉法人軽減額 = seikyusyoData.負担軽減額_社会福祉法人
        reportData.合計社会福祉法人軽減額_括弧書き = Build社会福祉法人括弧書き(seikyusyoData)
        reportData.合計利用者負担軽減額 = seikyusyoData.負担軽減額_全サービス種類

        ' True only on an exact match of the payment method string.
        reportData.Is口座振替 = (ri利用者情報.支払方法 = "口座自動引落")

        reportData.請求書備考 = s自社情報.請求_請求書備考
        reportData.領収書備考 = s自社情報.請求_領収書備考

        reportData.Is通所リハ_あり = seikyusyoData.Is通所リハ_あり
        reportData.Is医療訪問看護あり = seikyusyoData.Is医療訪問看護あり
        reportData.Is医療費控除対象_サービス種類を含む = seikyusyoData.Is医療費控除対象_サービス種類を含む
        reportData.Is小規模系_短期利用サービスを含む = seikyusyoData.Is小規模系_短期利用サービスを含む
        ' The supporting office is printed only when some row is a care insurance heading.
        reportData.Is支援事業所出力あり = seikyusyoData.行ごとの請求データ_リスト.Any(Function(r) r.見出し明細情報区分 = _
                                                en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス)
        ' Integer flag: 0 hides the tax column only when the setting says not to print it and both
        ' taxable and reduced-rate base totals are 0. With the setting on and a taxable total of
        ' 1000, it is still 1.
        reportData.Is印刷_税区分 = If(
            FCLib.PropIni.PrintOption利用者請求書_税区分を印刷しない _
            AndAlso seikyusyoData.合計_保険外_課税対象_本体金額 = 0 _
            AndAlso seikyusyoData.合計_保険外_軽減税率対象_本体金額 = 0, 0, 1)


    End Sub

    ''' <summary>
    ''' 行ごとの請求データを帳票の明細に振り分ける。見出し行は帳票側が描くので使わない。
    ''' 合計行の後には、その合計から求めた負担額の小計行を続ける。
    ''' </summary>
    Private Sub FillDetail(reportData As FcStandardReports.c利用者請求書ReportSource, seikyusyoData As cデータ_請求_利用者請求書)
        ' Rows keep their source order. Headings and any category not listed below fall through
        ' the Select and are not added.
        For Each data As cデータ_請求_利用者請求書.c請求_1行分_データ In seikyusyoData.行ごとの請求データ_リスト
            Select Case data.見出し明細情報区分
                Case en.利用者請求書_見出し明細情報区分.明細_介護サービス
                    If data.明細または合計 = en.利用者請求書_行区分.合計行 Then
                        ' The subtotal rows are built from the total's formatted text, so they
                        ' must come straight after it in the same list.
                        Dim w合計 = Convert介護保険合計(data, seikyusyoData.被保険者番号)
                        reportData.介護保険サービス明細リスト.Add(w合計)
                        reportData.介護保険サービス明細リスト.AddRange(Create介護負担小計行群(seikyusyoData, data, w合計))
                    Else
                        reportData.介護保険サービス明細リスト.Add(Convert介護保険明細(data))
                    End If

                Case en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス
                    If data.明細または合計 = en.利用者請求書_行区分.合計行 Then
                        Dim w合計 = Convert医療保険合計(data)
                        reportData.医療保険サービス明細リスト.Add(w合計)
                        reportData.医療保険サービス明細リスト.AddRange(Create医療負担小計行群(seikyusyoData, data, w合計))
                    Else
                        reportData.医療保険サービス明細リスト.Add(Convert医療保険明細(data))
                    End If

                Case en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分
                    Dim w単位数 As Integer? = Nothing
                    ' Excess units go in only when positive, so the "(n 単位)" suffix appears only
                    ' then.
                    If 0 < data.区分支給限度基準を超える単位数 Then w単位数 = data.区分支給限度基準を超える単位数
                    reportData.保険外明細リスト.Add(Convert保険外明細(data, w単位数))

                Case en.利用者請求書_見出し明細情報区分.明細_付帯サービス, en.利用者請求書_見出し明細情報区分.明細_保険外サービス
                    reportData.保険外明細リスト.Add(Convert保険外明細(data, Nothing))
            End Select
        Next

        '社会福祉法人軽減（食費・居住費）は保険外の末尾に差し引きで示す
        With seikyusyoData
            ' The two social welfare reductions go after every non-insurance row; each one's tax
            ' mark is worked out from its own part amounts and flags.
            reportData.保険外明細リスト.AddRange(Create保険外小計行群(
                .社福軽減_食費のみ_軽減額,
                Get社会福祉法人減額Is税対象外(.社福軽減_食費のみ_単独サービス, .is社福軽減_食費のみ_単独サービス_税区分対象外, .社福軽減_食費のみ_居住サービス, .is社福軽減_食費のみ_居住サービス_税区分対象外),
                .社福軽減_居住費のみ_軽減額,
                Get社会福祉法人減額Is税対象外(.社福軽減_居住費のみ_単独サービス, .is社福軽減_居住費のみ_単独サービス_税区分対象外, .社福軽減_居住費のみ_居住サービス, .is社福軽減_居住費のみ_居住サービス_税区分対象外)))
        End With
    End Sub

    ''' <summary>
    ''' 集計欄：保険分の利用者負担と、保険外の税区分ごとの本体・消費税・小計、最後に合計。金額0の行は出さない。
    ''' </summary>
    Private Sub FillSummaries(reportData As FcStandardReports.c利用者請求書ReportSource, seikyusyoData As cデータ_請求_利用者請求書)
        With seikyusyoData
            ' The care and medical burden rows need both rows in the matching detail list and a
            ' non-zero amount. Negative amounts still show, because the test is <> 0.
            If reportData.介護保険サービス明細リスト.Any AndAlso 0 <> .合計_利用者負担額_保険請求分 Then
                reportData.集計リスト.Add(Create集計("介護保険サービス 利用者負担額", Nothing, Nothing, .合計_利用者負担額_保険請求分))
            End If
            If reportData.医療保険サービス明細リスト.Any AndAlso 0 <> .合計_利用者負担額_医療保険分 Then
                reportData.集計リスト.Add(Create集計("医療保険サービス 利用者負担額", Nothing, Nothing, .合計_利用者負担額_医療保険分))
            End If
            If 0 <> .合計_保険外_課税対象_本体金額 Then
                reportData.集計リスト.Add(Create集計("保険外 課税対象", .合計_保険外_課税対象_本体金額, .合計_保険外_課税対象_消費税額, .合計_保険外_課税対象額, True))
            End If
            If 0 <> .合計_保険外_軽減税率対象_本体金額 Then
                reportData.集計リスト.Add(Create集計("保険外 軽減税率対象", .合計_保険外_軽減税率対象_本体金額, .合計_保険外_軽減税率対象_消費税額, .合計_保険外_軽減税率対象額, True))
            End If
            If 0 <> .合計_保険外_非課税対象額 Then
                ' A non-taxable amount fills both the base and subtotal columns, and its tax
                ' column stays blank.
                reportData.集計リスト.Add(Create集計("保険外 非課税", .合計_保険外_非課税対象額, Nothing, .合計_保険外_非課税対象額, True))
            End If
            If 0 <> .合計_保険外_税区分対象外 Then
                reportData.集計リスト.Add(Create集計("保険外 対象外", Nothing, Nothing, .合計_保険外_税区分対象外, True))
            End If
            ' The grand total is added only if some row above was added. Its tax column is blank
            ' when the tax total is 0, because Nothing formats to "".
            If reportData.集計リスト.Any Then
                Dim w消費税 As Integer? = Nothing
                If 0 <> .合計_消費税額 Then w消費税 = .合計_消費税額
                reportData.集計リスト.Add(Create集計("合計", Nothing, w消費税, .合計_請求額))
            End If
        End With
    End Sub

    Private Shared Function Convert明細情報区分(ByVal w区分 As en.利用者請求書_見出し明細情報区分) As FcStandardReports.c利用者請求書ReportSource.利用者請求書_見出し明細情報区分
        Return w区分
    End Function

    ''' <summary>
    ''' Builds one care insurance detail row; its text columns are already formatted, so the report
    ''' only places them.
    ''' </summary>
    Private Shared Function Convert介護保険明細(ByVal data As cデータ_請求_利用者請求書.c請求_1行分_データ) As FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.明細行

        w明細.サービス内容 = Parseサービス内容(data, Nothing)

        ' "#,##0" prints 0 as "0", while "#,###" prints 0 as "". So a zero-unit 減算 row shows "0"
        ' unless it is a same-building reduction 1 or 2 row.
        If (0 < InStr(data.サービス名称, "減算") _
        AndAlso data.TMS_介護保険_別表_合計行.Is同一建物減算1or2行 = False) Then
            w明細.サービス単位数テキスト = Format(data.単位, "#,##0")

        Else
            w明細.サービス単位数テキスト = Format(data.単位, "#,###")
        End If

        ' The count shows only when it is not suppressed and is positive; the unit keeps its
        ' trailing space.
        If data.Is回数を印刷しない = False _
            AndAlso data.回数 > 0 Then

            w明細.数量テキスト = Format(data.回数, "#,###")
            w明細.数量単位 = "回 "
        End If

        ' Billed units always show, including "0".
        w明細.請求単位数テキスト = Format(data.請求単位数, "##,##0")

        Return w明細
    End Function

    ''' <summary>
    ''' Builds one medical insurance detail row. Unlike the care row it has a unit and a unit price
    ''' but no unit count.
    ''' </summary>
    Private Shared Function Convert医療保険明細(ByVal data As cデータ_請求_利用者請求書.c請求_1行分_データ) As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.明細行

        w明細.サービス内容 = Parseサービス内容(data, Nothing)

        Dim w単位 As String

        If data.Is回数を印刷しない = False _
            AndAlso data.回数 > 0 Then

            w明細.数量テキスト = Format(data.回数, "#,###")

        End If
        ' The unit defaults to hours and stays so when no billing-unit rule below matches and the
        ' step is not positive.
        w単位 = "時間"

        ' Suppressed rows blank both unit and price, even if a count was never set above.
        If data.Is回数を印刷しない Then
            w明細.数量単位 = ""
            w明細.単価テキスト = ""
        Else
            ' Per-day rows whose name holds 延長時間 still count in hours. Time rows with a positive
            ' step show it in minutes, so a step of 30 gives "30分".
            If data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.回 Then
                w単位 = "回"
            ElseIf data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.日 Then
                If 0 < InStr(data.サービス名称, "延長時間") Then
                    w単位 = "時間"
                Else
                    w単位 = "日"
                End If
            ElseIf data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.月 Then
                w単位 = "月"
            ElseIf 0 < data.保険外サービス用_刻み単位 Then
                w単位 = data.保険外サービス用_刻み単位 & "分"
            End If

            w明細.数量単位 = w単位
            ' FormatCurrency shows a negative price in parentheses, unlike the non-insurance rows.
            w明細.単価テキスト = FormatCurrency(data.単位数単価)
        End If


        Return w明細
    End Function

    ''' <summary>
    ''' Builds one non-insurance, excess or ancillary row. The units argument has a value only for
    ''' excess rows, set in FillDetail.
    ''' </summary>
    Private Shared Function Convert保険外明細(ByVal data As cデータ_請求_利用者請求書.c請求_1行分_データ, ByVal i区分支給限度基準を超える単位数 As Integer?) As FcStandardReports.c利用者請求書ReportSource.保険外明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.保険外明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.明細行

        w明細.サービス内容 = Parseサービス内容(data, i区分支給限度基準を超える単位数)

        If data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
            Dim w時間, w分 As Integer
            Dim w課金時間 As String

            ' Billed minutes are split into hours and minutes, so 135 gives " 2時間15分". Right pads
            ' the hour to two characters.
            w時間 = Fix(data.保険外サービス用_課金時間 / 60)
            w分 = data.保険外サービス用_課金時間 Mod 60

            w課金時間 = Right(" " & w時間, 2) & "時間" & Format(w分, "00") & "分"

            ' Per-count, per-day and per-month billing has no time to show, so a dash line
            ' replaces it.
            If data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.回 _
            OrElse data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.日 _
            OrElse data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.月 Then
                w課金時間 = "-----"
            End If
            w明細.課金時間 = w課金時間
        End If

        If data.Is回数を印刷しない = False _
            AndAlso data.回数 > 0 Then

            w明細.数量テキスト = Format(data.回数, "#,###")

        End If

        If data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 _
        OrElse data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then
            ' Excess and ancillary rows with a zero unit price leave unit and price blank.
            If data.単位数単価 = 0 Then
            Else
                w明細.数量単位 = data.回数の単位
                w明細.単価テキスト = FormatCurrency_保険外(data.単位数単価)
            End If

        ElseIf data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
            Dim w単位 As String = data.回数の単位

            If data.Is回数を印刷しない Then
                w明細.数量単位 = ""
                w明細.単価テキスト = ""
            Else
                ' For hourly billing a positive step replaces the row's own unit with minutes, as
                ' in the medical rows.
                If (data.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.時間) Then
                    If 0 < data.保険外サービス用_刻み単位 Then
                        w単位 = data.保険外サービス用_刻み単位 & "分"
                    End If
                End If

                w明細.数量単位 = w単位
                w明細.単価テキスト = FormatCurrency_保険外(data.単位数単価)
            End If

        End If

        ' "対象外" prints as "－"; any other tax category is cut to its first character, so a value
        ' starting with 非 prints as "非".
        If (data.税区分 = "対象外") Then
            w明細.税区分 = "－"
        Else
            w明細.税区分 = Mid(data.税区分, 1, 1)
        End If

        ' Burden text is set only for these three categories, which are all that FillDetail passes
        ' here.
        If data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 Then
            w明細.利用者負担額テキスト = FormatCurrency_保険外(data.利用者負担額)
        ElseIf data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス OrElse data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
            w明細.利用者負担額テキスト = FormatCurrency_保険外(data.利用者負担額)
        End If


        Return w明細
    End Function

    ''' <summary>
    ''' Builds the care total row. For an insured number starting with "H", the burden column shows
    ''' 0 whatever the data holds.
    ''' </summary>
    Private Shared Function Convert介護保険合計(ByVal data As cデータ_請求_利用者請求書.c請求_1行分_データ, ByVal w被保険者番号 As String) As FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.合計行

        w明細.サービス内容 = Parseサービス内容(data, Nothing)

        w明細.請求単位数テキスト = Format(data.請求単位数, "##,##0")
        ' A negative billed-unit total prints as "0 " rather than a negative number.
        If data.請求単位数 < 0 Then
            w明細.請求単位数テキスト = "0 "
        End If
        ' The unit price shows only when non-zero; "##.00" always gives two decimals, so 10.9
        ' becomes "\10.90".
        If 0 <> data.単位数単価 Then
            w明細.単価テキスト = "\" & Format(data.単位数単価, "##.00")
        End If
        w明細.保険請求額テキスト = FormatCurrency(data.保険請求額)

        '被保険者番号の先頭が"H"場合'2018/02/03
        If Mid(w被保険者番号, 1, 1) = "H" Then
            w明細.利用者負担額テキスト = FormatCurrency(0)
        Else
            w明細.利用者負担額テキスト = FormatCurrency(data.利用者負担額_保険対象分)
        End If

        Return w明細
    End Function

    Private Shared Function Convert医療保険合計(ByVal data As cデータ_請求_利用者請求書.c請求_1行分_データ) As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.合計行

        w明細.サービス内容 = Parseサービス内容(data, Nothing)

        ' The total cost column always shows; the insurance amount shows only when the static
        ' print option asks for it.
        w明細.費用総額テキスト = FormatCurrency(data.医療_請求額)
        If c印刷_利用者請求書.Is印刷_医療保険請求額 Then
            w明細.保険請求額テキスト = FormatCurrency(data.保険請求額)
        End If

        Return w明細
    End Function

    ''' <summary>
    ''' Adds negative deduction rows after a care total for its service type, each only when
    ''' positive: public expense, the home-visit-care reduction (type "11" only), the social welfare
    ''' reduction and the user burden reduction. A user subtotal row follows if any of these, or the
    ''' public self-pay amount, is positive.
    ''' </summary>
    Private Shared Function Create介護負担小計行群(ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal i合計行 As cデータ_請求_利用者請求書.c請求_1行分_データ, ByVal i合計明細 As FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細) As FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細()
        Dim o小計群 As New List(Of FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細)
        Dim b = False

        Dim i公費食費軽減額, i公費居住費軽減額 As Integer
        i公費食費軽減額 = seikyusyoData.公費請求額_対象サービス種類(i合計行.サービス種類)
        If 0 < i公費食費軽減額 Then
            o小計群.Add(
                Create介護負担小計行(
                    i合計明細, "公費負担額", i公費食費軽減額 * -1))
            b = True
        End If
        If i合計行.サービス種類 = "11" AndAlso 0 < seikyusyoData.負担軽減額_訪問介護 Then
            o小計群.Add(
                Create介護負担小計行(
                    i合計明細, "軽減額", seikyusyoData.負担軽減額_訪問介護 * -1))
            b = True
        End If
        ' The same variable is reused for each reduction amount in turn.
        i公費食費軽減額 = seikyusyoData.負担軽減額_社会福祉法人_対象サービス種類(i合計行.サービス種類)
        If 0 < i公費食費軽減額 Then
            o小計群.Add(
                Create介護負担小計行(
                    i合計明細, "社会福祉法人軽減額", i公費食費軽減額 * -1))
            b = True
        End If
        i公費食費軽減額 = seikyusyoData.負担軽減額_対象サービス種類(i合計行.サービス種類)
        If 0 < i公費食費軽減額 Then
            o小計群.Add(
                Create介護負担小計行(
                    i合計明細, "利用者負担軽減額", i公費食費軽減額 * -1))
            b = True
        End If
        i公費居住費軽減額 = seikyusyoData.公費本人負担額_対象サービス種類(i合計行.サービス種類)
        ' The public self-pay amount has no row of its own. It only forces the subtotal row and is
        ' named in that row's text.
        If 0 < i公費居住費軽減額 Then
            b = True
        End If

        If b Then
            Dim n利用者負担計 As New FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細
            Dim h As Integer
            ' Example, not "H" and not type "11": burden 10000, public 3000 and social welfare
            ' 1000 give rows -3000 and -1000, then a subtotal of 6000.
            h = Calc利用者請求額_介護小計(seikyusyoData, i合計行.サービス種類, i合計行)
            If 0 < i公費居住費軽減額 Then
                ' An empty amount name removes "合計" from the total's text, so the subtotal row
                ' carries the bare service label.
                n利用者負担計 = Create介護負担小計行(
                    i合計明細, "", h)
                n利用者負担計.サービス内容 &= String.Format("（公費本人負担額 {0:#,##0} 円を含む）", i公費居住費軽減額)
            Else
                n利用者負担計 = Create介護負担小計行(
                    i合計明細, "", h)
            End If
            o小計群.Add(n利用者負担計)
        End If

        Return o小計群.ToArray
    End Function

    ''' <summary>
    ''' Builds the rows after a medical total. A public expense row is added only when either
    ''' public-check field is positive; the burden subtotal row is always added.
    ''' </summary>
    Private Shared Function Create医療負担小計行群(ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal i合計行 As cデータ_請求_利用者請求書.c請求_1行分_データ, ByVal i合計明細 As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細) As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細()
        Dim o小計群 As New List(Of FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細)

        If i合計行.医療_公費有無確認用_公費請求額１ > 0 _
        OrElse i合計行.医療_公費有無確認用_公費給付率２ > 0 Then
            '請求建ての時だけ
            o小計群.Add(Create医療負担小計行(
                                          i合計明細, "公費負担額", i合計行.医療_公費請求額 * -1))
        End If

        Dim n利用者負担額小計 As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細 = Create医療負担小計行(i合計明細, "利用者負担額小計", i合計行.利用者負担額)
        With n利用者負担額小計
            ' The self-pay suffix is always appended, even when that amount is 0.
            .サービス内容 &= String.Format("（公費本人負担額 {0:#,##0} 円を含む）", i合計行.医療_公費本人負担額)
        End With
        o小計群.Add(n利用者負担額小計)


        Return o小計群.ToArray
    End Function

    ''' <summary>
    ''' Each reduction becomes a negative row only when positive. It is marked "－" when outside tax
    ''' categories and "非" otherwise.
    ''' </summary>
    Private Shared Function Create保険外小計行群(ByVal i社福食費軽減額 As Integer, ByVal i社福食費軽減_税区分対象外 As Boolean,
                             ByVal i社福居住費軽減額 As Integer, ByVal i社福居住費軽減_税区分対象外 As Boolean) As FcStandardReports.c利用者請求書ReportSource.保険外明細()
        Dim o小計群 As New List(Of FcStandardReports.c利用者請求書ReportSource.保険外明細)

        If 0 < i社福食費軽減額 Then
            Dim w税区分 As String = If(i社福食費軽減_税区分対象外, "－", "非")
            o小計群.Add(Create保険外小計行(
                                          "食費　社会福祉法人軽減額", w税区分, _
                                          i社福食費軽減額 * -1))
        End If
        If 0 < i社福居住費軽減額 Then
            Dim w税区分 As String = If(i社福居住費軽減_税区分対象外, "－", "非")
            o小計群.Add(Create保険外小計行(
                                          "居住費　社会福祉法人軽減額", w税区分, _
                                          i社福居住費軽減額 * -1))
        End If

        Return o小計群.ToArray
    End Function
    ''' <summary>
    ''' Takes the total's label and swaps "合計" for the amount name, so "【X合計】" becomes "【X軽減額】"; a
    ''' label without "合計" stays as it is.
    ''' </summary>
    Private Shared Function Create介護負担小計行(ByVal i合計明細 As FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細, ByVal i金額名 As String, ByVal i利用者負担額 As Integer) As FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.介護保険サービス明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.合計行

        w明細.サービス内容 = i合計明細.サービス内容.Replace("合計", i金額名)

        w明細.利用者負担額テキスト = FormatCurrency(i利用者負担額)

        Return w明細
    End Function

    Private Shared Function Create医療負担小計行(ByVal i合計明細 As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細, ByVal i金額名 As String, ByVal i利用者負担額 As Integer) As FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.医療保険サービス明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.合計行

        w明細.サービス内容 = i合計明細.サービス内容.Replace("合計", i金額名)

        w明細.利用者負担額テキスト = FormatCurrency(i利用者負担額)

        Return w明細
    End Function

    Private Shared Function Create保険外小計行(ByVal i内容 As String, ByVal i税区分 As String, ByVal i小計 As Integer) As FcStandardReports.c利用者請求書ReportSource.保険外明細
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.保険外明細

        w明細.行区分 = FcStandardReports.c利用者請求書ReportSource.利用者請求書_行区分.合計行

        w明細.サービス内容 = i内容
        w明細.税区分 = i税区分

        w明細.利用者負担額テキスト = FormatCurrency_保険外(i小計)

        Return w明細
    End Function
    ''' <summary>
    ''' Nothing leaves a column blank, so callers pass Nothing for columns that do not apply to the
    ''' row.
    ''' </summary>
    Private Shared Function Create集計(ByVal i集計内容 As String, ByVal i本体金額 As Integer?, ByVal i消費税額 As Integer?, ByVal i小計額 As Integer, Optional ByVal is保険外 As Boolean = False) As FcStandardReports.c利用者請求書ReportSource.集計
        Dim w明細 As New FcStandardReports.c利用者請求書ReportSource.集計

        w明細.集計内容 = i集計内容

        w明細.本体金額テキスト = FormatCurrency_保険外(i本体金額)
        w明細.消費税額テキスト = FormatCurrency_保険外(i消費税額)
        w明細.小計額テキスト = FormatCurrency_保険外(i小計額)

        Return w明細
    End Function

    ''' <summary>
    ''' Builds the display label from the service name: line one is the name, line two is either the
    ''' text after the first CR or the supplement.
    ''' </summary>
    Private Shared Function Parseサービス内容(ByVal data As cデータ_請求_利用者請求書.c請求_1行分_データ, ByVal i区分支給限度基準を超える単位数 As Integer?) As String
        Dim ss() As String = Split(data.サービス名称, vbCr)
        ' This makes sure ss(1) exists even with no CR and drops any third or later line. An
        ' absent second line is Nothing, which equals "" in VB string compares.
        ReDim Preserve ss(1)
        ' The "_精神" marker is removed and "精神科" is added at the front, so "A_精神B" becomes "精神科AB".
        If InStr(ss(0), "_精神") > 0 Then
            ss(0) = Replace(ss(0), "_精神", "")
            ss(0) = "精神科" & ss(0)
        End If
        ss(0) = Replace(ss(0), "精神基本療養費", "精神科基本療養費")
        If "精神科複数名訪問看護加算保健福祉士" = ss(0) Then
            '！！「_」
            ss(0) = "精神科複数名訪問看護加算_精神保健福祉士"
        End If

        Dim s As String
        If data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
            ' For medical rows, the three-or-more-person psychiatric fee is shortened so it reads
            ' differently from the two-or-fewer one. 作業療法士 is shortened on every psychiatric basic
            ' fee row.
            If 0 < InStr(ss(0), "精神科基本療養費") Then
                If 0 < InStr(ss(0), "_３人以上") Then
                    '「_２人以内」と違う表記とするため
                    ss(0) = Replace(ss(0), "精神科基本療養費", "精神科基本")
                    ss(0) = Replace(ss(0), "准看護師", "准看")
                    ss(0) = Replace(ss(0), "看護師等", "看護師")
                End If
                ss(0) = Replace(ss(0), "作業療法士", "療法士")
            End If

        ElseIf i区分支給限度基準を超える単位数.HasValue Then 'これを改修したら本体にも適用する
            ss(0) += String.Format("（{0:#,##0} 単位）", i区分支給限度基準を超える単位数.Value)
        End If

        s = ss(0)
        If data.補足情報 = "" _
            Then
            If data.明細または合計 = en.利用者請求書_行区分.合計行 Then
                ' Medical totals use the raw service name with half-width spaces removed, so the
                ' line-one edits above do not apply to them. Other totals wrap the edited line one
                ' in 【】.
                If data.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                    s = "【" & data.サービス名称 _
                                .Replace(" ", "") & "】"
                Else
                    s = "【" & s & "】"
                End If
            Else
                ' A detail row's second line goes on a new line, indented two spaces and in
                ' parentheses, only if present.
                If ss(1) <> "" Then
                    s = s & vbCrLf & Space(2) & "(" & ss(1) & ")"
                End If
            End If
        Else
            If data.明細または合計 = en.利用者請求書_行区分.合計行 Then
                s = "【" & ss(0) & "】"
            Else
                s = ss(0)
            End If
            ' A supplement replaces the second line. It passes through Mid_半角文字数指定 with 38 before
            ' it is wrapped the same way.
            s += vbCrLf & Space(2) & "(" & fc.s文字関係.Mid_半角文字数指定(data.補足情報, 38, True) & ")"
        End If

        Return s
    End Function

    ''' <summary>
    ''' Food 1200 and residence 800 give " (食費・居住費分 \2,000 を含む)". Neither positive gives "", which
    ''' the report then prints as nothing.
    ''' </summary>
    Private Shared Function Build社会福祉法人括弧書き(ByVal seikyusyoData As cデータ_請求_利用者請求書) As String
        Dim s軽減額説明 As String = ""
        If 0 < seikyusyoData.社福軽減_食費のみ_軽減額 Then
            s軽減額説明 = "食費"
        End If
        If 0 < seikyusyoData.社福軽減_居住費のみ_軽減額 Then
            If "" <> s軽減額説明 Then
                s軽減額説明 &= "・"
            End If
            s軽減額説明 &= "居住費"
        End If
        If "" <> s軽減額説明 Then
            s軽減額説明 = " (" & s軽減額説明 & "分 \" & Format(seikyusyoData.社福軽減_食費のみ_軽減額 + seikyusyoData.社福軽減_居住費のみ_軽減額, "#,##0") & " を含む)"
        End If

        Return s軽減額説明

    End Function

    Private Shared Function FormatCurrency(ByVal i金額 As Integer?, Optional ByVal blankIfZero As Boolean = False) As String
        ' AndAlso binds tighter than OrElse, so only Nothing, or a zero with blankIfZero, gives
        ' "". The format shows a negative as "(\500)" and 1234 as "\1,234".
        If Not i金額.HasValue OrElse blankIfZero AndAlso i金額 = 0 Then Return ""
        Return i金額.Value.ToString("\\#,##0;(\\#,##0)")
    End Function
    Private Shared Function FormatCurrency_保険外(ByVal i金額 As Integer?, Optional ByVal blankIfZero As Boolean = False) As String
        If Not i金額.HasValue OrElse blankIfZero AndAlso i金額 = 0 Then Return ""
        ' Same as FormatCurrency except that negatives keep a minus after the backslash, so -500
        ' gives "\-500".
        Return i金額.Value.ToString("\\#,##0;\\-#,##0")
    End Function

    ''' <summary>
    ''' Recomputes the care user subtotal from the total row's burden, using the same per-type
    ''' amounts as the deduction rows above.
    ''' </summary>
    Private Shared Function Calc利用者請求額_介護小計(ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal iサービス種類 As String, ByVal i合計行 As cデータ_請求_利用者請求書.c請求_1行分_データ) As Integer
        Dim w As Integer
        Dim i公費対象サービス区分様式第１号補足表備考はA109数式 As Integer
        w = i合計行.利用者負担額
        i公費対象サービス区分様式第１号補足表備考はA109数式 = seikyusyoData.公費請求額_対象サービス種類(iサービス種類)
        Dim is社福 As Integer
        is社福 = seikyusyoData.負担軽減額_社会福祉法人_対象サービス種類(iサービス種類)
        Dim is軽減 As Integer
        is軽減 = seikyusyoData.負担軽減額_対象サービス種類(iサービス種類)

        '2018/02/03

        '被保険者番号の先頭が"H"の場合
        If Mid(seikyusyoData.被保険者番号, 1, 1) = "H" Then
            ' For an insured number starting with "H" only the social welfare reduction is
            ' subtracted; public expense and user reductions are not.
            w = w - is社福
        Else
            ' Otherwise public expense, user burden reduction and social welfare reduction are all
            ' subtracted; for type "11" a positive home-visit-care reduction is subtracted as
            ' well.
            w = w - (i公費対象サービス区分様式第１号補足表備考はA109数式 + is軽減 + is社福)
            '付加されたサービスが訪問介護の時だけ'20180212（2.0）
            If iサービス種類 = "11" Then
                If seikyusyoData.負担軽減額_訪問介護 > 0 Then
                    w = w - seikyusyoData.負担軽減額_訪問介護
                End If
            End If
        End If
        Return w
    End Function

    ''' <summary>
    ''' Only the parts with a positive reduction vote. All on an empty list returns True, so with no
    ''' positive part the result is "outside tax categories".
    ''' </summary>
    Private Shared Function Get社会福祉法人減額Is税対象外(ByVal i単独サービス減額 As Integer, ByVal is単独サービス対象外 As Boolean,
                              ByVal i居住サービス減額 As Integer, ByVal is居住サービス対象外 As Boolean) As Boolean
        Dim list税対象 As New List(Of Boolean)
        If 0 < i単独サービス減額 Then
            list税対象.Add(is単独サービス対象外)
        End If
        If 0 < i居住サービス減額 Then
            list税対象.Add(is居住サービス対象外)
        End If

        ' Example: single-service 500 outside tax and residence 300 not outside gives False, so
        ' the row prints "非"; if only the 500 part exists, the result is True.
        Return list税対象.All(Function(b) b)
    End Function
End Class
