' Written from its one caller (014's MentenanceBatch文例_V4以前のTBL名からV5移行のTBL名に変換): maps a table name of an
' older version to the name the given version uses. No file holds the V4-to-V5 table list, so the map is read from
' ConvertTableName_V<version>.txt beside the program (one "old<TAB>new" per line); without it nothing is renamed.
Public Class ConvertTableName
    Private ReadOnly map_ As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(version As Integer)
        Dim path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConvertTableName_V" & version & ".txt")
        If Not IO.File.Exists(path) Then Exit Sub
        For Each line In IO.File.ReadAllLines(path)
            Dim cols = line.Split(ControlChars.Tab)
            If cols.Length >= 2 AndAlso cols(0) <> "" Then map_(cols(0).Trim()) = cols(1).Trim()
        Next
    End Sub

    ''' <summary>The new name of an old table, or "" when the name is not an old one.</summary>
    Public Function f_Find_FromOld(oldName As String) As String
        Dim newName As String = Nothing
        If oldName IsNot Nothing AndAlso map_.TryGetValue(oldName, newName) Then Return newName
        Return ""
    End Function
End Class
