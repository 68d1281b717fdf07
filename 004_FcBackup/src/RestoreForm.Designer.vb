<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestoreForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.backupFileTextBox = New System.Windows.Forms.TextBox()
        Me.backupFileButton = New System.Windows.Forms.Button()
        Me.executeButton = New System.Windows.Forms.Button()
        Me.instanceTextBox = New System.Windows.Forms.TextBox()
        Me.backupCheckBox = New System.Windows.Forms.CheckBox()
        Me.backupFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.keepAuthCheckBox = New System.Windows.Forms.CheckBox()
        Me.databaseTextBox = New System.Windows.Forms.TextBox()
        Me.closeButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "サーバーインスタンス"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "データベース"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "復旧元のバックアップファイル"
        '
        'backupFileTextBox
        '
        Me.backupFileTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.backupFileTextBox.Location = New System.Drawing.Point(29, 120)
        Me.backupFileTextBox.Name = "backupFileTextBox"
        Me.backupFileTextBox.Size = New System.Drawing.Size(505, 19)
        Me.backupFileTextBox.TabIndex = 5
        '
        'backupFileButton
        '
        Me.backupFileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.backupFileButton.Location = New System.Drawing.Point(540, 118)
        Me.backupFileButton.Name = "backupFileButton"
        Me.backupFileButton.Size = New System.Drawing.Size(27, 23)
        Me.backupFileButton.TabIndex = 6
        Me.backupFileButton.Text = "..."
        Me.backupFileButton.UseVisualStyleBackColor = True
        '
        'executeButton
        '
        Me.executeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.executeButton.Location = New System.Drawing.Point(406, 186)
        Me.executeButton.Name = "executeButton"
        Me.executeButton.Size = New System.Drawing.Size(75, 23)
        Me.executeButton.TabIndex = 9
        Me.executeButton.Text = "復旧実行"
        Me.executeButton.UseVisualStyleBackColor = True
        '
        'instanceTextBox
        '
        Me.instanceTextBox.Enabled = False
        Me.instanceTextBox.Location = New System.Drawing.Point(126, 21)
        Me.instanceTextBox.Name = "instanceTextBox"
        Me.instanceTextBox.ReadOnly = True
        Me.instanceTextBox.Size = New System.Drawing.Size(303, 19)
        Me.instanceTextBox.TabIndex = 1
        '
        'backupCheckBox
        '
        Me.backupCheckBox.AutoSize = True
        Me.backupCheckBox.Checked = True
        Me.backupCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.backupCheckBox.Location = New System.Drawing.Point(17, 155)
        Me.backupCheckBox.Name = "backupCheckBox"
        Me.backupCheckBox.Size = New System.Drawing.Size(119, 16)
        Me.backupCheckBox.TabIndex = 7
        Me.backupCheckBox.Text = "復旧前にバックアップ"
        Me.backupCheckBox.UseVisualStyleBackColor = True
        '
        'backupFileDialog
        '
        Me.backupFileDialog.Filter = "バックアップファイル|*.fcbak;*.TB_"
        Me.backupFileDialog.Title = "復旧元のバックアップファイル"
        '
        'keepAuthCheckBox
        '
        Me.keepAuthCheckBox.AutoSize = True
        Me.keepAuthCheckBox.Location = New System.Drawing.Point(181, 155)
        Me.keepAuthCheckBox.Name = "keepAuthCheckBox"
        Me.keepAuthCheckBox.Size = New System.Drawing.Size(165, 16)
        Me.keepAuthCheckBox.TabIndex = 8
        Me.keepAuthCheckBox.Text = "データベース側の認証をキープ"
        Me.keepAuthCheckBox.UseVisualStyleBackColor = True
        '
        'databaseTextBox
        '
        Me.databaseTextBox.Enabled = False
        Me.databaseTextBox.Location = New System.Drawing.Point(126, 56)
        Me.databaseTextBox.Name = "databaseTextBox"
        Me.databaseTextBox.ReadOnly = True
        Me.databaseTextBox.Size = New System.Drawing.Size(303, 19)
        Me.databaseTextBox.TabIndex = 3
        '
        'closeButton
        '
        Me.closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closeButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.closeButton.Location = New System.Drawing.Point(492, 186)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(75, 23)
        Me.closeButton.TabIndex = 10
        Me.closeButton.Text = "キャンセル"
        Me.closeButton.UseVisualStyleBackColor = True
        '
        'RestoreForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 226)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.databaseTextBox)
        Me.Controls.Add(Me.keepAuthCheckBox)
        Me.Controls.Add(Me.backupCheckBox)
        Me.Controls.Add(Me.instanceTextBox)
        Me.Controls.Add(Me.executeButton)
        Me.Controls.Add(Me.backupFileButton)
        Me.Controls.Add(Me.backupFileTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RestoreForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データの復旧"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents backupFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents backupFileButton As System.Windows.Forms.Button
    Friend WithEvents executeButton As System.Windows.Forms.Button
    Friend WithEvents instanceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents backupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents backupFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents keepAuthCheckBox As CheckBox
    Friend WithEvents databaseTextBox As TextBox
    Friend WithEvents closeButton As Button
End Class
