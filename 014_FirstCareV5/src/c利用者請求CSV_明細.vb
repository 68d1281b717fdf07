' Written from cCSV_利用者請求データ_詳細, which fills these rows and writes them as CSV lines.
Option Strict Off
Option Explicit On

''' <summary>
''' One detail record of the user-invoice CSV: a care service or its total (サービス区分 1), an
''' out-of-insurance charge (2) or a medical visiting-nursing row (3; 明細 4 detail, 5 total).
''' </summary>
Public Class c利用者請求CSV_明細
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public サービス区分 As String = ""
    Public サービス区分明細 As String = ""

    '介護保険
    Public サービス種類 As String = ""
    Public サービスコード As String = ""
    Public サービス名称 As String = ""
    Public 福祉用具貸与_商品コード As String = ""
    Public 単位 As Integer
    Public 回数 As Integer
    Public 請求単位数 As Integer
    Public 単位数単価 As Double
    Public 保険請求額 As Integer
    Public 利用者負担額 As Integer

    '保険外
    Public 保険外_サービスコード As String = ""
    Public 保険外_サービス名称 As String = ""
    Public 保険外_単価 As Integer
    Public 保険外_回数 As Integer
    Public 保険外_利用者負担額 As Integer
    Public 保険外_税区分 As String = ""

    '医療訪問看護
    Public 医療_保険者番号 As String = ""
    Public 医療_記号_番号 As String = ""
    Public 医療_保険種類 As String = ""
    Public 医療_利用者負担率 As Integer
    Public 医療_公費負担額 As Integer
    Public 医療_請求金額 As Integer
    Public 医療_サービス単価 As Integer
    Public 医療_日数または時間数 As Integer
    Public 医療_サービス金額 As Integer
End Class
