' Handles the folder-picker button: the chosen folder must be confirmed, non-empty, accessible
' according to FileService and not the C drive root before it reaches the text box and the saved
' BackupConfig.
Partial Friend Class BackupFileNameDialog

    Private Sub backupDirSelectButton_Click(sender As Object, e As EventArgs) Handles backupDirSelectButton.Click
        ' Seeding SelectedPath with the current text opens the picker at the folder already shown.
        Me.backupDirDialog.SelectedPath = Me.backupDirTextBox.Text
        If Me.backupDirDialog.ShowDialog(Me) <> DialogResult.OK Then Return
        ' Only a confirmed selection continues; an empty path also stops here.
        If String.IsNullOrEmpty(Me.backupDirDialog.SelectedPath) Then Return

        ' 書き込み権限を確認
        Dim isWritable = New FileService().DirectoryExistsAndHasAuthority(Me.backupDirDialog.SelectedPath)
        ' Each rejected folder shows an error titled with the label's text and leaves the text box
        ' and BackupConfig unchanged.
        If Not isWritable Then
            MessageBox.Show(
              "フォルダにアクセス権限が不足しています。",
              Me.backupDirLabel.Text,
              MessageBoxButtons.OK,
              MessageBoxIcon.Error)
            Return
        End If

        ' Cドライブ直下は指定できなくする。
        If String.Equals(Me.backupDirDialog.SelectedPath, "C:\", StringComparison.OrdinalIgnoreCase) Then
            MessageBox.Show(
              "Cドライブ直下は指定できません。",
              Me.backupDirLabel.Text,
              MessageBoxButtons.OK,
              MessageBoxIcon.Error)
            Return
        End If

        ' 選択されたフォルダを設定
        If Me.backupDirTextBox.Text <> Me.backupDirDialog.SelectedPath Then
            Me.backupDirTextBox.Text = Me.backupDirDialog.SelectedPath
        End If
        ' Reached only after both checks pass.
        Me.BackupConfig.BackupDir = Me.backupDirDialog.SelectedPath
        ' The choice is saved as soon as it is picked.
        Me.BackupConfig.Save()
    End Sub
End Class
