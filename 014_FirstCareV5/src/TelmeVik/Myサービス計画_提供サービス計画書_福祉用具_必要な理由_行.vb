' Shows and edits one row of a welfare-equipment plan item (a number and a reason text), backed by
' the data object held in mData. InvokeData2Screen copies the data into the two text boxes, and
' InvokeScreen2Data copies them back, so call the latter before reading データ after edits. Setting
' _Selected recolours the text boxes and repaints the control with a highlight frame. Clicks and
' text changes in the text boxes are re-raised as this control's own events, and typing goes
' through shared line-limit helpers.
Imports FirstCareV5
Public Class Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行
    Public mData As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由
    Public ReadOnly Property データ() As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由
        Get
            Return mData
        End Get
    End Property
    Public Sub New()

        ' デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mData = New cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由
    End Sub
    ''' <summary>
    ''' Only this constructor fills the boxes from the given data and wires the event handlers; the
    ''' parameterless one creates empty data and attaches no handlers.
    ''' </summary>
    Public Sub New(ByRef データ As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由)

        ' デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mData = データ
        Me.InvokeData2Screen()
        Call AddHandler_Sub()
    End Sub
    Protected mSelected As Boolean = False
    Protected wColor As Drawing.Color = Drawing.Color.White
    Public Property _Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
            Call SelectedChanged()
            ' Refresh makes EventHandlerPaint run at once, so the highlight frame is drawn or
            ' removed immediately.
            Me.Refresh()
        End Set
    End Property
    Private Sub SelectedChanged()
        If _Selected = True Then
            wColor = Drawing.Color.AliceBlue
        Else
            wColor = Drawing.Color.White
        End If
        Call setBackColor()
    End Sub
    Private Sub setBackColor()
        Pnl必要な理由.BackColor = wColor
        Txt必要な理由No.BackColor = wColor
        Txt必要な理由.BackColor = wColor
    End Sub

    Public Property 行() As Integer
        Get
            Return mData._現在行
        End Get
        Set(ByVal value As Integer)
            mData._現在行 = value
        End Set
    End Property

    Public Sub 削除()
        mData._is削除 = True
    End Sub

    Public Sub 行番号更新()

    End Sub

    Public Function InvokeClearData() As Boolean
        mData.ClearData()
        Me.InvokeData2Screen()
    End Function

    Public Sub InvokeData2Screen()
        With mData
            Txt必要な理由No.Text = .福祉用具貸与計画書_必要な理由No
            Txt必要な理由.Text = .福祉用具が必要な理由
            行 = ._現在行
        End With
    End Sub

    Public Function InvokeScreen2Data() As Boolean
        With mData
            .福祉用具貸与計画書_必要な理由No = Txt必要な理由No.Text
            .福祉用具が必要な理由 = Txt必要な理由.Text
        End With
    End Function

    Public Sub AddHandler_Sub()
        AddHandler Me.Txt必要な理由No.Click, AddressOf _MyClick
        AddHandler Me.Txt必要な理由.Click, AddressOf _MyClick
        AddHandler Me.Txt必要な理由No.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.Txt必要な理由.TextChanged, AddressOf _MyTextChanged


        AddHandler Me.Txt必要な理由No.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Me.Txt必要な理由.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Me.Txt必要な理由No.KeyDown, AddressOf Event_TextBox_文字入力
        AddHandler Me.Txt必要な理由.KeyDown, AddressOf Event_TextBox_文字入力
    End Sub
    ''' <summary>
    ''' Shared, so this flag holds one value for every row instance rather than one per row.
    ''' </summary>
    Private Shared mIs文字削除中 As Boolean
    Private mKeyDownイベント発生時の範囲選択の文字列 As String
    Private Sub Event_TextBox_値変更(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call c画面_基本.F_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, 0)
    End Sub

    Private Sub Event_TextBox_文字入力(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' KeyDown fires before TextChanged, so the string stored here is what Event_TextBox_値変更
        ' passes to its helper for the same keystroke.
        mKeyDownイベント発生時の範囲選択の文字列 = c画面_基本.F_KeyDown_テキストボックス_最大行数(sender, e, 3)
    End Sub
    ''' <summary>
    ''' Numbers 1 to 12 become circled numerals, e.g. 3 gives "③"; any other value, such as 0 or 13,
    ''' falls back to its plain digits "0" or "13".
    ''' </summary>
    Public Shared Function Getまる番(no As Integer) As String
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

    Private Sub _MyTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The inner text box is passed on as sender, whereas Click below reports this control
        ' itself.
        RaiseEvent TextChanged(sender, e)
    End Sub
    Public Event TextChanged(sender As System.Object, e As System.EventArgs)
    Private Sub _MyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Click(Me, e)
    End Sub
    Public Event Click(sender As System.Object, e As System.EventArgs)

    Private Sub EventHandlerPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Clears with the control's own BackColor, not wColor, which only colours the child
        ' controls.
        e.Graphics.Clear(Me.BackColor)

        If mSelected = True Then
            Call FcColeredRectangleCreater.Draw(e.Graphics, New Drawing.Rectangle(0, 0, Me.Width, Me.Height))
        End If
    End Sub
End Class
