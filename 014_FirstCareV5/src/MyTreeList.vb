Imports FCLib

''' <summary>
''' A list whose rows can hold child rows: an expandable row (行_種別_展開行など.展開行) shows a +/-
''' mark and opens or closes its 子リスト when the mark is clicked or the row double-clicked. Rows
''' are drawn on the control itself; child rows are indented by one level (24 px), and each row's
''' extra columns (added by _MyAddItem) are drawn at their X from the row's indent.
''' Written from its users (the sent-mail screen's recipient list).
''' </summary>
Public Class MyTreeList

    Public Enum 行_種別_展開行など
        通常行
        展開行
    End Enum

    ''' <summary>One row: its text and key (as a cComboData), the extra columns, and its child rows.</summary>
    Public Class TreeView_Data
        Inherits FCLib.cComboData

        Public 行_種別 As 行_種別_展開行など = 行_種別_展開行など.通常行
        Public 表示色 As Color = Color.Black
        Public 子リスト As New List(Of TreeView_Data)
        Public Is展開 As Boolean = False

        Public Sub New(ByVal text As String, ByVal key As String)
            MyBase.New(text, key)
            Me.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
        End Sub
        ''' <summary>A row of the given kind; text2 (when not empty) is drawn at x in color.</summary>
        Public Sub New(ByVal 種別 As 行_種別_展開行など, ByVal text As String, ByVal text2 As String, ByVal color As Color, ByVal x As Integer, ByVal key As String)
            Me.New(text, key)
            Me.行_種別 = 種別
            Me.表示色 = color
            If "" <> text2 Then _MyAddItem(text2, False, color, x)
        End Sub

        ''' <summary>Adds a column drawn at x from the row's indent, in the proportional font when isプロポーショナル.</summary>
        Public Sub _MyAddItem(ByVal text As String, ByVal isプロポーショナル As Boolean, ByVal color As Color, ByVal x As Integer)
            If Me.表示テキスト情報 Is Nothing Then Me.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
            Me.表示テキスト情報.Add(New FCLib.cComboData.ComboTextItem With {.表示テキスト = If(text, ""), .表示色 = color, .表示位置 = x, .Isプロポーショナルフォント = isプロポーショナル})
        End Sub
    End Class

    ''' <summary>A row as shown: the data and its depth.</summary>
    Private Structure 表示行
        Public Data As TreeView_Data
        Public Level As Integer
    End Structure

    Private Const INDENT As Integer = 24
    Private Const MARK_WIDTH As Integer = 14
    Private m行の高さ As Integer = 17
    Private mItems As New List(Of TreeView_Data)
    Private m表示行 As New List(Of 表示行)
    Private mListIndex As Integer = -1

    Public Event _MyListDoubleClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    ''' <summary>The top-level rows. Setting them shows them closed, with nothing selected.</summary>
    Public Property Items As List(Of TreeView_Data)
        Get
            Return Me.mItems
        End Get
        Set(ByVal value As List(Of TreeView_Data))
            Me.mItems = If(value, New List(Of TreeView_Data))
            Me.mListIndex = -1
            Me.VScrollBar1.Value = 0
            Me.Refresh()
        End Set
    End Property

    ''' <summary>The index of the selected row among the rows shown (-1: none).</summary>
    Public Property ListIndex As Integer
        Get
            Return Me.mListIndex
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value >= Me.m表示行.Count Then value = -1
            Me.mListIndex = value
            If value >= 0 Then
                ' Scrolls the selected row into view.
                If value < Me.VScrollBar1.Value Then
                    Me.VScrollBar1.Value = value
                ElseIf value >= Me.VScrollBar1.Value + 表示行数() Then
                    Me.VScrollBar1.Value = Math.Min(value - 表示行数() + 1, Math.Max(0, Me.VScrollBar1.Maximum))
                End If
            End If
            Me.Invalidate()
        End Set
    End Property

    Public Sub ListClear()
        Me.mItems.Clear()
        Me.mListIndex = -1
        Me.VScrollBar1.Value = 0
    End Sub

    ''' <summary>Rebuilds the rows shown (after Items or an expansion changed) and repaints.</summary>
    Public Overrides Sub Refresh()
        Dim i選択 As TreeView_Data = Nothing
        If 0 <= Me.mListIndex AndAlso Me.mListIndex < Me.m表示行.Count Then i選択 = Me.m表示行(Me.mListIndex).Data

        Me.m表示行 = New List(Of 表示行)
        For Each iData As TreeView_Data In Me.mItems
            add表示行(iData, 0)
        Next

        Me.mListIndex = -1
        If i選択 IsNot Nothing Then
            For i As Integer = 0 To Me.m表示行.Count - 1
                If Me.m表示行(i).Data Is i選択 Then Me.mListIndex = i
            Next
        End If
        refreshScrollBar()
        MyBase.Refresh()
    End Sub

    Private Sub add表示行(ByVal iData As TreeView_Data, ByVal iLevel As Integer)
        Me.m表示行.Add(New 表示行 With {.Data = iData, .Level = iLevel})
        If iData.行_種別 = 行_種別_展開行など.展開行 AndAlso iData.Is展開 Then
            For Each iChild As TreeView_Data In iData.子リスト
                add表示行(iChild, iLevel + 1)
            Next
        End If
    End Sub

    Private Function 表示行数() As Integer
        Return Math.Max(1, Me.ClientSize.Height \ Me.m行の高さ)
    End Function

    Private Sub refreshScrollBar()
        With Me.VScrollBar1
            If Me.m表示行.Count > 表示行数() Then
                .Minimum = 0
                .Maximum = Me.m表示行.Count - 1
                .LargeChange = 表示行数()
                If .Value > .Maximum - .LargeChange + 1 Then .Value = .Maximum - .LargeChange + 1
                .Enabled = True
            Else
                .Value = 0
                .Maximum = 0
                .Enabled = False
            End If
        End With
    End Sub

    ''' <summary>The row under y, or -1.</summary>
    Private Function 行Index(ByVal y As Integer) As Integer
        Dim i As Integer = Me.VScrollBar1.Value + y \ Me.m行の高さ
        If y < 0 OrElse i >= Me.m表示行.Count Then Return -1
        Return i
    End Function

    Private Function isMark(ByVal i As Integer, ByVal x As Integer) As Boolean
        Dim iRow As 表示行 = Me.m表示行(i)
        If iRow.Data.行_種別 <> 行_種別_展開行など.展開行 Then Return False
        Dim x0 As Integer = iRow.Level * INDENT
        Return x0 <= x AndAlso x < x0 + MARK_WIDTH
    End Function

    Private Sub 展開切替(ByVal i As Integer)
        Dim iData As TreeView_Data = Me.m表示行(i).Data
        iData.Is展開 = Not iData.Is展開
        Me.Refresh()
    End Sub

    Private Sub MyTreeList_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        Me.Focus()
        Dim i As Integer = 行Index(e.Y)
        If i < 0 Then Exit Sub
        If isMark(i, e.X) Then
            展開切替(i)
            Exit Sub
        End If
        Me.mListIndex = i
        Me.Invalidate()
    End Sub

    ''' <summary>Double-clicking an expandable row opens or closes it; any other row raises _MyListDoubleClick.</summary>
    Private Sub MyTreeList_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim i As Integer = 行Index(e.Y)
        If i < 0 Then Exit Sub
        If Me.m表示行(i).Data.行_種別 = 行_種別_展開行など.展開行 Then
            ' The mark's own click already toggled the row on the first press.
            If Not isMark(i, e.X) Then 展開切替(i)
            Exit Sub
        End If
        Me.mListIndex = i
        Me.Invalidate()
        Dim cd As FCLib.cComboData = Me.m表示行(i).Data
        RaiseEvent _MyListDoubleClick(i, cd)
    End Sub

    Private Sub MyTreeList_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        If Not Me.VScrollBar1.Enabled Then Exit Sub
        Dim pValue As Integer = Me.VScrollBar1.Value - e.Delta \ 120
        pValue = Math.Max(0, Math.Min(pValue, Me.VScrollBar1.Maximum - Me.VScrollBar1.LargeChange + 1))
        Me.VScrollBar1.Value = pValue
    End Sub

    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        Me.Invalidate()
    End Sub

    Private Sub MyTreeList_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        refreshScrollBar()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim w As Integer = Me.ClientSize.Width - If(Me.VScrollBar1.Visible, Me.VScrollBar1.Width, 0)
        g.Clear(Me.BackColor)
        Using pen As New Pen(Color.FromArgb(187, 187, 187))
            g.DrawRectangle(pen, 0, 0, w - 1, Me.ClientSize.Height - 1)
        End Using
        Using proFont As New Font("ＭＳ Ｐゴシック", Me.Font.Size)
            For r As Integer = 0 To 表示行数()
                Dim i As Integer = Me.VScrollBar1.Value + r
                If i >= Me.m表示行.Count Then Exit For
                Dim iRow As 表示行 = Me.m表示行(i)
                Dim y As Integer = r * Me.m行の高さ
                Dim x0 As Integer = iRow.Level * INDENT
                Dim isSelected As Boolean = (i = Me.mListIndex)
                If isSelected Then
                    Using b As New SolidBrush(Color.FromArgb(136, 136, 136))
                        g.FillRectangle(b, 1, y + 1, w - 2, Me.m行の高さ - 1)
                    End Using
                End If
                Dim xText As Integer = x0
                If iRow.Data.行_種別 = 行_種別_展開行など.展開行 Then
                    ' The +/- mark: + while closed, - while open.
                    Dim cMark As Color = If(isSelected, Color.White, Color.Black)
                    Using pen As New Pen(cMark)
                        Dim my As Integer = y + Me.m行の高さ \ 2
                        g.DrawRectangle(pen, x0 + 2, my - 4, 8, 8)
                        g.DrawLine(pen, x0 + 4, my, x0 + 8, my)
                        If Not iRow.Data.Is展開 Then g.DrawLine(pen, x0 + 6, my - 2, x0 + 6, my + 2)
                    End Using
                    xText = x0 + MARK_WIDTH
                End If
                TextRenderer.DrawText(g, iRow.Data.表示テキスト, Me.Font, New Point(xText, y + 2), If(isSelected, Color.White, iRow.Data.表示色), TextFormatFlags.NoPrefix)
                If iRow.Data.表示テキスト情報 IsNot Nothing Then
                    For Each item As FCLib.cComboData.ComboTextItem In iRow.Data.表示テキスト情報
                        Dim f As Font = If(item.Isプロポーショナルフォント, proFont, Me.Font)
                        TextRenderer.DrawText(g, item.表示テキスト, f, New Point(x0 + item.表示位置, y + 2), If(isSelected, Color.White, item.表示色), TextFormatFlags.NoPrefix)
                    Next
                End If
            Next
        End Using
    End Sub
End Class
