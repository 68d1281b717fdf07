' Written from its callers (the 通所系日付別設定 screen: one footer per column header, totals in FooterText) and the column header beside it (cView列ヘッダ).

''' <summary>
''' One drawn column footer under a DataGridView, made for a column header (cView列ヘッダ): it takes the
''' header's Name, Width and Left, and shows FooterText (a column total). Every footer made joins the
''' shared _pView列フッタ_リスト in column order, so its index is the header's.
''' </summary>
Public Class cView列フッタ
    Inherits Control

    Public Shared _pView列フッタ_リスト As New List(Of cView列フッタ)

    ''' <summary>The header this footer belongs to.</summary>
    Public ReadOnly Property 列ヘッダ As cView列ヘッダ
    Public Property FooterText As String = ""

    Public Sub New(ByVal 列ヘッダ As cView列ヘッダ, ByVal height As Integer, ByVal isVisible As Boolean, Optional ByVal footerText As String = Nothing)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        Me.列ヘッダ = 列ヘッダ
        If 列ヘッダ IsNot Nothing Then
            Me.Name = 列ヘッダ.Name
            Me.Width = 列ヘッダ.Width
            Me.Left = 列ヘッダ.Left
        End If
        Me.Height = height
        Me.Top = 0
        Me.Visible = isVisible
        Me.FooterText = If(footerText, "")

        If _pView列フッタ_リスト Is Nothing Then _pView列フッタ_リスト = New List(Of cView列フッタ)
        _pView列フッタ_リスト.Add(Me)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' Keeps to its header's width when the header was resized after the footer was made.
        If 列ヘッダ IsNot Nothing AndAlso Me.Width <> 列ヘッダ.Width Then Me.Width = 列ヘッダ.Width
        Using b As New SolidBrush(Run.Get背景色と枠色(Run.MajorNo))
            g.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        End Using
        Using pen As New Pen(Color.FromArgb(&H88, &H88, &H88))
            g.DrawLine(pen, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
            g.DrawLine(pen, 0, 0, Me.Width - 1, 0)
        End Using
        Using f As New Font("ＭＳ ゴシック", 9), sf As New StringFormat
            ' Totals line up on the right, like the numbers in the cells above them.
            sf.Alignment = StringAlignment.Far
            sf.LineAlignment = StringAlignment.Center
            g.DrawString(Me.FooterText, f, Brushes.Black, New Rectangle(0, 0, Me.Width - 2, Me.Height), sf)
        End Using
    End Sub

End Class
