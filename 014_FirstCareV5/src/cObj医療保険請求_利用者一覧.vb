Option Strict On
Option Explicit On
Imports FCLib

''' <summary>
''' Scrolling list of the residents of a medical-insurance billing run, in the same form as
''' cObj利用者請求_利用者一覧: the designer's first row of labels is copied down m行数 rows, and
''' clicking a row toggles its selection. The events carry the row's index in Items.
''' </summary>
Public Class cObj医療保険請求_利用者一覧
    Public Event _MyValueChanged(sender As cObj医療保険請求_利用者一覧, changedData As ObjListData, idx As Integer)
    Public Event _MySelectedChanging(sender As cObj医療保険請求_利用者一覧, changedData As ObjListData, ByRef isCancel As Boolean)
    Public Event _MySelectedChanged(sender As cObj医療保険請求_利用者一覧, changedData As ObjListData, idx As Integer)

    Public Items As New List(Of ObjListData)

    Private WithEvents mContainer As Panel
    Private WithEvents mBase As PictureBox
    Private WithEvents mScrl As VScrollBar
    Private mToolTip As ToolTip

    '' 列グループ (列1 to 列5)
    Private mColList(4)() As Label

    Private m行数 As Integer = 12
    Private m行の高さ As Integer = 20

    Private m背景色 As Color = Color.FromArgb(249, 253, 255)
    Private m選択色 As Color
    Private m選択不可色 As Color

    Public Class ObjListData
        Public Is選択行 As Boolean
        Public FK_利用者 As String
        Public 列1氏名 As String
        ''' <summary>Kept as given; the list shows the kind worked out from 列3保険者番号.</summary>
        Public 列2保険種類 As String
        Public 列3保険者番号 As String
        Public 列4記号番号 As String
        Public 列5公費負担額編集有無 As String
        Public エラー要因 As en.請求_利用者JOB_定義
        Public ErrMsg As String

        Public Function 列Text(ByVal col As Integer) As String
            Select Case col
                Case 0 : Return 列1氏名
                Case 1
                    Select Case c医療_請求_利用者情報.Get保険種類No(列3保険者番号)
                        Case en.保険_医社_国後.国保 : Return "国保"
                        Case en.保険_医社_国後.後期高齢者 : Return "後期高齢者"
                        Case Else : Return "社保"
                    End Select
                Case 2 : Return 列3保険者番号
                Case 3 : Return 列4記号番号
                Case Else : Return 列5公費負担額編集有無
            End Select
        End Function
    End Class

    Public Sub New(panelBase As Panel, picBase As PictureBox, scrlBase As VScrollBar, tooltip As ToolTip _
        , 列1コントロール As Label, 列2コントロール As Label, 列3コントロール As Label, 列4コントロール As Label, 列5コントロール As Label)
        mContainer = panelBase
        mContainer.Visible = False
        mToolTip = tooltip

        Me.mContainer.Height = Me.m行の高さ * Me.m行数
        mBase = picBase
        mBase.Height = 7 + mContainer.Height
        mScrl = scrlBase
        Me.mScrl.Height = mBase.Height

        Me.m選択色 = PropIni.Get請求_選択色()
        Me.m選択不可色 = PropIni.Get請求_選択不可色()

        Dim firsts() As Label = {列1コントロール, 列2コントロール, 列3コントロール, 列4コントロール, 列5コントロール}
        AddHandler Me.mBase.MouseMove, AddressOf Me.Event_その他のコントロール_MouseMove
        For c As Integer = 0 To firsts.Length - 1
            ReDim mColList(c)(m行数 - 1)
            Dim first As Label = firsts(c)
            first.Top = 3
            first.Text = ""
            mColList(c)(0) = first
            ' Row labels are named after the first with a two-digit row suffix, which the handlers
            ' parse back into a row.
            Dim prefix As String = Mid(first.Name, 1, Len(first.Name) - 2)
            For i As Integer = 0 To m行数 - 1
                If i > 0 Then
                    Dim l As New Label
                    mContainer.Controls.Add(l)
                    l.Name = prefix & String.Format("{0:00}", i + 1)
                    l.Left = first.Left
                    l.Top = first.Top + m行の高さ * i
                    l.Width = first.Width
                    l.Height = first.Height
                    l.Font = first.Font
                    l.TextAlign = first.TextAlign
                    l.ForeColor = Color.Black
                    l.BringToFront()
                    mColList(c)(i) = l
                End If
                AddHandler mColList(c)(i).Click, AddressOf Me.Event_Click
                If c = 0 Then
                    AddHandler mColList(c)(i).MouseMove, AddressOf Me.Event_MouseMove
                    AddHandler mColList(c)(i).MouseLeave, AddressOf Me.Event_MouseLeave
                Else
                    AddHandler mColList(c)(i).MouseMove, AddressOf Me.Event_その他のコントロール_MouseMove
                End If
            Next
        Next
        mScrl.BringToFront()
    End Sub

    Public Sub BeginUpdate()
        Me.Items.Clear()
    End Sub

    Public Sub EndUpdate()
        With mScrl
            .Minimum = 0
            .Value = 0
            .Maximum = Math.Max(.Minimum, Me.Items.Count - 1)
            .SmallChange = 1
            .LargeChange = Me.m行数
        End With
        Me.refreshControl()
        mContainer.Visible = True
    End Sub

    '' 全選択 (rows with an error stay unselected)
    Public Sub SelectAll()
        For Each item As ObjListData In Items
            If item.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then item.Is選択行 = True
        Next
        Me.Refresh()
    End Sub

    '' 選択クリア
    Public Sub SelectClear()
        For Each item As ObjListData In Items
            If item.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then item.Is選択行 = False
        Next
        Me.Refresh()
    End Sub

    '' 選択する
    Public Sub SelectData(ld As ObjListData)
        If Items.Contains(ld) Then ld.Is選択行 = True
        Me.Refresh()
    End Sub

    Public Overloads Sub Refresh()
        refreshControl()
    End Sub

    Private Function rowColor(ByVal d As ObjListData, ByRef color文字 As Color) As Color
        color文字 = Color.Black
        If d Is Nothing Then Return m背景色
        If d.Is選択行 Then Return m選択色
        If d.エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then
            color文字 = Color.FromArgb(&HC0, &H0, &H0)
            Return m選択不可色
        End If
        Return m背景色
    End Function

    Private Sub mBase_Paint(sender As Object, e As PaintEventArgs) Handles mBase.Paint
        Dim g As Graphics = e.Graphics
        Dim w As Integer = Me.mBase.Width
        Dim lineColor As Color = Color.FromArgb(&H80, &H80, &H80)
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, w, Me.mBase.Height, m背景色, m背景色, 1)
        Dim y As Integer = 0
        For i As Integer = 0 To m行数 - 1
            Dim idx As Integer = Me.mScrl.Value + i
            Dim d As ObjListData = If(idx < Items.Count, Items(idx), Nothing)
            Dim color文字 As Color
            Dim bColor As Color = rowColor(d, color文字)
            For c As Integer = 0 To mColList.Length - 1
                If mColList(c)(i).BackColor <> bColor Then mColList(c)(i).BackColor = bColor
                If mColList(c)(i).ForeColor <> color文字 Then mColList(c)(i).ForeColor = color文字
            Next
            fc.gグラフィック関係.draw四角形_グラデーション(g, 0, y, w, y + m行の高さ, If(bColor = m背景色, Color.FromArgb(&HF0, &HFA, &HFF), bColor), bColor)
            fc.gグラフィック関係.draw直線(g, 0, y + m行の高さ - 1, w, y + m行の高さ - 1, lineColor, 1)
            y += m行の高さ
        Next
    End Sub

    Private Sub mScrl_ValueChanged(sender As Object, e As EventArgs) Handles mScrl.ValueChanged
        refreshControl()
    End Sub

    Private Sub refreshControl()
        For j As Integer = 0 To m行数 - 1
            Dim d As Integer = Me.mScrl.Value + j
            For c As Integer = 0 To mColList.Length - 1
                If 0 <= d AndAlso d < Me.Items.Count Then
                    mColList(c)(j).Visible = True
                    mColList(c)(j).Text = Me.Items(d).列Text(c)
                Else
                    mColList(c)(j).Visible = False
                End If
            Next
            Me.mToolTip.SetToolTip(mColList(0)(j), "")
        Next
        mBase.Refresh()
    End Sub

    Private Function rowIndex(ByVal sender As Object) As Integer
        Dim uc As Control = TryCast(sender, Control)
        If uc Is Nothing Then Return -1
        Return fc.ToInt(Mid(uc.Name, uc.Name.Length - 1), False) - 1 + Me.mScrl.Value
    End Function

    Private Sub Event_Click(sender As Object, e As EventArgs)
        Dim index As Integer = rowIndex(sender)
        If index < 0 OrElse Me.Items.Count <= index Then Exit Sub
        Dim isCancel As Boolean = False
        RaiseEvent _MySelectedChanging(Me, Me.Items(index), isCancel)
        If isCancel Then Exit Sub
        With Me.Items(index)
            ' Rows with an error never toggle.
            If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                .Is選択行 = Not .Is選択行
                Me.mBase.Refresh()
                RaiseEvent _MySelectedChanged(Me, Me.Items(index), index)
            End If
        End With
    End Sub

    Private mOldX As Integer
    Private mOldY As Integer

    Private Sub Event_MouseMove(sender As Object, e As MouseEventArgs)
        Dim index As Integer = rowIndex(sender)
        If 0 <= index AndAlso index < Me.Items.Count AndAlso "" <> Me.Items(index).ErrMsg Then
            If Me.mOldX <> e.X OrElse Me.mOldY <> e.Y Then
                Me.mOldX = e.X
                Me.mOldY = e.Y
                Me.mToolTip.Show(Me.Items(index).ErrMsg, CType(sender, IWin32Window), e.X + 1, e.Y + 1, &H2710)
            End If
        End If
        Event_その他のコントロール_MouseMove(sender, e)
    End Sub

    Private Sub Event_その他のコントロール_MouseMove(sender As Object, e As MouseEventArgs)
        ' Focus lets the wheel scroll the list.
        mContainer.Focus()
    End Sub

    Private Sub Event_MouseLeave(sender As Object, e As EventArgs)
        Me.mToolTip.Hide(CType(sender, IWin32Window))
    End Sub

    Private Sub mContainer_MouseWheel(sender As Object, e As MouseEventArgs) Handles mContainer.MouseWheel
        If e.X < 0 OrElse e.X > Me.mContainer.Width OrElse e.Y < 0 OrElse e.Y > Me.mContainer.Height Then
            Me.mContainer.Parent.Focus()
            Return
        End If
        Dim v As Integer = CInt(e.Delta / 120) * -1 + Me.mScrl.Value
        If v + Me.mScrl.LargeChange > Me.mScrl.Maximum + 1 Then v = Me.mScrl.Maximum - Me.mScrl.LargeChange + 1
        If v < Me.mScrl.Minimum Then v = Me.mScrl.Minimum
        Me.mScrl.Value = v
    End Sub

End Class
