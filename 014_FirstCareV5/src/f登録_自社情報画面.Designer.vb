<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_自社情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.grp利用可能介護保険サービス = New System.Windows.Forms.GroupBox()
        Me.cmb事業所79 = New System.Windows.Forms.ComboBox()
        Me.lbl79_複合型サービス_短期利用 = New System.Windows.Forms.Label()
        Me.cmb事業所69 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所68 = New System.Windows.Forms.ComboBox()
        Me.lbl69_介護予防小規模多機能_短期利用 = New System.Windows.Forms.Label()
        Me.lbl68_小規模多機能_短期利用 = New System.Windows.Forms.Label()
        Me.cmb事業所76 = New System.Windows.Forms.ComboBox()
        Me.lbl定期巡回 = New System.Windows.Forms.Label()
        Me.cmb事業所78 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所77 = New System.Windows.Forms.ComboBox()
        Me.lbl78_地域密着型通所介護 = New System.Windows.Forms.Label()
        Me.lbl77_複合型サービス = New System.Windows.Forms.Label()
        Me.txtフォーカス逃すためのダミー = New System.Windows.Forms.TextBox()
        Me.cmb事業所75 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所73 = New System.Windows.Forms.ComboBox()
        Me.lbl75_介護予防小規模多機能 = New System.Windows.Forms.Label()
        Me.lbl73_小規模多機能 = New System.Windows.Forms.Label()
        Me.cmb事業所99 = New System.Windows.Forms.ComboBox()
        Me.lbl99_保険外サービス = New System.Windows.Forms.Label()
        Me.cmb事業所74 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所34 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所67 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所66 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所65 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所64 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所63 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所62 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所61 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所46 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所72 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所71 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所31 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所17 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所16 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所15 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所14 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所13 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所12 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所11 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所43 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl46_介護予防支援 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lbl43_居宅介護支援 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbサービス提供票印刷用事業所名称 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmb事業所A8 = New System.Windows.Forms.ComboBox()
        Me.lblA8_通所型サービス独自定額 = New System.Windows.Forms.Label()
        Me.cmb事業所A7 = New System.Windows.Forms.ComboBox()
        Me.lblA7_通所型サービス独自定率 = New System.Windows.Forms.Label()
        Me.cmb事業所A4 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所A3 = New System.Windows.Forms.ComboBox()
        Me.lblA4_訪問型サービス独自定額 = New System.Windows.Forms.Label()
        Me.lblA3_訪問型サービス独自定率 = New System.Windows.Forms.Label()
        Me.cmb事業所A2 = New System.Windows.Forms.ComboBox()
        Me.lblA2_訪問型サービス独自 = New System.Windows.Forms.Label()
        Me.cmb事業所A6 = New System.Windows.Forms.ComboBox()
        Me.lblA6通所型サービス独自 = New System.Windows.Forms.Label()
        Me.cmb事業所AF = New System.Windows.Forms.ComboBox()
        Me.lblAF_介護予防ケアマネジメント = New System.Windows.Forms.Label()
        Me.cmb事業所A1 = New System.Windows.Forms.ComboBox()
        Me.lblA1_訪問型サービスみなし = New System.Windows.Forms.Label()
        Me.cmb事業所A5 = New System.Windows.Forms.ComboBox()
        Me.lblA5通所型サービスみなし = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.住所 = New System.Windows.Forms.GroupBox()
        Me.MyTel3 = New FirstCareV5.MyTel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt住所１_本人 = New System.Windows.Forms.TextBox()
        Me.MyTel1 = New FirstCareV5.MyTel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.hist市区町村_本人 = New FirstCareV5.MyHistoryCombo()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.hist都道府県_本人 = New FirstCareV5.MyHistoryCombo()
        Me.zip施設住所 = New FirstCareV5.MyYubin()
        Me.txt住所2_本人 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chk自動引落しを行う = New System.Windows.Forms.CheckBox()
        Me.grp口座振替情報 = New System.Windows.Forms.GroupBox()
        Me.grp汎用_集金代行業者 = New System.Windows.Forms.GroupBox()
        Me.cmb集金代行業者_汎用_新規コード = New System.Windows.Forms.ComboBox()
        Me.cmb集金代行業者_汎用_コード区分 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txt集金代行業者_汎用_顧客番号14桁 = New System.Windows.Forms.TextBox()
        Me.lbl集金代行業者_汎用_顧客番号14桁 = New System.Windows.Forms.Label()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.zBase振替日 = New System.Windows.Forms.Panel()
        Me.MyNumeric1 = New FirstCareV5.MyNumeric()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.RadioButton221 = New System.Windows.Forms.RadioButton()
        Me.RadioButton222 = New System.Windows.Forms.RadioButton()
        Me.cmb集金代行会社 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txt委託者名_下 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmb預金科目 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.histCombo支店名 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo3 = New FirstCareV5.MyHistoryCombo()
        Me.histCombo銀行名 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txt委託者名_上 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grp利用可能介護保険サービス.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.住所.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grp口座振替情報.SuspendLayout()
        Me.grp汎用_集金代行業者.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.zBase振替日.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(12, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 12)
        Me.Label30.TabIndex = 200
        Me.Label30.Text = "請求書備考"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox2.Location = New System.Drawing.Point(16, 40)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(300, 74)
        Me.TextBox2.TabIndex = 199
        Me.TextBox2.Tag = "請求_請求書備考,varchar,400"
        '
        'grp利用可能介護保険サービス
        '
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所79)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl79_複合型サービス_短期利用)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所69)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所68)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl69_介護予防小規模多機能_短期利用)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl68_小規模多機能_短期利用)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所76)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl定期巡回)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所78)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所77)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl78_地域密着型通所介護)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl77_複合型サービス)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.txtフォーカス逃すためのダミー)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所75)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所73)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl75_介護予防小規模多機能)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl73_小規模多機能)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所99)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl99_保険外サービス)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所74)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所34)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所67)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所66)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所65)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所64)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所63)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所62)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所61)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所46)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所72)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所71)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所31)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所17)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所16)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所15)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所14)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所13)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所12)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所11)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.cmb事業所43)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label12)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label14)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label15)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label16)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label18)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label10)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label11)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label9)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label8)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label7)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label22)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label6)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl46_介護予防支援)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label5)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label4)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label3)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label2)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label1)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label24)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.lbl43_居宅介護支援)
        Me.grp利用可能介護保険サービス.Controls.Add(Me.Label21)
        Me.grp利用可能介護保険サービス.Location = New System.Drawing.Point(6, 3)
        Me.grp利用可能介護保険サービス.Name = "grp利用可能介護保険サービス"
        Me.grp利用可能介護保険サービス.Size = New System.Drawing.Size(905, 323)
        Me.grp利用可能介護保険サービス.TabIndex = 202
        Me.grp利用可能介護保険サービス.TabStop = False
        Me.grp利用可能介護保険サービス.Text = "利用可能介護保険サービス"
        '
        'cmb事業所79
        '
        Me.cmb事業所79.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所79.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所79.FormattingEnabled = True
        Me.cmb事業所79.Location = New System.Drawing.Point(111, 319)
        Me.cmb事業所79.Name = "cmb事業所79"
        Me.cmb事業所79.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所79.TabIndex = 280
        Me.cmb事業所79.Tag = "自己_PK_事業所_79,varchar,16"
        '
        'lbl79_複合型サービス_短期利用
        '
        Me.lbl79_複合型サービス_短期利用.AutoSize = True
        Me.lbl79_複合型サービス_短期利用.Location = New System.Drawing.Point(6, 322)
        Me.lbl79_複合型サービス_短期利用.Name = "lbl79_複合型サービス_短期利用"
        Me.lbl79_複合型サービス_短期利用.Size = New System.Drawing.Size(135, 12)
        Me.lbl79_複合型サービス_短期利用.TabIndex = 279
        Me.lbl79_複合型サービス_短期利用.Text = "79.看護小規模(短期利用)"
        '
        'cmb事業所69
        '
        Me.cmb事業所69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所69.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所69.FormattingEnabled = True
        Me.cmb事業所69.Location = New System.Drawing.Point(685, 13)
        Me.cmb事業所69.Name = "cmb事業所69"
        Me.cmb事業所69.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所69.TabIndex = 278
        Me.cmb事業所69.Tag = "自己_PK_事業所_69,varchar,16"
        '
        'cmb事業所68
        '
        Me.cmb事業所68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所68.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所68.FormattingEnabled = True
        Me.cmb事業所68.Location = New System.Drawing.Point(217, 13)
        Me.cmb事業所68.Name = "cmb事業所68"
        Me.cmb事業所68.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所68.TabIndex = 277
        Me.cmb事業所68.Tag = "自己_PK_事業所_68,varchar,16"
        '
        'lbl69_介護予防小規模多機能_短期利用
        '
        Me.lbl69_介護予防小規模多機能_短期利用.AutoSize = True
        Me.lbl69_介護予防小規模多機能_短期利用.Location = New System.Drawing.Point(526, 16)
        Me.lbl69_介護予防小規模多機能_短期利用.Name = "lbl69_介護予防小規模多機能_短期利用"
        Me.lbl69_介護予防小規模多機能_短期利用.Size = New System.Drawing.Size(159, 12)
        Me.lbl69_介護予防小規模多機能_短期利用.TabIndex = 276
        Me.lbl69_介護予防小規模多機能_短期利用.Text = "69.介護予防小規模(短期利用)"
        '
        'lbl68_小規模多機能_短期利用
        '
        Me.lbl68_小規模多機能_短期利用.AutoSize = True
        Me.lbl68_小規模多機能_短期利用.Location = New System.Drawing.Point(112, 16)
        Me.lbl68_小規模多機能_短期利用.Name = "lbl68_小規模多機能_短期利用"
        Me.lbl68_小規模多機能_短期利用.Size = New System.Drawing.Size(111, 12)
        Me.lbl68_小規模多機能_短期利用.TabIndex = 275
        Me.lbl68_小規模多機能_短期利用.Text = "68.小規模(短期利用)"
        '
        'cmb事業所76
        '
        Me.cmb事業所76.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所76.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所76.FormattingEnabled = True
        Me.cmb事業所76.Location = New System.Drawing.Point(111, 231)
        Me.cmb事業所76.Name = "cmb事業所76"
        Me.cmb事業所76.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所76.TabIndex = 274
        Me.cmb事業所76.Tag = "自己_PK_事業所_76,varchar,16"
        '
        'lbl定期巡回
        '
        Me.lbl定期巡回.AutoSize = True
        Me.lbl定期巡回.Location = New System.Drawing.Point(6, 234)
        Me.lbl定期巡回.Name = "lbl定期巡回"
        Me.lbl定期巡回.Size = New System.Drawing.Size(67, 12)
        Me.lbl定期巡回.TabIndex = 273
        Me.lbl定期巡回.Text = "76.定期巡回"
        '
        'cmb事業所78
        '
        Me.cmb事業所78.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所78.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所78.FormattingEnabled = True
        Me.cmb事業所78.Location = New System.Drawing.Point(579, 277)
        Me.cmb事業所78.Name = "cmb事業所78"
        Me.cmb事業所78.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所78.TabIndex = 272
        Me.cmb事業所78.Tag = "自己_PK_事業所_78,varchar,16"
        '
        'cmb事業所77
        '
        Me.cmb事業所77.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所77.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所77.FormattingEnabled = True
        Me.cmb事業所77.Location = New System.Drawing.Point(111, 298)
        Me.cmb事業所77.Name = "cmb事業所77"
        Me.cmb事業所77.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所77.TabIndex = 272
        Me.cmb事業所77.Tag = "自己_PK_事業所_77,varchar,16"
        '
        'lbl78_地域密着型通所介護
        '
        Me.lbl78_地域密着型通所介護.AutoSize = True
        Me.lbl78_地域密着型通所介護.Location = New System.Drawing.Point(420, 281)
        Me.lbl78_地域密着型通所介護.Name = "lbl78_地域密着型通所介護"
        Me.lbl78_地域密着型通所介護.Size = New System.Drawing.Size(127, 12)
        Me.lbl78_地域密着型通所介護.TabIndex = 271
        Me.lbl78_地域密着型通所介護.Text = "78.地域密着型通所介護"
        '
        'lbl77_複合型サービス
        '
        Me.lbl77_複合型サービス.AutoSize = True
        Me.lbl77_複合型サービス.Location = New System.Drawing.Point(6, 301)
        Me.lbl77_複合型サービス.Name = "lbl77_複合型サービス"
        Me.lbl77_複合型サービス.Size = New System.Drawing.Size(115, 12)
        Me.lbl77_複合型サービス.TabIndex = 271
        Me.lbl77_複合型サービス.Text = "77.看護小規模多機能"
        '
        'txtフォーカス逃すためのダミー
        '
        Me.txtフォーカス逃すためのダミー.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtフォーカス逃すためのダミー.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtフォーカス逃すためのダミー.Location = New System.Drawing.Point(941, 16)
        Me.txtフォーカス逃すためのダミー.Name = "txtフォーカス逃すためのダミー"
        Me.txtフォーカス逃すためのダミー.Size = New System.Drawing.Size(20, 20)
        Me.txtフォーカス逃すためのダミー.TabIndex = 0
        Me.txtフォーカス逃すためのダミー.Tag = ""
        '
        'cmb事業所75
        '
        Me.cmb事業所75.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所75.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所75.FormattingEnabled = True
        Me.cmb事業所75.Location = New System.Drawing.Point(579, 275)
        Me.cmb事業所75.Name = "cmb事業所75"
        Me.cmb事業所75.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所75.TabIndex = 270
        Me.cmb事業所75.Tag = "自己_PK_事業所_75,varchar,16"
        '
        'cmb事業所73
        '
        Me.cmb事業所73.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所73.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所73.FormattingEnabled = True
        Me.cmb事業所73.Location = New System.Drawing.Point(111, 275)
        Me.cmb事業所73.Name = "cmb事業所73"
        Me.cmb事業所73.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所73.TabIndex = 269
        Me.cmb事業所73.Tag = "自己_PK_事業所_73,varchar,16"
        '
        'lbl75_介護予防小規模多機能
        '
        Me.lbl75_介護予防小規模多機能.AutoSize = True
        Me.lbl75_介護予防小規模多機能.Location = New System.Drawing.Point(420, 278)
        Me.lbl75_介護予防小規模多機能.Name = "lbl75_介護予防小規模多機能"
        Me.lbl75_介護予防小規模多機能.Size = New System.Drawing.Size(139, 12)
        Me.lbl75_介護予防小規模多機能.TabIndex = 268
        Me.lbl75_介護予防小規模多機能.Text = "75.介護予防小規模多機能"
        '
        'lbl73_小規模多機能
        '
        Me.lbl73_小規模多機能.AutoSize = True
        Me.lbl73_小規模多機能.Location = New System.Drawing.Point(6, 278)
        Me.lbl73_小規模多機能.Name = "lbl73_小規模多機能"
        Me.lbl73_小規模多機能.Size = New System.Drawing.Size(91, 12)
        Me.lbl73_小規模多機能.TabIndex = 267
        Me.lbl73_小規模多機能.Text = "73.小規模多機能"
        '
        'cmb事業所99
        '
        Me.cmb事業所99.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所99.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所99.FormattingEnabled = True
        Me.cmb事業所99.Location = New System.Drawing.Point(579, 300)
        Me.cmb事業所99.Name = "cmb事業所99"
        Me.cmb事業所99.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所99.TabIndex = 266
        Me.cmb事業所99.Tag = "自己_PK_事業所_99,varchar,16"
        '
        'lbl99_保険外サービス
        '
        Me.lbl99_保険外サービス.AutoSize = True
        Me.lbl99_保険外サービス.Location = New System.Drawing.Point(480, 303)
        Me.lbl99_保険外サービス.Name = "lbl99_保険外サービス"
        Me.lbl99_保険外サービス.Size = New System.Drawing.Size(78, 12)
        Me.lbl99_保険外サービス.TabIndex = 265
        Me.lbl99_保険外サービス.Text = "保険外サービス"
        '
        'cmb事業所74
        '
        Me.cmb事業所74.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所74.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所74.FormattingEnabled = True
        Me.cmb事業所74.Location = New System.Drawing.Point(579, 253)
        Me.cmb事業所74.Name = "cmb事業所74"
        Me.cmb事業所74.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所74.TabIndex = 264
        Me.cmb事業所74.Tag = "自己_PK_事業所_74,varchar,16"
        '
        'cmb事業所34
        '
        Me.cmb事業所34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所34.FormattingEnabled = True
        Me.cmb事業所34.Location = New System.Drawing.Point(579, 209)
        Me.cmb事業所34.Name = "cmb事業所34"
        Me.cmb事業所34.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所34.TabIndex = 263
        Me.cmb事業所34.Tag = "自己_PK_事業所_34,varchar,16"
        '
        'cmb事業所67
        '
        Me.cmb事業所67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所67.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所67.FormattingEnabled = True
        Me.cmb事業所67.Location = New System.Drawing.Point(579, 187)
        Me.cmb事業所67.Name = "cmb事業所67"
        Me.cmb事業所67.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所67.TabIndex = 262
        Me.cmb事業所67.Tag = "自己_PK_事業所_67,varchar,16"
        '
        'cmb事業所66
        '
        Me.cmb事業所66.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所66.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所66.FormattingEnabled = True
        Me.cmb事業所66.Location = New System.Drawing.Point(579, 165)
        Me.cmb事業所66.Name = "cmb事業所66"
        Me.cmb事業所66.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所66.TabIndex = 261
        Me.cmb事業所66.Tag = "自己_PK_事業所_66,varchar,16"
        '
        'cmb事業所65
        '
        Me.cmb事業所65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所65.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所65.FormattingEnabled = True
        Me.cmb事業所65.Location = New System.Drawing.Point(579, 143)
        Me.cmb事業所65.Name = "cmb事業所65"
        Me.cmb事業所65.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所65.TabIndex = 260
        Me.cmb事業所65.Tag = "自己_PK_事業所_65,varchar,16"
        Me.cmb事業所65.Visible = False
        '
        'cmb事業所64
        '
        Me.cmb事業所64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所64.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所64.FormattingEnabled = True
        Me.cmb事業所64.Location = New System.Drawing.Point(579, 121)
        Me.cmb事業所64.Name = "cmb事業所64"
        Me.cmb事業所64.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所64.TabIndex = 259
        Me.cmb事業所64.Tag = "自己_PK_事業所_64,varchar,16"
        '
        'cmb事業所63
        '
        Me.cmb事業所63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所63.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所63.FormattingEnabled = True
        Me.cmb事業所63.Location = New System.Drawing.Point(579, 99)
        Me.cmb事業所63.Name = "cmb事業所63"
        Me.cmb事業所63.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所63.TabIndex = 258
        Me.cmb事業所63.Tag = "自己_PK_事業所_63,varchar,16"
        '
        'cmb事業所62
        '
        Me.cmb事業所62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所62.FormattingEnabled = True
        Me.cmb事業所62.Location = New System.Drawing.Point(579, 77)
        Me.cmb事業所62.Name = "cmb事業所62"
        Me.cmb事業所62.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所62.TabIndex = 257
        Me.cmb事業所62.Tag = "自己_PK_事業所_62,varchar,16"
        '
        'cmb事業所61
        '
        Me.cmb事業所61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所61.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所61.FormattingEnabled = True
        Me.cmb事業所61.Location = New System.Drawing.Point(579, 55)
        Me.cmb事業所61.Name = "cmb事業所61"
        Me.cmb事業所61.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所61.TabIndex = 256
        Me.cmb事業所61.Tag = "自己_PK_事業所_61,varchar,16"
        Me.cmb事業所61.Visible = False
        '
        'cmb事業所46
        '
        Me.cmb事業所46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所46.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所46.FormattingEnabled = True
        Me.cmb事業所46.Location = New System.Drawing.Point(579, 33)
        Me.cmb事業所46.Name = "cmb事業所46"
        Me.cmb事業所46.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所46.TabIndex = 255
        Me.cmb事業所46.Tag = "自己_PK_事業所_46,varchar,16"
        '
        'cmb事業所72
        '
        Me.cmb事業所72.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所72.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所72.FormattingEnabled = True
        Me.cmb事業所72.Location = New System.Drawing.Point(111, 253)
        Me.cmb事業所72.Name = "cmb事業所72"
        Me.cmb事業所72.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所72.TabIndex = 254
        Me.cmb事業所72.Tag = "自己_PK_事業所_72,varchar,16"
        '
        'cmb事業所71
        '
        Me.cmb事業所71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所71.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所71.FormattingEnabled = True
        Me.cmb事業所71.Location = New System.Drawing.Point(579, 231)
        Me.cmb事業所71.Name = "cmb事業所71"
        Me.cmb事業所71.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所71.TabIndex = 253
        Me.cmb事業所71.Tag = "自己_PK_事業所_71,varchar,16"
        '
        'cmb事業所31
        '
        Me.cmb事業所31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所31.FormattingEnabled = True
        Me.cmb事業所31.Location = New System.Drawing.Point(111, 209)
        Me.cmb事業所31.Name = "cmb事業所31"
        Me.cmb事業所31.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所31.TabIndex = 252
        Me.cmb事業所31.Tag = "自己_PK_事業所_31,varchar,16"
        '
        'cmb事業所17
        '
        Me.cmb事業所17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所17.FormattingEnabled = True
        Me.cmb事業所17.Location = New System.Drawing.Point(111, 187)
        Me.cmb事業所17.Name = "cmb事業所17"
        Me.cmb事業所17.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所17.TabIndex = 251
        Me.cmb事業所17.Tag = "自己_PK_事業所_17,varchar,16"
        '
        'cmb事業所16
        '
        Me.cmb事業所16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所16.FormattingEnabled = True
        Me.cmb事業所16.Location = New System.Drawing.Point(111, 165)
        Me.cmb事業所16.Name = "cmb事業所16"
        Me.cmb事業所16.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所16.TabIndex = 250
        Me.cmb事業所16.Tag = "自己_PK_事業所_16,varchar,16"
        '
        'cmb事業所15
        '
        Me.cmb事業所15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所15.FormattingEnabled = True
        Me.cmb事業所15.Location = New System.Drawing.Point(111, 143)
        Me.cmb事業所15.Name = "cmb事業所15"
        Me.cmb事業所15.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所15.TabIndex = 249
        Me.cmb事業所15.Tag = "自己_PK_事業所_15,varchar,16"
        '
        'cmb事業所14
        '
        Me.cmb事業所14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所14.FormattingEnabled = True
        Me.cmb事業所14.Location = New System.Drawing.Point(111, 121)
        Me.cmb事業所14.Name = "cmb事業所14"
        Me.cmb事業所14.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所14.TabIndex = 248
        Me.cmb事業所14.Tag = "自己_PK_事業所_14,varchar,16"
        '
        'cmb事業所13
        '
        Me.cmb事業所13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所13.FormattingEnabled = True
        Me.cmb事業所13.Location = New System.Drawing.Point(111, 99)
        Me.cmb事業所13.Name = "cmb事業所13"
        Me.cmb事業所13.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所13.TabIndex = 247
        Me.cmb事業所13.Tag = "自己_PK_事業所_13,varchar,16"
        '
        'cmb事業所12
        '
        Me.cmb事業所12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所12.FormattingEnabled = True
        Me.cmb事業所12.Location = New System.Drawing.Point(111, 77)
        Me.cmb事業所12.Name = "cmb事業所12"
        Me.cmb事業所12.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所12.TabIndex = 246
        Me.cmb事業所12.Tag = "自己_PK_事業所_12,varchar,16"
        '
        'cmb事業所11
        '
        Me.cmb事業所11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所11.FormattingEnabled = True
        Me.cmb事業所11.Location = New System.Drawing.Point(111, 55)
        Me.cmb事業所11.Name = "cmb事業所11"
        Me.cmb事業所11.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所11.TabIndex = 245
        Me.cmb事業所11.Tag = "自己_PK_事業所_11,varchar,16"
        '
        'cmb事業所43
        '
        Me.cmb事業所43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所43.FormattingEnabled = True
        Me.cmb事業所43.Location = New System.Drawing.Point(111, 33)
        Me.cmb事業所43.Name = "cmb事業所43"
        Me.cmb事業所43.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所43.TabIndex = 244
        Me.cmb事業所43.Tag = "自己_PK_事業所_43,varchar,16"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(420, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 12)
        Me.Label12.TabIndex = 231
        Me.Label12.Text = "74.介護予防認知通所介護"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(420, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(139, 12)
        Me.Label14.TabIndex = 229
        Me.Label14.Text = "34.介護予防居宅療養指導"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(420, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(139, 12)
        Me.Label15.TabIndex = 228
        Me.Label15.Text = "67.介護予防福祉用具貸与"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(420, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(123, 12)
        Me.Label16.TabIndex = 227
        Me.Label16.Text = "66.介護予防通所リハビリ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(420, 146)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 12)
        Me.Label18.TabIndex = 226
        Me.Label18.Text = "65.介護予防通所介護"
        Me.Label18.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(420, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 12)
        Me.Label10.TabIndex = 225
        Me.Label10.Text = "64.介護予防訪問リハビリ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(420, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 12)
        Me.Label11.TabIndex = 224
        Me.Label11.Text = "63.介護予防訪問看護"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(420, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 12)
        Me.Label9.TabIndex = 223
        Me.Label9.Text = "62.介護予防訪問入浴介護"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 256)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 12)
        Me.Label8.TabIndex = 222
        Me.Label8.Text = "72.認知通所介護"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(420, 234)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 12)
        Me.Label7.TabIndex = 221
        Me.Label7.Text = "71.夜間訪問介護"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(420, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 12)
        Me.Label22.TabIndex = 202
        Me.Label22.Text = "61.介護予防訪問介護"
        Me.Label22.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 212)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 12)
        Me.Label6.TabIndex = 220
        Me.Label6.Text = "31.居宅療養指導"
        '
        'lbl46_介護予防支援
        '
        Me.lbl46_介護予防支援.AutoSize = True
        Me.lbl46_介護予防支援.Location = New System.Drawing.Point(420, 36)
        Me.lbl46_介護予防支援.Name = "lbl46_介護予防支援"
        Me.lbl46_介護予防支援.Size = New System.Drawing.Size(91, 12)
        Me.lbl46_介護予防支援.TabIndex = 200
        Me.lbl46_介護予防支援.Text = "46.介護予防支援"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 12)
        Me.Label5.TabIndex = 219
        Me.Label5.Text = "17.福祉用具貸与"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 12)
        Me.Label4.TabIndex = 218
        Me.Label4.Text = "16.通所リハビリ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 12)
        Me.Label3.TabIndex = 217
        Me.Label3.Text = "14.訪問リハビリ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 12)
        Me.Label2.TabIndex = 216
        Me.Label2.Text = "13.訪問看護"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 12)
        Me.Label1.TabIndex = 215
        Me.Label1.Text = "12.訪問入浴介護"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 12)
        Me.Label24.TabIndex = 204
        Me.Label24.Text = "15.通所介護"
        '
        'lbl43_居宅介護支援
        '
        Me.lbl43_居宅介護支援.AutoSize = True
        Me.lbl43_居宅介護支援.Location = New System.Drawing.Point(6, 36)
        Me.lbl43_居宅介護支援.Name = "lbl43_居宅介護支援"
        Me.lbl43_居宅介護支援.Size = New System.Drawing.Size(91, 12)
        Me.lbl43_居宅介護支援.TabIndex = 199
        Me.lbl43_居宅介護支援.Text = "43.居宅介護支援"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 12)
        Me.Label21.TabIndex = 201
        Me.Label21.Text = "11.訪問介護"
        '
        'cmbサービス提供票印刷用事業所名称
        '
        Me.cmbサービス提供票印刷用事業所名称.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbサービス提供票印刷用事業所名称.FormattingEnabled = True
        Me.cmbサービス提供票印刷用事業所名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbサービス提供票印刷用事業所名称.Location = New System.Drawing.Point(52, 471)
        Me.cmbサービス提供票印刷用事業所名称.MaxLength = 50
        Me.cmbサービス提供票印刷用事業所名称.Name = "cmbサービス提供票印刷用事業所名称"
        Me.cmbサービス提供票印刷用事業所名称.Size = New System.Drawing.Size(277, 20)
        Me.cmbサービス提供票印刷用事業所名称.TabIndex = 268
        Me.cmbサービス提供票印刷用事業所名称.Tag = "サービス提供票用名称,varchar,100"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(48, 452)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(208, 12)
        Me.Label27.TabIndex = 267
        Me.Label27.Text = "サービス提供票（実績報告）印刷時の名称"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(927, 355)
        Me.TabControl1.TabIndex = 203
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.grp利用可能介護保険サービス)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(919, 329)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "介護・予防"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(919, 408)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "日常生活支援総合事業"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmb事業所A8)
        Me.GroupBox1.Controls.Add(Me.lblA8_通所型サービス独自定額)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A7)
        Me.GroupBox1.Controls.Add(Me.lblA7_通所型サービス独自定率)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A4)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A3)
        Me.GroupBox1.Controls.Add(Me.lblA4_訪問型サービス独自定額)
        Me.GroupBox1.Controls.Add(Me.lblA3_訪問型サービス独自定率)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A2)
        Me.GroupBox1.Controls.Add(Me.lblA2_訪問型サービス独自)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A6)
        Me.GroupBox1.Controls.Add(Me.lblA6通所型サービス独自)
        Me.GroupBox1.Controls.Add(Me.cmb事業所AF)
        Me.GroupBox1.Controls.Add(Me.lblAF_介護予防ケアマネジメント)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A1)
        Me.GroupBox1.Controls.Add(Me.lblA1_訪問型サービスみなし)
        Me.GroupBox1.Controls.Add(Me.cmb事業所A5)
        Me.GroupBox1.Controls.Add(Me.lblA5通所型サービスみなし)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(910, 322)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "利用可能介護保険サービス"
        '
        'cmb事業所A8
        '
        Me.cmb事業所A8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A8.FormattingEnabled = True
        Me.cmb事業所A8.Location = New System.Drawing.Point(630, 180)
        Me.cmb事業所A8.Name = "cmb事業所A8"
        Me.cmb事業所A8.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A8.TabIndex = 268
        Me.cmb事業所A8.Tag = "自己_PK_事業所_A8,varchar,16"
        '
        'lblA8_通所型サービス独自定額
        '
        Me.lblA8_通所型サービス独自定額.AutoSize = True
        Me.lblA8_通所型サービス独自定額.Location = New System.Drawing.Point(466, 183)
        Me.lblA8_通所型サービス独自定額.Name = "lblA8_通所型サービス独自定額"
        Me.lblA8_通所型サービス独自定額.Size = New System.Drawing.Size(162, 12)
        Me.lblA8_通所型サービス独自定額.TabIndex = 267
        Me.lblA8_通所型サービス独自定額.Text = "A8.通所型サービス(独自／定額)"
        '
        'cmb事業所A7
        '
        Me.cmb事業所A7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A7.FormattingEnabled = True
        Me.cmb事業所A7.Location = New System.Drawing.Point(630, 144)
        Me.cmb事業所A7.Name = "cmb事業所A7"
        Me.cmb事業所A7.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A7.TabIndex = 266
        Me.cmb事業所A7.Tag = "自己_PK_事業所_A7,varchar,16"
        '
        'lblA7_通所型サービス独自定率
        '
        Me.lblA7_通所型サービス独自定率.AutoSize = True
        Me.lblA7_通所型サービス独自定率.Location = New System.Drawing.Point(466, 147)
        Me.lblA7_通所型サービス独自定率.Name = "lblA7_通所型サービス独自定率"
        Me.lblA7_通所型サービス独自定率.Size = New System.Drawing.Size(162, 12)
        Me.lblA7_通所型サービス独自定率.TabIndex = 265
        Me.lblA7_通所型サービス独自定率.Text = "A7.通所型サービス(独自／定率)"
        '
        'cmb事業所A4
        '
        Me.cmb事業所A4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A4.FormattingEnabled = True
        Me.cmb事業所A4.Location = New System.Drawing.Point(171, 180)
        Me.cmb事業所A4.Name = "cmb事業所A4"
        Me.cmb事業所A4.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A4.TabIndex = 264
        Me.cmb事業所A4.Tag = "自己_PK_事業所_A4,varchar,16"
        '
        'cmb事業所A3
        '
        Me.cmb事業所A3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A3.FormattingEnabled = True
        Me.cmb事業所A3.Location = New System.Drawing.Point(171, 144)
        Me.cmb事業所A3.Name = "cmb事業所A3"
        Me.cmb事業所A3.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A3.TabIndex = 263
        Me.cmb事業所A3.Tag = "自己_PK_事業所_A3,varchar,16"
        '
        'lblA4_訪問型サービス独自定額
        '
        Me.lblA4_訪問型サービス独自定額.AutoSize = True
        Me.lblA4_訪問型サービス独自定額.Location = New System.Drawing.Point(6, 183)
        Me.lblA4_訪問型サービス独自定額.Name = "lblA4_訪問型サービス独自定額"
        Me.lblA4_訪問型サービス独自定額.Size = New System.Drawing.Size(162, 12)
        Me.lblA4_訪問型サービス独自定額.TabIndex = 262
        Me.lblA4_訪問型サービス独自定額.Text = "A4.訪問型サービス(独自／定額)"
        '
        'lblA3_訪問型サービス独自定率
        '
        Me.lblA3_訪問型サービス独自定率.AutoSize = True
        Me.lblA3_訪問型サービス独自定率.Location = New System.Drawing.Point(6, 147)
        Me.lblA3_訪問型サービス独自定率.Name = "lblA3_訪問型サービス独自定率"
        Me.lblA3_訪問型サービス独自定率.Size = New System.Drawing.Size(162, 12)
        Me.lblA3_訪問型サービス独自定率.TabIndex = 261
        Me.lblA3_訪問型サービス独自定率.Text = "A3.訪問型サービス(独自／定率)"
        '
        'cmb事業所A2
        '
        Me.cmb事業所A2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A2.FormattingEnabled = True
        Me.cmb事業所A2.Location = New System.Drawing.Point(171, 108)
        Me.cmb事業所A2.Name = "cmb事業所A2"
        Me.cmb事業所A2.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A2.TabIndex = 2
        Me.cmb事業所A2.Tag = "自己_PK_事業所_A2,varchar,16"
        '
        'lblA2_訪問型サービス独自
        '
        Me.lblA2_訪問型サービス独自.AutoSize = True
        Me.lblA2_訪問型サービス独自.Location = New System.Drawing.Point(6, 111)
        Me.lblA2_訪問型サービス独自.Name = "lblA2_訪問型サービス独自"
        Me.lblA2_訪問型サービス独自.Size = New System.Drawing.Size(126, 12)
        Me.lblA2_訪問型サービス独自.TabIndex = 260
        Me.lblA2_訪問型サービス独自.Text = "A2.訪問型サービス(独自)"
        '
        'cmb事業所A6
        '
        Me.cmb事業所A6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A6.FormattingEnabled = True
        Me.cmb事業所A6.Location = New System.Drawing.Point(630, 108)
        Me.cmb事業所A6.Name = "cmb事業所A6"
        Me.cmb事業所A6.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A6.TabIndex = 4
        Me.cmb事業所A6.Tag = "自己_PK_事業所_A6,varchar,16"
        '
        'lblA6通所型サービス独自
        '
        Me.lblA6通所型サービス独自.AutoSize = True
        Me.lblA6通所型サービス独自.Location = New System.Drawing.Point(466, 111)
        Me.lblA6通所型サービス独自.Name = "lblA6通所型サービス独自"
        Me.lblA6通所型サービス独自.Size = New System.Drawing.Size(126, 12)
        Me.lblA6通所型サービス独自.TabIndex = 258
        Me.lblA6通所型サービス独自.Text = "A6.通所型サービス(独自)"
        '
        'cmb事業所AF
        '
        Me.cmb事業所AF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所AF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所AF.FormattingEnabled = True
        Me.cmb事業所AF.Location = New System.Drawing.Point(171, 33)
        Me.cmb事業所AF.Name = "cmb事業所AF"
        Me.cmb事業所AF.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所AF.TabIndex = 0
        Me.cmb事業所AF.Tag = "自己_PK_事業所_AF,varchar,16"
        '
        'lblAF_介護予防ケアマネジメント
        '
        Me.lblAF_介護予防ケアマネジメント.AutoSize = True
        Me.lblAF_介護予防ケアマネジメント.Location = New System.Drawing.Point(6, 36)
        Me.lblAF_介護予防ケアマネジメント.Name = "lblAF_介護予防ケアマネジメント"
        Me.lblAF_介護予防ケアマネジメント.Size = New System.Drawing.Size(142, 12)
        Me.lblAF_介護予防ケアマネジメント.TabIndex = 256
        Me.lblAF_介護予防ケアマネジメント.Text = "AF.介護予防ケアマネジメント"
        '
        'cmb事業所A1
        '
        Me.cmb事業所A1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A1.FormattingEnabled = True
        Me.cmb事業所A1.Location = New System.Drawing.Point(171, 72)
        Me.cmb事業所A1.Name = "cmb事業所A1"
        Me.cmb事業所A1.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A1.TabIndex = 1
        Me.cmb事業所A1.Tag = "自己_PK_事業所_A1,varchar,16"
        '
        'lblA1_訪問型サービスみなし
        '
        Me.lblA1_訪問型サービスみなし.AutoSize = True
        Me.lblA1_訪問型サービスみなし.Location = New System.Drawing.Point(6, 75)
        Me.lblA1_訪問型サービスみなし.Name = "lblA1_訪問型サービスみなし"
        Me.lblA1_訪問型サービスみなし.Size = New System.Drawing.Size(132, 12)
        Me.lblA1_訪問型サービスみなし.TabIndex = 252
        Me.lblA1_訪問型サービスみなし.Text = "A1.訪問型サービス(みなし)"
        '
        'cmb事業所A5
        '
        Me.cmb事業所A5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業所A5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb事業所A5.FormattingEnabled = True
        Me.cmb事業所A5.Location = New System.Drawing.Point(630, 72)
        Me.cmb事業所A5.Name = "cmb事業所A5"
        Me.cmb事業所A5.Size = New System.Drawing.Size(277, 20)
        Me.cmb事業所A5.TabIndex = 3
        Me.cmb事業所A5.Tag = "自己_PK_事業所_A5,varchar,16"
        '
        'lblA5通所型サービスみなし
        '
        Me.lblA5通所型サービスみなし.AutoSize = True
        Me.lblA5通所型サービスみなし.Location = New System.Drawing.Point(466, 75)
        Me.lblA5通所型サービスみなし.Name = "lblA5通所型サービスみなし"
        Me.lblA5通所型サービスみなし.Size = New System.Drawing.Size(132, 12)
        Me.lblA5通所型サービスみなし.TabIndex = 250
        Me.lblA5通所型サービスみなし.Text = "A5.通所型サービス(みなし)"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(909, 42)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 22)
        Me.Button2.TabIndex = 204
        Me.Button2.Tag = "保存"
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Location = New System.Drawing.Point(29, 510)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(652, 128)
        Me.GroupBox2.TabIndex = 217
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "請求書・領収書　備考"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(331, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 12)
        Me.Label19.TabIndex = 202
        Me.Label19.Text = "領収書備考"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox1.Location = New System.Drawing.Point(335, 40)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(300, 74)
        Me.TextBox1.TabIndex = 201
        Me.TextBox1.Tag = "請求_領収書備考,varchar,400"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.FirstCareV5.My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1018, 728)
        Me.PictureBox1.TabIndex = 202
        Me.PictureBox1.TabStop = False
        '
        '住所
        '
        Me.住所.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.住所.Controls.Add(Me.MyTel3)
        Me.住所.Controls.Add(Me.Label23)
        Me.住所.Controls.Add(Me.txt住所１_本人)
        Me.住所.Controls.Add(Me.MyTel1)
        Me.住所.Controls.Add(Me.TextBox3)
        Me.住所.Controls.Add(Me.hist市区町村_本人)
        Me.住所.Controls.Add(Me.Label25)
        Me.住所.Controls.Add(Me.Label28)
        Me.住所.Controls.Add(Me.hist都道府県_本人)
        Me.住所.Controls.Add(Me.zip施設住所)
        Me.住所.Controls.Add(Me.txt住所2_本人)
        Me.住所.Controls.Add(Me.Label29)
        Me.住所.Location = New System.Drawing.Point(360, 421)
        Me.住所.Name = "住所"
        Me.住所.Size = New System.Drawing.Size(614, 90)
        Me.住所.TabIndex = 269
        Me.住所.TabStop = False
        Me.住所.Text = "施設住所"
        '
        'MyTel3
        '
        Me.MyTel3._My電話番号 = ""
        Me.MyTel3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel3.Location = New System.Drawing.Point(515, 15)
        Me.MyTel3.Name = "MyTel3"
        Me.MyTel3.Size = New System.Drawing.Size(85, 20)
        Me.MyTel3.TabIndex = 33
        Me.MyTel3.Tag = "施設_FAX,varchar,18"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(485, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 12)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "FAX"
        '
        'txt住所１_本人
        '
        Me.txt住所１_本人.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所１_本人.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所１_本人.Location = New System.Drawing.Point(25, 62)
        Me.txt住所１_本人.Name = "txt住所１_本人"
        Me.txt住所１_本人.Size = New System.Drawing.Size(314, 20)
        Me.txt住所１_本人.TabIndex = 6
        Me.txt住所１_本人.Tag = "施設住所_その他,varchar,100"
        '
        'MyTel1
        '
        Me.MyTel1._My電話番号 = ""
        Me.MyTel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel1.Location = New System.Drawing.Point(390, 15)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(85, 20)
        Me.MyTel1.TabIndex = 32
        Me.MyTel1.Tag = "施設_TEL,varchar,18"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox3.Location = New System.Drawing.Point(41, 15)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(300, 20)
        Me.TextBox3.TabIndex = 36
        Me.TextBox3.Tag = "施設_名称,varchar,100"
        '
        'hist市区町村_本人
        '
        Me.hist市区町村_本人._MyMax漢字文字数 = 0
        Me.hist市区町村_本人._Myかな漢字モード = True
        Me.hist市区町村_本人._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist市区町村_本人._Myツールチップ = Nothing
        Me.hist市区町村_本人._Myデータ取得または設定 = ""
        Me.hist市区町村_本人._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村_本人.BackColor = System.Drawing.Color.White
        Me.hist市区町村_本人.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist市区町村_本人.Location = New System.Drawing.Point(178, 39)
        Me.hist市区町村_本人.Name = "hist市区町村_本人"
        Me.hist市区町村_本人.Size = New System.Drawing.Size(137, 20)
        Me.hist市区町村_本人.TabIndex = 5
        Me.hist市区町村_本人.Tag = "施設住所_市区町村,varchar,25"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(363, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(25, 12)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "TEL"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "名称"
        '
        'hist都道府県_本人
        '
        Me.hist都道府県_本人._MyMax漢字文字数 = 0
        Me.hist都道府県_本人._Myかな漢字モード = True
        Me.hist都道府県_本人._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist都道府県_本人._Myツールチップ = Nothing
        Me.hist都道府県_本人._Myデータ取得または設定 = ""
        Me.hist都道府県_本人._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県_本人.BackColor = System.Drawing.Color.White
        Me.hist都道府県_本人.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist都道府県_本人.Location = New System.Drawing.Point(90, 39)
        Me.hist都道府県_本人.Name = "hist都道府県_本人"
        Me.hist都道府県_本人.Size = New System.Drawing.Size(86, 20)
        Me.hist都道府県_本人.TabIndex = 4
        Me.hist都道府県_本人.Tag = "施設住所_都道府県,varchar,25"
        '
        'zip施設住所
        '
        Me.zip施設住所._My郵便番号 = ""
        Me.zip施設住所.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.zip施設住所.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.zip施設住所.Location = New System.Drawing.Point(25, 39)
        Me.zip施設住所.Name = "zip施設住所"
        Me.zip施設住所.Size = New System.Drawing.Size(63, 20)
        Me.zip施設住所.TabIndex = 3
        Me.zip施設住所.Tag = "施設住所_郵便番号,varchar,8"
        '
        'txt住所2_本人
        '
        Me.txt住所2_本人.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt住所2_本人.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt住所2_本人.Location = New System.Drawing.Point(345, 62)
        Me.txt住所2_本人.Name = "txt住所2_本人"
        Me.txt住所2_本人.Size = New System.Drawing.Size(255, 20)
        Me.txt住所2_本人.TabIndex = 7
        Me.txt住所2_本人.Tag = "施設住所_その他2,varchar,100"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 43)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 12)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "〒"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel3.Controls.Add(Me.chk自動引落しを行う)
        Me.Panel3.Controls.Add(Me.grp口座振替情報)
        Me.Panel3.Location = New System.Drawing.Point(687, 510)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(287, 139)
        Me.Panel3.TabIndex = 270
        '
        'chk自動引落しを行う
        '
        Me.chk自動引落しを行う.AutoSize = True
        Me.chk自動引落しを行う.Location = New System.Drawing.Point(12, 7)
        Me.chk自動引落しを行う.Name = "chk自動引落しを行う"
        Me.chk自動引落しを行う.Size = New System.Drawing.Size(109, 16)
        Me.chk自動引落しを行う.TabIndex = 0
        Me.chk自動引落しを行う.Tag = "自動引落しを行う,varchar,1"
        Me.chk自動引落しを行う.Text = "自動引落しを行う"
        Me.chk自動引落しを行う.UseVisualStyleBackColor = True
        '
        'grp口座振替情報
        '
        Me.grp口座振替情報.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp口座振替情報.Controls.Add(Me.grp汎用_集金代行業者)
        Me.grp口座振替情報.Controls.Add(Me.GroupBox51)
        Me.grp口座振替情報.Controls.Add(Me.cmb集金代行会社)
        Me.grp口座振替情報.Controls.Add(Me.Label45)
        Me.grp口座振替情報.Controls.Add(Me.TextBox8)
        Me.grp口座振替情報.Controls.Add(Me.Label34)
        Me.grp口座振替情報.Controls.Add(Me.txt委託者名_下)
        Me.grp口座振替情報.Controls.Add(Me.Label35)
        Me.grp口座振替情報.Controls.Add(Me.TextBox6)
        Me.grp口座振替情報.Controls.Add(Me.Label41)
        Me.grp口座振替情報.Controls.Add(Me.cmb預金科目)
        Me.grp口座振替情報.Controls.Add(Me.Label40)
        Me.grp口座振替情報.Controls.Add(Me.Label39)
        Me.grp口座振替情報.Controls.Add(Me.histCombo支店名)
        Me.grp口座振替情報.Controls.Add(Me.MyHistoryCombo3)
        Me.grp口座振替情報.Controls.Add(Me.histCombo銀行名)
        Me.grp口座振替情報.Controls.Add(Me.MyHistoryCombo1)
        Me.grp口座振替情報.Controls.Add(Me.Label38)
        Me.grp口座振替情報.Controls.Add(Me.Label37)
        Me.grp口座振替情報.Controls.Add(Me.Label36)
        Me.grp口座振替情報.Controls.Add(Me.txt委託者名_上)
        Me.grp口座振替情報.Controls.Add(Me.Label43)
        Me.grp口座振替情報.Controls.Add(Me.TextBox4)
        Me.grp口座振替情報.Controls.Add(Me.Label44)
        Me.grp口座振替情報.Location = New System.Drawing.Point(3, 28)
        Me.grp口座振替情報.Name = "grp口座振替情報"
        Me.grp口座振替情報.Size = New System.Drawing.Size(261, 476)
        Me.grp口座振替情報.TabIndex = 1
        Me.grp口座振替情報.TabStop = False
        Me.grp口座振替情報.Text = "口座振替情報"
        '
        'grp汎用_集金代行業者
        '
        Me.grp汎用_集金代行業者.Controls.Add(Me.cmb集金代行業者_汎用_新規コード)
        Me.grp汎用_集金代行業者.Controls.Add(Me.cmb集金代行業者_汎用_コード区分)
        Me.grp汎用_集金代行業者.Controls.Add(Me.Label47)
        Me.grp汎用_集金代行業者.Controls.Add(Me.Label46)
        Me.grp汎用_集金代行業者.Controls.Add(Me.txt集金代行業者_汎用_顧客番号14桁)
        Me.grp汎用_集金代行業者.Controls.Add(Me.lbl集金代行業者_汎用_顧客番号14桁)
        Me.grp汎用_集金代行業者.Location = New System.Drawing.Point(10, 349)
        Me.grp汎用_集金代行業者.Name = "grp汎用_集金代行業者"
        Me.grp汎用_集金代行業者.Size = New System.Drawing.Size(229, 103)
        Me.grp汎用_集金代行業者.TabIndex = 271
        Me.grp汎用_集金代行業者.TabStop = False
        Me.grp汎用_集金代行業者.Text = "【汎用】を選択した時"
        '
        'cmb集金代行業者_汎用_新規コード
        '
        Me.cmb集金代行業者_汎用_新規コード.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb集金代行業者_汎用_新規コード.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb集金代行業者_汎用_新規コード.FormattingEnabled = True
        Me.cmb集金代行業者_汎用_新規コード.Location = New System.Drawing.Point(106, 50)
        Me.cmb集金代行業者_汎用_新規コード.Name = "cmb集金代行業者_汎用_新規コード"
        Me.cmb集金代行業者_汎用_新規コード.Size = New System.Drawing.Size(86, 20)
        Me.cmb集金代行業者_汎用_新規コード.TabIndex = 274
        Me.cmb集金代行業者_汎用_新規コード.Tag = "集金代行会社_汎用_新規コード,varchar,1"
        '
        'cmb集金代行業者_汎用_コード区分
        '
        Me.cmb集金代行業者_汎用_コード区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb集金代行業者_汎用_コード区分.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb集金代行業者_汎用_コード区分.FormattingEnabled = True
        Me.cmb集金代行業者_汎用_コード区分.Location = New System.Drawing.Point(106, 21)
        Me.cmb集金代行業者_汎用_コード区分.Name = "cmb集金代行業者_汎用_コード区分"
        Me.cmb集金代行業者_汎用_コード区分.Size = New System.Drawing.Size(86, 20)
        Me.cmb集金代行業者_汎用_コード区分.TabIndex = 273
        Me.cmb集金代行業者_汎用_コード区分.Tag = "集金代行会社_汎用_コード区分,varchar,1"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(11, 53)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(56, 12)
        Me.Label47.TabIndex = 272
        Me.Label47.Text = "新規コード"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(11, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(56, 12)
        Me.Label46.TabIndex = 271
        Me.Label46.Text = "コード区分"
        '
        'txt集金代行業者_汎用_顧客番号14桁
        '
        Me.txt集金代行業者_汎用_顧客番号14桁.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt集金代行業者_汎用_顧客番号14桁.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt集金代行業者_汎用_顧客番号14桁.Location = New System.Drawing.Point(106, 78)
        Me.txt集金代行業者_汎用_顧客番号14桁.Name = "txt集金代行業者_汎用_顧客番号14桁"
        Me.txt集金代行業者_汎用_顧客番号14桁.Size = New System.Drawing.Size(109, 20)
        Me.txt集金代行業者_汎用_顧客番号14桁.TabIndex = 269
        Me.txt集金代行業者_汎用_顧客番号14桁.Tag = "集金代行会社_汎用_顧客番号上14桁,varchar,14"
        Me.txt集金代行業者_汎用_顧客番号14桁.Text = "123456789A1234"
        '
        'lbl集金代行業者_汎用_顧客番号14桁
        '
        Me.lbl集金代行業者_汎用_顧客番号14桁.AutoSize = True
        Me.lbl集金代行業者_汎用_顧客番号14桁.Location = New System.Drawing.Point(11, 82)
        Me.lbl集金代行業者_汎用_顧客番号14桁.Name = "lbl集金代行業者_汎用_顧客番号14桁"
        Me.lbl集金代行業者_汎用_顧客番号14桁.Size = New System.Drawing.Size(89, 12)
        Me.lbl集金代行業者_汎用_顧客番号14桁.TabIndex = 270
        Me.lbl集金代行業者_汎用_顧客番号14桁.Text = "顧客番号上14桁"
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.zBase振替日)
        Me.GroupBox51.Controls.Add(Me.RadioButton221)
        Me.GroupBox51.Controls.Add(Me.RadioButton222)
        Me.GroupBox51.Location = New System.Drawing.Point(6, 253)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(162, 58)
        Me.GroupBox51.TabIndex = 268
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "振替日"
        '
        'zBase振替日
        '
        Me.zBase振替日.Controls.Add(Me.MyNumeric1)
        Me.zBase振替日.Controls.Add(Me.Label42)
        Me.zBase振替日.Location = New System.Drawing.Point(90, 14)
        Me.zBase振替日.Name = "zBase振替日"
        Me.zBase振替日.Size = New System.Drawing.Size(57, 20)
        Me.zBase振替日.TabIndex = 269
        '
        'MyNumeric1
        '
        Me.MyNumeric1._MyToolTip = ""
        Me.MyNumeric1.BackColor = System.Drawing.Color.White
        Me.MyNumeric1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric1.Isピリオドを許可する = False
        Me.MyNumeric1.Isマイナスを許可する = False
        Me.MyNumeric1.Location = New System.Drawing.Point(4, 0)
        Me.MyNumeric1.Name = "MyNumeric1"
        Me.MyNumeric1.Size = New System.Drawing.Size(29, 17)
        Me.MyNumeric1.TabIndex = 11
        Me.MyNumeric1.Tag = "振替日,int"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(36, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(17, 12)
        Me.Label42.TabIndex = 261
        Me.Label42.Text = "日"
        '
        'RadioButton221
        '
        Me.RadioButton221.AutoSize = True
        Me.RadioButton221.Location = New System.Drawing.Point(19, 15)
        Me.RadioButton221.Name = "RadioButton221"
        Me.RadioButton221.Size = New System.Drawing.Size(57, 16)
        Me.RadioButton221.TabIndex = 1
        Me.RadioButton221.TabStop = True
        Me.RadioButton221.Tag = "振替月_区分,varchar,20,0.翌月"
        Me.RadioButton221.Text = "翌月の"
        Me.RadioButton221.UseVisualStyleBackColor = True
        '
        'RadioButton222
        '
        Me.RadioButton222.AutoSize = True
        Me.RadioButton222.Location = New System.Drawing.Point(19, 35)
        Me.RadioButton222.Name = "RadioButton222"
        Me.RadioButton222.Size = New System.Drawing.Size(69, 16)
        Me.RadioButton222.TabIndex = 0
        Me.RadioButton222.TabStop = True
        Me.RadioButton222.Tag = "振替月_区分,varchar,20,1.翌々月"
        Me.RadioButton222.Text = "翌々月の"
        Me.RadioButton222.UseVisualStyleBackColor = True
        '
        'cmb集金代行会社
        '
        Me.cmb集金代行会社.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb集金代行会社.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb集金代行会社.FormattingEnabled = True
        Me.cmb集金代行会社.Location = New System.Drawing.Point(97, 16)
        Me.cmb集金代行会社.Name = "cmb集金代行会社"
        Me.cmb集金代行会社.Size = New System.Drawing.Size(151, 20)
        Me.cmb集金代行会社.TabIndex = 266
        Me.cmb集金代行会社.Tag = "集金代行会社,varchar,100"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 19)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(77, 12)
        Me.Label45.TabIndex = 267
        Me.Label45.Text = "集金代行会社"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox8.Location = New System.Drawing.Point(93, 315)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(162, 20)
        Me.TextBox8.TabIndex = 12
        Me.TextBox8.Tag = "引落しファイル名,varchar,100"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 319)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 12)
        Me.Label34.TabIndex = 265
        Me.Label34.Text = "引落しファイル名"
        '
        'txt委託者名_下
        '
        Me.txt委託者名_下.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt委託者名_下.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt委託者名_下.Location = New System.Drawing.Point(82, 93)
        Me.txt委託者名_下.Name = "txt委託者名_下"
        Me.txt委託者名_下.Size = New System.Drawing.Size(173, 20)
        Me.txt委託者名_下.TabIndex = 2
        Me.txt委託者名_下.Tag = "委託者名下,varchar,20"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 97)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(65, 12)
        Me.Label35.TabIndex = 263
        Me.Label35.Text = "委託者名下"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox6.Location = New System.Drawing.Point(82, 229)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(58, 20)
        Me.TextBox6.TabIndex = 8
        Me.TextBox6.Tag = "口座番号,varchar,7"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 233)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 12)
        Me.Label41.TabIndex = 258
        Me.Label41.Text = "口座番号"
        '
        'cmb預金科目
        '
        Me.cmb預金科目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb預金科目.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb預金科目.FormattingEnabled = True
        Me.cmb預金科目.Location = New System.Drawing.Point(82, 207)
        Me.cmb預金科目.Name = "cmb預金科目"
        Me.cmb預金科目.Size = New System.Drawing.Size(86, 20)
        Me.cmb預金科目.TabIndex = 7
        Me.cmb預金科目.Tag = "預金科目,varchar,50"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 210)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 12)
        Me.Label40.TabIndex = 55
        Me.Label40.Text = "預金科目"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 188)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 12)
        Me.Label39.TabIndex = 53
        Me.Label39.Text = "支店名"
        '
        'histCombo支店名
        '
        Me.histCombo支店名._MyMax漢字文字数 = 15
        Me.histCombo支店名._Myかな漢字モード = True
        Me.histCombo支店名._Myかな漢字モード_半角カタカナ固定 = True
        Me.histCombo支店名._Myツールチップ = Nothing
        Me.histCombo支店名._Myデータ取得または設定 = ""
        Me.histCombo支店名._Myヒストリ項目名 = "取引支店名"
        Me.histCombo支店名.BackColor = System.Drawing.Color.White
        Me.histCombo支店名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.histCombo支店名.Location = New System.Drawing.Point(82, 184)
        Me.histCombo支店名.Name = "histCombo支店名"
        Me.histCombo支店名.Size = New System.Drawing.Size(173, 20)
        Me.histCombo支店名.TabIndex = 6
        Me.histCombo支店名.Tag = "取引支店名,varchar,15"
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3._MyMax漢字文字数 = 3
        Me.MyHistoryCombo3._Myかな漢字モード = False
        Me.MyHistoryCombo3._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo3._Myツールチップ = Nothing
        Me.MyHistoryCombo3._Myデータ取得または設定 = ""
        Me.MyHistoryCombo3._Myヒストリ項目名 = "取引支店番号"
        Me.MyHistoryCombo3.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(82, 162)
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(44, 20)
        Me.MyHistoryCombo3.TabIndex = 5
        Me.MyHistoryCombo3.Tag = "取引支店番号,varchar,3"
        '
        'histCombo銀行名
        '
        Me.histCombo銀行名._MyMax漢字文字数 = 15
        Me.histCombo銀行名._Myかな漢字モード = True
        Me.histCombo銀行名._Myかな漢字モード_半角カタカナ固定 = True
        Me.histCombo銀行名._Myツールチップ = Nothing
        Me.histCombo銀行名._Myデータ取得または設定 = ""
        Me.histCombo銀行名._Myヒストリ項目名 = "取引銀行名"
        Me.histCombo銀行名.BackColor = System.Drawing.Color.White
        Me.histCombo銀行名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.histCombo銀行名.Location = New System.Drawing.Point(82, 140)
        Me.histCombo銀行名.Name = "histCombo銀行名"
        Me.histCombo銀行名.Size = New System.Drawing.Size(173, 20)
        Me.histCombo銀行名.TabIndex = 4
        Me.histCombo銀行名.Tag = "取引銀行名,varchar,15"
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1._MyMax漢字文字数 = 4
        Me.MyHistoryCombo1._Myかな漢字モード = False
        Me.MyHistoryCombo1._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo1._Myツールチップ = Nothing
        Me.MyHistoryCombo1._Myデータ取得または設定 = ""
        Me.MyHistoryCombo1._Myヒストリ項目名 = "取引銀行番号"
        Me.MyHistoryCombo1.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(82, 118)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(59, 20)
        Me.MyHistoryCombo1.TabIndex = 3
        Me.MyHistoryCombo1.Tag = "取引銀行番号,varchar,4"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 144)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(41, 12)
        Me.Label38.TabIndex = 48
        Me.Label38.Text = "銀行名"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 165)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 12)
        Me.Label37.TabIndex = 46
        Me.Label37.Text = "支店コード"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 122)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 12)
        Me.Label36.TabIndex = 43
        Me.Label36.Text = "銀行コード"
        '
        'txt委託者名_上
        '
        Me.txt委託者名_上.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt委託者名_上.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt委託者名_上.Location = New System.Drawing.Point(82, 67)
        Me.txt委託者名_上.Name = "txt委託者名_上"
        Me.txt委託者名_上.Size = New System.Drawing.Size(173, 20)
        Me.txt委託者名_上.TabIndex = 1
        Me.txt委託者名_上.Tag = "委託者名上,varchar,20"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 71)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(65, 12)
        Me.Label43.TabIndex = 41
        Me.Label43.Text = "委託者名上"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox4.Location = New System.Drawing.Point(82, 43)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(90, 20)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.Tag = "委託者コード,varchar,10"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 47)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 12)
        Me.Label44.TabIndex = 39
        Me.Label44.Text = "委託者コード"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(29, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(931, 358)
        Me.Panel1.TabIndex = 271
        '
        'f登録_自社情報画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 728)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.住所)
        Me.Controls.Add(Me.cmbサービス提供票印刷用事業所名称)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_自社情報画面"
        Me.ShowInTaskbar = False
        Me.Text = "登録_自社情報画面"
        Me.grp利用可能介護保険サービス.ResumeLayout(False)
        Me.grp利用可能介護保険サービス.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.住所.ResumeLayout(False)
        Me.住所.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grp口座振替情報.ResumeLayout(False)
        Me.grp口座振替情報.PerformLayout()
        Me.grp汎用_集金代行業者.ResumeLayout(False)
        Me.grp汎用_集金代行業者.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.zBase振替日.ResumeLayout(False)
        Me.zBase振替日.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
