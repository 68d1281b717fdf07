''' <summary>
''' A side-bar picture button: a MyPictureボタン with a coloured strip along its left edge in the
''' colour of the tab it leads to (_Myサイドボタン_ライン色, alpha _Myサイドボタン_ライン色_透明度;
''' Black means no strip).
''' </summary>
Public Class MyPictureサイドボタン
    Inherits MyPictureボタン

    Public Property _Myサイドボタン_ライン色 As Color = Color.Black
    Public Property _Myサイドボタン_ライン色_透明度 As Integer = 255

    Public Overrides Sub _MyPaintキャプション(g As Graphics, caption As String, btnStatus As FCLib.en.ボタン_表示状態, mojiColor As Color, adjLeft As Integer, adjTop As Integer, width As Integer, height As Integer, fontName As String, fontSize As Integer, fontStyle As FontStyle)
        MyBase._MyPaintキャプション(g, caption, btnStatus, mojiColor, adjLeft, adjTop, width, height, fontName, fontSize, fontStyle)
        If _Myサイドボタン_ライン色.ToArgb() = Color.Black.ToArgb() Then Exit Sub
        Dim alpha As Integer = Math.Max(0, Math.Min(255, _Myサイドボタン_ライン色_透明度))
        Using b As New SolidBrush(Color.FromArgb(alpha, _Myサイドボタン_ライン色))
            g.FillRectangle(b, 3, 4, 4, Math.Max(0, height - 8))
        End Using
    End Sub

End Class
