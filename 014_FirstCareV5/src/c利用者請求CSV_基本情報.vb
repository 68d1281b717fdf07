' Written from cCSV_利用者請求データ_詳細, which fills these rows and writes them as CSV lines.
Option Strict Off
Option Explicit On

''' <summary>The basic record (サービス区分 0) of one user in the user-invoice CSV.</summary>
Public Class c利用者請求CSV_基本情報
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public サービス区分 As String = ""
    Public サービス区分明細 As String = ""
    Public 利用者名 As String = ""
    Public 利用者名フリガナ As String = ""
    Public 請求書送付先宛名 As String = ""
    Public 請求書送付先郵便番号 As String = ""
    Public 請求書送付先住所 As String = ""
    Public 事業所番号 As String = ""
    Public 事業所名 As String = ""
    Public 事業所電話番号 As String = ""
    Public 事業所住所 As String = ""
    Public 居宅介護支援事業所番号 As String = ""
    Public 居宅介護支援事業所名称 As String = ""
    ''' <summary>With medical visiting nursing, the two medical columns are appended.</summary>
    Public Is医療訪問看護 As Boolean = False
    Public 医療_保険者番号 As String = ""
    Public 医療_記号_番号 As String = ""
End Class
