' Restores one database from a backup file the user picks, with an optional backup taken first. On
' load, the form fills the instance and database boxes, points the file dialog at the local backup
' directory and drops the "*.fcbak;" pattern when the database is not migrated to filestream. The
' execute button runs these steps in order: check that the file exists, take the backup if the box
' is checked, ask for confirmation, then restore. A file ending in ".TB_" goes to the legacy
' restore; any other file goes to the current restore. A failure or a No answer stops the
' sequence, and only a completed restore closes the form with OK.
Imports System.IO
Imports Dao.FcBackup.Backups
Imports FcBackup.Dao
Imports FcBackup.Interfaces
Imports FcBackup.Plugins

Public Class RestoreForm
    ''' <summary>
    ''' Built in the constructor from a connection factory for the given instance. It is asked about
    ''' filestream migration both on load and again at execute time.
    ''' </summary>
    Friend Overridable Property KKanriDao As KKanriDao
    Private ReadOnly domainInvoker_ As IRestoreDomainInvoker
    Private ReadOnly instanceName_ As String
    Private ReadOnly databaseName_ As String
    Public Property ForceBackupInAdvance As Boolean

    Public Sub New(ByVal domainInvoker As IRestoreDomainInvoker, ByVal instanceName As String, ByVal databaseName As String)
        Me.InitializeComponent()
        domainInvoker_ = domainInvoker
        instanceName_ = instanceName
        databaseName_ = databaseName

        ' The instance name passed here is the same one that fills every backup and restore
        ' parameter later.
        Dim factory = New ConnectionFactory(Nothing, instanceName)
        KKanriDao = New KKanriDao(factory)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        PrepareControls()
    End Sub

    Protected Sub PrepareControls()
        Dim storage = New BackupStorage()
        instanceTextBox.Text = instanceName_
        databaseTextBox.Text = databaseName_
        backupFileDialog.InitialDirectory = storage.GetLocalBackupDirectory

        ' Replace needs the exact text including the semicolon. If the filter lacks that text, the
        ' filter stays unchanged.
        If Not KKanriDao.IsMigratedToFilestream(databaseName_) Then
            backupFileDialog.Filter = backupFileDialog.Filter.Replace("*.fcbak;", "")
        End If

        ' The box starts checked, as the designer has it; ForceBackupInAdvance also locks it. It
        ' runs from OnLoad, so ForceBackupInAdvance must be set before the form is shown.
        If ForceBackupInAdvance Then
            backupCheckBox.Checked = True
            backupCheckBox.Enabled = False
        Else
            backupCheckBox.Checked = True
            backupCheckBox.Enabled = True
        End If

        ' The box is shown only when _IsDebug is true, but restores always pass its Checked value,
        ' so a hidden box still contributes its designer default.
        keepAuthCheckBox.Visible = domainInvoker_._IsDebug
    End Sub

    Protected Function ValidateToExecute() As Boolean
        ' An empty text box or a path to a directory gives False here, so both cases reach the
        ' warning.
        Dim isOK = IO.File.Exists(backupFileTextBox.Text)
        If Not isOK Then
            MessageBox.Show("バックアップファイルが正しく指定されていません。",
                            executeButton.Text,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' バックアップのダイアログを表示し非同期処理します。
    ''' </summary>
    ''' <returns>正常終了した場合true</returns>
    Protected Function ExecuteBackup() As Boolean
        Dim storage = New BackupStorage()
        Dim param_ = New BackupParameter
        param_.InstanceName = instanceName_
        param_.DatabaseName = databaseName_
        param_.BackupDirectory = storage.GetLocalBackupDirectory
        ' The default file name is built from the invoker's office number, edition string, version
        ' and trial flag, plus the fixed label in the last argument.
        param_.BackupFileName = storage.GetDefaultBackupFileName(
               domainInvoker_.FC_認証時の事業所番号,
               domainInvoker_.__Edition文字列,
               domainInvoker_.FirstCareVersion,
               domainInvoker_.Is体験版モード,
               "復旧前")
        param_.FirstCareVersion = domainInvoker_.FirstCareVersion

        Dim backup = New Backup(param_)

        Using dlg_ As New ProgressDialog()
            dlg_.TaskFunc = AddressOf backup.ExecuteFullBackupAsync
            dlg_.ShowDialog()
            ' The dialog runs TaskFunc and keeps any exception it raised. Success means no
            ' exception, and False makes the caller stop before the restore.
            Return dlg_.TaskException Is Nothing
        End Using
    End Function

    Protected Function ExecuteLegacyBackup() As Boolean
        Dim facade = New BackupRestoreFacade()
        ' No progress dialog is used here; the facade's result is returned directly.
        Return facade.ExecuteLegacyBackupForced()
    End Function

    Protected Function ExecuteRestore() As Boolean
        Dim param_ = New BackupParameter
        param_.InstanceName = instanceName_
        param_.DatabaseName = databaseName_
        param_.BackupFullPath = backupFileTextBox.Text
        param_.FirstCareVersion = domainInvoker_.FirstCareVersion

        ' This is read on the UI thread before the progress dialog opens, so Restore receives the
        ' form's context rather than a worker thread's.
        Dim currentContext = System.Threading.SynchronizationContext.Current
        Dim restore = New Restore(domainInvoker_, param_, currentContext, keepAuthCheckBox.Checked)

        Using dlg_ As New ProgressDialog()
            dlg_.TaskFunc = AddressOf restore.ExecuteRestoreAsync
            dlg_.ShowDialog()
            Return dlg_.TaskException Is Nothing
        End Using
    End Function

    Protected Function ExecuteLegacyRestore() As Boolean
        ' The path and machine name are read into locals before the dialog opens. The checkbox,
        ' however, is read inside the lambda when the task runs.
        Dim bakPath = Me.backupFileTextBox.Text
        Dim serverName = My.Computer.Name
        Using dlg_ As New ProgressDialog()
            dlg_.TaskFunc = Function(p)
                                Dim service = New LegacyRestore(serverName, instanceName_, databaseName_, keepAuthCheckBox.Checked)
                                ' The dialog's own label and progress bar are handed to
                                ' LegacyRestore, so that class drives the progress display.
                                service.DoExtRestore(bakPath, dlg_.messageLabel, dlg_.progressBar, domainInvoker_)
                                'LegacyRestore側で処理が終了しているため、完了後にここに来る時にはこのTaskは完了している。
                                ' つまり、Awaitは不要。
                                Return Task.FromResult(0)
                            End Function
            dlg_.ShowDialog()
            Return dlg_.TaskException Is Nothing
        End Using
    End Function

    Private Sub backupFileButton_Click(sender As Object, e As EventArgs) Handles backupFileButton.Click
        backupFileDialog.ShowDialog(Me)
        ' An empty file name leaves whatever path is already in the text box.
        Dim fileName_ = backupFileDialog.FileName
        If Not String.IsNullOrEmpty(fileName_) Then
            backupFileTextBox.Text = fileName_
        End If
    End Sub

    Private Sub executeButton_Click(sender As Object, e As EventArgs) Handles executeButton.Click
        ' The comparison ignores case, so "data.tb_" takes the legacy path. Any other extension,
        ' including .fcbak, uses ExecuteRestore.
        Dim isLegacyBackup = Path.GetExtension(backupFileTextBox.Text).Equals(".TB_", StringComparison.OrdinalIgnoreCase)
        If Not ValidateToExecute() Then
            Return
        End If

        If backupCheckBox.Checked Then
            ' The backup method follows the migration status at this moment: the full backup for
            ' migrated databases, the forced legacy backup otherwise.
            If KKanriDao.IsMigratedToFilestream(databaseName_) Then
                If Not ExecuteBackup() Then
                    Return
                End If
            Else
                If Not ExecuteLegacyBackup() Then
                    Return
                End If
            End If
            MessageBox.Show("バックアップが完了しました。",
                            "事前バックアップ",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        End If

        Dim message As String = "データを復旧します。よろしいですか？"
        ' Button2 (No) is the default, so pressing Enter does not start the restore.
        Dim result = MessageBox.Show(message,
                                     executeButton.Text,
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Question,
                                     MessageBoxDefaultButton.Button2)
        If result <> Windows.Forms.DialogResult.Yes Then
            Return
        End If

        If isLegacyBackup Then
            If Not ExecuteLegacyRestore() Then
                Return
            End If
        Else
            If Not ExecuteRestore() Then
                Return
            End If
        End If

        Dim doneMsg As String = "データの復旧が完了しました。"
        MessageBox.Show(doneMsg,
                        executeButton.Text,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
        ' Setting DialogResult on a modal form closes it and reports OK to whoever showed it.
        MyBase.DialogResult = DialogResult.OK
    End Sub

    Private Sub closeButton_Click(sender As Object, e As EventArgs) Handles closeButton.Click
        ' Cancel closes the form without any restore having run from this button.
        MyBase.DialogResult = DialogResult.Cancel
    End Sub
End Class
