' Designer part of dディスケジュール印刷, written from its caller (the day schedule: 開始日 and 終了日 of the print).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dディスケジュール印刷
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
        Me.lbl開始日 = New System.Windows.Forms.Label()
        Me.dtp開始日 = New System.Windows.Forms.DateTimePicker()
        Me.lbl終了日 = New System.Windows.Forms.Label()
        Me.dtp終了日 = New System.Windows.Forms.DateTimePicker()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl開始日.Location = New System.Drawing.Point(12, 16)
        Me.lbl開始日.Name = "lbl開始日"
        Me.lbl開始日.Size = New System.Drawing.Size(60, 18)
        Me.lbl開始日.Text = "開始日"
        Me.dtp開始日.Location = New System.Drawing.Point(76, 14)
        Me.dtp開始日.Name = "dtp開始日"
        Me.dtp開始日.Size = New System.Drawing.Size(140, 19)
        Me.lbl終了日.Location = New System.Drawing.Point(12, 44)
        Me.lbl終了日.Name = "lbl終了日"
        Me.lbl終了日.Size = New System.Drawing.Size(60, 18)
        Me.lbl終了日.Text = "終了日"
        Me.dtp終了日.Location = New System.Drawing.Point(76, 42)
        Me.dtp終了日.Name = "dtp終了日"
        Me.dtp終了日.Size = New System.Drawing.Size(140, 19)
        Me.OK_Button.Location = New System.Drawing.Point(60, 78)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "印刷"
        Me.Cancel_Button.Location = New System.Drawing.Point(146, 78)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dディスケジュール印刷
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 116)
        Me.Controls.Add(Me.lbl開始日)
        Me.Controls.Add(Me.dtp開始日)
        Me.Controls.Add(Me.lbl終了日)
        Me.Controls.Add(Me.dtp終了日)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dディスケジュール印刷"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "デイスケジュールの印刷"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl開始日 As System.Windows.Forms.Label
    Friend WithEvents dtp開始日 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl終了日 As System.Windows.Forms.Label
    Friend WithEvents dtp終了日 As System.Windows.Forms.DateTimePicker
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
