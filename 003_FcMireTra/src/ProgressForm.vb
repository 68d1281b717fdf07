''' <summary>The progress form of a backup run: 004's ProgressDialog runs the work when it is shown.</summary>
Friend Class ProgressForm
    Inherits FcBackup.ProgressDialog

    ''' <summary>Shows the form until <paramref name="work"/> ends; its exception is thrown to the caller.</summary>
    Public Sub InitializeAndShow(work As Func(Of IProgress(Of BackupProgressReport), Task))
        Text = "あずけてねっと"
        TaskFunc = work
        ShowDialog()
        If TaskException IsNot Nothing Then Throw TaskException
    End Sub
End Class
