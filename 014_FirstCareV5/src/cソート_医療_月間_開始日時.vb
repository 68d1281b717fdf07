' Written from c医療_請求_利用者情報.医療_月間スケジュール_月情報等設定, which sorts the month's visits with it before numbering them per day and week.
Option Strict Off
Option Explicit On

''' <summary>Orders medical visits by start date-time; Nothing first, equal times keep no particular order.</summary>
Public Class cソート_医療_月間_開始日時
    Implements IComparer(Of c医療_月間DB_データ)

    Public Function Compare(ByVal x As c医療_月間DB_データ, ByVal y As c医療_月間DB_データ) As Integer Implements IComparer(Of c医療_月間DB_データ).Compare
        If x Is Nothing AndAlso y Is Nothing Then Return 0
        If x Is Nothing Then Return -1
        If y Is Nothing Then Return 1
        Return Date.Compare(x.サービス開始日時, y.サービス開始日時)
    End Function
End Class
