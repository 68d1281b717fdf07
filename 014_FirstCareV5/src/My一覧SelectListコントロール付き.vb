''' <summary>
''' Overlays a grid of extra input controls (combo buttons, image buttons, numeric boxes and plain
''' buttons) on the rows of the embedded list My一覧SelectList1, and relays their activity as events
''' keyed by data index and column. _CreateControl builds one control per visible row and per
''' definition, adds them to the parent, and indexes them by view row rather than data row. Whenever
''' the list paints an entry, the painting handler finds that entry's view row and asks the host,
''' through the request events, for each cell's setup, value and colour; a cell whose value is
''' Nothing is hidden. Clicks, selection changes and text changes from the overlay controls are
''' mapped back from view row to data index by adding the list's top-row index, then re-raised. The
''' shared mIgnoreEvent flag stops that forwarding while the painting handler changes controls
''' itself.
''' </summary>
Public Class My一覧SelectListコントロール付き
    Public Delegate Sub _MyListDoubleClickEventHandler(ByVal Index As Integer, ByRef obj As c一覧ComboData)
    Public Event _MyListDoubleClick As _MyListDoubleClickEventHandler

    Public Delegate Sub _MyRequestボタン情報初期化EventHandler(ByVal btn As MyComboButton, ByVal データ絶対位置_Index As Integer, ByVal カラムIndex As Integer)
    Public Event _MyRequestボタン情報初期化 As _MyRequestボタン情報初期化EventHandler

    ''' <summary>
    ''' The host fills value by reference. For every control type a value of Nothing hides the cell,
    ''' and for a combo button a string value selects the item whose 内部キー matches it.
    ''' </summary>
    Public Delegate Sub _MyRequestボタン値EventHandler(ByRef value As Object, ByVal データ絶対位置_Index As Integer, ByVal カラムIndex As Integer, ByVal ctl As System.Windows.Forms.Control)
    Public Event _MyRequestボタン値 As _MyRequestボタン値EventHandler

    Public Delegate Sub _MyRequestボタン表示色EventHandler(ByVal btn As MyComboButton, ByVal データ絶対位置_Index As Integer, ByVal カラムIndex As Integer)
    Public Event _MyRequestボタン表示色 As _MyRequestボタン表示色EventHandler

    ''' <summary>
    ''' Setting isCancel in a handler flows back by reference, through SelectList_ButtonClicking, to
    ''' the combo button's own clicking event.
    ''' </summary>
    Public Delegate Sub _MyButtonClickingEventHandler(ByVal sender As MyComboButton, ByVal i絶対位置_Index As Integer, ByVal cd As FCLib.cComboData, ByVal カラムidx As Integer, ByRef isCancel As Boolean)
    Public Event _MyButtonClicking As _MyButtonClickingEventHandler

    ''' <summary>
    ''' Raised both when a combo button's selection changes and when a plain button is clicked; cd
    ''' is the list entry at the cell's data index.
    ''' </summary>
    Public Delegate Sub _MyButtonClickEventHandler(ByVal sender As Object, ByVal データ絶対位置_Index As Integer, ByVal cd As FCLib.cComboData, ByVal カラムIndex As Integer)
    Public Event _MyButtonClick As _MyButtonClickEventHandler

    Public Delegate Sub _MyTextChangedEventHandler(ByVal sender As Object, ByVal データ絶対位置_Index As Integer, ByVal cd As FCLib.cComboData, ByVal カラムIndex As Integer)
    Public Event _MyTextChanged As _MyTextChangedEventHandler


    Public Property _Button_X As Integer
        Get
            Return mButton_X
        End Get
        Set(ByVal value As Integer)
            mButton_X = value
        End Set
    End Property

    Private mButton_X As Integer = 0

    ''' <summary>
    ''' Overlay controls indexed as (view row, column). The first dimension covers the list's
    ''' visible rows and the second covers the definitions passed to _CreateControl. A cell stays
    ''' Nothing when its definition's ctl is none of the four supported types.
    ''' </summary>
    Private mButton_List(,) As System.Windows.Forms.Control
    ''' <summary>
    ''' 画面上のＯＣＸボタンを非表示にする
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub _Myコントロール全非表示()

        Dim ctl As System.Windows.Forms.Control
        ' Enumerating a two-dimensional array visits every cell in both dimensions, and the
        ' Nothing check skips cells left empty by unsupported definitions. _CreateControl must
        ' have built the grid first.
        Dim en As IEnumerator = mButton_List.GetEnumerator
        Do While en.MoveNext
            ctl = en.Current
            If ctl IsNot Nothing Then
                ctl.Visible = False
            End If
        Loop
    End Sub
    Private Sub My一覧SelectList1__MyListDoubleClick(ByVal Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyListDoubleClick
        RaiseEvent _MyListDoubleClick(Index, obj)
    End Sub

    ''' <summary>
    ''' Called as the list paints one entry cd. The entry's position in Items minus the top-row
    ''' index gives its view row, and that row's cells are then refreshed from the host. Example:
    ''' with top index 20 and cd at Items(23), the view row is 3 and the events report data index
    ''' 23.
    ''' </summary>
    Private Sub My一覧SelectList1_MyPainting(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles My一覧SelectList1._MyPainting
        '既存のリストに合わせて、非表示指定

        Dim iCD_x As Integer = 0
        Dim iCD_y As Integer = 0
        ' Only the first item equal to cd is handled, because Exit For ends the search after it.
        For iCD_x = 0 To Me.My一覧SelectList1.Items.Count - 1
            If Me.My一覧SelectList1.Items(iCD_x).Equals(cd) Then
                iCD_y = iCD_x - Me.My一覧SelectList1._My行頭Index 'そのレコードがViewの中でどこにあるか

                If 0 < Me.mButton_List.Length Then
                    ' A Nothing control in column 0 makes the whole row skip its per-column
                    ' refresh.
                    If Me.mButton_List(iCD_y, 0) IsNot Nothing Then
                        'ComboButton
                        Dim iColumn_x As Integer
                        For iColumn_x = 0 To UBound(mButton_List, 2) - 0

                            Dim cこのセルの新ボタン As System.Windows.Forms.Control = Me.mButton_List(iCD_y, iColumn_x)
                            If TypeOf (mButton_List(iCD_y, iColumn_x)) Is MyComboButton Then

                                Dim cbtn As MyComboButton = DirectCast(mButton_List(iCD_y, iColumn_x), MyComboButton)
                                ' While the flag is set, changes the host makes as it initializes
                                ' the button are not forwarded as user actions.
                                Me.mIgnoreEvent = True
                                RaiseEvent _MyRequestボタン情報初期化(cbtn, iCD_y + Me.My一覧SelectList1._My行頭Index, iColumn_x)
                                Me.mIgnoreEvent = False
                                ' The current selection's key is the starting value. The host may
                                ' replace it, and if the host returns Nothing the cell is hidden.
                                Dim value As Object = ""
                                If cbtn.SelectedItem IsNot Nothing Then
                                    value = cbtn.SelectedItem.内部キー
                                End If
                                RaiseEvent _MyRequestボタン値(value, iCD_y + Me.My一覧SelectList1._My行頭Index, iColumn_x, cbtn)
                                cこのセルの新ボタン.Visible = If(value Is Nothing, False, True)

                                '色
                                If TypeOf (value) Is String Then
                                    Dim str As String = TryCast(value, String)
                                    Dim c As FCLib.cComboData = Nothing
                                    ' Looks up the item whose key equals the returned string; for
                                    ' example, "2" against keys "1", "2", "3" selects the second
                                    ' item. If nothing matches, c stays Nothing and the selection
                                    ' is cleared.
                                    For Each it As FCLib.cComboData In cbtn.Items
                                        If str = it.内部キー Then
                                            c = it
                                            Exit For
                                        End If
                                    Next
                                    ' Any selection-changed event raised by this assignment is
                                    ' ignored by the forwarding handlers while the flag is set.
                                    Me.mIgnoreEvent = True
                                    cbtn.SelectedItem = c
                                    Me.mIgnoreEvent = False
                                    ' Colour is requested only after the selection is in place, so
                                    ' the host sees the final selected item.
                                    RaiseEvent _MyRequestボタン表示色(cbtn, iCD_y + Me.My一覧SelectList1._My行頭Index, iColumn_x)
                                    cbtn.Refresh()
                                End If
                            ElseIf TypeOf (mButton_List(iCD_y, iColumn_x)) Is MyImageボタン Then
                                ' Starts from Nothing, so the cell stays hidden unless the host
                                ' supplies a value.
                                Dim value As Object = Nothing
                                RaiseEvent _MyRequestボタン値(value, iCD_y + Me.My一覧SelectList1._My行頭Index, iColumn_x, mButton_List(iCD_y, iColumn_x))
                                cこのセルの新ボタン.Visible = If(value Is Nothing, False, True)

                                Dim btn As MyImageボタン = DirectCast(mButton_List(iCD_y, iColumn_x), MyImageボタン)
                                ' A value that is not a string shows the button but leaves its
                                ' images and tooltip as they were.
                                If TypeOf (value) Is String Then
                                    ' Only a non-empty string sets the memo image and tooltip. An
                                    ' empty string clears the image and tooltip, so the recycled
                                    ' button does not keep what it showed before.
                                    If "" <> TryCast(value, String) Then
                                        '何がしかテキストがあれば、メモ画像を
                                        btn._Myイメージ_クリック = My.Resources.memo_Yellow
                                        btn._Myイメージ_フォーカス = btn._Myイメージ_クリック
                                        btn._Myイメージ_選択 = btn._Myイメージ_クリック
                                        btn._Myイメージ_通常 = btn._Myイメージ_クリック
                                        btn._Myイメージ_無効 = btn._Myイメージ_クリック
                                        btn._MyToolTip = DirectCast(value, String)
                                    Else
                                        btn._Myイメージ_クリック = Nothing
                                        btn._Myイメージ_フォーカス = Nothing
                                        btn._Myイメージ_選択 = Nothing
                                        btn._Myイメージ_通常 = Nothing
                                        btn._Myイメージ_無効 = Nothing
                                        btn._MyToolTip = ""
                                    End If
                                End If
                                btn.Refresh()
                            ElseIf TypeOf (mButton_List(iCD_y, iColumn_x)) Is MyNumeric Then
                                ' Numeric cells are only shown or hidden here; their content is
                                ' not set.
                                Dim value As Object = Nothing
                                RaiseEvent _MyRequestボタン値(value, iCD_y + Me.My一覧SelectList1._My行頭Index, iColumn_x, mButton_List(iCD_y, iColumn_x))
                                cこのセルの新ボタン.Visible = If(value Is Nothing, False, True)
                            ElseIf TypeOf (mButton_List(iCD_y, iColumn_x)) Is System.Windows.Forms.Button Then
                                Dim value As Object = Nothing
                                RaiseEvent _MyRequestボタン値(value, iCD_y + Me.My一覧SelectList1._My行頭Index, iColumn_x, mButton_List(iCD_y, iColumn_x))
                                cこのセルの新ボタン.Visible = If(value Is Nothing, False, True)

                                Dim btn As System.Windows.Forms.Button = TryCast(mButton_List(iCD_y, iColumn_x), System.Windows.Forms.Button)
                                ' The value returned by the host becomes the button caption,
                                ' converted with CStr.
                                btn.Text = CStr(value)

                            End If
                            cこのセルの新ボタン = Nothing
                        Next
                    End If
                End If
                Exit For
            End If

        Next

        '表の表示可能行より、下の行はすべて閉じる
        For iCD_x = Me.My一覧SelectList1.Items.Count To Me.My一覧SelectList1.MyGradSelectList1._My行数 - 1
            For iButton_x As Integer = 0 To UBound(mButton_List, 2)
                mButton_List(iCD_x, iButton_x).Visible = False
            Next
        Next
    End Sub
    '渡された一覧データからボタンを作成し、すでにあるボタンを破棄する
    Public Sub _CreateControl(ByVal iコントロールList() As cExtraコントロール_定義, Optional ByVal iTOP座標_微調整値 As Integer = 0)

        ' The old overlay controls are disposed before the grid is resized, so a repeated call
        ' does not leave stale controls on the parent.
        If Me.mButton_List IsNot Nothing Then
            For Each oldCtl As System.Windows.Forms.Control In Me.mButton_List
                If oldCtl IsNot Nothing Then
                    oldCtl.Dispose()
                End If
            Next
        End If
        ' One row per visible list row and one column per definition; 10 rows and 3 definitions
        ' give bounds (9, 2).
        ReDim Me.mButton_List(My一覧SelectList1.MyGradSelectList1._My行数 - 1, iコントロールList.Length - 1)
        'リストボタンの作成
        For iRow_x As Integer = 0 To Me.My一覧SelectList1.MyGradSelectList1._My行数 - 1
            ' The top position starts from this control's own Top plus the caller's adjustment, so
            ' controls are placed in the parent's coordinates. Left is taken from the definition
            ' as given.
            Dim c一覧ボタン_top As Integer = Me.Top + iTOP座標_微調整値
            For iColum_x As Integer = 0 To iコントロールList.Length - 1
                ' The definition's ctl serves only as a type template, and a fresh control of that
                ' type is created for every row.
                If TypeOf (iコントロールList(iColum_x).ctl) Is MyComboButton Then
                    Me.mButton_List(iRow_x, iColum_x) = New MyComboButton
                    Dim btn As MyComboButton = DirectCast(Me.mButton_List(iRow_x, iColum_x), MyComboButton)
                    Dim clt_List As System.Collections.Generic.List(Of FCLib.cComboData) = btn.Items


                    'クリア
                    clt_List.Clear()
                    ' The same cComboData objects from comboList are added to every row's combo
                    ' button.
                    For Each cd As FCLib.cComboData In iコントロールList(iColum_x).comboList
                        clt_List.Add(cd)
                    Next
                    clt_List = Nothing
                    ' The combo starts with no selection; the painting handler selects an item
                    ' later from the host's value.
                    btn.SelectedIndex = -1

                    btn._My非選択状態から始めてクリックされたときのデフォルト値 = iコントロールList(iColum_x).defaultValue
                    btn._MyIs非選択状態なし = iコントロールList(iColum_x).noNonSelItem
                    btn._My指定の文字列で文字色を変更するSelectedIndex = iコントロールList(iColum_x).SelectedIndex値以上の文字色変更
                    btn._My指定の文字列で文字色を変更する文字色 = iコントロールList(iColum_x).SelectedIndex値以上の文字色

                    btn.Left = iコントロールList(iColum_x).left
                    btn.Width = iコントロールList(iColum_x).width
                    btn.Height = 17
                    ' Rows are spaced by row height plus row gap. Example: Top 100, adjustment 0,
                    ' height 18, gap 2 and row 3 give 100 + 60 + 1 = 161.
                    btn.Top = c一覧ボタン_top + ((Me.My一覧SelectList1.MyGradSelectList1._My行の高さ + Me.My一覧SelectList1.MyGradSelectList1._My行間) * iRow_x) + 1
                    btn.Visible = False

                    ' The combo's clicking and selection-change events are forwarded by handlers
                    ' that find the cell by searching the grid.
                    AddHandler btn._My項目選択_Clicking, AddressOf SelectList_ButtonClicking
                    AddHandler btn.SelectedIndexChanged, AddressOf SelectList_ButtonClick

                    ' Controls go onto the parent rather than this control, so Parent must be set
                    ' before the call. BringToFront keeps each control above the list.
                    Me.Parent.Controls.Add(Me.mButton_List(iRow_x, iColum_x))
                    btn.BringToFront()
                    btn = Nothing
                ElseIf TypeOf (iコントロールList(iColum_x).ctl) Is MyImageボタン Then
                    Me.mButton_List(iRow_x, iColum_x) = New MyImageボタン
                    Dim btn As MyImageボタン = DirectCast(Me.mButton_List(iRow_x, iColum_x), MyImageボタン)

                    btn.Left = iコントロールList(iColum_x).left
                    btn.Width = iコントロールList(iColum_x).width
                    btn.Height = 14
                    ' Image buttons sit one pixel lower than combo buttons in the same row, using
                    ' an offset of +2 instead of +1.
                    btn.Top = c一覧ボタン_top + 1 + ((Me.My一覧SelectList1.MyGradSelectList1._My行の高さ + Me.My一覧SelectList1.MyGradSelectList1._My行間) * iRow_x) + 1
                    btn.Visible = False

                    Me.Parent.Controls.Add(Me.mButton_List(iRow_x, iColum_x))
                    btn.BringToFront()
                    btn = Nothing
                ElseIf TypeOf (iコントロールList(iColum_x).ctl) Is MyNumeric Then
                    Me.mButton_List(iRow_x, iColum_x) = New MyNumeric
                    Dim btn As MyNumeric = DirectCast(Me.mButton_List(iRow_x, iColum_x), MyNumeric)

                    btn.Left = iコントロールList(iColum_x).left
                    btn.Width = iコントロールList(iColum_x).width
                    btn.Height = 14
                    btn.Top = c一覧ボタン_top + 1 + ((Me.My一覧SelectList1.MyGradSelectList1._My行の高さ + Me.My一覧SelectList1.MyGradSelectList1._My行間) * iRow_x) + 1
                    btn.Visible = False

                    ' Numeric text changes are forwarded as _MyTextChanged.
                    AddHandler btn._MyTextChanged, AddressOf SelectList_MyNumericTextChanged

                    Me.Parent.Controls.Add(Me.mButton_List(iRow_x, iColum_x))
                    btn.BringToFront()
                    btn = Nothing
                ElseIf TypeOf (iコントロールList(iColum_x).ctl) Is System.Windows.Forms.Button Then
                    Me.mButton_List(iRow_x, iColum_x) = New System.Windows.Forms.Button
                    Dim btn As System.Windows.Forms.Button = DirectCast(Me.mButton_List(iRow_x, iColum_x), System.Windows.Forms.Button)

                    btn.Left = iコントロールList(iColum_x).left
                    btn.Width = iコントロールList(iColum_x).width
                    btn.Height = 19
                    ' Plain buttons start one pixel above the row line (-2 + 1) and are taller, at
                    ' 19 pixels.
                    btn.Top = c一覧ボタン_top + -2 + ((Me.My一覧SelectList1.MyGradSelectList1._My行の高さ + Me.My一覧SelectList1.MyGradSelectList1._My行間) * iRow_x) + 1
                    btn.Visible = False

                    ' Plain button clicks are forwarded as _MyButtonClick, the same event used for
                    ' combo selection changes.
                    AddHandler btn.Click, AddressOf SelectList_ButtonClicked

                    Me.Parent.Controls.Add(Me.mButton_List(iRow_x, iColum_x))
                    btn.BringToFront()
                    btn = Nothing
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' ボタンの再表示
    ''' </summary>
    ''' <param name="isVisible"></param>
    ''' <remarks></remarks>
    Public Sub _ShowAllButton(ByVal isVisible As Boolean)
        ' Sets the visibility of every cell, then brings each cell to the front so it draws over
        ' the list.
        Dim en As IEnumerator = Me.mButton_List.GetEnumerator
        Do While en.MoveNext
            Dim ctl As System.Windows.Forms.Control = DirectCast(en.Current, System.Windows.Forms.Control)
            ctl.Visible = isVisible
        Loop
        Dim row, column As Integer
        For row = 0 To UBound(mButton_List, 1)
            For column = 0 To UBound(mButton_List, 2)
                mButton_List(row, column).BringToFront()
            Next
        Next
    End Sub

    ''' <summary>
    ''' i行番号 is a view row from 0 to the row count minus 1, not a data index.
    ''' </summary>
    Public Sub _ShowLineButton(ByVal isVisible As Boolean, ByVal i行番号 As Integer)
        Dim column As Integer
        For column = 0 To UBound(mButton_List, 2) - 0
            Me.mButton_List(i行番号, column).Visible = isVisible
        Next
    End Sub

    ''' <summary>
    ''' Only the painting handler sets this flag, around its own changes to combo buttons. Every
    ''' forwarding handler returns at once while it is True.
    ''' </summary>
    Dim mIgnoreEvent As Boolean

    ''' <summary>
    ''' Finds the sender's cell by a linear search of the grid and reports the data index as top-row
    ''' index plus view row. isCancel is passed by reference, so a host that cancels in
    ''' _MyButtonClicking cancels the combo's click.
    ''' </summary>
    Private Sub SelectList_ButtonClicking(ByVal sender As MyComboButton, ByVal cd As FCLib.cComboData, ByVal i絶対行Idx As Integer, ByRef isCancel As Boolean)
        If mIgnoreEvent = True Then Exit Sub
        Dim i_BaseIndex As Integer = Me.My一覧SelectList1.MyGradSelectList1._My行頭Index
        Dim i先頭行イメージIndex As Integer = i_BaseIndex
        For i絶対index As Integer = 0 To UBound(mButton_List, 1)
            For icolumn As Integer = 0 To UBound(mButton_List, 2)
                If sender.Equals(mButton_List(i絶対index, icolumn)) Then
                    RaiseEvent _MyButtonClicking(sender, i先頭行イメージIndex + i絶対index, cd, icolumn, isCancel)
                    Exit Sub
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Handles the combo buttons' SelectedIndexChanged. For a combo, colour is requested again
    ''' before the click is reported with the list entry at the data index. Example: top index 20
    ''' and a sender in view row 3, column 1 give index 23 and List(23).
    ''' </summary>
    Private Sub SelectList_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIgnoreEvent = True Then Exit Sub
        Dim i_BaseIndex As Integer = Me.My一覧SelectList1.MyGradSelectList1._My行頭Index
        Dim i先頭行イメージIndex As Integer = i_BaseIndex
        For i絶対index As Integer = 0 To UBound(mButton_List, 1) - 0
            For icolumn As Integer = 0 To UBound(mButton_List, 2) - 0
                If sender.Equals(mButton_List(i絶対index, icolumn)) Then
                    If TypeOf (sender) Is MyComboButton Then
                        '色の再設定
                        RaiseEvent _MyRequestボタン表示色(sender, i先頭行イメージIndex + i絶対index, icolumn)
                    End If
                    RaiseEvent _MyButtonClick(sender, i先頭行イメージIndex + i絶対index, Me.My一覧SelectList1.List(i先頭行イメージIndex + i絶対index), icolumn)
                    Exit Sub
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Describes one column of overlay controls, shared by every row.
    ''' </summary>
    Public Class cExtraコントロール_定義
        ''' <summary>
        ''' Only its type is used, to choose which control to create.
        ''' </summary>
        Public ctl As System.Windows.Forms.Control

        'ボタンの表示コントロール
        Public left As Integer             'ボタン位置  
        Public width As Integer            'ボタン幅

        'コンボボタン利用の場合
        Public comboList() As FCLib.cComboData    'コンボボタンのアイテムソース
        Public defaultValue As String
        Public noNonSelItem As Boolean
        Public SelectedIndex値以上の文字色変更 As Integer = 9999
        Public SelectedIndex値以上の文字色 As System.Drawing.Color
    End Class
    ''' <summary>
    ''' The Handles clause already wires the painting handler; this line also subscribes it to the
    ''' inner grid's painting event.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        AddHandler My一覧SelectList1.MyGradSelectList1._MyPainting, AddressOf My一覧SelectList1_MyPainting
    End Sub

    ''' <summary>
    ''' Uses the same cell search as the other handlers and reports numeric text changes with the
    ''' data index and its list entry.
    ''' </summary>
    Private Sub SelectList_MyNumericTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIgnoreEvent = True Then Exit Sub
        Dim i_BaseIndex As Integer = Me.My一覧SelectList1.MyGradSelectList1._My行頭Index
        For i絶対index As Integer = 0 To UBound(mButton_List, 1) - 0
            For icolumn As Integer = 0 To UBound(mButton_List, 2) - 0
                If sender.Equals(mButton_List(i絶対index, icolumn)) Then
                    RaiseEvent _MyTextChanged(sender, i_BaseIndex + i絶対index, Me.My一覧SelectList1.List(i_BaseIndex + i絶対index), icolumn)
                    Exit Sub
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Plain button clicks share the _MyButtonClick event with combo selection changes, so the host
    ''' tells them apart by column or by sender type.
    ''' </summary>
    Private Sub SelectList_ButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIgnoreEvent = True Then Exit Sub
        Dim i_BaseIndex As Integer = Me.My一覧SelectList1.MyGradSelectList1._My行頭Index
        For i絶対index As Integer = 0 To UBound(mButton_List, 1) - 0
            For icolumn As Integer = 0 To UBound(mButton_List, 2) - 0
                If sender.Equals(mButton_List(i絶対index, icolumn)) Then
                    RaiseEvent _MyButtonClick(sender, i_BaseIndex + i絶対index, Me.My一覧SelectList1.List(i_BaseIndex + i絶対index), icolumn)
                    Exit Sub
                End If
            Next
        Next
    End Sub
End Class
