''' <summary>One row of the list of forms loaded: a group of records of one office, form and month.</summary>
Public Class c様式リスト
    Public 交換情報識別番号 As String = ""
    Public 事業所番号 As String = ""
    Public 事業所番号_表示用 As String = ""
    Public 様式番号 As String = ""
    Public 年月 As String = ""
    Public 件数 As Integer

    Private m年月_表示用 As String = ""
    ''' <summary>The month as listed: the one set (the submission month of a summary sheet), else 年月 (YYYYMM) as YYYY/MM.</summary>
    Public Property 年月_表示用 As String
        Get
            If m年月_表示用 <> "" Then Return m年月_表示用
            If Len(年月) = 6 Then Return Left(年月, 4) & "/" & Mid(年月, 5, 2)
            Return 年月
        End Get
        Set(value As String)
            m年月_表示用 = value
        End Set
    End Property
End Class
