Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart16()
        Me.TabPage9.Controls.Add(Me.GroupBox28)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(906, 379)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "介護給付"
        '
        'GroupBox128
        '
        Me.GroupBox128.Controls.Add(Me.Label995)
        Me.GroupBox128.Controls.Add(Me.ComboBox793)
        Me.GroupBox128.Controls.Add(Me.Label996)
        Me.GroupBox128.Controls.Add(Me.Label997)
        Me.GroupBox128.Controls.Add(Me.ComboBox794)
        Me.GroupBox128.Controls.Add(Me.Label998)
        Me.GroupBox128.Controls.Add(Me.ComboBox795)
        Me.GroupBox128.Controls.Add(Me.ComboBox796)
        Me.GroupBox128.Controls.Add(Me.ComboBox797)
        Me.GroupBox128.Controls.Add(Me.ComboBox798)
        Me.GroupBox128.Controls.Add(Me.Label999)
        Me.GroupBox128.Controls.Add(Me.Label1000)
        Me.GroupBox128.Controls.Add(Me.Label1001)
        Me.GroupBox128.Controls.Add(Me.Label1002)
        Me.GroupBox128.Controls.Add(Me.ComboBox799)
        Me.GroupBox128.Controls.Add(Me.ComboBox800)
        Me.GroupBox128.Controls.Add(Me.ComboBox801)
        Me.GroupBox128.Controls.Add(Me.ComboBox802)
        Me.GroupBox128.Controls.Add(Me.Label1003)
        Me.GroupBox128.Controls.Add(Me.Label1004)
        Me.GroupBox128.Controls.Add(Me.Label1005)
        Me.GroupBox128.Controls.Add(Me.Label1006)
        Me.GroupBox128.Controls.Add(Me.ComboBox803)
        Me.GroupBox128.Controls.Add(Me.ComboBox804)
        Me.GroupBox128.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox128.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox128.Name = "GroupBox128"
        Me.GroupBox128.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox128.TabIndex = 369
        Me.GroupBox128.TabStop = False
        Me.GroupBox128.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label995
        '
        Me.Label995.AutoSize = True
        Me.Label995.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label995.Location = New System.Drawing.Point(14, 30)
        Me.Label995.Name = "Label995"
        Me.Label995.Size = New System.Drawing.Size(29, 12)
        Me.Label995.TabIndex = 593
        Me.Label995.Text = "分類"
        '
        'ComboBox793
        '
        Me.ComboBox793.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox793.FormattingEnabled = True
        Me.ComboBox793.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox793.Name = "ComboBox793"
        Me.ComboBox793.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox793.TabIndex = 604
        Me.ComboBox793.Tag = ""
        '
        'Label996
        '
        Me.Label996.AutoSize = True
        Me.Label996.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label996.Location = New System.Drawing.Point(684, 56)
        Me.Label996.Name = "Label996"
        Me.Label996.Size = New System.Drawing.Size(29, 12)
        Me.Label996.TabIndex = 615
        Me.Label996.Text = "名称"
        '
        'Label997
        '
        Me.Label997.AutoSize = True
        Me.Label997.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label997.Location = New System.Drawing.Point(282, 58)
        Me.Label997.Name = "Label997"
        Me.Label997.Size = New System.Drawing.Size(29, 12)
        Me.Label997.TabIndex = 603
        Me.Label997.Text = "名称"
        '
        'ComboBox794
        '
        Me.ComboBox794.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox794.FormattingEnabled = True
        Me.ComboBox794.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox794.Name = "ComboBox794"
        Me.ComboBox794.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox794.TabIndex = 592
        Me.ComboBox794.Tag = ""
        '
        'Label998
        '
        Me.Label998.AutoSize = True
        Me.Label998.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label998.Location = New System.Drawing.Point(416, 30)
        Me.Label998.Name = "Label998"
        Me.Label998.Size = New System.Drawing.Size(29, 12)
        Me.Label998.TabIndex = 605
        Me.Label998.Text = "分類"
        '
        'ComboBox795
        '
        Me.ComboBox795.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox795.FormattingEnabled = True
        Me.ComboBox795.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox795.Name = "ComboBox795"
        Me.ComboBox795.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox795.TabIndex = 614
        Me.ComboBox795.Tag = ""
        '
        'ComboBox796
        '
        Me.ComboBox796.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox796.FormattingEnabled = True
        Me.ComboBox796.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox796.Name = "ComboBox796"
        Me.ComboBox796.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox796.TabIndex = 602
        Me.ComboBox796.Tag = ""
        '
        'ComboBox797
        '
        Me.ComboBox797.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox797.FormattingEnabled = True
        Me.ComboBox797.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox797.Name = "ComboBox797"
        Me.ComboBox797.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox797.TabIndex = 594
        Me.ComboBox797.Tag = ""
        '
        'ComboBox798
        '
        Me.ComboBox798.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox798.FormattingEnabled = True
        Me.ComboBox798.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox798.Name = "ComboBox798"
        Me.ComboBox798.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox798.TabIndex = 606
        Me.ComboBox798.Tag = ""
        '
        'Label999
        '
        Me.Label999.AutoSize = True
        Me.Label999.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label999.Location = New System.Drawing.Point(684, 28)
        Me.Label999.Name = "Label999"
        Me.Label999.Size = New System.Drawing.Size(29, 12)
        Me.Label999.TabIndex = 613
        Me.Label999.Text = "分類"
        '
        'Label1000
        '
        Me.Label1000.AutoSize = True
        Me.Label1000.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1000.Location = New System.Drawing.Point(282, 30)
        Me.Label1000.Name = "Label1000"
        Me.Label1000.Size = New System.Drawing.Size(29, 12)
        Me.Label1000.TabIndex = 601
        Me.Label1000.Text = "分類"
        '
        'Label1001
        '
        Me.Label1001.AutoSize = True
        Me.Label1001.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1001.Location = New System.Drawing.Point(14, 56)
        Me.Label1001.Name = "Label1001"
        Me.Label1001.Size = New System.Drawing.Size(29, 12)
        Me.Label1001.TabIndex = 595
        Me.Label1001.Text = "名称"
        '
        'Label1002
        '
        Me.Label1002.AutoSize = True
        Me.Label1002.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1002.Location = New System.Drawing.Point(416, 56)
        Me.Label1002.Name = "Label1002"
        Me.Label1002.Size = New System.Drawing.Size(29, 12)
        Me.Label1002.TabIndex = 607
        Me.Label1002.Text = "名称"
        '
        'ComboBox799
        '
        Me.ComboBox799.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox799.FormattingEnabled = True
        Me.ComboBox799.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox799.Name = "ComboBox799"
        Me.ComboBox799.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox799.TabIndex = 612
        Me.ComboBox799.Tag = ""
        '
        'ComboBox800
        '
        Me.ComboBox800.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox800.FormattingEnabled = True
        Me.ComboBox800.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox800.Name = "ComboBox800"
        Me.ComboBox800.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox800.TabIndex = 600
        Me.ComboBox800.Tag = ""
        '
        'ComboBox801
        '
        Me.ComboBox801.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox801.FormattingEnabled = True
        Me.ComboBox801.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox801.Name = "ComboBox801"
        Me.ComboBox801.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox801.TabIndex = 596
        Me.ComboBox801.Tag = ""
        '
        'ComboBox802
        '
        Me.ComboBox802.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox802.FormattingEnabled = True
        Me.ComboBox802.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox802.Name = "ComboBox802"
        Me.ComboBox802.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox802.TabIndex = 608
        Me.ComboBox802.Tag = ""
        '
        'Label1003
        '
        Me.Label1003.AutoSize = True
        Me.Label1003.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1003.Location = New System.Drawing.Point(550, 56)
        Me.Label1003.Name = "Label1003"
        Me.Label1003.Size = New System.Drawing.Size(29, 12)
        Me.Label1003.TabIndex = 611
        Me.Label1003.Text = "名称"
        '
        'Label1004
        '
        Me.Label1004.AutoSize = True
        Me.Label1004.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1004.Location = New System.Drawing.Point(148, 58)
        Me.Label1004.Name = "Label1004"
        Me.Label1004.Size = New System.Drawing.Size(29, 12)
        Me.Label1004.TabIndex = 599
        Me.Label1004.Text = "名称"
        '
        'Label1005
        '
        Me.Label1005.AutoSize = True
        Me.Label1005.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1005.Location = New System.Drawing.Point(148, 30)
        Me.Label1005.Name = "Label1005"
        Me.Label1005.Size = New System.Drawing.Size(29, 12)
        Me.Label1005.TabIndex = 597
        Me.Label1005.Text = "分類"
        '
        'Label1006
        '
        Me.Label1006.AutoSize = True
        Me.Label1006.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1006.Location = New System.Drawing.Point(550, 28)
        Me.Label1006.Name = "Label1006"
        Me.Label1006.Size = New System.Drawing.Size(29, 12)
        Me.Label1006.TabIndex = 609
        Me.Label1006.Text = "分類"
        '
        'ComboBox803
        '
        Me.ComboBox803.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox803.FormattingEnabled = True
        Me.ComboBox803.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox803.Name = "ComboBox803"
        Me.ComboBox803.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox803.TabIndex = 610
        Me.ComboBox803.Tag = ""
        '
        'ComboBox804
        '
        Me.ComboBox804.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox804.FormattingEnabled = True
        Me.ComboBox804.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox804.Name = "ComboBox804"
        Me.ComboBox804.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox804.TabIndex = 598
        Me.ComboBox804.Tag = ""
        '
        'GroupBox64
        '
        Me.GroupBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox64.Controls.Add(Me.Label355)
        Me.GroupBox64.Controls.Add(Me.Label356)
        Me.GroupBox64.Controls.Add(Me.RadioButton18)
        Me.GroupBox64.Controls.Add(Me.RadioButton19)
        Me.GroupBox64.Location = New System.Drawing.Point(15, 270)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(434, 71)
        Me.GroupBox64.TabIndex = 368
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "提供時間区切りの扱い"
        '
        'Label355
        '
        Me.Label355.AutoSize = True
        Me.Label355.Location = New System.Drawing.Point(48, 49)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(311, 12)
        Me.Label355.TabIndex = 360
        Me.Label355.Text = "サービス提供時間の指定の際、区切り時間の扱いを切替えます。"
        '
        'Label356
        '
        Me.Label356.AutoSize = True
        Me.Label356.Location = New System.Drawing.Point(191, 27)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(167, 12)
        Me.Label356.TabIndex = 359
        Me.Label356.Text = "例）　９：００ ～ １０：００ → ５９分"
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(97, 23)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton18.TabIndex = 2
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Tag = "時間区切り_16_未満_以上,varchar,16,2.以上"
        Me.RadioButton18.Text = "以上"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(26, 23)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton19.TabIndex = 1
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Tag = "時間区切り_16_未満_以上,varchar,16,1.未満"
        Me.RadioButton19.Text = "未満"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox46.Controls.Add(Me.Label259)
        Me.GroupBox46.Controls.Add(Me.chk個別リハビリ実施加算)
        Me.GroupBox46.Controls.Add(Me.Label260)
        Me.GroupBox46.Controls.Add(Me.CheckBox20)
        Me.GroupBox46.Controls.Add(Me.CheckBox24)
        Me.GroupBox46.Controls.Add(Me.CheckBox25)
        Me.GroupBox46.Controls.Add(Me.chk認知症短期集中リハビリ加算)
        Me.GroupBox46.Controls.Add(Me.CheckBox14)
        Me.GroupBox46.Controls.Add(Me.chkリハビリマネジメント加算)
        Me.GroupBox46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox46.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox46.TabIndex = 237
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "サービス詳細の初期値"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.BackColor = System.Drawing.Color.Transparent
        Me.Label259.ForeColor = System.Drawing.Color.Green
        Me.Label259.Location = New System.Drawing.Point(618, 45)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(71, 12)
        Me.Label259.TabIndex = 413
        Me.Label259.Text = "（月2回限度）"
        '
        'chk個別リハビリ実施加算
        '
        Me.chk個別リハビリ実施加算.AutoSize = True
        Me.chk個別リハビリ実施加算.BackColor = System.Drawing.Color.Transparent
        Me.chk個別リハビリ実施加算.ForeColor = System.Drawing.Color.Maroon
        Me.chk個別リハビリ実施加算.Location = New System.Drawing.Point(652, 8)
        Me.chk個別リハビリ実施加算.Name = "chk個別リハビリ実施加算"
        Me.chk個別リハビリ実施加算.Size = New System.Drawing.Size(202, 16)
        Me.chk個別リハビリ実施加算.TabIndex = 415
        Me.chk個別リハビリ実施加算.Tag = "通所_16_個別リハビリ実施加算,varchar,10,2.あり"
        Me.chk個別リハビリ実施加算.Text = "個別リハビリ実施加算(V6 非表示中)"
        Me.chk個別リハビリ実施加算.UseVisualStyleBackColor = False
        Me.chk個別リハビリ実施加算.Visible = False
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.BackColor = System.Drawing.Color.Transparent
        Me.Label260.ForeColor = System.Drawing.Color.Green
        Me.Label260.Location = New System.Drawing.Point(618, 25)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(71, 12)
        Me.Label260.TabIndex = 412
        Me.Label260.Text = "（月2回限度）"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(223, 24)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(180, 16)
        Me.CheckBox20.TabIndex = 3
        Me.CheckBox20.Tag = "通所_16_若年性認知症利用者受入加算,varchar,16,2.あり"
        Me.CheckBox20.Text = "若年性認知症利用者受入加算"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.Location = New System.Drawing.Point(497, 44)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox24.TabIndex = 411
        Me.CheckBox24.Tag = "通所_16_口腔機能向上,varchar,10,2.あり"
        Me.CheckBox24.Text = "口腔機能向上加算"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox25.Location = New System.Drawing.Point(497, 24)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox25.TabIndex = 410
        Me.CheckBox25.Tag = "通所_16_栄養改善,varchar,10,2.あり"
        Me.CheckBox25.Text = "栄養改善加算"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'chk認知症短期集中リハビリ加算
        '
        Me.chk認知症短期集中リハビリ加算.AutoSize = True
        Me.chk認知症短期集中リハビリ加算.BackColor = System.Drawing.Color.Transparent
        Me.chk認知症短期集中リハビリ加算.ForeColor = System.Drawing.Color.Maroon
        Me.chk認知症短期集中リハビリ加算.Location = New System.Drawing.Point(284, 43)
        Me.chk認知症短期集中リハビリ加算.Name = "chk認知症短期集中リハビリ加算"
        Me.chk認知症短期集中リハビリ加算.Size = New System.Drawing.Size(238, 16)
        Me.chk認知症短期集中リハビリ加算.TabIndex = 414
        Me.chk認知症短期集中リハビリ加算.Tag = "通所_16_認知症短期集中リハビリ加算,varchar,10,2.あり"
        Me.chk認知症短期集中リハビリ加算.Text = "認知症短期集中リハビリ加算(V6 非表示中)"
        Me.chk認知症短期集中リハビリ加算.UseVisualStyleBackColor = True
        Me.chk認知症短期集中リハビリ加算.Visible = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(24, 24)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox14.TabIndex = 0
        Me.CheckBox14.Tag = "通所_16_入浴,varchar,16,2.あり"
        Me.CheckBox14.Text = "入浴介助加算"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'chkリハビリマネジメント加算
        '
        Me.chkリハビリマネジメント加算.AutoSize = True
        Me.chkリハビリマネジメント加算.ForeColor = System.Drawing.Color.Maroon
        Me.chkリハビリマネジメント加算.Location = New System.Drawing.Point(24, 43)
        Me.chkリハビリマネジメント加算.Name = "chkリハビリマネジメント加算"
        Me.chkリハビリマネジメント加算.Size = New System.Drawing.Size(252, 16)
        Me.chkリハビリマネジメント加算.TabIndex = 1
        Me.chkリハビリマネジメント加算.Tag = "通所_16_リハビリ管理,varchar,16,2.該当"
        Me.chkリハビリマネジメント加算.Text = "リハビリテーションマネジメント加算(V6 非表示中)"
        Me.chkリハビリマネジメント加算.UseVisualStyleBackColor = True
        Me.chkリハビリマネジメント加算.Visible = False
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label134)
        Me.GroupBox28.Controls.Add(Me.ComboBox119)
        Me.GroupBox28.Controls.Add(Me.Label135)
        Me.GroupBox28.Controls.Add(Me.Label136)
        Me.GroupBox28.Controls.Add(Me.ComboBox120)
        Me.GroupBox28.Controls.Add(Me.Label137)
        Me.GroupBox28.Controls.Add(Me.ComboBox121)
        Me.GroupBox28.Controls.Add(Me.ComboBox122)
        Me.GroupBox28.Controls.Add(Me.ComboBox123)
        Me.GroupBox28.Controls.Add(Me.ComboBox124)
        Me.GroupBox28.Controls.Add(Me.Label138)
        Me.GroupBox28.Controls.Add(Me.Label139)
        Me.GroupBox28.Controls.Add(Me.Label140)
        Me.GroupBox28.Controls.Add(Me.Label141)
        Me.GroupBox28.Controls.Add(Me.ComboBox125)
        Me.GroupBox28.Controls.Add(Me.ComboBox126)
        Me.GroupBox28.Controls.Add(Me.ComboBox127)
        Me.GroupBox28.Controls.Add(Me.ComboBox128)
        Me.GroupBox28.Controls.Add(Me.Label142)
        Me.GroupBox28.Controls.Add(Me.Label143)
        Me.GroupBox28.Controls.Add(Me.Label144)
        Me.GroupBox28.Controls.Add(Me.Label145)
        Me.GroupBox28.Controls.Add(Me.ComboBox129)
        Me.GroupBox28.Controls.Add(Me.ComboBox130)
        Me.GroupBox28.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox28.TabIndex = 235
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label134.Location = New System.Drawing.Point(14, 30)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(29, 12)
        Me.Label134.TabIndex = 593
        Me.Label134.Text = "分類"
        '
        'ComboBox119
        '
        Me.ComboBox119.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox119.FormattingEnabled = True
        Me.ComboBox119.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox119.Name = "ComboBox119"
        Me.ComboBox119.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox119.TabIndex = 604
        Me.ComboBox119.Tag = ""
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label135.Location = New System.Drawing.Point(684, 56)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(29, 12)
        Me.Label135.TabIndex = 615
        Me.Label135.Text = "名称"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label136.Location = New System.Drawing.Point(282, 58)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(29, 12)
        Me.Label136.TabIndex = 603
        Me.Label136.Text = "名称"
        '
        'ComboBox120
        '
        Me.ComboBox120.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox120.FormattingEnabled = True
        Me.ComboBox120.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox120.Name = "ComboBox120"
        Me.ComboBox120.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox120.TabIndex = 592
        Me.ComboBox120.Tag = ""
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label137.Location = New System.Drawing.Point(416, 30)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(29, 12)
        Me.Label137.TabIndex = 605
        Me.Label137.Text = "分類"
        '
        'ComboBox121
        '
        Me.ComboBox121.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox121.FormattingEnabled = True
        Me.ComboBox121.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox121.Name = "ComboBox121"
        Me.ComboBox121.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox121.TabIndex = 614
        Me.ComboBox121.Tag = ""
        '
        'ComboBox122
        '
        Me.ComboBox122.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox122.FormattingEnabled = True
        Me.ComboBox122.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox122.Name = "ComboBox122"
        Me.ComboBox122.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox122.TabIndex = 602
        Me.ComboBox122.Tag = ""
        '
        'ComboBox123
        '
        Me.ComboBox123.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox123.FormattingEnabled = True
        Me.ComboBox123.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox123.Name = "ComboBox123"
        Me.ComboBox123.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox123.TabIndex = 594
        Me.ComboBox123.Tag = ""
        '
        'ComboBox124
        '
        Me.ComboBox124.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox124.FormattingEnabled = True
        Me.ComboBox124.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox124.Name = "ComboBox124"
        Me.ComboBox124.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox124.TabIndex = 606
        Me.ComboBox124.Tag = ""
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label138.Location = New System.Drawing.Point(684, 28)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(29, 12)
        Me.Label138.TabIndex = 613
        Me.Label138.Text = "分類"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label139.Location = New System.Drawing.Point(282, 30)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(29, 12)
        Me.Label139.TabIndex = 601
        Me.Label139.Text = "分類"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label140.Location = New System.Drawing.Point(14, 56)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(29, 12)
        Me.Label140.TabIndex = 595
        Me.Label140.Text = "名称"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label141.Location = New System.Drawing.Point(416, 56)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(29, 12)
        Me.Label141.TabIndex = 607
        Me.Label141.Text = "名称"
        '
        'ComboBox125
        '
        Me.ComboBox125.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox125.FormattingEnabled = True
        Me.ComboBox125.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox125.Name = "ComboBox125"
        Me.ComboBox125.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox125.TabIndex = 612
        Me.ComboBox125.Tag = ""
        '
        'ComboBox126
        '
        Me.ComboBox126.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox126.FormattingEnabled = True
        Me.ComboBox126.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox126.Name = "ComboBox126"
        Me.ComboBox126.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox126.TabIndex = 600
        Me.ComboBox126.Tag = ""
        '
        'ComboBox127
        '
        Me.ComboBox127.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox127.FormattingEnabled = True
        Me.ComboBox127.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox127.Name = "ComboBox127"
        Me.ComboBox127.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox127.TabIndex = 596
        Me.ComboBox127.Tag = ""
        '
        'ComboBox128
        '
        Me.ComboBox128.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox128.FormattingEnabled = True
        Me.ComboBox128.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox128.Name = "ComboBox128"
        Me.ComboBox128.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox128.TabIndex = 608
        Me.ComboBox128.Tag = ""
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label142.Location = New System.Drawing.Point(550, 56)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(29, 12)
        Me.Label142.TabIndex = 611
        Me.Label142.Text = "名称"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label143.Location = New System.Drawing.Point(148, 58)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(29, 12)
        Me.Label143.TabIndex = 599
        Me.Label143.Text = "名称"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label144.Location = New System.Drawing.Point(148, 30)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(29, 12)
        Me.Label144.TabIndex = 597
        Me.Label144.Text = "分類"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label145.Location = New System.Drawing.Point(550, 28)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(29, 12)
        Me.Label145.TabIndex = 609
        Me.Label145.Text = "分類"
        '
        'ComboBox129
        '
        Me.ComboBox129.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox129.FormattingEnabled = True
        Me.ComboBox129.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox129.Name = "ComboBox129"
        Me.ComboBox129.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox129.TabIndex = 610
        Me.ComboBox129.Tag = ""
        '
        'ComboBox130
        '
        Me.ComboBox130.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox130.FormattingEnabled = True
        Me.ComboBox130.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox130.Name = "ComboBox130"
        Me.ComboBox130.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox130.TabIndex = 598
        Me.ComboBox130.Tag = ""
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage10.Controls.Add(Me.GroupBox108)
        Me.TabPage10.Controls.Add(Me.GroupBox47)
        Me.TabPage10.Controls.Add(Me.GroupBox29)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(906, 379)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "予防給付"
        '
        'GroupBox108
        '
        Me.GroupBox108.Controls.Add(Me.Label779)
        Me.GroupBox108.Controls.Add(Me.ComboBox577)
        Me.GroupBox108.Controls.Add(Me.Label780)
        Me.GroupBox108.Controls.Add(Me.Label781)
        Me.GroupBox108.Controls.Add(Me.Label782)
        Me.GroupBox108.Controls.Add(Me.ComboBox578)
        Me.GroupBox108.Controls.Add(Me.ComboBox579)
        Me.GroupBox108.Controls.Add(Me.ComboBox580)
        Me.GroupBox108.Controls.Add(Me.ComboBox581)
        Me.GroupBox108.Controls.Add(Me.ComboBox582)
        Me.GroupBox108.Controls.Add(Me.Label783)
        Me.GroupBox108.Controls.Add(Me.Label784)
        Me.GroupBox108.Controls.Add(Me.Label785)
        Me.GroupBox108.Controls.Add(Me.Label786)
        Me.GroupBox108.Controls.Add(Me.ComboBox583)
        Me.GroupBox108.Controls.Add(Me.ComboBox584)
        Me.GroupBox108.Controls.Add(Me.ComboBox585)
        Me.GroupBox108.Controls.Add(Me.ComboBox586)
        Me.GroupBox108.Controls.Add(Me.Label787)
        Me.GroupBox108.Controls.Add(Me.Label788)
        Me.GroupBox108.Controls.Add(Me.Label789)
        Me.GroupBox108.Controls.Add(Me.Label790)
        Me.GroupBox108.Controls.Add(Me.ComboBox587)
        Me.GroupBox108.Controls.Add(Me.ComboBox588)
        Me.GroupBox108.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox108.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox108.Name = "GroupBox108"
        Me.GroupBox108.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox108.TabIndex = 618
        Me.GroupBox108.TabStop = False
        Me.GroupBox108.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label779
        '
        Me.Label779.AutoSize = True
        Me.Label779.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label779.Location = New System.Drawing.Point(14, 30)
        Me.Label779.Name = "Label779"
        Me.Label779.Size = New System.Drawing.Size(29, 12)
        Me.Label779.TabIndex = 593
        Me.Label779.Text = "分類"
        '
        'ComboBox577
        '
        Me.ComboBox577.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox577.FormattingEnabled = True
        Me.ComboBox577.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox577.Name = "ComboBox577"
        Me.ComboBox577.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox577.TabIndex = 604
        Me.ComboBox577.Tag = ""
        '
        'Label780
        '
        Me.Label780.AutoSize = True
        Me.Label780.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label780.Location = New System.Drawing.Point(282, 58)
        Me.Label780.Name = "Label780"
        Me.Label780.Size = New System.Drawing.Size(29, 12)
        Me.Label780.TabIndex = 603
        Me.Label780.Text = "名称"
        '
        'Label781
        '
        Me.Label781.AutoSize = True
        Me.Label781.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label781.Location = New System.Drawing.Point(684, 56)
        Me.Label781.Name = "Label781"
        Me.Label781.Size = New System.Drawing.Size(29, 12)
        Me.Label781.TabIndex = 615
        Me.Label781.Text = "名称"
        '
        'Label782
        '
        Me.Label782.AutoSize = True
        Me.Label782.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label782.Location = New System.Drawing.Point(416, 30)
        Me.Label782.Name = "Label782"
        Me.Label782.Size = New System.Drawing.Size(29, 12)
        Me.Label782.TabIndex = 605
        Me.Label782.Text = "分類"
        '
        'ComboBox578
        '
        Me.ComboBox578.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox578.FormattingEnabled = True
        Me.ComboBox578.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox578.Name = "ComboBox578"
        Me.ComboBox578.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox578.TabIndex = 592
        Me.ComboBox578.Tag = ""
        '
        'ComboBox579
        '
        Me.ComboBox579.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox579.FormattingEnabled = True
        Me.ComboBox579.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox579.Name = "ComboBox579"
        Me.ComboBox579.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox579.TabIndex = 602
        Me.ComboBox579.Tag = ""
        '
        'ComboBox580
        '
        Me.ComboBox580.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox580.FormattingEnabled = True
        Me.ComboBox580.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox580.Name = "ComboBox580"
        Me.ComboBox580.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox580.TabIndex = 614
        Me.ComboBox580.Tag = ""
        '
        'ComboBox581
        '
        Me.ComboBox581.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox581.FormattingEnabled = True
        Me.ComboBox581.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox581.Name = "ComboBox581"
        Me.ComboBox581.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox581.TabIndex = 606
        Me.ComboBox581.Tag = ""
        '
        'ComboBox582
        '
        Me.ComboBox582.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox582.FormattingEnabled = True
        Me.ComboBox582.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox582.Name = "ComboBox582"
        Me.ComboBox582.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox582.TabIndex = 594
        Me.ComboBox582.Tag = ""
        '
        'Label783
        '
        Me.Label783.AutoSize = True
        Me.Label783.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label783.Location = New System.Drawing.Point(282, 30)
        Me.Label783.Name = "Label783"
        Me.Label783.Size = New System.Drawing.Size(29, 12)
        Me.Label783.TabIndex = 601
        Me.Label783.Text = "分類"
        '
        'Label784
        '
        Me.Label784.AutoSize = True
        Me.Label784.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label784.Location = New System.Drawing.Point(684, 28)
        Me.Label784.Name = "Label784"
        Me.Label784.Size = New System.Drawing.Size(29, 12)
        Me.Label784.TabIndex = 613
        Me.Label784.Text = "分類"
        '
        'Label785
        '
        Me.Label785.AutoSize = True
        Me.Label785.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label785.Location = New System.Drawing.Point(416, 56)
        Me.Label785.Name = "Label785"
        Me.Label785.Size = New System.Drawing.Size(29, 12)
        Me.Label785.TabIndex = 607
        Me.Label785.Text = "名称"
        '
        'Label786
        '
        Me.Label786.AutoSize = True
        Me.Label786.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label786.Location = New System.Drawing.Point(14, 56)
        Me.Label786.Name = "Label786"
        Me.Label786.Size = New System.Drawing.Size(29, 12)
        Me.Label786.TabIndex = 595
        Me.Label786.Text = "名称"
        '
        'ComboBox583
        '
        Me.ComboBox583.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox583.FormattingEnabled = True
        Me.ComboBox583.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox583.Name = "ComboBox583"
        Me.ComboBox583.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox583.TabIndex = 600
        Me.ComboBox583.Tag = ""
        '
        'ComboBox584
        '
        Me.ComboBox584.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox584.FormattingEnabled = True
        Me.ComboBox584.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox584.Name = "ComboBox584"
        Me.ComboBox584.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox584.TabIndex = 612
        Me.ComboBox584.Tag = ""
        '
        'ComboBox585
        '
        Me.ComboBox585.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox585.FormattingEnabled = True
        Me.ComboBox585.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox585.Name = "ComboBox585"
        Me.ComboBox585.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox585.TabIndex = 608
        Me.ComboBox585.Tag = ""
        '
        'ComboBox586
        '
        Me.ComboBox586.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox586.FormattingEnabled = True
        Me.ComboBox586.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox586.Name = "ComboBox586"
        Me.ComboBox586.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox586.TabIndex = 596
        Me.ComboBox586.Tag = ""
        '
        'Label787
        '
        Me.Label787.AutoSize = True
        Me.Label787.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label787.Location = New System.Drawing.Point(148, 58)
        Me.Label787.Name = "Label787"
        Me.Label787.Size = New System.Drawing.Size(29, 12)
        Me.Label787.TabIndex = 599
        Me.Label787.Text = "名称"
        '
        'Label788
        '
        Me.Label788.AutoSize = True
        Me.Label788.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label788.Location = New System.Drawing.Point(550, 56)
        Me.Label788.Name = "Label788"
        Me.Label788.Size = New System.Drawing.Size(29, 12)
        Me.Label788.TabIndex = 611
        Me.Label788.Text = "名称"
        '
        'Label789
        '
        Me.Label789.AutoSize = True
        Me.Label789.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label789.Location = New System.Drawing.Point(550, 28)
        Me.Label789.Name = "Label789"
        Me.Label789.Size = New System.Drawing.Size(29, 12)
        Me.Label789.TabIndex = 609
        Me.Label789.Text = "分類"
        '
        'Label790
        '
        Me.Label790.AutoSize = True
        Me.Label790.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label790.Location = New System.Drawing.Point(148, 30)
        Me.Label790.Name = "Label790"
        Me.Label790.Size = New System.Drawing.Size(29, 12)
        Me.Label790.TabIndex = 597
        Me.Label790.Text = "分類"
        '
        'ComboBox587
        '
        Me.ComboBox587.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox587.FormattingEnabled = True
        Me.ComboBox587.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox587.Name = "ComboBox587"
        Me.ComboBox587.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox587.TabIndex = 598
        Me.ComboBox587.Tag = ""
        '
        'ComboBox588
        '
        Me.ComboBox588.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox588.FormattingEnabled = True
        Me.ComboBox588.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox588.Name = "ComboBox588"
        Me.ComboBox588.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox588.TabIndex = 610
        Me.ComboBox588.Tag = ""
        '
        'GroupBox47
        '
        Me.GroupBox47.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox47.Controls.Add(Me.CheckBox5)
        Me.GroupBox47.Controls.Add(Me.CheckBox26)
        Me.GroupBox47.Controls.Add(Me.CheckBox21)
        Me.GroupBox47.Controls.Add(Me.CheckBox23)
        Me.GroupBox47.Controls.Add(Me.CheckBox22)
        Me.GroupBox47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox47.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox47.TabIndex = 617
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "サービス詳細の初期値"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Location = New System.Drawing.Point(191, 46)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox5.TabIndex = 623
        Me.CheckBox5.Tag = "通所_66_事業所評価,varchar,10,2.あり"
        Me.CheckBox5.Text = "事業所評価加算"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox26.Location = New System.Drawing.Point(399, 24)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(180, 16)
        Me.CheckBox26.TabIndex = 622
        Me.CheckBox26.Tag = "通所_66_若年性認知症利用者受入加算,varchar,10,2.あり"
        Me.CheckBox26.Text = "若年性認知症利用者受入加算"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(191, 24)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox21.TabIndex = 3
        Me.CheckBox21.Tag = "通所_66_口腔機能向上,varchar,16,Y.該当"
        Me.CheckBox21.Text = "口腔機能向上加算"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(24, 24)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(132, 16)
        Me.CheckBox23.TabIndex = 1
        Me.CheckBox23.Tag = "通所_66_運動器機能向上,varchar,16,Y.該当"
        Me.CheckBox23.Text = "運動器機能向上加算"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(24, 46)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox22.TabIndex = 2
        Me.CheckBox22.Tag = "通所_66_栄養改善,varchar,16,Y.該当"
        Me.CheckBox22.Text = "栄養改善加算"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label146)
        Me.GroupBox29.Controls.Add(Me.ComboBox131)
        Me.GroupBox29.Controls.Add(Me.Label147)
        Me.GroupBox29.Controls.Add(Me.Label148)
        Me.GroupBox29.Controls.Add(Me.Label149)
        Me.GroupBox29.Controls.Add(Me.ComboBox132)
        Me.GroupBox29.Controls.Add(Me.ComboBox133)
        Me.GroupBox29.Controls.Add(Me.ComboBox134)
        Me.GroupBox29.Controls.Add(Me.ComboBox135)
        Me.GroupBox29.Controls.Add(Me.ComboBox136)
        Me.GroupBox29.Controls.Add(Me.Label150)
        Me.GroupBox29.Controls.Add(Me.Label151)
        Me.GroupBox29.Controls.Add(Me.Label152)
        Me.GroupBox29.Controls.Add(Me.Label153)
        Me.GroupBox29.Controls.Add(Me.ComboBox137)
        Me.GroupBox29.Controls.Add(Me.ComboBox138)
        Me.GroupBox29.Controls.Add(Me.ComboBox139)
        Me.GroupBox29.Controls.Add(Me.ComboBox140)
        Me.GroupBox29.Controls.Add(Me.Label154)
        Me.GroupBox29.Controls.Add(Me.Label155)
        Me.GroupBox29.Controls.Add(Me.Label156)
        Me.GroupBox29.Controls.Add(Me.Label157)
        Me.GroupBox29.Controls.Add(Me.ComboBox141)
        Me.GroupBox29.Controls.Add(Me.ComboBox142)
        Me.GroupBox29.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox29.TabIndex = 616
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label146.Location = New System.Drawing.Point(14, 30)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(29, 12)
        Me.Label146.TabIndex = 593
        Me.Label146.Text = "分類"
        '
        'ComboBox131
        '
        Me.ComboBox131.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox131.FormattingEnabled = True
        Me.ComboBox131.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox131.Name = "ComboBox131"
        Me.ComboBox131.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox131.TabIndex = 604
        Me.ComboBox131.Tag = ""
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label147.Location = New System.Drawing.Point(282, 58)
        Me.Label147.Name = "Label147"
    End Sub

End Class
