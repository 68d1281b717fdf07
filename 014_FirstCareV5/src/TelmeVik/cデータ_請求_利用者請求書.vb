' Builds one care user's monthly invoice and receipt figures and derives every printed total from
' them. Init fills the shared header fields: the billing month, the issuing office, and the
' invoice and receipt remarks. It must run before any total is read, because the year-month in
' 請求対象年月 picks between the tax-aware branches and the older ones throughout. Callers fill the
' instance fields and the row lists, and each 合計_ property recomputes its sum from 行ごとの請求データ_リスト
' on every read. The nested Add methods merge extra-charge items into a list, m_Setサービス利用日 records
' calendar days, and the two comparer classes order invoices and items for printing.
Imports FirstCareV5
Imports FCLib
Imports FirstCareV5.cデータ_医療_保険請求

''' <summary>
''' Shared fields hold the header common to every invoice in one run; instance fields hold one
''' user's figures. No total is cached, so each read walks the row list again and always reflects
''' the list's current content.
''' </summary>
Public Class cデータ_請求_利用者請求書

    'プロパティ　定数　============================================================================================
    Public Shared 請求対象年月 As Date
    Public Shared サービス提供_事業所番号 As String
    Public Shared サービス提供_事業所名称 As String
    Public Shared サービス提供_所在地_郵便番号 As String
    Public Shared サービス提供_所在地 As String
    Public Shared サービス提供_連絡先_電話番号 As String
    Public Shared 請求書_備考 As String
    Public Shared 領収書_備考 As String
    ''' <summary>
    ''' Read by ソート_利用者請求書.Compare, so a single setting governs every comparison within one sort.
    ''' </summary>
    Public Shared ソート順 As en.印刷_ソート順

    ''' <summary>
    ''' If exactly one entry of iサービス事業所List has a non-empty value, that value becomes the office
    ''' key and the entry's key is used to look up an individual name. Otherwise the company's own
    ''' FK_事業所番号 is used. Example: {"A":"", "B":"X1"} gives mCount 1, key "B" and office "X1"; two
    ''' non-empty entries leave the company office in place.
    ''' </summary>
    Public Shared Sub Init(i請求_対象年月 As Integer, iサービス事業所List As _SS(Of String))
        請求対象年月 = fc.d日付関係.西暦YM_Int2Date月初(i請求_対象年月)

        ' mCount counts non-empty values, and mPK_事業所 keeps the key of the last one seen; that key
        ' is used only when the count ends at exactly 1.
        Dim mCount = 0
        Dim mPK_事業所 As String = ""
        For Each pair As KeyValuePair(Of String, String) In iサービス事業所List.GetList_ALL(True)
            If "" = pair.Value Then Continue For
            mCount += 1
            mPK_事業所 = pair.Key
        Next

        Dim m As cデータ_登録_自社情報 = mCashManager.Get自社情報()
        Dim mPK_事業所番号 As String = m.FK_事業所番号
        Dim mObjサービス事業所 As cCashJigyosyo

        Dim s As String = ""
        If 1 = mCount Then mPK_事業所番号 = iサービス事業所List(mPK_事業所)
        mObjサービス事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mPK_事業所番号)
        With mObjサービス事業所
            サービス提供_事業所番号 = .事業所番号
            サービス提供_事業所名称 = .正式名称
            ' An empty formal name falls back to 名称; when a single entry was selected, a non-empty
            ' individual name for its key replaces both.
            If "" = サービス提供_事業所名称 Then
                サービス提供_事業所名称 = .名称
            End If
            If 1 = mCount Then
                If "" <> .GetKobetuMeisyo(mPK_事業所) Then
                    サービス提供_事業所名称 = .GetKobetuMeisyo(mPK_事業所)
                End If
            End If
            サービス提供_所在地 = .住所_都道府県 + .住所_市区町村 + .住所_その他 + .住所_その他2
            サービス提供_所在地_郵便番号 = .住所_郵便番号
            ' A postal code of "123-4567" becomes "〒123-4567 ", with a trailing space so the
            ' printed address can follow directly; an empty code stays empty and gets no mark.
            If "" <> サービス提供_所在地_郵便番号 Then
                サービス提供_所在地_郵便番号 = "〒" & サービス提供_所在地_郵便番号 & " "
            End If
            サービス提供_連絡先_電話番号 = .TEL
        End With
        請求書_備考 = m.請求_請求書備考
        領収書_備考 = m.請求_領収書備考
    End Sub


    '利用者情報　============================================================================================
    Public FK_利用者 As String
    Public 氏名 As String
    Public 氏名_カナ As String
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 介護度 As String
    Public Is償還払い As Boolean = False
    '保険証_給付率
    Public 保険証_給付率 As Integer
    Public TMS_有効フラグ As Boolean
    Public TMS_申請区分 As String
    Public TMS_実績状態 As String
    Public Is居住者 As Boolean

    Public 請求書送付先_宛名 As String
    Public 請求書送付先_郵便番号 As String
    Public 請求書送付先_住所1 As String
    Public 請求書送付先_住所2 As String

    Public 請求_お支払い方法 As String

    Public 支援事業者_事業所番号 As String
    Public 支援事業者_事業所名称 As String


    Public Is医療訪問看護あり As Boolean
    Public Is医療費控除対象_サービス種類を含む As Boolean
    Public Is小規模系_短期利用サービスを含む As Boolean
    Public Is通所リハ_あり As Boolean
    Public 医療費控除額 As Integer
    Public 医療費控除額_訪問介護_生活援助のみ As Integer

    ''' <summary>
    ''' The six per-kind breakdowns below are combined by calculateサービス毎_医療費控除額: this one and the
    ''' full self-pay map are added, and the remaining four are subtracted.
    ''' </summary>
    Public 医療費控除額_内訳印刷用_サービス種類別医療費控除額 As New _SS(Of Integer)(True)

    Public 医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分 As New _SS(Of Integer)(True)

    Public 医療費控除額_内訳印刷用_サービス種類別医療費控除額_公費負担分 As New _SS(Of Integer)(True)
    Public 医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分 As New _SS(Of Integer)(True)
    Public 医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分 As New _SS(Of Integer)(True)
    Public 医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分 As New _SS(Of Integer)(True)
    Public 医療費控除額_負担額制度1_率情報 As String
    Public 医療費控除額_負担額制度2_率情報 As String
    Public 医療費控除額_負担額制度3_率情報 As String


    Public 医療費控除_医療訪問看護のみ As Integer = 0

    ''' <summary>
    ''' Per service kind; 公費請求額 sums all values, so an empty map yields 0. 合計_請求額 subtracts it only
    ''' for insured numbers not starting with "H".
    ''' </summary>
    Public 公費請求額_対象サービス種類 As New _SS(Of Integer)(True)
    Public ReadOnly Property 公費請求額 As Integer
        Get
            Return 公費請求額_対象サービス種類.AsReadOnly.Values.Sum
        End Get
    End Property
    Public 公費本人負担額_対象サービス種類 As New _SS(Of Integer)(True)
    Public ReadOnly Property 公費本人負担額 As Integer
        Get
            Return 公費本人負担額_対象サービス種類.AsReadOnly.Values.Sum
        End Get
    End Property

    ''' <summary>
    ''' A single amount, not kept per kind; 合計_請求額 subtracts it together with the public-expense
    ''' total and the other reduction totals.
    ''' </summary>
    Public 負担軽減額_訪問介護 As Integer
    Public 負担軽減額_社会福祉法人_対象サービス種類 As New _SS(Of Integer)(True)
    Public ReadOnly Property 負担軽減額_社会福祉法人 As Integer
        Get
            Return 負担軽減額_社会福祉法人_対象サービス種類.AsReadOnly.Values.Sum
        End Get
    End Property
    Public 負担軽減額_対象サービス種類 As New _SS(Of Integer)(True)
    Public ReadOnly Property 負担軽減額_全サービス種類 As Integer
        Get
            Return 負担軽減額_対象サービス種類.AsReadOnly.Values.Sum
        End Get
    End Property

    Public 社福軽減_利用者負担分_軽減率 As Integer
    Public 社福軽減_利用者負担分_対象サービス種類 As New _SS(Of Boolean)(True)
    Public 社福軽減_利用者負担分_軽減額 As Integer
    Public 社福軽減_食費のみ_軽減率 As Integer
    Public 社福軽減_食費のみ_軽減額 As Integer
    ''' <summary>
    ''' The food and residence reduction amounts are split by where the item appears. The 付帯 amounts
    ''' reduce 合計_利用者_付帯サービス, while the 単独 and 居住 amounts reduce 合計_利用者_保険外課金分.
    ''' </summary>
    Public 社福軽減_食費のみ_付帯サービス As Integer
    Public 社福軽減_食費のみ_居住サービス As Integer
    Public 社福軽減_食費のみ_単独サービス As Integer
    Public 社福軽減_食費のみ_医療費控除の対象_付帯サービス As Integer
    Public 社福軽減_食費のみ_医療費控除の対象_単独サービス As Integer
    ''' <summary>
    ''' From 201910 on, a true flag moves its matching reduction out of the non-taxable total and
    ''' into the tax-exempt total. Each reduction is therefore subtracted from exactly one of those
    ''' two totals.
    ''' </summary>
    Public is社福軽減_食費のみ_付帯サービス_税区分対象外 As Boolean = False
    Public is社福軽減_食費のみ_居住サービス_税区分対象外 As Boolean = False
    Public is社福軽減_食費のみ_単独サービス_税区分対象外 As Boolean = False
    Public 社福軽減_居住費のみ_軽減率 As Integer
    Public 社福軽減_居住費のみ_軽減額 As Integer
    Public 社福軽減_居住費のみ_付帯サービス As Integer
    Public 社福軽減_居住費のみ_居住サービス As Integer
    Public 社福軽減_居住費のみ_単独サービス As Integer
    Public 社福軽減_居住費のみ_医療費控除の対象_付帯サービス As Integer
    Public 社福軽減_居住費のみ_医療費控除の対象_単独サービス As Integer
    Public is社福軽減_居住費のみ_付帯サービス_税区分対象外 As Boolean = False
    Public is社福軽減_居住費のみ_居住サービス_税区分対象外 As Boolean = False
    Public is社福軽減_居住費のみ_単独サービス_税区分対象外 As Boolean = False

    Public 減額認定_利用者負担助成_軽減率 As Integer
    Public 減額認定_利用者負担助成_対象サービス種類 As New _SS(Of Boolean)(True)

    '行ごとの請求データ
    Public 行ごとの請求データ_リスト As New List(Of c請求_1行分_データ)
    ''' <summary>
    ''' Filled by the c付帯_保険外サービス_データ.Add methods. The totals do not read this list directly; rows
    ''' reach items through TMS_付帯または居住サービス.
    ''' </summary>
    Public 付帯_保険外サービス_リスト As New List(Of c付帯_保険外サービス_データ)

    '合計金額
    Public ReadOnly Property 合計_請求額 As Integer
        Get
            ' Medical home-nursing lines count only through their total rows, and
            ' _p利用者負担額調整_四捨五入 runs once on their sum rather than per row. Every other category
            ' adds all of its rows.
            Dim ret As Integer = 0
            ' Collects only the medical home-nursing total rows, so that their adjustment is
            ' applied once to the combined amount.
            Dim mTotal As Integer = 0


            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                        If .明細または合計 = en.利用者請求書_行区分.合計行 Then
                            mTotal += .利用者負担額
                        End If
                    Else
                        ' Example: non-medical rows of 3000 and 2000 and medical total rows of
                        ' 1200 and 800 give ret 5000 and mTotal 2000 before the adjustment.
                        ret += .利用者負担額
                    End If
                End With
            Next
            ret += _p利用者負担額調整_四捨五入(mTotal)
            ' Consumption tax is part of the invoice total only from 201910 on; 合計_利用者負担額_保険請求分
            ' subtracts it under the same condition, so the two stay consistent.
            If fc.d日付関係.西暦YM_Int(請求対象年月) >= 201910 Then
                ret += 合計_消費税額
            End If

            ' Example: ret 5000, public expense 1000, home-visit reduction 200, all-kind
            ' reductions 300 and social-welfare reduction 100 give 3400. If the insured number
            ' starts with "H", only the 100 is subtracted, giving 4900.
            If "H" = Mid(被保険者番号, 1, 1) Then
                ret -= 負担軽減額_社会福祉法人
            Else
                ret -= (公費請求額 + 負担軽減額_訪問介護 + 負担軽減額_全サービス種類 + 負担軽減額_社会福祉法人)
            End If
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Sums over every row, detail and total alike, with no filter on row type.
    ''' </summary>
    Public ReadOnly Property 合計_区分支給限度基準を超える単位数 As Integer
        Get
            Return 行ごとの請求データ_リスト.Sum(Function(d) d.区分支給限度基準を超える単位数)
        End Get
    End Property

    ''' <summary>
    ''' Sums the full self-pay part of every row regardless of category; 合計_保険外_非課税対象額 adds this
    ''' amount back as non-taxable.
    ''' </summary>
    Public ReadOnly Property 合計_利用者負担額_全額自費分 As Integer
        Get
            Dim ret As Integer = 0
            For Each m As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With m
                    ret += .利用者負担額_全額自費分
                End With
            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Removes the self-pay, extra-charge and ancillary parts from the invoice total; the latter
    ''' two are already net of their social-welfare reductions. From 201910 the tax is also removed,
    ''' since 合計_請求額 adds it only then. Example: total 10000, self-pay 1000, extra 2000, ancillary
    ''' 500, tax 200 gives 6300.
    ''' </summary>
    Public ReadOnly Property 合計_利用者負担額_保険請求分 As Integer
        Get
            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                Return 合計_請求額 - 合計_利用者負担額_全額自費分 - 合計_利用者_保険外課金分 - 合計_利用者_付帯サービス
            End If
            Return 合計_請求額 - 合計_利用者負担額_全額自費分 - 合計_利用者_保険外課金分 - 合計_利用者_付帯サービス - 合計_消費税額
        End Get
    End Property

    ''' <summary>
    ''' Uses the same total-row filter and single adjustment as 合計_請求額, so this equals the medical
    ''' share inside that total.
    ''' </summary>
    Public ReadOnly Property 合計_利用者負担額_医療保険分 As Integer
        Get
            Dim ret As Integer = 0
            Dim mTotal As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                        If .明細または合計 = en.利用者請求書_行区分.合計行 Then
                            mTotal += .利用者負担額
                        End If
                    End If
                End With
            Next
            ret += _p利用者負担額調整_四捨五入(mTotal)
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Example: out-of-insurance rows of 3000 and 2000, with a standalone food reduction of 500 and
    ''' no other reductions, give 4500.
    ''' </summary>
    Public ReadOnly Property 合計_利用者_保険外課金分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                        ret += .利用者負担額
                    End If
                End With
            Next
            ret -= (社福軽減_食費のみ_単独サービス + 社福軽減_居住費のみ_単独サービス + 社福軽減_食費のみ_居住サービス + 社福軽減_居住費のみ_居住サービス)
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' A row counts as non-taxable when its tax category is none of the three named values, so an
    ''' empty category also lands here.
    ''' </summary>
    Public ReadOnly Property 合計_利用者_保険外課金分_本体金額_非課税分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                        '2019年10月対応
                        If .税区分 <> "課税" AndAlso
                           .税区分 <> "軽減税率" AndAlso
                           .税区分 <> "対象外" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            ' Before 201910 all four reductions come off this total. Afterwards, only those not
            ' flagged as tax-exempt do; the flagged ones come off 合計_利用者_保険外課金分_本体金額_税区分対象外分
            ' instead.
            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                ret -= (社福軽減_食費のみ_単独サービス + 社福軽減_居住費のみ_単独サービス + 社福軽減_食費のみ_居住サービス + 社福軽減_居住費のみ_居住サービス)
            Else
                '2019年10月対応---------------------------------------------------------------
                If Not is社福軽減_食費のみ_単独サービス_税区分対象外 Then ret -= 社福軽減_食費のみ_単独サービス
                If Not is社福軽減_居住費のみ_単独サービス_税区分対象外 Then ret -= 社福軽減_居住費のみ_単独サービス
                If Not is社福軽減_食費のみ_居住サービス_税区分対象外 Then ret -= 社福軽減_食費のみ_居住サービス
                If Not is社福軽減_居住費のみ_居住サービス_税区分対象外 Then ret -= 社福軽減_居住費のみ_居住サービス
                '-----------------------------------------------------------------------------
            End If
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' No social-welfare reduction is taken from the taxable or reduced-rate totals; every
    ''' reduction goes to the non-taxable or tax-exempt totals.
    ''' </summary>
    Public ReadOnly Property 合計_利用者_保険外課金分_本体金額_課税分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                        If .税区分 = "課税" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            Return ret
        End Get
    End Property

    Public ReadOnly Property 合計_利用者_保険外課金分_本体金額_軽減税率分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                        If .税区分 = "軽減税率" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Picks only rows whose tax category is exactly "対象外".
    ''' </summary>
    Public ReadOnly Property 合計_利用者_保険外課金分_本体金額_税区分対象外分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                        If .税区分 = "対象外" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            ' Before 201910 nothing is subtracted here, because the non-taxable total takes all
            ' four reductions in that period.
            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
            Else
                '2019年10月対応---------------------------------------------------------------
                If is社福軽減_食費のみ_単独サービス_税区分対象外 Then ret -= 社福軽減_食費のみ_単独サービス
                If is社福軽減_居住費のみ_単独サービス_税区分対象外 Then ret -= 社福軽減_居住費のみ_単独サービス
                If is社福軽減_食費のみ_居住サービス_税区分対象外 Then ret -= 社福軽減_食費のみ_居住サービス
                If is社福軽減_居住費のみ_居住サービス_税区分対象外 Then ret -= 社福軽減_居住費のみ_居住サービス
                '-----------------------------------------------------------------------------
            End If
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as the out-of-insurance total, but only the two 付帯 reductions apply.
    ''' </summary>
    Public ReadOnly Property 合計_利用者_付帯サービス As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then
                        ret += .利用者負担額
                    End If
                End With
            Next
            ret -= (社福軽減_食費のみ_付帯サービス + 社福軽減_居住費のみ_付帯サービス)
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Mirrors the out-of-insurance non-taxable total: before 201910 both 付帯 reductions are
    ''' subtracted; afterwards only the unflagged ones are.
    ''' </summary>
    Public ReadOnly Property 合計_利用者_付帯サービス_本体金額_非課税分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then
                        If .税区分 <> "課税" AndAlso
                           .税区分 <> "軽減税率" AndAlso
                           .税区分 <> "対象外" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                ret -= (社福軽減_食費のみ_付帯サービス + 社福軽減_居住費のみ_付帯サービス)
            Else
                If Not is社福軽減_食費のみ_付帯サービス_税区分対象外 Then ret -= 社福軽減_食費のみ_付帯サービス
                If Not is社福軽減_居住費のみ_付帯サービス_税区分対象外 Then ret -= 社福軽減_居住費のみ_付帯サービス
            End If
            Return ret
        End Get
    End Property

    Public ReadOnly Property 合計_利用者_付帯サービス_本体金額_課税分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then
                        If .税区分 = "課税" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            Return ret
        End Get
    End Property


    ''' <summary>
    ''' Takes the flagged 付帯 reductions from 201910 on, so each reduction is subtracted either here
    ''' or from the non-taxable total, never from both.
    ''' </summary>
    Public ReadOnly Property 合計_利用者_付帯サービス_本体金額_税区分対象外分 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト
                With mLine
                    If .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス Then
                        If .税区分 = "対象外" Then
                            ret += .利用者負担額
                        End If
                    End If
                End With
            Next
            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
            Else
                If is社福軽減_食費のみ_付帯サービス_税区分対象外 Then ret -= 社福軽減_食費のみ_付帯サービス
                If is社福軽減_居住費のみ_付帯サービス_税区分対象外 Then ret -= 社福軽減_居住費のみ_付帯サービス
            End If
            Return ret
        End Get
    End Property

    Public ReadOnly Property 合計_保険外_税区分対象外 As Integer
        Get
            Return 合計_利用者_付帯サービス_本体金額_税区分対象外分 + 合計_利用者_保険外課金分_本体金額_税区分対象外分
        End Get
    End Property

    ''' <summary>
    ''' Full self-pay amounts are counted as non-taxable together with both non-taxable body totals.
    ''' </summary>
    Public ReadOnly Property 合計_保険外_非課税対象額 As Integer
        Get
            Return 合計_利用者_付帯サービス_本体金額_非課税分 + 合計_利用者_保険外課金分_本体金額_非課税分 + 合計_利用者負担額_全額自費分
        End Get
    End Property

    Public ReadOnly Property 合計_保険外_課税対象_本体金額 As Integer
        Get
            Return 合計_利用者_付帯サービス_本体金額_課税分 + 合計_利用者_保険外課金分_本体金額_課税分
        End Get
    End Property

    Public ReadOnly Property 合計_保険外_軽減税率対象_本体金額 As Integer
        Get
            Return 合計_利用者_保険外課金分_本体金額_軽減税率分
        End Get
    End Property

    ''' <summary>
    ''' When 消費税_サービス種類別計算 is 1 or 2, the tax comes from the default indexer, which works row by
    ''' row. Otherwise Calc消費税額 runs once on the aggregated taxable body amount.
    ''' </summary>
    Public ReadOnly Property 合計_保険外_課税対象_消費税額 As Integer
        Get
            If fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False) = 1 OrElse
               fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False) = 2 Then
                Return Me("課税")
            End If
            Return mCashManager.m初期値情報.Calc消費税額(合計_保険外_課税対象_本体金額)
        End Get
    End Property

    ''' <summary>
    ''' Same switch as the taxable tax, using the "軽減税率" category or Calc軽減消費税額 on the reduced-rate
    ''' body total.
    ''' </summary>
    Public ReadOnly Property 合計_保険外_軽減税率対象_消費税額 As Integer
        Get
            If fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False) = 1 OrElse
               fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False) = 2 Then
                Return Me("軽減税率")
            End If
            Return mCashManager.m初期値情報.Calc軽減消費税額(合計_保険外_軽減税率対象_本体金額)
        End Get
    End Property

    Public ReadOnly Property 合計_保険外_課税対象額 As Integer
        Get
            Return 合計_保険外_課税対象_本体金額 + 合計_保険外_課税対象_消費税額
        End Get
    End Property

    Public ReadOnly Property 合計_保険外_軽減税率対象額 As Integer
        Get
            Return 合計_保険外_軽減税率対象_本体金額 + 合計_保険外_軽減税率対象_消費税額
        End Get
    End Property

    ''' <summary>
    ''' The sum that 合計_請求額 adds and 合計_利用者負担額_保険請求分 removes from 201910 on.
    ''' </summary>
    Public ReadOnly Property 合計_消費税額 As Integer
        Get
            Return 合計_保険外_課税対象_消費税額 + 合計_保険外_軽減税率対象_消費税額
        End Get
    End Property

    ''' <summary>
    ''' Ancillary and out-of-insurance rows of the given tax category are split into two groups.
    ''' Rows whose kind is "99" or empty are taxed as one block. The others are taxed per service
    ''' kind when the setting is 1, and as one block otherwise, so results can differ by the
    ''' per-block handling of 税区分指定によるCalc消費税額.
    ''' </summary>
    Default Public ReadOnly Property 合計_保険外_サービス種類別_消費税額(i消費税_税区分 As String) As Integer
        Get
            Dim ret As Integer = 0
            Dim mPartial As Integer = 行ごとの請求データ_リスト.Where(
                Function(o) (o.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス OrElse
                o.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス) _
                AndAlso (o.サービス種類 = "99" OrElse o.サービス種類 = "") _
                AndAlso o.税区分 = i消費税_税区分).Sum(Function(o) o.利用者負担額)
            ret += mCashManager.m初期値情報.税区分指定によるCalc消費税額(i消費税_税区分, mPartial)
            Dim m付帯_保険外サービス_List As List(Of cデータ_請求_利用者請求書.c請求_1行分_データ) = 行ごとの請求データ_リスト.Where(
                Function(o) (o.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス OrElse
                o.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス) _
                AndAlso (o.サービス種類 <> "99" AndAlso o.サービス種類 <> "") _
                AndAlso o.税区分 = i消費税_税区分).ToList
            If fc.ToInt(mCashManager.m初期値情報.消費税_サービス種類別計算, False) = 1 Then
                Dim m付帯_保険外サービス_サービス種類別_負担額_List As New _SS(Of Integer)(True)
                For Each p請求データ As cデータ_請求_利用者請求書.c請求_1行分_データ In m付帯_保険外サービス_List
                    Dim 照合用サービス種類 = p請求データ.サービス種類
                    ' A row without an item, without per-kind counts, or with counts for only one
                    ' kind puts its whole 利用者負担額 under the row's own kind.
                    If (p請求データ.TMS_付帯または居住サービス Is Nothing) _
                        OrElse (p請求データ.TMS_付帯または居住サービス.サービス種類別_個数 Is Nothing) _
                            OrElse (p請求データ.TMS_付帯または居住サービス.サービス種類別_個数.AsReadOnly.Keys.Count = 1) Then
                        m付帯_保険外サービス_サービス種類別_負担額_List(照合用サービス種類) += p請求データ.利用者負担額
                    Else
                        ' An item spread over several kinds is split by body unit price times each
                        ' kind's count. Example: 本体単価 100 with counts {"32":2, "33":1} adds 200 to
                        ' "32" and 100 to "33".
                        Dim mobj付帯_保険外サービス As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ = p請求データ.TMS_付帯または居住サービス
                        For Each 照合用サービス種類 In mobj付帯_保険外サービス.サービス種類別_個数.AsReadOnly.Keys
                            m付帯_保険外サービス_サービス種類別_負担額_List(照合用サービス種類) += (mobj付帯_保険外サービス.本体単価 * mobj付帯_保険外サービス.サービス種類別_個数(照合用サービス種類))
                        Next
                    End If
                Next
                For Each 付帯_保険外サービス_サービス種類別_負担額 As Integer In m付帯_保険外サービス_サービス種類別_負担額_List.AsReadOnly.Values
                    ' Zero subtotals are skipped, so they never reach the tax calculation.
                    If 付帯_保険外サービス_サービス種類別_負担額 = 0 Then Continue For
                    ret += mCashManager.m初期値情報.税区分指定によるCalc消費税額(i消費税_税区分, 付帯_保険外サービス_サービス種類別_負担額)
                Next
            Else
                ret += mCashManager.m初期値情報.税区分指定によるCalc消費税額(i消費税_税区分, m付帯_保険外サービス_List.Sum(Function(o) o.利用者負担額))
            End If
            Return ret
        End Get
    End Property

    '編集用
    Public pサービス利用日リスト As New _SS(Of Boolean())(True)
    Private pカレンダー印刷対象保険外サービス利用日リスト(31) As Boolean
    ''' <summary>
    ''' Marks the day of each qualifying schedule in the day array for its service kind, plus per
    ''' satellite where that applies. Calendar printing reads these marks through f_Getサービス利用日.
    ''' </summary>
    Public Sub m_Setサービス利用日(iスケジュール As c月間DB_データ, i印刷指定_サービス事業所List As _SS(Of String))
        Dim mDay As Integer
        Dim mPK_事業所 As String

        Dim mサービス種類 As String = iスケジュール.対象_サービス種類
        ' The array for the kind is created before any filter, so the kind shows up as a key even
        ' when no day is marked for it.
        If pサービス利用日リスト(mサービス種類) Is Nothing Then
            Dim m(31) As Boolean
            pサービス利用日リスト(mサービス種類) = m
        End If
        ' Welfare equipment does nothing beyond the array creation; the empty branch keeps it out
        ' of the marking block below.
        If iスケジュール.Is福祉用具 Then
        ElseIf iスケジュール.Is夜間訪問_基本 Then
            Return
        ElseIf iスケジュール.Is地域密着型_7X_初期加算行 Then
            Return
        ElseIf iスケジュール.Is地域密着型_7X_減算独立行 Then
            Return
        ElseIf iスケジュール.Is単独算定可能スケジュール Then
            Return
        Else
            Dim mサービス種類1 As String = iスケジュール.対象_サービス種類
            mPK_事業所 = iスケジュール.FK_サービス事業所
            '指定があるか
            If iスケジュール.Is保険外_スケジュール Then
                Dim mObj保険外サービス As cデータ_登録_保険外サービスBase = Nothing
                If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                    mObj保険外サービス = mCashManager.Get保険外サービス情報(iスケジュール.対象_99_保険外コード)
                Else
                    mObj保険外サービス = mCashManager.Get保険外サービス情報_201910(iスケジュール.対象_99_保険外コード)
                End If
                Dim m保険外サービス種別 As String = Mid(mObj保険外サービス.保険外単独専用_サービス種類, 1, 2)
                If Not String.IsNullOrEmpty(m保険外サービス種別) Then
                    If fc.ToInt(m保険外サービス種別, False) <> 5 Then '☆☆5=付帯サービスではない
                        mサービス種類1 = m保険外サービス種別
                        If "03" = m保険外サービス種別 Then
                            mPK_事業所 = i印刷指定_サービス事業所List(mサービス種類1)
                        Else
                            Dim obj保険外サービス別事業所情報 As cCashJigyosyo.cサービス種類別_事業所情報 = c請求_基本.Get保険外指定サービス種類別事業所情報(iスケジュール.FK_サービス事業所, iスケジュール.対象_サービス種類, m保険外サービス種別)
                            If obj保険外サービス別事業所情報 IsNot Nothing Then
                                mPK_事業所 = obj保険外サービス別事業所情報.PK_事業所
                            End If
                        End If
                    End If
                End If
            End If
            ' A day is marked only when the print list names an office for the kind and that
            ' office equals the schedule's office, after any redirection above.
            If "" <> i印刷指定_サービス事業所List(mサービス種類1) AndAlso i印刷指定_サービス事業所List(mサービス種類1) = mPK_事業所 Then
                '☆☆指定がある、且つ一致するものを
            Else
                Return
            End If

            ' The day of the month is the index into a 32-element array, so days 1 to 31 fit and
            ' index 0 is never set by a date.
            mDay = fc.d日付関係.日付D_Int(iスケジュール.サービス開始日時)
            ' The mark goes under the schedule's own kind, not the redirected mサービス種類1, which was
            ' used only for the office check.
            pサービス利用日リスト(mサービス種類)(mDay) = True
            ' Satellite-capable kinds also get a day array per FK_サテライト, created the first time
            ' that satellite is seen.
            If 請求Utility.isサテライト対応サービス(iスケジュール.対象_サービス種類) Then
                If dictサテライト毎_サービス利用日リスト(iスケジュール.対象_サービス種類) Is Nothing Then
                    dictサテライト毎_サービス利用日リスト(iスケジュール.対象_サービス種類) = New Dictionary(Of Integer, Boolean())
                End If
                If dictサテライト毎_サービス利用日リスト(iスケジュール.対象_サービス種類).ContainsKey(iスケジュール.FK_サテライト) Then
                    dictサテライト毎_サービス利用日リスト(iスケジュール.対象_サービス種類)(iスケジュール.FK_サテライト)(mDay) = True
                Else
                    Dim m(31) As Boolean
                    m(mDay) = True
                    dictサテライト毎_サービス利用日リスト(iスケジュール.対象_サービス種類).Add(iスケジュール.FK_サテライト, m)
                End If
            End If
            If iスケジュール.Is保険外_スケジュール Then
                Dim mObj保険外サービス As cデータ_登録_保険外サービスBase = Nothing
                If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                    mObj保険外サービス = mCashManager.Get保険外サービス情報(iスケジュール.対象_サービスコード)
                Else
                    mObj保険外サービス = mCashManager.Get保険外サービス情報_201910(iスケジュール.対象_サービスコード)
                End If
                ' Hidden out-of-insurance services (axf) mark the service day but not the calendar-print
                ' flag.
                If Not mObj保険外サービス.axf Then
                    pカレンダー印刷対象保険外サービス利用日リスト(mDay) = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only when IsDebug_訪問看護_医療保険 is set. It converts the medical schedule into a c月間DB_データ
    ''' of kind "03", with the print list's office, and passes it to the other overload, so the
    ''' office check there always passes when that entry is non-empty.
    ''' </summary>
    Public Sub m_Setサービス利用日(iスケジュール As c医療_月間DB_データ, i印刷指定_サービス事業所List As _SS(Of String))
        If IsDebug_訪問看護_医療保険 Then
            If iスケジュール.is単独算定可能スケジュール Then Return
            Dim mスケジュール As New c月間DB_データ
            mスケジュール.対象_サービス種類 = Format(3, "00")
            mスケジュール.サービス開始日時 = iスケジュール.サービス開始日時
            mスケジュール.FK_サービス事業所 = i印刷指定_サービス事業所List(3)
            m_Setサービス利用日(mスケジュール, i印刷指定_サービス事業所List)
        End If
    End Sub
    Public Enum en印刷マーク_サービス種類別
        全サービス種類
        居宅サービスのみ
        医療訪問看護のみ
    End Enum
    ''' <summary>
    ''' Returns true as soon as any admitted kind has the given day marked. Kind "99" can be
    ''' excluded entirely, or kept only on days with a calendar-print out-of-insurance service. The
    ''' mark mode then admits all kinds, only kinds other than "03", or only "03".
    ''' </summary>
    Public Function f_Getサービス利用日(i日付 As Integer, i印刷マーク_サービス種類 As cデータ_請求_利用者請求書.en印刷マーク_サービス種類別, i保険外サービスを除く As Boolean, iスケジュール対象外保険外サービスを除く As Boolean) As Boolean
        For Each p As KeyValuePair(Of String, Boolean()) In pサービス利用日リスト.GetList_ALL(True)
            Dim mサービス種類 As String = p.Key
            If "99" = mサービス種類 Then
                If i保険外サービスを除く Then Continue For
                If iスケジュール対象外保険外サービスを除く AndAlso Not Hasカレンダー印刷対象保険外サービス(i日付) Then Continue For
            End If
            ' The empty branches admit the kind; any combination not listed falls to Continue For.
            If i印刷マーク_サービス種類 = cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.全サービス種類 Then

            ElseIf i印刷マーク_サービス種類 = cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.居宅サービスのみ AndAlso mサービス種類 <> Format(3, "00") Then
            ElseIf i印刷マーク_サービス種類 = cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.医療訪問看護のみ AndAlso mサービス種類 = Format(3, "00") Then
            Else
                Continue For
            End If
            If pサービス利用日リスト(mサービス種類) IsNot Nothing Then
                If pサービス利用日リスト(mサービス種類)(i日付) Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Reads the per-day flag set by m_Setサービス利用日; the day must be between 0 and 31.
    ''' </summary>
    Public Function Hasカレンダー印刷対象保険外サービス(i日付 As Integer) As Boolean
        Return pカレンダー印刷対象保険外サービス利用日リスト(i日付)
    End Function

    ''' <summary>
    ''' Example: base 10000, full self-pay 2000, public share 1000, home-visit reduction 500, and no
    ''' other reductions give 10500.
    ''' </summary>
    Public Function calculateサービス毎_医療費控除額(serviceNo As String) As Integer
        Dim val As Integer =
        医療費控除額_内訳印刷用_サービス種類別医療費控除額(serviceNo) +
        医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(serviceNo) -
        医療費控除額_内訳印刷用_サービス種類別医療費控除額_公費負担分(serviceNo) -
        医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(serviceNo) -
        医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(serviceNo) -
        医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分(serviceNo)
        Return val
    End Function

    '請求処理　============================================================================================

    '2018？新規：複数箇所利用（通所介護）

    Public Function is本部ST併用あり(service As String) As Boolean

        ' True when the total rows of the given kind, for rows that carry a total-row reference,
        ' belong to at least two distinct satellites; rows without a reference are ignored.
        Return 行ごとの請求データ_リスト.
            Where(Function(d) d.TMS_介護保険_別表_合計行 IsNot Nothing AndAlso d.TMS_介護保険_別表_合計行.サービス種類 = service).
            GroupBy(Function(d) d.TMS_介護保険_別表_合計行.FK_サテライト).Count >= 2

    End Function


    ''' <summary>
    ''' One printed row of the invoice. 見出し明細情報区分 and 明細または合計 decide which outer totals include its
    ''' 利用者負担額.
    ''' </summary>
    Public Class c請求_1行分_データ



        Public 見出し明細情報区分 As en.利用者請求書_見出し明細情報区分
        Public 明細または合計 As en.利用者請求書_行区分

        Public サービス種類 As String
        Public サービス名称 As String
        Public 補足情報 As String

        Public 単位 As Integer
        Public 回数 As Integer
        Public 請求単位数 As Integer

        Public 単位数単価 As Double
        Public 保険請求額 As Integer
        ''' <summary>
        ''' The amount every outer 合計_ property sums; its meaning depends on the row's category and
        ''' tax category.
        ''' </summary>
        Public 利用者負担額 As Integer


        Public 税区分 As String
        Public 回数の単位 As String
        Public 区分支給限度基準を超える単位数 As Integer


        Public 利用者負担額_保険対象分 As Integer
        Public 利用者負担額_全額自費分 As Integer
        Public Is回数を印刷しない As Boolean
        Public Is金額を印刷しない As Boolean

        '保険外
        Public 保険外サービス用_課金単位 As FCLib.en.保険外サービス_課金単位
        Public 保険外サービス用_課金時間 As Integer
        Public 保険外サービス用_時間単価 As Integer
        Public 保険外サービス用_刻み単位 As Integer



        '医療保険対応■===================================================================================================
        Public 医療_保険者番号 As String
        Public 医療_記号_番号 As String

        Public 医療_公費負担者番号 As String
        Public 医療_公費受給者番号 As String

        Public 医療_請求額 As Integer

        Public 医療_公費請求額 As Integer
        Public 医療_公費本人負担額 As Integer

        Public 医療_負担額減額 As Integer
        Public 医療_減額方法 As String
        Public 医療_減額単位 As String '回あたり、など
        Public 医療_減額割合 As String
        Public 医療_保険種類 As String

        Public 医療_利用者負担率 As Integer

        Public 医療_利用者負担額_保険対象分 As Integer

        Public 医療_公費有無確認用_公費給付率１ As Integer
        Public 医療_公費有無確認用_公費請求額１ As Integer
        Public 医療_公費有無確認用_公費給付率２ As Integer
        Public 医療_公費有無確認用_公費請求額２ As Integer
        Public 医療_利用者請求額_公費本人負担加算前 As Integer


        Public Property is医療_管理療養費_初日 As Boolean = False

        Public Function ToString() As String
            Return サービス名称
        End Function

        ''' <summary>
        ''' Read by TMS_明細用_給付率, which requires it to be set, and by is本部ST併用あり, which skips rows
        ''' where it is Nothing.
        ''' </summary>
        Public TMS_介護保険_別表_合計行 As c請求_基本
        Public TMS_介護保険_処遇改善加算などの超過分_合計単位数 As Integer

        ''' <summary>
        ''' When set, the consumption-tax indexer uses its per-kind counts and body unit price to
        ''' split the row across service kinds.
        ''' </summary>
        Public TMS_付帯または居住サービス As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ



        ''' <summary>
        ''' A fixed-amount comprehensive service yields "0" and a rate-based one yields its own
        ''' rate; all others use the passed-in certificate rate, converted to a string.
        ''' </summary>
        Public Function TMS_明細用_給付率(請求書_保険証_給付率 As Double) As String
            '2017
            If TMS_介護保険_別表_合計行.is総合事業_独自定額 Then
                '2018.9.26
                Return "0"
            End If
            If TMS_介護保険_別表_合計行.is総合事業_独自定率 Then
                Return Convert.ToString(TMS_介護保険_別表_合計行.総合事業_独自定率_給付率)
            End If
            Return Convert.ToString(請求書_保険証_給付率)
        End Function

        Public TMS_様式第七_サービス種類 As String
        Public TMS_様式第七_Is生保単独利用者 As Boolean
        Public TMS_様式第七_Is償還払い利用者 As Boolean

        Public TMS_訪問介護軽減_負担額分 As Integer
        Public TMS_社福軽減_介護保険_負担額分 As Integer
        Public TMS_社福軽減_食費_負担額分 As Integer
        Public TMS_社福軽減_居住費_負担額分 As Integer
        '給付率
        Public TMS_給付率軽減_介護保険_負担額分 As Integer

        Public TMS_包括委託手数料 As Integer
        Public TMS_包括事業所番号 As String
        Public TMS_包括事業所名称 As String


        '2023.04 単位0の合計行・明細行フラグを追加
        Public ReadOnly Property Is介護_明細行_単位数発生なし As Boolean
            Get
                '回数+単位数=0
                Return (回数 + 請求単位数) = 0
            End Get
        End Property
        ''' <summary>
        ''' True when the unit, billed units, insurance claim and both user-charge parts add up to
        ''' zero.
        ''' </summary>
        Public ReadOnly Property Is介護_合計行_金額発生なし As Boolean
            Get
                '単位+請求単位数+保険請求額+利用者負担額_保険対象分+利用者負担額_全額自費分
                Return (単位 + 請求単位数 + 保険請求額 + 利用者負担額_保険対象分 + 利用者負担額_全額自費分) = 0
            End Get
        End Property

    End Class


    ''' <summary>
    ''' One merged extra-charge item: identical charges across days add to 個数, 金額 and the per-kind
    ''' counts instead of adding new entries.
    ''' </summary>
    Public Class c付帯_保険外サービス_データ
        Public 保険外サービスコード As String
        Public サービス名称 As String
        Public 個数 As Integer
        Public 単価 As Integer
        Public 本体単価 As Integer
        Public 金額 As Integer
        Public 本体金額 As Integer
        Public 税区分 As String
        ''' <summary>
        ''' Count of uses per service kind; the consumption-tax indexer reads it to split tax
        ''' between kinds.
        ''' </summary>
        Public サービス種類別_個数 As New _SS(Of Integer)(True)
        Public 月単位で日割り日数 As Integer
        Public Is医療費控除に含める As Boolean
        Public Is回数を印刷しない As Boolean
        Public 回数の単位 As String
        Public 課金単位 As String
        Public コメント As String
        Public サービス種類 As String

        Public 社福軽減_個数 As Integer
        Public 社福軽減_食費_軽減金額 As Integer
        Public 社福軽減_居住費_軽減金額 As Integer

        ''' <summary>
        ''' Example: code "//A1", name "X", 個数 3, 単価 500 and 金額 1500 give "//A1 X 3個 × 500円 ＝
        ''' 1,500円".
        ''' </summary>
        Public Function ToString() As String
            Dim m As String = ""
            m &= _
                保険外サービスコード & Space(1) _
                & サービス名称
            m &= _
                Space(1) _
                & Format(個数, "##0") & "個" _
                & Space(1) & "×" & Space(1) _
                & Format(単価, "##0") & "円" _
                & Space(1) & "＝" & Space(1) _
                & Format(金額, "#,##0") & "円"

            Return m
        End Function

        ''' <summary>
        ''' Merges a residence charge into the list. It matches on the "//"-prefixed code, unit
        ''' price and comment, and from 201910 also on body unit price and tax category, except for
        ''' the rent code. A match adds the count and recomputes the amounts; otherwise a new item
        ''' is built from the charge master.
        ''' </summary>
        Public Shared Sub Add(kd As cデータ_居住利用, ByRef o付帯_保険外サービス_リスト As List(Of cデータ_請求_利用者請求書.c付帯_保険外サービス_データ), is社会福祉法人軽減対象 As Boolean)

            ' The "//" prefix keeps residence charge codes apart from codes added by the c月間DB_データ
            ' overload, which stores them bare.
            Dim mKey As String = "//" & kd.課金コード
            Dim mFound As Boolean = False
            For Each oX As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In o付帯_保険外サービス_リスト
                With oX
                    If (.保険外サービスコード = mKey) AndAlso (.単価 = kd.単価) AndAlso (.コメント = kd.コメント) Then
                        If kd.対象年月 >= 201910 Then
                            If .本体単価 <> kd.本体単価 Then
                                Continue For
                            End If
                            Dim m軽減税率累計_税区分 As String
                            If Not String.IsNullOrEmpty(kd.軽減税率累計_税区分) Then
                                m軽減税率累計_税区分 = kd.軽減税率累計_税区分
                            Else
                                m軽減税率累計_税区分 = kd._税区分
                            End If
                            ' The tax category compared is the reduced-rate cumulative one when
                            ' present, else _税区分; rent items always match on tax category.
                            If (.税区分 <> m軽減税率累計_税区分) AndAlso (kd.課金コード <> cデータ_登録_有料サービスBase.家賃コード) Then
                                Continue For
                            End If
                        End If
                        ' 金額 is recomputed from unit price times the new count rather than added
                        ' up, so merged items keep 金額 equal to 単価 × 個数.
                        .個数 += kd.個数
                        .社福軽減_個数 = IIf(is社会福祉法人軽減対象, 1, 0)
                        .金額 = .単価 * .個数
                        If kd.対象年月 >= 201910 Then
                            .本体金額 = .本体単価 * .個数
                        End If
                        .サービス種類別_個数(.サービス種類) += 1
                        .社福軽減_食費_軽減金額 += kd._社福_食費のみ_対象金額 * .社福軽減_個数
                        .社福軽減_居住費_軽減金額 += kd._社福_居住費のみ_対象金額 * .社福軽減_個数
                        mFound = True
                        Exit For
                    End If
                End With
            Next
            If Not mFound Then
                Dim ps As New cデータ_請求_利用者請求書.c付帯_保険外サービス_データ
                With ps
                    .保険外サービスコード = mKey
                    Dim obj保険外 As cデータ_登録_有料サービスBase = Nothing
                    Dim m家賃コード As String
                    If kd.対象年月 < 201910 Then
                        obj保険外 = cデータ_登録_有料サービス.Find(kd.課金コード)
                        m家賃コード = cデータ_登録_有料サービス.家賃コード
                    Else
                        obj保険外 = cデータ_登録_有料サービス_201910.Find(kd.課金コード)
                        m家賃コード = cデータ_登録_有料サービス_201910.家賃コード
                    End If
                    ' A new item is added only for the rent code or when the master lookup
                    ' returned a record with a non-empty charge code; otherwise the charge is
                    ' dropped.
                    If (m家賃コード = kd.課金コード) OrElse ("" <> obj保険外.課金コード) Then
                        If m家賃コード = kd.課金コード Then
                            .サービス名称 = kd.課金名称
                            .Is回数を印刷しない = True
                            .回数の単位 = ""
                        Else
                            .サービス名称 = obj保険外._p利用者請求書用課金名称
                            .回数の単位 = "回"
                            ' Before 201910 the unit is "日" or "月" when the master's charge unit
                            ' contains that character, else "回". From 201910 it is replaced by
                            ' 課金単位名称 further down.
                            If 0 < InStr(obj保険外.課金単位, "日") Then
                                .回数の単位 = "日"
                            ElseIf 0 < InStr(obj保険外.課金単位, "月") Then
                                .回数の単位 = "月"
                            End If
                            .Is回数を印刷しない = obj保険外.回数を印刷しない
                            If .Is回数を印刷しない Then .回数の単位 = ""
                        End If
                        .単価 = kd.単価
                        .個数 = kd.個数
                        .社福軽減_個数 = IIf(is社会福祉法人軽減対象, 1, 0)
                        .金額 = kd._金額
                        If kd.対象年月 >= 201910 Then
                            .本体単価 = kd.本体単価
                            .本体金額 = kd._金額_本体
                            ' Rent is always stored as "非課税"; other items take the reduced-rate
                            ' cumulative category when present.
                            If m家賃コード = kd.課金コード Then
                                .税区分 = "非課税"
                            Else
                                If Not String.IsNullOrEmpty(kd.軽減税率累計_税区分) Then
                                    .税区分 = kd.軽減税率累計_税区分
                                Else
                                    .税区分 = kd._税区分
                                End If
                            End If
                            If .Is回数を印刷しない Then
                                .回数の単位 = ""
                            Else
                                .回数の単位 = DirectCast(obj保険外, cデータ_登録_有料サービス_201910).課金単位名称
                            End If
                            .課金単位 = obj保険外.課金単位
                        End If
                        ' The prorated day count is kept only when the master has a daily rate
                        ' set; otherwise it stays 0.
                        If Not obj保険外.Is日割り単価_未設定 Then
                            .月単位で日割り日数 = kd.居住日数
                        Else
                            .月単位で日割り日数 = 0
                        End If
                        .コメント = kd.コメント
                        .サービス種類 = kd._最新_請求サービス種類
                        .サービス種類別_個数(.サービス種類) = 1
                        .Is医療費控除に含める = False

                        .社福軽減_食費_軽減金額 = kd._社福_食費のみ_対象金額 * .社福軽減_個数
                        .社福軽減_居住費_軽減金額 = kd._社福_居住費のみ_対象金額 * .社福軽減_個数
                        o付帯_保険外サービス_リスト.Add(ps)
                    End If
                End With
            End If
        End Sub

        ''' <summary>
        ''' Adds one use of each out-of-insurance code listed in the schedule's charge info. An
        ''' existing item with the same code gets count +1; unlike the residence overload, only the
        ''' code is compared.
        ''' </summary>
        Public Shared Sub Add(md As c月間DB_データ, ByRef o付帯_保険外サービス_リスト As List(Of cデータ_請求_利用者請求書.c付帯_保険外サービス_データ), is社会福祉法人軽減対象 As Boolean)
            If md.Is地域密着型_7X_減算独立行 OrElse md.Is地域密着型_7X_初期加算行 Then Return
            ' Example: "A\tS01&r_B\tS02" splits into the lines "A\tS01" and "B\tS02", whose second
            ' fields S01 and S02 are the codes.
            Dim m As String() = Split(Replace(md.課金情報_リスト, "&r_", Chr(13)), Chr(13))
            For Each m1 As String In m
                Dim m2() As String = Split(m1, vbTab)
                '2022."" 追加してみる
                m2 = fc.s文字関係.RedimPreserve(m2, 1)
                ' Lines whose second field is empty are skipped.
                If (m2(1) <> "") Then
                    Dim mFound As Boolean = False
                    For Each oC As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In o付帯_保険外サービス_リスト
                        With oC
                            Dim obj保険外 As cデータ_登録_保険外サービスBase = Nothing
                            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                                obj保険外 = mCashManager.Get保険外サービス情報(oC.保険外サービスコード)
                            Else
                                obj保険外 = mCashManager.Get保険外サービス情報_201910(oC.保険外サービスコード)
                            End If

                            If .保険外サービスコード = m2(1) Then
                                .個数 += 1
                                If is社会福祉法人軽減対象 Then .社福軽減_個数 += 1
                                .金額 = .単価 * .個数
                                If fc.d日付関係.西暦YM_Int(請求対象年月) >= 201910 Then
                                    .本体金額 = .本体単価 * .個数
                                End If
                                ' Counts are kept under the schedule's full kind value, while a
                                ' new item's サービス種類 keeps only its first two characters.
                                .サービス種類別_個数(md.対象_サービス種類) += 1
                                mFound = True
                                Exit For
                            End If
                        End With
                    Next
                    If Not mFound Then
                        Dim ps As New cデータ_請求_利用者請求書.c付帯_保険外サービス_データ
                        With ps
                            .保険外サービスコード = m2(1)
                            Dim obj保険外 As cデータ_登録_保険外サービスBase = Nothing
                            If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                                obj保険外 = mCashManager.Get保険外サービス情報(ps.保険外サービスコード)
                            Else
                                obj保険外 = mCashManager.Get保険外サービス情報_201910(ps.保険外サービスコード)
                            End If
                            If "" <> obj保険外.課金コード Then
                                ' Only master entries whose 介護保険サービス種類との関連 is 2 are added; others
                                ' produce no item.
                                If 2 = fc.ToInt(obj保険外.介護保険サービス種類との関連, False) Then
                                    .サービス名称 = obj保険外.課金名称
                                    .単価 = obj保険外.金額
                                    .個数 = 1
                                    If is社会福祉法人軽減対象 Then
                                        .社福軽減_個数 = .個数
                                    End If
                                    .金額 = obj保険外.金額
                                    If fc.d日付関係.西暦YM_Int(請求対象年月) >= 201910 Then
                                        .本体単価 = DirectCast(obj保険外, cデータ_登録_保険外サービス_201910).金額_本体
                                        .本体金額 = .本体単価 * .個数
                                        .税区分 = DirectCast(obj保険外, cデータ_登録_保険外サービス_201910).税区分
                                    End If
                                    .サービス種類別_個数(md.対象_サービス種類) = 1
                                    .Is回数を印刷しない = obj保険外.回数を印刷しない
                                    If .Is回数を印刷しない Then
                                        .回数の単位 = ""
                                    Else
                                        If fc.d日付関係.西暦YM_Int(請求対象年月) < 201910 Then
                                            .回数の単位 = "回"
                                        Else
                                            .回数の単位 = DirectCast(obj保険外, cデータ_登録_保険外サービス_201910).課金単位名称
                                        End If
                                    End If
                                    .Is医療費控除に含める = obj保険外.医療費控除の対象とする
                                    ' The whole item amount becomes the food reduction when
                                    ' 社会福祉法人軽減の対象とする is 2, or the residence reduction when it is
                                    ' 3; otherwise both stay 0.
                                    .社福軽減_食費_軽減金額 = IIf(2 = fc.ToInt(obj保険外.社会福祉法人軽減の対象とする, False), .金額, 0)
                                    '2019.10.7現在
                                    .社福軽減_居住費_軽減金額 = IIf(3 = fc.ToInt(obj保険外.社会福祉法人軽減の対象とする, False), .金額, 0)
                                    .サービス種類 = Mid(md.対象_サービス種類, 1, 2)
                                    o付帯_保険外サービス_リスト.Add(ps)
                                Else
                                    Dim objc As cCashRiyosya = mCashManager.Get利用者情報(md.FK_利用者)
                                End If
                            End If
                        End With
                    End If
                End If
            Next
        End Sub


        ''' <summary>
        ''' Sums 金額 over the items; an empty list gives 0.
        ''' </summary>
        Public Shared Function Sum(ByRef o付帯_保険外サービス_リスト As List(Of cデータ_請求_利用者請求書.c付帯_保険外サービス_データ)) As Integer
            Dim ret As Integer = 0
            For Each oC As cデータ_請求_利用者請求書.c付帯_保険外サービス_データ In o付帯_保険外サービス_リスト
                With oC
                    ret += .金額
                End With
            Next
            Return ret
        End Function


    End Class

    ''' <summary>
    ''' Linear search that returns the first invoice with a matching user key, or Nothing.
    ''' </summary>
    Public Shared Function Find(ByRef i請求書_リスト As List(Of cデータ_請求_利用者請求書), iFK_利用者 As String) As cデータ_請求_利用者請求書
        For Each m In i請求書_リスト
            If m.FK_利用者 = iFK_利用者 Then Return m
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Example shape: era year-month, a space, the name, the user key in parentheses, then " 合計金額="
    ''' and the total when the row list exists.
    ''' </summary>
    Public Function ToString() As String
        Dim m As String = ""
        m = _
            fc.d日付関係.和暦YM(請求対象年月, False) & Space(1) _
            & 氏名 & "(" & FK_利用者 & ")"
        If Not 行ごとの請求データ_リスト Is Nothing Then
            m &= " 合計金額=" & 合計_請求額
        End If
        Return m
    End Function

    ''' <summary>
    ''' Orders by kana name, by payment method then kana name, or otherwise by insurer number then
    ''' insured number, depending on the shared ソート順. Nothing sorts before any invoice.
    ''' </summary>
    Public Class ソート_利用者請求書
        Implements IComparer(Of cデータ_請求_利用者請求書)
        Public Function Compare(x As cデータ_請求_利用者請求書, y As cデータ_請求_利用者請求書) As Integer Implements IComparer(Of cデータ_請求_利用者請求書).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1

            Dim mX As String
            Dim mY As String

            If cデータ_請求_利用者請求書.ソート順 = en.印刷_ソート順.氏名順 Then
                mX = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.氏名_カナ)
                mY = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.氏名_カナ)
                If StrComp(mX, mY) < 0 Then
                    Return -1
                ElseIf StrComp(mX, mY) > 0 Then
                    Return 1
                End If
            ElseIf cデータ_請求_利用者請求書.ソート順 = en.印刷_ソート順.利用者請求書_お支払い方法順 Then
                ' Payment method takes part only when c印刷_利用者請求_一覧表.Is支払方法_対応 is set; otherwise
                ' this mode sorts by name alone.
                If c印刷_利用者請求_一覧表.Is支払方法_対応 Then
                    If x.請求_お支払い方法 < y.請求_お支払い方法 Then
                        Return -1
                    ElseIf x.請求_お支払い方法 > y.請求_お支払い方法 Then
                        Return 1
                    End If
                End If
                mX = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.氏名_カナ)
                mY = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.氏名_カナ)
                If StrComp(mX, mY) < 0 Then
                    Return -1
                ElseIf StrComp(mX, mY) > 0 Then
                    Return 1
                End If
            Else
                If x.保険者番号 < y.保険者番号 Then
                    Return -1
                ElseIf x.保険者番号 > y.保険者番号 Then
                    Return 1
                End If
                If x.被保険者番号 < y.被保険者番号 Then
                    Return -1
                ElseIf x.被保険者番号 > y.被保険者番号 Then
                    Return 1
                End If
            End If

            Return 0
        End Function
    End Class
    ''' <summary>
    ''' Orders items by code, then by unit price, with Nothing first; equal code and price compare
    ''' as 0.
    ''' </summary>
    Public Class ソート_付帯_保険外サービス_データ
        Implements IComparer(Of c付帯_保険外サービス_データ)
        Public Function Compare(x As c付帯_保険外サービス_データ, y As c付帯_保険外サービス_データ) As Integer Implements IComparer(Of c付帯_保険外サービス_データ).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1
            If x.保険外サービスコード < y.保険外サービスコード Then
                Return -1
            ElseIf x.保険外サービスコード > y.保険外サービスコード Then
                Return 1
            End If
            If x.単価 < y.単価 Then
                Return -1
            ElseIf x.単価 > y.単価 Then
                Return 1
            End If
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' Per service kind, a dictionary from satellite key to a 32-element day array, filled by
    ''' m_Setサービス利用日.
    ''' </summary>
    Public dictサテライト毎_サービス利用日リスト As New _SS(Of Dictionary(Of Integer, Boolean()))(True)

    ''' <summary>
    ''' Sums the insurance claim of total rows only, so detail rows never double-count their totals.
    ''' </summary>
    Public ReadOnly Property 合計_国保連請求額 As Integer
        Get
            Dim ret As Integer = 0
            For Each mLine As cデータ_請求_利用者請求書.c請求_1行分_データ In 行ごとの請求データ_リスト

                With mLine
                    If .明細または合計 = en.利用者請求書_行区分.合計行 Then
                        ret += .保険請求額
                    End If
                End With
            Next
            Return ret

        End Get
    End Property

End Class

