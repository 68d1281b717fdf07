<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AzuketeSettingForm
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cycleGroupBox = New System.Windows.Forms.GroupBox()
        Me.schedulerButton = New System.Windows.Forms.Button()
        Me.mailGroupBox = New System.Windows.Forms.GroupBox()
        Me.mailEdiitGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mailAddressConfirmTextBox = New System.Windows.Forms.TextBox()
        Me.mailAddressTextBox = New System.Windows.Forms.TextBox()
        Me.mailNotifyOffRadioButton = New System.Windows.Forms.RadioButton()
        Me.mailNotifyOnRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mailDisplayGroupBox = New System.Windows.Forms.GroupBox()
        Me.mailAddressLabel = New System.Windows.Forms.Label()
        Me.mailNotifyLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.buttonLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.closeButton = New System.Windows.Forms.Button()
        Me.sendMailInfoButton = New System.Windows.Forms.Button()
        Me.cycleGroupBox.SuspendLayout()
        Me.mailGroupBox.SuspendLayout()
        Me.mailEdiitGroupBox.SuspendLayout()
        Me.mailDisplayGroupBox.SuspendLayout()
        Me.buttonLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cycleGroupBox
        '
        Me.cycleGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cycleGroupBox.Controls.Add(Me.schedulerButton)
        Me.cycleGroupBox.Location = New System.Drawing.Point(13, 13)
        Me.cycleGroupBox.Name = "cycleGroupBox"
        Me.cycleGroupBox.Size = New System.Drawing.Size(281, 67)
        Me.cycleGroupBox.TabIndex = 0
        Me.cycleGroupBox.TabStop = False
        Me.cycleGroupBox.Text = "バックアップ日時"
        '
        'schedulerButton
        '
        Me.schedulerButton.Location = New System.Drawing.Point(17, 25)
        Me.schedulerButton.Name = "schedulerButton"
        Me.schedulerButton.Size = New System.Drawing.Size(140, 23)
        Me.schedulerButton.TabIndex = 0
        Me.schedulerButton.Text = "スケジュール確認・設定"
        Me.schedulerButton.UseVisualStyleBackColor = True
        '
        'mailGroupBox
        '
        Me.mailGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mailGroupBox.Controls.Add(Me.mailEdiitGroupBox)
        Me.mailGroupBox.Controls.Add(Me.mailDisplayGroupBox)
        Me.mailGroupBox.Controls.Add(Me.buttonLayoutPanel)
        Me.mailGroupBox.Location = New System.Drawing.Point(13, 97)
        Me.mailGroupBox.Name = "mailGroupBox"
        Me.mailGroupBox.Size = New System.Drawing.Size(281, 249)
        Me.mailGroupBox.TabIndex = 1
        Me.mailGroupBox.TabStop = False
        Me.mailGroupBox.Text = "メール通知"
        '
        'mailEdiitGroupBox
        '
        Me.mailEdiitGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mailEdiitGroupBox.Controls.Add(Me.Label5)
        Me.mailEdiitGroupBox.Controls.Add(Me.mailAddressConfirmTextBox)
        Me.mailEdiitGroupBox.Controls.Add(Me.mailAddressTextBox)
        Me.mailEdiitGroupBox.Controls.Add(Me.mailNotifyOffRadioButton)
        Me.mailEdiitGroupBox.Controls.Add(Me.mailNotifyOnRadioButton)
        Me.mailEdiitGroupBox.Controls.Add(Me.Label2)
        Me.mailEdiitGroupBox.Controls.Add(Me.Label4)
        Me.mailEdiitGroupBox.Location = New System.Drawing.Point(11, 86)
        Me.mailEdiitGroupBox.Name = "mailEdiitGroupBox"
        Me.mailEdiitGroupBox.Size = New System.Drawing.Size(259, 115)
        Me.mailEdiitGroupBox.TabIndex = 1
        Me.mailEdiitGroupBox.TabStop = False
        Me.mailEdiitGroupBox.Text = "設定変更"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "メールアドレス　（再入力）"
        '
        'mailAddressConfirmTextBox
        '
        Me.mailAddressConfirmTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mailAddressConfirmTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.mailAddressConfirmTextBox.Location = New System.Drawing.Point(7, 90)
        Me.mailAddressConfirmTextBox.MaxLength = 255
        Me.mailAddressConfirmTextBox.Name = "mailAddressConfirmTextBox"
        Me.mailAddressConfirmTextBox.Size = New System.Drawing.Size(245, 19)
        Me.mailAddressConfirmTextBox.TabIndex = 6
        '
        'mailAddressTextBox
        '
        Me.mailAddressTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mailAddressTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.mailAddressTextBox.Location = New System.Drawing.Point(7, 53)
        Me.mailAddressTextBox.MaxLength = 255
        Me.mailAddressTextBox.Name = "mailAddressTextBox"
        Me.mailAddressTextBox.Size = New System.Drawing.Size(245, 19)
        Me.mailAddressTextBox.TabIndex = 4
        '
        'mailNotifyOffRadioButton
        '
        Me.mailNotifyOffRadioButton.AutoSize = True
        Me.mailNotifyOffRadioButton.Location = New System.Drawing.Point(152, 14)
        Me.mailNotifyOffRadioButton.Name = "mailNotifyOffRadioButton"
        Me.mailNotifyOffRadioButton.Size = New System.Drawing.Size(47, 16)
        Me.mailNotifyOffRadioButton.TabIndex = 2
        Me.mailNotifyOffRadioButton.TabStop = True
        Me.mailNotifyOffRadioButton.Text = "停止"
        Me.mailNotifyOffRadioButton.UseVisualStyleBackColor = True
        '
        'mailNotifyOnRadioButton
        '
        Me.mailNotifyOnRadioButton.AutoSize = True
        Me.mailNotifyOnRadioButton.Location = New System.Drawing.Point(80, 14)
        Me.mailNotifyOnRadioButton.Name = "mailNotifyOnRadioButton"
        Me.mailNotifyOnRadioButton.Size = New System.Drawing.Size(66, 16)
        Me.mailNotifyOnRadioButton.TabIndex = 1
        Me.mailNotifyOnRadioButton.TabStop = True
        Me.mailNotifyOnRadioButton.Text = "通知する"
        Me.mailNotifyOnRadioButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(251, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "メールアドレス　（携帯メールは、ご利用になれません）"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "メール通知"
        '
        'mailDisplayGroupBox
        '
        Me.mailDisplayGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mailDisplayGroupBox.Controls.Add(Me.mailAddressLabel)
        Me.mailDisplayGroupBox.Controls.Add(Me.mailNotifyLabel)
        Me.mailDisplayGroupBox.Controls.Add(Me.Label3)
        Me.mailDisplayGroupBox.Controls.Add(Me.Label1)
        Me.mailDisplayGroupBox.Location = New System.Drawing.Point(11, 23)
        Me.mailDisplayGroupBox.Name = "mailDisplayGroupBox"
        Me.mailDisplayGroupBox.Size = New System.Drawing.Size(259, 54)
        Me.mailDisplayGroupBox.TabIndex = 0
        Me.mailDisplayGroupBox.TabStop = False
        Me.mailDisplayGroupBox.Text = "現在の状況"
        '
        'mailAddressLabel
        '
        Me.mailAddressLabel.AutoSize = True
        Me.mailAddressLabel.Location = New System.Drawing.Point(81, 33)
        Me.mailAddressLabel.Name = "mailAddressLabel"
        Me.mailAddressLabel.Size = New System.Drawing.Size(0, 12)
        Me.mailAddressLabel.TabIndex = 3
        '
        'mailNotifyLabel
        '
        Me.mailNotifyLabel.AutoSize = True
        Me.mailNotifyLabel.Location = New System.Drawing.Point(81, 16)
        Me.mailNotifyLabel.Name = "mailNotifyLabel"
        Me.mailNotifyLabel.Size = New System.Drawing.Size(0, 12)
        Me.mailNotifyLabel.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "メールアドレス"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "メール通知"
        '
        'buttonLayoutPanel
        '
        Me.buttonLayoutPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonLayoutPanel.ColumnCount = 2
        Me.buttonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.buttonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.buttonLayoutPanel.Controls.Add(Me.closeButton, 1, 0)
        Me.buttonLayoutPanel.Controls.Add(Me.sendMailInfoButton, 0, 0)
        Me.buttonLayoutPanel.Location = New System.Drawing.Point(84, 209)
        Me.buttonLayoutPanel.Name = "buttonLayoutPanel"
        Me.buttonLayoutPanel.RowCount = 1
        Me.buttonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.buttonLayoutPanel.Size = New System.Drawing.Size(186, 27)
        Me.buttonLayoutPanel.TabIndex = 2
        '
        'closeButton
        '
        Me.closeButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.closeButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.closeButton.Location = New System.Drawing.Point(116, 3)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(67, 21)
        Me.closeButton.TabIndex = 1
        Me.closeButton.Text = "キャンセル"
        '
        'sendMailInfoButton
        '
        Me.sendMailInfoButton.Location = New System.Drawing.Point(3, 3)
        Me.sendMailInfoButton.Name = "sendMailInfoButton"
        Me.sendMailInfoButton.Size = New System.Drawing.Size(104, 21)
        Me.sendMailInfoButton.TabIndex = 0
        Me.sendMailInfoButton.Text = "メール設定送信"
        Me.sendMailInfoButton.UseVisualStyleBackColor = True
        '
        'AzuketeSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.closeButton
        Me.ClientSize = New System.Drawing.Size(309, 360)
        Me.Controls.Add(Me.mailGroupBox)
        Me.Controls.Add(Me.cycleGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AzuketeSettingForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "あずけてねっと設定"
        Me.TopMost = True
        Me.cycleGroupBox.ResumeLayout(False)
        Me.mailGroupBox.ResumeLayout(False)
        Me.mailEdiitGroupBox.ResumeLayout(False)
        Me.mailEdiitGroupBox.PerformLayout()
        Me.mailDisplayGroupBox.ResumeLayout(False)
        Me.mailDisplayGroupBox.PerformLayout()
        Me.buttonLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cycleGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents schedulerButton As System.Windows.Forms.Button
    Friend WithEvents mailGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents mailEdiitGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mailAddressConfirmTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mailAddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mailNotifyOffRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents mailNotifyOnRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mailDisplayGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents mailAddressLabel As System.Windows.Forms.Label
    Friend WithEvents mailNotifyLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sendMailInfoButton As System.Windows.Forms.Button
    Friend WithEvents buttonLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents closeButton As System.Windows.Forms.Button
End Class
