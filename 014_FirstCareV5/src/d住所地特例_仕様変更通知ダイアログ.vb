''' <summary>
''' Closes the window when its OK button is clicked; it has no other behavior.
''' </summary>
Public Class d住所地特例_仕様変更通知ダイアログ

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
