''' <summary>
''' Plain record of public fields with no behaviour, pairing a user key and insurance numbers with
''' office and service details, integer totals, unit price and quantity.
''' </summary>
Public Class i利用者請求CSVデータ_簡易

    Public FK_利用者 As String
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 氏名 As String
    Public 氏名_カナ As String
    Public 事業所番号 As String
    Public 事業所名称 As String
    Public サービス種類 As String
    Public サービス種類_付帯区分 As String
    Public サービス種類名称 As String
    Public 合計金額 As Integer
    Public 保険外サービスコード As String
    Public 保険外サービス分類 As String
    Public 保険外サービス内容 As String
    Public 単価 As Integer
    Public 数量 As Integer

End Class
