' Adds dialog-driven restore and legacy-format backup to BackupClient. The shared constructor
' configures logging from an embedded resource, unless logging is already configured. Legacy
' backup runs LegacyBackup.DoExtBackup inside a cancellable progress dialog. It reports failure
' for an exception or a False result and flags cancellation separately, while the silent variant
' calls DoExtBackup directly with no dialog.
Imports System.Windows.Forms
Imports FCLib

Partial Public Class BackupRestoreFacade
    Inherits BackupClient

    Shared Sub New()
        If Not LoggerHelper.Instance.Configured Then
            LoggerHelper.Instance.ConfigureByText(My.Resources.FcBackup_Log4net)
        End If
    End Sub

    ''' <summary>
    ''' Defaults to the shared instance, which the shared constructor has already configured.
    ''' </summary>
    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance

    ''' <summary>
    ''' 復旧画面を表示する
    ''' </summary>
    Public Overridable Function ShowRestoreDialog(domainInvoker As IRestoreDomainInvoker, instanceName As String, databaseName As String, forceBackup As Boolean) As Boolean
        LoggerHelper.WriteInfo("復旧画面を表示します。")
        Dim result As Boolean = False
        Using dlg = New RestoreForm(domainInvoker, instanceName, databaseName)
            dlg.ForceBackupInAdvance = forceBackup
            Dim diagResult = dlg.ShowDialog
            ' True only when the restore form closed with OK.
            result = (diagResult = DialogResult.OK)
        End Using
        LoggerHelper.WriteInfo("復旧画面が閉じられました。")
        Return result
    End Function

    Public Overridable Function ExecuteLegacyBackup(backupFullPath As String) As Boolean
        ' The literal Nothing for the ByRef flag discards the cancel status. Passing False for
        ' excludeOldBinary means True goes as DoExtBackup's final argument.
        Return ExecuteLegacyBackup(backupFullPath, False, Nothing)
    End Function

    ''' <returns>処理に成功した場合はtrue</returns>
    Public Overridable Function ExecuteLegacyBackup(backupFullPath As String, excludeOldBinary As Boolean, ByRef isCancelled As Boolean) As Boolean
        Dim result As Boolean

        Dim progressDialog As ProgressDialog = New ProgressDialog()
        Try
            progressDialog.SupportsCancel = True
            progressDialog.TaskFunc = Async Function(progress)
                                          Await Task.Run(
                                              Sub()
                                                  ' result is written on the worker thread and read
                                                  ' only after the modal dialog returns.
                                                  result = (New LegacyBackup).DoExtBackup(backupFullPath, Nothing, Nothing, AddressOf progressDialog.CancellationPending, Not excludeOldBinary)
                                              End Sub, progressDialog.CancellationToken)
                                      End Function
            progressDialog.ShowDialog()

            If progressDialog.TaskException IsNot Nothing Then
                Return False
            End If
            If result = False Then
                ' A False result while cancellation is pending is reported as a cancel rather than
                ' a plain failure.
                If progressDialog.CancellationPending() Then isCancelled = True
                Return False
            End If

            Return True

        Finally
            If progressDialog IsNot Nothing Then progressDialog.Dispose()
        End Try
    End Function

    Public Overridable Function ExecuteLegacyBackupSilent(backupFullPath As String) As Boolean

        ' Runs on the calling thread with a cancellation check that always returns False.
        Return (New LegacyBackup).DoExtBackup(backupFullPath, Nothing, Nothing, Function() False)
    End Function

    Public Overridable Function ExecuteLegacyBackupForced() As Boolean
        Return ExecuteLegacyBackup(LegacyBackup.Get復旧前の強制バックアップパス())
    End Function

End Class
