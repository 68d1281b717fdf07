<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My日常業務_FAX連絡票_行
    Inherits My記録系_行_基本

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
        Me.lbl行番号 = New System.Windows.Forms.Label()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.cmb区分 = New System.Windows.Forms.ComboBox()
        Me.Panel宛先 = New System.Windows.Forms.Panel()
        Me.rb宛先_事業所 = New System.Windows.Forms.RadioButton()
        Me.rb宛先_利用者 = New System.Windows.Forms.RadioButton()
        Me.rb宛先_その他 = New System.Windows.Forms.RadioButton()
        Me.lbl送信先 = New System.Windows.Forms.Label()
        Me.txt送信先 = New System.Windows.Forms.TextBox()
        Me.lbl担当者 = New System.Windows.Forms.Label()
        Me.txt担当者1 = New System.Windows.Forms.TextBox()
        Me.txt担当者2 = New System.Windows.Forms.TextBox()
        Me.lblTEL = New System.Windows.Forms.Label()
        Me.txtTEL = New FirstCareV5.MyTel()
        Me.lblFAX = New System.Windows.Forms.Label()
        Me.txtFAX = New FirstCareV5.MyTel()
        Me.lbl送信枚数 = New System.Windows.Forms.Label()
        Me.txt送信枚数 = New System.Windows.Forms.TextBox()
        Me.lbl表題 = New System.Windows.Forms.Label()
        Me.txt表題 = New System.Windows.Forms.TextBox()
        Me.txt内容 = New FirstCareV5.TransTextbox()
        Me.SuspendLayout()
        '
        'lbl行番号
        '
        Me.lbl行番号.Text = ""
        Me.lbl行番号.Location = New System.Drawing.Point(3, 5)
        Me.lbl行番号.Size = New System.Drawing.Size(44, 18)
        Me.lbl行番号.Name = "lbl行番号"
        Me.lbl行番号.TabIndex = 0
        Me.Controls.Add(Me.lbl行番号)
        '
        'Date作成日
        '
        Me.Date作成日.Location = New System.Drawing.Point(50, 3)
        Me.Date作成日.Size = New System.Drawing.Size(126, 22)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.TabIndex = 1
        Me.Controls.Add(Me.Date作成日)
        '
        'lbl区分
        '
        Me.lbl区分.Text = "区分"
        Me.lbl区分.Location = New System.Drawing.Point(185, 6)
        Me.lbl区分.Size = New System.Drawing.Size(35, 18)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.TabIndex = 2
        Me.Controls.Add(Me.lbl区分)
        '
        'cmb区分
        '
        Me.cmb区分.Location = New System.Drawing.Point(220, 3)
        Me.cmb区分.Size = New System.Drawing.Size(70, 20)
        Me.cmb区分.Name = "cmb区分"
        Me.cmb区分.TabIndex = 3
        Me.Controls.Add(Me.cmb区分)
        '
        'Panel宛先
        '
        Me.Panel宛先.Location = New System.Drawing.Point(300, 3)
        Me.Panel宛先.Size = New System.Drawing.Size(220, 20)
        Me.Panel宛先.Name = "Panel宛先"
        Me.Panel宛先.TabIndex = 4
        Me.Controls.Add(Me.Panel宛先)
        '
        'rb宛先_事業所
        '
        Me.rb宛先_事業所.Text = "事業者"
        Me.rb宛先_事業所.Location = New System.Drawing.Point(0, 0)
        Me.rb宛先_事業所.Size = New System.Drawing.Size(70, 18)
        Me.rb宛先_事業所.Name = "rb宛先_事業所"
        Me.rb宛先_事業所.TabIndex = 0
        Me.Panel宛先.Controls.Add(Me.rb宛先_事業所)
        '
        'rb宛先_利用者
        '
        Me.rb宛先_利用者.Text = "利用者"
        Me.rb宛先_利用者.Location = New System.Drawing.Point(72, 0)
        Me.rb宛先_利用者.Size = New System.Drawing.Size(70, 18)
        Me.rb宛先_利用者.Name = "rb宛先_利用者"
        Me.rb宛先_利用者.TabIndex = 1
        Me.Panel宛先.Controls.Add(Me.rb宛先_利用者)
        '
        'rb宛先_その他
        '
        Me.rb宛先_その他.Text = "その他"
        Me.rb宛先_その他.Location = New System.Drawing.Point(144, 0)
        Me.rb宛先_その他.Size = New System.Drawing.Size(70, 18)
        Me.rb宛先_その他.Name = "rb宛先_その他"
        Me.rb宛先_その他.TabIndex = 2
        Me.Panel宛先.Controls.Add(Me.rb宛先_その他)
        '
        'lbl送信先
        '
        Me.lbl送信先.Text = "送信先"
        Me.lbl送信先.Location = New System.Drawing.Point(3, 32)
        Me.lbl送信先.Size = New System.Drawing.Size(60, 18)
        Me.lbl送信先.Name = "lbl送信先"
        Me.lbl送信先.TabIndex = 5
        Me.Controls.Add(Me.lbl送信先)
        '
        'txt送信先
        '
        Me.txt送信先.Location = New System.Drawing.Point(65, 30)
        Me.txt送信先.Size = New System.Drawing.Size(200, 19)
        Me.txt送信先.Name = "txt送信先"
        Me.txt送信先.TabIndex = 6
        Me.Controls.Add(Me.txt送信先)
        '
        'lbl担当者
        '
        Me.lbl担当者.Text = "担当者"
        Me.lbl担当者.Location = New System.Drawing.Point(270, 32)
        Me.lbl担当者.Size = New System.Drawing.Size(50, 18)
        Me.lbl担当者.Name = "lbl担当者"
        Me.lbl担当者.TabIndex = 7
        Me.Controls.Add(Me.lbl担当者)
        '
        'txt担当者1
        '
        Me.txt担当者1.Location = New System.Drawing.Point(320, 30)
        Me.txt担当者1.Size = New System.Drawing.Size(100, 19)
        Me.txt担当者1.Name = "txt担当者1"
        Me.txt担当者1.TabIndex = 8
        Me.Controls.Add(Me.txt担当者1)
        '
        'txt担当者2
        '
        Me.txt担当者2.Location = New System.Drawing.Point(425, 30)
        Me.txt担当者2.Size = New System.Drawing.Size(100, 19)
        Me.txt担当者2.Name = "txt担当者2"
        Me.txt担当者2.TabIndex = 9
        Me.Controls.Add(Me.txt担当者2)
        '
        'lblTEL
        '
        Me.lblTEL.Text = "TEL"
        Me.lblTEL.Location = New System.Drawing.Point(3, 57)
        Me.lblTEL.Size = New System.Drawing.Size(40, 18)
        Me.lblTEL.Name = "lblTEL"
        Me.lblTEL.TabIndex = 10
        Me.Controls.Add(Me.lblTEL)
        '
        'txtTEL
        '
        Me.txtTEL.Location = New System.Drawing.Point(65, 55)
        Me.txtTEL.Size = New System.Drawing.Size(130, 22)
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.TabIndex = 11
        Me.Controls.Add(Me.txtTEL)
        '
        'lblFAX
        '
        Me.lblFAX.Text = "FAX"
        Me.lblFAX.Location = New System.Drawing.Point(200, 57)
        Me.lblFAX.Size = New System.Drawing.Size(40, 18)
        Me.lblFAX.Name = "lblFAX"
        Me.lblFAX.TabIndex = 12
        Me.Controls.Add(Me.lblFAX)
        '
        'txtFAX
        '
        Me.txtFAX.Location = New System.Drawing.Point(240, 55)
        Me.txtFAX.Size = New System.Drawing.Size(130, 22)
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.TabIndex = 13
        Me.Controls.Add(Me.txtFAX)
        '
        'lbl送信枚数
        '
        Me.lbl送信枚数.Text = "送信枚数"
        Me.lbl送信枚数.Location = New System.Drawing.Point(380, 57)
        Me.lbl送信枚数.Size = New System.Drawing.Size(60, 18)
        Me.lbl送信枚数.Name = "lbl送信枚数"
        Me.lbl送信枚数.TabIndex = 14
        Me.Controls.Add(Me.lbl送信枚数)
        '
        'txt送信枚数
        '
        Me.txt送信枚数.Location = New System.Drawing.Point(445, 55)
        Me.txt送信枚数.Size = New System.Drawing.Size(50, 19)
        Me.txt送信枚数.Name = "txt送信枚数"
        Me.txt送信枚数.TabIndex = 15
        Me.Controls.Add(Me.txt送信枚数)
        '
        'lbl表題
        '
        Me.lbl表題.Text = "表題"
        Me.lbl表題.Location = New System.Drawing.Point(3, 82)
        Me.lbl表題.Size = New System.Drawing.Size(60, 18)
        Me.lbl表題.Name = "lbl表題"
        Me.lbl表題.TabIndex = 16
        Me.Controls.Add(Me.lbl表題)
        '
        'txt表題
        '
        Me.txt表題.Location = New System.Drawing.Point(65, 80)
        Me.txt表題.Size = New System.Drawing.Size(460, 19)
        Me.txt表題.Name = "txt表題"
        Me.txt表題.TabIndex = 17
        Me.Controls.Add(Me.txt表題)
        '
        'txt内容
        '
        Me.txt内容.Location = New System.Drawing.Point(65, 104)
        Me.txt内容.Size = New System.Drawing.Size(460, 80)
        Me.txt内容.Name = "txt内容"
        Me.txt内容.TabIndex = 18
        Me.Controls.Add(Me.txt内容)
        '
        'My日常業務_FAX連絡票_行
        '
        Me.Size = New System.Drawing.Size(540, 190)
        Me.Name = "My日常業務_FAX連絡票_行"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl行番号 As System.Windows.Forms.Label
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents cmb区分 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel宛先 As System.Windows.Forms.Panel
    Friend WithEvents rb宛先_事業所 As System.Windows.Forms.RadioButton
    Friend WithEvents rb宛先_利用者 As System.Windows.Forms.RadioButton
    Friend WithEvents rb宛先_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl送信先 As System.Windows.Forms.Label
    Friend WithEvents txt送信先 As System.Windows.Forms.TextBox
    Friend WithEvents lbl担当者 As System.Windows.Forms.Label
    Friend WithEvents txt担当者1 As System.Windows.Forms.TextBox
    Friend WithEvents txt担当者2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTEL As System.Windows.Forms.Label
    Friend WithEvents txtTEL As FirstCareV5.MyTel
    Friend WithEvents lblFAX As System.Windows.Forms.Label
    Friend WithEvents txtFAX As FirstCareV5.MyTel
    Friend WithEvents lbl送信枚数 As System.Windows.Forms.Label
    Friend WithEvents txt送信枚数 As System.Windows.Forms.TextBox
    Friend WithEvents lbl表題 As System.Windows.Forms.Label
    Friend WithEvents txt表題 As System.Windows.Forms.TextBox
    Friend WithEvents txt内容 As FirstCareV5.TransTextbox
End Class
