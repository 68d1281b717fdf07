''' <summary>
''' バックアップ先フォルダの選択画面を作る。サーバーモードでもフォルダはサーバー機側のパスで指定する。
''' </summary>
Friend Class BackupFolderDialogFactory
    Public Shared Function Create(folderPath As String, serverExePath As String) As BackupFolderDialog
        Return New BackupFolderDialog With {.FolderPath = folderPath}
    End Function
End Class

Friend Class BackupFolderDialog
    Implements IDisposable
    Private ReadOnly dialog_ As New FolderBrowserDialog With {.Description = "バックアップデータの格納先フォルダを選択してください。"}

    Public Property FolderPath As String

    Public Function ShowDialog() As DialogResult
        dialog_.SelectedPath = FolderPath
        Dim result = dialog_.ShowDialog()
        If result = DialogResult.OK Then FolderPath = dialog_.SelectedPath
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        dialog_.Dispose()
    End Sub
End Class
