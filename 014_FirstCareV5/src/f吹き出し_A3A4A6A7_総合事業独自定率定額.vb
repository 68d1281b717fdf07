' Partial class part adding one click-style handler whose body is empty.
Partial Public Class f吹き出し_A3A4A6A7_総合事業独自定率定額

    ''' <summary>
    ''' No Handles clause here, so nothing in this file attaches it.
    ''' </summary>
    Private Sub base背景_Click(sender As Object, e As EventArgs)

    End Sub
End Class
