''' <summary>
''' The trace log of FCWebAccess. Standard output carries only the result line (ReturnWriteLine), so every
''' message, SQL text and exception goes to Log\FCWebAccess_yyyyMMdd.log beside the exe.
''' </summary>
Public Module logger

    Private ReadOnly lockObject As New Object

    ''' <param name="msg">The message.</param>
    ''' <param name="ex">An exception to write after it, or Nothing.</param>
    ''' <param name="テーブル名">The table a SQL text is for, or "".</param>
    ''' <param name="IsSQL">True when msg is a SQL text.</param>
    Public Sub WriteTraceLog(msg As String, ex As Exception, テーブル名 As String, IsSQL As Boolean)
        Dim line As String = Now.ToString("yyyy/MM/dd HH:mm:ss.fff") & " " &
            If(IsSQL, "[SQL" & If(テーブル名 = "", "", ":" & テーブル名) & "] ", "") & msg
        If ex IsNot Nothing Then line &= vbCrLf & ex.ToString
        Try
            Dim folder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Log")
            IO.Directory.CreateDirectory(folder)
            SyncLock lockObject
                IO.File.AppendAllText(IO.Path.Combine(folder, "FCWebAccess_" & Now.ToString("yyyyMMdd") & ".log"),
                                      line & vbCrLf, System.Text.Encoding.UTF8)
            End SyncLock
        Catch writeError As Exception
            Debug.WriteLine(line)
        End Try
    End Sub

End Module
