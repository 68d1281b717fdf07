<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予防_基本チェックリスト
    Inherits System.Windows.Forms.Form

    ' Plain form of c予防_基本チェックリスト: the user panel, the plan list, the command buttons, the page bar and one input per field of the checklist.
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
        Me.date記入日 = New FirstCareV5.MyDate()
        Me.lbldate記入日 = New System.Windows.Forms.Label()
        Me.txt希望サービス内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt希望サービス内容 = New System.Windows.Forms.Label()
        Me.txt質問事項1 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項1 = New System.Windows.Forms.Label()
        Me.txt質問事項2 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項2 = New System.Windows.Forms.Label()
        Me.txt質問事項3 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項3 = New System.Windows.Forms.Label()
        Me.txt質問事項4 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項4 = New System.Windows.Forms.Label()
        Me.txt質問事項5 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項5 = New System.Windows.Forms.Label()
        Me.txt質問事項6 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項6 = New System.Windows.Forms.Label()
        Me.txt質問事項7 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項7 = New System.Windows.Forms.Label()
        Me.txt質問事項8 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項8 = New System.Windows.Forms.Label()
        Me.txt質問事項9 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項9 = New System.Windows.Forms.Label()
        Me.txt質問事項10 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項10 = New System.Windows.Forms.Label()
        Me.txt質問事項11 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項11 = New System.Windows.Forms.Label()
        Me.txt質問事項12 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項12 = New System.Windows.Forms.Label()
        Me.txt質問事項13 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項13 = New System.Windows.Forms.Label()
        Me.txt質問事項14 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項14 = New System.Windows.Forms.Label()
        Me.txt質問事項15 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項15 = New System.Windows.Forms.Label()
        Me.txt質問事項16 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項16 = New System.Windows.Forms.Label()
        Me.txt質問事項17 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項17 = New System.Windows.Forms.Label()
        Me.txt質問事項18 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項18 = New System.Windows.Forms.Label()
        Me.txt質問事項19 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項19 = New System.Windows.Forms.Label()
        Me.txt質問事項20 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項20 = New System.Windows.Forms.Label()
        Me.txt質問事項21 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項21 = New System.Windows.Forms.Label()
        Me.txt質問事項22 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項22 = New System.Windows.Forms.Label()
        Me.txt質問事項23 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項23 = New System.Windows.Forms.Label()
        Me.txt質問事項24 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項24 = New System.Windows.Forms.Label()
        Me.txt質問事項25 = New System.Windows.Forms.TextBox()
        Me.lbltxt質問事項25 = New System.Windows.Forms.Label()
        Me.txt身長 = New System.Windows.Forms.TextBox()
        Me.lbltxt身長 = New System.Windows.Forms.Label()
        Me.txt体重 = New System.Windows.Forms.TextBox()
        Me.lbltxt体重 = New System.Windows.Forms.Label()
        Me.txtBMI = New System.Windows.Forms.TextBox()
        Me.lbltxtBMI = New System.Windows.Forms.Label()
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
        'lbldate記入日
        '
        Me.lbldate記入日.AutoSize = True
        Me.lbldate記入日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate記入日.Name = "lbldate記入日"
        Me.lbldate記入日.Text = "記入日"
        '
        'date記入日
        '
        Me.date記入日.Name = "date記入日"
        Me.date記入日.Location = New System.Drawing.Point(180, 10)
        Me.date記入日.Size = New System.Drawing.Size(290, 19)
        Me.date記入日.Tag = "記入日,datetime"
        '
        'lbltxt希望サービス内容
        '
        Me.lbltxt希望サービス内容.AutoSize = True
        Me.lbltxt希望サービス内容.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt希望サービス内容.Name = "lbltxt希望サービス内容"
        Me.lbltxt希望サービス内容.Text = "希望サービス内容"
        '
        'txt希望サービス内容
        '
        Me.txt希望サービス内容.Name = "txt希望サービス内容"
        Me.txt希望サービス内容.Location = New System.Drawing.Point(660, 10)
        Me.txt希望サービス内容.Size = New System.Drawing.Size(290, 19)
        Me.txt希望サービス内容.Tag = "希望サービス内容,varchar"
        '
        'lbltxt質問事項1
        '
        Me.lbltxt質問事項1.AutoSize = True
        Me.lbltxt質問事項1.Location = New System.Drawing.Point(10, 39)
        Me.lbltxt質問事項1.Name = "lbltxt質問事項1"
        Me.lbltxt質問事項1.Text = "質問事項1"
        '
        'txt質問事項1
        '
        Me.txt質問事項1.Name = "txt質問事項1"
        Me.txt質問事項1.Location = New System.Drawing.Point(180, 36)
        Me.txt質問事項1.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項1.Tag = "質問事項1,varchar"
        '
        'lbltxt質問事項2
        '
        Me.lbltxt質問事項2.AutoSize = True
        Me.lbltxt質問事項2.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt質問事項2.Name = "lbltxt質問事項2"
        Me.lbltxt質問事項2.Text = "質問事項2"
        '
        'txt質問事項2
        '
        Me.txt質問事項2.Name = "txt質問事項2"
        Me.txt質問事項2.Location = New System.Drawing.Point(660, 36)
        Me.txt質問事項2.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項2.Tag = "質問事項2,varchar"
        '
        'lbltxt質問事項3
        '
        Me.lbltxt質問事項3.AutoSize = True
        Me.lbltxt質問事項3.Location = New System.Drawing.Point(10, 65)
        Me.lbltxt質問事項3.Name = "lbltxt質問事項3"
        Me.lbltxt質問事項3.Text = "質問事項3"
        '
        'txt質問事項3
        '
        Me.txt質問事項3.Name = "txt質問事項3"
        Me.txt質問事項3.Location = New System.Drawing.Point(180, 62)
        Me.txt質問事項3.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項3.Tag = "質問事項3,varchar"
        '
        'lbltxt質問事項4
        '
        Me.lbltxt質問事項4.AutoSize = True
        Me.lbltxt質問事項4.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt質問事項4.Name = "lbltxt質問事項4"
        Me.lbltxt質問事項4.Text = "質問事項4"
        '
        'txt質問事項4
        '
        Me.txt質問事項4.Name = "txt質問事項4"
        Me.txt質問事項4.Location = New System.Drawing.Point(660, 62)
        Me.txt質問事項4.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項4.Tag = "質問事項4,varchar"
        '
        'lbltxt質問事項5
        '
        Me.lbltxt質問事項5.AutoSize = True
        Me.lbltxt質問事項5.Location = New System.Drawing.Point(10, 91)
        Me.lbltxt質問事項5.Name = "lbltxt質問事項5"
        Me.lbltxt質問事項5.Text = "質問事項5"
        '
        'txt質問事項5
        '
        Me.txt質問事項5.Name = "txt質問事項5"
        Me.txt質問事項5.Location = New System.Drawing.Point(180, 88)
        Me.txt質問事項5.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項5.Tag = "質問事項5,varchar"
        '
        'lbltxt質問事項6
        '
        Me.lbltxt質問事項6.AutoSize = True
        Me.lbltxt質問事項6.Location = New System.Drawing.Point(490, 91)
        Me.lbltxt質問事項6.Name = "lbltxt質問事項6"
        Me.lbltxt質問事項6.Text = "質問事項6"
        '
        'txt質問事項6
        '
        Me.txt質問事項6.Name = "txt質問事項6"
        Me.txt質問事項6.Location = New System.Drawing.Point(660, 88)
        Me.txt質問事項6.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項6.Tag = "質問事項6,varchar"
        '
        'lbltxt質問事項7
        '
        Me.lbltxt質問事項7.AutoSize = True
        Me.lbltxt質問事項7.Location = New System.Drawing.Point(10, 117)
        Me.lbltxt質問事項7.Name = "lbltxt質問事項7"
        Me.lbltxt質問事項7.Text = "質問事項7"
        '
        'txt質問事項7
        '
        Me.txt質問事項7.Name = "txt質問事項7"
        Me.txt質問事項7.Location = New System.Drawing.Point(180, 114)
        Me.txt質問事項7.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項7.Tag = "質問事項7,varchar"
        '
        'lbltxt質問事項8
        '
        Me.lbltxt質問事項8.AutoSize = True
        Me.lbltxt質問事項8.Location = New System.Drawing.Point(490, 117)
        Me.lbltxt質問事項8.Name = "lbltxt質問事項8"
        Me.lbltxt質問事項8.Text = "質問事項8"
        '
        'txt質問事項8
        '
        Me.txt質問事項8.Name = "txt質問事項8"
        Me.txt質問事項8.Location = New System.Drawing.Point(660, 114)
        Me.txt質問事項8.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項8.Tag = "質問事項8,varchar"
        '
        'lbltxt質問事項9
        '
        Me.lbltxt質問事項9.AutoSize = True
        Me.lbltxt質問事項9.Location = New System.Drawing.Point(10, 143)
        Me.lbltxt質問事項9.Name = "lbltxt質問事項9"
        Me.lbltxt質問事項9.Text = "質問事項9"
        '
        'txt質問事項9
        '
        Me.txt質問事項9.Name = "txt質問事項9"
        Me.txt質問事項9.Location = New System.Drawing.Point(180, 140)
        Me.txt質問事項9.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項9.Tag = "質問事項9,varchar"
        '
        'lbltxt質問事項10
        '
        Me.lbltxt質問事項10.AutoSize = True
        Me.lbltxt質問事項10.Location = New System.Drawing.Point(490, 143)
        Me.lbltxt質問事項10.Name = "lbltxt質問事項10"
        Me.lbltxt質問事項10.Text = "質問事項10"
        '
        'txt質問事項10
        '
        Me.txt質問事項10.Name = "txt質問事項10"
        Me.txt質問事項10.Location = New System.Drawing.Point(660, 140)
        Me.txt質問事項10.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項10.Tag = "質問事項10,varchar"
        '
        'lbltxt質問事項11
        '
        Me.lbltxt質問事項11.AutoSize = True
        Me.lbltxt質問事項11.Location = New System.Drawing.Point(10, 169)
        Me.lbltxt質問事項11.Name = "lbltxt質問事項11"
        Me.lbltxt質問事項11.Text = "質問事項11"
        '
        'txt質問事項11
        '
        Me.txt質問事項11.Name = "txt質問事項11"
        Me.txt質問事項11.Location = New System.Drawing.Point(180, 166)
        Me.txt質問事項11.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項11.Tag = "質問事項11,varchar"
        '
        'lbltxt質問事項12
        '
        Me.lbltxt質問事項12.AutoSize = True
        Me.lbltxt質問事項12.Location = New System.Drawing.Point(490, 169)
        Me.lbltxt質問事項12.Name = "lbltxt質問事項12"
        Me.lbltxt質問事項12.Text = "質問事項12"
        '
        'txt質問事項12
        '
        Me.txt質問事項12.Name = "txt質問事項12"
        Me.txt質問事項12.Location = New System.Drawing.Point(660, 166)
        Me.txt質問事項12.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項12.Tag = "質問事項12,varchar"
        '
        'lbltxt質問事項13
        '
        Me.lbltxt質問事項13.AutoSize = True
        Me.lbltxt質問事項13.Location = New System.Drawing.Point(10, 195)
        Me.lbltxt質問事項13.Name = "lbltxt質問事項13"
        Me.lbltxt質問事項13.Text = "質問事項13"
        '
        'txt質問事項13
        '
        Me.txt質問事項13.Name = "txt質問事項13"
        Me.txt質問事項13.Location = New System.Drawing.Point(180, 192)
        Me.txt質問事項13.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項13.Tag = "質問事項13,varchar"
        '
        'lbltxt質問事項14
        '
        Me.lbltxt質問事項14.AutoSize = True
        Me.lbltxt質問事項14.Location = New System.Drawing.Point(490, 195)
        Me.lbltxt質問事項14.Name = "lbltxt質問事項14"
        Me.lbltxt質問事項14.Text = "質問事項14"
        '
        'txt質問事項14
        '
        Me.txt質問事項14.Name = "txt質問事項14"
        Me.txt質問事項14.Location = New System.Drawing.Point(660, 192)
        Me.txt質問事項14.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項14.Tag = "質問事項14,varchar"
        '
        'lbltxt質問事項15
        '
        Me.lbltxt質問事項15.AutoSize = True
        Me.lbltxt質問事項15.Location = New System.Drawing.Point(10, 221)
        Me.lbltxt質問事項15.Name = "lbltxt質問事項15"
        Me.lbltxt質問事項15.Text = "質問事項15"
        '
        'txt質問事項15
        '
        Me.txt質問事項15.Name = "txt質問事項15"
        Me.txt質問事項15.Location = New System.Drawing.Point(180, 218)
        Me.txt質問事項15.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項15.Tag = "質問事項15,varchar"
        '
        'lbltxt質問事項16
        '
        Me.lbltxt質問事項16.AutoSize = True
        Me.lbltxt質問事項16.Location = New System.Drawing.Point(490, 221)
        Me.lbltxt質問事項16.Name = "lbltxt質問事項16"
        Me.lbltxt質問事項16.Text = "質問事項16"
        '
        'txt質問事項16
        '
        Me.txt質問事項16.Name = "txt質問事項16"
        Me.txt質問事項16.Location = New System.Drawing.Point(660, 218)
        Me.txt質問事項16.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項16.Tag = "質問事項16,varchar"
        '
        'lbltxt質問事項17
        '
        Me.lbltxt質問事項17.AutoSize = True
        Me.lbltxt質問事項17.Location = New System.Drawing.Point(10, 247)
        Me.lbltxt質問事項17.Name = "lbltxt質問事項17"
        Me.lbltxt質問事項17.Text = "質問事項17"
        '
        'txt質問事項17
        '
        Me.txt質問事項17.Name = "txt質問事項17"
        Me.txt質問事項17.Location = New System.Drawing.Point(180, 244)
        Me.txt質問事項17.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項17.Tag = "質問事項17,varchar"
        '
        'lbltxt質問事項18
        '
        Me.lbltxt質問事項18.AutoSize = True
        Me.lbltxt質問事項18.Location = New System.Drawing.Point(490, 247)
        Me.lbltxt質問事項18.Name = "lbltxt質問事項18"
        Me.lbltxt質問事項18.Text = "質問事項18"
        '
        'txt質問事項18
        '
        Me.txt質問事項18.Name = "txt質問事項18"
        Me.txt質問事項18.Location = New System.Drawing.Point(660, 244)
        Me.txt質問事項18.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項18.Tag = "質問事項18,varchar"
        '
        'lbltxt質問事項19
        '
        Me.lbltxt質問事項19.AutoSize = True
        Me.lbltxt質問事項19.Location = New System.Drawing.Point(10, 273)
        Me.lbltxt質問事項19.Name = "lbltxt質問事項19"
        Me.lbltxt質問事項19.Text = "質問事項19"
        '
        'txt質問事項19
        '
        Me.txt質問事項19.Name = "txt質問事項19"
        Me.txt質問事項19.Location = New System.Drawing.Point(180, 270)
        Me.txt質問事項19.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項19.Tag = "質問事項19,varchar"
        '
        'lbltxt質問事項20
        '
        Me.lbltxt質問事項20.AutoSize = True
        Me.lbltxt質問事項20.Location = New System.Drawing.Point(490, 273)
        Me.lbltxt質問事項20.Name = "lbltxt質問事項20"
        Me.lbltxt質問事項20.Text = "質問事項20"
        '
        'txt質問事項20
        '
        Me.txt質問事項20.Name = "txt質問事項20"
        Me.txt質問事項20.Location = New System.Drawing.Point(660, 270)
        Me.txt質問事項20.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項20.Tag = "質問事項20,varchar"
        '
        'lbltxt質問事項21
        '
        Me.lbltxt質問事項21.AutoSize = True
        Me.lbltxt質問事項21.Location = New System.Drawing.Point(10, 299)
        Me.lbltxt質問事項21.Name = "lbltxt質問事項21"
        Me.lbltxt質問事項21.Text = "質問事項21"
        '
        'txt質問事項21
        '
        Me.txt質問事項21.Name = "txt質問事項21"
        Me.txt質問事項21.Location = New System.Drawing.Point(180, 296)
        Me.txt質問事項21.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項21.Tag = "質問事項21,varchar"
        '
        'lbltxt質問事項22
        '
        Me.lbltxt質問事項22.AutoSize = True
        Me.lbltxt質問事項22.Location = New System.Drawing.Point(490, 299)
        Me.lbltxt質問事項22.Name = "lbltxt質問事項22"
        Me.lbltxt質問事項22.Text = "質問事項22"
        '
        'txt質問事項22
        '
        Me.txt質問事項22.Name = "txt質問事項22"
        Me.txt質問事項22.Location = New System.Drawing.Point(660, 296)
        Me.txt質問事項22.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項22.Tag = "質問事項22,varchar"
        '
        'lbltxt質問事項23
        '
        Me.lbltxt質問事項23.AutoSize = True
        Me.lbltxt質問事項23.Location = New System.Drawing.Point(10, 325)
        Me.lbltxt質問事項23.Name = "lbltxt質問事項23"
        Me.lbltxt質問事項23.Text = "質問事項23"
        '
        'txt質問事項23
        '
        Me.txt質問事項23.Name = "txt質問事項23"
        Me.txt質問事項23.Location = New System.Drawing.Point(180, 322)
        Me.txt質問事項23.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項23.Tag = "質問事項23,varchar"
        '
        'lbltxt質問事項24
        '
        Me.lbltxt質問事項24.AutoSize = True
        Me.lbltxt質問事項24.Location = New System.Drawing.Point(490, 325)
        Me.lbltxt質問事項24.Name = "lbltxt質問事項24"
        Me.lbltxt質問事項24.Text = "質問事項24"
        '
        'txt質問事項24
        '
        Me.txt質問事項24.Name = "txt質問事項24"
        Me.txt質問事項24.Location = New System.Drawing.Point(660, 322)
        Me.txt質問事項24.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項24.Tag = "質問事項24,varchar"
        '
        'lbltxt質問事項25
        '
        Me.lbltxt質問事項25.AutoSize = True
        Me.lbltxt質問事項25.Location = New System.Drawing.Point(10, 351)
        Me.lbltxt質問事項25.Name = "lbltxt質問事項25"
        Me.lbltxt質問事項25.Text = "質問事項25"
        '
        'txt質問事項25
        '
        Me.txt質問事項25.Name = "txt質問事項25"
        Me.txt質問事項25.Location = New System.Drawing.Point(180, 348)
        Me.txt質問事項25.Size = New System.Drawing.Size(290, 19)
        Me.txt質問事項25.Tag = "質問事項25,varchar"
        '
        'lbltxt身長
        '
        Me.lbltxt身長.AutoSize = True
        Me.lbltxt身長.Location = New System.Drawing.Point(490, 351)
        Me.lbltxt身長.Name = "lbltxt身長"
        Me.lbltxt身長.Text = "身長"
        '
        'txt身長
        '
        Me.txt身長.Name = "txt身長"
        Me.txt身長.Location = New System.Drawing.Point(660, 348)
        Me.txt身長.Size = New System.Drawing.Size(290, 19)
        Me.txt身長.Tag = "身長,varchar"
        '
        'lbltxt体重
        '
        Me.lbltxt体重.AutoSize = True
        Me.lbltxt体重.Location = New System.Drawing.Point(10, 377)
        Me.lbltxt体重.Name = "lbltxt体重"
        Me.lbltxt体重.Text = "体重"
        '
        'txt体重
        '
        Me.txt体重.Name = "txt体重"
        Me.txt体重.Location = New System.Drawing.Point(180, 374)
        Me.txt体重.Size = New System.Drawing.Size(290, 19)
        Me.txt体重.Tag = "体重,varchar"
        '
        'lbltxtBMI
        '
        Me.lbltxtBMI.AutoSize = True
        Me.lbltxtBMI.Location = New System.Drawing.Point(490, 377)
        Me.lbltxtBMI.Name = "lbltxtBMI"
        Me.lbltxtBMI.Text = "BMI"
        '
        'txtBMI
        '
        Me.txtBMI.Name = "txtBMI"
        Me.txtBMI.Location = New System.Drawing.Point(660, 374)
        Me.txtBMI.Size = New System.Drawing.Size(290, 19)
        Me.txtBMI.Tag = "BMI,varchar"
        '
        'f予防_基本チェックリスト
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
        Me.pnl項目.Controls.Add(Me.lbldate記入日)
        Me.pnl項目.Controls.Add(Me.date記入日)
        Me.pnl項目.Controls.Add(Me.lbltxt希望サービス内容)
        Me.pnl項目.Controls.Add(Me.txt希望サービス内容)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項1)
        Me.pnl項目.Controls.Add(Me.txt質問事項1)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項2)
        Me.pnl項目.Controls.Add(Me.txt質問事項2)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項3)
        Me.pnl項目.Controls.Add(Me.txt質問事項3)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項4)
        Me.pnl項目.Controls.Add(Me.txt質問事項4)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項5)
        Me.pnl項目.Controls.Add(Me.txt質問事項5)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項6)
        Me.pnl項目.Controls.Add(Me.txt質問事項6)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項7)
        Me.pnl項目.Controls.Add(Me.txt質問事項7)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項8)
        Me.pnl項目.Controls.Add(Me.txt質問事項8)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項9)
        Me.pnl項目.Controls.Add(Me.txt質問事項9)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項10)
        Me.pnl項目.Controls.Add(Me.txt質問事項10)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項11)
        Me.pnl項目.Controls.Add(Me.txt質問事項11)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項12)
        Me.pnl項目.Controls.Add(Me.txt質問事項12)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項13)
        Me.pnl項目.Controls.Add(Me.txt質問事項13)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項14)
        Me.pnl項目.Controls.Add(Me.txt質問事項14)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項15)
        Me.pnl項目.Controls.Add(Me.txt質問事項15)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項16)
        Me.pnl項目.Controls.Add(Me.txt質問事項16)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項17)
        Me.pnl項目.Controls.Add(Me.txt質問事項17)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項18)
        Me.pnl項目.Controls.Add(Me.txt質問事項18)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項19)
        Me.pnl項目.Controls.Add(Me.txt質問事項19)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項20)
        Me.pnl項目.Controls.Add(Me.txt質問事項20)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項21)
        Me.pnl項目.Controls.Add(Me.txt質問事項21)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項22)
        Me.pnl項目.Controls.Add(Me.txt質問事項22)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項23)
        Me.pnl項目.Controls.Add(Me.txt質問事項23)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項24)
        Me.pnl項目.Controls.Add(Me.txt質問事項24)
        Me.pnl項目.Controls.Add(Me.lbltxt質問事項25)
        Me.pnl項目.Controls.Add(Me.txt質問事項25)
        Me.pnl項目.Controls.Add(Me.lbltxt身長)
        Me.pnl項目.Controls.Add(Me.txt身長)
        Me.pnl項目.Controls.Add(Me.lbltxt体重)
        Me.pnl項目.Controls.Add(Me.txt体重)
        Me.pnl項目.Controls.Add(Me.lbltxtBMI)
        Me.pnl項目.Controls.Add(Me.txtBMI)
        Me.Name = "f予防_基本チェックリスト"
        Me.Text = "基本チェックリスト"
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
    Friend WithEvents date記入日 As FirstCareV5.MyDate
    Friend WithEvents lbldate記入日 As System.Windows.Forms.Label
    Friend WithEvents txt希望サービス内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt希望サービス内容 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項1 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項2 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項3 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項4 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項5 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項5 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項6 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項6 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項7 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項7 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項8 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項8 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項9 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項9 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項10 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項10 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項11 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項11 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項12 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項12 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項13 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項13 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項14 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項14 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項15 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項15 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項16 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項16 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項17 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項17 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項18 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項18 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項19 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項19 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項20 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項20 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項21 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項21 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項22 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項22 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項23 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項23 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項24 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項24 As System.Windows.Forms.Label
    Friend WithEvents txt質問事項25 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt質問事項25 As System.Windows.Forms.Label
    Friend WithEvents txt身長 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身長 As System.Windows.Forms.Label
    Friend WithEvents txt体重 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt体重 As System.Windows.Forms.Label
    Friend WithEvents txtBMI As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtBMI As System.Windows.Forms.Label
End Class
