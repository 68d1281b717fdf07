''' <summary>
''' A text-entry form around txtMain that returns the text only when it is closed with OK. The OK
''' and Cancel handlers set DialogResult, which closes a form shown with ShowDialog. InputText then
''' reads that result and gives Nothing for anything but OK. AdjustFormSize locks the form width to
''' the text box plus equal side margins, at construction and whenever txtMain resizes. Height stays
''' adjustable up to the screen's working area.
''' </summary>
Public Class TextInputDialog

#Region "メンバ"
    ''' <summary>テキスト入力TextBox</summary>
    Public ReadOnly Property TextBox() As TextBox
        Get
            Return Me.txtMain
        End Get
    End Property

    ''' <summary>テキスト入力TextBoxの幅</summary>
    Public Property TextAreaWidth() As Integer
        Get
            ' Subtracts the vertical scroll bar width when one is shown, giving the usable text
            ' width. Example: client width 300 with ScrollBars.Vertical and a 17-pixel bar gives
            ' 283.
            Return Me.txtMain.ClientSize.Width - _
                   If(Me.txtMain.ScrollBars = ScrollBars.Both OrElse _
                        Me.txtMain.ScrollBars = ScrollBars.Vertical, _
                      SystemInformation.VerticalScrollBarWidth, 0)
        End Get
        Set(ByVal value As Integer)
            ' Adds the same bar width back, so reading after setting returns the value set. The
            ' resize fires txtMain_SizeChanged and therefore AdjustFormSize.
            Me.txtMain.ClientSize = New Size(value + If(Me.txtMain.ScrollBars = ScrollBars.Both OrElse Me.txtMain.ScrollBars = ScrollBars.Vertical, SystemInformation.VerticalScrollBarWidth, 0), Me.txtMain.ClientSize.Height)
        End Set
    End Property

    ''' <summary>入力されたテキスト。キャンセルされた場合はNothing</summary>
    Public Property InputText() As String
        Get
            ' ダイアログの結果がOK以外の場合はNothingを返す
            If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
                Return Nothing
            End If
            Return Me.txtMain.Text
        End Get
        Set(ByVal value As String)
            Me.txtMain.Text = value
        End Set
    End Property
#End Region

#Region "コンストラクタ"
    Public Sub New()
        ' この呼び出しは Windows フォーム デザイナで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.AdjustFormSize()
    End Sub
#End Region

#Region "メソッド"
    ''' <summary>フォームが読み込まれるときに発生します。</summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' テキストの最後にキャレットを移動
        Me.txtMain.SelectionStart = Me.txtMain.Text.Length
        Me.txtMain.SelectionLength = 0

        Me.BringToFront()
    End Sub
#End Region

#Region "プライベートメソッド"
    ''' <summary>InputDialogの大きさを自動調節</summary>
    Private Sub AdjustFormSize()
        ' The left offset is counted twice so the right margin equals the left one. Example: Left
        ' 12 and Width 300 give 324.
        Dim desiredClientWidth As Integer = Me.txtMain.Left + Me.txtMain.Width + Me.txtMain.Left

        ' Adds the border and frame width so the limits apply to the whole window, not just its
        ' client area.
        Dim formWidth As Integer = desiredClientWidth + (Me.Width - Me.ClientSize.Width)
        Me.MaximumSize = New Size(formWidth, Screen.PrimaryScreen.WorkingArea.Size.Height)
        ' Minimum and maximum width are equal, so the user can resize the dialog only vertically.
        Me.MinimumSize = New Size(formWidth, Me.MinimumSize.Height)

        Me.ClientSize = New Size(desiredClientWidth, Me.ClientSize.Height)

    End Sub
#End Region

#Region "イベント"
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' OKクリック時のイベント処理
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' キャンセルクリック時のイベント処理
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub txtMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMain.SizeChanged
        Me.AdjustFormSize()
    End Sub

#End Region

End Class
