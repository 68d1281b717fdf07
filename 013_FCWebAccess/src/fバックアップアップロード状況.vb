''' <summary>The progress window of a backup upload: message, progress bar and the force-stop button.</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class fバックアップアップロード状況
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents pbar進行状況 As System.Windows.Forms.ProgressBar
    Friend WithEvents Btn強制終了 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.pbar進行状況 = New System.Windows.Forms.ProgressBar()
        Me.Btn強制終了 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Location = New System.Drawing.Point(16, 16)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(368, 24)
        Me.lblMsg.Text = ""
        '
        'pbar進行状況
        '
        Me.pbar進行状況.Location = New System.Drawing.Point(16, 48)
        Me.pbar進行状況.Name = "pbar進行状況"
        Me.pbar進行状況.Size = New System.Drawing.Size(368, 24)
        '
        'Btn強制終了
        '
        Me.Btn強制終了.Location = New System.Drawing.Point(284, 84)
        Me.Btn強制終了.Name = "Btn強制終了"
        Me.Btn強制終了.Size = New System.Drawing.Size(100, 28)
        Me.Btn強制終了.Text = "強制終了"
        '
        'fバックアップアップロード状況
        '
        Me.BackgroundImage = My.Resources.back_img
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(400, 124)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.pbar進行状況)
        Me.Controls.Add(Me.Btn強制終了)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fバックアップアップロード状況"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バックアップアップロード状況"
        Me.ResumeLayout(False)
    End Sub

End Class
