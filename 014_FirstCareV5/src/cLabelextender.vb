''' <summary>
''' A speech-balloon label: a rounded box (Radius / CornerRadius) shaded from BackColor to
''' GradientEndColor over Depth pixels, a light edge in HilightColor and a tail of TailLength on the
''' left (none with LeftImageOff). With ResizeRootFont the text is drawn at RootFontSize points.
''' </summary>
Public Class cLabelextender
    Inherits System.Windows.Forms.Label

    Public Property CornerRadius As Integer = 4
    Public Property Radius As Integer = 10
    Public Property Depth As Integer = 10
    Public Property GradientEndColor As Color = Color.Black
    Public Property HilightColor As Color = Color.White
    Public Property LeftImageOff As Boolean
    Public Property TailLength As Integer = 7
    Public Property ResizeRootFont As Boolean
    Public Property RootFontSize As Single = 12

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim tail As Integer = If(LeftImageOff, 0, Math.Max(0, TailLength))
        Dim r As New Rectangle(tail, 0, Math.Max(1, Width - tail - 1), Math.Max(1, Height - 1))
        Dim d As Integer = Math.Max(1, Math.Min(Math.Max(Radius, CornerRadius) * 2, Math.Min(r.Width, r.Height)))
        Using path As New Drawing2D.GraphicsPath()
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            If tail > 0 Then
                Dim cy As Integer = r.Y + r.Height \ 2
                path.AddPolygon(New Point() {New Point(0, cy), New Point(r.X + 1, cy - 4), New Point(r.X + 1, cy + 4)})
            End If
            Dim shade As Color = Blend(BackColor, GradientEndColor, Math.Min(100, Math.Max(0, Depth)) / 100.0!)
            Using b As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Math.Max(1, Width), Math.Max(1, Height)), BackColor, shade, Drawing2D.LinearGradientMode.Vertical)
                g.FillPath(b, path)
            End Using
            Using p As New Pen(HilightColor)
                g.DrawPath(p, path)
            End Using
        End Using
        Using f As Font = If(ResizeRootFont, New Font(Font.FontFamily, RootFontSize, Font.Style), CType(Font.Clone(), Font))
            TextRenderer.DrawText(g, Text, f, r, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Using
    End Sub

    Private Shared Function Blend(ByVal a As Color, ByVal b As Color, ByVal t As Single) As Color
        Return Color.FromArgb(CInt(a.R + (CInt(b.R) - a.R) * t), CInt(a.G + (CInt(b.G) - a.G) * t), CInt(a.B + (CInt(b.B) - a.B) * t))
    End Function

End Class
