<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My日常業務_FAX連絡票_検索結果行
    Inherits System.Windows.Forms.UserControl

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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl年月日 = New System.Windows.Forms.Label()
        Me.lbl作成者 = New System.Windows.Forms.Label()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.lbl宛先 = New System.Windows.Forms.Label()
        Me.lbl送信枚数 = New System.Windows.Forms.Label()
        Me.lbl送信先 = New System.Windows.Forms.Label()
        Me.lbl担当者1 = New System.Windows.Forms.Label()
        Me.lbl担当者2 = New System.Windows.Forms.Label()
        Me.lblTEL = New System.Windows.Forms.Label()
        Me.lblFAX = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl表題 = New System.Windows.Forms.Label()
        Me.Trtb = New FirstCareV5.TransRichTextbox()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(380, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 0
        Me.Controls.Add(Me.Panel1)
        '
        'lbl年月日
        '
        Me.lbl年月日.Text = ""
        Me.lbl年月日.Location = New System.Drawing.Point(3, 3)
        Me.lbl年月日.Size = New System.Drawing.Size(110, 16)
        Me.lbl年月日.Name = "lbl年月日"
        Me.lbl年月日.TabIndex = 0
        Me.Panel1.Controls.Add(Me.lbl年月日)
        '
        'lbl作成者
        '
        Me.lbl作成者.Text = ""
        Me.lbl作成者.Location = New System.Drawing.Point(115, 3)
        Me.lbl作成者.Size = New System.Drawing.Size(90, 16)
        Me.lbl作成者.Name = "lbl作成者"
        Me.lbl作成者.TabIndex = 1
        Me.Panel1.Controls.Add(Me.lbl作成者)
        '
        'lbl区分
        '
        Me.lbl区分.Text = ""
        Me.lbl区分.Location = New System.Drawing.Point(210, 3)
        Me.lbl区分.Size = New System.Drawing.Size(40, 16)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.TabIndex = 2
        Me.Panel1.Controls.Add(Me.lbl区分)
        '
        'lbl宛先
        '
        Me.lbl宛先.Text = ""
        Me.lbl宛先.Location = New System.Drawing.Point(255, 3)
        Me.lbl宛先.Size = New System.Drawing.Size(50, 16)
        Me.lbl宛先.Name = "lbl宛先"
        Me.lbl宛先.TabIndex = 3
        Me.Panel1.Controls.Add(Me.lbl宛先)
        '
        'lbl送信枚数
        '
        Me.lbl送信枚数.Text = ""
        Me.lbl送信枚数.Location = New System.Drawing.Point(310, 3)
        Me.lbl送信枚数.Size = New System.Drawing.Size(60, 16)
        Me.lbl送信枚数.Name = "lbl送信枚数"
        Me.lbl送信枚数.TabIndex = 4
        Me.Panel1.Controls.Add(Me.lbl送信枚数)
        '
        'lbl送信先
        '
        Me.lbl送信先.Text = ""
        Me.lbl送信先.Location = New System.Drawing.Point(3, 21)
        Me.lbl送信先.Size = New System.Drawing.Size(150, 16)
        Me.lbl送信先.Name = "lbl送信先"
        Me.lbl送信先.TabIndex = 5
        Me.Panel1.Controls.Add(Me.lbl送信先)
        '
        'lbl担当者1
        '
        Me.lbl担当者1.Text = ""
        Me.lbl担当者1.Location = New System.Drawing.Point(155, 21)
        Me.lbl担当者1.Size = New System.Drawing.Size(70, 16)
        Me.lbl担当者1.Name = "lbl担当者1"
        Me.lbl担当者1.TabIndex = 6
        Me.Panel1.Controls.Add(Me.lbl担当者1)
        '
        'lbl担当者2
        '
        Me.lbl担当者2.Text = ""
        Me.lbl担当者2.Location = New System.Drawing.Point(228, 21)
        Me.lbl担当者2.Size = New System.Drawing.Size(70, 16)
        Me.lbl担当者2.Name = "lbl担当者2"
        Me.lbl担当者2.TabIndex = 7
        Me.Panel1.Controls.Add(Me.lbl担当者2)
        '
        'lblTEL
        '
        Me.lblTEL.Text = ""
        Me.lblTEL.Location = New System.Drawing.Point(3, 39)
        Me.lblTEL.Size = New System.Drawing.Size(110, 16)
        Me.lblTEL.Name = "lblTEL"
        Me.lblTEL.TabIndex = 8
        Me.Panel1.Controls.Add(Me.lblTEL)
        '
        'lblFAX
        '
        Me.lblFAX.Text = ""
        Me.lblFAX.Location = New System.Drawing.Point(115, 39)
        Me.lblFAX.Size = New System.Drawing.Size(110, 16)
        Me.lblFAX.Name = "lblFAX"
        Me.lblFAX.TabIndex = 9
        Me.Panel1.Controls.Add(Me.lblFAX)
        '
        'Label4
        '
        Me.Label4.Text = "表題"
        Me.Label4.Location = New System.Drawing.Point(230, 39)
        Me.Label4.Size = New System.Drawing.Size(35, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 10
        Me.Panel1.Controls.Add(Me.Label4)
        '
        'lbl表題
        '
        Me.lbl表題.Text = ""
        Me.lbl表題.Location = New System.Drawing.Point(265, 39)
        Me.lbl表題.Size = New System.Drawing.Size(110, 16)
        Me.lbl表題.Name = "lbl表題"
        Me.lbl表題.TabIndex = 11
        Me.Panel1.Controls.Add(Me.lbl表題)
        '
        'Trtb
        '
        Me.Trtb.Location = New System.Drawing.Point(3, 62)
        Me.Trtb.Size = New System.Drawing.Size(374, 30)
        Me.Trtb.Name = "Trtb"
        Me.Trtb.TabIndex = 1
        Me.Controls.Add(Me.Trtb)
        '
        'My日常業務_FAX連絡票_検索結果行
        '
        Me.Size = New System.Drawing.Size(380, 100)
        Me.Name = "My日常業務_FAX連絡票_検索結果行"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl年月日 As System.Windows.Forms.Label
    Friend WithEvents lbl作成者 As System.Windows.Forms.Label
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents lbl宛先 As System.Windows.Forms.Label
    Friend WithEvents lbl送信枚数 As System.Windows.Forms.Label
    Friend WithEvents lbl送信先 As System.Windows.Forms.Label
    Friend WithEvents lbl担当者1 As System.Windows.Forms.Label
    Friend WithEvents lbl担当者2 As System.Windows.Forms.Label
    Friend WithEvents lblTEL As System.Windows.Forms.Label
    Friend WithEvents lblFAX As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl表題 As System.Windows.Forms.Label
    Friend WithEvents Trtb As FirstCareV5.TransRichTextbox
End Class
