' Written from cCSV_利用者請求データ_詳細, which fills these rows and writes them as CSV lines.
Option Strict Off
Option Explicit On

''' <summary>One of the four out-of-insurance tax breakdown records (サービス区分 10), from 201910.</summary>
Public Class c利用者請求CSV_保険外税別対象額
    Public 保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public サービス区分 As String = ""
    Public サービス区分明細 As String = ""
    Public 対象額名称 As String = ""
    Public 合計_税別対象額 As Integer
    Public 消費税名称 As String = ""
    ''' <summary>Nothing (a blank column) for the kinds without tax.</summary>
    Public 合計_税別消費税額 As Integer?
End Class
