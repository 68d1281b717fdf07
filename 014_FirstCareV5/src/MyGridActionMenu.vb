''' <summary>
''' A popup panel of grid row actions that appears near the cursor and hides itself through
''' visibleTimer, on mouse leave, or after a click on any button placed directly in tlpWhole, unless
''' Fixed is set. Prepare sets the captions of the underline and font-size toggle buttons, and the
''' read-only properties later report those choices by comparing each button's current caption with
''' the constants. Setting 下線文字Disabled or TwoRows rearranges the buttons in tlpWhole and resizes
''' the control from the size captured in the constructor. TimerShow places and shows the panel and
''' restarts the timer, while TimerHide stops the timer and hides it.
''' </summary>
Public Class MyGridActionMenu
    Private Const 下線自動Caption As String = "下線を自動"
    Private Const 下線手動Caption As String = "下線を手動"
    Private Const 下線太Caption As String = "下線を太く"
    Private Const 下線細Caption As String = "下線を細く"
    Private Const 文字サイズ自動Caption As String = "文字サイズ自動"
    Private Const 文字サイズ手動Caption As String = "文字サイズ手動"
    Private Const 文字サイズ大Caption As String = "文字を大きく"
    Private Const 文字サイズ小Caption As String = "文字を小さく"

    ''' <summary>
    ''' Designer client size, treated as a 4-column by 3-row grid that SetDisplayMode scales from.
    ''' </summary>
    Private mDefaultSize As Size
    Private mDefaultTableBackColor As Color
    Property Fixed As Boolean
    Property 下線文字Disabled As Boolean
        Get
            Return m下線文字Disabled
        End Get
        Set(value As Boolean)
            m下線文字Disabled = value
            SetDisplayMode()
        End Set
    End Property
    Property TwoRows As Boolean
        Get
            Return mTwoRows
        End Get
        Set(value As Boolean)
            mTwoRows = value
            SetDisplayMode()
        End Set
    End Property
    Property 文字入力Visible As Boolean
        Get
            Return btn文字入力.Visible
        End Get
        Set(ByVal value As Boolean)
            btn文字入力.Visible = value
        End Set
    End Property
    Private m下線文字Disabled As Boolean
    ''' <summary>
    ''' The state is read only from the button caption, with no separate flag behind it.
    ''' </summary>
    ReadOnly Property 下線To自動 As Boolean
        Get
            Return btn下線自動.Text = 下線自動Caption
        End Get
    End Property
    ReadOnly Property 下線To太く As Boolean
        Get
            Return btn下線太細.Text = 下線太Caption
        End Get
    End Property
    ReadOnly Property 文字サイズTo自動 As Boolean
        Get
            Return btn文字サイズ自動.Text = 文字サイズ自動Caption
        End Get
    End Property
    ReadOnly Property 文字サイズTo大きく As Boolean
        Get
            Return btn文字サイズ大小.Text = 文字サイズ大Caption
        End Get
    End Property
    Private mTwoRows As Boolean


    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mDefaultSize = Me.ClientSize
        mDefaultTableBackColor = tlpWhole.BackColor


        ' Only buttons that are direct children of tlpWhole get the hide-on-click handler.
        For Each actionButton In tlpWhole.Controls.OfType(Of Button)()
            AddHandler actionButton.Click, AddressOf ActionButton_Click
        Next

    End Sub

    Sub Prepare(ByVal 下線タイプ手動 As Boolean, ByVal 文字サイズ手動 As Boolean, data As IGridActionData, 自動太線 As Boolean)
        If 下線タイプ手動 Then
            btn下線自動.Text = 下線自動Caption
            btn下線太細.Enabled = True
        Else
            ' In automatic mode the thickness button is disabled and reset to the "thicker"
            ' caption, so 下線To太く reads True. The same pattern applies to font size below.
            btn下線自動.Text = 下線手動Caption
            btn下線太細.Enabled = False
            btn下線太細.Text = 下線太Caption
        End If

        If 文字サイズ手動 Then
            btn文字サイズ自動.Text = 文字サイズ自動Caption
            btn文字サイズ大小.Enabled = True
        Else
            btn文字サイズ自動.Text = 文字サイズ手動Caption
            btn文字サイズ大小.Enabled = False
            btn文字サイズ大小.Text = 文字サイズ大Caption
        End If
    End Sub

    Sub TimerShow()
        Dim margin As Integer = 8
        ' Offsets the screen cursor 8 pixels right and down, then converts it to the parent's
        ' client coordinates, so Parent must be set.
        Dim proposalLocation = Me.Parent.PointToClient(New Point(Cursor.Position.X + margin, Cursor.Position.Y + margin))
        Me.TimerShow(proposalLocation)
    End Sub

    Sub TimerShow(proposalLocation As Point)
        ' Stopping before Start restarts the interval, so repeated calls extend the time the panel
        ' stays visible.
        Me.visibleTimer.Stop()
        Me.Location = Me.AdjustLocation(proposalLocation)
        Me.Show()
        Me.visibleTimer.Start()
    End Sub

    Sub TimerHide()
        If Not Me.Visible Then
            Return
        End If
        Me.visibleTimer.Stop()
        Me.Hide()
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' A fixed menu never auto-hides: its timer is disabled and its background uses the system
        ' control color instead of the designer color.
        If Me.Fixed Then
            Me.visibleTimer.Enabled = False
            Me.tlpWhole.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub SetDisplayMode()

        btn下線自動.Visible = Not 下線文字Disabled
        btn下線太細.Visible = Not 下線文字Disabled
        btn文字サイズ自動.Visible = Not 下線文字Disabled
        btn文字サイズ大小.Visible = Not 下線文字Disabled

        If mTwoRows Then
            ' Each column holds a pair of buttons in two rows. With the toggles shown, columns 0–1
            ' hold the toggle pairs and columns 2–4 hold the move, insert/add and delete/input
            ' pairs, giving 5 columns. When the toggles are disabled there are 3 columns.
            tlpWhole.ColumnCount = If(下線文字Disabled, 3, 5)
            Dim i = -1

            If Not 下線文字Disabled Then
                i += 1
                tlpWhole.SetCellPosition(btn下線自動, New TableLayoutPanelCellPosition(i, 0))
                tlpWhole.SetCellPosition(btn下線太細, New TableLayoutPanelCellPosition(i, 1))
                i += 1
                tlpWhole.SetCellPosition(btn文字サイズ自動, New TableLayoutPanelCellPosition(i, 0))
                tlpWhole.SetCellPosition(btn文字サイズ大小, New TableLayoutPanelCellPosition(i, 1))
            End If

            i += 1
            tlpWhole.SetCellPosition(btn上移動, New TableLayoutPanelCellPosition(i, 0))
            tlpWhole.SetCellPosition(btn下移動, New TableLayoutPanelCellPosition(i, 1))
            i += 1
            tlpWhole.SetCellPosition(btn行挿入, New TableLayoutPanelCellPosition(i, 0))
            tlpWhole.SetCellPosition(btn行追加, New TableLayoutPanelCellPosition(i, 1))
            i += 1
            tlpWhole.SetCellPosition(btn行削除, New TableLayoutPanelCellPosition(i, 0))
            tlpWhole.SetCellPosition(btn文字入力, New TableLayoutPanelCellPosition(i, 1))

            tlpWhole.RowCount = 2
        Else
            ' With the toggles shown: column 0 holds 文字入力 above the underline pair, column 1 the
            ' font-size pair, column 2 the move pair in rows 1–2, and column 3 the three row
            ' actions, giving 4 columns. When disabled, 文字入力 takes row 0 of the move column,
            ' leaving 2 columns.
            tlpWhole.RowCount = 3
            Dim i = -1
            If Not 下線文字Disabled Then
                i += 1
                tlpWhole.SetCellPosition(btn文字入力, New TableLayoutPanelCellPosition(i, 0))
                tlpWhole.SetCellPosition(btn下線自動, New TableLayoutPanelCellPosition(i, 1))
                tlpWhole.SetCellPosition(btn下線太細, New TableLayoutPanelCellPosition(i, 2))

                i += 1
                tlpWhole.SetCellPosition(btn文字サイズ自動, New TableLayoutPanelCellPosition(i, 1))
                tlpWhole.SetCellPosition(btn文字サイズ大小, New TableLayoutPanelCellPosition(i, 2))
            End If

            i += 1
            If 下線文字Disabled Then
                tlpWhole.SetCellPosition(btn文字入力, New TableLayoutPanelCellPosition(i, 0))
            End If
            tlpWhole.SetCellPosition(btn上移動, New TableLayoutPanelCellPosition(i, 1))
            tlpWhole.SetCellPosition(btn下移動, New TableLayoutPanelCellPosition(i, 2))

            i += 1
            tlpWhole.SetCellPosition(btn行挿入, New TableLayoutPanelCellPosition(i, 0))
            tlpWhole.SetCellPosition(btn行追加, New TableLayoutPanelCellPosition(i, 1))
            tlpWhole.SetCellPosition(btn行削除, New TableLayoutPanelCellPosition(i, 2))

            tlpWhole.ColumnCount = If(下線文字Disabled, 2, 4)
        End If

        ' Each column gets a quarter of the default width and each row a third of the default
        ' height. For example, a 400x90 default with 5 columns and 2 rows gives 500x60.
        Me.ClientSize = New Size(CInt(mDefaultSize.Width / 4 * tlpWhole.ColumnCount), CInt(mDefaultSize.Height / 3 * tlpWhole.RowCount))
        ' Only the existing ColumnStyles are changed, each to an equal percentage, for example 20
        ' each for 5 columns.
        For Each c As ColumnStyle In tlpWhole.ColumnStyles
            c.SizeType = SizeType.Percent
            c.Width = CSng(100 / tlpWhole.ColumnCount)
        Next
    End Sub

    Private Function AdjustLocation(proposalLocation As Point) As Point
        Dim margin As Integer = 30
        ' diffY is how far the bottom edge would pass the parent's height, and the menu moves up
        ' by that much. X is capped so the right edge stays 30 pixels inside the parent: with
        ' parent width 800 and menu width 200, a proposed X of 650 becomes 570.
        Dim diffY As Integer = Math.Max(0, proposalLocation.Y + Me.Height - Me.Parent.Height)
        Return New Point(Math.Min(proposalLocation.X, Me.Parent.Width - margin - Me.Width), proposalLocation.Y - diffY)
    End Function

    Private Sub visibleTimer_Tick(sender As Object, e As EventArgs) Handles visibleTimer.Tick
        'タイマー起動時にカーソルがコントロール上ならば隠さない
        If Me.ClientRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
            Return
        End If
        TimerHide()
    End Sub

    Private Sub tlpFill_MouseLeave(sender As Object, e As EventArgs) Handles tlpWhole.MouseLeave
        If Me.Fixed Then
            Return
        End If

        ' While the timer is running, hiding is left to the tick.
        If Me.visibleTimer.Enabled Then
            Return
        End If

        ' MouseLeave of tlpWhole also fires when the pointer moves onto a child button, so the
        ' position check keeps the panel open then.
        If Me.ClientRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
            'カーソルがコントロール上ならば隠さない
            Return
        Else
            'コントロール外に出たら消す
            TimerHide()
        End If
    End Sub

    Private Sub ActionButton_Click(sender As Object, e As EventArgs)
        ' A fixed menu stays open after a button click.
        If Me.Fixed Then
            Return
        End If
        TimerHide()
    End Sub
End Class
