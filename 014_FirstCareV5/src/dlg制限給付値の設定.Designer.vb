' Designer part of dlg制限給付値の設定, written from the values its caller (the schedule screen's unit list) gives and reads.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg制限給付値の設定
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
        Me.lbl当月単位数_見出し = New System.Windows.Forms.Label()
        Me.lbl当月単位数 = New System.Windows.Forms.Label()
        Me.lbl区分支給限度_見出し = New System.Windows.Forms.Label()
        Me.lbl区分支給限度 = New System.Windows.Forms.Label()
        Me.lbl限度内単位数_見出し = New System.Windows.Forms.Label()
        Me.lbl限度内単位数 = New System.Windows.Forms.Label()
        Me.lbl限度額基準外_見出し = New System.Windows.Forms.Label()
        Me.lbl限度額基準外 = New System.Windows.Forms.Label()
        Me.lbl制限給付_見出し = New System.Windows.Forms.Label()
        Me.num制限給付単位数 = New System.Windows.Forms.NumericUpDown()
        Me.lbl自費分_見出し = New System.Windows.Forms.Label()
        Me.lbl自費分 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl当月単位数_見出し.Location = New System.Drawing.Point(12, 14)
        Me.lbl当月単位数_見出し.Name = "lbl当月単位数_見出し"
        Me.lbl当月単位数_見出し.Size = New System.Drawing.Size(150, 18)
        Me.lbl当月単位数_見出し.Text = "当月の単位数"
        Me.lbl当月単位数.Location = New System.Drawing.Point(170, 14)
        Me.lbl当月単位数.Name = "lbl当月単位数"
        Me.lbl当月単位数.Size = New System.Drawing.Size(120, 18)
        Me.lbl区分支給限度_見出し.Location = New System.Drawing.Point(12, 38)
        Me.lbl区分支給限度_見出し.Name = "lbl区分支給限度_見出し"
        Me.lbl区分支給限度_見出し.Size = New System.Drawing.Size(150, 18)
        Me.lbl区分支給限度_見出し.Text = "区分支給限度額"
        Me.lbl区分支給限度.Location = New System.Drawing.Point(170, 38)
        Me.lbl区分支給限度.Name = "lbl区分支給限度"
        Me.lbl区分支給限度.Size = New System.Drawing.Size(120, 18)
        Me.lbl限度内単位数_見出し.Location = New System.Drawing.Point(12, 62)
        Me.lbl限度内単位数_見出し.Name = "lbl限度内単位数_見出し"
        Me.lbl限度内単位数_見出し.Size = New System.Drawing.Size(150, 18)
        Me.lbl限度内単位数_見出し.Text = "支給限度内の単位数"
        Me.lbl限度内単位数.Location = New System.Drawing.Point(170, 62)
        Me.lbl限度内単位数.Name = "lbl限度内単位数"
        Me.lbl限度内単位数.Size = New System.Drawing.Size(120, 18)
        Me.lbl限度額基準外_見出し.Location = New System.Drawing.Point(12, 86)
        Me.lbl限度額基準外_見出し.Name = "lbl限度額基準外_見出し"
        Me.lbl限度額基準外_見出し.Size = New System.Drawing.Size(150, 18)
        Me.lbl限度額基準外_見出し.Text = "限度額の対象外の単位数"
        Me.lbl限度額基準外.Location = New System.Drawing.Point(170, 86)
        Me.lbl限度額基準外.Name = "lbl限度額基準外"
        Me.lbl限度額基準外.Size = New System.Drawing.Size(120, 18)
        Me.lbl制限給付_見出し.Location = New System.Drawing.Point(12, 114)
        Me.lbl制限給付_見出し.Name = "lbl制限給付_見出し"
        Me.lbl制限給付_見出し.Size = New System.Drawing.Size(150, 18)
        Me.lbl制限給付_見出し.Text = "給付管理する単位数"
        Me.num制限給付単位数.Location = New System.Drawing.Point(170, 112)
        Me.num制限給付単位数.Name = "num制限給付単位数"
        Me.num制限給付単位数.Size = New System.Drawing.Size(100, 19)
        Me.num制限給付単位数.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.num制限給付単位数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lbl自費分_見出し.Location = New System.Drawing.Point(12, 142)
        Me.lbl自費分_見出し.Name = "lbl自費分_見出し"
        Me.lbl自費分_見出し.Size = New System.Drawing.Size(150, 18)
        Me.lbl自費分_見出し.Text = "自費に振り分ける単位数"
        Me.lbl自費分.Location = New System.Drawing.Point(170, 142)
        Me.lbl自費分.Name = "lbl自費分"
        Me.lbl自費分.Size = New System.Drawing.Size(120, 18)
        Me.OK_Button.Location = New System.Drawing.Point(130, 176)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.Location = New System.Drawing.Point(216, 176)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dlg制限給付値の設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 214)
        Me.Controls.Add(Me.lbl当月単位数_見出し)
        Me.Controls.Add(Me.lbl当月単位数)
        Me.Controls.Add(Me.lbl区分支給限度_見出し)
        Me.Controls.Add(Me.lbl区分支給限度)
        Me.Controls.Add(Me.lbl限度内単位数_見出し)
        Me.Controls.Add(Me.lbl限度内単位数)
        Me.Controls.Add(Me.lbl限度額基準外_見出し)
        Me.Controls.Add(Me.lbl限度額基準外)
        Me.Controls.Add(Me.lbl制限給付_見出し)
        Me.Controls.Add(Me.num制限給付単位数)
        Me.Controls.Add(Me.lbl自費分_見出し)
        Me.Controls.Add(Me.lbl自費分)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg制限給付値の設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "制限給付値の設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl当月単位数_見出し As System.Windows.Forms.Label
    Friend WithEvents lbl当月単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl区分支給限度_見出し As System.Windows.Forms.Label
    Friend WithEvents lbl区分支給限度 As System.Windows.Forms.Label
    Friend WithEvents lbl限度内単位数_見出し As System.Windows.Forms.Label
    Friend WithEvents lbl限度内単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl限度額基準外_見出し As System.Windows.Forms.Label
    Friend WithEvents lbl限度額基準外 As System.Windows.Forms.Label
    Friend WithEvents lbl制限給付_見出し As System.Windows.Forms.Label
    Friend WithEvents num制限給付単位数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl自費分_見出し As System.Windows.Forms.Label
    Friend WithEvents lbl自費分 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
