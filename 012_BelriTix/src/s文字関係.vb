''' <summary>String helpers d日付関係 uses.</summary>
Friend Class s文字関係
    ''' <summary>The integer the text holds; text that is no number gives 0 (or throws when is例外 is set).</summary>
    Public Shared Function ToInt(ByVal s As String, Optional ByVal is例外 As Boolean = False) As Integer
        Dim n As Integer
        If Integer.TryParse(If(s, "").Trim, n) Then Return n
        If is例外 Then Throw New FormatException(s)
        Return 0
    End Function
End Class
