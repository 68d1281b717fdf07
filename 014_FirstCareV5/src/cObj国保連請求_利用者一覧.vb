Option Strict On
Option Explicit On
Imports FCLib

''' <summary>
''' Scrolling list of the residents of a 国保連 billing run, in the same form as
''' cObj利用者請求_利用者一覧: the designer's first row (name and number labels, a panel of
''' 様式11 radio buttons, the 計画費 and 提供費 check boxes) is copied down m行数 rows. Clicking a
''' name toggles the row's selection; changing a radio or check box raises _MyValueChanged.
''' </summary>
Public Class cObj国保連請求_利用者一覧
    Public Event _MyValueChanged(sender As cObj国保連請求_利用者一覧, changedData As ObjListData)
    Public Event _MySelectedChanging(sender As cObj国保連請求_利用者一覧, changedData As ObjListData, ByRef isCancel As Boolean)
    Public Event _MySelectedChanged(sender As cObj国保連請求_利用者一覧, changedData As ObjListData)

    Public Items As New List(Of ObjListData)

    ''' <summary>Column switches for the whole list (a 予防 row also loses 給付 and 計画 with the first).</summary>
    Public Is予防の給付管理と計画費なし As Boolean
    Public Is給付管理なし As Boolean
    Public Is計画費なし As Boolean
    Public Is提供費なし As Boolean

    Private WithEvents mContainer As Panel
    Private WithEvents mBase As PictureBox
    Private WithEvents mScrl As VScrollBar
    Private mToolTip As ToolTip

    Private m行数 As Integer = 12
    Private m行の高さ As Integer = 20

    Private m背景色 As Color = Color.FromArgb(249, 253, 255)
    Private m選択色 As Color
    Private m選択不可色 As Color

    Private Class 行コントロール
        Public 氏名 As Label
        Public 被保番号 As Label
        Public 様式11 As Panel
        Public 新規 As RadioButton
        Public 修正 As RadioButton
        Public 取消 As RadioButton
        Public なし As RadioButton
        Public 計画費 As CheckBox
        Public 提供費 As CheckBox
    End Class
    Private mRows As New List(Of 行コントロール)
    Private mIsDisableEvent As Boolean

    Public Class ObjListData
        Public Is選択行 As Boolean
        Public Is他事業所 As Boolean
        Public Is少規模多機能で月途中で居宅支援事業者 As Boolean
        Public Is予防 As Boolean
        Public FK_利用者 As String
        Public 列1氏名 As String
        Public 列2被保番号 As String
        Public 列3様式11_区分 As en.請求_利用者JOB_様式11 = en.請求_利用者JOB_様式11.空白
        Public 列7様式7 As Boolean
        Public 列8様式2_3 As Boolean
        Public Is非表示_給付 As Boolean
        Public Is非表示_計画 As Boolean
        Public Is非表示_提供 As Boolean
        Public _ターミナルケアのみのため給付管理なし As Boolean
        Public _ターミナルケアマネジメント加算のみのため給付管理なし As Boolean
        Public _他事業所スケジュールのみのため提供費なし As Boolean
        Public エラー要因 As en.請求_利用者JOB_定義
        Public ErrMsg As String
        Public 非表示_保険者番号 As String
    End Class

    Public Sub New(panelBase As Panel, picBase As PictureBox, scrlBase As VScrollBar, tooltip As ToolTip,
                   lbl氏名 As Label, lbl被保番号 As Label, panel様式11 As Panel,
                   radio新規 As RadioButton, radio修正 As RadioButton, radio取消 As RadioButton, radioなし As RadioButton,
                   chk計画費 As CheckBox, chk提供費 As CheckBox)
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

        lbl氏名.Top = 3
        lbl被保番号.Top = 3
        Dim first As New 行コントロール With {.氏名 = lbl氏名, .被保番号 = lbl被保番号, .様式11 = panel様式11,
            .新規 = radio新規, .修正 = radio修正, .取消 = radio取消, .なし = radioなし, .計画費 = chk計画費, .提供費 = chk提供費}
        For i As Integer = 0 To m行数 - 1
            Dim r As 行コントロール = first
            If i > 0 Then
                r = New 行コントロール
                r.氏名 = CType(copyControl(first.氏名, New Label, mContainer, i), Label)
                r.被保番号 = CType(copyControl(first.被保番号, New Label, mContainer, i), Label)
                r.様式11 = CType(copyControl(first.様式11, New Panel, CType(first.様式11.Parent, Control), i), Panel)
                r.新規 = CType(copyControl(first.新規, New RadioButton, r.様式11, 0), RadioButton)
                r.修正 = CType(copyControl(first.修正, New RadioButton, r.様式11, 0), RadioButton)
                r.取消 = CType(copyControl(first.取消, New RadioButton, r.様式11, 0), RadioButton)
                r.なし = CType(copyControl(first.なし, New RadioButton, r.様式11, 0), RadioButton)
                r.計画費 = CType(copyControl(first.計画費, New CheckBox, CType(first.計画費.Parent, Control), i), CheckBox)
                r.提供費 = CType(copyControl(first.提供費, New CheckBox, CType(first.提供費.Parent, Control), i), CheckBox)
            End If
            For Each c As Control In New Control() {r.氏名, r.被保番号, r.様式11, r.新規, r.修正, r.取消, r.なし, r.計画費, r.提供費}
                c.Tag = i
            Next
            AddHandler r.氏名.Click, AddressOf Me.Event_Click
            AddHandler r.被保番号.Click, AddressOf Me.Event_Click
            AddHandler r.氏名.MouseMove, AddressOf Me.Event_MouseMove
            AddHandler r.氏名.MouseLeave, AddressOf Me.Event_MouseLeave
            For Each rb As RadioButton In New RadioButton() {r.新規, r.修正, r.取消, r.なし}
                AddHandler rb.CheckedChanged, AddressOf Me.Event_ValueChanged
            Next
            AddHandler r.計画費.CheckedChanged, AddressOf Me.Event_ValueChanged
            AddHandler r.提供費.CheckedChanged, AddressOf Me.Event_ValueChanged
            mRows.Add(r)
        Next
        mScrl.BringToFront()
    End Sub

    ''' <summary>Copies the first row's control one row (m行の高さ) further down per row index.</summary>
    Private Function copyControl(ByVal src As Control, ByVal dst As Control, ByVal parent As Control, ByVal row As Integer) As Control
        parent.Controls.Add(dst)
        dst.Left = src.Left
        dst.Top = src.Top + m行の高さ * row
        dst.Width = src.Width
        dst.Height = src.Height
        dst.Font = src.Font
        dst.Text = src.Text
        dst.BackColor = src.BackColor
        dst.ForeColor = Color.Black
        If TypeOf src Is Label Then CType(dst, Label).TextAlign = CType(src, Label).TextAlign
        dst.BringToFront()
        Return dst
    End Function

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

    Private Function is給付非表示(ByVal d As ObjListData) As Boolean
        Return Is給付管理なし OrElse d.Is非表示_給付 OrElse (d.Is予防 AndAlso Is予防の給付管理と計画費なし)
    End Function
    Private Function is計画非表示(ByVal d As ObjListData) As Boolean
        Return Is計画費なし OrElse d.Is非表示_計画 OrElse (d.Is予防 AndAlso Is予防の給付管理と計画費なし)
    End Function

    Private Sub refreshControl()
        mIsDisableEvent = True
        For j As Integer = 0 To m行数 - 1
            Dim r As 行コントロール = mRows(j)
            Dim idx As Integer = Me.mScrl.Value + j
            Dim d As ObjListData = If(0 <= idx AndAlso idx < Items.Count, Items(idx), Nothing)
            r.氏名.Visible = d IsNot Nothing
            r.被保番号.Visible = d IsNot Nothing
            If d Is Nothing Then
                r.様式11.Visible = False : r.計画費.Visible = False : r.提供費.Visible = False
                Continue For
            End If
            r.氏名.Text = d.列1氏名
            r.被保番号.Text = d.列2被保番号
            r.様式11.Visible = Not is給付非表示(d)
            r.新規.Checked = d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_新規 OrElse d.列3様式11_区分 = en.請求_利用者JOB_様式11.作成
            r.修正.Checked = d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_修正
            r.取消.Checked = d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_取消
            r.なし.Checked = d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_なし
            r.計画費.Visible = Not is計画非表示(d)
            r.計画費.Checked = d.列7様式7
            r.提供費.Visible = Not (Is提供費なし OrElse d.Is非表示_提供)
            r.提供費.Checked = d.列8様式2_3
            Me.mToolTip.SetToolTip(r.氏名, "")
        Next
        mIsDisableEvent = False
        mBase.Refresh()
    End Sub

    Private Sub mBase_Paint(sender As Object, e As PaintEventArgs) Handles mBase.Paint
        Dim g As Graphics = e.Graphics
        Dim w As Integer = Me.mBase.Width
        Dim lineColor As Color = Color.FromArgb(&H80, &H80, &H80)
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, w, Me.mBase.Height, m背景色, m背景色, 1)
        Dim y As Integer = 0
        For i As Integer = 0 To m行数 - 1
            Dim idx As Integer = Me.mScrl.Value + i
            Dim bColor As Color = m背景色
            Dim color文字 As Color = Color.Black
            If idx < Items.Count Then
                Dim d As ObjListData = Items(idx)
                If d.Is他事業所 Then bColor = PropIni.Get他事業所_背景色()
                If d.Is予防 Then color文字 = PropIni.Get介護予防_文字色()
                If d.Is選択行 Then
                    bColor = m選択色
                ElseIf d.エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then
                    bColor = m選択不可色
                    color文字 = If(d.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし, Color.Green, Color.FromArgb(&HC0, &H0, &H0))
                End If
            End If
            Dim r As 行コントロール = mRows(i)
            For Each c As Control In New Control() {r.氏名, r.被保番号, r.様式11, r.計画費, r.提供費}
                If c.BackColor <> bColor Then c.BackColor = bColor
            Next
            If r.氏名.ForeColor <> color文字 Then r.氏名.ForeColor = color文字
            fc.gグラフィック関係.draw四角形_グラデーション(g, 0, y, w, y + m行の高さ, If(bColor = m背景色, Color.FromArgb(&HF0, &HFA, &HFF), bColor), bColor)
            fc.gグラフィック関係.draw直線(g, 0, y + m行の高さ - 1, w, y + m行の高さ - 1, lineColor, 1)
            y += m行の高さ
        Next
    End Sub

    Private Sub mScrl_ValueChanged(sender As Object, e As EventArgs) Handles mScrl.ValueChanged
        refreshControl()
    End Sub

    Private Function rowIndex(ByVal sender As Object) As Integer
        Dim uc As Control = TryCast(sender, Control)
        If uc Is Nothing OrElse uc.Tag Is Nothing Then Return -1
        Return CInt(uc.Tag) + Me.mScrl.Value
    End Function

    ''' <summary>A radio or check box of a row changed: the row's data takes the new value.</summary>
    Private Sub Event_ValueChanged(sender As Object, e As EventArgs)
        If mIsDisableEvent Then Exit Sub
        Dim index As Integer = rowIndex(sender)
        If index < 0 OrElse Items.Count <= index Then Exit Sub
        Dim r As 行コントロール = mRows(CInt(CType(sender, Control).Tag))
        Dim d As ObjListData = Items(index)
        If TypeOf sender Is RadioButton Then
            ' Unchecking the previous radio also raises CheckedChanged; only the checked one counts.
            If Not CType(sender, RadioButton).Checked Then Exit Sub
            If sender Is r.新規 Then
                d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_新規
            ElseIf sender Is r.修正 Then
                d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_修正
            ElseIf sender Is r.取消 Then
                d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_取消
            Else
                d.列3様式11_区分 = en.請求_利用者JOB_様式11.様式1_なし
            End If
        ElseIf sender Is r.計画費 Then
            d.列7様式7 = r.計画費.Checked
        Else
            d.列8様式2_3 = r.提供費.Checked
        End If
        RaiseEvent _MyValueChanged(Me, d)
        mBase.Refresh()
    End Sub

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
                RaiseEvent _MySelectedChanged(Me, Me.Items(index))
                Me.refreshControl()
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
