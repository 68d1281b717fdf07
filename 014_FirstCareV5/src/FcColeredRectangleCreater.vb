''' <summary>
''' Strokes a rectangle outline on the caller's Graphics with a fixed-colour, two-pixel pen, keeping
''' no state between calls.
''' </summary>
Public Class FcColeredRectangleCreater
    ''' <summary>
    ''' RadGridViewの列を押し出し使われて見えなくなった列の代わりの色付き四角を生成
    ''' </summary>
    ''' <param name="g"></param>
    ''' <param name="rect"></param>
    Public Shared Sub Draw(g As Graphics, rect As Rectangle)
        Dim myPen = New Pen(Color.FromArgb(61, 123, 173), 2)
        g.DrawRectangle(myPen, rect)
        ' The pen holds a GDI+ resource, so it is released as soon as the outline is drawn.
        myPen.Dispose()
    End Sub
End Class
