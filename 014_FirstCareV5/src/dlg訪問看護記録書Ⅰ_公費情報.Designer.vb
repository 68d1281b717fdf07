' Designer part of dlg訪問看護記録書Ⅰ_公費情報, written from the controls its code and its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg訪問看護記録書Ⅰ_公費情報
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
        Me.lbltxt公費_法別番号 = New System.Windows.Forms.Label()
        Me.txt公費_法別番号 = New System.Windows.Forms.TextBox()
        Me.lbltxt公費_名称 = New System.Windows.Forms.Label()
        Me.txt公費_名称 = New System.Windows.Forms.TextBox()
        Me.lbltxt公費_公費負担者番号 = New System.Windows.Forms.Label()
        Me.txt公費_公費負担者番号 = New System.Windows.Forms.TextBox()
        Me.lbltxt公費_公費受給者番号 = New System.Windows.Forms.Label()
        Me.txt公費_公費受給者番号 = New System.Windows.Forms.TextBox()
        Me.lbltxt公費_給付率 = New System.Windows.Forms.Label()
        Me.txt公費_給付率 = New System.Windows.Forms.TextBox()
        Me.lblDate公費_期間_開始 = New System.Windows.Forms.Label()
        Me.Date公費_期間_開始 = New FirstCareV5.MyDate()
        Me.lblDate公費_期間_終了 = New System.Windows.Forms.Label()
        Me.Date公費_期間_終了 = New FirstCareV5.MyDate()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbltxt公費_法別番号
        '
        Me.lbltxt公費_法別番号.Location = New System.Drawing.Point(12, 15)
        Me.lbltxt公費_法別番号.Size = New System.Drawing.Size(100, 20)
        Me.lbltxt公費_法別番号.Text = "法別番号"
        Me.lbltxt公費_法別番号.Name = "lbltxt公費_法別番号"
        '
        'txt公費_法別番号
        '
        Me.txt公費_法別番号.Location = New System.Drawing.Point(118, 12)
        Me.txt公費_法別番号.Size = New System.Drawing.Size(60, 24)
        Me.txt公費_法別番号.Name = "txt公費_法別番号"
        '
        'lbltxt公費_名称
        '
        Me.lbltxt公費_名称.Location = New System.Drawing.Point(12, 47)
        Me.lbltxt公費_名称.Size = New System.Drawing.Size(100, 20)
        Me.lbltxt公費_名称.Text = "名称"
        Me.lbltxt公費_名称.Name = "lbltxt公費_名称"
        '
        'txt公費_名称
        '
        Me.txt公費_名称.Location = New System.Drawing.Point(118, 44)
        Me.txt公費_名称.Size = New System.Drawing.Size(300, 24)
        Me.txt公費_名称.Name = "txt公費_名称"
        '
        'lbltxt公費_公費負担者番号
        '
        Me.lbltxt公費_公費負担者番号.Location = New System.Drawing.Point(12, 79)
        Me.lbltxt公費_公費負担者番号.Size = New System.Drawing.Size(100, 20)
        Me.lbltxt公費_公費負担者番号.Text = "負担者番号"
        Me.lbltxt公費_公費負担者番号.Name = "lbltxt公費_公費負担者番号"
        '
        'txt公費_公費負担者番号
        '
        Me.txt公費_公費負担者番号.Location = New System.Drawing.Point(118, 76)
        Me.txt公費_公費負担者番号.Size = New System.Drawing.Size(120, 24)
        Me.txt公費_公費負担者番号.Name = "txt公費_公費負担者番号"
        '
        'lbltxt公費_公費受給者番号
        '
        Me.lbltxt公費_公費受給者番号.Location = New System.Drawing.Point(12, 111)
        Me.lbltxt公費_公費受給者番号.Size = New System.Drawing.Size(100, 20)
        Me.lbltxt公費_公費受給者番号.Text = "受給者番号"
        Me.lbltxt公費_公費受給者番号.Name = "lbltxt公費_公費受給者番号"
        '
        'txt公費_公費受給者番号
        '
        Me.txt公費_公費受給者番号.Location = New System.Drawing.Point(118, 108)
        Me.txt公費_公費受給者番号.Size = New System.Drawing.Size(120, 24)
        Me.txt公費_公費受給者番号.Name = "txt公費_公費受給者番号"
        '
        'lbltxt公費_給付率
        '
        Me.lbltxt公費_給付率.Location = New System.Drawing.Point(12, 143)
        Me.lbltxt公費_給付率.Size = New System.Drawing.Size(100, 20)
        Me.lbltxt公費_給付率.Text = "給付率"
        Me.lbltxt公費_給付率.Name = "lbltxt公費_給付率"
        '
        'txt公費_給付率
        '
        Me.txt公費_給付率.Location = New System.Drawing.Point(118, 140)
        Me.txt公費_給付率.Size = New System.Drawing.Size(60, 24)
        Me.txt公費_給付率.Name = "txt公費_給付率"
        '
        'lblDate公費_期間_開始
        '
        Me.lblDate公費_期間_開始.Location = New System.Drawing.Point(12, 175)
        Me.lblDate公費_期間_開始.Size = New System.Drawing.Size(100, 20)
        Me.lblDate公費_期間_開始.Text = "期間 開始"
        Me.lblDate公費_期間_開始.Name = "lblDate公費_期間_開始"
        '
        'Date公費_期間_開始
        '
        Me.Date公費_期間_開始.Location = New System.Drawing.Point(118, 172)
        Me.Date公費_期間_開始.Size = New System.Drawing.Size(150, 24)
        Me.Date公費_期間_開始.Name = "Date公費_期間_開始"
        '
        'lblDate公費_期間_終了
        '
        Me.lblDate公費_期間_終了.Location = New System.Drawing.Point(12, 207)
        Me.lblDate公費_期間_終了.Size = New System.Drawing.Size(100, 20)
        Me.lblDate公費_期間_終了.Text = "期間 終了"
        Me.lblDate公費_期間_終了.Name = "lblDate公費_期間_終了"
        '
        'Date公費_期間_終了
        '
        Me.Date公費_期間_終了.Location = New System.Drawing.Point(118, 204)
        Me.Date公費_期間_終了.Size = New System.Drawing.Size(150, 24)
        Me.Date公費_期間_終了.Name = "Date公費_期間_終了"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 240)
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(337, 240)
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        '
        'dlg訪問看護記録書Ⅰ_公費情報
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 280)
        Me.Controls.Add(Me.lbltxt公費_法別番号)
        Me.Controls.Add(Me.txt公費_法別番号)
        Me.Controls.Add(Me.lbltxt公費_名称)
        Me.Controls.Add(Me.txt公費_名称)
        Me.Controls.Add(Me.lbltxt公費_公費負担者番号)
        Me.Controls.Add(Me.txt公費_公費負担者番号)
        Me.Controls.Add(Me.lbltxt公費_公費受給者番号)
        Me.Controls.Add(Me.txt公費_公費受給者番号)
        Me.Controls.Add(Me.lbltxt公費_給付率)
        Me.Controls.Add(Me.txt公費_給付率)
        Me.Controls.Add(Me.lblDate公費_期間_開始)
        Me.Controls.Add(Me.Date公費_期間_開始)
        Me.Controls.Add(Me.lblDate公費_期間_終了)
        Me.Controls.Add(Me.Date公費_期間_終了)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg訪問看護記録書Ⅰ_公費情報"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "公費情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbltxt公費_法別番号 As System.Windows.Forms.Label
    Friend WithEvents txt公費_法別番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt公費_名称 As System.Windows.Forms.Label
    Friend WithEvents txt公費_名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt公費_公費負担者番号 As System.Windows.Forms.Label
    Friend WithEvents txt公費_公費負担者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt公費_公費受給者番号 As System.Windows.Forms.Label
    Friend WithEvents txt公費_公費受給者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt公費_給付率 As System.Windows.Forms.Label
    Friend WithEvents txt公費_給付率 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate公費_期間_開始 As System.Windows.Forms.Label
    Friend WithEvents Date公費_期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lblDate公費_期間_終了 As System.Windows.Forms.Label
    Friend WithEvents Date公費_期間_終了 As FirstCareV5.MyDate
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
