Partial Public Class c請求_月単位情報

    ''' <summary>
    ''' 自費_優先_指定事業所番号 holds one office entry a line (CR LF), line n for priority n, as the
    ''' 自費優先数拡張 maintenance batch stores it. This sets the line of one priority (from 1), adding
    ''' empty lines before it as needed.
    ''' </summary>
    Public Sub Set自費_優先_指定事業所番号(ByVal i優先順位 As Integer, ByVal i事業所情報 As String)
        Dim lines As New List(Of String)
        If "" <> 自費_優先_指定事業所番号 Then lines.AddRange(Split(自費_優先_指定事業所番号, vbCrLf))
        Do While lines.Count < i優先順位
            lines.Add("")
        Loop
        lines(i優先順位 - 1) = i事業所情報
        自費_優先_指定事業所番号 = String.Join(vbCrLf, lines)
    End Sub

    Public Function Get自費_優先_指定事業所番号Array() As String()
        Return Get自費_優先_指定事業所番号Array(自費_優先_指定事業所番号)
    End Function

    ''' <summary>
    ''' The entries of the field's text in priority order. Lines left empty, or holding only the
    ''' separators ("," or "&amp;c_") after a deletion, are skipped.
    ''' </summary>
    Public Shared Function Get自費_優先_指定事業所番号Array(ByVal i自費_優先_指定事業所番号 As String) As String()
        Dim ret As New List(Of String)
        For Each line As String In Split(i自費_優先_指定事業所番号 & "", vbCrLf)
            If "" <> Trim(Replace(Replace(line, "&c_", ""), ",", "")) Then ret.Add(line)
        Next
        Return ret.ToArray()
    End Function
End Class
