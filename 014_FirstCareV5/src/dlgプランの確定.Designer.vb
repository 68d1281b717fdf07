' Designer part of dlgプランの確定, written from its caller (the schedule screen's confirmation: the way the actual records are made, the lock).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgプランの確定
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radio確定_変更があるスケジュールのみ更新 = New System.Windows.Forms.RadioButton()
        Me.radio確定_実績は変更せず = New System.Windows.Forms.RadioButton()
        Me.radio確定_再作成 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(380, 18)
        Me.Label1.Text = "プランを確定します。実績の作り方を選んでください。"
        Me.radio確定_変更があるスケジュールのみ更新.Location = New System.Drawing.Point(24, 38)
        Me.radio確定_変更があるスケジュールのみ更新.Name = "radio確定_変更があるスケジュールのみ更新"
        Me.radio確定_変更があるスケジュールのみ更新.Size = New System.Drawing.Size(360, 20)
        Me.radio確定_変更があるスケジュールのみ更新.Text = "変更があるスケジュールだけ実績を更新する"
        Me.radio確定_実績は変更せず.Location = New System.Drawing.Point(24, 62)
        Me.radio確定_実績は変更せず.Name = "radio確定_実績は変更せず"
        Me.radio確定_実績は変更せず.Size = New System.Drawing.Size(360, 20)
        Me.radio確定_実績は変更せず.Text = "確定だけして、実績は作らない"
        Me.radio確定_再作成.Location = New System.Drawing.Point(24, 86)
        Me.radio確定_再作成.Name = "radio確定_再作成"
        Me.radio確定_再作成.Size = New System.Drawing.Size(360, 20)
        Me.radio確定_再作成.Text = "プランから実績を作り直す"
        Me.CheckBox1.Location = New System.Drawing.Point(24, 116)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(360, 20)
        Me.CheckBox1.Text = "確定をロックする"
        Me.OK_Button.Location = New System.Drawing.Point(220, 148)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "確定"
        Me.Cancel_Button.Location = New System.Drawing.Point(306, 148)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dlgプランの確定
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 186)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.radio確定_変更があるスケジュールのみ更新)
        Me.Controls.Add(Me.radio確定_実績は変更せず)
        Me.Controls.Add(Me.radio確定_再作成)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgプランの確定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "プランの確定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radio確定_変更があるスケジュールのみ更新 As System.Windows.Forms.RadioButton
    Friend WithEvents radio確定_実績は変更せず As System.Windows.Forms.RadioButton
    Friend WithEvents radio確定_再作成 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
