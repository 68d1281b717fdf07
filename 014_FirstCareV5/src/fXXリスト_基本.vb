''' <summary>
''' Common shape of the side selection lists that Run keeps beside the main frame (利用者, 職員, 保険者,
''' 保険外サービス, 旧保険外サービス, 事業所, 用具貸与): a header with the filters (pnlヘッダ) above a
''' MyNameList that fills the rest. The m*リスト modules fill the list, wire the events, show and place
''' the form (ClientSize 240 x 631, 利用者 240 x 668). Run keeps the one instance, so its close box hides it.
''' </summary>
Public Class fXXリスト_基本
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlヘッダ As System.Windows.Forms.Panel
    Friend WithEvents MyNameList1 As MyNameList
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents MyBtnLeft As MyButton
    Friend WithEvents MyBtnRight As MyButton

    Private mIs閉じるボタン有効 As Boolean = False

    Public Sub New()
        Me.SuspendLayout()
        Me.pnlヘッダ = New System.Windows.Forms.Panel()
        Me.MyNameList1 = New MyNameList()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.MyBtnLeft = New MyButton()
        Me.MyBtnRight = New MyButton()
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(4, 4)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Text = "無効"
        '
        'MyBtnLeft / MyBtnRight
        '
        Me.MyBtnLeft.Location = New System.Drawing.Point(188, 3)
        Me.MyBtnLeft.Name = "MyBtnLeft"
        Me.MyBtnLeft.Size = New System.Drawing.Size(24, 20)
        Me.MyBtnLeft._My文字列 = "<"
        Me.MyBtnRight.Location = New System.Drawing.Point(212, 3)
        Me.MyBtnRight.Name = "MyBtnRight"
        Me.MyBtnRight.Size = New System.Drawing.Size(24, 20)
        Me.MyBtnRight._My文字列 = ">"
        '
        'pnlヘッダ
        '
        Me.pnlヘッダ.Controls.Add(Me.chk無効)
        Me.pnlヘッダ.Controls.Add(Me.MyBtnLeft)
        Me.pnlヘッダ.Controls.Add(Me.MyBtnRight)
        Me.pnlヘッダ.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlヘッダ.Name = "pnlヘッダ"
        Me.pnlヘッダ.Size = New System.Drawing.Size(240, 26)
        '
        'MyNameList1
        '
        Me.MyNameList1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyNameList1.Name = "MyNameList1"
        '
        'fXXリスト_基本
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(240, 631)
        Me.Controls.Add(Me.MyNameList1)
        Me.Controls.Add(Me.pnlヘッダ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Adds a filter control to the header at the given position and grows the header to hold it.
    ''' </summary>
    Protected Sub Addヘッダ(ByVal ctl As Control, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, Optional ByVal text As String = Nothing)
        ctl.Location = New System.Drawing.Point(x, y)
        ctl.Width = w
        If text IsNot Nothing Then ctl.Text = text
        If TypeOf ctl Is ComboBox Then
            DirectCast(ctl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        ElseIf TypeOf ctl Is Label Then
            DirectCast(ctl, Label).TextAlign = ContentAlignment.MiddleLeft
            ctl.Height = 20
        End If
        pnlヘッダ.Controls.Add(ctl)
        If pnlヘッダ.Height < y + ctl.Height + 3 Then
            pnlヘッダ.Height = y + ctl.Height + 3
        End If
    End Sub

    ''' <summary>
    ''' True when the list is shown from a dialog and may be closed by its close box (用具貸与).
    ''' </summary>
    Public Property Is閉じるボタン有効 As Boolean
        Get
            Return mIs閉じるボタン有効
        End Get
        Set(value As Boolean)
            mIs閉じるボタン有効 = value
            Me.ControlBox = value
        End Set
    End Property

    ''' <summary>
    ''' The close box (shown only while Is閉じるボタン有効) hides the list; Run closes it with the frame.
    ''' </summary>
    Private Sub fXXリスト_基本_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing AndAlso Me.ControlBox Then
            e.Cancel = True
            Me.Visible = False
        End If
    End Sub
End Class
