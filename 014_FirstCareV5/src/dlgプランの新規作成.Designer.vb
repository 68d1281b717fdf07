' Designer part of dlgプランの新規作成, written from its caller (the schedule screen's new plan: what is carried over from the previous month).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgプランの新規作成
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
        Me.lbl当月 = New System.Windows.Forms.Label()
        Me.lbl説明 = New System.Windows.Forms.Label()
        Me.chk週間 = New System.Windows.Forms.CheckBox()
        Me.chk福祉用具 = New System.Windows.Forms.CheckBox()
        Me.chk夜間基本 = New System.Windows.Forms.CheckBox()
        Me.chk月単位_医療 = New System.Windows.Forms.CheckBox()
        Me.chk週間_医療 = New System.Windows.Forms.CheckBox()
        Me.chk情報提供療養費_医療 = New System.Windows.Forms.CheckBox()
        Me.lblCopyMsg = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl当月.Location = New System.Drawing.Point(12, 12)
        Me.lbl当月.Name = "lbl当月"
        Me.lbl当月.Size = New System.Drawing.Size(400, 18)
        Me.lbl説明.Location = New System.Drawing.Point(12, 34)
        Me.lbl説明.Name = "lbl説明"
        Me.lbl説明.Size = New System.Drawing.Size(400, 18)
        Me.lbl説明.Text = "前月から引き継ぐスケジュールを選んでください。"
        Me.chk週間.Location = New System.Drawing.Point(24, 60)
        Me.chk週間.Name = "chk週間"
        Me.chk週間.Size = New System.Drawing.Size(300, 20)
        Me.chk週間.Text = "週間スケジュール"
        Me.chk福祉用具.Location = New System.Drawing.Point(24, 84)
        Me.chk福祉用具.Name = "chk福祉用具"
        Me.chk福祉用具.Size = New System.Drawing.Size(300, 20)
        Me.chk福祉用具.Text = "福祉用具"
        Me.chk夜間基本.Location = New System.Drawing.Point(24, 108)
        Me.chk夜間基本.Name = "chk夜間基本"
        Me.chk夜間基本.Size = New System.Drawing.Size(300, 20)
        Me.chk夜間基本.Text = "夜間対応型訪問介護（基本）"
        Me.chk月単位_医療.Location = New System.Drawing.Point(24, 132)
        Me.chk月単位_医療.Name = "chk月単位_医療"
        Me.chk月単位_医療.Size = New System.Drawing.Size(300, 20)
        Me.chk月単位_医療.Text = "医療保険の月単位の情報"
        Me.chk週間_医療.Location = New System.Drawing.Point(24, 156)
        Me.chk週間_医療.Name = "chk週間_医療"
        Me.chk週間_医療.Size = New System.Drawing.Size(300, 20)
        Me.chk週間_医療.Text = "医療保険の週間スケジュール"
        Me.chk情報提供療養費_医療.Location = New System.Drawing.Point(24, 180)
        Me.chk情報提供療養費_医療.Name = "chk情報提供療養費_医療"
        Me.chk情報提供療養費_医療.Size = New System.Drawing.Size(300, 20)
        Me.chk情報提供療養費_医療.Text = "医療保険の情報提供療養費"
        Me.lblCopyMsg.Location = New System.Drawing.Point(12, 208)
        Me.lblCopyMsg.Name = "lblCopyMsg"
        Me.lblCopyMsg.Size = New System.Drawing.Size(400, 36)
        Me.OK_Button.Location = New System.Drawing.Point(332, 252)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "OK"
        '
        'dlgプランの新規作成
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 290)
        Me.Controls.Add(Me.lbl当月)
        Me.Controls.Add(Me.lbl説明)
        Me.Controls.Add(Me.chk週間)
        Me.Controls.Add(Me.chk福祉用具)
        Me.Controls.Add(Me.chk夜間基本)
        Me.Controls.Add(Me.chk月単位_医療)
        Me.Controls.Add(Me.chk週間_医療)
        Me.Controls.Add(Me.chk情報提供療養費_医療)
        Me.Controls.Add(Me.lblCopyMsg)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgプランの新規作成"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "プランの新規作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl当月 As System.Windows.Forms.Label
    Friend WithEvents lbl説明 As System.Windows.Forms.Label
    Friend WithEvents chk週間 As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具 As System.Windows.Forms.CheckBox
    Friend WithEvents chk夜間基本 As System.Windows.Forms.CheckBox
    Friend WithEvents chk月単位_医療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk週間_医療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk情報提供療養費_医療 As System.Windows.Forms.CheckBox
    Friend WithEvents lblCopyMsg As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
