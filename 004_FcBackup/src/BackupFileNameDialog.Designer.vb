<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackupFileNameDialog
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.messageLabel = New System.Windows.Forms.Label()
        Me.invalidCharsLabel = New System.Windows.Forms.Label()
        Me.fileNameTextBox = New System.Windows.Forms.TextBox()
        Me.okButton = New System.Windows.Forms.Button()
        Me.closeButton = New System.Windows.Forms.Button()
        Me.backupDirButton = New System.Windows.Forms.Button()
        Me.backupDirDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.backupDirLabel = New System.Windows.Forms.Label()
        Me.backupDirTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'messageLabel
        '
        Me.messageLabel.AutoSize = True
        Me.messageLabel.Location = New System.Drawing.Point(22, 22)
        Me.messageLabel.Name = "messageLabel"
        Me.messageLabel.Size = New System.Drawing.Size(193, 36)
        Me.messageLabel.TabIndex = 0
        Me.messageLabel.Text = "バックアップファイル名を入力してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "次の文字は使えません。"
        '
        'invalidCharsLabel
        '
        Me.invalidCharsLabel.AutoSize = True
        Me.invalidCharsLabel.Location = New System.Drawing.Point(22, 69)
        Me.invalidCharsLabel.Name = "invalidCharsLabel"
        Me.invalidCharsLabel.Size = New System.Drawing.Size(8, 12)
        Me.invalidCharsLabel.TabIndex = 1
        Me.invalidCharsLabel.Text = "!"
        '
        'fileNameTextBox
        '
        Me.fileNameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fileNameTextBox.Location = New System.Drawing.Point(24, 96)
        Me.fileNameTextBox.Name = "fileNameTextBox"
        Me.fileNameTextBox.Size = New System.Drawing.Size(539, 19)
        Me.fileNameTextBox.TabIndex = 2
        '
        'okButton
        '
        Me.okButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.okButton.Location = New System.Drawing.Point(407, 200)
        Me.okButton.Name = "okButton"
        Me.okButton.Size = New System.Drawing.Size(75, 23)
        Me.okButton.TabIndex = 6
        Me.okButton.Text = "OK"
        Me.okButton.UseVisualStyleBackColor = True
        '
        'closeButton
        '
        Me.closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closeButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.closeButton.Location = New System.Drawing.Point(488, 200)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(75, 23)
        Me.closeButton.TabIndex = 7
        Me.closeButton.Text = "キャンセル"
        Me.closeButton.UseVisualStyleBackColor = True
        '
        'backupDirButton
        '
        Me.backupDirButton.Location = New System.Drawing.Point(521, 135)
        Me.backupDirButton.Name = "backupDirButton"
        Me.backupDirButton.Size = New System.Drawing.Size(42, 23)
        Me.backupDirButton.TabIndex = 5
        Me.backupDirButton.Text = "変更"
        Me.backupDirButton.UseVisualStyleBackColor = True
        '
        'backupDirLabel
        '
        Me.backupDirLabel.AutoSize = True
        Me.backupDirLabel.Location = New System.Drawing.Point(22, 140)
        Me.backupDirLabel.Name = "backupDirLabel"
        Me.backupDirLabel.Size = New System.Drawing.Size(90, 12)
        Me.backupDirLabel.TabIndex = 3
        Me.backupDirLabel.Text = "バックアップフォルダ"
        '
        'backupDirTextBox
        '
        Me.backupDirTextBox.Location = New System.Drawing.Point(115, 136)
        Me.backupDirTextBox.Name = "backupDirTextBox"
        Me.backupDirTextBox.ReadOnly = True
        Me.backupDirTextBox.Size = New System.Drawing.Size(400, 19)
        Me.backupDirTextBox.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(268, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "※バックアップファイルはサーバー機（親機）に保存します。"
        '
        'BackupFileNameDialog
        '
        Me.AcceptButton = Me.okButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.closeButton
        Me.ClientSize = New System.Drawing.Size(584, 237)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.backupDirTextBox)
        Me.Controls.Add(Me.backupDirLabel)
        Me.Controls.Add(Me.backupDirButton)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.okButton)
        Me.Controls.Add(Me.fileNameTextBox)
        Me.Controls.Add(Me.invalidCharsLabel)
        Me.Controls.Add(Me.messageLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackupFileNameDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バックアップファイル名"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents messageLabel As Label
    Friend WithEvents invalidCharsLabel As Label
    Friend WithEvents fileNameTextBox As TextBox
    Friend WithEvents okButton As Button
    Friend WithEvents closeButton As Button
    Friend WithEvents backupDirButton As Button
    Friend WithEvents backupDirDialog As FolderBrowserDialog
    Friend WithEvents backupDirLabel As Label
    Friend WithEvents backupDirTextBox As TextBox
    Friend WithEvents Label1 As Label
End Class
