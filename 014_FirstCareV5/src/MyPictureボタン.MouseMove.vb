Partial Public Class MyPictureボタン

    ''' <summary>
    ''' The pointer over the button: a button at rest shows its focus image, and the tool tip is shown
    ''' beside the pointer (MouseLeave puts both back). Moves to the same point are ignored.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If mOldXY = e.Location Then Exit Sub
        mOldXY = e.Location
        If _Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常 Then
            _Myボタン現在状態 = FCLib.en.ボタン_表示状態.フォーカス
        End If
        If Not String.IsNullOrEmpty(mToolTip) Then
            Me.ToolTip1.Show(mToolTip, Me, e.X + 12, e.Y + 18, 3000)
        End If
    End Sub

End Class
