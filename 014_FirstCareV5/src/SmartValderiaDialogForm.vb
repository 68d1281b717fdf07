' Written from its caller (SmartValderiaForm asks with it before the registration tool is started).
''' <summary>The confirmation before the application form (the registration tool) is started: OK starts it.</summary>
Public Class SmartValderiaDialogForm

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
