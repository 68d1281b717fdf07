' One row of the monthly service-record list, written from c印刷_実績一覧印刷 (c印刷_実績一覧印刷.vb): the fields Exec実績一覧印刷 fills and PrintItiran / printDetail_* read, and the order DataList.Sort() takes from the shared mソート種類 and Isソート名前順.
Public Class i利用者_一覧データ
    Implements IComparable(Of i利用者_一覧データ)

    '利用者・保険
    Public FK_利用者 As String = ""
    Public 利用者名 As String = ""
    Public 状態 As String = ""
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public 住所 As String = ""
    Public TEL As String = ""
    Public 支援事業所番号 As String = ""

    'サービス
    Public 事業所名 As String = ""
    Public 開始時間 As DateTime
    Public 終了時間 As DateTime
    Public サービス種類 As String = ""
    Public サービスコード As String = ""
    Public サービス名称 As String = ""
    Public 担当者名 As String()

    '保険外サービス
    Public 保険外_刻み単位 As String = ""
    Public 保険外_金額 As Integer
    Public Is保険外_1回単位 As Boolean
    Public Is保険外_都度金額 As Boolean

    '通所系の加算（"1.なし" "2.あり" などの選択値）
    Public 訓練 As String = ""
    Public 入浴 As String = ""
    Public 短期14 As String = ""
    Public 短期16 As String = ""
    Public 栄養加算 As String = ""
    Public 口腔機能 As String = ""
    Public 送迎減算 As String = ""
    Public 短期集中個別リハビリ実施加算 As String = ""
    Public 運動器 As String = ""
    Public アクティビティ As String = ""
    Public 事業所評価 As String = ""

    '小規模多機能
    Public S7X_小規模多機能_サービス種別 As String = ""
    Public S7X_小規模多機能_過少サービス減算あり As String = ""
    Public S7X_小規模多機能_看護職員配置加算 As String = ""
    Public S7X_小規模多機能_市町村独自加算 As Integer
    Public S7X_小規模多機能_事業開始時支援加算 As String = ""
    Public S7X_小規模多機能_初期加算 As String = ""
    Public S7X_小規模多機能_認知症加算 As String = ""

    '福祉用具貸与
    Public 商品種類 As String = ""
    Public 商品価格 As Integer
    Public 商品コード As String = ""
    Public 商品名 As String = ""

    '課金（添字 1 から使う）
    Public 課金名称リスト As String()
    Public 課金金額リスト As Long()
    Public 交通費送迎費 As Integer

    ''' <summary>
    ''' The 機能訓練 column prints the text after the number of the stored choice: "2.あり" prints あり,
    ''' "3.加算Ⅰ" prints 加算Ⅰ. An empty value prints なし.
    ''' </summary>
    Public ReadOnly Property 通所_機能訓練_印字_値 As String
        Get
            If String.IsNullOrEmpty(訓練) Then Return "なし"
            Dim i As Integer = 訓練.IndexOf(".")
            If i >= 0 Then Return 訓練.Substring(i + 1)
            Return 訓練
        End Get
    End Property

    ''' <summary>
    ''' Order set by c印刷_実績一覧印刷.mソート種類: 日付 by start time; FK_利用者and日付 by client
    ''' (kana name first when Isソート名前順) then start time; 支援事業所番号 by support office, insured
    ''' number, then start time.
    ''' </summary>
    Public Function CompareTo(other As i利用者_一覧データ) As Integer Implements IComparable(Of i利用者_一覧データ).CompareTo
        If other Is Nothing Then Return 1
        Dim r As Integer = 0
        Select Case c印刷_実績一覧印刷.mソート種類
            Case c印刷_実績一覧印刷.ソート種類.日付
            Case c印刷_実績一覧印刷.ソート種類.支援事業所番号
                r = String.CompareOrdinal(支援事業所番号, other.支援事業所番号)
                If r = 0 Then r = String.CompareOrdinal(被保険者番号, other.被保険者番号)
            Case Else
                If c印刷_実績一覧印刷.Isソート名前順 Then
                    r = String.CompareOrdinal(ソート用_氏名(), other.ソート用_氏名())
                End If
                If r = 0 Then r = String.CompareOrdinal(FK_利用者, other.FK_利用者)
        End Select
        If r = 0 Then r = DateTime.Compare(開始時間, other.開始時間)
        Return r
    End Function

    Private Function ソート用_氏名() As String
        Dim r As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
        If r Is Nothing Then Return cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名("")
        Return cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(r.KanaSei & " " & r.KanaMei)
    End Function

End Class
