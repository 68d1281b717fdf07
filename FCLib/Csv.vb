Imports System.IO
Imports System.Text

''' <summary>
''' Writes a CSV file field by field: WriteField adds a field to the current line (quoted when it holds
''' a comma, quote or line break; quotes doubled), WriteLine ends the line. Shift_JIS, CR LF.
''' </summary>
Public Class CsvWriter
    Implements IDisposable
    Private ReadOnly mWriter As StreamWriter
    Private mFieldCount As Integer = 0
    ''' <summary>How dates are written.</summary>
    Public Property DefaultDateFormat As String = "yyyy/MM/dd HH:mm:ss"

    Public Sub New(ByVal fileName As String, ByVal append As Boolean)
        mWriter = New StreamWriter(fileName, append, Encoding.GetEncoding(932))
        mWriter.NewLine = vbCrLf
    End Sub

    Public Shared Function Quote(ByVal s As String) As String
        If s Is Nothing Then Return ""
        If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & s.Replace("""", """""") & """"
        Return s
    End Function

    Public Sub WriteField(ByVal value As Object)
        Dim s As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then
            s = ""
        ElseIf TypeOf value Is Date Then
            s = CDate(value).ToString(DefaultDateFormat)
        Else
            s = value.ToString()
        End If
        If mFieldCount > 0 Then mWriter.Write(","c)
        mWriter.Write(Quote(s))
        mFieldCount += 1
    End Sub

    Public Sub WriteLine()
        mWriter.WriteLine()
        mFieldCount = 0
    End Sub

    Public Sub Flush()
        mWriter.Flush()
    End Sub
    Public Sub Close()
        mWriter.Close()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        mWriter.Dispose()
    End Sub
End Class

''' <summary>Whole CSV/text files: lines written at once, or read back into rows of fields (Shift_JIS).</summary>
Partial Public Class cCsvFile
    ''' <summary>Writes the lines (CR LF after each); False, with the reason shown, when the file cannot be written.</summary>
    Public Shared Function WriteAll(ByVal lines As IEnumerable(Of String), ByVal fileName As String, ByVal enc As Encoding) As Boolean
        Try
            Using w As New StreamWriter(fileName, False, If(enc, Encoding.GetEncoding(932)))
                w.NewLine = vbCrLf
                For Each l As String In lines
                    If l IsNot Nothing Then w.WriteLine(l)
                Next
            End Using
            Return True
        Catch ex As IOException
            MsgBox("ファイルの書き込みに失敗しました：" & fileName & vbCr & ex.Message)
            Return False
        Catch ex As UnauthorizedAccessException
            MsgBox("ファイルの書き込みに失敗しました：" & fileName & vbCr & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Reads a CSV file into rows of fields (quoted fields may hold commas, doubled quotes and line breaks); is空行除く skips empty lines.</summary>
    Public Shared Function ReadAll(ByVal fileName As String, ByRef rows As List(Of List(Of String)), Optional ByVal is空行除く As Boolean = True) As Boolean
        rows = New List(Of List(Of String))
        If Not File.Exists(fileName) Then Return False
        Dim text As String = File.ReadAllText(fileName, Encoding.GetEncoding(932))
        Dim row As New List(Of String)
        Dim field As New StringBuilder
        Dim inQuote As Boolean = False
        Dim i As Integer = 0
        While i < text.Length
            Dim c As Char = text(i)
            If inQuote Then
                If c = """"c Then
                    If i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                        field.Append(""""c) : i += 1
                    Else
                        inQuote = False
                    End If
                Else
                    field.Append(c)
                End If
            ElseIf c = """"c Then
                inQuote = True
            ElseIf c = ","c Then
                row.Add(field.ToString()) : field.Clear()
            ElseIf c = ControlChars.Cr OrElse c = ControlChars.Lf Then
                If c = ControlChars.Cr AndAlso i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then i += 1
                row.Add(field.ToString()) : field.Clear()
                If Not (is空行除く AndAlso row.Count = 1 AndAlso row(0) = "") Then rows.Add(row)
                row = New List(Of String)
            Else
                field.Append(c)
            End If
            i += 1
        End While
        If field.Length > 0 OrElse row.Count > 0 Then
            row.Add(field.ToString())
            rows.Add(row)
        End If
        Return True
    End Function
End Class
