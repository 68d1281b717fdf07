<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_予防_計画書3
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_予防_計画書3: the user panel, the plan list, the command buttons, the page bar and the sheet's text fields.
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My予防_計画書PageButton1 = New FirstCareV5.My予防_計画書PageButton()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.txt主な日常生活上の活動 = New System.Windows.Forms.TextBox()
        Me.lbltxt主な日常生活上の活動 = New System.Windows.Forms.Label()
        Me.txt週単位以外のサービス = New System.Windows.Forms.TextBox()
        Me.lbltxt週単位以外のサービス = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(760, 56)
        '
        'lbl計画作成日
        '
        Me.lbl計画作成日.Name = "lbl計画作成日"
        Me.lbl計画作成日.AutoSize = True
        Me.lbl計画作成日.Location = New System.Drawing.Point(8, 108)
        Me.lbl計画作成日.Text = "計画"
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.Location = New System.Drawing.Point(40, 105)
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb計画作成日.Tag = ""
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(226, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(312, 104)
        Me.btn印刷.Size = New System.Drawing.Size(80, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'My予防_計画書PageButton1
        '
        Me.My予防_計画書PageButton1.Name = "My予防_計画書PageButton1"
        Me.My予防_計画書PageButton1.Location = New System.Drawing.Point(8, 132)
        Me.My予防_計画書PageButton1.Size = New System.Drawing.Size(620, 42)
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 179)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 481)
        '
        'lbltxt主な日常生活上の活動
        '
        Me.lbltxt主な日常生活上の活動.AutoSize = True
        Me.lbltxt主な日常生活上の活動.Location = New System.Drawing.Point(10, 13)
        Me.lbltxt主な日常生活上の活動.Name = "lbltxt主な日常生活上の活動"
        Me.lbltxt主な日常生活上の活動.Text = "主な日常生活上の活動"
        '
        'txt主な日常生活上の活動
        '
        Me.txt主な日常生活上の活動.Name = "txt主な日常生活上の活動"
        Me.txt主な日常生活上の活動.Location = New System.Drawing.Point(180, 10)
        Me.txt主な日常生活上の活動.Size = New System.Drawing.Size(290, 60)
        Me.txt主な日常生活上の活動.Tag = "主な日常生活上の活動,varchar"
        Me.txt主な日常生活上の活動.Multiline = True
        Me.txt主な日常生活上の活動.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt週単位以外のサービス
        '
        Me.lbltxt週単位以外のサービス.AutoSize = True
        Me.lbltxt週単位以外のサービス.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt週単位以外のサービス.Name = "lbltxt週単位以外のサービス"
        Me.lbltxt週単位以外のサービス.Text = "週単位以外のサービス"
        '
        'txt週単位以外のサービス
        '
        Me.txt週単位以外のサービス.Name = "txt週単位以外のサービス"
        Me.txt週単位以外のサービス.Location = New System.Drawing.Point(660, 10)
        Me.txt週単位以外のサービス.Size = New System.Drawing.Size(290, 60)
        Me.txt週単位以外のサービス.Tag = "週単位以外のサービス,varchar"
        Me.txt週単位以外のサービス.Multiline = True
        Me.txt週単位以外のサービス.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'f計画書_予防_計画書3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lbl計画作成日)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My予防_計画書PageButton1)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbltxt主な日常生活上の活動)
        Me.pnl項目.Controls.Add(Me.txt主な日常生活上の活動)
        Me.pnl項目.Controls.Add(Me.lbltxt週単位以外のサービス)
        Me.pnl項目.Controls.Add(Me.txt週単位以外のサービス)
        Me.Name = "f計画書_予防_計画書3"
        Me.Text = "週間計画表"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lbl計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My予防_計画書PageButton1 As FirstCareV5.My予防_計画書PageButton
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents txt主な日常生活上の活動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主な日常生活上の活動 As System.Windows.Forms.Label
    Friend WithEvents txt週単位以外のサービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt週単位以外のサービス As System.Windows.Forms.Label
End Class
