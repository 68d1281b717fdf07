' Displays a scrolling list of FCLib.cComboData items on a stack of gradient row buttons inside
' Panel1. The scroll bar value is the index of the item on the first row. Each button's Tag holds
' its 1-based row number, so a row shows item "scroll value + row - 1". repositioning creates or
' removes row buttons to fill the scroll bar height, refreshScrollBar sizes the scroll range from
' the row count, and Refresh copies item text, selection and colors onto the buttons. A click runs
' ComMyButton_BeforeClick and then ComMyButton_Click, which raise the list events, and
' MyButton1_MyBeforePaint draws each row's item text itself unless a host handler takes over.
Option Strict On
Option Explicit On
Imports FCLib
Public Class MyGradSelectList
    ''' <summary>
    ''' Carries the item selected before the click (mListIndex), or Nothing when there is none, not
    ''' the item on the clicked row; the next event carries that one. Both share the same ByRef
    ''' isCancel.
    ''' </summary>
    Public Event _MyListClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
    Public Event _MyListClicking_クリック行Obj(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
    Public Event _MyListDoubleClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
    Public Event _MyListClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
    ''' <summary>
    ''' Raised before the default row drawing; a handler that sets IsNoDisp to True replaces that
    ''' drawing completely.
    ''' </summary>
    Public Event _MyPainting(ByVal sender As MyButton, ByVal g As Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)
    Public Event _MyPainted(ByVal sender As MyButton, ByVal g As Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByVal g3dList As Microsoft.VisualBasic.Collection)
    Public Event _MyListVScrollChange(ByVal sender As Object, ByVal topListIndex As Integer)
    Private BUTTON_NAME As String = "MyButton"
    ''' <summary>
    ''' Gap added below each row; row pitch is m行の高さ + m行間, e.g. 17 + 0 gives rows at 0, 17, 34.
    ''' </summary>
    Private m行間 As Integer = 0 'ピクセル単位
    Private m行の高さ As Integer = 17 'ピクセル単位
    ''' <summary>
    ''' Number of row buttons that fit in the bar height, set by repositioning; it is the scroll
    ''' page size and the visible window used by ListIndex.
    ''' </summary>
    Private m行数 As Integer = 0
    Private m行頭Index As Integer
    ''' <summary>
    ''' Changing this list directly does not resize the scroll bar; ListAdd, ListInsert and ListDel
    ''' call refreshScrollBar.
    ''' </summary>
    Public List As New List(Of FCLib.cComboData)

    Public Property _My行間() As Integer
        Get
            Return m行間
        End Get
        Set(ByVal value As Integer)
            m行間 = value
            ' The row layout depends on the pitch, so the buttons are rebuilt at once.
            repositioning()
        End Set
    End Property
    Public Property _My行の高さ As Integer
        Get
            Return m行の高さ
        End Get
        Set(ByVal value As Integer)
            m行の高さ = value
            ' MyButton1 is resized first because setMyButton copies its height to every other row
            ' button during repositioning.
            MyButton1.Height = value
            repositioning()
        End Set
    End Property
    Public ReadOnly Property _My行数() As Integer
        Get
            Return m行数
        End Get
    End Property
    ''' <summary>
    ''' Reads -1 for an empty list, otherwise the scroll value.
    ''' </summary>
    Public Property _My行頭Index() As Integer
        Get
            If List.Count = 0 Then
                Return -1
            Else
                Return VScrollBar1.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' An empty list, a negative value or one above List.Count leaves the scroll position
            ' unchanged.
            If List.Count = 0 OrElse List.Count < value Then
                Exit Property
            End If
            If value < 0 Then
                Exit Property
            End If
            ' Below one page the value becomes the top row; from one page on, the top is value
            ' minus the page size, clamped to 0..Maximum, e.g. value 5 with a page of 8 gives top
            ' 5 and value 20 gives top 12.
            If value < VScrollBar1.LargeChange Then
                VScrollBar1.Value = value
            Else
                VScrollBar1.Value = Math.Min(VScrollBar1.Maximum, Math.Max(0, value - VScrollBar1.LargeChange + 0))
            End If
        End Set
    End Property
    ''' <summary>
    ''' True from the before-click handler until the click handler runs; while set, ListIndex
    ''' ignores every value except -1, so handlers of the clicking events cannot move the selection.
    ''' A cancel clears it.
    ''' </summary>
    Private mIsDisable_Between_Clicking_And_Click As Boolean
    ''' <summary>
    ''' -1 means no item is selected.
    ''' </summary>
    Private mListIndex As Integer = -1
    Public Property ListIndex() As Integer
        Get
            Return mListIndex
        End Get
        Set(ByVal value As Integer)
            If List.Count > 0 Then
                If -1 = value Then
                    mListIndex = -1
                    Me.Refresh()
                ElseIf value < List.Count Then
                    If mIsDisable_Between_Clicking_And_Click Then Exit Property
                    Debug.Print("MyGradSelectList:[Prop]mListIndex = " & value)
                    mListIndex = value
                    Dim idx As Integer
                    Dim isScrollNone As Boolean = False
                    ' Checks whether the item already lies in the visible window of m行数 rows
                    ' starting at the scroll value.
                    For idx = VScrollBar1.Value To List.Count - 1
                        If (idx - VScrollBar1.Value) >= m行数 Then Exit For
                        If idx = value Then
                            isScrollNone = True
                            Exit For
                        End If
                    Next
                    If isScrollNone Then
                        Debug.Print("MyGradSelectList1:スクロール無し！！！")
                        'まずスクロールする必要なし
                        Dim btnNo As Integer = value - VScrollBar1.Value + 1
                        ComMyButton_Click(findMyButton(btnNo), New System.EventArgs)
                        Exit Property
                    End If
                    ' Puts the item on the top row but pulls the top back so the last page stays
                    ' full: 30 items, 8 rows, value 25 gives top 22 and row 4.
                    Dim topIdx As Integer = value
                    If topIdx + m行数 >= List.Count Then topIdx = List.Count - m行数
                    If topIdx < 0 Then topIdx = 0
                    VScrollBar1.Value = topIdx
                    If topIdx < VScrollBar1.Value + m行数 Then
                        Dim btnNo As Integer = value - topIdx + 1
                        ComMyButton_Click(findMyButton(btnNo), New System.EventArgs)
                    End If
                End If
            End If
        End Set
    End Property
    Public Property ListIndexWithNoEvent As Integer
        Get
            '何もしない
            Return -1
        End Get
        Set(ByVal value As Integer)
            ' Selects only on the current page without scrolling and without raising any event; an
            ' item off the page finds no button and leaves the selection at -1.
            Dim btnNo As Integer = value - VScrollBar1.Value + 1
            Dim clickableBtn As MyButton = findMyButton(btnNo)
            mListIndex = -1
            If clickableBtn Is Nothing Then Exit Property
            For Each obj In Panel1.Controls
                Dim targetButton As MyButton = TryCast(obj, MyButton)
                If targetButton IsNot Nothing AndAlso targetButton.Tag IsNot Nothing Then
                    If clickableBtn.Tag.ToString = targetButton.Tag.ToString Then
                        targetButton._MyIs選択状態 = True
                        mListIndex = VScrollBar1.Value + fc.ToInt(CStr(targetButton.Tag), False) - 1
                        Debug.Print("MyGradSelectList:[ListIndexWithNoEvent()]mListIndex = " & mListIndex)
                    Else
                        targetButton._MyIs選択状態 = False
                    End If
                    targetButton.Refresh()
                End If
            Next

        End Set
    End Property
    Private mIsEnableWheel As Boolean = False
    Public Property _MyIs有効_ホイール() As Boolean
        Get
            Return mIsEnableWheel
        End Get
        Set(ByVal value As Boolean)
            mIsEnableWheel = False
        End Set
    End Property

    ''' <summary>
    ''' Returns the row button whose Tag equals btnNo, or Nothing when no such row exists.
    ''' </summary>
    Private Function findMyButton(ByVal btnNo As Integer) As MyButton
        Dim target As MyButton
        For Each obj In Panel1.Controls
            target = TryCast(obj, MyButton)
            If target IsNot Nothing Then
                If fc.ToInt(CStr(target.Tag), False) = btnNo Then Return target
            End If
        Next
        Return Nothing
    End Function
#Region "リスト操作"
    ''' <summary>
    ''' Appends and then resizes the scroll range for the new count.
    ''' </summary>
    Public Sub ListAdd(ByVal btn As FCLib.cComboData)
        List.Add(btn)
        refreshScrollBar()
    End Sub
    Public Sub ListInsert(ByVal Index As Integer, ByVal btn As FCLib.cComboData)
        ' Any index at or past the end appends instead of inserting.
        If Index >= List.Count Then
            ListAdd(btn)
        Else
            List.Insert(Index, btn)
            refreshScrollBar()
        End If
    End Sub
    Public Sub ListDel(ByVal Index As Integer)
        List.RemoveAt(Index)
        ' The selection follows its item: one below the removed item moves up, and the removed
        ' item itself leaves no selection.
        If Index < mListIndex Then
            mListIndex -= 1
        ElseIf Index = mListIndex Then
            mListIndex = -1
        End If
        refreshScrollBar()
    End Sub
    ''' <summary>
    ''' Matches items by 内部キー; the first match is selected through ListIndex, which scrolls to it
    ''' and raises _MyListClick. With no match the selection is cleared without a redraw.
    ''' </summary>
    Public Sub ListSelect(ByVal obj As FCLib.cComboData)
        If List Is Nothing OrElse List.Count = 0 Then
            Exit Sub
        ElseIf List.Item(0) Is Nothing Then
            Exit Sub
        End If

        For idx As Integer = 0 To List.Count - 1
            If List(idx).内部キー = obj.内部キー Then
                ListIndex = idx
                Exit Sub
            End If
        Next
        mListIndex = -1
    End Sub
    ''' <summary>
    ''' With more items than rows, Maximum is Count - 1 and the page is m行数, so the top row can
    ''' reach Count - m行数: 30 items and 8 rows allow 0 to 22. Otherwise the bar is emptied to 0..0
    ''' and disabled, so item 0 is always on the first row.
    ''' </summary>
    Private Sub refreshScrollBar()
        With Me.VScrollBar1
            If List.Count > m行数 Then
                .Maximum = List.Count - 1
                .LargeChange = m行数
                .Enabled = True
            Else
                .Minimum = 0
                ' Value is zeroed before Maximum drops to 0 so it never lies outside the range
                ' while the range shrinks.
                .Value = 0
                .Maximum = 0
                .Enabled = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Empties the list and blanks every row button; the button redraw is skipped between
    ''' BeginUpdate and EndUpadte.
    ''' </summary>
    Public Sub ListClear()
        List.Clear()
        mListIndex = -1
        For Each obj In Panel1.Controls
            Dim target As MyButton = TryCast(obj, MyButton)
            If target IsNot Nothing Then
                target._MyIs選択状態 = False
                target._My文字列 = ""
                If Not Me.mIsNoInvalidateFlag Then target.Refresh()
            End If
        Next
        With Me.VScrollBar1
            .Minimum = 0
            .Value = .Minimum
            .Maximum = .Value
        End With
    End Sub
#End Region
#Region "表示更新の有無を制御"
    ''' <summary>
    ''' While True, Refresh returns at once, the paint hooks return without drawing, and scroll
    ''' changes raise no event.
    ''' </summary>
    Private mIsNoInvalidateFlag As Boolean = False
    Public Sub BeginUpdate()
        Me.mIsNoInvalidateFlag = True
    End Sub
    ''' <summary>
    ''' Redraws the rows and then resizes the scroll range for whatever was added during the update.
    ''' </summary>
    Public Sub EndUpadte()
        Me.mIsNoInvalidateFlag = False
        Me.Refresh()
        refreshScrollBar()
    End Sub
#End Region

#Region "MyButtonのプロパティを操作するためのプロパティ"
    ''' <summary>
    ''' These colors reach the row buttons only in the constructor and in Refresh, so a change shows
    ''' after the next Refresh.
    ''' </summary>
    Private mTextColor As Color = Color.Black
    Public Property _My通常_文字色() As Color
        Get
            Return mTextColor
        End Get
        Set(ByVal value As Color)
            mTextColor = value
        End Set
    End Property
    ''' <summary>
    ''' Used both as the buttons' normal face color and as the light end of the gradient drawn
    ''' behind each normal row.
    ''' </summary>
    Private mFaceBrightColor As Color = Color.FromArgb(249, 253, 255)
    Public Property _My通常_表面明色() As Color
        Get
            Return mFaceBrightColor
        End Get
        Set(ByVal value As Color)
            mFaceBrightColor = value
        End Set
    End Property
    ''' <summary>
    ''' Dark end of the row gradient; it is used only in MyButton1_MyBeforePaint.
    ''' </summary>
    Private mFaceDarkColor As Color = Color.FromArgb(233, 237, 241)
    Public Property _My通常_表面暗色() As Color
        Get
            Return mFaceDarkColor
        End Get
        Set(ByVal value As Color)
            mFaceDarkColor = value
        End Set
    End Property
    Private mBrightShadowColor As Color = Color.White
    Public Property _My通常_左上枠色() As Color
        Get
            Return mBrightShadowColor
        End Get
        Set(ByVal value As Color)
            mBrightShadowColor = value
        End Set
    End Property
    Private mDarkShadowColor As Color = Color.FromArgb(255, 187, 187, 187)
    Public Property _My通常_右下枠色() As Color
        Get
            Return mDarkShadowColor
        End Get
        Set(ByVal value As Color)
            mDarkShadowColor = value
        End Set
    End Property

    Private mSelectedTextColor As Color = Color.White
    Public Property _My選択中_文字色() As Color
        Get
            Return mSelectedTextColor
        End Get
        Set(ByVal value As Color)
            mSelectedTextColor = value
        End Set
    End Property
    Private mSelectedFaceColor As Color = Color.FromArgb(255, 136, 136, 136)
    Public Property _My選択中_表面色() As Color
        Get
            Return mSelectedFaceColor
        End Get
        Set(ByVal value As Color)
            mSelectedFaceColor = value
        End Set
    End Property
    Private mSelectedBrightShadowColor As Color = Color.Black
    Public Property _My選択中_左上枠色() As Color
        Get
            Return mSelectedBrightShadowColor
        End Get
        Set(ByVal value As Color)
            mSelectedBrightShadowColor = value
        End Set
    End Property
    Private mSelectedDarkShadowColor As Color = Color.FromArgb(255, 136, 136, 136)
    Public Property _My選択中_右下枠色() As Color
        Get
            Return mSelectedDarkShadowColor
        End Get
        Set(ByVal value As Color)
            mSelectedDarkShadowColor = value
        End Set
    End Property

    Private mFocusTextColor As Color = Color.Black
    Public Property _Myフォーカス_文字色() As Color
        Get
            Return mFocusTextColor
        End Get
        Set(ByVal value As Color)
            mFocusTextColor = value
        End Set
    End Property
    Private mFocusFaceColor As Color = Color.FromArgb(255, 220, 220, 220)
    Public Property _Myフォーカス_表面色() As Color
        Get
            Return mFocusFaceColor
        End Get
        Set(ByVal value As Color)
            mFocusFaceColor = value
        End Set
    End Property
    Private mFocusBrightShadowColor As Color = Color.White
    Public Property _Myフォーカス_左上枠色() As Color
        Get
            Return mFocusBrightShadowColor
        End Get
        Set(ByVal value As Color)
            mFocusBrightShadowColor = value
        End Set
    End Property
    Private mFocusDarkShadowColor As Color = Color.FromArgb(255, 134, 134, 134)
    Public Property _Myフォーカス_右下枠色() As Color
        Get
            Return mFocusDarkShadowColor
        End Get
        Set(ByVal value As Color)
            mFocusDarkShadowColor = value
        End Set
    End Property

    Private mDisableTextColor As Color = Color.FromArgb(255, 192, 192, 192)
    Public Property _My無効_文字色() As Color
        Get
            Return mDisableTextColor
        End Get
        Set(ByVal value As Color)
            mDisableTextColor = value
        End Set
    End Property
    Private mDisableFaceColor As Color = Color.White
    Public Property _My無効_表面色() As Color
        Get
            Return mDisableFaceColor
        End Get
        Set(ByVal value As Color)
            mDisableFaceColor = value
        End Set
    End Property
    Private mDisableBrightShadowColor As Color = Color.White
    Public Property _My無効_左上枠色() As Color
        Get
            Return mDisableBrightShadowColor
        End Get
        Set(ByVal value As Color)
            mDisableBrightShadowColor = value
        End Set
    End Property
    Private mDisableDarkShadowColor As Color = Color.FromArgb(255, 187, 187, 187)
    Public Property _My無効_右下枠色() As Color
        Get
            Return mDisableDarkShadowColor
        End Get
        Set(ByVal value As Color)
            mDisableDarkShadowColor = value
        End Set
    End Property

    ''' <summary>
    ''' When True, every row with an item is drawn with the normal gradient whatever its focus,
    ''' pressed or disabled state.
    ''' </summary>
    Private m行表示_無変化 As Boolean = False
    Public Property _My行表示_無変化() As Boolean '182_0106
        Get
            Return m行表示_無変化
        End Get
        Set(ByVal value As Boolean)
            m行表示_無変化 = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' MyButton1 is the template row: setMyButton copies its colors, font, size and position to
    ''' every row button that repositioning creates.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        With Me.VScrollBar1
            .Minimum = 0
            .Value = 0
            .Maximum = 0
            .Enabled = False
        End With
        With Me.MyButton1
            ' Tag is set from m行数 here, before repositioning renumbers the rows.
            .Tag = CStr(m行数)
            .Height = m行の高さ
            .Width = Panel1.Width - VScrollBar1.Width - 0
            'プロパティでは全ての色を設定すること。
            ._My通常_文字色 = _My通常_文字色
            ._My通常_表面色 = _My通常_表面明色
            ._My通常_左上枠色 = _My通常_左上枠色
            ._My通常_右下枠色 = _My通常_右下枠色

            ._My選択中_文字色 = _My選択中_文字色
            ._My選択中_表面色 = _My選択中_表面色
            ._My選択中_左上枠色 = _My選択中_左上枠色
            ._My選択中_右下枠色 = _My選択中_右下枠色

            ._Myフォーカス_文字色 = _Myフォーカス_文字色
            ._Myフォーカス_表面色 = _Myフォーカス_表面色
            ._Myフォーカス_左上枠色 = _Myフォーカス_左上枠色
            ._Myフォーカス_右下枠色 = _Myフォーカス_右下枠色

            ._My無効_文字色 = _My無効_文字色
            ._My無効_表面色 = _My無効_表面色
            ._My無効_左上枠色 = _My無効_左上枠色
            ._My無効_右下枠色 = _My無効_右下枠色
        End With
        ' MyButton1's paint hooks are attached by the Handles clauses below; the click hooks are
        ' attached here, the same way repositioning attaches all of them to new rows.
        AddHandler MyButton1._MyClick, AddressOf ComMyButton_Click
        AddHandler MyButton1._MyDoubleClick, AddressOf ComMyButton_DoubleClick
        AddHandler MyButton1._MyClicking, AddressOf ComMyButton_BeforeClick
    End Sub

    ''' <summary>
    ''' Set by the double-click handler so the shared click handler raises _MyListDoubleClick
    ''' instead of _MyListClick; it is reset after every click with a selection.
    ''' </summary>
    Private mIsDoubleClick As Boolean = False
    Private Sub ComMyButton_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is Nothing Then Return
        mIsDoubleClick = True
        ComMyButton_Click(sender, e)
    End Sub

    Private Sub ComMyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Ends the before-click period, so ListIndex accepts values again.
        mIsDisable_Between_Clicking_And_Click = False
        If sender Is Nothing Then Exit Sub
        Dim selectedButton As MyButton = CType(sender, MyButton)
        ' Marks only the button whose Tag matches the sender as selected and derives the item
        ' index from its row: scroll 10, row 3 gives 12. A row past the end of the list still sets
        ' mListIndex but raises no event.
        mListIndex = -1
        For Each obj In Me.Panel1.Controls
            Dim targetButton As MyButton = TryCast(obj, MyButton)
            If targetButton IsNot Nothing Then
                If selectedButton.Tag.ToString = targetButton.Tag.ToString Then
                    targetButton._MyIs選択状態 = True
                    mListIndex = VScrollBar1.Value + fc.ToInt(CStr(targetButton.Tag), False) - 1
                    Debug.Print("MyGradSelectList:[ComBtnClick]mListIndex = " & mListIndex)
                Else
                    targetButton._MyIs選択状態 = False
                End If
                targetButton.Refresh()
            End If
        Next
        If mListIndex >= 0 Then
            If mIsDoubleClick Then
                mIsDoubleClick = False
                If mListIndex < List.Count Then
                    Dim item As FCLib.cComboData = List(mListIndex)
                    RaiseEvent _MyListDoubleClick(mListIndex, item)
                End If
            Else
                If mListIndex < List.Count Then
                    Dim item As FCLib.cComboData = List(mListIndex)
                    RaiseEvent _MyListClick(mListIndex, item)
                End If
            End If
            mIsDoubleClick = False
        End If
    End Sub
    ''' <summary>
    ''' Item index of the clicked row, readable from the clicking event handlers; it is -1 again
    ''' once the before-click handler finishes.
    ''' </summary>
    Public BeforeClick_SelectedIndex As Integer '182_0106
    Private Sub ComMyButton_BeforeClick(ByVal sender As MyButton, ByRef isCancel As Boolean)
        If sender Is Nothing Then Exit Sub
        BeforeClick_SelectedIndex = -1
        Dim selectedButton As MyButton = sender
        ' The clicked row's item index is scroll value + row - 1, as in the click handler.
        For Each obj In Me.Panel1.Controls
            Dim targetButton As MyButton = TryCast(obj, MyButton)
            If targetButton IsNot Nothing Then
                If selectedButton.Tag.ToString = targetButton.Tag.ToString Then
                    BeforeClick_SelectedIndex = VScrollBar1.Value + fc.ToInt(CStr(targetButton.Tag), False) - 1
                End If
            End If
        Next
        ' mListIndex still holds the selection made before this click.
        If 0 <= mListIndex AndAlso mListIndex < List.Count Then
            Dim item As FCLib.cComboData = List(mListIndex)
            mIsDisable_Between_Clicking_And_Click = True
            RaiseEvent _MyListClicking(sender, isCancel, item)
        Else
            mIsDisable_Between_Clicking_And_Click = True
            RaiseEvent _MyListClicking(sender, isCancel, Nothing)
        End If
        ' isCancel is passed ByRef to both events, so this handler sees any cancel from the first
        ' one and may change it.
        If 0 <= Me.BeforeClick_SelectedIndex AndAlso Me.BeforeClick_SelectedIndex < List.Count Then
            RaiseEvent _MyListClicking_クリック行Obj(sender, isCancel, List.Item(BeforeClick_SelectedIndex))
        End If
        If isCancel Then mIsDisable_Between_Clicking_And_Click = False
        BeforeClick_SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Lays out the row buttons when the row height is smaller than the bar height. Buttons more
    ''' than gap + 10 pixels below the bar bottom are removed; the rest are renumbered from their
    ''' Tag and moved to (row - 1) times the pitch, with 下限 tracking the bottom of the lowest. A
    ''' call that removes buttons adds none, and then m行数 keeps the last visited button's number.
    ''' </summary>
    Private Sub repositioning()
        Me.MyButton1.Width = Me.Panel1.Width - Me.VScrollBar1.Width
        m行数 = 1
        Dim 高さ As Integer = m行の高さ
        Dim 下限 As Integer = MyButton1.Top
        If 高さ < Me.VScrollBar1.Height Then
            Dim 削除対象 As New List(Of MyButton)
            For Each obj In Me.Panel1.Controls
                Dim target As MyButton
                target = TryCast(obj, MyButton)
                If target IsNot Nothing Then
                    If target.Top > VScrollBar1.Top + VScrollBar1.Height + m行間 + 10 Then
                        '削除対象に追加
                        削除対象.Add(target)
                    Else
                        m行数 = fc.ToInt(CStr(target.Tag), False)
                        'リストにない余分なボタン（既に非表示中のボタン）を検知した時の条件としては
                        'マスター情報ボタン非表示中
                        '   余分なボタンのTop値がスクロールバーのHeightより大きくなっている（下にある）
                        'マスター情報ボタン表示中
                        '   余分なボタンのTop値が０のまま
                        setMyButton(m行数, (m行数 - 1) * (m行の高さ + m行間), target)
                        ' Bottom of this row, e.g. row 5 with pitch 17 gives 85.
                        If m行数 * (m行の高さ + m行間) > 下限 Then
                            下限 = m行数 * (m行の高さ + m行間)
                        End If
                    End If

                End If
            Next
            ' Buttons are removed after the loop, not inside it, because the loop walks
            ' Panel1.Controls.
            If 削除対象.Count > 0 Then
                For Each target In 削除対象
                    Me.Panel1.Controls.Remove(target)
                    target.Dispose()
                Next
            Else
                'ボタンを追加する必要がある場合
                Do While 下限 + m行の高さ + m行間 <= Me.VScrollBar1.Top + Me.VScrollBar1.Height
                    m行数 += 1
                    Dim target As New MyButton
                    ' New rows get the same click and paint handlers as MyButton1, so every row
                    ' reports to the same methods.
                    AddHandler target._MyClicking, AddressOf ComMyButton_BeforeClick
                    AddHandler target._MyClick, AddressOf ComMyButton_Click
                    AddHandler target._MyDoubleClick, AddressOf ComMyButton_DoubleClick
                    AddHandler target._MyPainting, AddressOf MyButton1_MyBeforePaint
                    AddHandler target._MyPainted, AddressOf MyButton1_MyAfterPaint
                    Me.Panel1.Controls.Add(target)
                    setMyButton(m行数, 下限, target)
                    下限 += m行の高さ + m行間
                Loop
                ' The number of whole rows in the bar height, one per row button: 150 / 17
                ' = 8.82 gives 8. This is the page size and the visible-row count in ListIndex. A
                ' row height plus gap of 0 makes the division infinite and CInt throws.
                m行数 = CInt(Fix(Me.VScrollBar1.Height / (m行の高さ + m行間)))
                If 19 = m行数 Then m行数 = m行数
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps each button to item "scroll value + row - 1". Rows with an item are enabled, show the
    ''' item's ToString and are selected when the index equals mListIndex; rows past the end are
    ''' blanked and disabled. The base Refresh is not called; each button is refreshed itself.
    ''' </summary>
    Public Overrides Sub Refresh()
        If Me.mIsNoInvalidateFlag Then Exit Sub
        For Each obj In Me.Panel1.Controls
            Dim targetButton As MyButton = TryCast(obj, MyButton)
            If targetButton IsNot Nothing Then
                With targetButton
                    Dim listIdx As Integer = VScrollBar1.Value + fc.ToInt(CStr(targetButton.Tag), False) - 1
                    If 0 <= listIdx And listIdx < List.Count Then
                        .Enabled = True
                        ._My文字列 = List(listIdx).ToString
                        If listIdx = Me.mListIndex Then
                            ._MyIs選択状態 = True
                        Else
                            ._MyIs選択状態 = False
                        End If
                    Else
                        ' The control's own disabled colors are set to the normal bright face, and
                        ' they are copied to the button below, so blank rows take the color of
                        ' normal rows; these properties keep that value afterwards.
                        Me._My無効_表面色 = Me._My通常_表面明色
                        Me._My無効_左上枠色 = Me._My通常_表面明色
                        Me._My無効_右下枠色 = Me._My通常_表面明色
                        ._My文字列 = ""
                        .Enabled = False '182_0106
                    End If
                    '単純にMyButtonとプロパティの繋ぎをするだけのコード
                    ._My通常_文字色 = _My通常_文字色
                    ._My通常_表面色 = _My通常_表面明色
                    ._My通常_左上枠色 = _My通常_左上枠色
                    ._My通常_右下枠色 = _My通常_右下枠色

                    ._Myフォーカス_文字色 = _Myフォーカス_文字色
                    ._Myフォーカス_表面色 = _Myフォーカス_表面色
                    ._Myフォーカス_左上枠色 = _Myフォーカス_左上枠色
                    ._Myフォーカス_右下枠色 = _Myフォーカス_右下枠色

                    ._My選択中_文字色 = _My選択中_文字色
                    ._My選択中_表面色 = _My選択中_表面色
                    ._My選択中_左上枠色 = _My選択中_左上枠色
                    ._My選択中_右下枠色 = _My選択中_右下枠色

                    ._My無効_文字色 = _My無効_文字色
                    ._My無効_表面色 = _My無効_表面色
                    ._My無効_左上枠色 = _My無効_左上枠色
                    ._My無効_右下枠色 = _My無効_右下枠色

                    .Refresh()
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Names and tags the button by row number and copies MyButton1's colors, font, text position,
    ''' size and left edge to it. In design mode the row shows its row number as text. It starts
    ''' disabled until Refresh gives it an item.
    ''' </summary>
    Private Sub setMyButton(ByVal Index As Integer, ByVal pTop As Integer, ByRef toButton As MyButton)
        Dim baseButton As MyButton = MyButton1
        With toButton
            .Name = "MyButton" & CStr(Index)
            .Tag = CStr(Index)
            If fc._Isデザインモード() Then
                ._My文字列 = String.Format("({0}行目)", Index)
            Else
                ._My文字列 = ""
            End If
            ._Myボタンタイプ = FCLib.en.ButtonType.グラデーション
            'プロパティでは全ての色を設定すること。
            ._Myフォーカス_右下枠色 = baseButton._Myフォーカス_右下枠色
            ._Myフォーカス_左上枠色 = baseButton._Myフォーカス_左上枠色
            ._Myフォーカス_表面色 = baseButton._Myフォーカス_表面色
            ._Myフォーカス_文字色 = baseButton._Myフォーカス_文字色

            ._My選択中_右下枠色 = baseButton._My選択中_右下枠色
            ._My選択中_左上枠色 = baseButton._My選択中_左上枠色
            ._My選択中_表面色 = baseButton._My選択中_表面色
            ._My選択中_文字色 = baseButton._My選択中_文字色

            ._My通常_右下枠色 = baseButton._My通常_右下枠色
            ._My通常_左上枠色 = baseButton._My通常_左上枠色
            ._My通常_表面色 = baseButton._My通常_表面色
            ._My通常_文字色 = baseButton._My通常_文字色

            ._My文字表示位置 = baseButton._My文字表示位置
            ._My文字列フォント = baseButton._My文字列フォント

            ._My無効_右下枠色 = baseButton._My無効_右下枠色
            ._My無効_左上枠色 = baseButton._My無効_左上枠色
            ._My無効_表面色 = baseButton._My無効_表面色
            ._My無効_文字色 = baseButton._My無効_文字色
            .Top = pTop
            .Width = baseButton.Width
            .Height = baseButton.Height
            .Left = baseButton.Left
            .Enabled = False '182_0106
        End With
    End Sub

    ''' <summary>
    ''' The bar height limits how many rows fit, so resizing it rebuilds the rows.
    ''' </summary>
    Private Sub VScrollBar1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.SizeChanged
        repositioning()
    End Sub

    ''' <summary>
    ''' A new top row changes which item each button shows, so the rows are redrawn; neither happens
    ''' during an update.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        If mIsNoInvalidateFlag Then Exit Sub
        RaiseEvent _MyListVScrollChange(sender, VScrollBar1.Value)
        Refresh()
    End Sub

    ''' <summary>
    ''' Sets the top row directly, with no clamping of its own.
    ''' </summary>
    Public Sub SetVScroll_TopIndex(ByVal topIndex As Integer)
        VScrollBar1.Value = topIndex
    End Sub

    ''' <summary>
    ''' Forwards the after-paint only for the 非表示中 state.
    ''' </summary>
    Private Sub MyButton1_MyAfterPaint(ByVal sender As MyButton, ByVal g As Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByVal g3dList As Microsoft.VisualBasic.Collection) Handles MyButton1._MyPainted
        If Me.mIsNoInvalidateFlag Then Exit Sub
        If Status = en.ボタン_表示状態.非表示中 Then
            RaiseEvent _MyPainted(sender, g, Status, g3dList)
        End If
    End Sub

    ''' <summary>
    ''' Draws a row with an item itself: background first, then each text piece of the item. Rows
    ''' without an item are left to the button, with IsNoDisp unchanged.
    ''' </summary>
    Private Sub MyButton1_MyBeforePaint(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyButton1._MyPainting
        If Me.mIsNoInvalidateFlag Then Exit Sub
        Dim listIdx As Integer
        listIdx = VScrollBar1.Value + fc.ToInt(CStr(sender.Tag), False) - 1
        If 0 <= listIdx And listIdx < List.Count Then
            If Status = en.ボタン_表示状態.フォーカス OrElse Status = en.ボタン_表示状態.マウス押下中 Then
                ' Focus or press moves focus to Panel1 while scrolling is possible, so
                ' Panel1_MouseWheel receives the wheel.
                If Me.VScrollBar1.Enabled Then Me.Panel1.Focus()
            End If
            Dim cd As FCLib.cComboData = List(listIdx)
            'デフォルト
            RaiseEvent _MyPainting(sender, g, Status, cd, IsNoDisp, g3dList)
            If IsNoDisp Then Exit Sub

            ' The normal state, or 行表示_無変化, gets the dark-to-bright gradient; other states get a
            ' 3D rectangle.
            If _My行表示_無変化 Or Status = en.ボタン_表示状態.通常 Then

                fc.gグラフィック関係.draw四角形_グラデーション(g,
                                                     0, 0,
                                                     sender.Width, sender.Height,
                                                     _My通常_表面暗色, _My通常_表面明色)


            Else

                ' Starts with the selected colors; focus and 非表示中 replace them, and a selected
                ' 非表示中 row gets a fixed light gray face.
                Dim g3d As New FCLib.g3D_Data
                g3d.表面色 = sender._My選択中_表面色
                g3d.明影色 = sender._My選択中_左上枠色
                g3d.暗影色 = sender._My選択中_右下枠色
                If Status = en.ボタン_表示状態.フォーカス Then
                    g3d.表面色 = sender._Myフォーカス_表面色
                    g3d.明影色 = sender._Myフォーカス_左上枠色
                    g3d.暗影色 = sender._Myフォーカス_右下枠色
                ElseIf Status = en.ボタン_表示状態.非表示中 Then
                    If sender._MyIs選択状態 Then
                        g3d.表面色 = Color.FromArgb(230, 230, 230)
                    Else
                        g3d.表面色 = sender._My無効_表面色
                    End If
                    g3d.明影色 = sender._My無効_左上枠色
                    g3d.暗影色 = sender._My無効_右下枠色
                End If
                fc.gグラフィック関係.draw3D矩形(g,
                                               0, 0,
                                               sender.Width, sender.Height,
                                               g3d)

            End If
            'リストにあるデータをもとに表示する

            Dim tmpG3DData As g3D_Data
            ' Each piece is drawn at its own X position and at Y = 3, in a color chosen by the
            ' button state; only the text, color and font are passed to the drawing.
            For Each data As cComboData.ComboTextItem In cd.表示テキスト情報
                tmpG3DData.文字列 = data.表示テキスト
                tmpG3DData.文字表示X座標 = data.表示位置
                tmpG3DData.文字表示位置 = FCLib.en.表示位置.左
                ' A proportional font is created per piece from its size and bold flag and
                ' disposed after drawing; other pieces use the button's font.
                Dim proFont As Font = Nothing
                If data.Isプロポーショナルフォント Then
                    If data.Is表示テキスト太字 Then
                        proFont = New Font("ＭＳ Ｐゴシック", data.フォントサイズ, FontStyle.Bold)
                    Else
                        proFont = New Font("ＭＳ Ｐゴシック", data.フォントサイズ, FontStyle.Regular)
                    End If
                    tmpG3DData.文字フォント = proFont
                Else
                    tmpG3DData.文字フォント = sender._My文字列フォント
                End If
                Select Case Status
                    Case FCLib.en.ボタン_表示状態.通常
                        tmpG3DData.文字色 = data.表示色
                    Case FCLib.en.ボタン_表示状態.マウス押下中
                        tmpG3DData.文字色 = data.表示色
                        ' While pressed, the selected text color replaces the item's own color.
                        tmpG3DData.文字色 = sender._My選択中_文字色
                        tmpG3DData.表面色 = sender._My選択中_表面色
                        tmpG3DData.明影色 = sender._My選択中_左上枠色
                        tmpG3DData.暗影色 = sender._My選択中_右下枠色
                    Case FCLib.en.ボタン_表示状態.フォーカス
                        tmpG3DData.文字色 = data.表示色
                        tmpG3DData.表面色 = sender._Myフォーカス_表面色
                        tmpG3DData.明影色 = sender._Myフォーカス_左上枠色
                        tmpG3DData.暗影色 = sender._Myフォーカス_右下枠色
                    Case FCLib.en.ボタン_表示状態.非表示中
                        tmpG3DData.文字色 = sender._My無効_文字色
                        tmpG3DData.表面色 = sender._My無効_表面色
                        tmpG3DData.明影色 = sender._My無効_左上枠色
                        tmpG3DData.暗影色 = sender._My無効_右下枠色
                End Select
                fc.gグラフィック関係.draw文字列(g,
                                    tmpG3DData.文字表示X座標, 3,
                                    tmpG3DData.文字列,
                                    tmpG3DData.文字色,
                                    tmpG3DData.文字フォント)
                If proFont IsNot Nothing Then proFont.Dispose()
            Next
            ' Reports back through the ByRef flag that the row has been drawn, the same flag this
            ' method checks after raising _MyPainting.
            IsNoDisp = True
        End If


    End Sub

    Private Sub MySelectList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        repositioning()
    End Sub

    Private Sub Panel1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseWheel
        ' With the pointer outside the control, focus goes to the parent and nothing scrolls.
        If e.X < 0 OrElse e.X > Me.Width OrElse
            e.Y < 0 OrElse e.Y > Me.Height Then
            ''６６９－１　2019/09/12
            Me.Parent.Focus()
            Return
        End If
        ' One notch (Delta 120) moves one row, and a positive Delta scrolls up: Delta 240 at value
        ' 5 gives 3. CInt rounds half to even, so Delta 60 moves nothing.
        Dim newValue As Integer = CInt(e.Delta * 1 / 120) * -1 + VScrollBar1.Value
        If newValue < VScrollBar1.Minimum Then newValue = VScrollBar1.Minimum
        ' Keeps a full page below the top row: Maximum 29 with a page of 8 caps the value at 22.
        If newValue + VScrollBar1.LargeChange > VScrollBar1.Maximum + 1 Then newValue = VScrollBar1.Maximum - VScrollBar1.LargeChange + 1
        VScrollBar1.Value = newValue
    End Sub

    ''' <summary>
    ''' X and Y are set to 0 so the bounds test always passes, which lets a host forward wheel turns
    ''' received anywhere.
    ''' </summary>
    Public Sub _MyWheel(e As MouseEventArgs)
        e = New MouseEventArgs(MouseButtons.None, e.Clicks, 0, 0, e.Delta)
        Panel1_MouseWheel(Nothing, e)
    End Sub

End Class
