Imports System.IO
Imports System.Text

''' <summary>
''' An INI file ([section] and key=value lines) read and written the way the program writes its INI
''' files (the system's default encoding). Section and key names compare without case; a missing key
''' reads as "". PutString rewrites the file keeping its other lines.
''' </summary>
Public Class cIniFile
    Public ReadOnly Property FileName As String
    Private ReadOnly mLines As New List(Of String)

    Public Sub New(ByVal fileName As String)
        Me.FileName = fileName
        Reload()
    End Sub

    Public Sub Reload()
        SyncLock mLines
            mLines.Clear()
            If File.Exists(FileName) Then mLines.AddRange(File.ReadAllLines(FileName, Encoding.Default))
        End SyncLock
    End Sub

    Private Shared Function SectionOf(ByVal line As String) As String
        Dim t As String = line.Trim()
        If t.StartsWith("[") AndAlso t.EndsWith("]") Then Return t.Substring(1, t.Length - 2).Trim()
        Return Nothing
    End Function

    ' Index of the key's line in the section, or -1; sectionEnd is where a new key of the section goes (-1 when no section).
    Private Function Find(ByVal section As String, ByVal key As String, ByRef sectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        sectionEnd = -1
        For i As Integer = 0 To mLines.Count - 1
            Dim s As String = SectionOf(mLines(i))
            If s IsNot Nothing Then
                inSection = String.Equals(s, section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
                Continue For
            End If
            If Not inSection Then Continue For
            If mLines(i).Trim() <> "" Then sectionEnd = i + 1
            Dim p As Integer = mLines(i).IndexOf("="c)
            If p > 0 AndAlso String.Equals(mLines(i).Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Public Function GetString(ByVal section As String, ByVal key As String) As String
        SyncLock mLines
            Dim e As Integer
            Dim i As Integer = Find(section, key, e)
            If i < 0 Then Return ""
            Return mLines(i).Substring(mLines(i).IndexOf("="c) + 1).Trim()
        End SyncLock
    End Function

    Public Sub PutString(ByVal section As String, ByVal key As String, ByVal value As String)
        SyncLock mLines
            Dim e As Integer
            Dim i As Integer = Find(section, key, e)
            Dim line As String = key & "=" & value
            If i >= 0 Then
                mLines(i) = line
            ElseIf e >= 0 Then
                mLines.Insert(e, line)
            Else
                mLines.Add("[" & section & "]")
                mLines.Add(line)
            End If
            Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(FileName))
            If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            File.WriteAllLines(FileName, mLines, Encoding.Default)
        End SyncLock
    End Sub
End Class
