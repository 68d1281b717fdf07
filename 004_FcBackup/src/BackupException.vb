''' <summary>
''' Message-only exception, and its Friend constructor lets only this assembly create one.
''' </summary>
Public Class BackupException
    Inherits Exception

    Friend Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
