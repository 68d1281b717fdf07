' Runs any command-line backup or restore before normal startup, and turns unhandled exceptions
' into a timestamped log entry, a message box and process termination.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
    Partial Friend Class MyApplication

        Protected Overrides Function OnInitialize(commandLineArgs As ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            ' Blocks on the async call; a True result means the command line was handled, so
            ' returning False cancels normal startup.
            If BackupHelper.BackupOrRestoreByCommandLine().GetAwaiter().GetResult() Then
                Return False
            End If

            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim strDateTime As String = FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))
            Dim strMsg As String = "予期せぬエラーが発生しました。終了します。" & vbCr & "詳細：" & e.Exception.Message

            FCLib.PropLog.WriteTextLog(strDateTime & " " & strMsg & vbCr & vbCr & FCLib.fc.aシステム関係.Editスタックトレース(e.Exception.StackTrace))
            ' Once the message box is dismissed, End stops the process at once.
            MsgBox(strMsg & " (" & strDateTime & ")")
            End
        End Sub
    End Class
End Namespace
