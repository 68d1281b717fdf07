''' <summary>
''' Class that subscribes to click events of PictureBox1 through a Handles clause.
''' </summary>
Public Class f維持管理_TOP画面
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
