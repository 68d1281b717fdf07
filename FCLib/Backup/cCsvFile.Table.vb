' FCLib's: the table files (.TBL) of 004's legacy backup, written by LegacyBackup and read back by LegacyRestore.
Imports System.IO

Partial Public Class cCsvFile

    ''' <summary>
    ''' Writes the rows the cAdo has read (GetRs) to fileName, whose {0} is the table name: the column names on the
    ''' first line, then one line per row, each written as it is read (Shift_JIS CSV). Binary columns are written
    ''' in Base64. The label shows the table and the bar counts the rows. False when the file can't be written.
    ''' </summary>
    Public Shared Function WriteAll_NoBuffering(ByVal ado As cAdo, ByVal columns As String(), ByVal fileName As String, ByVal tableName As String,
                                                ByVal recordCount As Integer, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        Dim binary = BinaryColumns(ado, tableName, columns)
        Try
            Using w As New CsvWriter(String.Format(fileName, tableName), False)
                For Each c In columns
                    w.WriteField(c)
                Next
                w.WriteLine()
                Dim n As Integer = 0
                While Not ado.EOF
                    For Each c In columns
                        If binary.Contains(c) Then
                            Dim b = ado.GetBytes(c)
                            w.WriteField(If(b Is Nothing, "", Convert.ToBase64String(b)))
                        Else
                            w.WriteField(ado.GetString(c))
                        End If
                    Next
                    w.WriteLine()
                    ado.MoveNext()
                    n += 1
                    If pbar IsNot Nothing AndAlso n <= pbar.Maximum Then pbar.Value = n
                    If lblMsg IsNot Nothing AndAlso n Mod 1000 = 0 Then
                        lblMsg.Text = String.Format("{0}を書き込んでいます... ({1}/{2})", tableName, n, recordCount)
                        lblMsg.Refresh()
                    End If
                End While
            End Using
            Return True
        Catch ex As IOException
            MsgBox("ファイルの書き込みに失敗しました：" & fileName & vbCr & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The columns of the table that hold binary data (their values go through Base64 in the table file).
    ''' </summary>
    Public Shared Function BinaryColumns(ByVal ado As cAdo, ByVal tableName As String, ByVal columns As String()) As HashSet(Of String)
        Dim r As New HashSet(Of String)
        For Each c In columns
            Dim name As String = c, type As String = "", length As Integer
            ado.GetColInf(tableName, 0, name, type, length)
            If type.Contains("binary") OrElse type.Contains("image") OrElse type.Contains("blob") Then r.Add(c)
        Next
        Return r
    End Function
End Class
