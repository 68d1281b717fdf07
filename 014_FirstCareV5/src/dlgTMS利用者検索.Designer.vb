Imports FcTmgProvider

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTMS利用者検索
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpSearch = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn検索 = New System.Windows.Forms.Button()
        Me.生年月日 = New System.Windows.Forms.Label()
        Me.txt名_かな = New System.Windows.Forms.TextBox()
        Me.txt姓_かな = New System.Windows.Forms.TextBox()
        Me.氏名ラベル = New System.Windows.Forms.Label()
        Me.txt名 = New System.Windows.Forms.TextBox()
        Me.txt姓 = New System.Windows.Forms.TextBox()
        Me.grpSeibetus_検索 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpRegist = New System.Windows.Forms.GroupBox()
        Me.lblSex = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnTMS登録 = New System.Windows.Forms.Button()
        Me.lbl年号 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt名_かな_登録 = New System.Windows.Forms.TextBox()
        Me.txt姓_かな_登録 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt名_登録 = New System.Windows.Forms.TextBox()
        Me.txt姓_登録 = New System.Windows.Forms.TextBox()
        Me.grpSeibetus_登録 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1_登録 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2_登録 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtEmail_登録 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt住所1_本人_登録 = New System.Windows.Forms.TextBox()
        Me.txt住所2_本人_登録 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpResult = New System.Windows.Forms.GroupBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.lblNoData = New System.Windows.Forms.Label()
        Me.btn選択 = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.lblErrorMes = New System.Windows.Forms.Label()
        Me.lblYajirushi = New System.Windows.Forms.Label()
        Me.date生年月日 = New FirstCareV5.MyDate()
        Me.zip本人 = New FirstCareV5.cMy郵便番号()
        Me.date生年月日_登録 = New FirstCareV5.MyDate()
        Me.txtTel_登録 = New FirstCareV5.MyTel()
        Me.txtFax_登録 = New FirstCareV5.MyTel()
        Me.txtMobile_登録 = New FirstCareV5.MyTel()
        Me.hist市区町村_本人_登録 = New FirstCareV5.MyHistoryCombo()
        Me.hist都道府県_本人_登録 = New FirstCareV5.MyHistoryCombo()
        Me.zip本人_登録 = New FirstCareV5.cMy郵便番号()
        Me.grpSearch.SuspendLayout()
        Me.grpSeibetus_検索.SuspendLayout()
        Me.grpRegist.SuspendLayout()
        Me.grpSeibetus_登録.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpResult.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.Label10)
        Me.grpSearch.Controls.Add(Me.Label9)
        Me.grpSearch.Controls.Add(Me.btn検索)
        Me.grpSearch.Controls.Add(Me.date生年月日)
        Me.grpSearch.Controls.Add(Me.生年月日)
        Me.grpSearch.Controls.Add(Me.txt名_かな)
        Me.grpSearch.Controls.Add(Me.txt姓_かな)
        Me.grpSearch.Controls.Add(Me.氏名ラベル)
        Me.grpSearch.Controls.Add(Me.txt名)
        Me.grpSearch.Controls.Add(Me.txt姓)
        Me.grpSearch.Controls.Add(Me.grpSeibetus_検索)
        Me.grpSearch.Controls.Add(Me.zip本人)
        Me.grpSearch.Controls.Add(Me.Label3)
        Me.grpSearch.Location = New System.Drawing.Point(12, 44)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(771, 138)
        Me.grpSearch.TabIndex = 181
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "検索項目"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(466, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 201
        Me.Label10.Text = "性別"
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(456, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(174, 24)
        Me.Label9.TabIndex = 200
        Me.Label9.Text = "　　　"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn検索
        '
        Me.btn検索.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn検索.Location = New System.Drawing.Point(352, 97)
        Me.btn検索.Name = "btn検索"
        Me.btn検索.Size = New System.Drawing.Size(67, 24)
        Me.btn検索.TabIndex = 16
        Me.btn検索.Text = "検索"
        '
        '生年月日
        '
        Me.生年月日.AutoSize = True
        Me.生年月日.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.生年月日.Location = New System.Drawing.Point(260, 60)
        Me.生年月日.Name = "生年月日"
        Me.生年月日.Size = New System.Drawing.Size(53, 12)
        Me.生年月日.TabIndex = 182
        Me.生年月日.Text = "生年月日"
        '
        'txt名_かな
        '
        Me.txt名_かな.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt名_かな.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名_かな.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt名_かな.Location = New System.Drawing.Point(146, 34)
        Me.txt名_かな.MaxLength = 12
        Me.txt名_かな.Name = "txt名_かな"
        Me.txt名_かな.Size = New System.Drawing.Size(87, 19)
        Me.txt名_かな.TabIndex = 8
        Me.txt名_かな.Tag = ""
        '
        'txt姓_かな
        '
        Me.txt姓_かな.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt姓_かな.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt姓_かな.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt姓_かな.Location = New System.Drawing.Point(57, 34)
        Me.txt姓_かな.MaxLength = 12
        Me.txt姓_かな.Name = "txt姓_かな"
        Me.txt姓_かな.Size = New System.Drawing.Size(87, 19)
        Me.txt姓_かな.TabIndex = 7
        Me.txt姓_かな.Tag = ""
        '
        '氏名ラベル
        '
        Me.氏名ラベル.AutoSize = True
        Me.氏名ラベル.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.氏名ラベル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.氏名ラベル.Location = New System.Drawing.Point(25, 57)
        Me.氏名ラベル.Name = "氏名ラベル"
        Me.氏名ラベル.Size = New System.Drawing.Size(29, 12)
        Me.氏名ラベル.TabIndex = 184
        Me.氏名ラベル.Text = "氏名"
        '
        'txt名
        '
        Me.txt名.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt名.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt名.Location = New System.Drawing.Point(146, 52)
        Me.txt名.MaxLength = 12
        Me.txt名.Name = "txt名"
        Me.txt名.Size = New System.Drawing.Size(87, 23)
        Me.txt名.TabIndex = 6
        Me.txt名.Tag = ""
        '
        'txt姓
        '
        Me.txt姓.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt姓.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt姓.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt姓.Location = New System.Drawing.Point(57, 52)
        Me.txt姓.MaxLength = 12
        Me.txt姓.Name = "txt姓"
        Me.txt姓.Size = New System.Drawing.Size(87, 23)
        Me.txt姓.TabIndex = 5
        Me.txt姓.Tag = ""
        '
        'grpSeibetus_検索
        '
        Me.grpSeibetus_検索.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpSeibetus_検索.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.grpSeibetus_検索.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.grpSeibetus_検索.Controls.Add(Me.RadioButton1)
        Me.grpSeibetus_検索.Controls.Add(Me.RadioButton2)
        Me.grpSeibetus_検索.ForeColor = System.Drawing.Color.Black
        Me.grpSeibetus_検索.Location = New System.Drawing.Point(500, 47)
        Me.grpSeibetus_検索.Margin = New System.Windows.Forms.Padding(0)
        Me.grpSeibetus_検索.Name = "grpSeibetus_検索"
        Me.grpSeibetus_検索.Padding = New System.Windows.Forms.Padding(0)
        Me.grpSeibetus_検索.Size = New System.Drawing.Size(130, 31)
        Me.grpSeibetus_検索.TabIndex = 181
        Me.grpSeibetus_検索.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(10, 11)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1.TabIndex = 13
        Me.RadioButton1.Tag = ""
        Me.RadioButton1.Text = "男性"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(75, 11)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton2.TabIndex = 14
        Me.RadioButton2.Tag = ""
        Me.RadioButton2.Text = "女性"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(658, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 183
        Me.Label3.Text = "〒"
        '
        'grpRegist
        '
        Me.grpRegist.Controls.Add(Me.lblSex)
        Me.grpRegist.Controls.Add(Me.Label12)
        Me.grpRegist.Controls.Add(Me.Label11)
        Me.grpRegist.Controls.Add(Me.btnTMS登録)
        Me.grpRegist.Controls.Add(Me.lbl年号)
        Me.grpRegist.Controls.Add(Me.date生年月日_登録)
        Me.grpRegist.Controls.Add(Me.Label1)
        Me.grpRegist.Controls.Add(Me.txt名_かな_登録)
        Me.grpRegist.Controls.Add(Me.txt姓_かな_登録)
        Me.grpRegist.Controls.Add(Me.Label2)
        Me.grpRegist.Controls.Add(Me.txt名_登録)
        Me.grpRegist.Controls.Add(Me.txt姓_登録)
        Me.grpRegist.Controls.Add(Me.grpSeibetus_登録)
        Me.grpRegist.Controls.Add(Me.GroupBox2)
        Me.grpRegist.Controls.Add(Me.GroupBox1)
        Me.grpRegist.Location = New System.Drawing.Point(12, 297)
        Me.grpRegist.Name = "grpRegist"
        Me.grpRegist.Size = New System.Drawing.Size(771, 291)
        Me.grpRegist.TabIndex = 182
        Me.grpRegist.TabStop = False
        Me.grpRegist.Text = "登録項目"
        '
        'lblSex
        '
        Me.lblSex.BackColor = System.Drawing.SystemColors.HotTrack
        Me.lblSex.Font = New System.Drawing.Font("游ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSex.ForeColor = System.Drawing.Color.White
        Me.lblSex.Location = New System.Drawing.Point(501, 15)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(42, 36)
        Me.lblSex.TabIndex = 197
        Me.lblSex.Text = "男"
        Me.lblSex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoEllipsis = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(470, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 24)
        Me.Label12.TabIndex = 203
        Me.Label12.Text = "　　　"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(466, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 202
        Me.Label11.Text = "性別"
        '
        'btnTMS登録
        '
        Me.btnTMS登録.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTMS登録.Location = New System.Drawing.Point(352, 255)
        Me.btnTMS登録.Name = "btnTMS登録"
        Me.btnTMS登録.Size = New System.Drawing.Size(67, 24)
        Me.btnTMS登録.TabIndex = 50
        Me.btnTMS登録.Text = "登録"
        '
        'lbl年号
        '
        Me.lbl年号.BackColor = System.Drawing.Color.DarkGreen
        Me.lbl年号.Font = New System.Drawing.Font("HGP明朝E", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年号.ForeColor = System.Drawing.Color.White
        Me.lbl年号.Location = New System.Drawing.Point(317, 18)
        Me.lbl年号.Name = "lbl年号"
        Me.lbl年号.Size = New System.Drawing.Size(57, 36)
        Me.lbl年号.TabIndex = 189
        Me.lbl年号.Text = "昭和"
        Me.lbl年号.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(260, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "生年月日"
        '
        'txt名_かな_登録
        '
        Me.txt名_かな_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt名_かな_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名_かな_登録.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt名_かな_登録.Location = New System.Drawing.Point(146, 34)
        Me.txt名_かな_登録.MaxLength = 12
        Me.txt名_かな_登録.Name = "txt名_かな_登録"
        Me.txt名_かな_登録.Size = New System.Drawing.Size(87, 19)
        Me.txt名_かな_登録.TabIndex = 20
        Me.txt名_かな_登録.Tag = ""
        '
        'txt姓_かな_登録
        '
        Me.txt姓_かな_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt姓_かな_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt姓_かな_登録.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt姓_かな_登録.Location = New System.Drawing.Point(57, 34)
        Me.txt姓_かな_登録.MaxLength = 12
        Me.txt姓_かな_登録.Name = "txt姓_かな_登録"
        Me.txt姓_かな_登録.Size = New System.Drawing.Size(87, 19)
        Me.txt姓_かな_登録.TabIndex = 18
        Me.txt姓_かな_登録.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "氏名"
        '
        'txt名_登録
        '
        Me.txt名_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt名_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt名_登録.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt名_登録.Location = New System.Drawing.Point(146, 52)
        Me.txt名_登録.MaxLength = 12
        Me.txt名_登録.Name = "txt名_登録"
        Me.txt名_登録.Size = New System.Drawing.Size(87, 23)
        Me.txt名_登録.TabIndex = 21
        Me.txt名_登録.Tag = ""
        '
        'txt姓_登録
        '
        Me.txt姓_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt姓_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt姓_登録.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt姓_登録.Location = New System.Drawing.Point(57, 52)
        Me.txt姓_登録.MaxLength = 12
        Me.txt姓_登録.Name = "txt姓_登録"
        Me.txt姓_登録.Size = New System.Drawing.Size(87, 23)
        Me.txt姓_登録.TabIndex = 19
        Me.txt姓_登録.Tag = ""
        '
        'grpSeibetus_登録
        '
        Me.grpSeibetus_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.grpSeibetus_登録.Controls.Add(Me.RadioButton1_登録)
        Me.grpSeibetus_登録.Controls.Add(Me.RadioButton2_登録)
        Me.grpSeibetus_登録.ForeColor = System.Drawing.Color.Black
        Me.grpSeibetus_登録.Location = New System.Drawing.Point(500, 47)
        Me.grpSeibetus_登録.Name = "grpSeibetus_登録"
        Me.grpSeibetus_登録.Size = New System.Drawing.Size(130, 31)
        Me.grpSeibetus_登録.TabIndex = 181
        Me.grpSeibetus_登録.TabStop = False
        '
        'RadioButton1_登録
        '
        Me.RadioButton1_登録.AutoSize = True
        Me.RadioButton1_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.RadioButton1_登録.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1_登録.Location = New System.Drawing.Point(10, 11)
        Me.RadioButton1_登録.Name = "RadioButton1_登録"
        Me.RadioButton1_登録.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton1_登録.TabIndex = 24
        Me.RadioButton1_登録.TabStop = True
        Me.RadioButton1_登録.Tag = ""
        Me.RadioButton1_登録.Text = "男性"
        Me.RadioButton1_登録.UseVisualStyleBackColor = False
        '
        'RadioButton2_登録
        '
        Me.RadioButton2_登録.AutoSize = True
        Me.RadioButton2_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.RadioButton2_登録.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2_登録.Location = New System.Drawing.Point(75, 11)
        Me.RadioButton2_登録.Name = "RadioButton2_登録"
        Me.RadioButton2_登録.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton2_登録.TabIndex = 25
        Me.RadioButton2_登録.TabStop = True
        Me.RadioButton2_登録.Tag = ""
        Me.RadioButton2_登録.Text = "女性"
        Me.RadioButton2_登録.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtEmail_登録)
        Me.GroupBox2.Controls.Add(Me.txtTel_登録)
        Me.GroupBox2.Controls.Add(Me.txtFax_登録)
        Me.GroupBox2.Controls.Add(Me.txtMobile_登録)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(18, 184)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(734, 62)
        Me.GroupBox2.TabIndex = 198
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "連絡先"
        '
        'txtEmail_登録
        '
        Me.txtEmail_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEmail_登録.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEmail_登録.Location = New System.Drawing.Point(485, 23)
        Me.txtEmail_登録.MaxLength = 100
        Me.txtEmail_登録.Name = "txtEmail_登録"
        Me.txtEmail_登録.Size = New System.Drawing.Size(239, 20)
        Me.txtEmail_登録.TabIndex = 45
        Me.txtEmail_登録.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 12)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "TEL"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(146, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 12)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "携帯TEL"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(444, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 12)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "E-Mail"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(305, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 12)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "FAX"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.hist市区町村_本人_登録)
        Me.GroupBox1.Controls.Add(Me.txt住所1_本人_登録)
        Me.GroupBox1.Controls.Add(Me.hist都道府県_本人_登録)
        Me.GroupBox1.Controls.Add(Me.txt住所2_本人_登録)
        Me.GroupBox1.Controls.Add(Me.zip本人_登録)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(18, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(734, 80)
        Me.GroupBox1.TabIndex = 194
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "本人住所"
        '
        'txt住所1_本人_登録
        '
        Me.txt住所1_本人_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt住所1_本人_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所1_本人_登録.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所1_本人_登録.Location = New System.Drawing.Point(337, 22)
        Me.txt住所1_本人_登録.MaxLength = 25
        Me.txt住所1_本人_登録.Name = "txt住所1_本人_登録"
        Me.txt住所1_本人_登録.Size = New System.Drawing.Size(314, 20)
        Me.txt住所1_本人_登録.TabIndex = 34
        Me.txt住所1_本人_登録.Tag = ""
        '
        'txt住所2_本人_登録
        '
        Me.txt住所2_本人_登録.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所2_本人_登録.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所2_本人_登録.Location = New System.Drawing.Point(337, 44)
        Me.txt住所2_本人_登録.MaxLength = 25
        Me.txt住所2_本人_登録.Name = "txt住所2_本人_登録"
        Me.txt住所2_本人_登録.Size = New System.Drawing.Size(314, 20)
        Me.txt住所2_本人_登録.TabIndex = 35
        Me.txt住所2_本人_登録.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 194
        Me.Label4.Text = "〒"
        '
        'grpResult
        '
        Me.grpResult.Controls.Add(Me.btnCopy)
        Me.grpResult.Controls.Add(Me.lblNoData)
        Me.grpResult.Controls.Add(Me.btn選択)
        Me.grpResult.Controls.Add(Me.dgv)
        Me.grpResult.Location = New System.Drawing.Point(12, 241)
        Me.grpResult.Name = "grpResult"
        Me.grpResult.Size = New System.Drawing.Size(771, 193)
        Me.grpResult.TabIndex = 183
        Me.grpResult.TabStop = False
        Me.grpResult.Text = "検索結果"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCopy.Location = New System.Drawing.Point(340, 107)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(93, 24)
        Me.btnCopy.TabIndex = 17
        Me.btnCopy.Text = "新規登録する"
        '
        'lblNoData
        '
        Me.lblNoData.AutoEllipsis = True
        Me.lblNoData.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNoData.ForeColor = System.Drawing.Color.Red
        Me.lblNoData.Location = New System.Drawing.Point(31, 53)
        Me.lblNoData.Name = "lblNoData"
        Me.lblNoData.Size = New System.Drawing.Size(711, 39)
        Me.lblNoData.TabIndex = 186
        Me.lblNoData.Text = "該当する利用者は登録されていません。"
        Me.lblNoData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn選択
        '
        Me.btn選択.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn選択.Location = New System.Drawing.Point(352, 150)
        Me.btn選択.Name = "btn選択"
        Me.btn選択.Size = New System.Drawing.Size(67, 24)
        Me.btn選択.TabIndex = 182
        Me.btn選択.Text = "選択"
        '
        'dgv
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(0, 18)
        Me.dgv.Name = "dgv"
        Me.dgv.RowTemplate.Height = 21
        Me.dgv.Size = New System.Drawing.Size(771, 113)
        Me.dgv.TabIndex = 180
        Me.dgv.TabStop = False
        '
        'btn閉じる
        '
        Me.btn閉じる.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn閉じる.Location = New System.Drawing.Point(364, 640)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(67, 24)
        Me.btn閉じる.TabIndex = 60
        Me.btn閉じる.TabStop = False
        Me.btn閉じる.Text = "閉じる"
        '
        'lblErrorMes
        '
        Me.lblErrorMes.AutoEllipsis = True
        Me.lblErrorMes.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrorMes.ForeColor = System.Drawing.Color.Red
        Me.lblErrorMes.Location = New System.Drawing.Point(16, 3)
        Me.lblErrorMes.Name = "lblErrorMes"
        Me.lblErrorMes.Size = New System.Drawing.Size(736, 39)
        Me.lblErrorMes.TabIndex = 185
        Me.lblErrorMes.Text = "エラーです。"
        Me.lblErrorMes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYajirushi
        '
        Me.lblYajirushi.AutoEllipsis = True
        Me.lblYajirushi.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYajirushi.ForeColor = System.Drawing.Color.Black
        Me.lblYajirushi.Location = New System.Drawing.Point(283, 171)
        Me.lblYajirushi.Name = "lblYajirushi"
        Me.lblYajirushi.Size = New System.Drawing.Size(233, 150)
        Me.lblYajirushi.TabIndex = 199
        Me.lblYajirushi.Text = "↓"
        Me.lblYajirushi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'date生年月日
        '
        Me.date生年月日._MyIsReadOnly = False
        Me.date生年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date生年月日._MyIsボタン表示 = True
        Me.date生年月日._My日付 = New Date(CType(0, Long))
        Me.date生年月日.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.date生年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date生年月日.Location = New System.Drawing.Point(317, 56)
        Me.date生年月日.Name = "date生年月日"
        Me.date生年月日.Size = New System.Drawing.Size(122, 19)
        Me.date生年月日.TabIndex = 12
        Me.date生年月日.Tag = ""
        '
        'zip本人
        '
        Me.zip本人._My郵便番号 = ""
        Me.zip本人._p入力_住所 = Nothing
        Me.zip本人._p入力_市区町村 = Nothing
        Me.zip本人._p入力_都道府県 = Nothing
        Me.zip本人.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.zip本人.is郵便番号住所取得可能 = False
        Me.zip本人.Location = New System.Drawing.Point(673, 56)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Size = New System.Drawing.Size(63, 20)
        Me.zip本人.TabIndex = 15
        Me.zip本人.Tag = ""
        '
        'date生年月日_登録
        '
        Me.date生年月日_登録._MyIsReadOnly = False
        Me.date生年月日_登録._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date生年月日_登録._MyIsボタン表示 = True
        Me.date生年月日_登録._My日付 = New Date(CType(0, Long))
        Me.date生年月日_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.date生年月日_登録.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date生年月日_登録.Location = New System.Drawing.Point(317, 56)
        Me.date生年月日_登録.Name = "date生年月日_登録"
        Me.date生年月日_登録.Size = New System.Drawing.Size(122, 19)
        Me.date生年月日_登録.TabIndex = 23
        Me.date生年月日_登録.Tag = ""
        '
        'txtTel_登録
        '
        Me.txtTel_登録._My電話番号 = ""
        Me.txtTel_登録.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_登録.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_登録.Location = New System.Drawing.Point(39, 23)
        Me.txtTel_登録.Name = "txtTel_登録"
        Me.txtTel_登録.Size = New System.Drawing.Size(85, 23)
        Me.txtTel_登録.TabIndex = 41
        Me.txtTel_登録.Tag = ""
        '
        'txtFax_登録
        '
        Me.txtFax_登録._My電話番号 = ""
        Me.txtFax_登録.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFax_登録.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFax_登録.Location = New System.Drawing.Point(335, 23)
        Me.txtFax_登録.Name = "txtFax_登録"
        Me.txtFax_登録.Size = New System.Drawing.Size(85, 23)
        Me.txtFax_登録.TabIndex = 43
        Me.txtFax_登録.Tag = ""
        '
        'txtMobile_登録
        '
        Me.txtMobile_登録._My電話番号 = ""
        Me.txtMobile_登録.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMobile_登録.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMobile_登録.Location = New System.Drawing.Point(197, 23)
        Me.txtMobile_登録.Name = "txtMobile_登録"
        Me.txtMobile_登録.Size = New System.Drawing.Size(85, 21)
        Me.txtMobile_登録.TabIndex = 42
        Me.txtMobile_登録.Tag = ""
        '
        'hist市区町村_本人_登録
        '
        Me.hist市区町村_本人_登録._MyMax漢字文字数 = 0
        Me.hist市区町村_本人_登録._Myかな漢字モード = True
        Me.hist市区町村_本人_登録._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist市区町村_本人_登録._Myツールチップ = Nothing
        Me.hist市区町村_本人_登録._Myデータ取得または設定 = ""
        Me.hist市区町村_本人_登録._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村_本人_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.hist市区町村_本人_登録.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist市区町村_本人_登録.Location = New System.Drawing.Point(194, 23)
        Me.hist市区町村_本人_登録.Name = "hist市区町村_本人_登録"
        Me.hist市区町村_本人_登録.Size = New System.Drawing.Size(137, 20)
        Me.hist市区町村_本人_登録.TabIndex = 33
        Me.hist市区町村_本人_登録.Tag = ""
        '
        'hist都道府県_本人_登録
        '
        Me.hist都道府県_本人_登録._MyMax漢字文字数 = 0
        Me.hist都道府県_本人_登録._Myかな漢字モード = True
        Me.hist都道府県_本人_登録._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist都道府県_本人_登録._Myツールチップ = Nothing
        Me.hist都道府県_本人_登録._Myデータ取得または設定 = ""
        Me.hist都道府県_本人_登録._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県_本人_登録.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.hist都道府県_本人_登録.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist都道府県_本人_登録.Location = New System.Drawing.Point(105, 22)
        Me.hist都道府県_本人_登録.Name = "hist都道府県_本人_登録"
        Me.hist都道府県_本人_登録.Size = New System.Drawing.Size(86, 20)
        Me.hist都道府県_本人_登録.TabIndex = 32
        Me.hist都道府県_本人_登録.Tag = ""
        '
        'zip本人_登録
        '
        Me.zip本人_登録._My郵便番号 = ""
        Me.zip本人_登録._p入力_住所 = Nothing
        Me.zip本人_登録._p入力_市区町村 = Nothing
        Me.zip本人_登録._p入力_都道府県 = Nothing
        Me.zip本人_登録.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.zip本人_登録.is郵便番号住所取得可能 = False
        Me.zip本人_登録.Location = New System.Drawing.Point(39, 23)
        Me.zip本人_登録.Name = "zip本人_登録"
        Me.zip本人_登録.Size = New System.Drawing.Size(63, 20)
        Me.zip本人_登録.TabIndex = 31
        Me.zip本人_登録.Tag = ""
        '
        'dlgTMS利用者検索
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(795, 672)
        Me.Controls.Add(Me.lblErrorMes)
        Me.Controls.Add(Me.btn閉じる)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.grpRegist)
        Me.Controls.Add(Me.grpResult)
        Me.Controls.Add(Me.lblYajirushi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTMS利用者検索"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TMS上の利用者を検索"
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpSeibetus_検索.ResumeLayout(False)
        Me.grpSeibetus_検索.PerformLayout()
        Me.grpRegist.ResumeLayout(False)
        Me.grpRegist.PerformLayout()
        Me.grpSeibetus_登録.ResumeLayout(False)
        Me.grpSeibetus_登録.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpResult.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents btn検索 As System.Windows.Forms.Button
    Friend WithEvents date生年月日 As FirstCareV5.MyDate
    Friend WithEvents 生年月日 As System.Windows.Forms.Label
    Friend WithEvents txt名_かな As System.Windows.Forms.TextBox
    Friend WithEvents txt姓_かな As System.Windows.Forms.TextBox
    Friend WithEvents 氏名ラベル As Label
    Friend WithEvents txt名 As System.Windows.Forms.TextBox
    Friend WithEvents txt姓 As System.Windows.Forms.TextBox
    Friend WithEvents grpSeibetus_検索 As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents zip本人 As FirstCareV5.cMy郵便番号
    Friend WithEvents Label3 As Label
    Friend WithEvents grpRegist As GroupBox
    Friend WithEvents date生年月日_登録 As FirstCareV5.MyDate
    Friend WithEvents Label1 As Label
    Friend WithEvents txt名_かな_登録 As TextBox
    Friend WithEvents txt姓_かな_登録 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt名_登録 As TextBox
    Friend WithEvents txt姓_登録 As TextBox
    Friend WithEvents grpSeibetus_登録 As GroupBox
    Friend WithEvents RadioButton1_登録 As RadioButton
    Friend WithEvents RadioButton2_登録 As RadioButton
    Friend WithEvents lbl年号 As System.Windows.Forms.Label
    Friend WithEvents grpResult As GroupBox
    Friend WithEvents btn選択 As Button
    Friend WithEvents dgv As DataGridView
    Friend WithEvents btn閉じる As Button
    Friend WithEvents btnTMS登録 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents hist市区町村_本人_登録 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所1_本人_登録 As System.Windows.Forms.TextBox
    Friend WithEvents hist都道府県_本人_登録 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所2_本人_登録 As System.Windows.Forms.TextBox
    Friend WithEvents zip本人_登録 As FirstCareV5.cMy郵便番号
    Friend WithEvents Label4 As Label
    Friend WithEvents lblErrorMes As System.Windows.Forms.Label
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents lblNoData As System.Windows.Forms.Label
    Friend WithEvents lblYajirushi As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTel_登録 As FirstCareV5.MyTel
    Friend WithEvents txtFax_登録 As FirstCareV5.MyTel
    Friend WithEvents txtMobile_登録 As FirstCareV5.MyTel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEmail_登録 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
