''' <summary>
''' A line chart of monthly figures: Add one series (values per month) with its colour; Items(0) is
''' the total of all series (drawn in _MyTotalColor unless it is Empty). The scale runs from 0 to
''' _My最大数値 (at least the largest value), with a ruled line every _Myメモリ幅 pixels.
''' </summary>
Public Class My折れ線グラフ
    Inherits System.Windows.Forms.UserControl

    Public Class Item
        Public 数値() As Integer
        Public 色 As Color
    End Class

    Public Property Items As New List(Of Item)
    Public Property _MyBackColor As Color = Color.FromArgb(235, 235, 235)
    Public Property _MyTotalColor As Color = Color.Empty
    Public Property _My最大数値 As Integer
    Public Property _Myメモリ幅 As Integer = 40

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Sub Clear()
        If Items Is Nothing Then Items = New List(Of Item)
        Items.Clear()
    End Sub

    ''' <summary>Adds a series and adds its values into the total (Items(0)).</summary>
    Public Sub Add(ByVal values() As Integer, ByVal color As Color)
        If Items Is Nothing Then Items = New List(Of Item)
        If Items.Count = 0 Then Items.Add(New Item With {.数値 = New Integer(values.Length - 1) {}, .色 = _MyTotalColor})
        Dim total As Item = Items(0)
        If total.数値.Length < values.Length Then ReDim Preserve total.数値(values.Length - 1)
        For i As Integer = 0 To values.Length - 1
            total.数値(i) += values(i)
        Next
        Items.Add(New Item With {.数値 = CType(values.Clone(), Integer()), .色 = color})
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(_MyBackColor)
        If _Myメモリ幅 > 0 Then
            For y As Integer = Height - 1 To 0 Step -_Myメモリ幅
                g.DrawLine(Pens.LightGray, 0, y, Width, y)
            Next
        End If
        If Items Is Nothing OrElse Items.Count = 0 Then Exit Sub
        Dim max As Integer = Math.Max(1, Math.Max(_My最大数値, Items.Max(Function(i) If(i.数値.Length = 0, 0, i.数値.Max()))))
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        For n As Integer = Items.Count - 1 To 0 Step -1
            Dim item As Item = Items(n)
            If n = 0 AndAlso _MyTotalColor.IsEmpty Then Continue For
            If item.数値.Length < 2 Then Continue For
            Dim stepX As Single = CSng((Width - 1) / (item.数値.Length - 1))
            Dim pts(item.数値.Length - 1) As PointF
            For i As Integer = 0 To item.数値.Length - 1
                pts(i) = New PointF(i * stepX, CSng((Height - 1) - item.数値(i) * (Height - 1) / max))
            Next
            Using p As New Pen(If(n = 0, _MyTotalColor, item.色), If(n = 0, 2.0!, 1.5!))
                g.DrawLines(p, pts)
            End Using
        Next
    End Sub

End Class
