''' <summary>
''' Reports which button closed the dialog to the caller through DialogResult: OK for btn個別 and No
''' for btn一覧.
''' </summary>
Public Class Dlg利用者請求csv
    Private Sub btn個別_Click(sender As System.Object, e As System.EventArgs) Handles btn個別.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn一覧_Click(sender As System.Object, e As System.EventArgs) Handles btn一覧.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
End Class
