Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart22()
        '
        'ComboBox729
        '
        Me.ComboBox729.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox729.Name = "ComboBox729"
        Me.ComboBox729.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox729.TabIndex = 594
        Me.ComboBox729.Tag = ""
        '
        'ComboBox730
        '
        Me.ComboBox730.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox730.FormattingEnabled = True
        Me.ComboBox730.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox730.Name = "ComboBox730"
        Me.ComboBox730.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox730.TabIndex = 600
        Me.ComboBox730.Tag = ""
        '
        'ComboBox731
        '
        Me.ComboBox731.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox731.FormattingEnabled = True
        Me.ComboBox731.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox731.Name = "ComboBox731"
        Me.ComboBox731.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox731.TabIndex = 606
        Me.ComboBox731.Tag = ""
        '
        'ComboBox732
        '
        Me.ComboBox732.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox732.FormattingEnabled = True
        Me.ComboBox732.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox732.Name = "ComboBox732"
        Me.ComboBox732.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox732.TabIndex = 612
        Me.ComboBox732.Tag = ""
        '
        'Label931
        '
        Me.Label931.AutoSize = True
        Me.Label931.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label931.Location = New System.Drawing.Point(686, 21)
        Me.Label931.Name = "Label931"
        Me.Label931.Size = New System.Drawing.Size(29, 12)
        Me.Label931.TabIndex = 613
        Me.Label931.Text = "分類"
        '
        'Label932
        '
        Me.Label932.AutoSize = True
        Me.Label932.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label932.Location = New System.Drawing.Point(418, 47)
        Me.Label932.Name = "Label932"
        Me.Label932.Size = New System.Drawing.Size(29, 12)
        Me.Label932.TabIndex = 607
        Me.Label932.Text = "名称"
        '
        'Label933
        '
        Me.Label933.AutoSize = True
        Me.Label933.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label933.Location = New System.Drawing.Point(284, 21)
        Me.Label933.Name = "Label933"
        Me.Label933.Size = New System.Drawing.Size(29, 12)
        Me.Label933.TabIndex = 601
        Me.Label933.Text = "分類"
        '
        'Label934
        '
        Me.Label934.AutoSize = True
        Me.Label934.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label934.Location = New System.Drawing.Point(16, 47)
        Me.Label934.Name = "Label934"
        Me.Label934.Size = New System.Drawing.Size(29, 12)
        Me.Label934.TabIndex = 595
        Me.Label934.Text = "名称"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.grp小規模_介護)
        Me.GroupBox8.Controls.Add(Me.grp事業開始時支援加算)
        Me.GroupBox8.Controls.Add(Me.CheckBox48)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox8.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox8.TabIndex = 237
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "サービス詳細の初期値"
        '
        'grp小規模_介護
        '
        Me.grp小規模_介護.BackColor = System.Drawing.Color.Transparent
        Me.grp小規模_介護.Controls.Add(Me.Label384)
        Me.grp小規模_介護.Controls.Add(Me.cmb複合型サービス_看護_訪問)
        Me.grp小規模_介護.Controls.Add(Me.cmb小規模_介護_訪問)
        Me.grp小規模_介護.Controls.Add(Me.Label介護訪問)
        Me.grp小規模_介護.Controls.Add(Me.cmb小規模_介護_通い)
        Me.grp小規模_介護.Controls.Add(Me.Label介護通い)
        Me.grp小規模_介護.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp小規模_介護.Location = New System.Drawing.Point(344, 15)
        Me.grp小規模_介護.Name = "grp小規模_介護"
        Me.grp小規模_介護.Size = New System.Drawing.Size(200, 47)
        Me.grp小規模_介護.TabIndex = 397
        Me.grp小規模_介護.TabStop = False
        Me.grp小規模_介護.Text = "基準時間の設定"
        '
        'Label384
        '
        Me.Label384.AutoSize = True
        Me.Label384.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label384.Location = New System.Drawing.Point(225, 23)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(61, 12)
        Me.Label384.TabIndex = 598
        Me.Label384.Text = "訪問(看護)"
        '
        'cmb複合型サービス_看護_訪問
        '
        Me.cmb複合型サービス_看護_訪問.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb複合型サービス_看護_訪問.FormattingEnabled = True
        Me.cmb複合型サービス_看護_訪問.Location = New System.Drawing.Point(292, 19)
        Me.cmb複合型サービス_看護_訪問.Name = "cmb複合型サービス_看護_訪問"
        Me.cmb複合型サービス_看護_訪問.Size = New System.Drawing.Size(54, 20)
        Me.cmb複合型サービス_看護_訪問.TabIndex = 597
        Me.cmb複合型サービス_看護_訪問.Tag = "複合型_77_看護_デフォルト時間,int"
        '
        'cmb小規模_介護_訪問
        '
        Me.cmb小規模_介護_訪問.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb小規模_介護_訪問.FormattingEnabled = True
        Me.cmb小規模_介護_訪問.Location = New System.Drawing.Point(133, 18)
        Me.cmb小規模_介護_訪問.Name = "cmb小規模_介護_訪問"
        Me.cmb小規模_介護_訪問.Size = New System.Drawing.Size(54, 20)
        Me.cmb小規模_介護_訪問.TabIndex = 398
        Me.cmb小規模_介護_訪問.Tag = "小規模_73_訪問_デフォルト時間,int"
        '
        'Label介護訪問
        '
        Me.Label介護訪問.AutoSize = True
        Me.Label介護訪問.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label介護訪問.Location = New System.Drawing.Point(99, 22)
        Me.Label介護訪問.Name = "Label介護訪問"
        Me.Label介護訪問.Size = New System.Drawing.Size(29, 12)
        Me.Label介護訪問.TabIndex = 596
        Me.Label介護訪問.Text = "訪問"
        '
        'cmb小規模_介護_通い
        '
        Me.cmb小規模_介護_通い.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb小規模_介護_通い.FormattingEnabled = True
        Me.cmb小規模_介護_通い.Location = New System.Drawing.Point(39, 18)
        Me.cmb小規模_介護_通い.Name = "cmb小規模_介護_通い"
        Me.cmb小規模_介護_通い.Size = New System.Drawing.Size(54, 20)
        Me.cmb小規模_介護_通い.TabIndex = 397
        Me.cmb小規模_介護_通い.Tag = "小規模_73_通所_デフォルト時間,int"
        '
        'Label介護通い
        '
        Me.Label介護通い.AutoSize = True
        Me.Label介護通い.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label介護通い.Location = New System.Drawing.Point(6, 22)
        Me.Label介護通い.Name = "Label介護通い"
        Me.Label介護通い.Size = New System.Drawing.Size(27, 12)
        Me.Label介護通い.TabIndex = 594
        Me.Label介護通い.Text = "通い"
        '
        'grp事業開始時支援加算
        '
        Me.grp事業開始時支援加算.BackColor = System.Drawing.Color.Transparent
        Me.grp事業開始時支援加算.Controls.Add(Me.RadioButton8)
        Me.grp事業開始時支援加算.Controls.Add(Me.RadioButton7)
        Me.grp事業開始時支援加算.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp事業開始時支援加算.Location = New System.Drawing.Point(179, 15)
        Me.grp事業開始時支援加算.Name = "grp事業開始時支援加算"
        Me.grp事業開始時支援加算.Size = New System.Drawing.Size(150, 47)
        Me.grp事業開始時支援加算.TabIndex = 394
        Me.grp事業開始時支援加算.TabStop = False
        Me.grp事業開始時支援加算.Text = "事業開始時支援加算"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(90, 23)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton8.TabIndex = 395
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Tag = "小規模_73_事業開始時支援加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton8.Text = "あり"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(30, 23)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton7.TabIndex = 394
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Tag = "小規模_73_事業開始時支援加算,varchar,10,1.なし"
        Me.RadioButton7.Text = "なし"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Location = New System.Drawing.Point(24, 22)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(149, 16)
        Me.CheckBox48.TabIndex = 391
        Me.CheckBox48.Tag = "小規模_73_過少サービス減算,varchar,10,2.該当"
        Me.CheckBox48.Text = "過少サービスに対する減算"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox66)
        Me.GroupBox9.Controls.Add(Me.GroupBox69)
        Me.GroupBox9.Controls.Add(Me.GroupBox48)
        Me.GroupBox9.Controls.Add(Me.GroupBox43)
        Me.GroupBox9.Controls.Add(Me.GroupBox42)
        Me.GroupBox9.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(860, 396)
        Me.GroupBox9.TabIndex = 235
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'GroupBox66
        '
        Me.GroupBox66.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox66.Controls.Add(Me.ComboBox325)
        Me.GroupBox66.Controls.Add(Me.Label410)
        Me.GroupBox66.Controls.Add(Me.ComboBox326)
        Me.GroupBox66.Controls.Add(Me.ComboBox327)
        Me.GroupBox66.Controls.Add(Me.ComboBox328)
        Me.GroupBox66.Controls.Add(Me.Label411)
        Me.GroupBox66.Controls.Add(Me.Label412)
        Me.GroupBox66.Controls.Add(Me.Label413)
        Me.GroupBox66.Controls.Add(Me.Label414)
        Me.GroupBox66.Controls.Add(Me.Label415)
        Me.GroupBox66.Controls.Add(Me.Label416)
        Me.GroupBox66.Controls.Add(Me.Label417)
        Me.GroupBox66.Controls.Add(Me.ComboBox329)
        Me.GroupBox66.Controls.Add(Me.ComboBox330)
        Me.GroupBox66.Controls.Add(Me.ComboBox331)
        Me.GroupBox66.Controls.Add(Me.ComboBox332)
        Me.GroupBox66.Controls.Add(Me.ComboBox333)
        Me.GroupBox66.Controls.Add(Me.ComboBox334)
        Me.GroupBox66.Controls.Add(Me.ComboBox335)
        Me.GroupBox66.Controls.Add(Me.ComboBox336)
        Me.GroupBox66.Controls.Add(Me.Label418)
        Me.GroupBox66.Controls.Add(Me.Label419)
        Me.GroupBox66.Controls.Add(Me.Label420)
        Me.GroupBox66.Controls.Add(Me.Label421)
        Me.GroupBox66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox66.Location = New System.Drawing.Point(16, 245)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox66.TabIndex = 625
        Me.GroupBox66.TabStop = False
        Me.GroupBox66.Text = "短期利用サービス"
        '
        'ComboBox325
        '
        Me.ComboBox325.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox325.FormattingEnabled = True
        Me.ComboBox325.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox325.Name = "ComboBox325"
        Me.ComboBox325.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox325.TabIndex = 592
        Me.ComboBox325.Tag = ""
        '
        'Label410
        '
        Me.Label410.AutoSize = True
        Me.Label410.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label410.Location = New System.Drawing.Point(16, 21)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(29, 12)
        Me.Label410.TabIndex = 593
        Me.Label410.Text = "分類"
        '
        'ComboBox326
        '
        Me.ComboBox326.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox326.FormattingEnabled = True
        Me.ComboBox326.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox326.Name = "ComboBox326"
        Me.ComboBox326.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox326.TabIndex = 610
        Me.ComboBox326.Tag = ""
        '
        'ComboBox327
        '
        Me.ComboBox327.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox327.FormattingEnabled = True
        Me.ComboBox327.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox327.Name = "ComboBox327"
        Me.ComboBox327.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox327.TabIndex = 604
        Me.ComboBox327.Tag = ""
        '
        'ComboBox328
        '
        Me.ComboBox328.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox328.FormattingEnabled = True
        Me.ComboBox328.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox328.Name = "ComboBox328"
        Me.ComboBox328.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox328.TabIndex = 598
        Me.ComboBox328.Tag = ""
        '
        'Label411
        '
        Me.Label411.AutoSize = True
        Me.Label411.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label411.Location = New System.Drawing.Point(284, 47)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New System.Drawing.Size(29, 12)
        Me.Label411.TabIndex = 603
        Me.Label411.Text = "名称"
        '
        'Label412
        '
        Me.Label412.AutoSize = True
        Me.Label412.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label412.Location = New System.Drawing.Point(150, 21)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(29, 12)
        Me.Label412.TabIndex = 597
        Me.Label412.Text = "分類"
        '
        'Label413
        '
        Me.Label413.AutoSize = True
        Me.Label413.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label413.Location = New System.Drawing.Point(686, 47)
        Me.Label413.Name = "Label413"
        Me.Label413.Size = New System.Drawing.Size(29, 12)
        Me.Label413.TabIndex = 615
        Me.Label413.Text = "名称"
        '
        'Label414
        '
        Me.Label414.AutoSize = True
        Me.Label414.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label414.Location = New System.Drawing.Point(552, 21)
        Me.Label414.Name = "Label414"
        Me.Label414.Size = New System.Drawing.Size(29, 12)
        Me.Label414.TabIndex = 609
        Me.Label414.Text = "分類"
        '
        'Label415
        '
        Me.Label415.AutoSize = True
        Me.Label415.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label415.Location = New System.Drawing.Point(418, 21)
        Me.Label415.Name = "Label415"
        Me.Label415.Size = New System.Drawing.Size(29, 12)
        Me.Label415.TabIndex = 605
        Me.Label415.Text = "分類"
        '
        'Label416
        '
        Me.Label416.AutoSize = True
        Me.Label416.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label416.Location = New System.Drawing.Point(552, 47)
        Me.Label416.Name = "Label416"
        Me.Label416.Size = New System.Drawing.Size(29, 12)
        Me.Label416.TabIndex = 611
        Me.Label416.Text = "名称"
        '
        'Label417
        '
        Me.Label417.AutoSize = True
        Me.Label417.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label417.Location = New System.Drawing.Point(150, 47)
        Me.Label417.Name = "Label417"
        Me.Label417.Size = New System.Drawing.Size(29, 12)
        Me.Label417.TabIndex = 599
        Me.Label417.Text = "名称"
        '
        'ComboBox329
        '
        Me.ComboBox329.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox329.FormattingEnabled = True
        Me.ComboBox329.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox329.Name = "ComboBox329"
        Me.ComboBox329.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox329.TabIndex = 602
        Me.ComboBox329.Tag = ""
        '
        'ComboBox330
        '
        Me.ComboBox330.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox330.FormattingEnabled = True
        Me.ComboBox330.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox330.Name = "ComboBox330"
        Me.ComboBox330.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox330.TabIndex = 596
        Me.ComboBox330.Tag = ""
        '
        'ComboBox331
        '
        Me.ComboBox331.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox331.FormattingEnabled = True
        Me.ComboBox331.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox331.Name = "ComboBox331"
        Me.ComboBox331.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox331.TabIndex = 614
        Me.ComboBox331.Tag = ""
        '
        'ComboBox332
        '
        Me.ComboBox332.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox332.FormattingEnabled = True
        Me.ComboBox332.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox332.Name = "ComboBox332"
        Me.ComboBox332.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox332.TabIndex = 608
        Me.ComboBox332.Tag = ""
        '
        'ComboBox333
        '
        Me.ComboBox333.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox333.FormattingEnabled = True
        Me.ComboBox333.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox333.Name = "ComboBox333"
        Me.ComboBox333.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox333.TabIndex = 606
        Me.ComboBox333.Tag = ""
        '
        'ComboBox334
        '
        Me.ComboBox334.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox334.FormattingEnabled = True
        Me.ComboBox334.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox334.Name = "ComboBox334"
        Me.ComboBox334.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox334.TabIndex = 612
        Me.ComboBox334.Tag = ""
        '
        'ComboBox335
        '
        Me.ComboBox335.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox335.FormattingEnabled = True
        Me.ComboBox335.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox335.Name = "ComboBox335"
        Me.ComboBox335.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox335.TabIndex = 594
        Me.ComboBox335.Tag = ""
        '
        'ComboBox336
        '
        Me.ComboBox336.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox336.FormattingEnabled = True
        Me.ComboBox336.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox336.Name = "ComboBox336"
        Me.ComboBox336.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox336.TabIndex = 600
        Me.ComboBox336.Tag = ""
        '
        'Label418
        '
        Me.Label418.AutoSize = True
        Me.Label418.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label418.Location = New System.Drawing.Point(284, 21)
        Me.Label418.Name = "Label418"
        Me.Label418.Size = New System.Drawing.Size(29, 12)
        Me.Label418.TabIndex = 601
        Me.Label418.Text = "分類"
        '
        'Label419
        '
        Me.Label419.AutoSize = True
        Me.Label419.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label419.Location = New System.Drawing.Point(16, 47)
        Me.Label419.Name = "Label419"
        Me.Label419.Size = New System.Drawing.Size(29, 12)
        Me.Label419.TabIndex = 595
        Me.Label419.Text = "名称"
        '
        'Label420
        '
        Me.Label420.AutoSize = True
        Me.Label420.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label420.Location = New System.Drawing.Point(686, 21)
        Me.Label420.Name = "Label420"
        Me.Label420.Size = New System.Drawing.Size(29, 12)
        Me.Label420.TabIndex = 613
        Me.Label420.Text = "分類"
        '
        'Label421
        '
        Me.Label421.AutoSize = True
        Me.Label421.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label421.Location = New System.Drawing.Point(418, 47)
        Me.Label421.Name = "Label421"
        Me.Label421.Size = New System.Drawing.Size(29, 12)
        Me.Label421.TabIndex = 607
        Me.Label421.Text = "名称"
        '
        'GroupBox69
        '
        Me.GroupBox69.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox69.Controls.Add(Me.ComboBox301)
        Me.GroupBox69.Controls.Add(Me.Label360)
        Me.GroupBox69.Controls.Add(Me.ComboBox302)
        Me.GroupBox69.Controls.Add(Me.ComboBox303)
        Me.GroupBox69.Controls.Add(Me.ComboBox304)
        Me.GroupBox69.Controls.Add(Me.Label364)
        Me.GroupBox69.Controls.Add(Me.Label374)
        Me.GroupBox69.Controls.Add(Me.Label375)
        Me.GroupBox69.Controls.Add(Me.Label376)
        Me.GroupBox69.Controls.Add(Me.Label377)
        Me.GroupBox69.Controls.Add(Me.Label378)
        Me.GroupBox69.Controls.Add(Me.Label379)
        Me.GroupBox69.Controls.Add(Me.ComboBox305)
        Me.GroupBox69.Controls.Add(Me.ComboBox306)
        Me.GroupBox69.Controls.Add(Me.ComboBox307)
        Me.GroupBox69.Controls.Add(Me.ComboBox308)
        Me.GroupBox69.Controls.Add(Me.ComboBox309)
        Me.GroupBox69.Controls.Add(Me.ComboBox310)
        Me.GroupBox69.Controls.Add(Me.ComboBox311)
        Me.GroupBox69.Controls.Add(Me.ComboBox312)
        Me.GroupBox69.Controls.Add(Me.Label380)
        Me.GroupBox69.Controls.Add(Me.Label381)
        Me.GroupBox69.Controls.Add(Me.Label382)
        Me.GroupBox69.Controls.Add(Me.Label383)
        Me.GroupBox69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox69.Location = New System.Drawing.Point(16, 322)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Size = New System.Drawing.Size(829, 69)
        Me.GroupBox69.TabIndex = 619
        Me.GroupBox69.TabStop = False
        Me.GroupBox69.Text = "訪問(看護)サービス"
        '
        'ComboBox301
        '
        Me.ComboBox301.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox301.FormattingEnabled = True
        Me.ComboBox301.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox301.Name = "ComboBox301"
        Me.ComboBox301.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox301.TabIndex = 592
        Me.ComboBox301.Tag = ""
        '
        'Label360
        '
        Me.Label360.AutoSize = True
        Me.Label360.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label360.Location = New System.Drawing.Point(16, 21)
        Me.Label360.Name = "Label360"
        Me.Label360.Size = New System.Drawing.Size(29, 12)
        Me.Label360.TabIndex = 593
        Me.Label360.Text = "分類"
        '
        'ComboBox302
        '
        Me.ComboBox302.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox302.FormattingEnabled = True
        Me.ComboBox302.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox302.Name = "ComboBox302"
        Me.ComboBox302.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox302.TabIndex = 598
        Me.ComboBox302.Tag = ""
        '
        'ComboBox303
        '
        Me.ComboBox303.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox303.FormattingEnabled = True
        Me.ComboBox303.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox303.Name = "ComboBox303"
        Me.ComboBox303.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox303.TabIndex = 604
        Me.ComboBox303.Tag = ""
        '
        'ComboBox304
        '
        Me.ComboBox304.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox304.FormattingEnabled = True
        Me.ComboBox304.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox304.Name = "ComboBox304"
        Me.ComboBox304.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox304.TabIndex = 610
        Me.ComboBox304.Tag = ""
        '
        'Label364
        '
        Me.Label364.AutoSize = True
        Me.Label364.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label364.Location = New System.Drawing.Point(686, 47)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(29, 12)
        Me.Label364.TabIndex = 615
        Me.Label364.Text = "名称"
        '
        'Label374
        '
        Me.Label374.AutoSize = True
        Me.Label374.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label374.Location = New System.Drawing.Point(552, 21)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(29, 12)
        Me.Label374.TabIndex = 609
        Me.Label374.Text = "分類"
        '
        'Label375
        '
        Me.Label375.AutoSize = True
        Me.Label375.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label375.Location = New System.Drawing.Point(284, 47)
        Me.Label375.Name = "Label375"
        Me.Label375.Size = New System.Drawing.Size(29, 12)
        Me.Label375.TabIndex = 603
        Me.Label375.Text = "名称"
        '
        'Label376
        '
        Me.Label376.AutoSize = True
        Me.Label376.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label376.Location = New System.Drawing.Point(150, 21)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New System.Drawing.Size(29, 12)
        Me.Label376.TabIndex = 597
        Me.Label376.Text = "分類"
        '
        'Label377
        '
        Me.Label377.AutoSize = True
        Me.Label377.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label377.Location = New System.Drawing.Point(150, 47)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New System.Drawing.Size(29, 12)
        Me.Label377.TabIndex = 599
        Me.Label377.Text = "名称"
        '
        'Label378
        '
        Me.Label378.AutoSize = True
        Me.Label378.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label378.Location = New System.Drawing.Point(418, 21)
        Me.Label378.Name = "Label378"
        Me.Label378.Size = New System.Drawing.Size(29, 12)
        Me.Label378.TabIndex = 605
        Me.Label378.Text = "分類"
        '
        'Label379
        '
        Me.Label379.AutoSize = True
        Me.Label379.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label379.Location = New System.Drawing.Point(552, 47)
        Me.Label379.Name = "Label379"
        Me.Label379.Size = New System.Drawing.Size(29, 12)
        Me.Label379.TabIndex = 611
        Me.Label379.Text = "名称"
        '
        'ComboBox305
        '
        Me.ComboBox305.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox305.FormattingEnabled = True
        Me.ComboBox305.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox305.Name = "ComboBox305"
        Me.ComboBox305.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox305.TabIndex = 614
        Me.ComboBox305.Tag = ""
        '
        'ComboBox306
        '
        Me.ComboBox306.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox306.FormattingEnabled = True
        Me.ComboBox306.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox306.Name = "ComboBox306"
        Me.ComboBox306.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox306.TabIndex = 608
        Me.ComboBox306.Tag = ""
        '
        'ComboBox307
        '
        Me.ComboBox307.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox307.FormattingEnabled = True
        Me.ComboBox307.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox307.Name = "ComboBox307"
        Me.ComboBox307.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox307.TabIndex = 602
        Me.ComboBox307.Tag = ""
        '
        'ComboBox308
        '
        Me.ComboBox308.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox308.FormattingEnabled = True
        Me.ComboBox308.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox308.Name = "ComboBox308"
        Me.ComboBox308.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox308.TabIndex = 596
        Me.ComboBox308.Tag = ""
        '
        'ComboBox309
        '
        Me.ComboBox309.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox309.FormattingEnabled = True
        Me.ComboBox309.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox309.Name = "ComboBox309"
        Me.ComboBox309.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox309.TabIndex = 594
        Me.ComboBox309.Tag = ""
        '
        'ComboBox310
        '
        Me.ComboBox310.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox310.FormattingEnabled = True
        Me.ComboBox310.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox310.Name = "ComboBox310"
        Me.ComboBox310.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox310.TabIndex = 600
        Me.ComboBox310.Tag = ""
        '
        'ComboBox311
        '
        Me.ComboBox311.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox311.FormattingEnabled = True
        Me.ComboBox311.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox311.Name = "ComboBox311"
        Me.ComboBox311.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox311.TabIndex = 606
        Me.ComboBox311.Tag = ""
        '
        'ComboBox312
        '
        Me.ComboBox312.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox312.FormattingEnabled = True
        Me.ComboBox312.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox312.Name = "ComboBox312"
        Me.ComboBox312.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox312.TabIndex = 612
        Me.ComboBox312.Tag = ""
        '
        'Label380
        '
        Me.Label380.AutoSize = True
        Me.Label380.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label380.Location = New System.Drawing.Point(686, 21)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(29, 12)
        Me.Label380.TabIndex = 613
        Me.Label380.Text = "分類"
        '
        'Label381
        '
        Me.Label381.AutoSize = True
        Me.Label381.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label381.Location = New System.Drawing.Point(418, 47)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(29, 12)
        Me.Label381.TabIndex = 607
        Me.Label381.Text = "名称"
        '
        'Label382
        '
        Me.Label382.AutoSize = True
        Me.Label382.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label382.Location = New System.Drawing.Point(284, 21)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(29, 12)
        Me.Label382.TabIndex = 601
        Me.Label382.Text = "分類"
        '
        'Label383
        '
        Me.Label383.AutoSize = True
        Me.Label383.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label383.Location = New System.Drawing.Point(16, 47)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(29, 12)
        Me.Label383.TabIndex = 595
        Me.Label383.Text = "名称"
        '
        'GroupBox48
        '
        Me.GroupBox48.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox48.Controls.Add(Me.ComboBox265)
        Me.GroupBox48.Controls.Add(Me.Label306)
        Me.GroupBox48.Controls.Add(Me.ComboBox266)
        Me.GroupBox48.Controls.Add(Me.ComboBox267)
        Me.GroupBox48.Controls.Add(Me.ComboBox268)
        Me.GroupBox48.Controls.Add(Me.Label307)
        Me.GroupBox48.Controls.Add(Me.Label308)
        Me.GroupBox48.Controls.Add(Me.Label309)
        Me.GroupBox48.Controls.Add(Me.Label310)
        Me.GroupBox48.Controls.Add(Me.Label311)
        Me.GroupBox48.Controls.Add(Me.Label312)
        Me.GroupBox48.Controls.Add(Me.Label313)
        Me.GroupBox48.Controls.Add(Me.ComboBox269)
        Me.GroupBox48.Controls.Add(Me.ComboBox270)
        Me.GroupBox48.Controls.Add(Me.ComboBox271)
        Me.GroupBox48.Controls.Add(Me.ComboBox272)
        Me.GroupBox48.Controls.Add(Me.ComboBox273)
        Me.GroupBox48.Controls.Add(Me.ComboBox274)
        Me.GroupBox48.Controls.Add(Me.ComboBox275)
        Me.GroupBox48.Controls.Add(Me.ComboBox276)
        Me.GroupBox48.Controls.Add(Me.Label314)
        Me.GroupBox48.Controls.Add(Me.Label315)
        Me.GroupBox48.Controls.Add(Me.Label316)
        Me.GroupBox48.Controls.Add(Me.Label317)
        Me.GroupBox48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox48.Location = New System.Drawing.Point(16, 169)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox48.TabIndex = 618
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "訪問サービス"
        '
        'ComboBox265
        '
        Me.ComboBox265.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox265.FormattingEnabled = True
        Me.ComboBox265.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox265.Name = "ComboBox265"
        Me.ComboBox265.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox265.TabIndex = 592
        Me.ComboBox265.Tag = ""
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label306.Location = New System.Drawing.Point(16, 21)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(29, 12)
        Me.Label306.TabIndex = 593
        Me.Label306.Text = "分類"
        '
        'ComboBox266
        '
        Me.ComboBox266.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox266.FormattingEnabled = True
        Me.ComboBox266.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox266.Name = "ComboBox266"
        Me.ComboBox266.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox266.TabIndex = 598
        Me.ComboBox266.Tag = ""
        '
        'ComboBox267
        '
        Me.ComboBox267.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox267.FormattingEnabled = True
        Me.ComboBox267.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox267.Name = "ComboBox267"
        Me.ComboBox267.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox267.TabIndex = 604
        Me.ComboBox267.Tag = ""
        '
        'ComboBox268
        '
        Me.ComboBox268.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox268.FormattingEnabled = True
        Me.ComboBox268.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox268.Name = "ComboBox268"
        Me.ComboBox268.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox268.TabIndex = 610
        Me.ComboBox268.Tag = ""
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label307.Location = New System.Drawing.Point(686, 47)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(29, 12)
        Me.Label307.TabIndex = 615
        Me.Label307.Text = "名称"
        '
        'Label308
        '
        Me.Label308.AutoSize = True
        Me.Label308.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label308.Location = New System.Drawing.Point(552, 21)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(29, 12)
        Me.Label308.TabIndex = 609
        Me.Label308.Text = "分類"
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label309.Location = New System.Drawing.Point(284, 47)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(29, 12)
        Me.Label309.TabIndex = 603
        Me.Label309.Text = "名称"
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label310.Location = New System.Drawing.Point(150, 21)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(29, 12)
        Me.Label310.TabIndex = 597
        Me.Label310.Text = "分類"
        '
        'Label311
        '
        Me.Label311.AutoSize = True
        Me.Label311.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label311.Location = New System.Drawing.Point(150, 47)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(29, 12)
        Me.Label311.TabIndex = 599
        Me.Label311.Text = "名称"
        '
        'Label312
        '
        Me.Label312.AutoSize = True
        Me.Label312.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label312.Location = New System.Drawing.Point(418, 21)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(29, 12)
        Me.Label312.TabIndex = 605
        Me.Label312.Text = "分類"
        '
        'Label313
        '
        Me.Label313.AutoSize = True
        Me.Label313.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label313.Location = New System.Drawing.Point(552, 47)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(29, 12)
        Me.Label313.TabIndex = 611
        Me.Label313.Text = "名称"
        '
        'ComboBox269
        '
        Me.ComboBox269.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox269.FormattingEnabled = True
        Me.ComboBox269.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox269.Name = "ComboBox269"
        Me.ComboBox269.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox269.TabIndex = 614
        Me.ComboBox269.Tag = ""
        '
        'ComboBox270
        '
        Me.ComboBox270.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox270.FormattingEnabled = True
        Me.ComboBox270.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox270.Name = "ComboBox270"
        Me.ComboBox270.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox270.TabIndex = 608
        Me.ComboBox270.Tag = ""
        '
        'ComboBox271
        '
        Me.ComboBox271.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox271.FormattingEnabled = True
        Me.ComboBox271.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox271.Name = "ComboBox271"
        Me.ComboBox271.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox271.TabIndex = 602
        Me.ComboBox271.Tag = ""
        '
        'ComboBox272
        '
        Me.ComboBox272.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox272.FormattingEnabled = True
        Me.ComboBox272.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox272.Name = "ComboBox272"
        Me.ComboBox272.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox272.TabIndex = 596
        Me.ComboBox272.Tag = ""
        '
        'ComboBox273
        '
        Me.ComboBox273.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox273.FormattingEnabled = True
        Me.ComboBox273.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox273.Name = "ComboBox273"
        Me.ComboBox273.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox273.TabIndex = 594
        Me.ComboBox273.Tag = ""
        '
        'ComboBox274
        '
        Me.ComboBox274.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox274.FormattingEnabled = True
        Me.ComboBox274.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox274.Name = "ComboBox274"
        Me.ComboBox274.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox274.TabIndex = 600
        Me.ComboBox274.Tag = ""
        '
        'ComboBox275
        '
        Me.ComboBox275.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox275.FormattingEnabled = True
        Me.ComboBox275.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox275.Name = "ComboBox275"
        Me.ComboBox275.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox275.TabIndex = 606
        Me.ComboBox275.Tag = ""
        '
        'ComboBox276
        '
        Me.ComboBox276.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox276.FormattingEnabled = True
        Me.ComboBox276.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox276.Name = "ComboBox276"
        Me.ComboBox276.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox276.TabIndex = 612
        Me.ComboBox276.Tag = ""
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label314.Location = New System.Drawing.Point(686, 21)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(29, 12)
        Me.Label314.TabIndex = 613
        Me.Label314.Text = "分類"
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label315.Location = New System.Drawing.Point(418, 47)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(29, 12)
        Me.Label315.TabIndex = 607
        Me.Label315.Text = "名称"
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label316.Location = New System.Drawing.Point(284, 21)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(29, 12)
        Me.Label316.TabIndex = 601
        Me.Label316.Text = "分類"
        '
        'Label317
        '
        Me.Label317.AutoSize = True
        Me.Label317.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label317.Location = New System.Drawing.Point(16, 47)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(29, 12)
        Me.Label317.TabIndex = 595
        Me.Label317.Text = "名称"
        '
        'GroupBox43
        '
        Me.GroupBox43.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox43.Controls.Add(Me.ComboBox253)
        Me.GroupBox43.Controls.Add(Me.Label294)
        Me.GroupBox43.Controls.Add(Me.ComboBox254)
        Me.GroupBox43.Controls.Add(Me.ComboBox255)
        Me.GroupBox43.Controls.Add(Me.ComboBox256)
        Me.GroupBox43.Controls.Add(Me.Label295)
        Me.GroupBox43.Controls.Add(Me.Label296)
        Me.GroupBox43.Controls.Add(Me.Label297)
        Me.GroupBox43.Controls.Add(Me.Label298)
        Me.GroupBox43.Controls.Add(Me.Label299)
        Me.GroupBox43.Controls.Add(Me.Label300)
        Me.GroupBox43.Controls.Add(Me.Label301)
        Me.GroupBox43.Controls.Add(Me.ComboBox257)
        Me.GroupBox43.Controls.Add(Me.ComboBox258)
        Me.GroupBox43.Controls.Add(Me.ComboBox259)
        Me.GroupBox43.Controls.Add(Me.ComboBox260)
        Me.GroupBox43.Controls.Add(Me.ComboBox261)
        Me.GroupBox43.Controls.Add(Me.ComboBox262)
        Me.GroupBox43.Controls.Add(Me.ComboBox263)
        Me.GroupBox43.Controls.Add(Me.ComboBox264)
        Me.GroupBox43.Controls.Add(Me.Label302)
        Me.GroupBox43.Controls.Add(Me.Label303)
        Me.GroupBox43.Controls.Add(Me.Label304)
        Me.GroupBox43.Controls.Add(Me.Label305)
        Me.GroupBox43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox43.Location = New System.Drawing.Point(16, 93)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox43.TabIndex = 617
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "通いサービス"
        '
        'ComboBox253
        '
        Me.ComboBox253.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox253.FormattingEnabled = True
        Me.ComboBox253.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox253.Name = "ComboBox253"
        Me.ComboBox253.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox253.TabIndex = 592
        Me.ComboBox253.Tag = ""
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label294.Location = New System.Drawing.Point(16, 21)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(29, 12)
        Me.Label294.TabIndex = 593
        Me.Label294.Text = "分類"
        '
        'ComboBox254
        '
        Me.ComboBox254.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox254.FormattingEnabled = True
        Me.ComboBox254.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox254.Name = "ComboBox254"
        Me.ComboBox254.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox254.TabIndex = 598
        Me.ComboBox254.Tag = ""
        '
        'ComboBox255
        '
        Me.ComboBox255.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox255.FormattingEnabled = True
        Me.ComboBox255.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox255.Name = "ComboBox255"
        Me.ComboBox255.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox255.TabIndex = 604
        Me.ComboBox255.Tag = ""
        '
        'ComboBox256
        '
        Me.ComboBox256.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox256.FormattingEnabled = True
        Me.ComboBox256.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox256.Name = "ComboBox256"
        Me.ComboBox256.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox256.TabIndex = 610
        Me.ComboBox256.Tag = ""
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label295.Location = New System.Drawing.Point(686, 47)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(29, 12)
        Me.Label295.TabIndex = 615
        Me.Label295.Text = "名称"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label296.Location = New System.Drawing.Point(552, 21)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(29, 12)
        Me.Label296.TabIndex = 609
        Me.Label296.Text = "分類"
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label297.Location = New System.Drawing.Point(284, 47)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(29, 12)
    End Sub

End Class
