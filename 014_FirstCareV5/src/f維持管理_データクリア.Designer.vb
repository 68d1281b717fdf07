<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f維持管理_データクリア
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.chkパスワード表示 = New System.Windows.Forms.CheckBox()
        Me.PanelUser = New System.Windows.Forms.Panel()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn初期化 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.pbar進行状況 = New System.Windows.Forms.ProgressBar()
        Me.lbl注釈 = New System.Windows.Forms.Label()
        Me.PanelUser.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(8, 7)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(71, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "パスワード："
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(85, 9)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(86, 19)
        Me.PasswordTextBox.TabIndex = 3
        '
        'chkパスワード表示
        '
        Me.chkパスワード表示.AutoSize = True
        Me.chkパスワード表示.Location = New System.Drawing.Point(202, 11)
        Me.chkパスワード表示.Name = "chkパスワード表示"
        Me.chkパスワード表示.Size = New System.Drawing.Size(144, 16)
        Me.chkパスワード表示.TabIndex = 11
        Me.chkパスワード表示.Text = "パスワードを見ながら入力"
        Me.chkパスワード表示.UseVisualStyleBackColor = True
        '
        'PanelUser
        '
        Me.PanelUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelUser.Controls.Add(Me.chkパスワード表示)
        Me.PanelUser.Controls.Add(Me.PasswordTextBox)
        Me.PanelUser.Controls.Add(Me.PasswordLabel)
        Me.PanelUser.Location = New System.Drawing.Point(12, 10)
        Me.PanelUser.Name = "PanelUser"
        Me.PanelUser.Size = New System.Drawing.Size(550, 37)
        Me.PanelUser.TabIndex = 336
        '
        'btnキャンセル
        '
        Me.btnキャンセル.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnキャンセル.Location = New System.Drawing.Point(442, 59)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(94, 23)
        Me.btnキャンセル.TabIndex = 338
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'btn初期化
        '
        Me.btn初期化.Location = New System.Drawing.Point(342, 59)
        Me.btn初期化.Name = "btn初期化"
        Me.btn初期化.Size = New System.Drawing.Size(94, 23)
        Me.btn初期化.TabIndex = 337
        Me.btn初期化.Text = "初期化の実行"
        Me.btn初期化.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblMsg)
        Me.Panel2.Location = New System.Drawing.Point(12, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(552, 18)
        Me.Panel2.TabIndex = 339
        '
        'lblMsg
        '
        Me.lblMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMsg.Location = New System.Drawing.Point(0, 2)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(548, 12)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.Text = "Label1"
        '
        'pbar進行状況
        '
        Me.pbar進行状況.Location = New System.Drawing.Point(12, 125)
        Me.pbar進行状況.Name = "pbar進行状況"
        Me.pbar進行状況.Size = New System.Drawing.Size(552, 15)
        Me.pbar進行状況.TabIndex = 340
        '
        'lbl注釈
        '
        Me.lbl注釈.AutoSize = True
        Me.lbl注釈.Location = New System.Drawing.Point(22, 59)
        Me.lbl注釈.Name = "lbl注釈"
        Me.lbl注釈.Size = New System.Drawing.Size(288, 12)
        Me.lbl注釈.TabIndex = 341
        Me.lbl注釈.Text = "※システム管理者ログイン時のパスワードを入力してください。"
        '
        'f維持管理_データクリア
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(587, 151)
        Me.Controls.Add(Me.lbl注釈)
        Me.Controls.Add(Me.pbar進行状況)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn初期化)
        Me.Controls.Add(Me.PanelUser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f維持管理_データクリア"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "体験版データクリア"
        Me.PanelUser.ResumeLayout(False)
        Me.PanelUser.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkパスワード表示 As System.Windows.Forms.CheckBox
    Friend WithEvents PanelUser As System.Windows.Forms.Panel
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn初期化 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents pbar進行状況 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl注釈 As System.Windows.Forms.Label
End Class
