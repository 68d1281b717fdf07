<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fV4_日常業務_TOP_機能説明画面
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.zBase機能ボタン = New System.Windows.Forms.Panel()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.btn表示内容_機能説明 = New FirstCareV5.MyButton()
        Me.btn表示内容_連絡メール = New FirstCareV5.MyButton()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        Me.zBase機能ボタン.SuspendLayout()
        Me.zBase機能説明.SuspendLayout()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'zBase機能ボタン
        '
        Me.zBase機能ボタン.Controls.Add(Me.btn表示内容_機能説明)
        Me.zBase機能ボタン.Controls.Add(Me.btn表示内容_連絡メール)
        Me.zBase機能ボタン.Location = New System.Drawing.Point(0, 16)
        Me.zBase機能ボタン.Name = "zBase機能ボタン"
        Me.zBase機能ボタン.Size = New System.Drawing.Size(324, 56)
        '
        'zBase機能説明
        '
        Me.zBase機能説明.Controls.Add(Me.pic背景_機能説明)
        Me.zBase機能説明.Location = New System.Drawing.Point(340, 8)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(60, 28)
        '
        'btn表示内容_機能説明
        '
        Me.btn表示内容_機能説明.Location = New System.Drawing.Point(8, 20)
        Me.btn表示内容_機能説明.Name = "btn表示内容_機能説明"
        Me.btn表示内容_機能説明.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_機能説明.Text = "表示内容_機能説明"
        Me.btn表示内容_機能説明._My文字列 = "機能説明"
        '
        'btn表示内容_連絡メール
        '
        Me.btn表示内容_連絡メール.Location = New System.Drawing.Point(166, 20)
        Me.btn表示内容_連絡メール.Name = "btn表示内容_連絡メール"
        Me.btn表示内容_連絡メール.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_連絡メール.Text = "表示内容_連絡メール"
        Me.btn表示内容_連絡メール._My文字列 = "連絡メール"
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'fV4_日常業務_TOP_機能説明画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.zBase機能ボタン)
        Me.Controls.Add(Me.zBase機能説明)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fV4_日常業務_TOP_機能説明画面"
        Me.ShowInTaskbar = False
        Me.Text = "fV4_日常業務_TOP_機能説明画面"
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase機能ボタン.ResumeLayout(False)
        Me.zBase機能説明.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents zBase機能ボタン As System.Windows.Forms.Panel
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_連絡メール As FirstCareV5.MyButton
    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
End Class
