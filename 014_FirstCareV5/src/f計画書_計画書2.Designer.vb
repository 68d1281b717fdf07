<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_計画書2
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_計画書2: the user panel, the plan list, the command buttons, the plan pages' buttons (My居宅_計画書PageButton, as 計画書1 has), the column headings and the panel the sheet's rows (My詳細行_計画書2) are stacked in.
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
        Me.My居宅_計画書PageButton1 = New FirstCareV5.My居宅_計画書PageButton()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.pnl見出し = New System.Windows.Forms.Panel()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.lbl見出し0 = New System.Windows.Forms.Label()
        Me.lbl見出し1 = New System.Windows.Forms.Label()
        Me.lbl見出し2 = New System.Windows.Forms.Label()
        Me.lbl見出し3 = New System.Windows.Forms.Label()
        Me.lbl見出し4 = New System.Windows.Forms.Label()
        Me.lbl見出し5 = New System.Windows.Forms.Label()
        Me.lbl見出し6 = New System.Windows.Forms.Label()
        Me.lbl見出し7 = New System.Windows.Forms.Label()
        Me.pnl見出し.SuspendLayout()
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
        'btn行追加
        '
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Location = New System.Drawing.Point(398, 104)
        Me.btn行追加.Size = New System.Drawing.Size(80, 24)
        Me.btn行追加.Text = "行追加"
        '
        'btn行削除
        '
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Location = New System.Drawing.Point(484, 104)
        Me.btn行削除.Size = New System.Drawing.Size(80, 24)
        Me.btn行削除.Text = "行削除"
        '
        'pnl見出し
        '
        Me.pnl見出し.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl見出し.Location = New System.Drawing.Point(0, 180)
        Me.pnl見出し.Name = "pnl見出し"
        Me.pnl見出し.Size = New System.Drawing.Size(1000, 20)
        Me.pnl見出し.Controls.Add(Me.lbl見出し0)
        Me.lbl見出し0.Name = "lbl見出し0"
        Me.lbl見出し0.Location = New System.Drawing.Point(10, 3)
        Me.lbl見出し0.Size = New System.Drawing.Size(168, 14)
        Me.lbl見出し0.Text = "課題"
        Me.pnl見出し.Controls.Add(Me.lbl見出し1)
        Me.lbl見出し1.Name = "lbl見出し1"
        Me.lbl見出し1.Location = New System.Drawing.Point(187, 3)
        Me.lbl見出し1.Size = New System.Drawing.Size(148, 14)
        Me.lbl見出し1.Text = "長期目標（期間）"
        Me.pnl見出し.Controls.Add(Me.lbl見出し2)
        Me.lbl見出し2.Name = "lbl見出し2"
        Me.lbl見出し2.Location = New System.Drawing.Point(334, 3)
        Me.lbl見出し2.Size = New System.Drawing.Size(155, 14)
        Me.lbl見出し2.Text = "短期目標（期間）"
        Me.pnl見出し.Controls.Add(Me.lbl見出し3)
        Me.lbl見出し3.Name = "lbl見出し3"
        Me.lbl見出し3.Location = New System.Drawing.Point(488, 3)
        Me.lbl見出し3.Size = New System.Drawing.Size(196, 14)
        Me.lbl見出し3.Text = "サービス内容"
        Me.pnl見出し.Controls.Add(Me.lbl見出し4)
        Me.lbl見出し4.Name = "lbl見出し4"
        Me.lbl見出し4.Location = New System.Drawing.Point(682, 3)
        Me.lbl見出し4.Size = New System.Drawing.Size(76, 14)
        Me.lbl見出し4.Text = "サービス種別"
        Me.pnl見出し.Controls.Add(Me.lbl見出し5)
        Me.lbl見出し5.Name = "lbl見出し5"
        Me.lbl見出し5.Location = New System.Drawing.Point(757, 3)
        Me.lbl見出し5.Size = New System.Drawing.Size(106, 14)
        Me.lbl見出し5.Text = "提供事業所"
        Me.pnl見出し.Controls.Add(Me.lbl見出し6)
        Me.lbl見出し6.Name = "lbl見出し6"
        Me.lbl見出し6.Location = New System.Drawing.Point(862, 3)
        Me.lbl見出し6.Size = New System.Drawing.Size(46, 14)
        Me.lbl見出し6.Text = "頻度"
        Me.pnl見出し.Controls.Add(Me.lbl見出し7)
        Me.lbl見出し7.Name = "lbl見出し7"
        Me.lbl見出し7.Location = New System.Drawing.Point(906, 3)
        Me.lbl見出し7.Size = New System.Drawing.Size(46, 14)
        Me.lbl見出し7.Text = "期間"
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 202)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 458)
        '
        'My居宅_計画書PageButton1
        '
        Me.My居宅_計画書PageButton1.Location = New System.Drawing.Point(10, 132)
        Me.My居宅_計画書PageButton1.Size = New System.Drawing.Size(647, 42)
        Me.My居宅_計画書PageButton1.Name = "My居宅_計画書PageButton1"
        '
        'f計画書_計画書2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My居宅_計画書PageButton1)
        Me.Controls.Add(Me.lbl計画作成日)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn行追加)
        Me.Controls.Add(Me.btn行削除)
        Me.Controls.Add(Me.pnl見出し)
        Me.Controls.Add(Me.pnl項目)
        Me.Name = "f計画書_計画書2"
        Me.Text = "居宅サービス計画書(2)"
        Me.pnl見出し.ResumeLayout(False)
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My居宅_計画書PageButton1 As FirstCareV5.My居宅_計画書PageButton
    Friend WithEvents lbl計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents pnl見出し As System.Windows.Forms.Panel
    Friend WithEvents lbl見出し0 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し1 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し2 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し3 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し4 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し5 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し6 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し7 As System.Windows.Forms.Label
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
End Class
