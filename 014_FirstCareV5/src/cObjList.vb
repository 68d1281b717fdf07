Option Strict On
Option Explicit On
Imports FCLib

''' <summary>
''' Scrolling list of the service types of an office, in the same form as
''' cObj利用者請求_利用者一覧: the designer's first row (check box, name label, office-name text
''' box, rank combo box) is copied down as many rows as the base picture box holds. Clicking a row
''' selects it (_MyServiceSelected); editing a row's check box, text or rank raises _MyValueChanged.
''' </summary>
Public Class cObjList
    Public Event _MyServiceSelected(ByVal sender As cObjList, ByVal clickingData As ObjListData)
    Public Event _MyValueChanged(ByVal sender As cObjList, ByVal changedData As ObjListData)

    Public Items As New List(Of ObjListData)

    Public Class ObjListData
        ''' <summary>The type is offered by the office (the row's check box).</summary>
        Public 列1サービス種類 As Boolean
        ''' <summary>"nn.名称": the first two characters are the type code.</summary>
        Public 列1サービス名称 As String
        Public 列2サービス用事業所名称 As String
        Public 列3ランク As String
    End Class

    ''' <summary>The selected row (an index in Items), -1 for none.</summary>
    Public Property ListIndex As Integer
        Get
            Return mListIndex
        End Get
        Set(value As Integer)
            If -1 <= value AndAlso value < Items.Count Then mListIndex = value
            ' The selected row is scrolled into view.
            If mListIndex >= 0 Then
                If mListIndex < mScrl.Value Then
                    mScrl.Value = mListIndex
                ElseIf mListIndex >= mScrl.Value + m行数 Then
                    mScrl.Value = Math.Min(mScrl.Maximum, mListIndex - m行数 + 1)
                End If
            End If
            refreshControl()
        End Set
    End Property
    Private mListIndex As Integer = -1

    Private WithEvents mContainer As Panel
    Private WithEvents mBase As PictureBox
    Private WithEvents mScrl As VScrollBar

    Private mChk As New List(Of CheckBox)
    Private mLbl As New List(Of Label)
    Private mTxt As New List(Of TextBox)
    Private mCmb As New List(Of ComboBox)

    Private m行数 As Integer
    Private m行の高さ As Integer = 22
    Private m背景色 As Color = Color.FromArgb(249, 253, 255)
    Private m選択色 As Color = Color.FromArgb(&HC0, &HE0, &HFF)
    Private mIsDisableEvent As Boolean

    Public Sub New(ByVal panelBase As Panel, ByVal picBase As PictureBox, ByVal scrlBase As VScrollBar,
                   ByVal chk As CheckBox, ByVal lbl As Label, ByVal txt As TextBox, ByVal cmb As ComboBox)
        mContainer = panelBase
        mBase = picBase
        mScrl = scrlBase
        m行数 = Math.Max(1, picBase.Height \ m行の高さ)

        For i As Integer = 0 To m行数 - 1
            If i = 0 Then
                mChk.Add(chk) : mLbl.Add(lbl) : mTxt.Add(txt) : mCmb.Add(cmb)
            Else
                mChk.Add(CType(copyControl(chk, New CheckBox, i), CheckBox))
                mLbl.Add(CType(copyControl(lbl, New Label, i), Label))
                mTxt.Add(CType(copyControl(txt, New TextBox, i), TextBox))
                Dim c As ComboBox = CType(copyControl(cmb, New ComboBox, i), ComboBox)
                c.DropDownStyle = cmb.DropDownStyle
                For Each item As Object In cmb.Items
                    c.Items.Add(item)
                Next
                mCmb.Add(c)
            End If
            mLbl(i).AutoSize = False
            mChk(i).Text = ""
            For Each ctl As Control In New Control() {mChk(i), mLbl(i), mTxt(i), mCmb(i)}
                ctl.Tag = i
                AddHandler ctl.Click, AddressOf Event_Click
                AddHandler ctl.Enter, AddressOf Event_Click
            Next
            AddHandler mChk(i).CheckedChanged, AddressOf Event_ValueChanged
            AddHandler mTxt(i).TextChanged, AddressOf Event_ValueChanged
            AddHandler mCmb(i).SelectedIndexChanged, AddressOf Event_ValueChanged
            AddHandler mCmb(i).TextChanged, AddressOf Event_ValueChanged
        Next
        mScrl.BringToFront()
    End Sub

    Private Function copyControl(ByVal src As Control, ByVal dst As Control, ByVal row As Integer) As Control
        src.Parent.Controls.Add(dst)
        dst.Left = src.Left
        dst.Top = src.Top + m行の高さ * row
        dst.Width = src.Width
        dst.Height = src.Height
        dst.Font = src.Font
        dst.Visible = src.Visible
        dst.ImeMode = src.ImeMode
        If TypeOf src Is Label Then CType(dst, Label).TextAlign = CType(src, Label).TextAlign
        dst.BringToFront()
        Return dst
    End Function

    Public Sub BeginUpdate()
        Items.Clear()
        mListIndex = -1
    End Sub

    ''' <summary>Empties the list (no rows, none selected) and shows it empty.</summary>
    Public Sub ClearLines()
        BeginUpdate()
        EndUpdate()
    End Sub

    Public Sub EndUpdate()
        With mScrl
            .Minimum = 0
            .Value = 0
            .Maximum = Math.Max(.Minimum, Items.Count - 1)
            .SmallChange = 1
            .LargeChange = m行数
        End With
        refreshControl()
    End Sub

    Private Sub refreshControl()
        mIsDisableEvent = True
        For j As Integer = 0 To m行数 - 1
            Dim idx As Integer = mScrl.Value + j
            Dim isRow As Boolean = idx < Items.Count
            mChk(j).Visible = isRow
            mLbl(j).Visible = isRow
            mTxt(j).Visible = isRow
            If Not isRow Then
                mCmb(j).Visible = False
                Continue For
            End If
            Dim d As ObjListData = Items(idx)
            mChk(j).Checked = d.列1サービス種類
            mLbl(j).Text = d.列1サービス名称
            mTxt(j).Text = d.列2サービス用事業所名称
            mTxt(j).Enabled = d.列1サービス種類
            mCmb(j).Text = d.列3ランク
            Dim bColor As Color = If(idx = mListIndex, m選択色, m背景色)
            mLbl(j).BackColor = bColor
            mChk(j).BackColor = bColor
        Next
        mIsDisableEvent = False
        mBase.Refresh()
    End Sub

    Private Sub mBase_Paint(sender As Object, e As PaintEventArgs) Handles mBase.Paint
        Dim g As Graphics = e.Graphics
        Dim w As Integer = mBase.Width
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, w, mBase.Height, m背景色, m背景色, 1)
        Dim y As Integer = 0
        For j As Integer = 0 To m行数 - 1
            If mScrl.Value + j = mListIndex Then
                fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, y, w, y + m行の高さ, m選択色, m選択色, 1)
            End If
            fc.gグラフィック関係.draw直線(g, 0, y + m行の高さ - 1, w, y + m行の高さ - 1, Color.FromArgb(&HC0, &HC0, &HC0), 1)
            y += m行の高さ
        Next
    End Sub

    Private Sub mScrl_ValueChanged(sender As Object, e As EventArgs) Handles mScrl.ValueChanged
        refreshControl()
    End Sub

    Private Function rowIndex(ByVal sender As Object) As Integer
        Dim c As Control = TryCast(sender, Control)
        If c Is Nothing OrElse c.Tag Is Nothing Then Return -1
        Dim idx As Integer = CInt(c.Tag) + mScrl.Value
        If idx >= Items.Count Then Return -1
        Return idx
    End Function

    Private Sub Event_Click(sender As Object, e As EventArgs)
        If mIsDisableEvent Then Exit Sub
        Dim idx As Integer = rowIndex(sender)
        If idx < 0 OrElse idx = mListIndex Then Exit Sub
        Me.ListIndex = idx
        RaiseEvent _MyServiceSelected(Me, Items(idx))
    End Sub

    Private Sub Event_ValueChanged(sender As Object, e As EventArgs)
        If mIsDisableEvent Then Exit Sub
        Dim idx As Integer = rowIndex(sender)
        If idx < 0 Then Exit Sub
        Dim j As Integer = CInt(CType(sender, Control).Tag)
        Dim d As ObjListData = Items(idx)
        d.列1サービス種類 = mChk(j).Checked
        d.列2サービス用事業所名称 = mTxt(j).Text
        d.列3ランク = mCmb(j).Text
        mTxt(j).Enabled = d.列1サービス種類
        RaiseEvent _MyValueChanged(Me, d)
    End Sub

    Private Sub mContainer_MouseWheel(sender As Object, e As MouseEventArgs) Handles mContainer.MouseWheel
        Dim v As Integer = CInt(e.Delta / 120) * -1 + mScrl.Value
        If v + mScrl.LargeChange > mScrl.Maximum + 1 Then v = mScrl.Maximum - mScrl.LargeChange + 1
        If v < mScrl.Minimum Then v = mScrl.Minimum
        mScrl.Value = v
    End Sub

End Class
