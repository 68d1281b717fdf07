''' <summary>A pie chart of the statistics panels: Add each value with its colour, then Refresh draws the slices; each item's パーセンテージ is its share of the total.</summary>
Public Class My円グラフ
    Inherits System.Windows.Forms.UserControl

    Public Class Item
        Public 数値 As Integer
        Public 色 As Color
        Public パーセンテージ As Double
    End Class

    Public Property Items As New List(Of Item)
    Public Property _MyBackColor As Color = Color.FromArgb(235, 235, 235)

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Sub Clear()
        If Items Is Nothing Then Items = New List(Of Item)
        Items.Clear()
    End Sub

    Public Sub Add(ByVal value As Integer, ByVal color As Color)
        If Items Is Nothing Then Items = New List(Of Item)
        Items.Add(New Item With {.数値 = value, .色 = color})
        Dim total As Double = Items.Sum(Function(i) CDbl(Math.Max(0, i.数値)))
        For Each i As Item In Items
            i.パーセンテージ = If(total = 0, 0, Math.Max(0, i.数値) * 100.0 / total)
        Next
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(_MyBackColor)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim d As Integer = Math.Max(1, Math.Min(Width, Height) - 4)
        Dim r As New Rectangle((Width - d) \ 2, (Height - d) \ 2, d, d)
        Dim start As Single = -90
        If Items IsNot Nothing Then
            For Each i As Item In Items
                Dim sweep As Single = CSng(i.パーセンテージ * 3.6)
                If sweep <= 0 Then Continue For
                Using b As New SolidBrush(i.色)
                    g.FillPie(b, r, start, sweep)
                End Using
                start += sweep
            Next
        End If
        g.DrawEllipse(Pens.Gray, r)
    End Sub

End Class
