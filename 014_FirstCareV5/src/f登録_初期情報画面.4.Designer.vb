Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart25()
        '
        'Label320
        '
        Me.Label320.Location = New System.Drawing.Point(150, 21)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(29, 12)
        Me.Label320.TabIndex = 597
        Me.Label320.Text = "分類"
        '
        'Label321
        '
        Me.Label321.AutoSize = True
        Me.Label321.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label321.Location = New System.Drawing.Point(686, 47)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(29, 12)
        Me.Label321.TabIndex = 615
        Me.Label321.Text = "名称"
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label322.Location = New System.Drawing.Point(552, 21)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(29, 12)
        Me.Label322.TabIndex = 609
        Me.Label322.Text = "分類"
        '
        'Label323
        '
        Me.Label323.AutoSize = True
        Me.Label323.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label323.Location = New System.Drawing.Point(418, 21)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(29, 12)
        Me.Label323.TabIndex = 605
        Me.Label323.Text = "分類"
        '
        'Label325
        '
        Me.Label325.AutoSize = True
        Me.Label325.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label325.Location = New System.Drawing.Point(552, 47)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(29, 12)
        Me.Label325.TabIndex = 611
        Me.Label325.Text = "名称"
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label326.Location = New System.Drawing.Point(150, 47)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(29, 12)
        Me.Label326.TabIndex = 599
        Me.Label326.Text = "名称"
        '
        'ComboBox281
        '
        Me.ComboBox281.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox281.FormattingEnabled = True
        Me.ComboBox281.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox281.Name = "ComboBox281"
        Me.ComboBox281.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox281.TabIndex = 602
        Me.ComboBox281.Tag = ""
        '
        'ComboBox282
        '
        Me.ComboBox282.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox282.FormattingEnabled = True
        Me.ComboBox282.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox282.Name = "ComboBox282"
        Me.ComboBox282.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox282.TabIndex = 596
        Me.ComboBox282.Tag = ""
        '
        'ComboBox283
        '
        Me.ComboBox283.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox283.FormattingEnabled = True
        Me.ComboBox283.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox283.Name = "ComboBox283"
        Me.ComboBox283.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox283.TabIndex = 614
        Me.ComboBox283.Tag = ""
        '
        'ComboBox284
        '
        Me.ComboBox284.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox284.FormattingEnabled = True
        Me.ComboBox284.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox284.Name = "ComboBox284"
        Me.ComboBox284.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox284.TabIndex = 608
        Me.ComboBox284.Tag = ""
        '
        'ComboBox285
        '
        Me.ComboBox285.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox285.FormattingEnabled = True
        Me.ComboBox285.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox285.Name = "ComboBox285"
        Me.ComboBox285.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox285.TabIndex = 606
        Me.ComboBox285.Tag = ""
        '
        'ComboBox286
        '
        Me.ComboBox286.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox286.FormattingEnabled = True
        Me.ComboBox286.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox286.Name = "ComboBox286"
        Me.ComboBox286.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox286.TabIndex = 612
        Me.ComboBox286.Tag = ""
        '
        'ComboBox287
        '
        Me.ComboBox287.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox287.FormattingEnabled = True
        Me.ComboBox287.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox287.Name = "ComboBox287"
        Me.ComboBox287.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox287.TabIndex = 594
        Me.ComboBox287.Tag = ""
        '
        'ComboBox288
        '
        Me.ComboBox288.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox288.FormattingEnabled = True
        Me.ComboBox288.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox288.Name = "ComboBox288"
        Me.ComboBox288.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox288.TabIndex = 600
        Me.ComboBox288.Tag = ""
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label327.Location = New System.Drawing.Point(284, 21)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(29, 12)
        Me.Label327.TabIndex = 601
        Me.Label327.Text = "分類"
        '
        'Label328
        '
        Me.Label328.AutoSize = True
        Me.Label328.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label328.Location = New System.Drawing.Point(16, 47)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(29, 12)
        Me.Label328.TabIndex = 595
        Me.Label328.Text = "名称"
        '
        'Label329
        '
        Me.Label329.AutoSize = True
        Me.Label329.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label329.Location = New System.Drawing.Point(686, 21)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(29, 12)
        Me.Label329.TabIndex = 613
        Me.Label329.Text = "分類"
        '
        'Label330
        '
        Me.Label330.AutoSize = True
        Me.Label330.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label330.Location = New System.Drawing.Point(418, 47)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(29, 12)
        Me.Label330.TabIndex = 607
        Me.Label330.Text = "名称"
        '
        'GroupBox49
        '
        Me.GroupBox49.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox49.Controls.Add(Me.ComboBox228)
        Me.GroupBox49.Controls.Add(Me.Label250)
        Me.GroupBox49.Controls.Add(Me.ComboBox238)
        Me.GroupBox49.Controls.Add(Me.ComboBox227)
        Me.GroupBox49.Controls.Add(Me.ComboBox237)
        Me.GroupBox49.Controls.Add(Me.Label251)
        Me.GroupBox49.Controls.Add(Me.Label268)
        Me.GroupBox49.Controls.Add(Me.Label252)
        Me.GroupBox49.Controls.Add(Me.Label267)
        Me.GroupBox49.Controls.Add(Me.Label253)
        Me.GroupBox49.Controls.Add(Me.Label266)
        Me.GroupBox49.Controls.Add(Me.Label265)
        Me.GroupBox49.Controls.Add(Me.ComboBox229)
        Me.GroupBox49.Controls.Add(Me.ComboBox236)
        Me.GroupBox49.Controls.Add(Me.ComboBox230)
        Me.GroupBox49.Controls.Add(Me.ComboBox235)
        Me.GroupBox49.Controls.Add(Me.ComboBox231)
        Me.GroupBox49.Controls.Add(Me.ComboBox234)
        Me.GroupBox49.Controls.Add(Me.ComboBox232)
        Me.GroupBox49.Controls.Add(Me.ComboBox233)
        Me.GroupBox49.Controls.Add(Me.Label261)
        Me.GroupBox49.Controls.Add(Me.Label264)
        Me.GroupBox49.Controls.Add(Me.Label262)
        Me.GroupBox49.Controls.Add(Me.Label263)
        Me.GroupBox49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox49.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox49.TabIndex = 621
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "宿泊サービス"
        '
        'ComboBox228
        '
        Me.ComboBox228.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox228.FormattingEnabled = True
        Me.ComboBox228.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox228.Name = "ComboBox228"
        Me.ComboBox228.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox228.TabIndex = 592
        Me.ComboBox228.Tag = ""
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label250.Location = New System.Drawing.Point(16, 21)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(29, 12)
        Me.Label250.TabIndex = 593
        Me.Label250.Text = "分類"
        '
        'ComboBox238
        '
        Me.ComboBox238.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox238.FormattingEnabled = True
        Me.ComboBox238.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox238.Name = "ComboBox238"
        Me.ComboBox238.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox238.TabIndex = 610
        Me.ComboBox238.Tag = ""
        '
        'ComboBox227
        '
        Me.ComboBox227.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox227.FormattingEnabled = True
        Me.ComboBox227.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox227.Name = "ComboBox227"
        Me.ComboBox227.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox227.TabIndex = 604
        Me.ComboBox227.Tag = ""
        '
        'ComboBox237
        '
        Me.ComboBox237.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox237.FormattingEnabled = True
        Me.ComboBox237.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox237.Name = "ComboBox237"
        Me.ComboBox237.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox237.TabIndex = 598
        Me.ComboBox237.Tag = ""
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label251.Location = New System.Drawing.Point(284, 47)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(29, 12)
        Me.Label251.TabIndex = 603
        Me.Label251.Text = "名称"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label268.Location = New System.Drawing.Point(150, 21)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(29, 12)
        Me.Label268.TabIndex = 597
        Me.Label268.Text = "分類"
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label252.Location = New System.Drawing.Point(686, 47)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(29, 12)
        Me.Label252.TabIndex = 615
        Me.Label252.Text = "名称"
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label267.Location = New System.Drawing.Point(552, 21)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(29, 12)
        Me.Label267.TabIndex = 609
        Me.Label267.Text = "分類"
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label253.Location = New System.Drawing.Point(418, 21)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(29, 12)
        Me.Label253.TabIndex = 605
        Me.Label253.Text = "分類"
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label266.Location = New System.Drawing.Point(552, 47)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(29, 12)
        Me.Label266.TabIndex = 611
        Me.Label266.Text = "名称"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label265.Location = New System.Drawing.Point(150, 47)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(29, 12)
        Me.Label265.TabIndex = 599
        Me.Label265.Text = "名称"
        '
        'ComboBox229
        '
        Me.ComboBox229.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox229.FormattingEnabled = True
        Me.ComboBox229.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox229.Name = "ComboBox229"
        Me.ComboBox229.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox229.TabIndex = 602
        Me.ComboBox229.Tag = ""
        '
        'ComboBox236
        '
        Me.ComboBox236.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox236.FormattingEnabled = True
        Me.ComboBox236.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox236.Name = "ComboBox236"
        Me.ComboBox236.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox236.TabIndex = 596
        Me.ComboBox236.Tag = ""
        '
        'ComboBox230
        '
        Me.ComboBox230.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox230.FormattingEnabled = True
        Me.ComboBox230.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox230.Name = "ComboBox230"
        Me.ComboBox230.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox230.TabIndex = 614
        Me.ComboBox230.Tag = ""
        '
        'ComboBox235
        '
        Me.ComboBox235.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox235.FormattingEnabled = True
        Me.ComboBox235.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox235.Name = "ComboBox235"
        Me.ComboBox235.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox235.TabIndex = 608
        Me.ComboBox235.Tag = ""
        '
        'ComboBox231
        '
        Me.ComboBox231.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox231.FormattingEnabled = True
        Me.ComboBox231.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox231.Name = "ComboBox231"
        Me.ComboBox231.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox231.TabIndex = 606
        Me.ComboBox231.Tag = ""
        '
        'ComboBox234
        '
        Me.ComboBox234.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox234.FormattingEnabled = True
        Me.ComboBox234.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox234.Name = "ComboBox234"
        Me.ComboBox234.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox234.TabIndex = 612
        Me.ComboBox234.Tag = ""
        '
        'ComboBox232
        '
        Me.ComboBox232.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox232.FormattingEnabled = True
        Me.ComboBox232.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox232.Name = "ComboBox232"
        Me.ComboBox232.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox232.TabIndex = 594
        Me.ComboBox232.Tag = ""
        '
        'ComboBox233
        '
        Me.ComboBox233.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox233.FormattingEnabled = True
        Me.ComboBox233.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox233.Name = "ComboBox233"
        Me.ComboBox233.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox233.TabIndex = 600
        Me.ComboBox233.Tag = ""
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label261.Location = New System.Drawing.Point(284, 21)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(29, 12)
        Me.Label261.TabIndex = 601
        Me.Label261.Text = "分類"
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label264.Location = New System.Drawing.Point(16, 47)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(29, 12)
        Me.Label264.TabIndex = 595
        Me.Label264.Text = "名称"
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label262.Location = New System.Drawing.Point(686, 21)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(29, 12)
        Me.Label262.TabIndex = 613
        Me.Label262.Text = "分類"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label263.Location = New System.Drawing.Point(418, 47)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(29, 12)
        Me.Label263.TabIndex = 607
        Me.Label263.Text = "名称"
        '
        'tp定期巡回
        '
        Me.tp定期巡回.Controls.Add(Me.GroupBox127)
        Me.tp定期巡回.Controls.Add(Me.grp定期巡回_サービス詳細の初期値)
        Me.tp定期巡回.Controls.Add(Me.grp定期巡回_付帯サービス)
        Me.tp定期巡回.Location = New System.Drawing.Point(4, 22)
        Me.tp定期巡回.Name = "tp定期巡回"
        Me.tp定期巡回.Size = New System.Drawing.Size(928, 456)
        Me.tp定期巡回.TabIndex = 13
        Me.tp定期巡回.Text = "定期巡回"
        '
        'GroupBox127
        '
        Me.GroupBox127.Controls.Add(Me.Label983)
        Me.GroupBox127.Controls.Add(Me.ComboBox781)
        Me.GroupBox127.Controls.Add(Me.Label984)
        Me.GroupBox127.Controls.Add(Me.Label985)
        Me.GroupBox127.Controls.Add(Me.ComboBox782)
        Me.GroupBox127.Controls.Add(Me.Label986)
        Me.GroupBox127.Controls.Add(Me.ComboBox783)
        Me.GroupBox127.Controls.Add(Me.ComboBox784)
        Me.GroupBox127.Controls.Add(Me.ComboBox785)
        Me.GroupBox127.Controls.Add(Me.ComboBox786)
        Me.GroupBox127.Controls.Add(Me.Label987)
        Me.GroupBox127.Controls.Add(Me.Label988)
        Me.GroupBox127.Controls.Add(Me.Label989)
        Me.GroupBox127.Controls.Add(Me.Label990)
        Me.GroupBox127.Controls.Add(Me.ComboBox787)
        Me.GroupBox127.Controls.Add(Me.ComboBox788)
        Me.GroupBox127.Controls.Add(Me.ComboBox789)
        Me.GroupBox127.Controls.Add(Me.ComboBox790)
        Me.GroupBox127.Controls.Add(Me.Label991)
        Me.GroupBox127.Controls.Add(Me.Label992)
        Me.GroupBox127.Controls.Add(Me.Label993)
        Me.GroupBox127.Controls.Add(Me.Label994)
        Me.GroupBox127.Controls.Add(Me.ComboBox791)
        Me.GroupBox127.Controls.Add(Me.ComboBox792)
        Me.GroupBox127.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox127.Location = New System.Drawing.Point(30, 181)
        Me.GroupBox127.Name = "GroupBox127"
        Me.GroupBox127.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox127.TabIndex = 238
        Me.GroupBox127.TabStop = False
        Me.GroupBox127.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label983
        '
        Me.Label983.AutoSize = True
        Me.Label983.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label983.Location = New System.Drawing.Point(14, 30)
        Me.Label983.Name = "Label983"
        Me.Label983.Size = New System.Drawing.Size(29, 12)
        Me.Label983.TabIndex = 593
        Me.Label983.Text = "分類"
        '
        'ComboBox781
        '
        Me.ComboBox781.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox781.FormattingEnabled = True
        Me.ComboBox781.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox781.Name = "ComboBox781"
        Me.ComboBox781.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox781.TabIndex = 604
        Me.ComboBox781.Tag = ""
        '
        'Label984
        '
        Me.Label984.AutoSize = True
        Me.Label984.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label984.Location = New System.Drawing.Point(684, 56)
        Me.Label984.Name = "Label984"
        Me.Label984.Size = New System.Drawing.Size(29, 12)
        Me.Label984.TabIndex = 615
        Me.Label984.Text = "名称"
        '
        'Label985
        '
        Me.Label985.AutoSize = True
        Me.Label985.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label985.Location = New System.Drawing.Point(282, 58)
        Me.Label985.Name = "Label985"
        Me.Label985.Size = New System.Drawing.Size(29, 12)
        Me.Label985.TabIndex = 603
        Me.Label985.Text = "名称"
        '
        'ComboBox782
        '
        Me.ComboBox782.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox782.FormattingEnabled = True
        Me.ComboBox782.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox782.Name = "ComboBox782"
        Me.ComboBox782.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox782.TabIndex = 592
        Me.ComboBox782.Tag = ""
        '
        'Label986
        '
        Me.Label986.AutoSize = True
        Me.Label986.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label986.Location = New System.Drawing.Point(416, 30)
        Me.Label986.Name = "Label986"
        Me.Label986.Size = New System.Drawing.Size(29, 12)
        Me.Label986.TabIndex = 605
        Me.Label986.Text = "分類"
        '
        'ComboBox783
        '
        Me.ComboBox783.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox783.FormattingEnabled = True
        Me.ComboBox783.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox783.Name = "ComboBox783"
        Me.ComboBox783.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox783.TabIndex = 614
        Me.ComboBox783.Tag = ""
        '
        'ComboBox784
        '
        Me.ComboBox784.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox784.FormattingEnabled = True
        Me.ComboBox784.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox784.Name = "ComboBox784"
        Me.ComboBox784.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox784.TabIndex = 602
        Me.ComboBox784.Tag = ""
        '
        'ComboBox785
        '
        Me.ComboBox785.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox785.FormattingEnabled = True
        Me.ComboBox785.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox785.Name = "ComboBox785"
        Me.ComboBox785.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox785.TabIndex = 594
        Me.ComboBox785.Tag = ""
        '
        'ComboBox786
        '
        Me.ComboBox786.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox786.FormattingEnabled = True
        Me.ComboBox786.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox786.Name = "ComboBox786"
        Me.ComboBox786.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox786.TabIndex = 606
        Me.ComboBox786.Tag = ""
        '
        'Label987
        '
        Me.Label987.AutoSize = True
        Me.Label987.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label987.Location = New System.Drawing.Point(684, 28)
        Me.Label987.Name = "Label987"
        Me.Label987.Size = New System.Drawing.Size(29, 12)
        Me.Label987.TabIndex = 613
        Me.Label987.Text = "分類"
        '
        'Label988
        '
        Me.Label988.AutoSize = True
        Me.Label988.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label988.Location = New System.Drawing.Point(282, 30)
        Me.Label988.Name = "Label988"
        Me.Label988.Size = New System.Drawing.Size(29, 12)
        Me.Label988.TabIndex = 601
        Me.Label988.Text = "分類"
        '
        'Label989
        '
        Me.Label989.AutoSize = True
        Me.Label989.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label989.Location = New System.Drawing.Point(14, 56)
        Me.Label989.Name = "Label989"
        Me.Label989.Size = New System.Drawing.Size(29, 12)
        Me.Label989.TabIndex = 595
        Me.Label989.Text = "名称"
        '
        'Label990
        '
        Me.Label990.AutoSize = True
        Me.Label990.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label990.Location = New System.Drawing.Point(416, 56)
        Me.Label990.Name = "Label990"
        Me.Label990.Size = New System.Drawing.Size(29, 12)
        Me.Label990.TabIndex = 607
        Me.Label990.Text = "名称"
        '
        'ComboBox787
        '
        Me.ComboBox787.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox787.FormattingEnabled = True
        Me.ComboBox787.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox787.Name = "ComboBox787"
        Me.ComboBox787.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox787.TabIndex = 612
        Me.ComboBox787.Tag = ""
        '
        'ComboBox788
        '
        Me.ComboBox788.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox788.FormattingEnabled = True
        Me.ComboBox788.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox788.Name = "ComboBox788"
        Me.ComboBox788.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox788.TabIndex = 600
        Me.ComboBox788.Tag = ""
        '
        'ComboBox789
        '
        Me.ComboBox789.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox789.FormattingEnabled = True
        Me.ComboBox789.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox789.Name = "ComboBox789"
        Me.ComboBox789.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox789.TabIndex = 596
        Me.ComboBox789.Tag = ""
        '
        'ComboBox790
        '
        Me.ComboBox790.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox790.FormattingEnabled = True
        Me.ComboBox790.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox790.Name = "ComboBox790"
        Me.ComboBox790.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox790.TabIndex = 608
        Me.ComboBox790.Tag = ""
        '
        'Label991
        '
        Me.Label991.AutoSize = True
        Me.Label991.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label991.Location = New System.Drawing.Point(550, 56)
        Me.Label991.Name = "Label991"
        Me.Label991.Size = New System.Drawing.Size(29, 12)
        Me.Label991.TabIndex = 611
        Me.Label991.Text = "名称"
        '
        'Label992
        '
        Me.Label992.AutoSize = True
        Me.Label992.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label992.Location = New System.Drawing.Point(148, 58)
        Me.Label992.Name = "Label992"
        Me.Label992.Size = New System.Drawing.Size(29, 12)
        Me.Label992.TabIndex = 599
        Me.Label992.Text = "名称"
        '
        'Label993
        '
        Me.Label993.AutoSize = True
        Me.Label993.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label993.Location = New System.Drawing.Point(148, 30)
        Me.Label993.Name = "Label993"
        Me.Label993.Size = New System.Drawing.Size(29, 12)
        Me.Label993.TabIndex = 597
        Me.Label993.Text = "分類"
        '
        'Label994
        '
        Me.Label994.AutoSize = True
        Me.Label994.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label994.Location = New System.Drawing.Point(550, 28)
        Me.Label994.Name = "Label994"
        Me.Label994.Size = New System.Drawing.Size(29, 12)
        Me.Label994.TabIndex = 609
        Me.Label994.Text = "分類"
        '
        'ComboBox791
        '
        Me.ComboBox791.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox791.FormattingEnabled = True
        Me.ComboBox791.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox791.Name = "ComboBox791"
        Me.ComboBox791.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox791.TabIndex = 610
        Me.ComboBox791.Tag = ""
        '
        'ComboBox792
        '
        Me.ComboBox792.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox792.FormattingEnabled = True
        Me.ComboBox792.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox792.Name = "ComboBox792"
        Me.ComboBox792.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox792.TabIndex = 598
        Me.ComboBox792.Tag = ""
        '
        'grp定期巡回_サービス詳細の初期値
        '
        Me.grp定期巡回_サービス詳細の初期値.BackColor = System.Drawing.Color.Transparent
        Me.grp定期巡回_サービス詳細の初期値.Controls.Add(Me.grp基準時間の設定)
        Me.grp定期巡回_サービス詳細の初期値.Controls.Add(Me.grp定期巡回_訪問介護看護費区分)
        Me.grp定期巡回_サービス詳細の初期値.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp定期巡回_サービス詳細の初期値.Location = New System.Drawing.Point(30, 16)
        Me.grp定期巡回_サービス詳細の初期値.Name = "grp定期巡回_サービス詳細の初期値"
        Me.grp定期巡回_サービス詳細の初期値.Size = New System.Drawing.Size(860, 71)
        Me.grp定期巡回_サービス詳細の初期値.TabIndex = 236
        Me.grp定期巡回_サービス詳細の初期値.TabStop = False
        Me.grp定期巡回_サービス詳細の初期値.Text = "サービス詳細の初期値"
        '
        'grp基準時間の設定
        '
        Me.grp基準時間の設定.BackColor = System.Drawing.Color.Transparent
        Me.grp基準時間の設定.Controls.Add(Me.lbl定期巡回_基準時間_分)
        Me.grp基準時間の設定.Controls.Add(Me.cmb定期巡回_基準時間)
        Me.grp基準時間の設定.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp基準時間の設定.Location = New System.Drawing.Point(311, 14)
        Me.grp基準時間の設定.Name = "grp基準時間の設定"
        Me.grp基準時間の設定.Size = New System.Drawing.Size(111, 47)
        Me.grp基準時間の設定.TabIndex = 398
        Me.grp基準時間の設定.TabStop = False
        Me.grp基準時間の設定.Text = "基準時間の設定"
        '
        'lbl定期巡回_基準時間_分
        '
        Me.lbl定期巡回_基準時間_分.AutoSize = True
        Me.lbl定期巡回_基準時間_分.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_基準時間_分.Location = New System.Drawing.Point(81, 24)
        Me.lbl定期巡回_基準時間_分.Name = "lbl定期巡回_基準時間_分"
        Me.lbl定期巡回_基準時間_分.Size = New System.Drawing.Size(17, 12)
        Me.lbl定期巡回_基準時間_分.TabIndex = 598
        Me.lbl定期巡回_基準時間_分.Text = "分"
        '
        'cmb定期巡回_基準時間
        '
        Me.cmb定期巡回_基準時間.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_基準時間.FormattingEnabled = True
        Me.cmb定期巡回_基準時間.Location = New System.Drawing.Point(21, 20)
        Me.cmb定期巡回_基準時間.Name = "cmb定期巡回_基準時間"
        Me.cmb定期巡回_基準時間.Size = New System.Drawing.Size(54, 20)
        Me.cmb定期巡回_基準時間.TabIndex = 397
        Me.cmb定期巡回_基準時間.Tag = "定期巡回_76_デフォルト時間,int"
        '
        'grp定期巡回_訪問介護看護費区分
        '
        Me.grp定期巡回_訪問介護看護費区分.Controls.Add(Me.radio定期巡回_区分Ⅱ)
        Me.grp定期巡回_訪問介護看護費区分.Controls.Add(Me.radio定期巡回_区分Ⅰ2)
        Me.grp定期巡回_訪問介護看護費区分.Controls.Add(Me.radio定期巡回_区分Ⅰ1)
        Me.grp定期巡回_訪問介護看護費区分.Location = New System.Drawing.Point(16, 18)
        Me.grp定期巡回_訪問介護看護費区分.Name = "grp定期巡回_訪問介護看護費区分"
        Me.grp定期巡回_訪問介護看護費区分.Size = New System.Drawing.Size(218, 43)
        Me.grp定期巡回_訪問介護看護費区分.TabIndex = 236
        Me.grp定期巡回_訪問介護看護費区分.TabStop = False
        Me.grp定期巡回_訪問介護看護費区分.Text = "訪問介護看護費区分"
        '
        'radio定期巡回_区分Ⅱ
        '
        Me.radio定期巡回_区分Ⅱ.AutoSize = True
        Me.radio定期巡回_区分Ⅱ.Location = New System.Drawing.Point(161, 18)
        Me.radio定期巡回_区分Ⅱ.Name = "radio定期巡回_区分Ⅱ"
        Me.radio定期巡回_区分Ⅱ.Size = New System.Drawing.Size(35, 16)
        Me.radio定期巡回_区分Ⅱ.TabIndex = 2
        Me.radio定期巡回_区分Ⅱ.TabStop = True
        Me.radio定期巡回_区分Ⅱ.Tag = "定期巡回_76_訪問介護看護費区分,varchar,16,3.Ⅱ"
        Me.radio定期巡回_区分Ⅱ.Text = "Ⅱ"
        Me.radio定期巡回_区分Ⅱ.UseVisualStyleBackColor = True
        '
        'radio定期巡回_区分Ⅰ2
        '
        Me.radio定期巡回_区分Ⅰ2.AutoSize = True
        Me.radio定期巡回_区分Ⅰ2.Location = New System.Drawing.Point(86, 18)
        Me.radio定期巡回_区分Ⅰ2.Name = "radio定期巡回_区分Ⅰ2"
        Me.radio定期巡回_区分Ⅰ2.Size = New System.Drawing.Size(55, 16)
        Me.radio定期巡回_区分Ⅰ2.TabIndex = 1
        Me.radio定期巡回_区分Ⅰ2.TabStop = True
        Me.radio定期巡回_区分Ⅰ2.Tag = "定期巡回_76_訪問介護看護費区分,varchar,16,2.Ⅰ（２）"
        Me.radio定期巡回_区分Ⅰ2.Text = "Ⅰ（２）"
        Me.radio定期巡回_区分Ⅰ2.UseVisualStyleBackColor = True
        '
        'radio定期巡回_区分Ⅰ1
        '
        Me.radio定期巡回_区分Ⅰ1.AutoSize = True
        Me.radio定期巡回_区分Ⅰ1.Location = New System.Drawing.Point(9, 18)
        Me.radio定期巡回_区分Ⅰ1.Name = "radio定期巡回_区分Ⅰ1"
        Me.radio定期巡回_区分Ⅰ1.Size = New System.Drawing.Size(55, 16)
        Me.radio定期巡回_区分Ⅰ1.TabIndex = 0
        Me.radio定期巡回_区分Ⅰ1.TabStop = True
        Me.radio定期巡回_区分Ⅰ1.Tag = "定期巡回_76_訪問介護看護費区分,varchar,16,1.Ⅰ（１）"
        Me.radio定期巡回_区分Ⅰ1.Text = "Ⅰ（１）"
        Me.radio定期巡回_区分Ⅰ1.UseVisualStyleBackColor = True
        '
        'grp定期巡回_付帯サービス
        '
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_分類_1)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_分類_4)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_名称_6)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_名称_3)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_分類_1)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_分類_4)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_名称_6)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_名称_3)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_名称_1)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_名称_4)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_分類_6)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_分類_3)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_名称_1)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_名称_4)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_分類_6)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_分類_3)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_分類_2)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_分類_5)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_名称_5)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_名称_2)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_分類_2)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.lbl定期巡回_分類_5)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_名称_5)
        Me.grp定期巡回_付帯サービス.Controls.Add(Me.cmb定期巡回_名称_2)
        Me.grp定期巡回_付帯サービス.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp定期巡回_付帯サービス.Location = New System.Drawing.Point(30, 93)
        Me.grp定期巡回_付帯サービス.Name = "grp定期巡回_付帯サービス"
        Me.grp定期巡回_付帯サービス.Size = New System.Drawing.Size(860, 82)
        Me.grp定期巡回_付帯サービス.TabIndex = 237
        Me.grp定期巡回_付帯サービス.TabStop = False
        Me.grp定期巡回_付帯サービス.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'lbl定期巡回_分類_1
        '
        Me.lbl定期巡回_分類_1.AutoSize = True
        Me.lbl定期巡回_分類_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_分類_1.Location = New System.Drawing.Point(14, 30)
        Me.lbl定期巡回_分類_1.Name = "lbl定期巡回_分類_1"
        Me.lbl定期巡回_分類_1.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_分類_1.TabIndex = 593
        Me.lbl定期巡回_分類_1.Text = "分類"
        '
        'cmb定期巡回_分類_4
        '
        Me.cmb定期巡回_分類_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_分類_4.FormattingEnabled = True
        Me.cmb定期巡回_分類_4.Location = New System.Drawing.Point(445, 25)
        Me.cmb定期巡回_分類_4.Name = "cmb定期巡回_分類_4"
        Me.cmb定期巡回_分類_4.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_分類_4.TabIndex = 604
        Me.cmb定期巡回_分類_4.Tag = ""
        '
        'lbl定期巡回_名称_6
        '
        Me.lbl定期巡回_名称_6.AutoSize = True
        Me.lbl定期巡回_名称_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_名称_6.Location = New System.Drawing.Point(684, 56)
        Me.lbl定期巡回_名称_6.Name = "lbl定期巡回_名称_6"
        Me.lbl定期巡回_名称_6.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_名称_6.TabIndex = 615
        Me.lbl定期巡回_名称_6.Text = "名称"
        '
        'lbl定期巡回_名称_3
        '
        Me.lbl定期巡回_名称_3.AutoSize = True
        Me.lbl定期巡回_名称_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_名称_3.Location = New System.Drawing.Point(282, 58)
        Me.lbl定期巡回_名称_3.Name = "lbl定期巡回_名称_3"
        Me.lbl定期巡回_名称_3.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_名称_3.TabIndex = 603
        Me.lbl定期巡回_名称_3.Text = "名称"
        '
        'cmb定期巡回_分類_1
        '
        Me.cmb定期巡回_分類_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_分類_1.FormattingEnabled = True
        Me.cmb定期巡回_分類_1.Location = New System.Drawing.Point(43, 25)
        Me.cmb定期巡回_分類_1.Name = "cmb定期巡回_分類_1"
        Me.cmb定期巡回_分類_1.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_分類_1.TabIndex = 592
        Me.cmb定期巡回_分類_1.Tag = ""
        '
        'lbl定期巡回_分類_4
        '
        Me.lbl定期巡回_分類_4.AutoSize = True
        Me.lbl定期巡回_分類_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_分類_4.Location = New System.Drawing.Point(416, 30)
        Me.lbl定期巡回_分類_4.Name = "lbl定期巡回_分類_4"
        Me.lbl定期巡回_分類_4.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_分類_4.TabIndex = 605
        Me.lbl定期巡回_分類_4.Text = "分類"
        '
        'cmb定期巡回_名称_6
        '
        Me.cmb定期巡回_名称_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_名称_6.FormattingEnabled = True
        Me.cmb定期巡回_名称_6.Location = New System.Drawing.Point(713, 51)
        Me.cmb定期巡回_名称_6.Name = "cmb定期巡回_名称_6"
        Me.cmb定期巡回_名称_6.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_名称_6.TabIndex = 614
        Me.cmb定期巡回_名称_6.Tag = ""
        '
        'cmb定期巡回_名称_3
        '
        Me.cmb定期巡回_名称_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_名称_3.FormattingEnabled = True
        Me.cmb定期巡回_名称_3.Location = New System.Drawing.Point(311, 53)
        Me.cmb定期巡回_名称_3.Name = "cmb定期巡回_名称_3"
        Me.cmb定期巡回_名称_3.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_名称_3.TabIndex = 602
        Me.cmb定期巡回_名称_3.Tag = ""
        '
        'cmb定期巡回_名称_1
        '
        Me.cmb定期巡回_名称_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_名称_1.FormattingEnabled = True
        Me.cmb定期巡回_名称_1.Location = New System.Drawing.Point(43, 51)
        Me.cmb定期巡回_名称_1.Name = "cmb定期巡回_名称_1"
        Me.cmb定期巡回_名称_1.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_名称_1.TabIndex = 594
        Me.cmb定期巡回_名称_1.Tag = ""
        '
        'cmb定期巡回_名称_4
        '
        Me.cmb定期巡回_名称_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_名称_4.FormattingEnabled = True
        Me.cmb定期巡回_名称_4.Location = New System.Drawing.Point(445, 51)
        Me.cmb定期巡回_名称_4.Name = "cmb定期巡回_名称_4"
        Me.cmb定期巡回_名称_4.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_名称_4.TabIndex = 606
        Me.cmb定期巡回_名称_4.Tag = ""
        '
        'lbl定期巡回_分類_6
        '
        Me.lbl定期巡回_分類_6.AutoSize = True
        Me.lbl定期巡回_分類_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_分類_6.Location = New System.Drawing.Point(684, 28)
        Me.lbl定期巡回_分類_6.Name = "lbl定期巡回_分類_6"
        Me.lbl定期巡回_分類_6.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_分類_6.TabIndex = 613
        Me.lbl定期巡回_分類_6.Text = "分類"
        '
        'lbl定期巡回_分類_3
        '
        Me.lbl定期巡回_分類_3.AutoSize = True
        Me.lbl定期巡回_分類_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_分類_3.Location = New System.Drawing.Point(282, 30)
        Me.lbl定期巡回_分類_3.Name = "lbl定期巡回_分類_3"
        Me.lbl定期巡回_分類_3.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_分類_3.TabIndex = 601
        Me.lbl定期巡回_分類_3.Text = "分類"
        '
        'lbl定期巡回_名称_1
        '
        Me.lbl定期巡回_名称_1.AutoSize = True
        Me.lbl定期巡回_名称_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_名称_1.Location = New System.Drawing.Point(14, 56)
        Me.lbl定期巡回_名称_1.Name = "lbl定期巡回_名称_1"
        Me.lbl定期巡回_名称_1.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_名称_1.TabIndex = 595
        Me.lbl定期巡回_名称_1.Text = "名称"
        '
        'lbl定期巡回_名称_4
        '
        Me.lbl定期巡回_名称_4.AutoSize = True
        Me.lbl定期巡回_名称_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_名称_4.Location = New System.Drawing.Point(416, 56)
        Me.lbl定期巡回_名称_4.Name = "lbl定期巡回_名称_4"
        Me.lbl定期巡回_名称_4.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_名称_4.TabIndex = 607
        Me.lbl定期巡回_名称_4.Text = "名称"
        '
        'cmb定期巡回_分類_6
        '
        Me.cmb定期巡回_分類_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_分類_6.FormattingEnabled = True
        Me.cmb定期巡回_分類_6.Location = New System.Drawing.Point(713, 23)
        Me.cmb定期巡回_分類_6.Name = "cmb定期巡回_分類_6"
        Me.cmb定期巡回_分類_6.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_分類_6.TabIndex = 612
        Me.cmb定期巡回_分類_6.Tag = ""
        '
        'cmb定期巡回_分類_3
        '
        Me.cmb定期巡回_分類_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_分類_3.FormattingEnabled = True
        Me.cmb定期巡回_分類_3.Location = New System.Drawing.Point(311, 25)
        Me.cmb定期巡回_分類_3.Name = "cmb定期巡回_分類_3"
        Me.cmb定期巡回_分類_3.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_分類_3.TabIndex = 600
        Me.cmb定期巡回_分類_3.Tag = ""
        '
        'cmb定期巡回_分類_2
        '
        Me.cmb定期巡回_分類_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_分類_2.FormattingEnabled = True
        Me.cmb定期巡回_分類_2.Location = New System.Drawing.Point(177, 25)
        Me.cmb定期巡回_分類_2.Name = "cmb定期巡回_分類_2"
        Me.cmb定期巡回_分類_2.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_分類_2.TabIndex = 596
        Me.cmb定期巡回_分類_2.Tag = ""
        '
        'cmb定期巡回_分類_5
        '
        Me.cmb定期巡回_分類_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_分類_5.FormattingEnabled = True
        Me.cmb定期巡回_分類_5.Location = New System.Drawing.Point(579, 23)
        Me.cmb定期巡回_分類_5.Name = "cmb定期巡回_分類_5"
        Me.cmb定期巡回_分類_5.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_分類_5.TabIndex = 608
        Me.cmb定期巡回_分類_5.Tag = ""
        '
        'lbl定期巡回_名称_5
        '
        Me.lbl定期巡回_名称_5.AutoSize = True
        Me.lbl定期巡回_名称_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_名称_5.Location = New System.Drawing.Point(550, 56)
        Me.lbl定期巡回_名称_5.Name = "lbl定期巡回_名称_5"
        Me.lbl定期巡回_名称_5.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_名称_5.TabIndex = 611
        Me.lbl定期巡回_名称_5.Text = "名称"
        '
        'lbl定期巡回_名称_2
        '
        Me.lbl定期巡回_名称_2.AutoSize = True
        Me.lbl定期巡回_名称_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_名称_2.Location = New System.Drawing.Point(148, 58)
        Me.lbl定期巡回_名称_2.Name = "lbl定期巡回_名称_2"
        Me.lbl定期巡回_名称_2.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_名称_2.TabIndex = 599
        Me.lbl定期巡回_名称_2.Text = "名称"
        '
        'lbl定期巡回_分類_2
        '
        Me.lbl定期巡回_分類_2.AutoSize = True
        Me.lbl定期巡回_分類_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_分類_2.Location = New System.Drawing.Point(148, 30)
        Me.lbl定期巡回_分類_2.Name = "lbl定期巡回_分類_2"
        Me.lbl定期巡回_分類_2.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_分類_2.TabIndex = 597
        Me.lbl定期巡回_分類_2.Text = "分類"
        '
        'lbl定期巡回_分類_5
        '
        Me.lbl定期巡回_分類_5.AutoSize = True
        Me.lbl定期巡回_分類_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl定期巡回_分類_5.Location = New System.Drawing.Point(550, 28)
        Me.lbl定期巡回_分類_5.Name = "lbl定期巡回_分類_5"
        Me.lbl定期巡回_分類_5.Size = New System.Drawing.Size(29, 12)
        Me.lbl定期巡回_分類_5.TabIndex = 609
        Me.lbl定期巡回_分類_5.Text = "分類"
        '
        'cmb定期巡回_名称_5
        '
        Me.cmb定期巡回_名称_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_名称_5.FormattingEnabled = True
        Me.cmb定期巡回_名称_5.Location = New System.Drawing.Point(579, 51)
        Me.cmb定期巡回_名称_5.Name = "cmb定期巡回_名称_5"
        Me.cmb定期巡回_名称_5.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_名称_5.TabIndex = 610
        Me.cmb定期巡回_名称_5.Tag = ""
        '
        'cmb定期巡回_名称_2
        '
        Me.cmb定期巡回_名称_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb定期巡回_名称_2.FormattingEnabled = True
        Me.cmb定期巡回_名称_2.Location = New System.Drawing.Point(177, 53)
        Me.cmb定期巡回_名称_2.Name = "cmb定期巡回_名称_2"
        Me.cmb定期巡回_名称_2.Size = New System.Drawing.Size(102, 20)
        Me.cmb定期巡回_名称_2.TabIndex = 598
        Me.cmb定期巡回_名称_2.Tag = ""
        '
        'TabPageTMS
        '
        Me.TabPageTMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPageTMS.Controls.Add(Me.lblTree_1)
        Me.TabPageTMS.Controls.Add(Me.chkCsuApi_Sub)
        Me.TabPageTMS.Controls.Add(Me.chkCsuApi)
        Me.TabPageTMS.Controls.Add(Me.chkStaffApi)
        Me.TabPageTMS.Controls.Add(Me.lblTree_2)
        Me.TabPageTMS.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTMS.Name = "TabPageTMS"
        Me.TabPageTMS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTMS.Size = New System.Drawing.Size(928, 456)
        Me.TabPageTMS.TabIndex = 15
        Me.TabPageTMS.Text = "TMS関係"
        '
        'lblTree_1
        '
        Me.lblTree_1.AutoSize = True
        Me.lblTree_1.BackColor = System.Drawing.Color.Transparent
        Me.lblTree_1.Location = New System.Drawing.Point(47, 52)
        Me.lblTree_1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTree_1.Name = "lblTree_1"
        Me.lblTree_1.Size = New System.Drawing.Size(8, 12)
        Me.lblTree_1.TabIndex = 4
        Me.lblTree_1.Text = "|"
        '
        'chkCsuApi_Sub
        '
        Me.chkCsuApi_Sub.AutoSize = True
        Me.chkCsuApi_Sub.Location = New System.Drawing.Point(62, 57)
        Me.chkCsuApi_Sub.Name = "chkCsuApi_Sub"
        Me.chkCsuApi_Sub.Size = New System.Drawing.Size(220, 16)
        Me.chkCsuApi_Sub.TabIndex = 2
        Me.chkCsuApi_Sub.Tag = "TMSと利用者情報の連携を行う_新規登録,varchar,1"
        Me.chkCsuApi_Sub.Text = "ファーストケアからの新規登録を可能とする"
        Me.chkCsuApi_Sub.UseVisualStyleBackColor = True
        '
        'chkCsuApi
        '
        Me.chkCsuApi.AutoSize = True
        Me.chkCsuApi.Location = New System.Drawing.Point(44, 38)
        Me.chkCsuApi.Name = "chkCsuApi"
        Me.chkCsuApi.Size = New System.Drawing.Size(313, 16)
        Me.chkCsuApi.TabIndex = 2
        Me.chkCsuApi.Tag = "TMSと利用者情報の連携を行う,varchar,1"
        Me.chkCsuApi.Text = "利用者情報をオプション機能「トータルマネジメント」と連携する"
        Me.chkCsuApi.UseVisualStyleBackColor = True
        '
        'chkStaffApi
        '
        Me.chkStaffApi.AutoSize = True
        Me.chkStaffApi.Location = New System.Drawing.Point(44, 96)
        Me.chkStaffApi.Name = "chkStaffApi"
        Me.chkStaffApi.Size = New System.Drawing.Size(301, 16)
        Me.chkStaffApi.TabIndex = 3
        Me.chkStaffApi.Tag = "TMSと職員情報の連携を行う,varchar,1"
        Me.chkStaffApi.Text = "職員情報をオプション機能「トータルマネジメント」と連携する"
    End Sub

End Class
