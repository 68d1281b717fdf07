''' <summary>
''' Pairs an image to print with a flag saying it must not be disposed.
''' </summary>
Public Class c印刷_Imageデータ
    Public ImageData As System.Drawing.Image
    Public IsDispose禁止 As Boolean

    Public Sub New(img As System.Drawing.Image, isDispose禁止 As Boolean)
        Me.ImageData = img
        Me.IsDispose禁止 = isDispose禁止
    End Sub


End Class
