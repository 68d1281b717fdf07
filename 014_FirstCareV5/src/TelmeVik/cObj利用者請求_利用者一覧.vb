' Shows a list of people for billing as a fixed grid of 12 rows, each with four label columns,
' over a picture box that paints row backgrounds and over a vertical scroll bar that picks which
' item is in the top row. Callers clear and refill Items between BeginUpdate and EndUpdate. Every
' redraw goes through refreshControl, which copies item text into the visible labels and then
' repaints the picture box. Clicking a label finds its item from the row number at the end of the
' label's name plus the scroll value, then raises a cancelable changing event and toggles
' selection. Items with an error code can never be toggled, and their error text shows as a
' tooltip when the pointer is over the name column.
Option Strict On
Option Explicit On
Imports FirstCareV5
Imports FCLib

Public Class cObj利用者請求_利用者一覧
    ''' <summary>
    ''' Raised by Event_ValueChanged, which does nothing while mIsDisableEvent is set during
    ''' refreshControl.
    ''' </summary>
    Public Event _MyValueChanged(sender As cObj利用者請求_利用者一覧, changedData As ObjListData)

    ''' <summary>
    ''' Raised on every click on a row that holds an item, even an item with an error, before its
    ''' selection changes; setting isCancel to True stops the toggle and the selected-changed event.
    ''' </summary>
    Public Event _MySelectedChanging(sender As cObj利用者請求_利用者一覧, changedData As ObjListData, ByRef isCancel As Boolean)   '' 選択されようとしているとき
    Public Event _MySelectedChanged(sender As cObj利用者請求_利用者一覧, changedData As ObjListData) ''  選択された行が変わったとき

    '' リストに設定するアイテムリスト
    Public Items As New List(Of ObjListData)
    ''' <summary>
    ''' When True, Event_Click returns at once, so clicks neither raise events nor change selection.
    ''' </summary>
    Public Isクリック無視 As Boolean

    ''' <summary>
    ''' Stores only values from -1 to Items.Count - 1 and silently ignores any other value, but it
    ''' repaints the picture box whenever the new value differs from the stored one, even if the
    ''' value was rejected.
    ''' </summary>
    Public Property ListIndex As Integer
        Set(value As Integer)
            If mListIndex <> value Then
                If -1 <= value AndAlso value < Items.Count Then
                    mListIndex = value
                End If
                mBase.Refresh()
            End If
        End Set
        Get
            Return mListIndex
        End Get
    End Property
    Private mListIndex As Integer = -1

    ''' <summary>
    ''' The panel that holds the labels; it is hidden until EndUpdate and is focused on mouse moves
    ''' so that it receives wheel events.
    ''' </summary>
    Private WithEvents mContainer As Panel
    Private WithEvents mBase As PictureBox
    Private WithEvents mScrl As VScrollBar

    Private mToolTip As ToolTip

    '' 列グループ
    Private col1List As Label()
    Private col2List As Label()
    Private col3List As Label()
    Private col4List As Label()

    ''' <summary>
    ''' Number of visible rows and their height in pixels; together they set the panel height to 12
    ''' × 20 = 240 in the constructor.
    ''' </summary>
    Private m行数 As Integer = 12
    Private m行の高さ As Integer = 20

    Private m背景色 As Color = Color.FromArgb(249, 253, 255)
    ''' <summary>
    ''' Background colours for selected rows and for rows that cannot be selected, read from PropIni
    ''' in the constructor.
    ''' </summary>
    Private m選択色 As Color = New Color
    Private m選択不可色 As Color = New Color

    ''' <summary>
    ''' One row of data; Is選択行 holds its selection state, and エラー要因 decides whether it can be
    ''' selected at all.
    ''' </summary>
    Public Class ObjListData

        Public Property Is選択行 As Boolean
            Set(value As Boolean)
                If value Then
                    value = value
                End If
                mIs選択行 = value
            End Set
            Get
                Return mIs選択行
            End Get
        End Property
        Private mIs選択行 As Boolean

        Public Is他事業所 As Boolean
        Public Is予防 As Boolean


        Public FK_利用者 As String

        Public 列1氏名 As String
        Public 列2被保番号 As String
        Public 列3サービス中止日付 As String
        Public 列4サービス中止理由 As String
        ''' <summary>
        ''' Any value other than エラー_なし greys the row with the unselectable colour and stops every
        ''' select operation from changing it.
        ''' </summary>
        Public エラー要因 As en.請求_利用者JOB_定義
        ''' <summary>
        ''' Filled by Event_MouseMove from エラー要因 when the pointer first passes over the row; Paint
        ''' compares it with Message_被保険者証_申請区分 to colour the text red.
        ''' </summary>
        Public ErrMsg As String


        ''' <summary>
        ''' Kept with the row but never copied into any label.
        ''' </summary>
        Public 非表示_保険者番号 As String
    End Class

    ''' <summary>
    ''' The four labels passed in become the first row of each column; the other 11 rows are created
    ''' from them in initControls.
    ''' </summary>
    Public Sub New(panelBase As Panel, picBase As PictureBox, scrlBase As VScrollBar, tooltip As ToolTip _
        , 列1コントロール As Label, 列2コントロール As Label, 列3コントロール As Label, 列4コントロール As Label)
        mContainer = panelBase
        mContainer.Visible = False
        mToolTip = tooltip

        Dim offset As Integer = 0
        ' The panel is 240 pixels high, and the picture box and scroll bar are 7 pixels taller
        ' (247) so they reach past the panel's bottom edge.
        Me.mContainer.Height = Me.m行の高さ * Me.m行数 + offset
        mBase = picBase
        mBase.Height = 7 + mContainer.Height - offset
        mScrl = scrlBase
        Me.mScrl.Height = mBase.Height

        Me.m選択色 = PropIni.Get請求_選択色()
        Me.m選択不可色 = PropIni.Get請求_選択不可色()

        Dim n As Integer = Me.m行数 - 1

        ReDim Me.col1List(n)
        ReDim Me.col2List(n)
        ReDim Me.col3List(n)
        ReDim Me.col4List(n)



        列2コントロール.Width = 80
        ' The first-row labels sit 3 pixels from the top, and every later row in initControls is
        ' placed 20 pixels below the row above it.
        With 列1コントロール
            .Top = 3
            Me.col1List(0) = 列1コントロール
            .Text = ""
        End With


        With 列2コントロール
            .Top = 列1コントロール.Top
            Me.col2List(0) = 列2コントロール
            .Text = ""
        End With

        With 列3コントロール
            .Top = 列1コントロール.Top
            Me.col3List(0) = 列3コントロール
            .Text = ""
        End With

        With 列4コントロール
            .Top = 列1コントロール.Top
            Me.col4List(0) = 列4コントロール
            .Text = ""
        End With

        Me.initControls()
    End Sub

    ''' <summary>
    ''' Builds rows 2 to 12 of each column by copying the position and size of the label above, and
    ''' wires the events. Only the name column gets MouseMove/MouseLeave for error tooltips; the
    ''' other columns only pass focus to the panel on mouse moves.
    ''' </summary>
    Private Sub initControls()
        Dim topBase As Control = Nothing
        Dim delta As Integer = Me.m行の高さ

        ' Moving over the painted background also focuses the panel, so the mouse wheel still
        ' scrolls between labels.
        AddHandler Me.mBase.MouseMove, AddressOf Me.Event_その他のコントロール_MouseMove

        Dim i As Integer
        For i = 0 To Me.col1List.Length - 1
            If 0 = i Then
                topBase = Me.col1List(0)
            Else
                Me.col1List(i) = New Label
                ' The name gets a two-digit row number ("lbl氏名02" up to "lbl氏名12"), and the click
                ' and hover handlers read the last two characters of the name back as the row. The
                ' first-row label keeps the name it was given.
                topBase = Me.createControls(Me.col1List(i), False, "lbl氏名" & String.Format("{0:00}", i + 1), topBase.Left, topBase.Top + delta + 0, topBase.Width, topBase.Height)
            End If
            AddHandler Me.col1List(i).MouseMove, AddressOf Me.Event_MouseMove
            AddHandler Me.col1List(i).MouseLeave, AddressOf Me.Event_MouseLeave
            AddHandler Me.col1List(i).Click, AddressOf Me.Event_Click
        Next i

        For i = 0 To Me.col2List.Length - 1
            If 0 = i Then
                topBase = Me.col2List(0)
            Else
                Me.col2List(i) = New Label
                topBase = Me.createControls(Me.col2List(i), False, "lbl被保番号" & String.Format("{0:00}", i + 1), topBase.Left, topBase.Top + delta + 0, topBase.Width, topBase.Height)
            End If
            AddHandler Me.col2List(i).Click, AddressOf Me.Event_Click
            AddHandler Me.col2List(i).MouseMove, AddressOf Me.Event_その他のコントロール_MouseMove

        Next i

        For i = 0 To Me.col3List.Length - 1
            If 0 = i Then
                topBase = Me.col3List(0)
            Else
                Me.col3List(i) = New Label
                topBase = Me.createControls(Me.col3List(i), False, "lblサービス中止日付" & String.Format("{0:00}", i + 1), topBase.Left, topBase.Top + delta + 0, topBase.Width, topBase.Height)
            End If
            AddHandler Me.col3List(i).Click, AddressOf Me.Event_Click
            AddHandler Me.col3List(i).MouseMove, AddressOf Me.Event_その他のコントロール_MouseMove
        Next i

        For i = 0 To Me.col4List.Length - 1
            If 0 = i Then
                topBase = Me.col4List(0)
            Else
                Me.col4List(i) = New Label
                topBase = Me.createControls(Me.col4List(i), False, "lblサービス中止理由" & String.Format("{0:00}", i + 1), topBase.Left, topBase.Top + delta + 0, topBase.Width, topBase.Height)
            End If
            AddHandler Me.col4List(i).Click, AddressOf Me.Event_Click
            AddHandler Me.col4List(i).MouseMove, AddressOf Me.Event_その他のコントロール_MouseMove
        Next i

        ' Keeps the scroll bar above the newly added labels.
        mScrl.BringToFront()
    End Sub

    ''' <summary>
    ''' Adds the control to the panel unless isNoAddContainer is set, then sets its name, bounds and
    ''' black text, and returns the same control so the caller can chain the next row from it.
    ''' </summary>
    Private Function createControls(ctl As Control, isNoAddContainer As Boolean, name As String, left As Integer, top As Integer, width As Integer, height As Integer) As Control
        Dim ctlTmp As Control = ctl
        If Not isNoAddContainer Then
            Me.mContainer.Controls.Add(ctl)
        End If
        ctlTmp.Name = name
        ctlTmp.Left = left
        ctlTmp.Top = top
        ctlTmp.Width = width
        ctlTmp.Height = height
        ctlTmp.ForeColor = Color.Black
        ctlTmp.BringToFront()

        ctlTmp = Nothing
        Return ctl
    End Function


    ''' <summary>
    ''' Starts a refill by emptying Items; the display is not refreshed until EndUpdate.
    ''' </summary>
    Public Sub BeginUpdate()
        Me.Items.Clear()
    End Sub

    ''' <summary>
    ''' Finishes a refill: scrolls back to the top, sets the scroll range, redraws and shows the
    ''' panel hidden by the constructor.
    ''' </summary>
    Public Sub EndUpdate()
        With mScrl
            .Minimum = 0
            .Value = 0
            ' Maximum is the last item index, and with LargeChange = 12 the top row can go no
            ' further than Maximum - 11. With no items the range stays 0–0.
            .Maximum = Math.Max(.Minimum, Me.Items.Count - 1)
            .SmallChange = 1
            .LargeChange = Me.m行数
        End With

        Me.refreshControl()
        mContainer.Visible = True
    End Sub

    '' 一覧クリア
    Public Sub ClearLines()
        ' Blanks the text of every item and clears its selection, but keeps the items in the list,
        ' so the rows stay as empty lines.
        For Each item As ObjListData In Items
            With item
                .Is選択行 = False
                .列1氏名 = ""
                .列2被保番号 = ""
                .列3サービス中止日付 = ""
                .列4サービス中止理由 = ""
            End With
        Next
        refreshControl()
    End Sub

    '' 全選択
    Public Sub SelectAll()
        ' Selects only rows without an error; rows with an error keep their current flag.
        For Each item As ObjListData In Items
            With item
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    item.Is選択行 = True
                End If
            End With
        Next
        Me.Refresh()
    End Sub
    '' 引数で渡された利用者FKに一致する選択する
    Public Sub Select利用者一括(iFKs As IList(Of String))
        ' Selects error-free rows whose FK_利用者 is in iFKs; rows that do not match are left as they
        ' are, not deselected.
        For Each item As ObjListData In Items
            With item
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    If iFKs.Contains(item.FK_利用者) Then
                        item.Is選択行 = True
                    End If
                End If
            End With
        Next
        Me.Refresh()
    End Sub
    '' 選択クリア
    Public Sub SelectClear()
        ' Deselects only error-free rows, so a flag on a row with an error is left unchanged.
        For Each item As ObjListData In Items
            With item
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    item.Is選択行 = False
                End If
            End With
        Next
        Refresh()
    End Sub
    '' 選択する
    Public Sub SelectData(ld As ObjListData)
        ' Selects the first item that Equals ld, which for this class means the same object unless
        ' Equals is overridden. Unlike the click path, it does not check エラー要因.
        For Each item As ObjListData In Items
            If item.Equals(ld) Then
                item.Is選択行 = True
                Exit For
            End If
        Next
        Refresh()
    End Sub
    '' 選択する
    Public Sub SelectData(lineIndex As Integer)
        ' An index outside the list is ignored; the redraw still happens.
        If 0 <= lineIndex AndAlso lineIndex < Items.Count Then
            Me.Items.Item(lineIndex).Is選択行 = True
        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Hides the inherited Refresh name so that callers redraw both the labels and the painted
    ''' background.
    ''' </summary>
    Public Overloads Sub Refresh()
        refreshControl()
    End Sub

    ''' <summary>
    ''' 一覧内容を更新する処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mBase_Paint(sender As Object, e As PaintEventArgs) Handles mBase.Paint
        Dim g As Graphics = e.Graphics
        Dim x1 As Integer = 0
        Dim y1 As Integer = 0
        Dim x2 As Integer = Me.mBase.Width
        Dim y2 As Integer = Me.mBase.Height
        Dim rowSize As Integer = Me.m行数
        Dim color文字 As Color
        Dim bColor1 As Color
        Dim bColor2 As Color
        Dim lineColor As Color
        color文字 = Color.Black
        bColor1 = Me.m背景色
        bColor2 = Color.FromArgb(&HF0, &HFA, &HFF)
        lineColor = Color.FromArgb(&H80, &H80, &H80)

        ' Fills the whole picture box first, then paints each of the 12 rows as a 20-pixel band
        ' with a grey line along its bottom edge.
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1, y1, x1 + x2, y1 + y2, bColor1, bColor1, 1)
        y1 = 0
        y2 = Me.m行の高さ
        For i As Integer = 0 To rowSize - 1
            color文字 = Color.Black
            bColor1 = Me.m背景色
            bColor2 = Color.FromArgb(&HF0, &HFA, &HFF)
            ' Selected row: selection background, with red text for the 申請区分 message and blue-ish
            ' text for 予防 rows. Otherwise the row uses the other-office background and the 予防 text
            ' colour, and an error overrides both.
            If i < Me.Items.Count AndAlso Me.Items(Me.mScrl.Value + i).Is選択行 Then
                bColor1 = Me.m選択色
                bColor2 = bColor1

                Dim ld As ObjListData

                ld = Me.Items(Me.mScrl.Value + i)
                If ld.ErrMsg = cObj利用者請求_利用者一覧.Message_被保険者証_申請区分 Then
                    color文字 = Color.FromArgb(&HC0, &H0, &H0)
                ElseIf ld.Is予防 Then
                    color文字 = Color.FromArgb(&H76, &H76, &HFA)
                End If
                ld = Nothing
            Else
                If i < Me.Items.Count Then
                    Dim d As ObjListData

                    d = Me.Items(Me.mScrl.Value + i)
                    If d.Is他事業所 Then
                        bColor1 = PropIni.Get他事業所_背景色()
                        bColor2 = bColor1
                    End If
                    If d.Is予防 Then
                        color文字 = PropIni.Get介護予防_文字色()
                    End If
                    ' Rows with an error get the unselectable background; text is green when the
                    ' only problem is missing results, and dark red for any other error.
                    If d.エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then
                        bColor1 = Me.m選択不可色
                        bColor2 = bColor1
                        If d.エラー要因 = en.請求_利用者JOB_定義.エラー_実績データ_なし Then
                            color文字 = Color.Green
                        Else
                            color文字 = Color.FromArgb(&HC0, &H0, &H0)
                        End If
                    ElseIf d.ErrMsg = cObj利用者請求_利用者一覧.Message_被保険者証_申請区分 Then
                        color文字 = Color.FromArgb(&HC0, &H0, &H0)
                    End If
                    d = Nothing

                End If
            End If
            ' Only the name column's text colour changes; every column gets the row background.
            ' Each property is set only when it differs, so no label is invalidated needlessly.
            If Me.col1List(i).ForeColor <> color文字 Then
                Me.col1List(i).ForeColor = color文字
            End If

            If Me.col1List(i).BackColor <> bColor1 Then
                Me.col1List(i).BackColor = bColor1
            End If

            If Me.col2List(i).BackColor <> bColor1 Then
                Me.col2List(i).BackColor = bColor1
            End If

            If Me.col3List(i).BackColor <> bColor1 Then
                Me.col3List(i).BackColor = bColor1
            End If

            If Me.col4List(i).BackColor <> bColor1 Then
                Me.col4List(i).BackColor = bColor1
            End If
            ' The band is a gradient from bColor2 to bColor1; for selected, other-office or error
            ' rows both colours are the same, so the band is flat.
            fc.gグラフィック関係.draw四角形_グラデーション(g, x1, y1, x1 + x2, y1 + y2, bColor2, bColor1)
            fc.gグラフィック関係.draw直線(g, x1, y1 + y2 - 1, x1 + x2, y1 + y2 - 1, lineColor, 1)
            y1 = y1 + y2
        Next

    End Sub

    ''' <summary>
    ''' Scrolling redraws the labels so they show the items starting at the new scroll value.
    ''' </summary>
    Private Sub mScrl_ValueChanged(sender As Object, e As EventArgs) Handles mScrl.ValueChanged
        refreshControl()
    End Sub

    ''' <summary>
    ''' Set while labels are being filled so Event_ValueChanged ignores the changes this code makes
    ''' itself.
    ''' </summary>
    Private mIsDisableEvent As Boolean
    ''' <summary>
    ''' Label row j shows item Value + j; rows past the end of Items are hidden. With 5 items and
    ''' Value 0, rows 0–4 are visible and rows 5–11 are hidden.
    ''' </summary>
    Private Sub refreshControl()
        Dim d As Integer

        For j As Integer = 0 To Me.col1List.Length - 1
            d = Me.mScrl.Value + j

            If 0 <= d AndAlso d < Me.Items.Count Then
                Me.col1List(j).Visible = True
                Me.col2List(j).Visible = True
                Me.col3List(j).Visible = True
                Me.col4List(j).Visible = True

                Me.mIsDisableEvent = True
                Me.col1List(j).Text = Me.Items.Item(d).列1氏名
                Me.col2List(j).Text = Me.Items.Item(d).列2被保番号
                Me.col3List(j).Text = Me.Items.Item(d).列3サービス中止日付
                Me.col4List(j).Text = Me.Items.Item(d).列4サービス中止理由

                Me.mIsDisableEvent = False
            Else

                Me.col1List(j).Visible = False
                Me.col2List(j).Visible = False
                Me.col3List(j).Visible = False
                Me.col4List(j).Visible = False
            End If
            ' Clears any tooltip text set on the name label, since the item under it may have
            ' changed.
            Me.mToolTip.SetToolTip(Me.col1List(j), "")
        Next j
        ' Repaints the picture box, which sets the row colours for the current scroll position.
        mBase.Refresh()
    End Sub

    ''' <summary>
    ''' Returns the number of items whose Is選択行 is True through o選択人数, which is always set to 0
    ''' first, including when Items is Nothing.
    ''' </summary>
    Public Sub count件数(ByRef o選択人数 As Integer)
        o選択人数 = 0
        If Me.Items Is Nothing Then
            Exit Sub
        End If
        For Each item As ObjListData In Me.Items
            With item

                If .Is選択行 = False Then
                    Continue For
                End If
                o選択人数 += 1
            End With
        Next
    End Sub

    '' パネルのコントロールが変更されたときの処理
    Private Sub Event_ValueChanged(sender As Object, e As EventArgs)
        Dim ctrlObj As Control
        Dim index As Integer
        If Me.mIsDisableEvent Then
            Exit Sub
        End If
        ctrlObj = CType(sender, Control)
        If TypeOf ctrlObj Is CheckBox Then
        End If

        ' Parses the last two characters of the label name as a 1-based row number; for example
        ' "lbl氏名03" with scroll value 10 gives item 10 + 3 - 1 = 12.
        index = Me.mScrl.Value + fc.ToInt(Mid(ctrlObj.Name, ctrlObj.Name.Length - 1), False) - 1
        If 0 <= index And index < Me.Items.Count Then
        Else
            Exit Sub
        End If

        RaiseEvent _MyValueChanged(Me, Me.Items.Item(index))
        mContainer.Focus()
    End Sub

    Private Sub Event_Click(sender As Object, e As EventArgs)
        If Isクリック無視 Then
            Return
        End If
        Dim uc As Control
        Dim index As Integer

        uc = TryCast(sender, Control)
        If uc Is Nothing Then
            Exit Sub
        End If

        ' Same row lookup as Event_ValueChanged: the two-digit suffix minus one, plus the top item
        ' index.
        index = fc.ToInt(Mid(uc.Name, uc.Name.Length - 1), False) - 1 + Me.mScrl.Value

        If 0 <= index AndAlso index < Me.Items.Count Then
            Dim isCancel As Boolean = False

            RaiseEvent _MySelectedChanging(Me, Me.Items.Item(index), isCancel)
            If isCancel Then
                Exit Sub
            End If

            With Me.Items.Item(index)
                ' Only error-free rows toggle; for rows with an error the changing event has
                ' already fired, but nothing changes and no changed event is raised.
                If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                    .Is選択行 = Not .Is選択行

                    Me.mBase.Refresh()
                    RaiseEvent _MySelectedChanged(Me, Me.Items.Item(index))
                End If


            End With

        Else
        End If

    End Sub


    ''' <summary>
    ''' Last pointer position at which the tooltip was shown, so repeated MouseMove events at the
    ''' same point do not show it again.
    ''' </summary>
    Private mOldX As Integer
    Private mOldY As Integer

    ''' <summary>
    ''' Wired only to the name column. Shows a row's error explanation as a tooltip and always
    ''' passes focus to the panel afterwards.
    ''' </summary>
    Private Sub Event_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim uc As Control
        Dim index As Integer

        uc = TryCast(sender, Control)

        If uc IsNot Nothing Then
            index = fc.ToInt(Mid(uc.Name, uc.Name.Length - 1), False) - 1 + Me.mScrl.Value
            If 0 <= index AndAlso index < Me.Items.Count Then
                ' Rows with no error and no message show nothing. Because VB's = treats Nothing as
                ' "", an ErrMsg that was never set counts as empty here.
                If Me.Items(index).エラー要因 = en.請求_利用者JOB_定義.エラー_なし AndAlso "" = Me.Items(index).ErrMsg Then
                Else
                    ' Turns the error code into a message on first hover. For エラー_被保_なし and for
                    ' codes not listed, ErrMsg keeps whatever it already held.
                    Select Case Me.Items(index).エラー要因
                        Case en.請求_利用者JOB_定義.エラー_実績が暫定
                            Me.Items(index).ErrMsg = "実績が「暫定」のままです"
                        Case en.請求_利用者JOB_定義.エラー_実績データ_なし
                            Me.Items(index).ErrMsg = "実績が存在しません"
                        Case en.請求_利用者JOB_定義.エラー_終了理由_未設定
                            Me.Items(index).ErrMsg = "利用者情報で、中止日付が設定されているのに中止理由が設定されていません"
                        Case en.請求_利用者JOB_定義.エラー_実績が請求対象外
                            Me.Items(index).ErrMsg = "実績が「請求対象外」のままです"
                        Case en.請求_利用者JOB_定義.エラー_被保_なし

                        Case en.請求_利用者JOB_定義.エラー_被保険者証_申請区分
                            Me.Items(index).ErrMsg = cObj利用者請求_利用者一覧.Message_被保険者証_申請区分
                        Case en.請求_利用者JOB_定義.エラー_被保険者証_償還払い
                            Me.Items(index).ErrMsg = "利用者の被保険者証が「償還払い」のため、請求できません"
                    End Select
                    If Me.mOldX <> e.X OrElse Me.mOldY <> e.Y Then
                        Me.mOldX = e.X
                        Me.mOldY = e.Y
                        ' Shown one pixel below and right of the pointer for 10000 milliseconds.
                        Me.mToolTip.Show(Me.Items.Item(index).ErrMsg, CType(sender, IWin32Window), e.X + 1, e.Y + 1, &H2710)
                    End If
                End If
            End If
            Event_その他のコントロール_MouseMove(sender, e)
        End If

        Return
    End Sub

    ''' <summary>
    ''' Gives the panel focus so its MouseWheel handler receives wheel input while the pointer is
    ''' over a label or the background.
    ''' </summary>
    Private Sub Event_その他のコントロール_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        mContainer.Focus()
        Return
    End Sub

    Private Sub Event_MouseLeave(sender As Object, e As EventArgs)
        Me.mToolTip.Hide(CType(sender, IWin32Window))
    End Sub

    ''' <summary>
    ''' Moves the top row by one item per wheel notch (a Delta of 120), keeping it within the scroll
    ''' range.
    ''' </summary>
    Private Sub mContainer_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) _
        Handles mContainer.MouseWheel
        Dim v As Integer

        ' A wheel event outside the panel's bounds passes focus to the parent and is not used for
        ' scrolling.
        If e.X < 0 OrElse e.X > Me.mContainer.Width OrElse e.Y < 0 OrElse e.Y > Me.mContainer.Height Then
            Me.mContainer.Parent.Focus()
            Return
        End If

        ''ホイールスキップ方法変更。 reData/PG20/3030 cObj利用者実績一覧.vb
        v = CInt(e.Delta * 1 / 120) * -1 + Me.mScrl.Value

        ' Limits the top row to Maximum - LargeChange + 1, so the last page stays full. Example:
        ' 30 items give Maximum 29, so 29 - 12 + 1 = 18. With 5 items the limit is -7, which the
        ' next check raises to 0.
        If v + Me.mScrl.LargeChange > Me.mScrl.Maximum + 1 Then
            v = Me.mScrl.Maximum - Me.mScrl.LargeChange + 1
        End If
        If v < Me.mScrl.Minimum Then
            v = Me.mScrl.Minimum
        End If
        Me.mScrl.Value = v
        Return
    End Sub


#Region "定数"
    ''' <summary>
    ''' Shared by the tooltip text and by Paint, which matches ErrMsg against this exact string to
    ''' choose red text.
    ''' </summary>
    Public Shared ReadOnly Message_被保険者証_申請区分 As String = "利用者の被保険者証の申請区分が「認定済み」ではありません"

#End Region

End Class
