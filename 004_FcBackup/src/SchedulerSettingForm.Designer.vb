<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SchedulerSettingForm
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
        Me.timePicker = New System.Windows.Forms.DateTimePicker()
        Me.cycleGroupBox = New System.Windows.Forms.GroupBox()
        Me.weekComboBox = New System.Windows.Forms.ComboBox()
        Me.weeklyRadioButton = New System.Windows.Forms.RadioButton()
        Me.dailyRadioButton = New System.Windows.Forms.RadioButton()
        Me.timeGroupBox = New System.Windows.Forms.GroupBox()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.deleteButton = New System.Windows.Forms.Button()
        Me.closeButton = New System.Windows.Forms.Button()
        Me.cycleGroupBox.SuspendLayout()
        Me.timeGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'timePicker
        '
        Me.timePicker.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.timePicker.Location = New System.Drawing.Point(20, 24)
        Me.timePicker.Name = "timePicker"
        Me.timePicker.ShowUpDown = True
        Me.timePicker.Size = New System.Drawing.Size(69, 19)
        Me.timePicker.TabIndex = 0
        '
        'cycleGroupBox
        '
        Me.cycleGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cycleGroupBox.Controls.Add(Me.weekComboBox)
        Me.cycleGroupBox.Controls.Add(Me.weeklyRadioButton)
        Me.cycleGroupBox.Controls.Add(Me.dailyRadioButton)
        Me.cycleGroupBox.Location = New System.Drawing.Point(20, 20)
        Me.cycleGroupBox.Name = "cycleGroupBox"
        Me.cycleGroupBox.Size = New System.Drawing.Size(227, 50)
        Me.cycleGroupBox.TabIndex = 0
        Me.cycleGroupBox.TabStop = False
        Me.cycleGroupBox.Text = "サイクル"
        '
        'weekComboBox
        '
        Me.weekComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.weekComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.weekComboBox.FormattingEnabled = True
        Me.weekComboBox.Location = New System.Drawing.Point(130, 18)
        Me.weekComboBox.Name = "weekComboBox"
        Me.weekComboBox.Size = New System.Drawing.Size(75, 20)
        Me.weekComboBox.TabIndex = 2
        Me.weekComboBox.Visible = False
        '
        'weeklyRadioButton
        '
        Me.weeklyRadioButton.AutoSize = True
        Me.weeklyRadioButton.Location = New System.Drawing.Point(77, 20)
        Me.weeklyRadioButton.Name = "weeklyRadioButton"
        Me.weeklyRadioButton.Size = New System.Drawing.Size(47, 16)
        Me.weeklyRadioButton.TabIndex = 1
        Me.weeklyRadioButton.Text = "毎週"
        Me.weeklyRadioButton.UseVisualStyleBackColor = True
        '
        'dailyRadioButton
        '
        Me.dailyRadioButton.AutoSize = True
        Me.dailyRadioButton.Location = New System.Drawing.Point(20, 20)
        Me.dailyRadioButton.Name = "dailyRadioButton"
        Me.dailyRadioButton.Size = New System.Drawing.Size(47, 16)
        Me.dailyRadioButton.TabIndex = 0
        Me.dailyRadioButton.Text = "毎日"
        Me.dailyRadioButton.UseVisualStyleBackColor = True
        '
        'timeGroupBox
        '
        Me.timeGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.timeGroupBox.Controls.Add(Me.timePicker)
        Me.timeGroupBox.Location = New System.Drawing.Point(20, 85)
        Me.timeGroupBox.Name = "timeGroupBox"
        Me.timeGroupBox.Size = New System.Drawing.Size(227, 58)
        Me.timeGroupBox.TabIndex = 1
        Me.timeGroupBox.TabStop = False
        Me.timeGroupBox.Text = "時刻"
        '
        'saveButton
        '
        Me.saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.saveButton.Location = New System.Drawing.Point(110, 161)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(61, 23)
        Me.saveButton.TabIndex = 3
        Me.saveButton.Text = "登録"
        Me.saveButton.UseVisualStyleBackColor = True
        '
        'deleteButton
        '
        Me.deleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.deleteButton.Location = New System.Drawing.Point(20, 161)
        Me.deleteButton.Name = "deleteButton"
        Me.deleteButton.Size = New System.Drawing.Size(61, 23)
        Me.deleteButton.TabIndex = 2
        Me.deleteButton.Text = "削除"
        Me.deleteButton.UseVisualStyleBackColor = True
        '
        'closeButton
        '
        Me.closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closeButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.closeButton.Location = New System.Drawing.Point(179, 161)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(68, 23)
        Me.closeButton.TabIndex = 4
        Me.closeButton.Text = "キャンセル"
        Me.closeButton.UseVisualStyleBackColor = True
        '
        'SchedulerSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 202)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.deleteButton)
        Me.Controls.Add(Me.saveButton)
        Me.Controls.Add(Me.timeGroupBox)
        Me.Controls.Add(Me.cycleGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SchedulerSettingForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バックアップ スケジュール設定"
        Me.cycleGroupBox.ResumeLayout(False)
        Me.cycleGroupBox.PerformLayout()
        Me.timeGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents timePicker As DateTimePicker
    Friend WithEvents cycleGroupBox As GroupBox
    Friend WithEvents dailyRadioButton As RadioButton
    Friend WithEvents timeGroupBox As GroupBox
    Friend WithEvents weeklyRadioButton As RadioButton
    Friend WithEvents weekComboBox As ComboBox
    Friend WithEvents saveButton As Button
    Friend WithEvents deleteButton As Button
    Friend WithEvents closeButton As Button
End Class
