' Written from cCSV_利用者請求データ_詳細, which fills these rows and writes them as CSV lines.
Option Strict Off
Option Explicit On

''' <summary>The totals record (サービス区分 9) of one user in the user-invoice CSV.</summary>
Public Class c利用者請求CSV_集計情報
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public サービス区分 As String = ""
    Public サービス区分明細 As String = ""
    Public 負担額減額 As Integer
    Public 公費負担額 As Integer
    Public 公費本人負担額 As Integer
    Public 合計_利用者負担額 As Integer
    Public 請求日 As Date
    Public 請求領収額 As Integer
    Public 領収額内_医療費控除金額 As Integer
    Public 合計_消費税額 As Integer

    ''' <summary>With medical visiting nursing, the four medical columns are appended.</summary>
    Public Is医療訪問看護 As Boolean = False
    Public 医療_保険者番号 As String = ""
    Public 医療_記号_番号 As String = ""
    Public 医療_公費負担額 As Integer
    Public 医療_公費本人負担額 As Integer
End Class
