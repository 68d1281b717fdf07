' Designer part of fV4_日常業務吹き出し_メール_新規作成, written from the controls cV4_日常業務吹き出し_メール_新規作成 uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fV4_日常業務吹き出し_メール_新規作成
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl送信先 = New System.Windows.Forms.Label()
        Me.cmbグループ = New System.Windows.Forms.ComboBox()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.txtタイトル = New System.Windows.Forms.TextBox()
        Me.lbl内容 = New System.Windows.Forms.Label()
        Me.txt内容 = New System.Windows.Forms.TextBox()
        Me.btn送信 = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl送信先.Location = New System.Drawing.Point(12, 14)
        Me.lbl送信先.Name = "lbl送信先"
        Me.lbl送信先.Size = New System.Drawing.Size(70, 18)
        Me.lbl送信先.Text = "送信先"
        Me.cmbグループ.Location = New System.Drawing.Point(90, 12)
        Me.cmbグループ.Name = "cmbグループ"
        Me.cmbグループ.Size = New System.Drawing.Size(260, 20)
        Me.cmbグループ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblタイトル.Location = New System.Drawing.Point(12, 42)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Size = New System.Drawing.Size(70, 18)
        Me.lblタイトル.Text = "タイトル"
        Me.txtタイトル.Location = New System.Drawing.Point(90, 40)
        Me.txtタイトル.Name = "txtタイトル"
        Me.txtタイトル.Size = New System.Drawing.Size(360, 19)
        Me.lbl内容.Location = New System.Drawing.Point(12, 70)
        Me.lbl内容.Name = "lbl内容"
        Me.lbl内容.Size = New System.Drawing.Size(70, 18)
        Me.lbl内容.Text = "内容"
        Me.txt内容.Location = New System.Drawing.Point(90, 68)
        Me.txt内容.Name = "txt内容"
        Me.txt内容.Size = New System.Drawing.Size(360, 180)
        Me.txt内容.Multiline = True
        Me.txt内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btn送信.Location = New System.Drawing.Point(280, 260)
        Me.btn送信.Name = "btn送信"
        Me.btn送信.Size = New System.Drawing.Size(80, 26)
        Me.btn送信.Text = "送信"
        Me.btnキャンセル.Location = New System.Drawing.Point(370, 260)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'fV4_日常業務吹き出し_メール_新規作成
        '
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 298)
        Me.Controls.Add(Me.lbl送信先)
        Me.Controls.Add(Me.cmbグループ)
        Me.Controls.Add(Me.lblタイトル)
        Me.Controls.Add(Me.txtタイトル)
        Me.Controls.Add(Me.lbl内容)
        Me.Controls.Add(Me.txt内容)
        Me.Controls.Add(Me.btn送信)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fV4_日常業務吹き出し_メール_新規作成"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "連絡メールの新規作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl送信先 As System.Windows.Forms.Label
    Friend WithEvents cmbグループ As System.Windows.Forms.ComboBox
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents txtタイトル As System.Windows.Forms.TextBox
    Friend WithEvents lbl内容 As System.Windows.Forms.Label
    Friend WithEvents txt内容 As System.Windows.Forms.TextBox
    Friend WithEvents btn送信 As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
