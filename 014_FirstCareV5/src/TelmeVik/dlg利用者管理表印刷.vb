' The OK and Cancel handlers set DialogResult before closing, so the ShowDialog caller learns
' which button was pressed.
Imports FirstCareV5
Partial Public Class dlg利用者管理表印刷
    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
