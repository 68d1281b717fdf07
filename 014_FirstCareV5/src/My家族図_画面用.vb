''' <summary>
''' On-screen family diagram. The diagram is the string kept in the 家族図 columns: one character per
''' cell, 20 cells a row, 14 rows (280 cells), read the same way as mBrivariaModule.PrintCell家族図
''' prints it. Line glyphs (─ ｜ ＝ 〒 ≧ Ⅱ ┼ ┌ ┐ ┤ ├ ┴ ┬) are drawn as lines, any other character
''' as text. Text holds the string, so a Tag naming the column binds it like any text control, and
''' (being a plain Control, not a UserControl) its TextChanged marks the screen as edited.
''' When editable, a click selects a cell, a typed character replaces it and Delete/BackSpace blanks it.
''' </summary>
Public Class My家族図_画面用
    Inherits Control

    Private Const 列数 As Integer = 20
    Private Const 行数 As Integer = 14
    Private Const 空白 As Char = "　"c

    Private m家族図 As String = ""
    Private m編集可 As Boolean = True
    Private m選択位置 As Integer = -1

    Public Sub New()
        Me.DoubleBuffered = True
        Me.BackColor = Color.White
        Me.SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    ''' <summary>The diagram string (as stored in the DB).</summary>
    <System.ComponentModel.Browsable(True)>
    Public Overrides Property Text() As String
        Get
            Return m家族図
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            If value = m家族図 Then Exit Property
            m家族図 = value
            Me.Invalidate()
            Me.OnTextChanged(EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Shows the given diagram. i編集可 False makes the diagram read-only (as when it is taken over
    ''' from the client's basic information).
    ''' </summary>
    Public Sub Data2Screen(ByVal i家族図 As String, Optional ByVal i編集可 As Boolean = True)
        m編集可 = i編集可
        m選択位置 = -1
        Me.Text = i家族図
        Me.Invalidate()
    End Sub

    Private ReadOnly Property セルサイズ() As Integer
        Get
            Return Math.Max(1, Math.Min(Me.ClientSize.Width \ 列数, Me.ClientSize.Height \ 行数))
        End Get
    End Property

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim s As Integer = セルサイズ
        Dim half As Integer = s \ 2
        Dim w As Integer = 1
        Using pen As New Pen(Me.ForeColor), brush As New SolidBrush(Me.ForeColor),
              f As New Font("ＭＳ ゴシック", Math.Max(1.0F, s * 0.7F), GraphicsUnit.Pixel)
            For i As Integer = 0 To 列数 * 行数 - 1
                Dim x As Integer = (i Mod 列数) * s
                Dim y As Integer = (i \ 列数) * s
                If i = m選択位置 Then
                    e.Graphics.FillRectangle(Brushes.LightSteelBlue, x, y, s, s)
                End If
                If i >= m家族図.Length Then Continue For
                Dim c As String = m家族図.Substring(i, 1)
                Dim g As Graphics = e.Graphics
                Select Case c
                    Case "─", "―"
                        g.DrawLine(pen, x, y + half, x + s, y + half)
                    Case "｜", "│"
                        g.DrawLine(pen, x + half, y, x + half, y + s)
                    Case "＝"
                        g.DrawLine(pen, x, y + half - w, x + s, y + half - w)
                        g.DrawLine(pen, x, y + half + w, x + s, y + half + w)
                    Case "〒"
                        g.DrawLine(pen, x, y + half - w, x + s, y + half - w)
                        g.DrawLine(pen, x, y + half + w, x + s, y + half + w)
                        g.DrawLine(pen, x + half, y + half + w, x + half, y + s)
                    Case "≧"
                        g.DrawLine(pen, x + half - w, y, x + half - w, y + s)
                        g.DrawLine(pen, x + half + w, y, x + half + w, y + s)
                        g.DrawLine(pen, x + half + w, y + half, x + half + w + half, y + half)
                    Case "Ⅱ"
                        g.DrawLine(pen, x + half - w, y, x + half - w, y + s)
                        g.DrawLine(pen, x + half + w, y, x + half + w, y + s)
                    Case "┼"
                        g.DrawLine(pen, x, y + half, x + s, y + half)
                        g.DrawLine(pen, x + half, y, x + half, y + s)
                    Case "┌"
                        g.DrawLine(pen, x + half, y + half, x + s, y + half)
                        g.DrawLine(pen, x + half, y + half, x + half, y + s)
                    Case "┐"
                        g.DrawLine(pen, x, y + half, x + half, y + half)
                        g.DrawLine(pen, x + half, y + half, x + half, y + s)
                    Case "┤"
                        g.DrawLine(pen, x, y + half, x + half, y + half)
                        g.DrawLine(pen, x + half, y, x + half, y + s)
                    Case "├"
                        g.DrawLine(pen, x + half, y + half, x + s, y + half)
                        g.DrawLine(pen, x + half, y, x + half, y + s)
                    Case "┴"
                        g.DrawLine(pen, x, y + half, x + s, y + half)
                        g.DrawLine(pen, x + half, y, x + half, y + half)
                    Case "┬"
                        g.DrawLine(pen, x, y + half, x + s, y + half)
                        g.DrawLine(pen, x + half, y + half, x + half, y + s)
                    Case Else
                        g.DrawString(c, f, brush, x, y)
                End Select
            Next
        End Using
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If Not m編集可 Then Exit Sub
        Dim s As Integer = セルサイズ
        Dim col As Integer = e.X \ s, row As Integer = e.Y \ s
        If col >= 列数 OrElse row >= 行数 Then Exit Sub
        m選択位置 = row * 列数 + col
        Me.Focus()
        Me.Invalidate()
    End Sub

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down
                Return True
        End Select
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If Not m編集可 OrElse m選択位置 < 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Left : If m選択位置 > 0 Then m選択位置 -= 1
            Case Keys.Right : If m選択位置 < 列数 * 行数 - 1 Then m選択位置 += 1
            Case Keys.Up : If m選択位置 >= 列数 Then m選択位置 -= 列数
            Case Keys.Down : If m選択位置 < 列数 * (行数 - 1) Then m選択位置 += 列数
            Case Keys.Delete, Keys.Back : セル設定(空白)
            Case Else : Exit Sub
        End Select
        Me.Invalidate()
        e.Handled = True
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If Not m編集可 OrElse m選択位置 < 0 OrElse Char.IsControl(e.KeyChar) Then Exit Sub
        ' Cells are full-width, so a typed half-width character is stored full-width.
        Dim ch As Char = e.KeyChar
        If ch = " "c Then
            ch = "　"c
        ElseIf ch >= "!"c AndAlso ch <= "~"c Then
            ch = ChrW(AscW(ch) + &HFEE0)
        End If
        セル設定(ch)
        If m選択位置 < 列数 * 行数 - 1 Then m選択位置 += 1
        e.Handled = True
    End Sub

    ''' <summary>Replaces the selected cell, padding the string with blanks up to it.</summary>
    Private Sub セル設定(ByVal c As Char)
        Dim s As String = m家族図.PadRight(m選択位置 + 1, 空白)
        Me.Text = s.Substring(0, m選択位置) & c & s.Substring(m選択位置 + 1)
    End Sub
End Class
