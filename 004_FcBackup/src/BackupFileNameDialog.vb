' Dialog that collects a backup file name and shows the folder the backup will be saved in. On
' load, the folder comes from local backup storage when no server executable path was given.
' Otherwise it is fetched from the server through the DAO, falling back to the configured default
' when the server returns nothing. The folder button opens a picker built from the current folder
' and the server path. OK closes the dialog only for a non-empty name, and callers can check
' ContainsInvalidChar afterwards.
Partial Friend Class BackupFileNameDialog
    Private Shared ReadOnly invalidChars_ As Char() = IO.Path.GetInvalidFileNameChars()

    Friend Overridable Property BackupConfig As FcBackupConfig = FcBackupConfig.Default

    Friend Overridable Property BackupRestoreDao As BackupRestoreDao
    Private ReadOnly serverExePath_ As String

    Public ReadOnly Property FileName As String
        Get
            Return Me.fileNameTextBox.Text
        End Get
    End Property

    Public ReadOnly Property ContainsInvalidChar As Boolean
        Get
            ' IndexOfAny returns -1 when none of the characters occur, so an empty name reports
            ' False.
            Return Me.FileName.IndexOfAny(invalidChars_) >= 0
        End Get
    End Property

    Public Property CanChangeBackupDir As Boolean
        Get
            Return Me.backupDirButton.Visible
        End Get
        Set(value As Boolean)
            Me.backupDirButton.Visible = value
        End Set
    End Property


    Public Sub New(defaultFileName As String, connectionFactory As ConnectionFactory, serverExePath As String)
        InitializeComponent()

        BackupRestoreDao = New BackupRestoreDao(connectionFactory)
        serverExePath_ = serverExePath

        Me.fileNameTextBox.Text = defaultFileName
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        ' A Nothing or empty server path selects local mode.
        If String.IsNullOrEmpty(serverExePath_) Then
            '  ローカルモード
            Me.backupDirTextBox.Text = New BackupStorage().GetLocalBackupDirectory()
        Else
            ' サーバ−モードの場合、サーバー機にバックアップファイルを保存するため、パスはサーバー機側のパスを表示する。
            Me.backupDirTextBox.Text = BackupRestoreDao.GetBackupDirAsync(serverExePath_).GetAwaiter().GetResult()
            ' The server may return Nothing or an empty string, so the configured default
            ' directory is shown instead.
            If String.IsNullOrEmpty(Me.backupDirTextBox.Text) Then
                Me.backupDirTextBox.Text = FcBackupConfig.DefaultBackupDirectory
            End If
        End If

        ' Only characters with codes 33 through 127 are listed, which leaves out space and control
        ' characters that would not show in the label.
        Me.invalidCharsLabel.Text = String.Join(" ", (From c As Char In invalidChars_ Where 32 < Convert.ToInt32(c) AndAlso Convert.ToInt32(c) < 128 Select s = c.ToString()).ToArray())
    End Sub

    Private Async Sub backupDirButton_Click(sender As Object, e As EventArgs) Handles backupDirButton.Click

        Using dlg = BackupFolderDialogFactory.Create(backupDirTextBox.Text, serverExePath_)
            Dim res = dlg.ShowDialog()

            ' Cancel keeps the current folder text; any other result takes the picked path.
            If res = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            backupDirTextBox.Text = dlg.FolderPath

        End Using

    End Sub

    Private Sub okButton_Click(sender As Object, e As EventArgs) Handles okButton.Click
        ' Invalid characters are not checked here, so only an empty name blocks closing; setting
        ' DialogResult closes the modal form.
        If String.IsNullOrEmpty(Me.fileNameTextBox.Text) Then
            MsgBox("ファイル名を入力してください。")
            Me.fileNameTextBox.Focus()
        Else
            DialogResult = DialogResult.OK
        End If
    End Sub

End Class
