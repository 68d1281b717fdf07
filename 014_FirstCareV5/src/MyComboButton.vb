' A button-like control that holds a list of cComboData entries and shows one of them. A left
' click steps to the next entry, and a right click opens a popup menu for picking an entry,
' clearing the choice or typing a value. Every change goes through the SelectedIndex setter. It
' first raises the cancellable _My項目選択_Clicking, then stores the index, raises
' SelectedIndexChanged and repaints. Painting picks one of three colour sets (unselected, selected
' or hover) and hands drawing to fc.gグラフィック関係.draw3Dボタン. MouseDown records the pressed button for
' Click, and MouseMove and MouseLeave toggle the hover state read by Paint.
Option Explicit On
Imports FCLib

Public Class MyComboButton
    Public Event SelectedIndexChanged As EventHandler
    ''' <summary>
    ''' Raised before a selection is stored. A handler can set isCancel to True to veto it. cd is
    ''' Nothing when the new index is negative, and the SelectedIndex getter still returns the old
    ''' index during the event.
    ''' </summary>
    Public Event _My項目選択_Clicking(sender As MyComboButton, cd As cComboData, i行idx As Integer, ByRef isCancel As Boolean)
    ''' <summary>
    ''' While True, a right click shows no popup menu.
    ''' </summary>
    Dim mIgnoreEvent As Boolean
    Dim mItems As List(Of cComboData)
    ''' <summary>
    ''' Decides what the blank first menu entry does: True selects index 0, False clears the
    ''' selection to -1.
    ''' </summary>
    Dim mIs非選択状態なし As Boolean = False
    ''' <summary>
    ''' A one-shot flag that makes the SelectedIndex setter raise its events even when the value is
    ''' unchanged.
    ''' </summary>
    Dim mIs強制的なSelectedIndexイベントを発生 As Boolean = False

    Public Property Items As List(Of cComboData)
        Set(value As List(Of cComboData))
            mItems = value
        End Set
        Get
            ' In design mode the getter returns Nothing, so every member that checks for a missing
            ' list treats the control as empty. At run time the list is created on first read, so
            ' callers never get Nothing.
            If fc._Isデザインモード() Then
                Return Nothing
            ElseIf Not fc._Isデザインモード AndAlso mItems Is Nothing Then
                mItems = New List(Of cComboData)
                Return mItems
            Else
                Return mItems
            End If
        End Get
    End Property

    ''' <summary>
    ''' -1 means nothing is selected.
    ''' </summary>
    Dim mSelectedIndex As Integer = -1
    Public Property _MyIs非選択状態なし As Boolean
        Set(value As Boolean)
            mIs非選択状態なし = value
        End Set
        Get
            Return mIs非選択状態なし
        End Get
    End Property
    Public Property SelectedIndex As Integer
        Set(value As Integer)
            If Items Is Nothing Then
                Exit Property
            ElseIf value <> mSelectedIndex OrElse mIs強制的なSelectedIndexイベントを発生 Then
                ' Values at or above Count are silently ignored. Negative values pass through and
                ' are stored as they are; the getters and Paint treat any negative index as
                ' unselected.
                If value < Items.Count Then
                    ' The flag is cleared before the Clicking event, so a cancelled change still
                    ' uses it up.
                    mIs強制的なSelectedIndexイベントを発生 = False
                    Dim isCancel As Boolean = False
                    Dim cd As cComboData = Nothing
                    If 0 <= value Then
                        cd = Items(value)
                    End If
                    RaiseEvent _My項目選択_Clicking(Me, cd, value, isCancel)
                    If isCancel Then Exit Property
                    mSelectedIndex = value
                    RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                    Me.Refresh()
                    Exit Property
                End If
            End If
        End Set
        Get
            Return mSelectedIndex
        End Get
    End Property
    ''' <summary>
    ''' The setter selects the first item that Equals the value. A value with no match leaves the
    ''' selection unchanged, and Nothing clears it.
    ''' </summary>
    Public Property SelectedItem As cComboData
        Set(value As cComboData)
            If Items Is Nothing Then
                Exit Property
            ElseIf value Is Nothing Then
                SelectedIndex = -1
                Exit Property
            End If
            For i As Integer = 0 To Items.Count - 1
                If value.Equals(Items(i)) Then
                    SelectedIndex = i
                    Exit For
                End If
            Next
        End Set
        Get
            If Items Is Nothing Then
                Return Nothing
            ElseIf SelectedIndex < 0 Then
                Return Nothing
            ElseIf SelectedIndex < Items.Count Then
                Return Items(SelectedIndex)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' When True, stepping past the last item wraps to -1 (unselected) instead of 0.
    ''' </summary>
    Dim mIsクリックのトグル条件に非選択状態あり As Boolean = False
    Public Property _MyIsクリックのトグル条件に非選択状態あり As Boolean
        Set(value As Boolean)
            mIsクリックのトグル条件に非選択状態あり = value
        End Set
        Get
            Return mIsクリックのトグル条件に非選択状態あり
        End Get
    End Property

    ''' <summary>
    ''' When True, the popup menu gets a "(直接入力)" entry. 直接値入力_単位 is passed to the dialog and
    ''' appended to the display text of items created from typed values.
    ''' </summary>
    Public Property Is直接値入力あり As Boolean
    Public Property 直接値入力_単位 As String

    ''' <summary>
    ''' Returns the selected item's 内部キー, not its display text. It returns "" when nothing is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property Text As String
        Get
            If Items Is Nothing Then Return ""
            If 0 <= SelectedIndex AndAlso SelectedIndex < Items.Count Then
                Return Items(SelectedIndex).内部キー
            End If
            Return ""
        End Get
    End Property

    Dim mTextBox As TextBox

    Dim m指定の文字列で文字色を変更するSelectedIndex As Integer = 9999
    Public Property _My指定の文字列で文字色を変更するSelectedIndex As Integer
        Set(value As Integer)
            m指定の文字列で文字色を変更するSelectedIndex = value
        End Set
        Get
            Return m指定の文字列で文字色を変更するSelectedIndex
        End Get
    End Property

    Dim m指定の文字列で文字色を変更する文字色 As Color
    Public Property _My指定の文字列で文字色を変更する文字色 As Color
        Set(value As Color)
            m指定の文字列で文字色を変更する文字色 = value
        End Set
        Get
            Return m指定の文字列で文字色を変更する文字色
        End Get
    End Property

    ''' <summary>
    ''' Used when a left click starts from the unselected state. The first item whose non-empty 内部キー
    ''' equals this value is chosen instead of item 0.
    ''' </summary>
    Dim m非選択状態から始めてクリックされたときのデフォルト値 As String
    Public Property _My非選択状態から始めてクリックされたときのデフォルト値 As String
        Set(value As String)
            m非選択状態から始めてクリックされたときのデフォルト値 = value
        End Set
        Get
            Return m非選択状態から始めてクリックされたときのデフォルト値
        End Get
    End Property

    Dim mTag As String = ""
    Public Property _MyTag As String
        Set(value As String)
            mTag = value
        End Set
        Get
            Return mTag
        End Get
    End Property

    ''' <summary>
    ''' Recorded in MouseDown because the Click event arguments do not say which button was pressed.
    ''' </summary>
    Dim m押されたMouseButton As MouseButtons
    ''' <summary>
    ''' Only a left click steps the selection. For example, with 3 items, index 0 goes to 1 and then
    ''' 2, and index 2 wraps to 0, or to -1 if the toggle option is on. From -1 the click goes to
    ''' the item matching the default key if there is one, otherwise to 0.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If m押されたMouseButton <> MouseButtons.Left Then
            Exit Sub
        End If
        If Items Is Nothing Then
            Exit Sub
        End If
        ' This also covers an empty list: with Count 0 and index -1, 0 <= 0 holds. The resulting
        ' set to 0 is then ignored because 0 is not below Count.
        If Items.Count <= SelectedIndex + 1 Then
            If _MyIsクリックのトグル条件に非選択状態あり Then
                SelectedIndex = -1
            Else
                SelectedIndex = 0
            End If
            Exit Sub
        End If
        If SelectedIndex < 0 Then
            For i As Integer = 0 To Items.Count - 1
                ' Items with an empty key are skipped, so an empty default value never matches
                ' them.
                If "" <> Items(i).内部キー Then
                    If Items(i).内部キー = _My非選択状態から始めてクリックされたときのデフォルト値 Then
                        SelectedIndex = i
                        Exit Sub
                    End If
                End If
            Next
        End If
        ' When starting from -1 with no default match, this gives index 0.
        SelectedIndex = SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' The hover colours are used only while the pointer is over the control and there is no
    ''' selection, or the selected item has an empty 内部キー.
    ''' </summary>
    Dim mフォーカス_文字色 As Color = System.Drawing.Color.Black
    Public Property _Myフォーカス_文字色 As Color
        Set(value As Color)
            mフォーカス_文字色 = value
        End Set
        Get
            Return mフォーカス_文字色
        End Get
    End Property
    Dim mフォーカス_表面色 As Color = Color.FromArgb(255, 238, 213)
    Public Property _Myフォーカス_表面色 As Color
        Set(value As Color)
            mフォーカス_表面色 = value
        End Set
        Get
            Return mフォーカス_表面色
        End Get
    End Property
    Dim mフォーカス_明影色 As Color = Color.FromArgb(228, 161, 108)
    Public Property _Myフォーカス_明影色 As Color
        Set(value As Color)
            mフォーカス_明影色 = value
        End Set
        Get
            Return mフォーカス_明影色
        End Get
    End Property
    Dim mフォーカス_暗影色 As Color = Color.FromArgb(228, 161, 108)
    Public Property _Myフォーカス_暗影色 As Color
        Set(value As Color)
            mフォーカス_暗影色 = value
        End Set
        Get
            Return mフォーカス_暗影色
        End Get
    End Property

    ''' <summary>
    ''' The caption and colours used when nothing is selected, and also when the list is missing.
    ''' </summary>
    Dim m非選択時_文字列 As String = ""
    Public Property _My非選択時_文字列 As String
        Set(value As String)
            m非選択時_文字列 = value
        End Set
        Get
            Return m非選択時_文字列
        End Get
    End Property
    Dim m非選択_文字色 As Color = Color.Black
    Public Property _My非選択_文字色 As Color
        Set(value As Color)
            m非選択_文字色 = value
        End Set
        Get
            Return m非選択_文字色
        End Get
    End Property
    Dim m非選択_表面色 As Color = Color.White
    Public Property _My非選択_表面色 As Color
        Set(value As Color)
            m非選択_表面色 = value
        End Set
        Get
            Return m非選択_表面色
        End Get
    End Property

    Dim m非選択_明影色 As Color = Color.FromArgb(230, 230, 230)
    Public Property _My非選択_明影色 As Color
        Set(value As Color)
            m非選択_明影色 = value
        End Set
        Get
            Return m非選択_明影色
        End Get
    End Property
    Dim m非選択_暗影色 As Color = Color.FromArgb(160, 160, 160)
    Public Property _My非選択_暗影色 As Color
        Set(value As Color)
            m非選択_暗影色 = value
        End Set
        Get
            Return m非選択_暗影色
        End Get
    End Property

    ''' <summary>
    ''' The colours used when a selected item is drawn.
    ''' </summary>
    Dim m選択時_文字色 As Color = Color.White
    Public Property _My選択時_文字色 As Color
        Set(value As Color)
            m選択時_文字色 = value
        End Set
        Get
            Return m選択時_文字色
        End Get
    End Property
    Dim m選択時_表面色 As Color = Color.FromArgb(192, 192, 192)
    Public Property _My選択時_表面色 As Color
        Set(value As Color)
            m選択時_表面色 = value
        End Set
        Get
            Return m選択時_表面色
        End Get
    End Property
    Dim m選択時_明影色 As Color = Color.FromArgb(160, 160, 160)
    Public Property _My選択時_明影色 As Color
        Set(value As Color)
            m選択時_明影色 = value
        End Set
        Get
            Return m選択時_明影色
        End Get
    End Property
    Dim m選択時_暗影色 As Color = Color.FromArgb(230, 230, 230)
    Public Property _My選択時_暗影色 As Color
        Set(value As Color)
            m選択時_暗影色 = value
        End Set
        Get
            Return m選択時_暗影色
        End Get
    End Property

    ''' <summary>
    ''' The setter re-applies the tooltip even when the text is unchanged. MouseMove relies on this
    ''' by assigning the property to itself.
    ''' </summary>
    Dim mToolTipText As String = ""
    Public Property _Myツールチップ As String
        Set(value As String)
            If value Is Nothing Then Exit Property
            If value <> mToolTipText Then
                mToolTipText = value
            End If
            showToolTip(value)
        End Set
        Get
            Return mToolTipText
        End Get
    End Property

    Dim mMouseXY As Point
    Dim mOldMouseXY As Point
    ''' <summary>
    ''' A non-empty tooltip is applied again only when the recorded pointer position differs from
    ''' the last one applied. An empty value resets the remembered position, so the next non-empty
    ''' call always applies.
    ''' </summary>
    Private Sub showToolTip(value As String)
        If "" = value Then
            mOldMouseXY.X = 0
            mOldMouseXY.Y = 0
        Else
            If mMouseXY.X = mOldMouseXY.X _
            AndAlso mMouseXY.Y = mOldMouseXY.Y _
            Then
                Exit Sub
            Else
                mOldMouseXY.X = mMouseXY.X
                mOldMouseXY.Y = mMouseXY.Y
            End If
        End If
        If value <> "" Then
            ' The tip appears after 500 ms and, with the very long AutoPopDelay, stays visible
            ' until the pointer leaves.
            ToolTip1.AutomaticDelay = 500
            ToolTip1.AutoPopDelay = 50000000
        Else
            ToolTip1.AutomaticDelay = 0
        End If
        ToolTip1.SetToolTip(Me.PictureBox1, value)
    End Sub

    Dim mコンテキストメニュー As ContextMenuStrip
    ''' <summary>
    ''' The drawing cases are tried in order: no list, hover over an empty choice, unselected, then
    ''' selected. A real selection is drawn in the selected colours even under the pointer.
    ''' </summary>
    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        Dim g As Graphics = e.Graphics
        Dim c表面色 = Me._My非選択_表面色
        Dim c明影色 As Color = Me._My非選択_明影色
        Dim c暗影色 As Color = Me._My非選択_暗影色
        Dim c文字色 As Color = Me._My非選択_文字色

        If Items Is Nothing Then
            Dim dd As New g3D_Data
            dd.表面色 = c表面色
            dd.明影色 = c明影色
            dd.暗影色 = c暗影色
            dd.文字色 = c文字色
            dd.文字列 = Me._My非選択時_文字列
            ' In design mode an empty caption is shown as "?".
            If fc._Isデザインモード Then
                If "" = dd.文字列 Then
                    dd.文字列 = "?"
                End If
            End If

            fc.gグラフィック関係.draw3Dボタン(g, 0, 0, PictureBox1.Width - 1, PictureBox1.Height - 1, dd)
            Exit Sub
        End If

        If mOnFocus Then
            ' Short-circuiting matters here: Items(SelectedIndex) is read only when the index is
            ' not negative.
            If SelectedIndex < 0 OrElse "" = Items(SelectedIndex).内部キー Then
                Dim wTxt As String = ""
                If 0 <= SelectedIndex Then
                    ' Only the first entry of 表示テキスト情報 is ever shown, here, in the selected case
                    ' and in the menu.
                    wTxt = Items(SelectedIndex).表示テキスト情報(0).表示テキスト
                Else
                    wTxt = Me._My非選択時_文字列
                End If
                Dim dd As New g3D_Data
                dd.表面色 = Me._Myフォーカス_表面色
                dd.明影色 = Me._Myフォーカス_明影色
                dd.暗影色 = Me._Myフォーカス_暗影色
                dd.文字色 = Me._Myフォーカス_文字色
                dd.文字列 = wTxt
                dd.文字表示位置 = en.表示位置.左上詰め
                fc.gグラフィック関係.draw3Dボタン(g, 0, 0, PictureBox1.Width - 1, PictureBox1.Height - 1, dd)
                Exit Sub
            End If
        End If
        If SelectedIndex < 0 Then
            Dim dd As New g3D_Data
            dd.表面色 = c表面色
            dd.明影色 = c明影色
            dd.暗影色 = c暗影色
            dd.文字色 = c文字色
            dd.文字列 = Me._My非選択時_文字列
            fc.gグラフィック関係.draw3Dボタン(g, 0, 0, PictureBox1.Width - 1, PictureBox1.Height - 1, dd)
            Exit Sub
        Else
            Dim dd As New g3D_Data
            dd.表面色 = Me._My選択時_表面色
            dd.暗影色 = Me._My選択時_暗影色
            dd.明影色 = Me._My選択時_明影色
            dd.文字色 = Me._My選択時_文字色
            Dim ct As cComboData.ComboTextItem = Items(SelectedIndex).表示テキスト情報(0)
            dd.文字列 = ct.表示テキスト
            dd.文字表示位置 = en.表示位置.左上詰め
            fc.gグラフィック関係.draw3Dボタン(g, 0, 0, PictureBox1.Width - 1, PictureBox1.Height - 1, dd)
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        m押されたMouseButton = e.Button
        ' A right click opens the menu at the pointer position. The recorded button also makes the
        ' following Click a no-op.
        If e.Button = MouseButtons.Right Then

            SelectList_ShowPopupMenu(Me.PictureBox1, e.X, e.Y)
        End If

    End Sub
    Private Sub SelectList_ShowPopupMenu(sender As Object, x As Integer, y As Integer)
        If mIgnoreEvent Then
            Exit Sub
        End If

        If Items Is Nothing Then
            Exit Sub
        End If
        ' The upper bound is Count - 1, so an empty list gives an empty array and a menu holding
        ' only the blank entry.
        Dim wメニュー文字列(Items.Count - 1) As String
        For i = 0 To Items.Count - 1
            wメニュー文字列(i) = Items(i).表示テキスト情報(0).表示テキスト
        Next

        createポップアップメニュー(sender, wメニュー文字列)

        If mコンテキストメニュー IsNot Nothing Then
            Dim itm As ToolStripMenuItem
            Dim wText As String
            For Each itm In mコンテキストメニュー.Items
                wText = itm.Text
            Next
            mコンテキストメニュー.Show(CType(sender, Control), x, y)
        End If
    End Sub
    ''' <summary>
    ''' The old menu's handler is removed and the menu disposed before a new one is built, so only
    ''' one menu with one Click handler exists. The layout is a blank entry at position 0, one entry
    ''' per item in order, and the direct-input entry inserted at position 1. Menu positions
    ''' therefore do not match item indices, which is why the click handler matches entries by text.
    ''' </summary>
    Private Sub createポップアップメニュー(button As Object, wメニュー文字列List() As String)
        Dim menuItem As ToolStripMenuItem

        If mコンテキストメニュー IsNot Nothing Then
            RemoveHandler mコンテキストメニュー.Click, AddressOf ポップアップメニュー_Click
            mコンテキストメニュー.Dispose()
        End If
        mコンテキストメニュー = New ContextMenuStrip(New System.ComponentModel.Container)

        Dim wMenuText As String

        menuItem = New ToolStripMenuItem()
        With menuItem
            .Name = ""
            .Size = New Size(196, 22)
            .Text = .Name
        End With
        mコンテキストメニュー.Items.Add(menuItem)
        For Each wMenuText In wメニュー文字列List
            menuItem = New ToolStripMenuItem()
            With menuItem
                .Name = wMenuText
                .Size = New Size(196, 22)
                .Text = .Name
            End With
            mコンテキストメニュー.Items.Add(menuItem)
        Next
        If Me.Is直接値入力あり Then
            menuItem = New ToolStripMenuItem()
            With menuItem
                .Name = "直接入力"
                .Size = New Size(196, 22)
                .Text = "(直接入力)"
            End With
            mコンテキストメニュー.Items.Insert(1, menuItem)
        End If

        ' The handler is attached to the strip itself, not to each entry. It finds the clicked
        ' entry through its Selected state.
        AddHandler mコンテキストメニュー.Click, AddressOf ポップアップメニュー_Click

    End Sub
    ''' <summary>
    ''' True only while a menu action is assigning SelectedIndex. Handlers of the two selection
    ''' events can use it to tell a menu pick from a left-click step or a change made in code.
    ''' </summary>
    Dim mIsポップアップメニューのクリック動作 As Boolean
    Public ReadOnly Property Isポップアップメニューのクリック動作 As Boolean
        Get
            Return mIsポップアップメニューのクリック動作
        End Get
    End Property
    ''' <summary>
    ''' Finds the highlighted, enabled entry. It then handles the blank entry, the direct-input
    ''' entry or an ordinary entry, in that order.
    ''' </summary>
    Private Sub ポップアップメニュー_Click(sender As Object, e As EventArgs)
        Dim item As ToolStripItem
        For Each item In DirectCast(sender, ContextMenuStrip).Items
            If item.Selected And item.Enabled = True Then

                ' The blank first entry is recognised by position, not by text.
                If item.Equals(DirectCast(sender, ContextMenuStrip).Items(0)) Then
                    mIsポップアップメニューのクリック動作 = True
                    If _MyIs非選択状態なし Then
                        SelectedIndex = 0
                    Else
                        SelectedIndex = -1
                    End If
                    mIsポップアップメニューのクリック動作 = False
                    Exit Sub
                End If
                If Is直接値入力あり AndAlso "(直接入力)" = item.Text Then
                    Dim dlg As New dlgComboButton
                    Dim wValue As String = ""
                    If 0 <= SelectedIndex Then
                        wValue = Items(SelectedIndex).内部キー
                    End If
                    dlg.Value = wValue
                    dlg.単位 = 直接値入力_単位
                    ' The dialog's own caption is kept, and a category label chosen from
                    ' characters in Tag is put in front of it. The first matching check wins, and
                    ' each category limits input to 3 digits.
                    Dim wText As String = dlg.Text
                    dlg.Text = ""
                    If 0 < InStr(CStr(Me.Tag), "汁") Then
                        dlg.Text = "【汁物】"
                        dlg.桁数 = 3
                    ElseIf 0 < InStr(CStr(Me.Tag), "茶") Then
                        dlg.Text = "【お茶類】"
                        dlg.桁数 = 3
                    ElseIf 0 < InStr(CStr(Me.Tag), "飲") Then
                        dlg.Text = "【飲み物】"
                        dlg.桁数 = 3
                    ElseIf 0 < InStr(CStr(Me.Tag), "水分") Then
                        dlg.Text = "【水分】"
                        dlg.桁数 = 3
                    End If
                    dlg.Text &= wText

                    If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim value As Integer
                        ' Parsing normalises the input, so "007" becomes "7" and matches an
                        ' existing key "7". In that case the existing item is selected and nothing
                        ' is added.
                        If Integer.TryParse(dlg.Value, value) Then
                            dlg.Value = value.ToString
                            For i = 0 To Items.Count - 1
                                If dlg.Value = Items(i).内部キー Then
                                    mIsポップアップメニューのクリック動作 = True
                                    SelectedIndex = i
                                    mIsポップアップメニューのクリック動作 = False
                                    Exit Sub
                                End If
                            Next
                            ' Otherwise a new item is put at the top, with the value plus unit as
                            ' its display text and the value as its key.
                            Dim cd As New cComboData(dlg.Value & 直接値入力_単位, dlg.Value)
                            Items.Insert(0, cd)
                            mIsポップアップメニューのクリック動作 = True
                            ' The force flag is needed because the index may already be 0. For
                            ' example, if item 0 was selected before the insert, setting 0 again
                            ' would raise no events without it.
                            mIs強制的なSelectedIndexイベントを発生 = True
                            SelectedIndex = 0
                            mIsポップアップメニューのクリック動作 = False
                            Me.Refresh()
                            Exit Sub
                        Else
                            ' Input that is not an integer clears the selection. It is forced so
                            ' the events fire even if the control was already unselected.
                            mIsポップアップメニューのクリック動作 = True
                            mIs強制的なSelectedIndexイベントを発生 = True
                            SelectedIndex = -1
                            mIsポップアップメニューのクリック動作 = False
                            Me.Refresh()
                            Exit Sub
                        End If

                    Else
                        Exit Sub
                    End If
                End If

                ' Ordinary entries are matched to items by display text. If two items share a
                ' text, the earlier one is selected.
                For i As Integer = 0 To Items.Count - 1
                    If item.Text = Items(i).表示テキスト情報(0).表示テキスト Then
                        mIsポップアップメニューのクリック動作 = True
                        SelectedIndex = i
                        mIsポップアップメニューのクリック動作 = False
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        ' Clearing the hover state makes the next paint use the selected or unselected colours.
        mOnFocus = False
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Moves with a button held are ignored. Only the first move after the pointer enters
        ' repaints, records the position and re-shows the tooltip.
        If e.Button <> MouseButtons.None Then
            Exit Sub
        End If
        If mOnFocus = False Then
            mOnFocus = True
            PictureBox1.Refresh()
            mMouseXY.X = e.X
            mMouseXY.Y = e.Y
            Me._Myツールチップ = Me._Myツールチップ
        End If
    End Sub

    ''' <summary>
    ''' Means the pointer is over the control, not keyboard focus.
    ''' </summary>
    Dim mOnFocus As Boolean = False
    Private Sub PictureBox1_MouseUp(sender As Object, e As Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
    End Sub
End Class
