''' <summary>
''' Runs an outside program (bcp) and hands back its exit code and console text.
''' </summary>
Public Class ProcessService

    Public Class ProcessResult
        Public Property ExitCode As Integer
        Public Property OutputData As String
        Public Property ErrorData As String
    End Class

    Public Overridable Function ExecuteAsync(fileName As String, arguments As String) As Task(Of ProcessResult)
        Return Task.Run(
            Function()
                Dim info As New ProcessStartInfo(fileName, arguments) With {
                    .UseShellExecute = False, .CreateNoWindow = True,
                    .RedirectStandardOutput = True, .RedirectStandardError = True}
                Using p = Process.Start(info)
                    Dim errorTask = p.StandardError.ReadToEndAsync()
                    Dim output = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    Return New ProcessResult With {.ExitCode = p.ExitCode, .OutputData = output, .ErrorData = errorTask.Result}
                End Using
            End Function)
    End Function
End Class
