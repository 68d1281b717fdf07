Partial Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle279 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle280 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrpTaishoKikan = New System.Windows.Forms.GroupBox()
        Me.CmbKikan = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbKijunbi = New System.Windows.Forms.ComboBox()
        Me.RbtnKikan = New System.Windows.Forms.RadioButton()
        Me.RbtnNengetsu = New System.Windows.Forms.RadioButton()
        Me.ChkMukoPrint = New System.Windows.Forms.CheckBox()
        Me.CmbKijunNengetsu = New System.Windows.Forms.ComboBox()
        Me.GrpAtena = New System.Windows.Forms.GroupBox()
        Me.RbtnRenrakusaki3 = New System.Windows.Forms.RadioButton()
        Me.RbtnRenrakusaki2 = New System.Windows.Forms.RadioButton()
        Me.RbtnRenrakusaki1 = New System.Windows.Forms.RadioButton()
        Me.RbtnRiyosha = New System.Windows.Forms.RadioButton()
        Me.RbtnSeikyusaki = New System.Windows.Forms.RadioButton()
        Me.GrpRiyosha = New System.Windows.Forms.GroupBox()
        Me.PnlRiyoshaList = New System.Windows.Forms.Panel()
        Me.LblKensu = New System.Windows.Forms.Label()
        Me.ChkJogai = New System.Windows.Forms.CheckBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.DgvRiyosha = New System.Windows.Forms.DataGridView()
        Me.ClmSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ClmName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmAtena_Seikyusaki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmYubinBango_Seikyusaki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmJusho_Seikyusaki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmAtena_Riyosha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmYubinBango_Riyosha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmJusho_Riyosha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmAtena_Renrakusaki1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmYubinBango_Renrakusaki1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmJusho_Renrakusaki1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmAtena_Renrakusaki2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmYubinBango_Renrakusaki2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmJusho_Renrakusaki2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmAtena_Renrakusaki3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmYubinBango_Renrakusaki3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClmJusho_Renrakusaki3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.txt氏名 = New System.Windows.Forms.TextBox()
        Me.lbl氏名 = New System.Windows.Forms.Label()
        Me.PnlSelect2 = New System.Windows.Forms.Panel()
        Me.lblフロア = New System.Windows.Forms.Label()
        Me.cmbフロア = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb備考ユニット名等 = New System.Windows.Forms.ComboBox()
        Me.pnlSelect1 = New System.Windows.Forms.Panel()
        Me.MyCmbBtn介護医療 = New FirstCareV5.MyComboButton()
        Me.MyBtn事業 = New FirstCareV5.MyButton()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.CmbService = New System.Windows.Forms.ComboBox()
        Me.LblService = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbTantosha = New System.Windows.Forms.ComboBox()
        Me.GrpPrintOption = New System.Windows.Forms.GroupBox()
        Me.ChkShotai = New System.Windows.Forms.CheckBox()
        Me.ChkAtena2 = New System.Windows.Forms.CheckBox()
        Me.ChkAtena1 = New System.Windows.Forms.CheckBox()
        Me.ChkTodofuken = New System.Windows.Forms.CheckBox()
        Me.GrpStartPosition = New System.Windows.Forms.GroupBox()
        Me.LblPrint12 = New System.Windows.Forms.Label()
        Me.LblPrint11 = New System.Windows.Forms.Label()
        Me.LblPrint10 = New System.Windows.Forms.Label()
        Me.LblPrint9 = New System.Windows.Forms.Label()
        Me.LblPrint8 = New System.Windows.Forms.Label()
        Me.LblPrint7 = New System.Windows.Forms.Label()
        Me.LblPrint6 = New System.Windows.Forms.Label()
        Me.LblPrint5 = New System.Windows.Forms.Label()
        Me.LblPrint4 = New System.Windows.Forms.Label()
        Me.LblPrint3 = New System.Windows.Forms.Label()
        Me.LblPrint2 = New System.Windows.Forms.Label()
        Me.LblPrint1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GrpTaishoKikan.SuspendLayout()
        Me.GrpAtena.SuspendLayout()
        Me.GrpRiyosha.SuspendLayout()
        Me.PnlRiyoshaList.SuspendLayout()
        CType(Me.DgvRiyosha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlSelect2.SuspendLayout()
        Me.pnlSelect1.SuspendLayout()
        Me.GrpPrintOption.SuspendLayout()
        Me.GrpStartPosition.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "宛名ラベル印刷条件を指定します。（条件により中段のリストに印刷内容を表示します。）"
        '
        'GrpTaishoKikan
        '
        Me.GrpTaishoKikan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpTaishoKikan.Controls.Add(Me.CmbKikan)
        Me.GrpTaishoKikan.Controls.Add(Me.Label4)
        Me.GrpTaishoKikan.Controls.Add(Me.CmbKijunbi)
        Me.GrpTaishoKikan.Controls.Add(Me.RbtnKikan)
        Me.GrpTaishoKikan.Controls.Add(Me.RbtnNengetsu)
        Me.GrpTaishoKikan.Controls.Add(Me.ChkMukoPrint)
        Me.GrpTaishoKikan.Controls.Add(Me.CmbKijunNengetsu)
        Me.GrpTaishoKikan.Location = New System.Drawing.Point(14, 40)
        Me.GrpTaishoKikan.Name = "GrpTaishoKikan"
        Me.GrpTaishoKikan.Size = New System.Drawing.Size(741, 83)
        Me.GrpTaishoKikan.TabIndex = 1
        Me.GrpTaishoKikan.TabStop = False
        Me.GrpTaishoKikan.Text = "対象期間"
        '
        'CmbKikan
        '
        Me.CmbKikan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKikan.Enabled = False
        Me.CmbKikan.FormattingEnabled = True
        Me.CmbKikan.Items.AddRange(New Object() {"1ヶ月", "2ヶ月", "3ヶ月", "4ヶ月", "5ヶ月", "6ヶ月", "7ヶ月", "8ヶ月", "9ヶ月", "10ヶ月", "11ヶ月", "12ヶ月"})
        Me.CmbKikan.Location = New System.Drawing.Point(227, 49)
        Me.CmbKikan.Name = "CmbKikan"
        Me.CmbKikan.Size = New System.Drawing.Size(77, 20)
        Me.CmbKikan.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(198, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "から"
        '
        'CmbKijunbi
        '
        Me.CmbKijunbi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKijunbi.Enabled = False
        Me.CmbKijunbi.FormattingEnabled = True
        Me.CmbKijunbi.Location = New System.Drawing.Point(97, 49)
        Me.CmbKijunbi.Name = "CmbKijunbi"
        Me.CmbKijunbi.Size = New System.Drawing.Size(95, 20)
        Me.CmbKijunbi.TabIndex = 3
        '
        'RbtnKikan
        '
        Me.RbtnKikan.AutoSize = True
        Me.RbtnKikan.Location = New System.Drawing.Point(20, 50)
        Me.RbtnKikan.Name = "RbtnKikan"
        Me.RbtnKikan.Size = New System.Drawing.Size(71, 16)
        Me.RbtnKikan.TabIndex = 2
        Me.RbtnKikan.Text = "期間指定"
        Me.RbtnKikan.UseVisualStyleBackColor = True
        '
        'RbtnNengetsu
        '
        Me.RbtnNengetsu.AutoSize = True
        Me.RbtnNengetsu.Checked = True
        Me.RbtnNengetsu.Location = New System.Drawing.Point(20, 19)
        Me.RbtnNengetsu.Name = "RbtnNengetsu"
        Me.RbtnNengetsu.Size = New System.Drawing.Size(71, 16)
        Me.RbtnNengetsu.TabIndex = 0
        Me.RbtnNengetsu.TabStop = True
        Me.RbtnNengetsu.Text = "年月指定"
        Me.RbtnNengetsu.UseVisualStyleBackColor = True
        '
        'ChkMukoPrint
        '
        Me.ChkMukoPrint.AutoSize = True
        Me.ChkMukoPrint.Location = New System.Drawing.Point(342, 39)
        Me.ChkMukoPrint.Name = "ChkMukoPrint"
        Me.ChkMukoPrint.Size = New System.Drawing.Size(146, 16)
        Me.ChkMukoPrint.TabIndex = 6
        Me.ChkMukoPrint.Text = "無効の利用者も出力する"
        Me.ChkMukoPrint.UseVisualStyleBackColor = True
        '
        'CmbKijunNengetsu
        '
        Me.CmbKijunNengetsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKijunNengetsu.FormattingEnabled = True
        Me.CmbKijunNengetsu.Location = New System.Drawing.Point(97, 17)
        Me.CmbKijunNengetsu.Name = "CmbKijunNengetsu"
        Me.CmbKijunNengetsu.Size = New System.Drawing.Size(95, 20)
        Me.CmbKijunNengetsu.TabIndex = 1
        '
        'GrpAtena
        '
        Me.GrpAtena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpAtena.Controls.Add(Me.RbtnRenrakusaki3)
        Me.GrpAtena.Controls.Add(Me.RbtnRenrakusaki2)
        Me.GrpAtena.Controls.Add(Me.RbtnRenrakusaki1)
        Me.GrpAtena.Controls.Add(Me.RbtnRiyosha)
        Me.GrpAtena.Controls.Add(Me.RbtnSeikyusaki)
        Me.GrpAtena.Location = New System.Drawing.Point(14, 129)
        Me.GrpAtena.Name = "GrpAtena"
        Me.GrpAtena.Size = New System.Drawing.Size(741, 42)
        Me.GrpAtena.TabIndex = 2
        Me.GrpAtena.TabStop = False
        Me.GrpAtena.Text = "宛名を指定する"
        '
        'RbtnRenrakusaki3
        '
        Me.RbtnRenrakusaki3.AutoSize = True
        Me.RbtnRenrakusaki3.Location = New System.Drawing.Point(320, 18)
        Me.RbtnRenrakusaki3.Name = "RbtnRenrakusaki3"
        Me.RbtnRenrakusaki3.Size = New System.Drawing.Size(67, 16)
        Me.RbtnRenrakusaki3.TabIndex = 4
        Me.RbtnRenrakusaki3.TabStop = True
        Me.RbtnRenrakusaki3.Text = "連絡先３"
        Me.RbtnRenrakusaki3.UseVisualStyleBackColor = True
        '
        'RbtnRenrakusaki2
        '
        Me.RbtnRenrakusaki2.AutoSize = True
        Me.RbtnRenrakusaki2.Location = New System.Drawing.Point(247, 18)
        Me.RbtnRenrakusaki2.Name = "RbtnRenrakusaki2"
        Me.RbtnRenrakusaki2.Size = New System.Drawing.Size(67, 16)
        Me.RbtnRenrakusaki2.TabIndex = 3
        Me.RbtnRenrakusaki2.TabStop = True
        Me.RbtnRenrakusaki2.Text = "連絡先２"
        Me.RbtnRenrakusaki2.UseVisualStyleBackColor = True
        '
        'RbtnRenrakusaki1
        '
        Me.RbtnRenrakusaki1.AutoSize = True
        Me.RbtnRenrakusaki1.Location = New System.Drawing.Point(174, 18)
        Me.RbtnRenrakusaki1.Name = "RbtnRenrakusaki1"
        Me.RbtnRenrakusaki1.Size = New System.Drawing.Size(67, 16)
        Me.RbtnRenrakusaki1.TabIndex = 2
        Me.RbtnRenrakusaki1.TabStop = True
        Me.RbtnRenrakusaki1.Text = "連絡先１"
        Me.RbtnRenrakusaki1.UseVisualStyleBackColor = True
        '
        'RbtnRiyosha
        '
        Me.RbtnRiyosha.AutoSize = True
        Me.RbtnRiyosha.Location = New System.Drawing.Point(85, 18)
        Me.RbtnRiyosha.Name = "RbtnRiyosha"
        Me.RbtnRiyosha.Size = New System.Drawing.Size(83, 16)
        Me.RbtnRiyosha.TabIndex = 1
        Me.RbtnRiyosha.TabStop = True
        Me.RbtnRiyosha.Text = "利用者本人"
        Me.RbtnRiyosha.UseVisualStyleBackColor = True
        '
        'RbtnSeikyusaki
        '
        Me.RbtnSeikyusaki.AutoSize = True
        Me.RbtnSeikyusaki.Location = New System.Drawing.Point(20, 18)
        Me.RbtnSeikyusaki.Name = "RbtnSeikyusaki"
        Me.RbtnSeikyusaki.Size = New System.Drawing.Size(59, 16)
        Me.RbtnSeikyusaki.TabIndex = 0
        Me.RbtnSeikyusaki.TabStop = True
        Me.RbtnSeikyusaki.Text = "請求先"
        Me.RbtnSeikyusaki.UseVisualStyleBackColor = True
        '
        'GrpRiyosha
        '
        Me.GrpRiyosha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpRiyosha.Controls.Add(Me.PnlRiyoshaList)
        Me.GrpRiyosha.Controls.Add(Me.PnlSelect2)
        Me.GrpRiyosha.Controls.Add(Me.pnlSelect1)
        Me.GrpRiyosha.Location = New System.Drawing.Point(14, 177)
        Me.GrpRiyosha.Name = "GrpRiyosha"
        Me.GrpRiyosha.Size = New System.Drawing.Size(741, 345)
        Me.GrpRiyosha.TabIndex = 3
        Me.GrpRiyosha.TabStop = False
        Me.GrpRiyosha.Text = "印刷する利用者を選択する"
        '
        'PnlRiyoshaList
        '
        Me.PnlRiyoshaList.Controls.Add(Me.LblKensu)
        Me.PnlRiyoshaList.Controls.Add(Me.ChkJogai)
        Me.PnlRiyoshaList.Controls.Add(Me.btnSelect)
        Me.PnlRiyoshaList.Controls.Add(Me.DgvRiyosha)
        Me.PnlRiyoshaList.Controls.Add(Me.MySelectYomi1)
        Me.PnlRiyoshaList.Controls.Add(Me.txt氏名)
        Me.PnlRiyoshaList.Controls.Add(Me.lbl氏名)
        Me.PnlRiyoshaList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlRiyoshaList.Location = New System.Drawing.Point(3, 79)
        Me.PnlRiyoshaList.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlRiyoshaList.Name = "PnlRiyoshaList"
        Me.PnlRiyoshaList.Size = New System.Drawing.Size(735, 263)
        Me.PnlRiyoshaList.TabIndex = 2
        '
        'LblKensu
        '
        Me.LblKensu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblKensu.Location = New System.Drawing.Point(507, 234)
        Me.LblKensu.Name = "LblKensu"
        Me.LblKensu.Size = New System.Drawing.Size(212, 12)
        Me.LblKensu.TabIndex = 0
        Me.LblKensu.Text = "選択済み999件　未選択999件　/全999件"
        Me.LblKensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkJogai
        '
        Me.ChkJogai.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkJogai.AutoSize = True
        Me.ChkJogai.Location = New System.Drawing.Point(155, 233)
        Me.ChkJogai.Name = "ChkJogai"
        Me.ChkJogai.Size = New System.Drawing.Size(230, 16)
        Me.ChkJogai.TabIndex = 6
        Me.ChkJogai.Text = "宛名未設定は除外する(連絡先１～３のみ)"
        Me.ChkJogai.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(15, 229)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(123, 23)
        Me.btnSelect.TabIndex = 5
        Me.btnSelect.Text = "全員のチェックをはずす"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'DgvRiyosha
        '
        Me.DgvRiyosha.AllowUserToAddRows = False
        Me.DgvRiyosha.AllowUserToDeleteRows = False
        Me.DgvRiyosha.AllowUserToResizeRows = False
        Me.DgvRiyosha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvRiyosha.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle279
        Me.DgvRiyosha.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvRiyosha.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClmSelect, Me.ClmName, Me.ClmKana, Me.ClmAtena_Seikyusaki, Me.ClmYubinBango_Seikyusaki, Me.ClmJusho_Seikyusaki, Me.ClmAtena_Riyosha, Me.ClmYubinBango_Riyosha, Me.ClmJusho_Riyosha, Me.ClmAtena_Renrakusaki1, Me.ClmYubinBango_Renrakusaki1, Me.ClmJusho_Renrakusaki1, Me.ClmAtena_Renrakusaki2, Me.ClmYubinBango_Renrakusaki2, Me.ClmJusho_Renrakusaki2, Me.ClmAtena_Renrakusaki3, Me.ClmYubinBango_Renrakusaki3, Me.ClmJusho_Renrakusaki3})
        Me.DgvRiyosha.Location = New System.Drawing.Point(15, 34)
        Me.DgvRiyosha.MultiSelect = False
        Me.DgvRiyosha.Name = "DgvRiyosha"
        Me.DgvRiyosha.RowHeadersVisible = False
        DataGridViewCellStyle280.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle280.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle280.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle280.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.DgvRiyosha.RowsDefaultCellStyle = DataGridViewCellStyle280
        Me.DgvRiyosha.RowTemplate.Height = 18
        Me.DgvRiyosha.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvRiyosha.Size = New System.Drawing.Size(704, 216)
        Me.DgvRiyosha.TabIndex = 4
        '
        'ClmSelect
        '
        Me.ClmSelect.Frozen = True
        Me.ClmSelect.HeaderText = ""
        Me.ClmSelect.Name = "ClmSelect"
        Me.ClmSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClmSelect.Width = 20
        '
        'ClmName
        '
        Me.ClmName.Frozen = True
        Me.ClmName.HeaderText = "利用者名"
        Me.ClmName.Name = "ClmName"
        Me.ClmName.ReadOnly = True
        Me.ClmName.Width = 110
        '
        'ClmKana
        '
        Me.ClmKana.HeaderText = "カナ名"
        Me.ClmKana.Name = "ClmKana"
        Me.ClmKana.ReadOnly = True
        Me.ClmKana.Width = 110
        '
        'ClmAtena_Seikyusaki
        '
        Me.ClmAtena_Seikyusaki.HeaderText = "宛名"
        Me.ClmAtena_Seikyusaki.Name = "ClmAtena_Seikyusaki"
        Me.ClmAtena_Seikyusaki.ReadOnly = True
        Me.ClmAtena_Seikyusaki.Width = 110
        '
        'ClmYubinBango_Seikyusaki
        '
        Me.ClmYubinBango_Seikyusaki.HeaderText = "〒"
        Me.ClmYubinBango_Seikyusaki.Name = "ClmYubinBango_Seikyusaki"
        Me.ClmYubinBango_Seikyusaki.ReadOnly = True
        Me.ClmYubinBango_Seikyusaki.Width = 65
        '
        'ClmJusho_Seikyusaki
        '
        Me.ClmJusho_Seikyusaki.HeaderText = "住所"
        Me.ClmJusho_Seikyusaki.Name = "ClmJusho_Seikyusaki"
        Me.ClmJusho_Seikyusaki.ReadOnly = True
        Me.ClmJusho_Seikyusaki.Width = 300
        '
        'ClmAtena_Riyosha
        '
        Me.ClmAtena_Riyosha.HeaderText = "宛名"
        Me.ClmAtena_Riyosha.Name = "ClmAtena_Riyosha"
        Me.ClmAtena_Riyosha.ReadOnly = True
        Me.ClmAtena_Riyosha.Visible = False
        Me.ClmAtena_Riyosha.Width = 110
        '
        'ClmYubinBango_Riyosha
        '
        Me.ClmYubinBango_Riyosha.HeaderText = "〒"
        Me.ClmYubinBango_Riyosha.Name = "ClmYubinBango_Riyosha"
        Me.ClmYubinBango_Riyosha.ReadOnly = True
        Me.ClmYubinBango_Riyosha.Visible = False
        Me.ClmYubinBango_Riyosha.Width = 65
        '
        'ClmJusho_Riyosha
        '
        Me.ClmJusho_Riyosha.HeaderText = "住所"
        Me.ClmJusho_Riyosha.Name = "ClmJusho_Riyosha"
        Me.ClmJusho_Riyosha.ReadOnly = True
        Me.ClmJusho_Riyosha.Visible = False
        Me.ClmJusho_Riyosha.Width = 300
        '
        'ClmAtena_Renrakusaki1
        '
        Me.ClmAtena_Renrakusaki1.HeaderText = "宛名"
        Me.ClmAtena_Renrakusaki1.Name = "ClmAtena_Renrakusaki1"
        Me.ClmAtena_Renrakusaki1.ReadOnly = True
        Me.ClmAtena_Renrakusaki1.Visible = False
        Me.ClmAtena_Renrakusaki1.Width = 110
        '
        'ClmYubinBango_Renrakusaki1
        '
        Me.ClmYubinBango_Renrakusaki1.HeaderText = "〒"
        Me.ClmYubinBango_Renrakusaki1.Name = "ClmYubinBango_Renrakusaki1"
        Me.ClmYubinBango_Renrakusaki1.ReadOnly = True
        Me.ClmYubinBango_Renrakusaki1.Visible = False
        Me.ClmYubinBango_Renrakusaki1.Width = 65
        '
        'ClmJusho_Renrakusaki1
        '
        Me.ClmJusho_Renrakusaki1.HeaderText = "住所"
        Me.ClmJusho_Renrakusaki1.Name = "ClmJusho_Renrakusaki1"
        Me.ClmJusho_Renrakusaki1.ReadOnly = True
        Me.ClmJusho_Renrakusaki1.Visible = False
        Me.ClmJusho_Renrakusaki1.Width = 300
        '
        'ClmAtena_Renrakusaki2
        '
        Me.ClmAtena_Renrakusaki2.HeaderText = "宛名"
        Me.ClmAtena_Renrakusaki2.Name = "ClmAtena_Renrakusaki2"
        Me.ClmAtena_Renrakusaki2.ReadOnly = True
        Me.ClmAtena_Renrakusaki2.Visible = False
        Me.ClmAtena_Renrakusaki2.Width = 110
        '
        'ClmYubinBango_Renrakusaki2
        '
        Me.ClmYubinBango_Renrakusaki2.HeaderText = "〒"
        Me.ClmYubinBango_Renrakusaki2.Name = "ClmYubinBango_Renrakusaki2"
        Me.ClmYubinBango_Renrakusaki2.ReadOnly = True
        Me.ClmYubinBango_Renrakusaki2.Visible = False
        Me.ClmYubinBango_Renrakusaki2.Width = 65
        '
        'ClmJusho_Renrakusaki2
        '
        Me.ClmJusho_Renrakusaki2.HeaderText = "住所"
        Me.ClmJusho_Renrakusaki2.Name = "ClmJusho_Renrakusaki2"
        Me.ClmJusho_Renrakusaki2.ReadOnly = True
        Me.ClmJusho_Renrakusaki2.Visible = False
        Me.ClmJusho_Renrakusaki2.Width = 300
        '
        'ClmAtena_Renrakusaki3
        '
        Me.ClmAtena_Renrakusaki3.HeaderText = "宛名"
        Me.ClmAtena_Renrakusaki3.Name = "ClmAtena_Renrakusaki3"
        Me.ClmAtena_Renrakusaki3.ReadOnly = True
        Me.ClmAtena_Renrakusaki3.Visible = False
        Me.ClmAtena_Renrakusaki3.Width = 110
        '
        'ClmYubinBango_Renrakusaki3
        '
        Me.ClmYubinBango_Renrakusaki3.HeaderText = "〒"
        Me.ClmYubinBango_Renrakusaki3.Name = "ClmYubinBango_Renrakusaki3"
        Me.ClmYubinBango_Renrakusaki3.ReadOnly = True
        Me.ClmYubinBango_Renrakusaki3.Visible = False
        Me.ClmYubinBango_Renrakusaki3.Width = 65
        '
        'ClmJusho_Renrakusaki3
        '
        Me.ClmJusho_Renrakusaki3.HeaderText = "住所"
        Me.ClmJusho_Renrakusaki3.Name = "ClmJusho_Renrakusaki3"
        Me.ClmJusho_Renrakusaki3.ReadOnly = True
        Me.ClmJusho_Renrakusaki3.Visible = False
        Me.ClmJusho_Renrakusaki3.Width = 300
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(17, 3)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 1
        '
        'txt氏名
        '
        Me.txt氏名.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt氏名.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txt氏名.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt氏名.Location = New System.Drawing.Point(351, 3)
        Me.txt氏名.Name = "txt氏名"
        Me.txt氏名.Size = New System.Drawing.Size(146, 19)
        Me.txt氏名.TabIndex = 3
        '
        'lbl氏名
        '
        Me.lbl氏名.AutoSize = True
        Me.lbl氏名.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl氏名.Location = New System.Drawing.Point(260, 6)
        Me.lbl氏名.Name = "lbl氏名"
        Me.lbl氏名.Size = New System.Drawing.Size(90, 12)
        Me.lbl氏名.TabIndex = 2
        Me.lbl氏名.Text = "氏名（ｶﾅ）で検索"
        '
        'PnlSelect2
        '
        Me.PnlSelect2.Controls.Add(Me.lblフロア)
        Me.PnlSelect2.Controls.Add(Me.cmbフロア)
        Me.PnlSelect2.Controls.Add(Me.Label2)
        Me.PnlSelect2.Controls.Add(Me.cmb備考ユニット名等)
        Me.PnlSelect2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlSelect2.Location = New System.Drawing.Point(3, 47)
        Me.PnlSelect2.Name = "PnlSelect2"
        Me.PnlSelect2.Size = New System.Drawing.Size(735, 32)
        Me.PnlSelect2.TabIndex = 1
        '
        'lblフロア
        '
        Me.lblフロア.AutoSize = True
        Me.lblフロア.Location = New System.Drawing.Point(17, 10)
        Me.lblフロア.Name = "lblフロア"
        Me.lblフロア.Size = New System.Drawing.Size(31, 12)
        Me.lblフロア.TabIndex = 0
        Me.lblフロア.Text = "フロア"
        '
        'cmbフロア
        '
        Me.cmbフロア.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbフロア.FormattingEnabled = True
        Me.cmbフロア.Location = New System.Drawing.Point(64, 7)
        Me.cmbフロア.Name = "cmbフロア"
        Me.cmbフロア.Size = New System.Drawing.Size(121, 20)
        Me.cmbフロア.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(195, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "備考" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ユニット名等)"
        '
        'cmb備考ユニット名等
        '
        Me.cmb備考ユニット名等.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb備考ユニット名等.FormattingEnabled = True
        Me.cmb備考ユニット名等.Location = New System.Drawing.Point(268, 7)
        Me.cmb備考ユニット名等.Name = "cmb備考ユニット名等"
        Me.cmb備考ユニット名等.Size = New System.Drawing.Size(121, 20)
        Me.cmb備考ユニット名等.TabIndex = 3
        '
        'pnlSelect1
        '
        Me.pnlSelect1.Controls.Add(Me.MyCmbBtn介護医療)
        Me.pnlSelect1.Controls.Add(Me.MyBtn事業)
        Me.pnlSelect1.Controls.Add(Me.MyBtn予防)
        Me.pnlSelect1.Controls.Add(Me.MyBtn居宅)
        Me.pnlSelect1.Controls.Add(Me.CmbService)
        Me.pnlSelect1.Controls.Add(Me.LblService)
        Me.pnlSelect1.Controls.Add(Me.Label3)
        Me.pnlSelect1.Controls.Add(Me.CmbTantosha)
        Me.pnlSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSelect1.Location = New System.Drawing.Point(3, 15)
        Me.pnlSelect1.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSelect1.Name = "pnlSelect1"
        Me.pnlSelect1.Size = New System.Drawing.Size(735, 32)
        Me.pnlSelect1.TabIndex = 0
        '
        'MyCmbBtn介護医療
        '
        Me.MyCmbBtn介護医療._MyIsクリックのトグル条件に非選択状態あり = False
        Me.MyCmbBtn介護医療._MyIs非選択状態なし = False
        Me.MyCmbBtn介護医療._MyTag = ""
        Me.MyCmbBtn介護医療._Myツールチップ = ""
        Me.MyCmbBtn介護医療._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyCmbBtn介護医療._Myフォーカス_明影色 = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(108, Byte), Integer))
        Me.MyCmbBtn介護医療._Myフォーカス_暗影色 = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(108, Byte), Integer))
        Me.MyCmbBtn介護医療._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.MyCmbBtn介護医療._My指定の文字列で文字色を変更するSelectedIndex = 9999
        Me.MyCmbBtn介護医療._My指定の文字列で文字色を変更する文字色 = System.Drawing.Color.Empty
        Me.MyCmbBtn介護医療._My選択時_文字色 = System.Drawing.Color.White
        Me.MyCmbBtn介護医療._My選択時_明影色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyCmbBtn介護医療._My選択時_暗影色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyCmbBtn介護医療._My選択時_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyCmbBtn介護医療._My非選択_文字色 = System.Drawing.Color.Black
        Me.MyCmbBtn介護医療._My非選択_明影色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyCmbBtn介護医療._My非選択_暗影色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyCmbBtn介護医療._My非選択_表面色 = System.Drawing.Color.White
        Me.MyCmbBtn介護医療._My非選択時_文字列 = ""
        Me.MyCmbBtn介護医療._My非選択状態から始めてクリックされたときのデフォルト値 = Nothing
        Me.MyCmbBtn介護医療.Is直接値入力あり = False
        Me.MyCmbBtn介護医療.Items = Nothing
        Me.MyCmbBtn介護医療.Location = New System.Drawing.Point(661, 6)
        Me.MyCmbBtn介護医療.Name = "MyCmbBtn介護医療"
        Me.MyCmbBtn介護医療.SelectedIndex = -1
        Me.MyCmbBtn介護医療.SelectedItem = Nothing
        Me.MyCmbBtn介護医療.Size = New System.Drawing.Size(70, 20)
        Me.MyCmbBtn介護医療.TabIndex = 5
        Me.MyCmbBtn介護医療.直接値入力_単位 = Nothing
        '
        'MyBtn事業
        '
        Me.MyBtn事業._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn事業._MyIs選択状態 = False
        Me.MyBtn事業._Myツールチップ = ""
        Me.MyBtn事業._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn事業._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn事業._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn事業._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn事業._Myボタンタイプ = FCLib.en.ButtonType.NomalType
        Me.MyBtn事業._My文字列 = "総合事業"
        Me.MyBtn事業._My文字列フォント = Nothing
        Me.MyBtn事業._My文字表示位置 = FCLib.en.文字列表示位置.MD_左上
        Me.MyBtn事業._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn事業._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn事業._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn事業._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn事業._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn事業._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn事業._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn事業._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn事業._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn事業._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn事業._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn事業._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn事業.Location = New System.Drawing.Point(596, 6)
        Me.MyBtn事業.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.MyBtn事業.Name = "MyBtn事業"
        Me.MyBtn事業.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn事業.TabIndex = 2
        Me.MyBtn事業.Tag = "事業ボタン"
        '
        'MyBtn予防
        '
        Me.MyBtn予防._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn予防._MyIs選択状態 = False
        Me.MyBtn予防._Myツールチップ = ""
        Me.MyBtn予防._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.NomalType
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防._My文字列フォント = Nothing
        Me.MyBtn予防._My文字表示位置 = FCLib.en.文字列表示位置.MD_左上
        Me.MyBtn予防._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn予防._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn予防._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn予防.Location = New System.Drawing.Point(535, 6)
        Me.MyBtn予防.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn予防.TabIndex = 1
        Me.MyBtn予防.Tag = "予防ボタン"
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn居宅._MyIs選択状態 = False
        Me.MyBtn居宅._Myツールチップ = ""
        Me.MyBtn居宅._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.NomalType
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅._My文字列フォント = Nothing
        Me.MyBtn居宅._My文字表示位置 = FCLib.en.文字列表示位置.MD_左上
        Me.MyBtn居宅._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn居宅._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn居宅._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn居宅.Location = New System.Drawing.Point(474, 6)
        Me.MyBtn居宅.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn居宅.TabIndex = 0
        Me.MyBtn居宅.Tag = "居宅ボタン"
        '
        'CmbService
        '
        Me.CmbService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbService.FormattingEnabled = True
        Me.CmbService.Location = New System.Drawing.Point(282, 6)
        Me.CmbService.Name = "CmbService"
        Me.CmbService.Size = New System.Drawing.Size(186, 20)
        Me.CmbService.TabIndex = 3
        '
        'LblService
        '
        Me.LblService.AutoSize = True
        Me.LblService.Location = New System.Drawing.Point(234, 9)
        Me.LblService.Name = "LblService"
        Me.LblService.Size = New System.Drawing.Size(42, 12)
        Me.LblService.TabIndex = 2
        Me.LblService.Text = "サービス"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "担当者"
        '
        'CmbTantosha
        '
        Me.CmbTantosha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTantosha.FormattingEnabled = True
        Me.CmbTantosha.Location = New System.Drawing.Point(64, 6)
        Me.CmbTantosha.Name = "CmbTantosha"
        Me.CmbTantosha.Size = New System.Drawing.Size(159, 20)
        Me.CmbTantosha.TabIndex = 1
        '
        'GrpPrintOption
        '
        Me.GrpPrintOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpPrintOption.Controls.Add(Me.ChkShotai)
        Me.GrpPrintOption.Controls.Add(Me.ChkAtena2)
        Me.GrpPrintOption.Controls.Add(Me.ChkAtena1)
        Me.GrpPrintOption.Controls.Add(Me.ChkTodofuken)
        Me.GrpPrintOption.Location = New System.Drawing.Point(15, 528)
        Me.GrpPrintOption.Name = "GrpPrintOption"
        Me.GrpPrintOption.Size = New System.Drawing.Size(585, 122)
        Me.GrpPrintOption.TabIndex = 4
        Me.GrpPrintOption.TabStop = False
        Me.GrpPrintOption.Text = "印刷設定"
        '
        'ChkShotai
        '
        Me.ChkShotai.AutoSize = True
        Me.ChkShotai.Location = New System.Drawing.Point(20, 84)
        Me.ChkShotai.Name = "ChkShotai"
        Me.ChkShotai.Size = New System.Drawing.Size(277, 16)
        Me.ChkShotai.TabIndex = 3
        Me.ChkShotai.Text = "明朝系書体で印刷する（初期設定はゴシック系書体）"
        Me.ChkShotai.UseVisualStyleBackColor = True
        '
        'ChkAtena2
        '
        Me.ChkAtena2.AutoSize = True
        Me.ChkAtena2.Enabled = False
        Me.ChkAtena2.Location = New System.Drawing.Point(36, 62)
        Me.ChkAtena2.Name = "ChkAtena2"
        Me.ChkAtena2.Size = New System.Drawing.Size(255, 16)
        Me.ChkAtena2.TabIndex = 2
        Me.ChkAtena2.Text = "項目名「ご利用者：」は不要　例：（○○○○様）"
        Me.ChkAtena2.UseVisualStyleBackColor = True
        '
        'ChkAtena1
        '
        Me.ChkAtena1.AutoSize = True
        Me.ChkAtena1.Location = New System.Drawing.Point(20, 40)
        Me.ChkAtena1.Name = "ChkAtena1"
        Me.ChkAtena1.Size = New System.Drawing.Size(334, 16)
        Me.ChkAtena1.TabIndex = 1
        Me.ChkAtena1.Text = "宛名＋ご利用者名を印刷する　　　例：（ご利用者：○○○○様）"
        Me.ChkAtena1.UseVisualStyleBackColor = True
        '
        'ChkTodofuken
        '
        Me.ChkTodofuken.AutoSize = True
        Me.ChkTodofuken.Location = New System.Drawing.Point(20, 18)
        Me.ChkTodofuken.Name = "ChkTodofuken"
        Me.ChkTodofuken.Size = New System.Drawing.Size(124, 16)
        Me.ChkTodofuken.TabIndex = 0
        Me.ChkTodofuken.Text = "都道府県を省略する"
        Me.ChkTodofuken.UseVisualStyleBackColor = True
        '
        'GrpStartPosition
        '
        Me.GrpStartPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint12)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint11)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint10)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint9)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint8)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint7)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint6)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint5)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint4)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint3)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint2)
        Me.GrpStartPosition.Controls.Add(Me.LblPrint1)
        Me.GrpStartPosition.Location = New System.Drawing.Point(605, 528)
        Me.GrpStartPosition.Name = "GrpStartPosition"
        Me.GrpStartPosition.Size = New System.Drawing.Size(150, 122)
        Me.GrpStartPosition.TabIndex = 5
        Me.GrpStartPosition.TabStop = False
        Me.GrpStartPosition.Text = "1ページ目の印刷開始位置"
        '
        'LblPrint12
        '
        Me.LblPrint12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint12.Location = New System.Drawing.Point(74, 93)
        Me.LblPrint12.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint12.Name = "LblPrint12"
        Me.LblPrint12.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint12.TabIndex = 11
        Me.LblPrint12.Text = "１２"
        Me.LblPrint12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint11
        '
        Me.LblPrint11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint11.Location = New System.Drawing.Point(10, 93)
        Me.LblPrint11.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint11.Name = "LblPrint11"
        Me.LblPrint11.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint11.TabIndex = 10
        Me.LblPrint11.Text = "１１"
        Me.LblPrint11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint10
        '
        Me.LblPrint10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint10.Location = New System.Drawing.Point(74, 78)
        Me.LblPrint10.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint10.Name = "LblPrint10"
        Me.LblPrint10.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint10.TabIndex = 9
        Me.LblPrint10.Text = "１０"
        Me.LblPrint10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint9
        '
        Me.LblPrint9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint9.Location = New System.Drawing.Point(10, 78)
        Me.LblPrint9.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint9.Name = "LblPrint9"
        Me.LblPrint9.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint9.TabIndex = 8
        Me.LblPrint9.Text = "９"
        Me.LblPrint9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint8
        '
        Me.LblPrint8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint8.Location = New System.Drawing.Point(74, 63)
        Me.LblPrint8.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint8.Name = "LblPrint8"
        Me.LblPrint8.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint8.TabIndex = 7
        Me.LblPrint8.Text = "８"
        Me.LblPrint8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint7
        '
        Me.LblPrint7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint7.Location = New System.Drawing.Point(10, 63)
        Me.LblPrint7.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint7.Name = "LblPrint7"
        Me.LblPrint7.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint7.TabIndex = 6
        Me.LblPrint7.Text = "７"
        Me.LblPrint7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint6
        '
        Me.LblPrint6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint6.Location = New System.Drawing.Point(74, 48)
        Me.LblPrint6.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint6.Name = "LblPrint6"
        Me.LblPrint6.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint6.TabIndex = 5
        Me.LblPrint6.Text = "６"
        Me.LblPrint6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint5
        '
        Me.LblPrint5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint5.Location = New System.Drawing.Point(10, 48)
        Me.LblPrint5.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint5.Name = "LblPrint5"
        Me.LblPrint5.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint5.TabIndex = 4
        Me.LblPrint5.Text = "５"
        Me.LblPrint5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint4
        '
        Me.LblPrint4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint4.Location = New System.Drawing.Point(74, 33)
        Me.LblPrint4.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint4.Name = "LblPrint4"
        Me.LblPrint4.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint4.TabIndex = 3
        Me.LblPrint4.Text = "４"
        Me.LblPrint4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint3
        '
        Me.LblPrint3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint3.Location = New System.Drawing.Point(10, 33)
        Me.LblPrint3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint3.Name = "LblPrint3"
        Me.LblPrint3.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint3.TabIndex = 2
        Me.LblPrint3.Text = "３"
        Me.LblPrint3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint2
        '
        Me.LblPrint2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint2.Location = New System.Drawing.Point(74, 18)
        Me.LblPrint2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint2.Name = "LblPrint2"
        Me.LblPrint2.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint2.TabIndex = 1
        Me.LblPrint2.Text = "２"
        Me.LblPrint2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrint1
        '
        Me.LblPrint1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPrint1.Location = New System.Drawing.Point(10, 18)
        Me.LblPrint1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPrint1.Name = "LblPrint1"
        Me.LblPrint1.Size = New System.Drawing.Size(65, 16)
        Me.LblPrint1.TabIndex = 0
        Me.LblPrint1.Text = "１"
        Me.LblPrint1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(546, 662)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(209, 27)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(98, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "次へ(プレビュー)"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(108, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(97, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'd宛名ラベル印刷
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GrpStartPosition)
        Me.Controls.Add(Me.GrpPrintOption)
        Me.Controls.Add(Me.GrpRiyosha)
        Me.Controls.Add(Me.GrpAtena)
        Me.Controls.Add(Me.GrpTaishoKikan)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d宛名ラベル印刷"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "宛名ラベル印刷"
        Me.GrpTaishoKikan.ResumeLayout(False)
        Me.GrpTaishoKikan.PerformLayout()
        Me.GrpAtena.ResumeLayout(False)
        Me.GrpAtena.PerformLayout()
        Me.GrpRiyosha.ResumeLayout(False)
        Me.PnlRiyoshaList.ResumeLayout(False)
        Me.PnlRiyoshaList.PerformLayout()
        CType(Me.DgvRiyosha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlSelect2.ResumeLayout(False)
        Me.PnlSelect2.PerformLayout()
        Me.pnlSelect1.ResumeLayout(False)
        Me.pnlSelect1.PerformLayout()
        Me.GrpPrintOption.ResumeLayout(False)
        Me.GrpPrintOption.PerformLayout()
        Me.GrpStartPosition.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
