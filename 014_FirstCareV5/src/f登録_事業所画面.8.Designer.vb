Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form


#Region " Windows フォーム デザイナで必要です。 "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'TextBox2
        '
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(428, 267)
        Me.TextBox2.TabIndex = 13
        Me.TextBox2.Tag = "備考,varchar,1400"
        '
        'panel地域区分
        '
        Me.panel地域区分.Controls.Add(Me.cmb地域区分)
        Me.panel地域区分.Location = New System.Drawing.Point(58, 0)
        Me.panel地域区分.Name = "panel地域区分"
        Me.panel地域区分.Size = New System.Drawing.Size(157, 21)
        Me.panel地域区分.TabIndex = 4
        '
        'cmb地域区分
        '
        Me.cmb地域区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb地域区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb地域区分.FormattingEnabled = True
        Me.cmb地域区分.Location = New System.Drawing.Point(6, 0)
        Me.cmb地域区分.Name = "cmb地域区分"
        Me.cmb地域区分.Size = New System.Drawing.Size(139, 20)
        Me.cmb地域区分.TabIndex = 10
        Me.cmb地域区分.Tag = "地域区分,varchar,20"
        '
        'panel事業区分
        '
        Me.panel事業区分.Controls.Add(Me.RadioButton34)
        Me.panel事業区分.Controls.Add(Me.RadioButton27)
        Me.panel事業区分.Controls.Add(Me.RadioButton28)
        Me.panel事業区分.Location = New System.Drawing.Point(433, 0)
        Me.panel事業区分.Name = "panel事業区分"
        Me.panel事業区分.Size = New System.Drawing.Size(232, 21)
        Me.panel事業区分.TabIndex = 5
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(139, 2)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton34.TabIndex = 2
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Tag = "事業区分,varchar,20,5.地域密着型"
        Me.RadioButton34.Text = "5.地域密着型"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(63, 2)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton27.TabIndex = 1
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Tag = "事業区分,varchar,20,2.基準該当"
        Me.RadioButton27.Text = "2.基準該当"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton28.TabIndex = 0
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Tag = "事業区分,varchar,20,1.指定"
        Me.RadioButton28.Text = "1.指定"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(14, 175)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 159
        Me.Label16.Text = "法人名称"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox1.Location = New System.Drawing.Point(73, 168)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(395, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Tag = "正式名称,varchar,100"
        '
        'lbl生活保護法指定
        '
        Me.lbl生活保護法指定.AutoSize = True
        Me.lbl生活保護法指定.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.lbl生活保護法指定.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl生活保護法指定.Location = New System.Drawing.Point(688, 3)
        Me.lbl生活保護法指定.Name = "lbl生活保護法指定"
        Me.lbl生活保護法指定.Size = New System.Drawing.Size(95, 12)
        Me.lbl生活保護法指定.TabIndex = 154
        Me.lbl生活保護法指定.Text = "生活保護法指定："
        '
        'panel生活保護法指定
        '
        Me.panel生活保護法指定.Controls.Add(Me.RadioButton2)
        Me.panel生活保護法指定.Controls.Add(Me.RadioButton1)
        Me.panel生活保護法指定.Location = New System.Drawing.Point(780, -1)
        Me.panel生活保護法指定.Name = "panel生活保護法指定"
        Me.panel生活保護法指定.Size = New System.Drawing.Size(89, 21)
        Me.panel生活保護法指定.TabIndex = 6
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(46, 2)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "詳細_生活保護法指定,varchar,10,1.なし"
        Me.RadioButton2.Text = "なし"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "詳細_生活保護法指定,varchar,10,2.あり"
        Me.RadioButton1.Text = "あり"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'lbl事業区分
        '
        Me.lbl事業区分.AutoSize = True
        Me.lbl事業区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.lbl事業区分.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl事業区分.Location = New System.Drawing.Point(376, 3)
        Me.lbl事業区分.Name = "lbl事業区分"
        Me.lbl事業区分.Size = New System.Drawing.Size(59, 12)
        Me.lbl事業区分.TabIndex = 152
        Me.lbl事業区分.Text = "事業区分："
        '
        'lbl地域区分
        '
        Me.lbl地域区分.AutoSize = True
        Me.lbl地域区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.lbl地域区分.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl地域区分.Location = New System.Drawing.Point(4, 4)
        Me.lbl地域区分.Name = "lbl地域区分"
        Me.lbl地域区分.Size = New System.Drawing.Size(59, 12)
        Me.lbl地域区分.TabIndex = 150
        Me.lbl地域区分.Text = "地域区分："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 12)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "E-Mail"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "ホームページ"
        '
        'baseサービス種類別プロパティ
        '
        Me.baseサービス種類別プロパティ.AutoScroll = True
        Me.baseサービス種類別プロパティ.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.baseサービス種類別プロパティ.Controls.Add(Me.Tlpサービス種類プロパティ)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.panel地域区分ほか)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.base非表示用)
        Me.baseサービス種類別プロパティ.Location = New System.Drawing.Point(-2, -2)
        Me.baseサービス種類別プロパティ.Name = "baseサービス種類別プロパティ"
        Me.baseサービス種類別プロパティ.Size = New System.Drawing.Size(945, 301)
        Me.baseサービス種類別プロパティ.TabIndex = 132
        '
        'Tlpサービス種類プロパティ
        '
        Me.Tlpサービス種類プロパティ.AutoSize = True
        Me.Tlpサービス種類プロパティ.ColumnCount = 1
        Me.Tlpサービス種類プロパティ.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 928.0!))
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp34_介護予防療養指導, 0, 49)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp31_療養指導, 0, 48)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp2B_予防短期介護医療院, 0, 47)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp2A_短期介護医療院, 0, 46)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp27_短期特定施設, 0, 33)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp79_短期看護小規模, 0, 44)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp67_予防福祉用具, 0, 25)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp77_看護小規模多機能, 0, 43)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp76_定期巡回随時訪問介護看護, 0, 42)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp66_予防通所リハ, 0, 23)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp16_通所リハ, 0, 22)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp17_福祉用具, 0, 24)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp23_短期医療, 0, 31)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp75_予防小規模多機能, 0, 41)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp24_予防短期入所, 0, 28)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp73_小規模多機能, 0, 40)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp25_予防短期老健, 0, 30)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp71_夜間訪問, 0, 39)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp65_予防通所介護, 0, 14)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpA8_通所型サービス独自定額, 0, 18)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp69_予防短期小規模, 0, 38)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp63_予防訪問看護, 0, 10)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp64_予防訪問リハ, 0, 12)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp68_短期小規模, 0, 37)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpA7_通所型サービス独自定率, 0, 17)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp13_訪問看護, 0, 9)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp14_訪問リハ, 0, 11)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp38_短期痴呆共同, 0, 35)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpA6_通所型サービス独自, 0, 16)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp39_介護予防短期痴呆共同, 0, 36)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp22_短期老健, 0, 29)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp28_短期地域特定施設, 0, 34)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp62_予防訪問入浴, 0, 8)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp26_予防短期医療, 0, 32)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp12_訪問入浴, 0, 7)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp61_予防訪問介護, 0, 4)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp74_予防認知通所, 0, 20)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp72_認知通所, 0, 19)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp21_短期入所, 0, 27)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp11_訪問介護, 0, 3)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp43_居宅介護支援, 0, 0)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp46_予防居宅介護支援, 0, 1)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp15_通所介護, 0, 13)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpAF_介護予防ケアマネジメント, 0, 2)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpA5_通所型サービスみなし, 0, 15)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpA1訪問型サービスみなし, 0, 5)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grpA2訪問型サービス独自, 0, 6)
        Me.Tlpサービス種類プロパティ.Controls.Add(Me.grp78_地域密着型通所介護, 0, 21)
        Me.Tlpサービス種類プロパティ.Location = New System.Drawing.Point(0, 27)
        Me.Tlpサービス種類プロパティ.Name = "Tlpサービス種類プロパティ"
        Me.Tlpサービス種類プロパティ.RowCount = 49
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlpサービス種類プロパティ.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlpサービス種類プロパティ.Size = New System.Drawing.Size(928, 13744)
        Me.Tlpサービス種類プロパティ.TabIndex = 204
        '
        'grp34_介護予防療養指導
        '
        Me.grp34_介護予防療養指導.Controls.Add(Me.GroupBox97)
        Me.grp34_介護予防療養指導.Location = New System.Drawing.Point(3, 13603)
        Me.grp34_介護予防療養指導.Name = "grp34_介護予防療養指導"
        Me.grp34_介護予防療養指導.Size = New System.Drawing.Size(915, 129)
        Me.grp34_介護予防療養指導.TabIndex = 148
        Me.grp34_介護予防療養指導.TabStop = False
        Me.grp34_介護予防療養指導.Text = "34.介護予防居宅療養管理指導"
        '
        'GroupBox97
        '
        Me.GroupBox97.Controls.Add(Me.Panel370)
        Me.GroupBox97.Controls.Add(Me.Label626)
        Me.GroupBox97.Controls.Add(Me.Panel371)
        Me.GroupBox97.Controls.Add(Me.Label627)
        Me.GroupBox97.Controls.Add(Me.Panel373)
        Me.GroupBox97.Controls.Add(Me.Label629)
        Me.GroupBox97.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox97.Name = "GroupBox97"
        Me.GroupBox97.Size = New System.Drawing.Size(634, 92)
        Me.GroupBox97.TabIndex = 21
        Me.GroupBox97.TabStop = False
        Me.GroupBox97.Text = "その他該当する体制等"
        '
        'Panel370
        '
        Me.Panel370.Controls.Add(Me.RadioButton975)
        Me.Panel370.Controls.Add(Me.RadioButton976)
        Me.Panel370.Location = New System.Drawing.Point(167, 55)
        Me.Panel370.Name = "Panel370"
        Me.Panel370.Size = New System.Drawing.Size(298, 20)
        Me.Panel370.TabIndex = 22
        '
        'RadioButton975
        '
        Me.RadioButton975.AutoSize = True
        Me.RadioButton975.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton975.Name = "RadioButton975"
        Me.RadioButton975.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton975.TabIndex = 1
        Me.RadioButton975.TabStop = True
        Me.RadioButton975.Tag = "詳細_介護予防療養指導_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton975.Text = "2.該当"
        Me.RadioButton975.UseVisualStyleBackColor = True
        '
        'RadioButton976
        '
        Me.RadioButton976.AutoSize = True
        Me.RadioButton976.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton976.Name = "RadioButton976"
        Me.RadioButton976.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton976.TabIndex = 0
        Me.RadioButton976.TabStop = True
        Me.RadioButton976.Tag = "詳細_介護予防療養指導_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton976.Text = "1.非該当"
        Me.RadioButton976.UseVisualStyleBackColor = True
        '
        'Label626
        '
        Me.Label626.AutoSize = True
        Me.Label626.Location = New System.Drawing.Point(15, 60)
        Me.Label626.Name = "Label626"
        Me.Label626.Size = New System.Drawing.Size(121, 12)
        Me.Label626.TabIndex = 21
        Me.Label626.Text = "中山間地域加算(規模)"
        '
        'Panel371
        '
        Me.Panel371.Controls.Add(Me.RadioButton977)
        Me.Panel371.Controls.Add(Me.RadioButton978)
        Me.Panel371.Location = New System.Drawing.Point(167, 35)
        Me.Panel371.Name = "Panel371"
        Me.Panel371.Size = New System.Drawing.Size(298, 20)
        Me.Panel371.TabIndex = 20
        '
        'RadioButton977
        '
        Me.RadioButton977.AutoSize = True
        Me.RadioButton977.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton977.Name = "RadioButton977"
        Me.RadioButton977.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton977.TabIndex = 1
        Me.RadioButton977.TabStop = True
        Me.RadioButton977.Tag = "詳細_介護予防療養指導_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton977.Text = "2.該当"
        Me.RadioButton977.UseVisualStyleBackColor = True
        '
        'RadioButton978
        '
        Me.RadioButton978.AutoSize = True
        Me.RadioButton978.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton978.Name = "RadioButton978"
        Me.RadioButton978.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton978.TabIndex = 0
        Me.RadioButton978.TabStop = True
        Me.RadioButton978.Tag = "詳細_介護予防療養指導_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton978.Text = "1.非該当"
        Me.RadioButton978.UseVisualStyleBackColor = True
        '
        'Label627
        '
        Me.Label627.AutoSize = True
        Me.Label627.Location = New System.Drawing.Point(15, 40)
        Me.Label627.Name = "Label627"
        Me.Label627.Size = New System.Drawing.Size(121, 12)
        Me.Label627.TabIndex = 19
        Me.Label627.Text = "中山間地域加算(地域)"
        '
        'Panel373
        '
        Me.Panel373.Controls.Add(Me.RadioButton983)
        Me.Panel373.Controls.Add(Me.RadioButton984)
        Me.Panel373.Location = New System.Drawing.Point(167, 15)
        Me.Panel373.Name = "Panel373"
        Me.Panel373.Size = New System.Drawing.Size(297, 20)
        Me.Panel373.TabIndex = 16
        '
        'RadioButton983
        '
        Me.RadioButton983.AutoSize = True
        Me.RadioButton983.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton983.Name = "RadioButton983"
        Me.RadioButton983.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton983.TabIndex = 1
        Me.RadioButton983.TabStop = True
        Me.RadioButton983.Tag = "詳細_介護予防療養指導_特別地域,varchar,10,2.あり"
        Me.RadioButton983.Text = "2.あり"
        Me.RadioButton983.UseVisualStyleBackColor = True
        '
        'RadioButton984
        '
        Me.RadioButton984.AutoSize = True
        Me.RadioButton984.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton984.Name = "RadioButton984"
        Me.RadioButton984.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton984.TabIndex = 0
        Me.RadioButton984.TabStop = True
        Me.RadioButton984.Tag = "詳細_介護予防療養指導_特別地域,varchar,10,1.なし"
        Me.RadioButton984.Text = "1.なし"
        Me.RadioButton984.UseVisualStyleBackColor = True
        '
        'Label629
        '
        Me.Label629.AutoSize = True
        Me.Label629.Location = New System.Drawing.Point(15, 20)
        Me.Label629.Name = "Label629"
        Me.Label629.Size = New System.Drawing.Size(77, 12)
        Me.Label629.TabIndex = 8
        Me.Label629.Text = "特別地域加算"
        '
        'grp31_療養指導
        '
        Me.grp31_療養指導.Controls.Add(Me.GroupBox112)
        Me.grp31_療養指導.Location = New System.Drawing.Point(3, 13468)
        Me.grp31_療養指導.Name = "grp31_療養指導"
        Me.grp31_療養指導.Size = New System.Drawing.Size(915, 129)
        Me.grp31_療養指導.TabIndex = 147
        Me.grp31_療養指導.TabStop = False
        Me.grp31_療養指導.Text = "31.居宅療養管理指導"
        '
        'GroupBox112
        '
        Me.GroupBox112.Controls.Add(Me.Panel382)
        Me.GroupBox112.Controls.Add(Me.Label637)
        Me.GroupBox112.Controls.Add(Me.Panel383)
        Me.GroupBox112.Controls.Add(Me.Label638)
        Me.GroupBox112.Controls.Add(Me.Panel384)
        Me.GroupBox112.Controls.Add(Me.Label639)
        Me.GroupBox112.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox112.Name = "GroupBox112"
        Me.GroupBox112.Size = New System.Drawing.Size(634, 92)
        Me.GroupBox112.TabIndex = 21
        Me.GroupBox112.TabStop = False
        Me.GroupBox112.Text = "その他該当する体制等"
        '
        'Panel382
        '
        Me.Panel382.Controls.Add(Me.RadioButton1007)
        Me.Panel382.Controls.Add(Me.RadioButton1008)
        Me.Panel382.Location = New System.Drawing.Point(167, 55)
        Me.Panel382.Name = "Panel382"
        Me.Panel382.Size = New System.Drawing.Size(298, 20)
        Me.Panel382.TabIndex = 22
        '
        'RadioButton1007
        '
        Me.RadioButton1007.AutoSize = True
        Me.RadioButton1007.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1007.Name = "RadioButton1007"
        Me.RadioButton1007.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton1007.TabIndex = 1
        Me.RadioButton1007.TabStop = True
        Me.RadioButton1007.Tag = "詳細_療養指導_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton1007.Text = "2.該当"
        Me.RadioButton1007.UseVisualStyleBackColor = True
        '
        'RadioButton1008
        '
        Me.RadioButton1008.AutoSize = True
        Me.RadioButton1008.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1008.Name = "RadioButton1008"
        Me.RadioButton1008.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1008.TabIndex = 0
        Me.RadioButton1008.TabStop = True
        Me.RadioButton1008.Tag = "詳細_療養指導_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton1008.Text = "1.非該当"
        Me.RadioButton1008.UseVisualStyleBackColor = True
        '
        'Label637
        '
        Me.Label637.AutoSize = True
        Me.Label637.Location = New System.Drawing.Point(15, 60)
        Me.Label637.Name = "Label637"
        Me.Label637.Size = New System.Drawing.Size(121, 12)
        Me.Label637.TabIndex = 21
        Me.Label637.Text = "中山間地域加算(規模)"
        '
        'Panel383
        '
        Me.Panel383.Controls.Add(Me.RadioButton1009)
        Me.Panel383.Controls.Add(Me.RadioButton1010)
        Me.Panel383.Location = New System.Drawing.Point(167, 35)
        Me.Panel383.Name = "Panel383"
        Me.Panel383.Size = New System.Drawing.Size(298, 20)
        Me.Panel383.TabIndex = 20
        '
        'RadioButton1009
        '
        Me.RadioButton1009.AutoSize = True
        Me.RadioButton1009.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1009.Name = "RadioButton1009"
        Me.RadioButton1009.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton1009.TabIndex = 1
        Me.RadioButton1009.TabStop = True
        Me.RadioButton1009.Tag = "詳細_療養指導_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton1009.Text = "2.該当"
        Me.RadioButton1009.UseVisualStyleBackColor = True
        '
        'RadioButton1010
        '
        Me.RadioButton1010.AutoSize = True
        Me.RadioButton1010.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1010.Name = "RadioButton1010"
        Me.RadioButton1010.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1010.TabIndex = 0
        Me.RadioButton1010.TabStop = True
        Me.RadioButton1010.Tag = "詳細_療養指導_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton1010.Text = "1.非該当"
        Me.RadioButton1010.UseVisualStyleBackColor = True
        '
        'Label638
        '
        Me.Label638.AutoSize = True
        Me.Label638.Location = New System.Drawing.Point(15, 40)
        Me.Label638.Name = "Label638"
        Me.Label638.Size = New System.Drawing.Size(121, 12)
        Me.Label638.TabIndex = 19
        Me.Label638.Text = "中山間地域加算(地域)"
        '
        'Panel384
        '
        Me.Panel384.Controls.Add(Me.RadioButton1011)
        Me.Panel384.Controls.Add(Me.RadioButton1012)
        Me.Panel384.Location = New System.Drawing.Point(167, 15)
        Me.Panel384.Name = "Panel384"
        Me.Panel384.Size = New System.Drawing.Size(297, 20)
        Me.Panel384.TabIndex = 16
        '
        'RadioButton1011
        '
        Me.RadioButton1011.AutoSize = True
        Me.RadioButton1011.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1011.Name = "RadioButton1011"
        Me.RadioButton1011.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1011.TabIndex = 1
        Me.RadioButton1011.TabStop = True
        Me.RadioButton1011.Tag = "詳細_療養指導_特別地域,varchar,10,2.あり"
        Me.RadioButton1011.Text = "2.あり"
        Me.RadioButton1011.UseVisualStyleBackColor = True
        '
        'RadioButton1012
        '
        Me.RadioButton1012.AutoSize = True
        Me.RadioButton1012.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1012.Name = "RadioButton1012"
        Me.RadioButton1012.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1012.TabIndex = 0
        Me.RadioButton1012.TabStop = True
        Me.RadioButton1012.Tag = "詳細_療養指導_特別地域,varchar,10,1.なし"
        Me.RadioButton1012.Text = "1.なし"
        Me.RadioButton1012.UseVisualStyleBackColor = True
        '
        'Label639
        '
        Me.Label639.AutoSize = True
        Me.Label639.Location = New System.Drawing.Point(15, 20)
        Me.Label639.Name = "Label639"
        Me.Label639.Size = New System.Drawing.Size(77, 12)
        Me.Label639.TabIndex = 8
        Me.Label639.Text = "特別地域加算"
        '
        'grp2B_予防短期介護医療院
        '
        Me.grp2B_予防短期介護医療院.Controls.Add(Me.GroupBox99)
        Me.grp2B_予防短期介護医療院.Controls.Add(Me.GroupBox103)
        Me.grp2B_予防短期介護医療院.Controls.Add(Me.GroupBox111)
        Me.grp2B_予防短期介護医療院.Location = New System.Drawing.Point(3, 13057)
        Me.grp2B_予防短期介護医療院.Name = "grp2B_予防短期介護医療院"
        Me.grp2B_予防短期介護医療院.Size = New System.Drawing.Size(915, 405)
        Me.grp2B_予防短期介護医療院.TabIndex = 145
        Me.grp2B_予防短期介護医療院.TabStop = False
        Me.grp2B_予防短期介護医療院.Text = "2B.介護予防短期入所介護医療院"
        Me.grp2B_予防短期介護医療院.UseCompatibleTextRendering = True
        '
        'GroupBox99
        '
        Me.GroupBox99.Controls.Add(Me.radio介護予防短期介護医療院_人員区分_3)
        Me.GroupBox99.Controls.Add(Me.radio介護予防短期介護医療院_人員区分_2)
        Me.GroupBox99.Controls.Add(Me.radio介護予防短期介護医療院_人員区分_1)
        Me.GroupBox99.Location = New System.Drawing.Point(188, 19)
        Me.GroupBox99.Name = "GroupBox99"
        Me.GroupBox99.Size = New System.Drawing.Size(95, 146)
        Me.GroupBox99.TabIndex = 1
        Me.GroupBox99.TabStop = False
        Me.GroupBox99.Text = "人員配置区分"
        '
        'radio介護予防短期介護医療院_人員区分_3
        '
        Me.radio介護予防短期介護医療院_人員区分_3.AutoSize = True
        Me.radio介護予防短期介護医療院_人員区分_3.Location = New System.Drawing.Point(8, 60)
        Me.radio介護予防短期介護医療院_人員区分_3.Name = "radio介護予防短期介護医療院_人員区分_3"
        Me.radio介護予防短期介護医療院_人員区分_3.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_人員区分_3.TabIndex = 3
        Me.radio介護予防短期介護医療院_人員区分_3.TabStop = True
        Me.radio介護予防短期介護医療院_人員区分_3.Tag = ""
        Me.radio介護予防短期介護医療院_人員区分_3.Text = "3.Ⅰ型（Ⅲ）"
        Me.radio介護予防短期介護医療院_人員区分_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_人員区分_2
        '
        Me.radio介護予防短期介護医療院_人員区分_2.AutoSize = True
        Me.radio介護予防短期介護医療院_人員区分_2.Location = New System.Drawing.Point(8, 40)
        Me.radio介護予防短期介護医療院_人員区分_2.Name = "radio介護予防短期介護医療院_人員区分_2"
        Me.radio介護予防短期介護医療院_人員区分_2.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_人員区分_2.TabIndex = 2
        Me.radio介護予防短期介護医療院_人員区分_2.TabStop = True
        Me.radio介護予防短期介護医療院_人員区分_2.Tag = ""
        Me.radio介護予防短期介護医療院_人員区分_2.Text = "2.Ⅰ型（Ⅱ）"
        Me.radio介護予防短期介護医療院_人員区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_人員区分_1
        '
        Me.radio介護予防短期介護医療院_人員区分_1.AutoSize = True
        Me.radio介護予防短期介護医療院_人員区分_1.Location = New System.Drawing.Point(8, 20)
        Me.radio介護予防短期介護医療院_人員区分_1.Name = "radio介護予防短期介護医療院_人員区分_1"
        Me.radio介護予防短期介護医療院_人員区分_1.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_人員区分_1.TabIndex = 1
        Me.radio介護予防短期介護医療院_人員区分_1.TabStop = True
        Me.radio介護予防短期介護医療院_人員区分_1.Tag = ""
        Me.radio介護予防短期介護医療院_人員区分_1.Text = "1.Ⅰ型（Ⅰ）"
        Me.radio介護予防短期介護医療院_人員区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox103
        '
        Me.GroupBox103.Controls.Add(Me.radio介護予防短期介護医療院_施設区分_4)
        Me.GroupBox103.Controls.Add(Me.radio介護予防短期介護医療院_施設区分_5)
        Me.GroupBox103.Controls.Add(Me.radio介護予防短期介護医療院_施設区分_6)
        Me.GroupBox103.Controls.Add(Me.radio介護予防短期介護医療院_施設区分_3)
        Me.GroupBox103.Controls.Add(Me.radio介護予防短期介護医療院_施設区分_2)
        Me.GroupBox103.Controls.Add(Me.radio介護予防短期介護医療院_施設区分_1)
        Me.GroupBox103.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(174, 146)
        Me.GroupBox103.TabIndex = 0
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "施設等の区分"
        '
        'radio介護予防短期介護医療院_施設区分_4
        '
        Me.radio介護予防短期介護医療院_施設区分_4.AutoSize = True
        Me.radio介護予防短期介護医療院_施設区分_4.Location = New System.Drawing.Point(7, 80)
        Me.radio介護予防短期介護医療院_施設区分_4.Name = "radio介護予防短期介護医療院_施設区分_4"
        Me.radio介護予防短期介護医療院_施設区分_4.Size = New System.Drawing.Size(161, 16)
        Me.radio介護予防短期介護医療院_施設区分_4.TabIndex = 7
        Me.radio介護予防短期介護医療院_施設区分_4.TabStop = True
        Me.radio介護予防短期介護医療院_施設区分_4.Tag = "詳細_介護予防短期介護医療院_施設区分,varchar,30,4.ユニット型Ⅰ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_4.Text = "4.ユニット型Ⅰ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_4.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_施設区分_5
        '
        Me.radio介護予防短期介護医療院_施設区分_5.AutoSize = True
        Me.radio介護予防短期介護医療院_施設区分_5.Location = New System.Drawing.Point(7, 100)
        Me.radio介護予防短期介護医療院_施設区分_5.Name = "radio介護予防短期介護医療院_施設区分_5"
        Me.radio介護予防短期介護医療院_施設区分_5.Size = New System.Drawing.Size(161, 16)
        Me.radio介護予防短期介護医療院_施設区分_5.TabIndex = 6
        Me.radio介護予防短期介護医療院_施設区分_5.TabStop = True
        Me.radio介護予防短期介護医療院_施設区分_5.Tag = "詳細_介護予防短期介護医療院_施設区分,varchar,30,5.ユニット型Ⅱ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_5.Text = "5.ユニット型Ⅱ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_5.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_施設区分_6
        '
        Me.radio介護予防短期介護医療院_施設区分_6.AutoSize = True
        Me.radio介護予防短期介護医療院_施設区分_6.Location = New System.Drawing.Point(7, 120)
        Me.radio介護予防短期介護医療院_施設区分_6.Name = "radio介護予防短期介護医療院_施設区分_6"
        Me.radio介護予防短期介護医療院_施設区分_6.Size = New System.Drawing.Size(161, 16)
        Me.radio介護予防短期介護医療院_施設区分_6.TabIndex = 4
        Me.radio介護予防短期介護医療院_施設区分_6.TabStop = True
        Me.radio介護予防短期介護医療院_施設区分_6.Tag = "詳細_介護予防短期介護医療院_施設区分,varchar,30,6.ユニット型特別介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_6.Text = "6.ユニット型特別介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_6.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_施設区分_3
        '
        Me.radio介護予防短期介護医療院_施設区分_3.AutoSize = True
        Me.radio介護予防短期介護医療院_施設区分_3.Location = New System.Drawing.Point(7, 60)
        Me.radio介護予防短期介護医療院_施設区分_3.Name = "radio介護予防短期介護医療院_施設区分_3"
        Me.radio介護予防短期介護医療院_施設区分_3.Size = New System.Drawing.Size(115, 16)
        Me.radio介護予防短期介護医療院_施設区分_3.TabIndex = 2
        Me.radio介護予防短期介護医療院_施設区分_3.TabStop = True
        Me.radio介護予防短期介護医療院_施設区分_3.Tag = "詳細_介護予防短期介護医療院_施設区分,varchar,30,3.特別介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_3.Text = "3.特別介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_施設区分_2
        '
        Me.radio介護予防短期介護医療院_施設区分_2.AutoSize = True
        Me.radio介護予防短期介護医療院_施設区分_2.Location = New System.Drawing.Point(7, 40)
        Me.radio介護予防短期介護医療院_施設区分_2.Name = "radio介護予防短期介護医療院_施設区分_2"
        Me.radio介護予防短期介護医療院_施設区分_2.Size = New System.Drawing.Size(115, 16)
        Me.radio介護予防短期介護医療院_施設区分_2.TabIndex = 1
        Me.radio介護予防短期介護医療院_施設区分_2.TabStop = True
        Me.radio介護予防短期介護医療院_施設区分_2.Tag = "詳細_介護予防短期介護医療院_施設区分,varchar,30,2.Ⅱ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_2.Text = "2.Ⅱ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_施設区分_1
        '
        Me.radio介護予防短期介護医療院_施設区分_1.AutoSize = True
        Me.radio介護予防短期介護医療院_施設区分_1.Location = New System.Drawing.Point(7, 20)
        Me.radio介護予防短期介護医療院_施設区分_1.Name = "radio介護予防短期介護医療院_施設区分_1"
        Me.radio介護予防短期介護医療院_施設区分_1.Size = New System.Drawing.Size(115, 16)
        Me.radio介護予防短期介護医療院_施設区分_1.TabIndex = 0
        Me.radio介護予防短期介護医療院_施設区分_1.TabStop = True
        Me.radio介護予防短期介護医療院_施設区分_1.Tag = "詳細_介護予防短期介護医療院_施設区分,varchar,30,1.Ⅰ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_1.Text = "1.Ⅰ型介護医療院"
        Me.radio介護予防短期介護医療院_施設区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox111
        '
        Me.GroupBox111.Controls.Add(Me.Panel451)
        Me.GroupBox111.Controls.Add(Me.Label717)
        Me.GroupBox111.Controls.Add(Me.Panel347)
        Me.GroupBox111.Controls.Add(Me.Panel328)
        Me.GroupBox111.Controls.Add(Me.Label603)
        Me.GroupBox111.Controls.Add(Me.Panel344)
        Me.GroupBox111.Controls.Add(Me.Label600)
        Me.GroupBox111.Controls.Add(Me.Panel332)
        Me.GroupBox111.Controls.Add(Me.Label588)
        Me.GroupBox111.Controls.Add(Me.Panel333)
        Me.GroupBox111.Controls.Add(Me.Label589)
        Me.GroupBox111.Controls.Add(Me.Panel334)
        Me.GroupBox111.Controls.Add(Me.Label590)
        Me.GroupBox111.Controls.Add(Me.Panel335)
        Me.GroupBox111.Controls.Add(Me.Panel336)
        Me.GroupBox111.Controls.Add(Me.Panel337)
        Me.GroupBox111.Controls.Add(Me.Label591)
        Me.GroupBox111.Controls.Add(Me.Panel338)
        Me.GroupBox111.Controls.Add(Me.Label592)
        Me.GroupBox111.Controls.Add(Me.Label593)
        Me.GroupBox111.Controls.Add(Me.Panel341)
        Me.GroupBox111.Controls.Add(Me.Panel342)
        Me.GroupBox111.Controls.Add(Me.Panel343)
        Me.GroupBox111.Controls.Add(Me.Label594)
        Me.GroupBox111.Controls.Add(Me.Label596)
        Me.GroupBox111.Controls.Add(Me.Label597)
        Me.GroupBox111.Controls.Add(Me.Label598)
        Me.GroupBox111.Controls.Add(Me.Label599)
        Me.GroupBox111.Location = New System.Drawing.Point(292, 19)
        Me.GroupBox111.Name = "GroupBox111"
        Me.GroupBox111.Size = New System.Drawing.Size(615, 373)
        Me.GroupBox111.TabIndex = 2
        Me.GroupBox111.TabStop = False
        Me.GroupBox111.Text = "その他該当する体制等"
        '
        'Panel451
        '
        Me.Panel451.Controls.Add(Me.RadioButton1142)
        Me.Panel451.Controls.Add(Me.RadioButton1143)
        Me.Panel451.Controls.Add(Me.RadioButton1144)
        Me.Panel451.Location = New System.Drawing.Point(180, 320)
        Me.Panel451.Name = "Panel451"
        Me.Panel451.Size = New System.Drawing.Size(297, 20)
        Me.Panel451.TabIndex = 219
        '
        'RadioButton1142
        '
        Me.RadioButton1142.AutoSize = True
        Me.RadioButton1142.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1142.Name = "RadioButton1142"
        Me.RadioButton1142.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1142.TabIndex = 10
        Me.RadioButton1142.TabStop = True
        Me.RadioButton1142.Tag = "詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1142.Text = "2.加算Ⅰ"
        Me.RadioButton1142.UseVisualStyleBackColor = True
        '
        'RadioButton1143
        '
        Me.RadioButton1143.AutoSize = True
        Me.RadioButton1143.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1143.Name = "RadioButton1143"
        Me.RadioButton1143.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1143.TabIndex = 11
        Me.RadioButton1143.TabStop = True
        Me.RadioButton1143.Tag = "詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1143.Text = "3.加算Ⅱ"
        Me.RadioButton1143.UseVisualStyleBackColor = True
        '
        'RadioButton1144
        '
        Me.RadioButton1144.AutoSize = True
        Me.RadioButton1144.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1144.Name = "RadioButton1144"
        Me.RadioButton1144.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1144.TabIndex = 5
        Me.RadioButton1144.TabStop = True
        Me.RadioButton1144.Tag = "詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1144.Text = "1.なし"
        Me.RadioButton1144.UseVisualStyleBackColor = True
        '
        'Label717
        '
        Me.Label717.AutoSize = True
        Me.Label717.Location = New System.Drawing.Point(16, 320)
        Me.Label717.Name = "Label717"
        Me.Label717.Size = New System.Drawing.Size(161, 24)
        Me.Label717.TabIndex = 218
        Me.Label717.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel347
        '
        Me.Panel347.Controls.Add(Me.radio介護予防短期介護医療院_特定診療_4)
        Me.Panel347.Controls.Add(Me.radio介護予防短期介護医療院_特定診療_3)
        Me.Panel347.Controls.Add(Me.radio介護予防短期介護医療院_特定診療_2)
        Me.Panel347.Controls.Add(Me.radio介護予防短期介護医療院_特定診療_1)
        Me.Panel347.Location = New System.Drawing.Point(153, 215)
        Me.Panel347.Name = "Panel347"
        Me.Panel347.Size = New System.Drawing.Size(460, 20)
        Me.Panel347.TabIndex = 10
        '
        'radio介護予防短期介護医療院_特定診療_4
        '
        Me.radio介護予防短期介護医療院_特定診療_4.AutoSize = True
        Me.radio介護予防短期介護医療院_特定診療_4.Location = New System.Drawing.Point(409, 3)
        Me.radio介護予防短期介護医療院_特定診療_4.Name = "radio介護予防短期介護医療院_特定診療_4"
        Me.radio介護予防短期介護医療院_特定診療_4.Size = New System.Drawing.Size(50, 16)
        Me.radio介護予防短期介護医療院_特定診療_4.TabIndex = 3
        Me.radio介護予防短期介護医療院_特定診療_4.TabStop = True
        Me.radio介護予防短期介護医療院_特定診療_4.Tag = "詳細_介護予防短期介護医療院_特定診療費項目,varchar,50,4.なし"
        Me.radio介護予防短期介護医療院_特定診療_4.Text = "4.なし"
        Me.radio介護予防短期介護医療院_特定診療_4.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_特定診療_3
        '
        Me.radio介護予防短期介護医療院_特定診療_3.AutoSize = True
        Me.radio介護予防短期介護医療院_特定診療_3.Location = New System.Drawing.Point(255, 3)
        Me.radio介護予防短期介護医療院_特定診療_3.Name = "radio介護予防短期介護医療院_特定診療_3"
        Me.radio介護予防短期介護医療院_特定診療_3.Size = New System.Drawing.Size(155, 16)
        Me.radio介護予防短期介護医療院_特定診療_3.TabIndex = 2
        Me.radio介護予防短期介護医療院_特定診療_3.TabStop = True
        Me.radio介護予防短期介護医療院_特定診療_3.Tag = "詳細_介護予防短期介護医療院_特定診療費項目,varchar,50,3.集団コミュニケーション療法"
        Me.radio介護予防短期介護医療院_特定診療_3.Text = "3.集団コミュニケーション療法"
        Me.radio介護予防短期介護医療院_特定診療_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_特定診療_2
        '
        Me.radio介護予防短期介護医療院_特定診療_2.AutoSize = True
        Me.radio介護予防短期介護医療院_特定診療_2.Location = New System.Drawing.Point(153, 3)
        Me.radio介護予防短期介護医療院_特定診療_2.Name = "radio介護予防短期介護医療院_特定診療_2"
        Me.radio介護予防短期介護医療院_特定診療_2.Size = New System.Drawing.Size(103, 16)
        Me.radio介護予防短期介護医療院_特定診療_2.TabIndex = 1
        Me.radio介護予防短期介護医療院_特定診療_2.TabStop = True
        Me.radio介護予防短期介護医療院_特定診療_2.Tag = "詳細_介護予防短期介護医療院_特定診療費項目,varchar,50,2.薬剤管理指導"
        Me.radio介護予防短期介護医療院_特定診療_2.Text = "2.薬剤管理指導"
        Me.radio介護予防短期介護医療院_特定診療_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_特定診療_1
        '
        Me.radio介護予防短期介護医療院_特定診療_1.AutoSize = True
        Me.radio介護予防短期介護医療院_特定診療_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_特定診療_1.Name = "radio介護予防短期介護医療院_特定診療_1"
        Me.radio介護予防短期介護医療院_特定診療_1.Size = New System.Drawing.Size(151, 16)
        Me.radio介護予防短期介護医療院_特定診療_1.TabIndex = 0
        Me.radio介護予防短期介護医療院_特定診療_1.TabStop = True
        Me.radio介護予防短期介護医療院_特定診療_1.Tag = "詳細_介護予防短期介護医療院_特定診療費項目,varchar,50,1.重症皮膚潰瘍管理指導"
        Me.radio介護予防短期介護医療院_特定診療_1.Text = "1.重症皮膚潰瘍管理指導"
        Me.radio介護予防短期介護医療院_特定診療_1.UseVisualStyleBackColor = True
        '
        'Panel328
        '
        Me.Panel328.Controls.Add(Me.RadioButton875)
        Me.Panel328.Controls.Add(Me.RadioButton873)
        Me.Panel328.Controls.Add(Me.RadioButton874)
        Me.Panel328.Location = New System.Drawing.Point(167, 195)
        Me.Panel328.Name = "Panel328"
        Me.Panel328.Size = New System.Drawing.Size(297, 20)
        Me.Panel328.TabIndex = 8
        '
        'RadioButton875
        '
        Me.RadioButton875.AutoSize = True
        Me.RadioButton875.Location = New System.Drawing.Point(196, 3)
        Me.RadioButton875.Name = "RadioButton875"
        Me.RadioButton875.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton875.TabIndex = 2
        Me.RadioButton875.TabStop = True
        Me.RadioButton875.Tag = "詳細_介護予防短期介護医療院_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton875.Text = "3.加算Ⅱ"
        Me.RadioButton875.UseVisualStyleBackColor = True
        '
        'RadioButton873
        '
        Me.RadioButton873.AutoSize = True
        Me.RadioButton873.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton873.Name = "RadioButton873"
        Me.RadioButton873.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton873.TabIndex = 1
        Me.RadioButton873.TabStop = True
        Me.RadioButton873.Tag = "詳細_介護予防短期介護医療院_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton873.Text = "2.加算Ⅰ"
        Me.RadioButton873.UseVisualStyleBackColor = True
        '
        'RadioButton874
        '
        Me.RadioButton874.AutoSize = True
        Me.RadioButton874.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton874.Name = "RadioButton874"
        Me.RadioButton874.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton874.TabIndex = 0
        Me.RadioButton874.TabStop = True
        Me.RadioButton874.Tag = "詳細_介護予防短期介護医療院_認知症専門ケア加算,varchar,50,1.なし"
        Me.RadioButton874.Text = "1.なし"
        Me.RadioButton874.UseVisualStyleBackColor = True
        '
        'Label603
        '
        Me.Label603.AutoSize = True
        Me.Label603.Location = New System.Drawing.Point(16, 200)
        Me.Label603.Name = "Label603"
        Me.Label603.Size = New System.Drawing.Size(107, 12)
        Me.Label603.TabIndex = 99
        Me.Label603.Text = "認知症専門ケア加算"
        '
        'Panel344
        '
        Me.Panel344.Controls.Add(Me.radio介護予防短期介護医療院_療養環境療養室_2)
        Me.Panel344.Controls.Add(Me.radio介護予防短期介護医療院_療養環境療養室_1)
        Me.Panel344.Location = New System.Drawing.Point(167, 115)
        Me.Panel344.Name = "Panel344"
        Me.Panel344.Size = New System.Drawing.Size(444, 20)
        Me.Panel344.TabIndex = 4
        '
        'radio介護予防短期介護医療院_療養環境療養室_2
        '
        Me.radio介護予防短期介護医療院_療養環境療養室_2.AutoSize = True
        Me.radio介護予防短期介護医療院_療養環境療養室_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期介護医療院_療養環境療養室_2.Name = "radio介護予防短期介護医療院_療養環境療養室_2"
        Me.radio介護予防短期介護医療院_療養環境療養室_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_療養環境療養室_2.TabIndex = 1
        Me.radio介護予防短期介護医療院_療養環境療養室_2.TabStop = True
        Me.radio介護予防短期介護医療院_療養環境療養室_2.Tag = "詳細_介護予防短期介護医療院_療養環境療養室,varchar,50,2.減算型"
        Me.radio介護予防短期介護医療院_療養環境療養室_2.Text = "2.減算型"
        Me.radio介護予防短期介護医療院_療養環境療養室_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_療養環境療養室_1
        '
        Me.radio介護予防短期介護医療院_療養環境療養室_1.AutoSize = True
        Me.radio介護予防短期介護医療院_療養環境療養室_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_療養環境療養室_1.Name = "radio介護予防短期介護医療院_療養環境療養室_1"
        Me.radio介護予防短期介護医療院_療養環境療養室_1.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_療養環境療養室_1.TabIndex = 0
        Me.radio介護予防短期介護医療院_療養環境療養室_1.TabStop = True
        Me.radio介護予防短期介護医療院_療養環境療養室_1.Tag = "詳細_介護予防短期介護医療院_療養環境療養室,varchar,50,1.基準型"
        Me.radio介護予防短期介護医療院_療養環境療養室_1.Text = "1.基準型"
        Me.radio介護予防短期介護医療院_療養環境療養室_1.UseVisualStyleBackColor = True
        '
        'Label600
        '
        Me.Label600.AutoSize = True
        Me.Label600.Location = New System.Drawing.Point(16, 120)
        Me.Label600.Name = "Label600"
        Me.Label600.Size = New System.Drawing.Size(125, 12)
        Me.Label600.TabIndex = 94
        Me.Label600.Text = "療養環境基準（療養室）"
        '
        'Panel332
        '
        Me.Panel332.Controls.Add(Me.RadioButton907)
        Me.Panel332.Controls.Add(Me.RadioButton908)
        Me.Panel332.Controls.Add(Me.RadioButton909)
        Me.Panel332.Controls.Add(Me.RadioButton910)
        Me.Panel332.Controls.Add(Me.RadioButton911)
        Me.Panel332.Controls.Add(Me.RadioButton912)
        Me.Panel332.Location = New System.Drawing.Point(167, 295)
        Me.Panel332.Name = "Panel332"
        Me.Panel332.Size = New System.Drawing.Size(436, 20)
        Me.Panel332.TabIndex = 13
        '
        'RadioButton907
        '
        Me.RadioButton907.AutoSize = True
        Me.RadioButton907.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton907.Name = "RadioButton907"
        Me.RadioButton907.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton907.TabIndex = 10
        Me.RadioButton907.TabStop = True
        Me.RadioButton907.Tag = "詳細_介護予防短期介護医療院_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton907.Text = "6.加算Ⅰ"
        Me.RadioButton907.UseVisualStyleBackColor = True
        '
        'RadioButton908
        '
        Me.RadioButton908.AutoSize = True
        Me.RadioButton908.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton908.Name = "RadioButton908"
        Me.RadioButton908.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton908.TabIndex = 9
        Me.RadioButton908.TabStop = True
        Me.RadioButton908.Tag = "詳細_介護予防短期介護医療院_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton908.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton908.UseVisualStyleBackColor = True
        '
        'RadioButton909
        '
        Me.RadioButton909.AutoSize = True
        Me.RadioButton909.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton909.Name = "RadioButton909"
        Me.RadioButton909.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton909.TabIndex = 8
        Me.RadioButton909.TabStop = True
        Me.RadioButton909.Tag = "詳細_介護予防短期介護医療院_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton909.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton909.UseVisualStyleBackColor = True
        '
        'RadioButton910
        '
        Me.RadioButton910.AutoSize = True
        Me.RadioButton910.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton910.Name = "RadioButton910"
        Me.RadioButton910.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton910.TabIndex = 7
        Me.RadioButton910.TabStop = True
        Me.RadioButton910.Tag = "詳細_介護予防短期介護医療院_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton910.Text = "3.加算Ⅳ"
        Me.RadioButton910.UseVisualStyleBackColor = True
        '
        'RadioButton911
        '
        Me.RadioButton911.AutoSize = True
    End Sub


#End Region

End Class
