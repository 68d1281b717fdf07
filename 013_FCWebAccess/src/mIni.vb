Module mIni

    ''' <summary>
    ''' Reads one key of an INI file (Shift_JIS, "[section]" and "key=value" lines, ";" comments).
    ''' Returns the default when the file, the section or the key is missing.
    ''' </summary>
    Public Function GetIni(section As String, key As String, defaultValue As String, path As String) As String
        If Not IO.File.Exists(path) Then Return defaultValue
        Dim inSection As Boolean = False
        For Each rawLine As String In IO.File.ReadAllLines(path, System.Text.Encoding.GetEncoding("Shift_JIS"))
            Dim line As String = rawLine.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso Not line.StartsWith(";") Then
                Dim i As Integer = line.IndexOf("="c)
                If i > 0 AndAlso String.Equals(line.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return line.Substring(i + 1).Trim()
                End If
            End If
        Next
        Return defaultValue
    End Function

End Module
