' Written from cデータ_請求_利用者請求書Converter (the members it fills) and c印刷_利用者請求書 (文書名, one copy per title).
Option Strict Off
Option Explicit On

Namespace Global.FcStandardReports

    ''' <summary>
    ''' What one printed invoice or receipt of one user holds: header and footer texts, the care,
    ''' medical and out-of-insurance rows, and the summary rows. Plain public data so that it can be
    ''' copied and saved by ReportSourceSerializer.
    ''' </summary>
    <Serializable()>
    Public Class c利用者請求書ReportSource

        ''' <summary>Same values as FCLib.en.利用者請求書_見出し明細情報区分.</summary>
        Public Enum 利用者請求書_見出し明細情報区分
            見出し_介護保険サービス = 14
            TMS_様式第七_計画費 = 1
            見出し_ヘッダ = 2
            明細_介護サービス = 3
            見出し_その他の費用 = 4
            明細_支給限度基準超過分 = 5
            明細_付帯サービス = 6
            見出し_保険外サービス = 7
            明細_保険外サービス = 8
            なし = 9
            合計_特別療養費 = 10
            明細_医療訪問看護サービス = 11
            見出し_医療訪問看護サービス = 12
            見出し_タイプ3 = 13
        End Enum

        ''' <summary>Same values as FCLib.en.利用者請求書_行区分.</summary>
        Public Enum 利用者請求書_行区分
            合計行 = 2
            明細行 = 1
        End Enum

        <Serializable()>
        Public Class 介護保険サービス明細
            Public 行区分 As 利用者請求書_行区分 = 利用者請求書_行区分.明細行
            Public サービス内容 As String = ""
            Public サービス単位数テキスト As String = ""
            Public 数量テキスト As String = ""
            Public 数量単位 As String = ""
            Public 請求単位数テキスト As String = ""
            Public 単価テキスト As String = ""
            Public 保険請求額テキスト As String = ""
            Public 利用者負担額テキスト As String = ""
        End Class

        <Serializable()>
        Public Class 医療保険サービス明細
            Public 行区分 As 利用者請求書_行区分 = 利用者請求書_行区分.明細行
            Public サービス内容 As String = ""
            Public 数量テキスト As String = ""
            Public 数量単位 As String = ""
            Public 単価テキスト As String = ""
            Public 費用総額テキスト As String = ""
            Public 保険請求額テキスト As String = ""
            Public 利用者負担額テキスト As String = ""
        End Class

        <Serializable()>
        Public Class 保険外明細
            Public 行区分 As 利用者請求書_行区分 = 利用者請求書_行区分.明細行
            Public サービス内容 As String = ""
            Public 課金時間 As String = ""
            Public 数量テキスト As String = ""
            Public 数量単位 As String = ""
            Public 単価テキスト As String = ""
            Public 税区分 As String = ""
            Public 利用者負担額テキスト As String = ""
        End Class

        <Serializable()>
        Public Class 集計
            Public 集計内容 As String = ""
            Public 本体金額テキスト As String = ""
            Public 消費税額テキスト As String = ""
            Public 小計額テキスト As String = ""
        End Class

        '見出し
        Public 文書名 As String = ""     '請求書、請求書（控）、領収書、領収書（控）
        Public 文書対象 As String = ""
        Public 対象月 As Date
        Public 月分テキスト As String = ""

        '自社
        Public 自社_事業所番号 As String = ""
        Public 自社_事業所名 As String = ""
        Public 自社_郵便番号 As String = ""
        Public 自社_所在地 As String = ""
        Public 自社_電話番号 As String = ""
        Public 自社_登録番号 As String = ""

        '居宅介護支援事業所
        Public 支援_事業所番号 As String = ""
        Public 支援_事業所名 As String = ""

        '利用者と送付先
        Public FK_利用者 As String = ""
        Public 利用者氏名 As String = ""
        Public 被保険者番号 As String = ""
        Public 送付先_宛名 As String = ""
        Public 送付先_住所 As String = ""
        Public 送付先_郵便番号 As String = ""

        '合計
        Public 合計公費請求額 As Integer
        Public 合計公費本人負担額 As Integer
        Public 合計請求額 As Integer
        Public 合計医療費控除対象額 As Integer
        Public 合計訪問介護軽減額 As Integer
        Public 合計社会福祉法人軽減額 As Integer
        Public 合計社会福祉法人軽減額_括弧書き As String = ""
        Public 合計利用者負担軽減額 As Integer

        Public Is口座振替 As Boolean
        Public 請求書備考 As String = ""
        Public 領収書備考 As String = ""

        Public Is通所リハ_あり As Boolean
        Public Is医療訪問看護あり As Boolean
        Public Is医療費控除対象_サービス種類を含む As Boolean
        Public Is小規模系_短期利用サービスを含む As Boolean
        Public Is支援事業所出力あり As Boolean
        ''' <summary>1 prints the tax-kind column, 0 leaves it out.</summary>
        Public Is印刷_税区分 As Integer = 1

        '明細と集計
        Public 介護保険サービス明細リスト As New List(Of 介護保険サービス明細)
        Public 医療保険サービス明細リスト As New List(Of 医療保険サービス明細)
        Public 保険外明細リスト As New List(Of 保険外明細)
        Public 集計リスト As New List(Of 集計)

        Public ReadOnly Property Is領収書 As Boolean
            Get
                Return 0 < InStr(文書名, "領収書")
            End Get
        End Property

    End Class

End Namespace
