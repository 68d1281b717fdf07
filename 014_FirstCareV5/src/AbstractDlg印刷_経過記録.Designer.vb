<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_経過記録
    Inherits AbstractDlg印刷_計画書関連_基本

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb作成者 = New System.Windows.Forms.GroupBox()
        Me.combo作成者 = New System.Windows.Forms.ComboBox()
        Me.gb枠外作成年月日 = New System.Windows.Forms.GroupBox()
        Me.date枠外作成年月日 = New FirstCareV5.MyDate()
        Me.gb表示順 = New System.Windows.Forms.GroupBox()
        Me.rb昇順 = New System.Windows.Forms.RadioButton()
        Me.rb降順 = New System.Windows.Forms.RadioButton()
        Me.gb印刷方向 = New System.Windows.Forms.GroupBox()
        Me.rb縦 = New System.Windows.Forms.RadioButton()
        Me.rb横 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'gb作成者
        '
        Me.gb作成者.Controls.Add(Me.combo作成者)
        Me.gb作成者.Location = New System.Drawing.Point(15, 140)
        Me.gb作成者.Name = "gb作成者"
        Me.gb作成者.Size = New System.Drawing.Size(250, 48)
        Me.gb作成者.TabIndex = 260
        Me.gb作成者.TabStop = False
        Me.gb作成者.Text = "作成者"
        Me.Controls.Add(Me.gb作成者)
        '
        'combo作成者
        '
        Me.combo作成者.Location = New System.Drawing.Point(8, 17)
        Me.combo作成者.Name = "combo作成者"
        Me.combo作成者.Size = New System.Drawing.Size(234, 20)
        Me.combo作成者.TabIndex = 0
        '
        'gb枠外作成年月日
        '
        Me.gb枠外作成年月日.Controls.Add(Me.date枠外作成年月日)
        Me.gb枠外作成年月日.Location = New System.Drawing.Point(15, 195)
        Me.gb枠外作成年月日.Name = "gb枠外作成年月日"
        Me.gb枠外作成年月日.Size = New System.Drawing.Size(155, 48)
        Me.gb枠外作成年月日.TabIndex = 261
        Me.gb枠外作成年月日.TabStop = False
        Me.gb枠外作成年月日.Text = "枠外作成年月日"
        Me.Controls.Add(Me.gb枠外作成年月日)
        '
        'date枠外作成年月日
        '
        Me.date枠外作成年月日.Location = New System.Drawing.Point(8, 17)
        Me.date枠外作成年月日.Name = "date枠外作成年月日"
        Me.date枠外作成年月日.Size = New System.Drawing.Size(126, 22)
        Me.date枠外作成年月日.TabIndex = 0
        '
        'gb表示順
        '
        Me.gb表示順.Controls.Add(Me.rb昇順)
        Me.gb表示順.Controls.Add(Me.rb降順)
        Me.gb表示順.Location = New System.Drawing.Point(280, 140)
        Me.gb表示順.Name = "gb表示順"
        Me.gb表示順.Size = New System.Drawing.Size(120, 48)
        Me.gb表示順.TabIndex = 262
        Me.gb表示順.TabStop = False
        Me.gb表示順.Text = "表示順"
        Me.Controls.Add(Me.gb表示順)
        '
        'rb昇順
        '
        Me.rb昇順.Location = New System.Drawing.Point(10, 20)
        Me.rb昇順.Name = "rb昇順"
        Me.rb昇順.Size = New System.Drawing.Size(50, 16)
        Me.rb昇順.TabIndex = 0
        Me.rb昇順.AutoSize = True
        Me.rb昇順.Text = "昇順"
        Me.rb昇順.UseVisualStyleBackColor = True
        '
        'rb降順
        '
        Me.rb降順.Location = New System.Drawing.Point(62, 20)
        Me.rb降順.Name = "rb降順"
        Me.rb降順.Size = New System.Drawing.Size(50, 16)
        Me.rb降順.TabIndex = 1
        Me.rb降順.AutoSize = True
        Me.rb降順.Text = "降順"
        Me.rb降順.UseVisualStyleBackColor = True
        '
        'gb印刷方向
        '
        Me.gb印刷方向.Controls.Add(Me.rb縦)
        Me.gb印刷方向.Controls.Add(Me.rb横)
        Me.gb印刷方向.Location = New System.Drawing.Point(410, 140)
        Me.gb印刷方向.Name = "gb印刷方向"
        Me.gb印刷方向.Size = New System.Drawing.Size(120, 48)
        Me.gb印刷方向.TabIndex = 263
        Me.gb印刷方向.TabStop = False
        Me.gb印刷方向.Text = "印刷方向"
        Me.Controls.Add(Me.gb印刷方向)
        '
        'rb縦
        '
        Me.rb縦.Location = New System.Drawing.Point(10, 20)
        Me.rb縦.Name = "rb縦"
        Me.rb縦.Size = New System.Drawing.Size(50, 16)
        Me.rb縦.TabIndex = 0
        Me.rb縦.AutoSize = True
        Me.rb縦.Text = "縦"
        Me.rb縦.UseVisualStyleBackColor = True
        '
        'rb横
        '
        Me.rb横.Location = New System.Drawing.Point(62, 20)
        Me.rb横.Name = "rb横"
        Me.rb横.Size = New System.Drawing.Size(50, 16)
        Me.rb横.TabIndex = 1
        Me.rb横.AutoSize = True
        Me.rb横.Text = "横"
        Me.rb横.UseVisualStyleBackColor = True
        Me.btnOK.Location = New System.Drawing.Point(336, 326)
        Me.btnCancel.Location = New System.Drawing.Point(436, 326)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 311)
        Me.ClientSize = New System.Drawing.Size(545, 366)
        Me.Name = "AbstractDlg印刷_経過記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents gb作成者 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents combo作成者 As System.Windows.Forms.ComboBox
    Protected Friend WithEvents gb枠外作成年月日 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents date枠外作成年月日 As FirstCareV5.MyDate
    Protected Friend WithEvents gb表示順 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents rb昇順 As System.Windows.Forms.RadioButton
    Protected Friend WithEvents rb降順 As System.Windows.Forms.RadioButton
    Protected Friend WithEvents gb印刷方向 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents rb縦 As System.Windows.Forms.RadioButton
    Protected Friend WithEvents rb横 As System.Windows.Forms.RadioButton
End Class
