' One group row of the service-record totals, written from c印刷_実績集計印刷 (c印刷_実績集計印刷.vb): the counters, hours, ratios and per-user dictionaries Exec実績集計印刷 fills and the print_実績集計表_* sheets read; Array.Sort orders the rows.
Public Class i集計データ
    Implements IComparable(Of i集計データ)

'集計の単位（サービス種類・対象年月・保険者）
    Public _サービス種類 As String
    Public _保険者番号 As String
    Public _対象年月 As Integer

'人数・回数・時間帯別件数
    Public サービス回数総合計 As Integer
    Public リハマネ実施Ⅰ_延_要介護1 As Integer
    Public リハマネ実施Ⅰ_延_要介護2 As Integer
    Public リハマネ実施Ⅰ_延_要介護3 As Integer
    Public リハマネ実施Ⅰ_延_要介護4 As Integer
    Public リハマネ実施Ⅰ_延_要介護5 As Integer
    Public リハマネ実施Ⅱ1_延_要介護1 As Integer
    Public リハマネ実施Ⅱ1_延_要介護2 As Integer
    Public リハマネ実施Ⅱ1_延_要介護3 As Integer
    Public リハマネ実施Ⅱ1_延_要介護4 As Integer
    Public リハマネ実施Ⅱ1_延_要介護5 As Integer
    Public リハマネ実施Ⅱ2_延_要介護1 As Integer
    Public リハマネ実施Ⅱ2_延_要介護2 As Integer
    Public リハマネ実施Ⅱ2_延_要介護3 As Integer
    Public リハマネ実施Ⅱ2_延_要介護4 As Integer
    Public リハマネ実施Ⅱ2_延_要介護5 As Integer
    Public リハマネ実施Ⅲ1_延_要介護1 As Integer
    Public リハマネ実施Ⅲ1_延_要介護2 As Integer
    Public リハマネ実施Ⅲ1_延_要介護3 As Integer
    Public リハマネ実施Ⅲ1_延_要介護4 As Integer
    Public リハマネ実施Ⅲ1_延_要介護5 As Integer
    Public リハマネ実施Ⅲ2_延_要介護1 As Integer
    Public リハマネ実施Ⅲ2_延_要介護2 As Integer
    Public リハマネ実施Ⅲ2_延_要介護3 As Integer
    Public リハマネ実施Ⅲ2_延_要介護4 As Integer
    Public リハマネ実施Ⅲ2_延_要介護5 As Integer
    Public リハマネ実施Ⅳ1_延_要介護1 As Integer
    Public リハマネ実施Ⅳ1_延_要介護2 As Integer
    Public リハマネ実施Ⅳ1_延_要介護3 As Integer
    Public リハマネ実施Ⅳ1_延_要介護4 As Integer
    Public リハマネ実施Ⅳ1_延_要介護5 As Integer
    Public リハマネ実施Ⅳ2_延_要介護1 As Integer
    Public リハマネ実施Ⅳ2_延_要介護2 As Integer
    Public リハマネ実施Ⅳ2_延_要介護3 As Integer
    Public リハマネ実施Ⅳ2_延_要介護4 As Integer
    Public リハマネ実施Ⅳ2_延_要介護5 As Integer
    Public 乗降介助_回数_合計 As Integer
    Public 乗降介助_回数_要介護1 As Integer
    Public 乗降介助_回数_要介護2 As Integer
    Public 乗降介助_回数_要介護3 As Integer
    Public 乗降介助_回数_要介護4 As Integer
    Public 乗降介助_回数_要介護5 As Integer
    Public 予防_回数_合計 As Integer
    Public 予防_回数_要支援1 As Integer
    Public 予防_回数_要支援2 As Integer
    Public 予防_実人数_合計 As Integer
    Public 予防_実人数_要支援1 As Integer
    Public 予防_実人数_要支援2 As Integer
    Public 予防_延べ人数_合計 As Integer
    Public 予防_延べ人数_要支援1 As Integer
    Public 予防_延べ人数_要支援2 As Integer
    Public 予防認知通所_10時間以上11時間未満 As Integer
    Public 予防認知通所_11時間以上12時間未満 As Integer
    Public 予防認知通所_12時間以上13時間未満 As Integer
    Public 予防認知通所_13時間以上14時間未満 As Integer
    Public 予防認知通所_2時間以上3時間未満 As Integer
    Public 予防認知通所_3時間以上4時間未満 As Integer
    Public 予防認知通所_4時間以上5時間未満 As Integer
    Public 予防認知通所_5時間以上6時間未満 As Integer
    Public 予防認知通所_6時間以上7時間未満 As Integer
    Public 予防認知通所_7時間以上8時間未満 As Integer
    Public 予防認知通所_8時間以上9時間未満 As Integer
    Public 予防認知通所_9時間以上10時間未満 As Integer
    Public 事業_回数 As Integer
    Public 事業_実人数 As Integer
    Public 事業_延べ人数 As Integer
    Public 介護_回数_総合計 As Integer
    Public 介護_実人数_合計 As Integer
    Public 介護_実人数_要介護1 As Integer
    Public 介護_実人数_要介護2 As Integer
    Public 介護_実人数_要介護3 As Integer
    Public 介護_実人数_要介護4 As Integer
    Public 介護_実人数_要介護5 As Integer
    Public 介護_延べ人数_合計 As Integer
    Public 介護_延べ人数_要介護1 As Integer
    Public 介護_延べ人数_要介護2 As Integer
    Public 介護_延べ人数_要介護3 As Integer
    Public 介護_延べ人数_要介護4 As Integer
    Public 介護_延べ人数_要介護5 As Integer
    Public 回数_合計_要介護1 As Integer
    Public 回数_合計_要介護2 As Integer
    Public 回数_合計_要介護3 As Integer
    Public 回数_合計_要介護4 As Integer
    Public 回数_合計_要介護5 As Integer
    Public 地域療養通所介護_3時間以上6時間未満 As Integer
    Public 地域療養通所介護_6時間以上8時間未満 As Integer
    Public 実人数_総合計 As Integer
    Public 延べ人数_総合計 As Integer
    Public 生活援助_回数_合計 As Integer
    Public 生活援助_回数_要介護1 As Integer
    Public 生活援助_回数_要介護2 As Integer
    Public 生活援助_回数_要介護3 As Integer
    Public 生活援助_回数_要介護4 As Integer
    Public 生活援助_回数_要介護5 As Integer
    Public 身体介護_回数_合計 As Integer
    Public 身体介護_回数_要介護1 As Integer
    Public 身体介護_回数_要介護2 As Integer
    Public 身体介護_回数_要介護3 As Integer
    Public 身体介護_回数_要介護4 As Integer
    Public 身体介護_回数_要介護5 As Integer
    Public 身体生活_回数_合計 As Integer
    Public 身体生活_回数_要介護1 As Integer
    Public 身体生活_回数_要介護2 As Integer
    Public 身体生活_回数_要介護3 As Integer
    Public 身体生活_回数_要介護4 As Integer
    Public 身体生活_回数_要介護5 As Integer
    Public 通所_10時間以上11時間未満 As Integer
    Public 通所_11時間以上12時間未満 As Integer
    Public 通所_12時間以上13時間未満 As Integer
    Public 通所_13時間以上14時間未満 As Integer
    Public 通所_1時間以上2時間未満 As Integer
    Public 通所_2時間以上3時間未満 As Integer
    Public 通所_3時間以上4時間未満 As Integer
    Public 通所_4時間以上5時間未満 As Integer
    Public 通所_5時間以上6時間未満 As Integer
    Public 通所_6時間以上7時間未満 As Integer
    Public 通所_7時間以上8時間未満 As Integer
    Public 通所_8時間以上9時間未満 As Integer
    Public 通所_9時間以上10時間未満 As Integer
    Public 通所予防_3時間以上4時間未満 As Integer
    Public 通所予防_4時間以上5時間未満 As Integer
    Public 通所予防_5時間以上6時間未満 As Integer
    Public 通所予防_6時間以上7時間未満 As Integer
    Public 通所予防_7時間以上 As Integer
    Public 通所事業_5時間以上7時間未満 As Integer
    Public 通所事業_5時間未満 As Integer
    Public 通所事業_7時間以上 As Integer
    Public 通所介護_10時間以上11時間未満 As Integer
    Public 通所介護_11時間以上12時間未満 As Integer
    Public 通所介護_12時間以上13時間未満 As Integer
    Public 通所介護_13時間以上14時間未満 As Integer
    Public 通所介護_3時間以上4時間未満 As Integer
    Public 通所介護_4時間以上5時間未満 As Integer
    Public 通所介護_5時間以上6時間未満 As Integer
    Public 通所介護_6時間以上7時間未満 As Integer
    Public 通所介護_7時間以上8時間未満 As Integer
    Public 通所介護_8時間以上9時間未満 As Integer
    Public 通所介護_9時間以上10時間未満 As Integer

'時間数（時間単位）
    Public サービス時間総合計 As Double
    Public 予防_時間数_合計 As Double
    Public 予防_時間数_要支援1 As Double
    Public 予防_時間数_要支援2 As Double
    Public 事業_時間数 As Double
    Public 介護_時間数_総合計 As Double
    Public 時間数_合計_要介護1 As Double
    Public 時間数_合計_要介護2 As Double
    Public 時間数_合計_要介護3 As Double
    Public 時間数_合計_要介護4 As Double
    Public 時間数_合計_要介護5 As Double
    Public 生活援助_時間数_合計 As Double
    Public 生活援助_時間数_要介護1 As Double
    Public 生活援助_時間数_要介護2 As Double
    Public 生活援助_時間数_要介護3 As Double
    Public 生活援助_時間数_要介護4 As Double
    Public 生活援助_時間数_要介護5 As Double
    Public 身体介護_時間数_合計 As Double
    Public 身体介護_時間数_要介護1 As Double
    Public 身体介護_時間数_要介護2 As Double
    Public 身体介護_時間数_要介護3 As Double
    Public 身体介護_時間数_要介護4 As Double
    Public 身体介護_時間数_要介護5 As Double
    Public 身体生活_時間数_合計 As Double
    Public 身体生活_時間数_要介護1 As Double
    Public 身体生活_時間数_要介護2 As Double
    Public 身体生活_時間数_要介護3 As Double
    Public 身体生活_時間数_要介護4 As Double
    Public 身体生活_時間数_要介護5 As Double

'割合（%、小数1桁）
    Public 乗降介助_回数割合_合計 As Double
    Public 乗降介助_回数割合_要介護1 As Double
    Public 乗降介助_回数割合_要介護2 As Double
    Public 乗降介助_回数割合_要介護3 As Double
    Public 乗降介助_回数割合_要介護4 As Double
    Public 乗降介助_回数割合_要介護5 As Double
    Public 予防_回数割合_合計 As Double
    Public 予防_回数割合_要支援1 As Double
    Public 予防_回数割合_要支援2 As Double
    Public 予防_実人数割合_合計 As Double
    Public 予防_実人数割合_要支援1 As Double
    Public 予防_実人数割合_要支援2 As Double
    Public 予防_延べ人数割合_合計 As Double
    Public 予防_延べ人数割合_要支援1 As Double
    Public 予防_延べ人数割合_要支援2 As Double
    Public 予防_時間数割合_合計 As Double
    Public 予防_時間数割合_要支援1 As Double
    Public 予防_時間数割合_要支援2 As Double
    Public 事業_回数割合 As Double
    Public 事業_実人数割合 As Double
    Public 事業_延べ人数割合 As Double
    Public 事業_時間数割合 As Double
    Public 介護_実人数割合_合計 As Double
    Public 介護_実人数割合_要介護1 As Double
    Public 介護_実人数割合_要介護2 As Double
    Public 介護_実人数割合_要介護3 As Double
    Public 介護_実人数割合_要介護4 As Double
    Public 介護_実人数割合_要介護5 As Double
    Public 介護_延べ人数割合_合計 As Double
    Public 介護_延べ人数割合_要介護1 As Double
    Public 介護_延べ人数割合_要介護2 As Double
    Public 介護_延べ人数割合_要介護3 As Double
    Public 介護_延べ人数割合_要介護4 As Double
    Public 介護_延べ人数割合_要介護5 As Double
    Public 回数割合_合計 As Double
    Public 回数割合_合計_要介護1 As Double
    Public 回数割合_合計_要介護2 As Double
    Public 回数割合_合計_要介護3 As Double
    Public 回数割合_合計_要介護4 As Double
    Public 回数割合_合計_要介護5 As Double
    Public 時間数割合_合計 As Double
    Public 時間数割合_合計_要介護1 As Double
    Public 時間数割合_合計_要介護2 As Double
    Public 時間数割合_合計_要介護3 As Double
    Public 時間数割合_合計_要介護4 As Double
    Public 時間数割合_合計_要介護5 As Double
    Public 生活援助_回数割合_合計 As Double
    Public 生活援助_回数割合_要介護1 As Double
    Public 生活援助_回数割合_要介護2 As Double
    Public 生活援助_回数割合_要介護3 As Double
    Public 生活援助_回数割合_要介護4 As Double
    Public 生活援助_回数割合_要介護5 As Double
    Public 生活援助_時間数割合_合計 As Double
    Public 生活援助_時間数割合_要介護1 As Double
    Public 生活援助_時間数割合_要介護2 As Double
    Public 生活援助_時間数割合_要介護3 As Double
    Public 生活援助_時間数割合_要介護4 As Double
    Public 生活援助_時間数割合_要介護5 As Double
    Public 身体介護_回数割合_合計 As Double
    Public 身体介護_回数割合_要介護1 As Double
    Public 身体介護_回数割合_要介護2 As Double
    Public 身体介護_回数割合_要介護3 As Double
    Public 身体介護_回数割合_要介護4 As Double
    Public 身体介護_回数割合_要介護5 As Double
    Public 身体介護_時間数割合_合計 As Double
    Public 身体介護_時間数割合_要介護1 As Double
    Public 身体介護_時間数割合_要介護2 As Double
    Public 身体介護_時間数割合_要介護3 As Double
    Public 身体介護_時間数割合_要介護4 As Double
    Public 身体介護_時間数割合_要介護5 As Double
    Public 身体生活_回数割合_合計 As Double
    Public 身体生活_回数割合_要介護1 As Double
    Public 身体生活_回数割合_要介護2 As Double
    Public 身体生活_回数割合_要介護3 As Double
    Public 身体生活_回数割合_要介護4 As Double
    Public 身体生活_回数割合_要介護5 As Double
    Public 身体生活_時間数割合_合計 As Double
    Public 身体生活_時間数割合_要介護1 As Double
    Public 身体生活_時間数割合_要介護2 As Double
    Public 身体生活_時間数割合_要介護3 As Double
    Public 身体生活_時間数割合_要介護4 As Double
    Public 身体生活_時間数割合_要介護5 As Double

'実人数を数えるための利用者（FK_利用者 をキー）
    Public Dicリハマネ実施Ⅰ_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅰ_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅰ_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅰ_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅰ_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ1_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ1_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ1_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ1_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ1_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ2_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ2_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ2_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ2_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅱ2_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ1_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ1_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ1_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ1_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ1_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ2_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ2_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ2_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ2_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅲ2_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ1_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ1_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ1_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ1_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ1_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ2_実_要介護1 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ2_実_要介護2 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ2_実_要介護3 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ2_実_要介護4 As New Dictionary(Of String, cCashRiyosya)
    Public Dicリハマネ実施Ⅳ2_実_要介護5 As New Dictionary(Of String, cCashRiyosya)
    Public Dic事業_一覧人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic事業対象者実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要介護1実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要介護2実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要介護3実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要介護4実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要介護5実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要介護_一覧人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要支援1実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要支援2実人数 As New Dictionary(Of String, cCashRiyosya)
    Public Dic要支援_一覧人数 As New Dictionary(Of String, cCashRiyosya)

'算定済み利用者
    Public 予防訪問介護Ⅰ_算定件数リスト As New List(Of cCashRiyosya)
    Public 予防訪問介護Ⅱ_算定件数リスト As New List(Of cCashRiyosya)
    Public 予防訪問介護Ⅲ_算定件数リスト As New List(Of cCashRiyosya)
    ''' <summary>
    ''' Page order: service kind, then month, then insurer number (Nothing, the all-insurer row,
    ''' first).
    ''' </summary>
    Public Function CompareTo(other As i集計データ) As Integer Implements IComparable(Of i集計データ).CompareTo
        If other Is Nothing Then Return 1
        Dim r As Integer = String.CompareOrdinal(_サービス種類, other._サービス種類)
        If r = 0 Then r = _対象年月.CompareTo(other._対象年月)
        If r = 0 Then r = String.CompareOrdinal(_保険者番号, other._保険者番号)
        Return r
    End Function

End Class
