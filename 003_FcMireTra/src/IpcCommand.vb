''' <summary>The arguments with which FcMireTra_Server.exe is told to open its backup-failure form.</summary>
Friend NotInheritable Class IpcCommand
    Public Const Key As String = "ipc"
    Public Const Value As String = "FcMireTra"
    Public Const OpenBackupFailureForm As String = "OpenBackupFailureForm"
End Class
