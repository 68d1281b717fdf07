Imports System.Data.Common

Partial Public Class cAdo

  ''' <summary>
  ''' Runs a statement that returns no rows with its parameters (@name in the text; Nothing for none).
  ''' isWriteLog also writes the statement to the text log; isNoTimeout lets a long statement (a bulk
  ''' insert or update) run without the command timeout. ExecCmd後の処理件数 holds the rows it touched.
  ''' </summary>
  Public Function ExecCmd(ByVal sql As String, ByVal isErrorPrint As Boolean, ByVal isWriteLog As Boolean, ByVal isNoTimeout As Boolean, ByVal parameters As IEnumerable(Of DbParameter)) As Integer
    Try
      Using cmd As DbCommand = NewCommand(sql)
        If isNoTimeout Then cmd.CommandTimeout = 0
        If parameters IsNot Nothing Then
          For Each p As DbParameter In parameters
            AddParameter(cmd, p.ParameterName, p.Value)
          Next
        End If
        If isWriteLog Then PropLog.WriteTextLog("ExecCmd: " & sql)
        ExecCmd後の処理件数 = cmd.ExecuteNonQuery()
      End Using
    Catch ex As Exception
      If isErrorPrint Then Debug.Print("ExecCmd: " & ex.Message & vbCrLf & sql)
      Throw
    End Try
    Return ExecCmd後の処理件数
  End Function

End Class
