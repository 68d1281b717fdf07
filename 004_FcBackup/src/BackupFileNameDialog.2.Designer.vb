Partial Class BackupFileNameDialog

    Friend WithEvents backupFileNameTextBox As TextBox
    Friend WithEvents backupDirSelectButton As Button
    Friend WithEvents backupFileNameLabel As Label
    Friend WithEvents cancelDialogButton As Button
End Class
