' A message box with two captioned buttons, written from its caller in dlg利用提供票別表印刷 (New(title, message, button 1 text, button 2 text, True), ShowDialog, Button1Selected).
Public Class TwoButtonMsgBox
    Inherits System.Windows.Forms.Form

    Private ReadOnly lblMessage As System.Windows.Forms.Label
    Private ReadOnly btn1 As System.Windows.Forms.Button
    Private ReadOnly btn2 As System.Windows.Forms.Button

    ''' <summary> True when the dialog was closed with the first button. </summary>
    Public ReadOnly Property Button1Selected As Boolean
        Get
            Return mButton1Selected
        End Get
    End Property
    Private mButton1Selected As Boolean = False

    ''' <summary>
    ''' isButton1Default makes the first button the one Enter presses; the second button is always
    ''' the one Esc presses.
    ''' </summary>
    Public Sub New(ByVal title As String, ByVal message As String, ByVal button1Text As String, ByVal button2Text As String, ByVal isButton1Default As Boolean)
        lblMessage = New System.Windows.Forms.Label()
        btn1 = New System.Windows.Forms.Button()
        btn2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()

        lblMessage.Location = New System.Drawing.Point(16, 16)
        lblMessage.Size = New System.Drawing.Size(400, 80)
        lblMessage.Text = message

        btn1.Location = New System.Drawing.Point(96, 108)
        btn1.Size = New System.Drawing.Size(150, 28)
        btn1.Text = button1Text
        btn1.UseVisualStyleBackColor = True
        AddHandler btn1.Click, AddressOf btn1_Click

        btn2.Location = New System.Drawing.Point(266, 108)
        btn2.Size = New System.Drawing.Size(150, 28)
        btn2.Text = button2Text
        btn2.UseVisualStyleBackColor = True
        AddHandler btn2.Click, AddressOf btn2_Click

        Me.Text = title
        Me.ClientSize = New System.Drawing.Size(432, 150)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Controls.Add(lblMessage)
        Me.Controls.Add(btn1)
        Me.Controls.Add(btn2)
        Me.AcceptButton = If(isButton1Default, btn1, btn2)
        Me.CancelButton = btn2
        Me.ResumeLayout(False)
    End Sub

    Private Sub btn1_Click(sender As Object, e As EventArgs)
        mButton1Selected = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs)
        mButton1Selected = False
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
