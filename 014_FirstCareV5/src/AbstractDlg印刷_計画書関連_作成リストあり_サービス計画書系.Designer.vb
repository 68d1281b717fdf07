<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系
    Inherits AbstractDlg印刷_計画書関連_作成リストあり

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
        Me.gb枠外作成年月日 = New System.Windows.Forms.GroupBox()
        Me.date枠外作成年月日 = New FirstCareV5.MyDate()
        Me.gb利用者同意欄文章 = New System.Windows.Forms.GroupBox()
        Me.txt同意欄文章 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'gb枠外作成年月日
        '
        Me.gb枠外作成年月日.Controls.Add(Me.date枠外作成年月日)
        Me.gb枠外作成年月日.Location = New System.Drawing.Point(15, 270)
        Me.gb枠外作成年月日.Name = "gb枠外作成年月日"
        Me.gb枠外作成年月日.Size = New System.Drawing.Size(190, 48)
        Me.gb枠外作成年月日.TabIndex = 260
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
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Controls.Add(Me.txt同意欄文章)
        Me.gb利用者同意欄文章.Location = New System.Drawing.Point(15, 324)
        Me.gb利用者同意欄文章.Name = "gb利用者同意欄文章"
        Me.gb利用者同意欄文章.Size = New System.Drawing.Size(393, 80)
        Me.gb利用者同意欄文章.TabIndex = 261
        Me.gb利用者同意欄文章.TabStop = False
        Me.gb利用者同意欄文章.Text = "利用者同意欄の文章"
        Me.Controls.Add(Me.gb利用者同意欄文章)
        '
        'txt同意欄文章
        '
        Me.txt同意欄文章.Location = New System.Drawing.Point(8, 17)
        Me.txt同意欄文章.Name = "txt同意欄文章"
        Me.txt同意欄文章.Size = New System.Drawing.Size(377, 55)
        Me.txt同意欄文章.TabIndex = 0
        Me.txt同意欄文章.Multiline = True
        Me.btnOK.Location = New System.Drawing.Point(214, 420)
        Me.btnCancel.Location = New System.Drawing.Point(314, 420)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 405)
        Me.ClientSize = New System.Drawing.Size(423, 458)
        Me.Name = "AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents gb枠外作成年月日 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents date枠外作成年月日 As FirstCareV5.MyDate
    Protected Friend WithEvents gb利用者同意欄文章 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents txt同意欄文章 As System.Windows.Forms.TextBox
End Class
