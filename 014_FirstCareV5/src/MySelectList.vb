' A scrollable list control: a vertical scroll bar picks which item of List sits in the top row,
' and a column of MyButton rows inside Panel1 shows the items from there down. Each row button
' keeps its 1-based row number in Tag, so click, paint and refresh all map a row to an item as
' scroll value + row number − 1. repositioning adds or disposes row buttons to fit the scroll
' bar's height, copying styling from MyButton1 as the template row, and Refresh then fills in
' texts, selection and colours. A click passes through the cancellable _MyListClicking step before
' ComMyButton_Click sets mListIndex and raises the click or double-click event. BeginUpdate and
' EndUpadte bracket bulk changes so rows are not repainted one by one.
Imports FCLib

Public Class MySelectList

    Private BUTTON_NAME As String = "MyButton"
    ''' <summary>
    ''' Pixel gap between rows; every row takes up m行の高さ + m行間 of vertical space.
    ''' </summary>
    Private m行間 As Integer = 0
    Private m行の高さ As Integer = 17
    ''' <summary>
    ''' Number of row buttons currently laid out, recomputed by repositioning; it also serves as the
    ''' scroll bar's page size.
    ''' </summary>
    Private m行数 As Integer = 0
    Private m行頭Index As Integer
    ''' <summary>
    ''' Items shown in the rows. Adding to it directly skips refreshScrollBar, which ListAdd and
    ''' ListDel call.
    ''' </summary>
    Public List As New List(Of FCLib.cComboData)
    ''' <summary>
    ''' Set while a _MyListClicking event is pending and cleared by ComMyButton_Click or on cancel;
    ''' while it is set the ListIndex setter does nothing.
    ''' </summary>
    Private mIsDisable_Between_Clicking_And_Click As Boolean
    ''' <summary>
    ''' Index into List of the selected item, or -1 when nothing is selected.
    ''' </summary>
    Private mListIndex As Integer = -1
    ''' <summary>
    ''' Set by BeginUpdate; while true, Refresh, ListClear's row repaint and the paint hook all
    ''' return early.
    ''' </summary>
    Private mIsNoInvalidateFlag As Boolean = False

    Private mTextColor As Color = Color.Black
    Private mFaceColor As Color = Color.White
    Private mBrightShadowColor As Color = Color.White
    Private mDarkShadowColor As Color = Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
    Private mSelectedTextColor As Color = Color.White
    Private mSelectedFaceColor As Color = Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
    Private mSelectedBrightShadowColor As Color = Color.Black
    Private mSelectedDarkShadowColor As Color = Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
    Private mFocusTextColor As Color = Color.Black
    Private mFocusFaceColor As Color = Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
    Private mFocusBrightShadowColor As Color = Color.White
    Private mFocusDarkShadowColor As Color = Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
    Private mDisableTextColor As Color = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    Private mDisableFaceColor As Color = Color.White
    Private mDisableBrightShadowColor As Color = Color.White
    Private mDisableDarkShadowColor As Color = Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
    ''' <summary>
    ''' Set by the double-click handler so that the shared click path raises _MyListDoubleClick
    ''' instead of _MyListClick; it is reset after raising.
    ''' </summary>
    Private mIsDoubleClick As Boolean = False


    ''' <summary>
    ''' The item about to be selected arrives both as obj and as the last argument; when nothing was
    ''' selected before, obj and the previous item are Nothing. isCancel is ByRef so handlers can
    ''' set it.
    ''' </summary>
    Public Event _MyListClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData, ByRef クリック直前のObj As FCLib.cComboData, ByRef クリックされようとしているObj As FCLib.cComboData)
    Public Event _MyListClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
    Public Event _MyListDoubleClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
    ''' <summary>
    ''' Handlers may set IsNoDisp to stop the default text entries from being added to g3dList, or
    ''' add their own entries.
    ''' </summary>
    Public Event _MyPainting(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection)
    Public Property _My行間() As Integer
        Get
            Return Me.m行間
        End Get
        Set(ByVal value As Integer)
            Me.m行間 = value
            ' The row pitch changed, so the rows must be re-laid out.
            repositioning()
        End Set
    End Property
    Public Property _My行の高さ() As Integer
        Get
            Return Me.m行の高さ
        End Get
        Set(ByVal value As Integer)
            Me.m行の高さ = value
            ' MyButton1 is the template row; setMyButton copies its height to every other row.
            Me.MyButton1.Height = value
            repositioning()
        End Set
    End Property
    Public ReadOnly Property _My行数() As Integer
        Get
            Return Me.m行数
        End Get
    End Property
    ''' <summary>
    ''' The item index in the top row equals the scroll bar value.
    ''' </summary>
    Public Property _My行頭Index() As Integer
        Get
            If Me.List.Count = 0 Then
                Return -1
            Else
                Return Me.VScrollBar1.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Empty lists, negative values and values beyond the bar maximum are ignored.
            If List.Count = 0 OrElse Me.VScrollBar1.Maximum < value Then
                Exit Property
            End If
            If value < 0 Then
                Exit Property
            End If
            ' Changing Value raises ValueChanged, which repaints the rows through Refresh.
            Me.VScrollBar1.Value = value
        End Set
    End Property
    ''' <summary>
    ''' The setter selects an item by simulating a click on the row that shows it, scrolling first
    ''' when needed. Example: 5 rows, scroll value 10, value 12 lies on screen, so row 12 − 10 + 1 =
    ''' 3 is clicked.
    ''' </summary>
    Public Property ListIndex() As Integer
        Get
            If Me.List.Count = 0 Then
                Return -1
            Else
                Return Me.mListIndex
            End If
        End Get
        Set(ByVal value As Integer)
            If Me.mIsDisable_Between_Clicking_And_Click Then Exit Property

            If Me.List.Count > 0 Then
                If 0 <= value AndAlso value < Me.List.Count Then
                    If Me.VScrollBar1.Value <= value AndAlso value < Me.VScrollBar1.Value + Me.m行数 Then
                        Dim pBtnNo As Integer = value - Me.VScrollBar1.Value + 1
                        Me.ComMyButton_Click(findMyButton(pBtnNo), New EventArgs())
                        Return
                    End If
                    ' Off-screen target: scroll so it sits in the top row, unless that would leave
                    ' empty rows below. Example: 20 items, 5 rows, value 18 gives start 15, so row
                    ' 18 − 15 + 1 = 4 is clicked.
                    Dim pStartIndex As Integer = value
                    If pStartIndex + Me.m行数 >= Me.List.Count Then pStartIndex = Me.List.Count - Me.m行数
                    If pStartIndex < 0 Then pStartIndex = 0
                    Me.VScrollBar1.Value = pStartIndex
                    If pStartIndex < Me.VScrollBar1.Value + Me.m行数 Then
                        Dim pBtnNo As Integer = value - pStartIndex + 1
                        Me.ComMyButton_Click(findMyButton(pBtnNo), New EventArgs())
                    End If

                Else
                    ' A negative value clears the selection. The temporary button's tag "00"
                    ' matches no row tag, so every row is deselected and mListIndex stays -1, with
                    ' no event raised. Values at or past Count are ignored.
                    If value < 0 Then
                        Dim pObj As New MyButton
                        pObj.Tag = "00"
                        ComMyButton_Click(pObj, New EventArgs)
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns the row button whose Tag equals btnNo, or Nothing; ComMyButton_Click exits early on
    ''' Nothing.
    ''' </summary>
    Private Function findMyButton(btnNo As Integer) As MyButton
        Dim pObj As MyButton
        For Each obj1 As Object In Me.Panel1.Controls
            pObj = TryCast(obj1, MyButton)
            If pObj IsNot Nothing Then
                If fc.ToInt(pObj.Tag) = btnNo Then Return pObj
            End If
        Next
        Return Nothing
    End Function
    Public Sub ListAdd(ByVal btn As FCLib.cComboData)
        Me.List.Add(btn)
        refreshScrollBar()
    End Sub
    ''' <summary>
    ''' Keeps mListIndex on the same item after the removal. Example: selected 5, delete 2,
    ''' selection becomes 4. Deleting the selected item clears the selection.
    ''' </summary>
    Public Sub ListDel(ByVal Index As Integer)
        Me.List.RemoveAt(Index)
        If Index < Me.mListIndex Then
            Me.mListIndex -= 1
        ElseIf Index = Me.mListIndex Then
            Me.mListIndex = -1
        End If
        refreshScrollBar()
    End Sub
    ''' <summary>
    ''' With more items than rows, Maximum = Count − 1 and LargeChange = rows, so the highest
    ''' reachable top index is Count − rows (12 items, 5 rows: 7). Otherwise the bar is collapsed to
    ''' 0..0 and disabled so the list shows from the top.
    ''' </summary>
    Private Sub refreshScrollBar()
        With Me.VScrollBar1
            If Me.List.Count > Me.m行数 Then
                .Maximum = Me.List.Count - 1
                .LargeChange = Me.m行数
                .Enabled = True
            Else
                .Minimum = 0
                .Value = 0
                .Maximum = 0
                .Enabled = False
            End If

        End With
    End Sub
    ''' <summary>
    ''' Blanks and deselects every row directly rather than through Refresh. It collapses the scroll
    ''' bar range to 0..0 but leaves its Enabled state unchanged.
    ''' </summary>
    Public Sub ListClear()
        Me.List.Clear()
        Me.mListIndex = -1

        For Each obj1 In Me.Panel1.Controls
            Dim obj As MyButton = TryCast(obj1, MyButton)
            If obj IsNot Nothing Then
                obj._MyIs選択状態 = False
                obj._My文字列 = ""
                If Not Me.mIsNoInvalidateFlag Then
                    obj.Refresh()
                End If
            End If
        Next
        With Me.VScrollBar1
            .Minimum = 0
            .Value = .Minimum
            .Maximum = .Value
        End With
    End Sub
    ''' <summary>
    ''' Pair with EndUpadte, which clears the flag and repaints once.
    ''' </summary>
    Public Sub BeginUpdate()
        Me.mIsNoInvalidateFlag = True
    End Sub
    Public Sub EndUpadte()
        Me.mIsNoInvalidateFlag = False
        ' Rows are repainted first, then the scroll range is recomputed for the new item count; a
        ' reset of the bar value there can trigger another Refresh.
        Me.Refresh()
        Me.refreshScrollBar()
    End Sub
    ''' <summary>
    ''' The colour properties only store values. Row buttons receive them in the constructor and on
    ''' each Refresh, so a change appears after the next Refresh.
    ''' </summary>
    Public Property _My通常_文字色() As System.Drawing.Color
        Get
            Return Me.mTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mTextColor = value
        End Set
    End Property
    Public Property _My通常_表面色() As System.Drawing.Color
        Get
            Return Me.mFaceColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mFaceColor = value
        End Set
    End Property
    Public Property _My通常_左上枠色() As System.Drawing.Color
        Get
            Return Me.mBrightShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mBrightShadowColor = value
        End Set
    End Property
    Public Property _My通常_右下枠色() As System.Drawing.Color
        Get
            Return Me.mDarkShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mDarkShadowColor = value
        End Set
    End Property
    Public Property _My選択中_文字色() As System.Drawing.Color
        Get
            Return Me.mSelectedTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mSelectedTextColor = value
        End Set
    End Property
    Public Property _My選択中_表面色() As System.Drawing.Color
        Get
            Return Me.mSelectedFaceColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mSelectedFaceColor = value
        End Set
    End Property
    Public Property _My選択中_左上枠色() As System.Drawing.Color
        Get
            Return Me.mSelectedBrightShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mSelectedBrightShadowColor = value
        End Set
    End Property
    Public Property _My選択中_右下枠色() As System.Drawing.Color
        Get
            Return Me.mSelectedDarkShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mSelectedDarkShadowColor = value
        End Set
    End Property
    Public Property _Myフォーカス_文字色() As System.Drawing.Color
        Get
            Return Me.mFocusTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mFocusTextColor = value
        End Set
    End Property
    Public Property _Myフォーカス_表面色() As System.Drawing.Color
        Get
            Return Me.mFocusFaceColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mFocusFaceColor = value
        End Set
    End Property
    Public Property _Myフォーカス_左上枠色() As System.Drawing.Color
        Get
            Return Me.mFocusBrightShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mFocusBrightShadowColor = value
        End Set
    End Property
    Public Property _Myフォーカス_右下枠色() As System.Drawing.Color
        Get
            Return Me.mFocusDarkShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mFocusDarkShadowColor = value
        End Set
    End Property
    Public Property _My無効_文字色() As System.Drawing.Color
        Get
            Return Me.mDisableTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mDisableTextColor = value
        End Set
    End Property
    Public Property _My無効_表面色() As System.Drawing.Color
        Get
            Return Me.mDisableFaceColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mDisableFaceColor = value
        End Set
    End Property
    Public Property _My無効_左上枠色() As System.Drawing.Color
        Get
            Return Me.mDisableBrightShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mDisableBrightShadowColor = value
        End Set
    End Property
    Public Property _My無効_右下枠色() As System.Drawing.Color
        Get
            Return Me.mDisableDarkShadowColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.mDisableDarkShadowColor = value
        End Set
    End Property
    ''' <summary>
    ''' The scroll bar starts disabled with range 0..0 because the list is empty.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        With Me.VScrollBar1
            .Minimum = 0
            .Value = 0
            .Maximum = 0
            .Enabled = False
        End With


        With Me.MyButton1
            ' m行数 is still 0 here, so the tag is "0" until repositioning renumbers the template
            ' row as row 1.
            .Tag = CStr(Me.m行数)
            .Height = Me.m行の高さ
            .Width = Me.Panel1.Width - Me.VScrollBar1.Width - 0
            ._My通常_文字色 = Me._My通常_文字色
            ._My通常_表面色 = Me._My通常_表面色
            ._My通常_左上枠色 = Me._My通常_左上枠色
            ._My通常_右下枠色 = Me._My通常_右下枠色
            ._My選択中_文字色 = Me._My選択中_文字色
            ._My選択中_表面色 = Me._My選択中_表面色
            ._My選択中_左上枠色 = Me._My選択中_左上枠色
            ._My選択中_右下枠色 = Me._My選択中_右下枠色

            ._Myフォーカス_文字色 = Me._Myフォーカス_文字色
            ._Myフォーカス_表面色 = Me._Myフォーカス_表面色
            ._Myフォーカス_左上枠色 = Me._Myフォーカス_左上枠色
            ._Myフォーカス_右下枠色 = Me._Myフォーカス_右下枠色
            ._My無効_文字色 = Me._My無効_文字色
            ._My無効_表面色 = Me._My無効_表面色
            ._My無効_左上枠色 = Me._My無効_左上枠色
            ._My無効_右下枠色 = Me._My無効_右下枠色

        End With
        ' MyButton1's painting hook is bound by its Handles clause; rows created in repositioning
        ' get all four handlers through AddHandler.
        AddHandler MyButton1._MyClick, AddressOf ComMyButton_Click
        AddHandler MyButton1._MyDoubleClick, AddressOf ComMyButton_DoubleClick
        AddHandler MyButton1._MyClicking, AddressOf ComMyButton_BeforeClick


    End Sub

    ''' <summary>
    ''' A double-click goes through the ordinary click path with the flag set, so selection is
    ''' updated the same way before the double-click event is raised.
    ''' </summary>
    Private Sub ComMyButton_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is Nothing Then Exit Sub
        Me.mIsDoubleClick = True
        ComMyButton_Click(sender, e)
    End Sub
    Private Sub ComMyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cleared first, even when sender is Nothing, so a pending clicking step never leaves the
        ' ListIndex setter blocked.
        Me.mIsDisable_Between_Clicking_And_Click = False
        If sender Is Nothing Then Exit Sub
        ' The panel takes focus here only when the reported version number contains this literal;
        ' the paint hook takes focus in the opposite case.
        If InStr(fc.aシステム関係.バージョン番号(), "5.0.178") > 0 Then
            Me.Panel1.Focus()
        End If

        Dim pTargetCombMyButton As MyButton = DirectCast(sender, MyButton)
        ' Every row is deselected except the one whose tag matches, and each is repainted to drop
        ' the old highlight. Example: scroll value 3, row tag 2 gives item 4.
        Me.mListIndex = -1
        For Each obj1 In Me.Panel1.Controls
            Dim obj As MyButton = TryCast(obj1, MyButton)
            If obj IsNot Nothing Then
                If pTargetCombMyButton.Tag.ToString = obj.Tag.ToString Then
                    obj._MyIs選択状態 = True
                    Me.mListIndex = Me.VScrollBar1.Value + fc.ToInt(obj.Tag) - 1
                Else
                    obj._MyIs選択状態 = False
                End If
                obj.Refresh()
            End If
        Next
        If Me.mListIndex >= 0 Then
            Dim pCombData As FCLib.cComboData = Me.List(Me.mListIndex)
            If Me.mIsDoubleClick Then
                RaiseEvent _MyListDoubleClick(Me.mListIndex, pCombData)
            Else
                RaiseEvent _MyListClick(Me.mListIndex, pCombData)
            End If
            Me.mIsDoubleClick = False
        End If


    End Sub
    ''' <summary>
    ''' Runs before the click. It computes the clicked item's index the same way as the click path
    ''' and reports both it and the previous selection.
    ''' </summary>
    Private Sub ComMyButton_BeforeClick(ByVal sender As MyButton, ByRef isCancel As Boolean)
        If sender Is Nothing Then Exit Sub
        Dim pCurrentIndex As Integer = Me.VScrollBar1.Value + fc.ToInt(sender.Tag) - 1
        Dim pClickedObj As FCLib.cComboData
        If 0 <= Me.mListIndex AndAlso Me.mListIndex < Me.List.Count Then
            pClickedObj = Me.List(pCurrentIndex)
            Dim pCurrentObj As FCLib.cComboData = Me.List(Me.mListIndex)

            ' Blocks the ListIndex setter while handlers run, so they cannot move the selection in
            ' the middle of a click.
            Me.mIsDisable_Between_Clicking_And_Click = True

            RaiseEvent _MyListClicking(sender, isCancel, pClickedObj, pCurrentObj, pClickedObj)
        Else
            Dim pTargetObj As FCLib.cComboData = Me.List(pCurrentIndex)
            Me.mIsDisable_Between_Clicking_And_Click = True

            RaiseEvent _MyListClicking(sender, isCancel, Nothing, Nothing, pTargetObj)
        End If

        ' When cancelled, or when the already selected item is clicked again, the block is lifted
        ' at once instead of waiting for ComMyButton_Click.
        If isCancel OrElse pCurrentIndex = Me.mListIndex Then Me.mIsDisable_Between_Clicking_And_Click = False

    End Sub
    ''' <summary>
    ''' Fits rows to the scroll bar height. Rows below the bar's bottom + gap + 10 px are collected
    ''' and disposed, and the rest keep their tag number and move to top (n − 1) × (height + gap).
    ''' Only when nothing was removed, new rows are appended while a full row still fits. Example:
    ''' height 17, gap 0, bar top 0, height 100, starting from 17: rows are added at 17, 34, 51 and
    ''' 68, and 85 + 17 &gt; 100 stops the loop.
    ''' </summary>
    Private Sub repositioning()
        Me.MyButton1.Width = Me.Panel1.Width - Me.VScrollBar1.Width
        Me.m行数 = 1
        Dim pMyHeight As Integer = Me.m行の高さ
        Dim pHeightMax As Integer = Me.MyButton1.Top
        With Me.MyButton1
            .Tag = Me.m行数

            Dim pコントローラー(-1) As MyButton
            ' When one row is taller than the scroll bar, no row is laid out or added.
            If pMyHeight < Me.VScrollBar1.Height Then
                For DControl As Integer = 1 To Me.Panel1.Controls.Count - 1
                    Dim pMyButton1 As MyButton = TryCast(Me.Panel1.Controls(DControl), MyButton)
                    If pMyButton1 IsNot Nothing Then
                        If pMyButton1.Top > Me.VScrollBar1.Top + Me.VScrollBar1.Height + Me.m行間 + 10 Then
                            ReDim Preserve pコントローラー(0 To pコントローラー.Length)
                            pコントローラー(pコントローラー.Length - 1) = pMyButton1
                        Else
                            ' m行数 ends as the tag of the last row kept in control order.
                            Me.m行数 = fc.ToInt(pMyButton1.Tag)
                            setMyButton(Me.m行数, (Me.m行数 - 1) * (Me.m行の高さ + Me.m行間), pMyButton1)
                            If Me.m行数 * (Me.m行の高さ + Me.m行間) > pHeightMax Then pHeightMax = Me.m行数 * (Me.m行の高さ + Me.m行間)
                        End If
                    End If
                Next
                If pコントローラー.Length > 0 Then
                    For Each pMyButton As MyButton In pコントローラー
                        Me.Panel1.Controls.Remove(pMyButton)
                        pMyButton.Dispose()
                    Next
                Else
                    Do While pHeightMax + Me.m行の高さ + Me.m行間 <= Me.VScrollBar1.Top + Me.VScrollBar1.Height
                        Me.m行数 += 1

                        Dim pMyButton1 As New MyButton
                        AddHandler pMyButton1._MyClicking, AddressOf ComMyButton_BeforeClick
                        AddHandler pMyButton1._MyClick, AddressOf ComMyButton_Click
                        AddHandler pMyButton1._MyDoubleClick, AddressOf ComMyButton_DoubleClick
                        AddHandler pMyButton1._MyPainting, AddressOf MyButton1_MyBeforePaint
                        Me.Panel1.Controls.Add(pMyButton1)
                        setMyButton(Me.m行数, pHeightMax, pMyButton1)
                        pHeightMax += Me.m行の高さ + Me.m行間
                    Loop

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Maps each row to its item. Rows past the end of List get empty text and are disabled, so
    ''' they cannot be clicked. The current colour properties are pushed to each row before it
    ''' repaints.
    ''' </summary>
    Public Overrides Sub Refresh()
        If Me.mIsNoInvalidateFlag Then Exit Sub
        For Each obj1 In Me.Panel1.Controls
            Dim obj As MyButton = TryCast(obj1, MyButton)
            If obj IsNot Nothing Then
                With obj
                    Dim pListIndex As Integer = Me.VScrollBar1.Value + fc.ToInt(obj.Tag) - 1
                    If 0 <= pListIndex And pListIndex < Me.List.Count Then
                        .Enabled = True
                        ._My文字列 = Me.List(pListIndex).ToString
                        If pListIndex = Me.mListIndex Then
                            ._MyIs選択状態 = True
                        Else
                            ._MyIs選択状態 = False
                        End If
                    Else
                        ._My文字列 = ""
                        .Enabled = False
                    End If
                    ._My通常_文字色 = Me._My通常_文字色
                    ._My通常_表面色 = Me._My通常_表面色
                    ._My通常_左上枠色 = Me._My通常_左上枠色
                    ._My通常_右下枠色 = Me._My通常_右下枠色

                    ._Myフォーカス_文字色 = Me._Myフォーカス_文字色
                    ._Myフォーカス_表面色 = Me._Myフォーカス_表面色
                    ._Myフォーカス_左上枠色 = Me._Myフォーカス_左上枠色
                    ._Myフォーカス_右下枠色 = Me._Myフォーカス_右下枠色

                    ._My選択中_文字色 = Me._My選択中_文字色
                    ._My選択中_表面色 = Me._My選択中_表面色
                    ._My選択中_左上枠色 = Me._My選択中_左上枠色
                    ._My選択中_右下枠色 = Me._My選択中_右下枠色

                    ._My無効_文字色 = Me._My無効_文字色
                    ._My無効_表面色 = Me._My無効_表面色
                    ._My無効_左上枠色 = Me._My無効_左上枠色
                    ._My無効_右下枠色 = Me._My無効_右下枠色

                    .Refresh()
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies the template row's colours, font, text position, size and Left onto a row. The row
    ''' starts disabled and empty, and shows a row label only in design mode, until Refresh fills
    ''' it.
    ''' </summary>
    Private Sub setMyButton(ByVal Index As Integer, ByVal pTop As Integer, ByRef toButton As MyButton)
        Dim fromButton As MyButton = Me.MyButton1
        With toButton
            .Tag = CType(Index, String)
            If fc._Isデザインモード() Then
                ._My文字列 = String.Format("({0}行目)", Index)
            Else
                ._My文字列 = ""
            End If

            ._Myボタンタイプ = FCLib.en.ButtonType.ボタン
            ._Myフォーカス_右下枠色 = fromButton._Myフォーカス_右下枠色
            ._Myフォーカス_左上枠色 = fromButton._Myフォーカス_左上枠色
            ._Myフォーカス_表面色 = fromButton._Myフォーカス_表面色
            ._Myフォーカス_文字色 = fromButton._Myフォーカス_文字色
            ._My選択中_右下枠色 = fromButton._My選択中_右下枠色
            ._My選択中_左上枠色 = fromButton._My選択中_左上枠色
            ._My選択中_表面色 = fromButton._My選択中_表面色
            ._My選択中_文字色 = fromButton._My選択中_文字色
            ._My通常_右下枠色 = fromButton._My通常_右下枠色
            ._My通常_左上枠色 = fromButton._My通常_左上枠色
            ._My通常_表面色 = fromButton._My通常_表面色
            ._My通常_文字色 = fromButton._My通常_文字色
            ._My文字表示位置 = fromButton._My文字表示位置
            ._My文字列フォント = fromButton._My文字列フォント
            ._My無効_右下枠色 = fromButton._My無効_右下枠色
            ._My無効_左上枠色 = fromButton._My無効_左上枠色
            ._My無効_表面色 = fromButton._My無効_表面色
            ._My無効_文字色 = fromButton._My無効_文字色

            .Top = pTop
            .Width = fromButton.Width
            .Height = fromButton.Height
            .Left = fromButton.Left
            .Enabled = False

        End With

    End Sub

    ''' <summary>
    ''' The scroll bar's height sets how many rows fit.
    ''' </summary>
    Private Sub VScrollBar1_SizeChanged(sender As Object, e As EventArgs) Handles VScrollBar1.SizeChanged
        repositioning()
    End Sub

    ''' <summary>
    ''' Scrolling changes which item each row shows.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' For a row that shows an item, this hook adds one drawing entry per display text item to
    ''' g3dList, with colours chosen by the button state. Rows past the end of List add nothing.
    ''' </summary>
    Private Sub MyButton1_MyBeforePaint(sender As MyButton, g As System.Drawing.Graphics, Status As FCLib.en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection) Handles MyButton1._MyPainting
        If Me.mIsNoInvalidateFlag Then Exit Sub

        Dim pListIndex As Integer = Me.VScrollBar1.Value + fc.ToInt(sender.Tag) - 1
        If 0 <= pListIndex And pListIndex < Me.List.Count Then
            If InStr(fc.aシステム関係.バージョン番号(), "5.0.178") > 0 Then
            Else
                If Status = FCLib.en.ボタン_表示状態.フォーカス OrElse Status = FCLib.en.ボタン_表示状態.選択中 Then
                    Me.Panel1.Focus()
                End If
            End If
            Dim pComboData As FCLib.cComboData = Me.List(pListIndex)
            RaiseEvent _MyPainting(sender, pListIndex, g, Status, pComboData, IsNoDisp, g3dList)
            If IsNoDisp Then Exit Sub
            For Each comboItem As FCLib.cComboData.ComboTextItem In pComboData.表示テキスト情報
                Dim p3D As FCLib.g3D_Data
                p3D.文字列 = comboItem.表示テキスト
                p3D.文字表示X座標 = comboItem.表示位置
                p3D.文字表示位置 = FCLib.en.表示位置.左
                p3D.文字フォント = sender._My文字列フォント
                Select Case Status
                    Case FCLib.en.ボタン_表示状態.非選択
                        p3D.文字色 = comboItem.表示色
                        p3D.表面色 = sender._My通常_表面色
                        p3D.明影色 = sender._My通常_左上枠色
                        p3D.暗影色 = sender._My通常_右下枠色
                    Case FCLib.en.ボタン_表示状態.選択中
                        p3D.文字色 = comboItem.表示色
                        p3D.文字色 = sender._My選択中_文字色
                        p3D.表面色 = sender._My選択中_表面色
                        p3D.明影色 = sender._My選択中_左上枠色
                        p3D.暗影色 = sender._My選択中_右下枠色
                    Case FCLib.en.ボタン_表示状態.フォーカス
                        p3D.文字色 = comboItem.表示色
                        p3D.表面色 = sender._Myフォーカス_表面色
                        p3D.明影色 = sender._Myフォーカス_左上枠色
                        p3D.暗影色 = sender._Myフォーカス_右下枠色
                    Case FCLib.en.ボタン_表示状態.使用不可
                        p3D.文字色 = sender._My無効_文字色
                        If sender._MyIs選択状態 Then
                            ' A disabled row that is still selected gets a fixed light grey face
                            ' so the selection stays visible.
                            p3D.表面色 = Color.FromArgb(230, 230, 230)
                        Else
                            p3D.表面色 = sender._My無効_表面色
                        End If

                        p3D.明影色 = sender._My無効_左上枠色
                        p3D.暗影色 = sender._My無効_右下枠色

                End Select

                g3dList.Add(p3D)

            Next

        End If


    End Sub


    Private Sub MySelectList_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        repositioning()
    End Sub

    ''' <summary>
    ''' Wheel movement outside the control's bounds hands focus to the parent and does not scroll.
    ''' </summary>
    Private Sub Panel1_MouseWheel(sender As Object, e As MouseEventArgs) Handles Panel1.MouseWheel
        If e.X < 0 OrElse e.X > Me.Width OrElse e.Y < 0 OrElse e.Y > Me.Height Then
            Me.Parent.Focus()
            Exit Sub
        End If
        ' One wheel notch (Delta 120) moves one item; a positive Delta scrolls toward the top.
        Dim pValue As Integer = CInt(e.Delta * 1 / 120) * -1 + Me.VScrollBar1.Value
        If pValue < Me.VScrollBar1.Minimum Then pValue = Me.VScrollBar1.Minimum
        ' Keeps the last page full. Example: Maximum 11, LargeChange 5 caps the value at 7.
        If pValue + VScrollBar1.LargeChange > VScrollBar1.Maximum + 1 Then pValue = VScrollBar1.Maximum - VScrollBar1.LargeChange + 1
        Me.VScrollBar1.Value = pValue


    End Sub
    ''' <summary>
    ''' Forwards a wheel movement from elsewhere. Coordinates are forced to 0,0 so the bounds check
    ''' passes and only Delta counts.
    ''' </summary>
    Public Sub _MyWheel(e As MouseEventArgs)
        e = New MouseEventArgs(MouseButtons.None, e.Clicks, 0, 0, e.Delta)
        Panel1_MouseWheel(Nothing, e)

    End Sub
End Class
