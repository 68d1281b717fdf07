''' <summary>
''' Gates administrator mode. OK closes with DialogResult.OK only when the password matches a fixed
''' literal; otherwise it shows an error and stays open. Cancel closes with Cancel.
''' </summary>
Public Class dlg管理者モード_ログイン

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If PasswordTextBox.Text <> "!""###" Then
            MsgBox("パスワードが違います。")
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg管理者モード_ログイン_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PasswordTextBox.Focus()
    End Sub
End Class
