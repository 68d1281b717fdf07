''' <summary>One user of the last print: who, which form and month, and the page the user starts on.</summary>
Public Class c利用者リスト
    Public PK_Key As String = ""
    Public 利用者氏名 As String = ""
    Public フリガナ As String = ""
    Public 証記載保険者番号 As String = ""
    Public 被保険者番号 As String = ""
    Public 年月 As String = ""
    Public 交換情報識別番号 As String = ""
    Public 様式 As String = ""
    Public 給付管理請求区分 As String = ""
    Public ページ As Integer
End Class
