''' <summary>
''' One drawn column header laid over a DataGridView (the grid's own header row is hidden). Every
''' header made joins the shared _pView列ヘッダ_リスト in column order; its Name is the grid column's
''' name. A name "上段_下段" draws 上段 once across the neighbouring visible columns sharing it, and
''' 下段 under it. f_showセル表示 is the column's cell painter (Nothing: the caller's default).
''' </summary>
Public Class cView列ヘッダ
    Inherits Control

    Public Delegate Function f_showセル_Sub(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell, ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts

    Public Shared _pView列ヘッダ_リスト As New List(Of cView列ヘッダ)
    ''' <summary>Index of the last frozen (fixed) column header; a line marks its right edge.</summary>
    Public Shared _p固定列ヘッダ_最終Index As Integer

    Public Property HeaderText As String
    Public Property HeaderText_上段 As String
    Public Property text表示位置 As DataGridViewContentAlignment
    Public Property f_showセル表示 As f_showセル_Sub
    Public Property Is表示列 As Boolean

    Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal headerText As String, Optional ByVal 優先表示するHeader名 As String = Nothing,
                   Optional ByVal text表示位置 As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter, Optional ByVal f_showセル表示 As f_showセル_Sub = Nothing,
                   Optional ByVal is表示列 As Boolean = True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        Me.Name = headerText
        Me.Width = width
        Me.Height = height
        Me.Top = 0
        Me.text表示位置 = text表示位置
        Me.f_showセル表示 = f_showセル表示
        Me.Is表示列 = is表示列

        Dim s As String = If(String.IsNullOrEmpty(優先表示するHeader名), headerText, 優先表示するHeader名)
        Dim p As Integer = InStr(s, "_")
        If p > 0 Then
            Me.HeaderText_上段 = Mid(s, 1, p - 1)
            Me.HeaderText = Mid(s, p + 1)
        Else
            Me.HeaderText_上段 = ""
            Me.HeaderText = s
        End If

        If _pView列ヘッダ_リスト Is Nothing Then _pView列ヘッダ_リスト = New List(Of cView列ヘッダ)
        _pView列ヘッダ_リスト.Add(Me)
    End Sub

    ''' <summary>The header of the grid column with this name, or Nothing.</summary>
    Public Shared Function f_Find列(ByVal name As String) As cView列ヘッダ
        If _pView列ヘッダ_リスト Is Nothing Then Return Nothing
        For Each c As cView列ヘッダ In _pView列ヘッダ_リスト
            If c.Name = name Then Return c
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim col枠 As Color = Color.FromArgb(&H88, &H88, &H88)
        Using b As New SolidBrush(Run.Get背景色と枠色(Run.MajorNo))
            g.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        End Using
        Dim idx As Integer = _pView列ヘッダ_リスト.IndexOf(Me)
        Using pen As New Pen(col枠)
            If idx = _p固定列ヘッダ_最終Index Then g.DrawLine(pen, Me.Width - 2, 0, Me.Width - 2, Me.Height - 1)
            If "" = Me.HeaderText_上段 OrElse idx < 0 Then
                g.DrawLine(pen, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
                draw文字列(g, New Rectangle(0, 0, Me.Width, Me.Height), Me.HeaderText, Me.text表示位置)
                Exit Sub
            End If

            ' The upper text is centred over the run of visible neighbours with the same 上段; each
            ' header draws its own slice of it.
            Dim x As Integer = 0
            Dim w As Integer = Me.Width
            For i As Integer = idx - 1 To 0 Step -1
                Dim c As cView列ヘッダ = _pView列ヘッダ_リスト(i)
                If Not c.Is表示列 Then Continue For
                If c.HeaderText_上段 <> Me.HeaderText_上段 Then Exit For
                x -= c.Width : w += c.Width
            Next
            Dim is最後 As Boolean = True
            For i As Integer = idx + 1 To _pView列ヘッダ_リスト.Count - 1
                Dim c As cView列ヘッダ = _pView列ヘッダ_リスト(i)
                If Not c.Is表示列 Then Continue For
                If c.HeaderText_上段 <> Me.HeaderText_上段 Then Exit For
                w += c.Width : is最後 = False
            Next
            Dim h As Integer = CInt(Me.Height / 2)
            draw文字列(g, New Rectangle(x, 2, w, h), Me.HeaderText_上段, DataGridViewContentAlignment.MiddleCenter)
            g.DrawLine(pen, 0, h, Me.Width - 1, h)
            draw文字列(g, New Rectangle(0, h, Me.Width - 1, h), Me.HeaderText, Me.text表示位置)
            g.DrawLine(pen, Me.Width - 1, If(is最後, 0, h), Me.Width - 1, Me.Height - 1)
        End Using
    End Sub

    Private Shared Sub draw文字列(ByVal g As Graphics, ByVal r As Rectangle, ByVal text As String, ByVal alignment As DataGridViewContentAlignment)
        Using f As New Font("ＭＳ ゴシック", 9), sf As New StringFormat
            Select Case alignment
                Case DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.BottomLeft
                    sf.Alignment = StringAlignment.Near
                Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                    sf.Alignment = StringAlignment.Far
                Case Else
                    sf.Alignment = StringAlignment.Center
            End Select
            sf.LineAlignment = StringAlignment.Center
            g.DrawString(text, f, Brushes.Black, r, sf)
        End Using
    End Sub

End Class
