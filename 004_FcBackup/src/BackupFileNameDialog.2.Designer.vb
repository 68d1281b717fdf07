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

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.backupDirTextBox = New System.Windows.Forms.TextBox()
        Me.backupFileNameTextBox = New System.Windows.Forms.TextBox()
        Me.backupDirLabel = New System.Windows.Forms.Label()
        Me.backupDirSelectButton = New System.Windows.Forms.Button()
        Me.backupFileNameLabel = New System.Windows.Forms.Label()
        Me.okButton = New System.Windows.Forms.Button()
        Me.cancelDialogButton = New System.Windows.Forms.Button()
        Me.backupDirDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'backupDirTextBox
        '
        Me.backupDirTextBox.Location = New System.Drawing.Point(12, 29)
        Me.backupDirTextBox.Name = "backupDirTextBox"
        Me.backupDirTextBox.Size = New System.Drawing.Size(366, 19)
        Me.backupDirTextBox.TabIndex = 1
        '
        'backupFileNameTextBox
        '
        Me.backupFileNameTextBox.Location = New System.Drawing.Point(12, 82)
        Me.backupFileNameTextBox.Name = "backupFileNameTextBox"
        Me.backupFileNameTextBox.Size = New System.Drawing.Size(366, 19)
        Me.backupFileNameTextBox.TabIndex = 5
        '
        'backupDirLabel
        '
        Me.backupDirLabel.AutoSize = True
        Me.backupDirLabel.Location = New System.Drawing.Point(12, 12)
        Me.backupDirLabel.Name = "backupDirLabel"
        Me.backupDirLabel.Size = New System.Drawing.Size(284, 12)
        Me.backupDirLabel.TabIndex = 0
        Me.backupDirLabel.Text = "バックアップデータの格納先フォルダを選択してください(必須)"
        '
        'backupDirSelectButton
        '
        Me.backupDirSelectButton.Location = New System.Drawing.Point(293, 52)
        Me.backupDirSelectButton.Name = "backupDirSelectButton"
        Me.backupDirSelectButton.Size = New System.Drawing.Size(85, 27)
        Me.backupDirSelectButton.TabIndex = 2
        Me.backupDirSelectButton.Text = "選択..."
        Me.backupDirSelectButton.UseVisualStyleBackColor = True
        '
        'backupFileNameLabel
        '
        Me.backupFileNameLabel.AutoSize = True
        Me.backupFileNameLabel.Location = New System.Drawing.Point(12, 66)
        Me.backupFileNameLabel.Name = "backupFileNameLabel"
        Me.backupFileNameLabel.Size = New System.Drawing.Size(333, 12)
        Me.backupFileNameLabel.TabIndex = 4
        Me.backupFileNameLabel.Text = "バックアップデータ名(入力しない場合は自動生成名が使用されます)"
        '
        'okButton
        '
        Me.okButton.Location = New System.Drawing.Point(222, 107)
        Me.okButton.Name = "okButton"
        Me.okButton.Size = New System.Drawing.Size(75, 30)
        Me.okButton.TabIndex = 6
        Me.okButton.Text = "OK"
        Me.okButton.UseVisualStyleBackColor = True
        '
        'cancelDialogButton
        '
        Me.cancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelDialogButton.Location = New System.Drawing.Point(303, 107)
        Me.cancelDialogButton.Name = "cancelDialogButton"
        Me.cancelDialogButton.Size = New System.Drawing.Size(75, 30)
        Me.cancelDialogButton.TabIndex = 7
        Me.cancelDialogButton.Text = "Cancel"
        Me.cancelDialogButton.UseVisualStyleBackColor = True
        '
        'BackupFileNameDialog
        '
        Me.AcceptButton = Me.okButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancelDialogButton
        Me.ClientSize = New System.Drawing.Size(389, 150)
        Me.Controls.Add(Me.cancelDialogButton)
        Me.Controls.Add(Me.okButton)
        Me.Controls.Add(Me.backupFileNameLabel)
        Me.Controls.Add(Me.backupDirSelectButton)
        Me.Controls.Add(Me.backupDirLabel)
        Me.Controls.Add(Me.backupFileNameTextBox)
        Me.Controls.Add(Me.backupDirTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BackupFileNameDialog"
        Me.Text = "バックアップファイル名設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents backupFileNameTextBox As TextBox
    Friend WithEvents backupDirSelectButton As Button
    Friend WithEvents backupFileNameLabel As Label
    Friend WithEvents cancelDialogButton As Button
End Class
