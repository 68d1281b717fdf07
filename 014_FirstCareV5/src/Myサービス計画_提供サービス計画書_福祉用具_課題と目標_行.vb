''' <summary>
''' A user control that shows and edits one row of the welfare-equipment service plan's issue and
''' goal list: the issue, the goal, a three-way achievement choice and a detail note, all held in a
''' data object. InvokeData2Screen copies that object into the controls and InvokeScreen2Data copies
''' edits back. Clicks and text changes on the child controls are raised again as this control's own
''' Click and TextChanged events. The _Selected flag recolors the children and makes Paint draw a
''' highlight frame. The text boxes are held to three lines by shared helper routines driven from
''' KeyDown and TextChanged.
''' </summary>
Public Class Myサービス計画_提供サービス計画書_福祉用具_課題と目標_行
    Public mData As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標
    Public ReadOnly Property データ() As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標
        Get
            Return mData
        End Get
    End Property
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mData = New cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標
    End Sub
    ''' <summary>
    ''' The controls are filled before any handlers are attached, so the initial load raises no
    ''' TextChanged to listeners. Handlers are wired only in this constructor, so a row built with
    ''' New() raises neither Click nor TextChanged.
    ''' </summary>
    Public Sub New(ByRef データ As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mData = データ
        InvokeData2Screen()
        Me.AddHandler_Sub()
    End Sub
    Dim mSelected As Boolean = False
    Private wColor As Color = Color.White
    Public Property _Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
            ' The background colors are updated first, and Refresh then repaints the control so
            ' the highlight frame appears or disappears.
            SelectedChanged()
            Me.Refresh()
        End Set
    End Property
    Private Sub SelectedChanged()
        If _Selected = True Then
            wColor = Color.AliceBlue
        Else
            wColor = Color.White
        End If
        setBackColor()
    End Sub
    Private Sub setBackColor()
        Me.Pnl課題と目標.BackColor = wColor
        Me.Txt課題.BackColor = wColor
        Me.Txt目標.BackColor = wColor
        Me.達成度.BackColor = wColor
        Me.Txt詳細.BackColor = wColor
    End Sub

    ''' <summary>
    ''' The row number lives in the data object, not in the label. Call 行番号更新 after changing it to
    ''' redraw the circled number.
    ''' </summary>
    Public Property 行() As Integer
        Get
            Return mData._現在行
        End Get
        Set(ByVal value As Integer)
            mData._現在行 = value
        End Set
    End Property
    ''' <summary>
    ''' Only the data is flagged as deleted; the control and its values stay as they are.
    ''' </summary>
    Public Sub 削除()
        Me.mData._is削除 = True
    End Sub
    Public Sub 行番号更新()
        lbl行番号.Text = Getまる番(Me.mData._現在行)
    End Sub

    Public Function InvokeClearData() As Boolean
        Me.mData.ClearData()
        ' InvokeData2Screen only ever checks a button and never unchecks one, so all three are
        ' cleared here first. Otherwise an old choice would survive a cleared 達成度.
        rb達成.Checked = False
        rb一部達成.Checked = False
        rb未達成.Checked = False
        InvokeData2Screen()
    End Function

    Public Sub InvokeData2Screen() 'データクラスから画面へ表示
        With mData
            Txt課題.Text = .生活全般の課題_ニーズ_福祉用具が必要な理由
            Txt目標.Text = .福祉用具利用目標

            ' If 達成度 matches none of the three strings, no radio button changes state.
            If .達成度 = "達成" Then
                rb達成.Checked = True
            ElseIf .達成度 = "一部達成" Then
                rb一部達成.Checked = True
            ElseIf .達成度 = "未達成" Then
                rb未達成.Checked = True
            End If

            Txt詳細.Text = .達成状況詳細
            行 = ._現在行
        End With
    End Sub
    Public Function InvokeScreen2Data() As Boolean '画面からデータクラスへ転記
        With mData
            .生活全般の課題_ニーズ_福祉用具が必要な理由 = Txt課題.Text
            .福祉用具利用目標 = Txt目標.Text
            ' The saved value is the button's caption, which must equal the strings compared in
            ' InvokeData2Screen. If no button is checked, 達成度 keeps its previous value.
            If rb達成.Checked = True Then
                .達成度 = rb達成.Text
            ElseIf rb一部達成.Checked = True Then
                .達成度 = rb一部達成.Text
            ElseIf rb未達成.Checked = True Then
                .達成度 = rb未達成.Text
            End If
            .達成状況詳細 = Txt詳細.Text
        End With
    End Function

    Public Sub AddHandler_Sub()
        'クリック
        AddHandler Pnl行番号.Click, AddressOf _MyClick
        AddHandler lbl行番号.Click, AddressOf _MyClick
        AddHandler Txt課題.Click, AddressOf _MyClick
        AddHandler Txt目標.Click, AddressOf _MyClick
        AddHandler rb達成.Click, AddressOf _MyClick
        AddHandler rb一部達成.Click, AddressOf _MyClick
        AddHandler rb未達成.Click, AddressOf _MyClick
        AddHandler Txt詳細.Click, AddressOf _MyClick


        '値が変わったら反応・・データ更新めあり
        AddHandler Txt課題.TextChanged, AddressOf _MyTextChanged
        AddHandler Txt目標.TextChanged, AddressOf _MyTextChanged
        ' A radio button raises TextChanged when its caption changes, not when it is checked.
        ' Checking one reaches listeners only through Click.
        AddHandler rb達成.TextChanged, AddressOf _MyTextChanged
        AddHandler rb一部達成.TextChanged, AddressOf _MyTextChanged
        AddHandler rb未達成.TextChanged, AddressOf _MyTextChanged
        AddHandler Txt詳細.TextChanged, AddressOf _MyTextChanged

        '''文字の長さ制限＆行数制限
        AddHandler Txt課題.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Txt目標.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Txt詳細.TextChanged, AddressOf Event_TextBox_値変更



        AddHandler Txt課題.KeyDown, AddressOf Event_TextBox_文字入力
        AddHandler Txt目標.KeyDown, AddressOf Event_TextBox_文字入力
        AddHandler Txt詳細.KeyDown, AddressOf Event_TextBox_文字入力
    End Sub
    Private Sub Event_TextBox_値変更(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Receives the shared deleting flag and the selection text captured by the preceding
        ' KeyDown.
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, 0)
    End Sub
    Private Sub Event_TextBox_文字入力(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Remembers the text selected at key press, with a limit of 3 lines, for the TextChanged
        ' check that follows.
        mKeyDownイベント発生時の範囲選択の文字列 = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 3)
    End Sub
    Dim mKeyDownイベント発生時の範囲選択の文字列 As String

    ''' <summary>
    ''' Shared, so every row instance sees the same value.
    ''' </summary>
    Shared mIs文字削除中 As Boolean
    ''' <summary>
    ''' For example, 3 returns "③". Numbers outside 1 to 12 fall back to plain digits, so 13 gives
    ''' "13" and 0 gives "0".
    ''' </summary>
    Public Shared Function Getまる番(ByVal no As Integer) As String
        Select Case no
            Case 1
                Return "①"
            Case 2
                Return "②"
            Case 3
                Return "③"
            Case 4
                Return "④"
            Case 5
                Return "⑤"
            Case 6
                Return "⑥"
            Case 7
                Return "⑦"
            Case 8
                Return "⑧"
            Case 9
                Return "⑨"
            Case 10
                Return "⑩"
            Case 11
                Return "⑪"
            Case 12
                Return "⑫"
            Case Else
                Return no.ToString
        End Select
    End Function

    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub _MyTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub
    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub _MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is replaced by this row, so listeners get the row whichever child was
        ' clicked. TextChanged, by contrast, passes the child control.
        RaiseEvent Click(Me, e)
    End Sub
    Private Sub EventHandlerPaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        ' The background is cleared on every paint, and the frame is drawn only while the row is
        ' selected.
        e.Graphics.Clear(Me.BackColor)
        If (mSelected) Then
            Dim g As Graphics = e.Graphics

            Dim r As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
            FcColeredRectangleCreater.Draw(g, r)
        End If
    End Sub

End Class
