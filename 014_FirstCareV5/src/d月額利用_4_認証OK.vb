''' <summary>
''' Dialog that closes with DialogResult.OK when OK is clicked. Its cancel routine sets
''' DialogResult.Cancel and closes.
''' </summary>
Public Class d月額利用_4_認証OK
    ' Form 上で OK がクリックされた場合

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' Form 上で Cancel がクリックされた場合
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
