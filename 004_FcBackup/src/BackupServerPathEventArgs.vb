''' <summary>
''' Event data carrying a server path string, the type used by BackupExePathNeeded.
''' </summary>
Public Class BackupServerPathEventArgs
    Inherits EventArgs
    Public Property ServerPath As String
End Class
