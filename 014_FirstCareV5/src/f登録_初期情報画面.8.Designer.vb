Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'Label581
        '
        Me.Label581.Name = "Label581"
        Me.Label581.Size = New System.Drawing.Size(29, 12)
        Me.Label581.TabIndex = 607
        Me.Label581.Text = "名称"
        '
        'Label582
        '
        Me.Label582.AutoSize = True
        Me.Label582.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label582.Location = New System.Drawing.Point(14, 56)
        Me.Label582.Name = "Label582"
        Me.Label582.Size = New System.Drawing.Size(29, 12)
        Me.Label582.TabIndex = 595
        Me.Label582.Text = "名称"
        '
        'ComboBox379
        '
        Me.ComboBox379.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox379.FormattingEnabled = True
        Me.ComboBox379.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox379.Name = "ComboBox379"
        Me.ComboBox379.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox379.TabIndex = 600
        Me.ComboBox379.Tag = ""
        '
        'ComboBox380
        '
        Me.ComboBox380.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox380.FormattingEnabled = True
        Me.ComboBox380.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox380.Name = "ComboBox380"
        Me.ComboBox380.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox380.TabIndex = 612
        Me.ComboBox380.Tag = ""
        '
        'ComboBox381
        '
        Me.ComboBox381.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox381.FormattingEnabled = True
        Me.ComboBox381.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox381.Name = "ComboBox381"
        Me.ComboBox381.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox381.TabIndex = 608
        Me.ComboBox381.Tag = ""
        '
        'ComboBox382
        '
        Me.ComboBox382.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox382.FormattingEnabled = True
        Me.ComboBox382.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox382.Name = "ComboBox382"
        Me.ComboBox382.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox382.TabIndex = 596
        Me.ComboBox382.Tag = ""
        '
        'Label583
        '
        Me.Label583.AutoSize = True
        Me.Label583.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label583.Location = New System.Drawing.Point(148, 58)
        Me.Label583.Name = "Label583"
        Me.Label583.Size = New System.Drawing.Size(29, 12)
        Me.Label583.TabIndex = 599
        Me.Label583.Text = "名称"
        '
        'Label584
        '
        Me.Label584.AutoSize = True
        Me.Label584.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label584.Location = New System.Drawing.Point(550, 56)
        Me.Label584.Name = "Label584"
        Me.Label584.Size = New System.Drawing.Size(29, 12)
        Me.Label584.TabIndex = 611
        Me.Label584.Text = "名称"
        '
        'Label585
        '
        Me.Label585.AutoSize = True
        Me.Label585.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label585.Location = New System.Drawing.Point(550, 28)
        Me.Label585.Name = "Label585"
        Me.Label585.Size = New System.Drawing.Size(29, 12)
        Me.Label585.TabIndex = 609
        Me.Label585.Text = "分類"
        '
        'Label586
        '
        Me.Label586.AutoSize = True
        Me.Label586.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label586.Location = New System.Drawing.Point(148, 30)
        Me.Label586.Name = "Label586"
        Me.Label586.Size = New System.Drawing.Size(29, 12)
        Me.Label586.TabIndex = 597
        Me.Label586.Text = "分類"
        '
        'ComboBox383
        '
        Me.ComboBox383.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox383.FormattingEnabled = True
        Me.ComboBox383.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox383.Name = "ComboBox383"
        Me.ComboBox383.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox383.TabIndex = 598
        Me.ComboBox383.Tag = ""
        '
        'ComboBox384
        '
        Me.ComboBox384.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox384.FormattingEnabled = True
        Me.ComboBox384.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox384.Name = "ComboBox384"
        Me.ComboBox384.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox384.TabIndex = 610
        Me.ComboBox384.Tag = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.GroupBox14)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox3.TabIndex = 617
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "サービス詳細の初期値"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButton6)
        Me.GroupBox14.Controls.Add(Me.RadioButton5)
        Me.GroupBox14.Controls.Add(Me.RadioButton3)
        Me.GroupBox14.Controls.Add(Me.RadioButton4)
        Me.GroupBox14.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(665, 39)
        Me.GroupBox14.TabIndex = 21
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "介護予防訪問介護"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(521, 17)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton6.TabIndex = 3
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Tag = "訪問_61_訪問介護費区分,varchar,16,"
        Me.RadioButton6.Text = "なし"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(340, 17)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(155, 16)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "訪問_61_訪問介護費区分,varchar,16,(Ⅲ)"
        Me.RadioButton5.Text = "介護予防訪問介護費（Ⅲ）"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(179, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(155, 16)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "訪問_61_訪問介護費区分,varchar,16,(Ⅱ)"
        Me.RadioButton3.Text = "介護予防訪問介護費（Ⅱ）"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(23, 18)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(155, 16)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "訪問_61_訪問介護費区分,varchar,16,(Ⅰ)"
        Me.RadioButton4.Text = "介護予防訪問介護費（Ⅰ）"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.ComboBox22)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.ComboBox11)
        Me.GroupBox5.Controls.Add(Me.ComboBox21)
        Me.GroupBox5.Controls.Add(Me.ComboBox12)
        Me.GroupBox5.Controls.Add(Me.ComboBox20)
        Me.GroupBox5.Controls.Add(Me.ComboBox13)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.ComboBox19)
        Me.GroupBox5.Controls.Add(Me.ComboBox14)
        Me.GroupBox5.Controls.Add(Me.ComboBox18)
        Me.GroupBox5.Controls.Add(Me.ComboBox15)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.ComboBox17)
        Me.GroupBox5.Controls.Add(Me.ComboBox16)
        Me.GroupBox5.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox5.TabIndex = 616
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(14, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 12)
        Me.Label19.TabIndex = 593
        Me.Label19.Text = "分類"
        '
        'ComboBox22
        '
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox22.TabIndex = 604
        Me.ComboBox22.Tag = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(282, 58)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 603
        Me.Label33.Text = "名称"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(684, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 12)
        Me.Label20.TabIndex = 615
        Me.Label20.Text = "名称"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(416, 30)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 605
        Me.Label32.Text = "分類"
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox11.TabIndex = 592
        Me.ComboBox11.Tag = ""
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox21.TabIndex = 602
        Me.ComboBox21.Tag = ""
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox12.TabIndex = 614
        Me.ComboBox12.Tag = ""
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox20.TabIndex = 606
        Me.ComboBox20.Tag = ""
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox13.TabIndex = 594
        Me.ComboBox13.Tag = ""
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(282, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 12)
        Me.Label29.TabIndex = 601
        Me.Label29.Text = "分類"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(684, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 613
        Me.Label21.Text = "分類"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(416, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 607
        Me.Label28.Text = "名称"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(14, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 12)
        Me.Label22.TabIndex = 595
        Me.Label22.Text = "名称"
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox19.TabIndex = 600
        Me.ComboBox19.Tag = ""
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox14.TabIndex = 612
        Me.ComboBox14.Tag = ""
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox18.TabIndex = 608
        Me.ComboBox18.Tag = ""
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox15.TabIndex = 596
        Me.ComboBox15.Tag = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(148, 58)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 12)
        Me.Label27.TabIndex = 599
        Me.Label27.Text = "名称"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(550, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 12)
        Me.Label23.TabIndex = 611
        Me.Label23.Text = "名称"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(550, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 12)
        Me.Label26.TabIndex = 609
        Me.Label26.Text = "分類"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(148, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 12)
        Me.Label25.TabIndex = 597
        Me.Label25.Text = "分類"
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox17.TabIndex = 598
        Me.ComboBox17.Tag = ""
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox16.TabIndex = 610
        Me.ComboBox16.Tag = ""
        '
        'TabPage22
        '
        Me.TabPage22.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage22.Controls.Add(Me.GroupBox92)
        Me.TabPage22.Controls.Add(Me.GroupBox71)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.Size = New System.Drawing.Size(906, 379)
        Me.TabPage22.TabIndex = 2
        Me.TabPage22.Text = "訪問型サービス(みなし)"
        '
        'GroupBox92
        '
        Me.GroupBox92.Controls.Add(Me.Label587)
        Me.GroupBox92.Controls.Add(Me.ComboBox385)
        Me.GroupBox92.Controls.Add(Me.Label588)
        Me.GroupBox92.Controls.Add(Me.Label589)
        Me.GroupBox92.Controls.Add(Me.Label590)
        Me.GroupBox92.Controls.Add(Me.ComboBox386)
        Me.GroupBox92.Controls.Add(Me.ComboBox387)
        Me.GroupBox92.Controls.Add(Me.ComboBox388)
        Me.GroupBox92.Controls.Add(Me.ComboBox389)
        Me.GroupBox92.Controls.Add(Me.ComboBox390)
        Me.GroupBox92.Controls.Add(Me.Label591)
        Me.GroupBox92.Controls.Add(Me.Label592)
        Me.GroupBox92.Controls.Add(Me.Label593)
        Me.GroupBox92.Controls.Add(Me.Label594)
        Me.GroupBox92.Controls.Add(Me.ComboBox391)
        Me.GroupBox92.Controls.Add(Me.ComboBox392)
        Me.GroupBox92.Controls.Add(Me.ComboBox393)
        Me.GroupBox92.Controls.Add(Me.ComboBox394)
        Me.GroupBox92.Controls.Add(Me.Label595)
        Me.GroupBox92.Controls.Add(Me.Label596)
        Me.GroupBox92.Controls.Add(Me.Label597)
        Me.GroupBox92.Controls.Add(Me.Label598)
        Me.GroupBox92.Controls.Add(Me.ComboBox395)
        Me.GroupBox92.Controls.Add(Me.ComboBox396)
        Me.GroupBox92.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox92.Location = New System.Drawing.Point(15, 104)
        Me.GroupBox92.Name = "GroupBox92"
        Me.GroupBox92.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox92.TabIndex = 618
        Me.GroupBox92.TabStop = False
        Me.GroupBox92.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label587
        '
        Me.Label587.AutoSize = True
        Me.Label587.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label587.Location = New System.Drawing.Point(14, 30)
        Me.Label587.Name = "Label587"
        Me.Label587.Size = New System.Drawing.Size(29, 12)
        Me.Label587.TabIndex = 0
        Me.Label587.Text = "分類"
        '
        'ComboBox385
        '
        Me.ComboBox385.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox385.FormattingEnabled = True
        Me.ComboBox385.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox385.Name = "ComboBox385"
        Me.ComboBox385.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox385.TabIndex = 7
        Me.ComboBox385.Tag = ""
        '
        'Label588
        '
        Me.Label588.AutoSize = True
        Me.Label588.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label588.Location = New System.Drawing.Point(282, 58)
        Me.Label588.Name = "Label588"
        Me.Label588.Size = New System.Drawing.Size(29, 12)
        Me.Label588.TabIndex = 11
        Me.Label588.Text = "名称"
        '
        'Label589
        '
        Me.Label589.AutoSize = True
        Me.Label589.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label589.Location = New System.Drawing.Point(684, 56)
        Me.Label589.Name = "Label589"
        Me.Label589.Size = New System.Drawing.Size(29, 12)
        Me.Label589.TabIndex = 0
        Me.Label589.Text = "名称"
        '
        'Label590
        '
        Me.Label590.AutoSize = True
        Me.Label590.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label590.Location = New System.Drawing.Point(416, 30)
        Me.Label590.Name = "Label590"
        Me.Label590.Size = New System.Drawing.Size(29, 12)
        Me.Label590.TabIndex = 13
        Me.Label590.Text = "分類"
        '
        'ComboBox386
        '
        Me.ComboBox386.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox386.FormattingEnabled = True
        Me.ComboBox386.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox386.Name = "ComboBox386"
        Me.ComboBox386.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox386.TabIndex = 1
        Me.ComboBox386.Tag = ""
        '
        'ComboBox387
        '
        Me.ComboBox387.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox387.FormattingEnabled = True
        Me.ComboBox387.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox387.Name = "ComboBox387"
        Me.ComboBox387.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox387.TabIndex = 6
        Me.ComboBox387.Tag = ""
        '
        'ComboBox388
        '
        Me.ComboBox388.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox388.FormattingEnabled = True
        Me.ComboBox388.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox388.Name = "ComboBox388"
        Me.ComboBox388.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox388.TabIndex = 12
        Me.ComboBox388.Tag = ""
        '
        'ComboBox389
        '
        Me.ComboBox389.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox389.FormattingEnabled = True
        Me.ComboBox389.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox389.Name = "ComboBox389"
        Me.ComboBox389.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox389.TabIndex = 8
        Me.ComboBox389.Tag = ""
        '
        'ComboBox390
        '
        Me.ComboBox390.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox390.FormattingEnabled = True
        Me.ComboBox390.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox390.Name = "ComboBox390"
        Me.ComboBox390.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox390.TabIndex = 2
        Me.ComboBox390.Tag = ""
        '
        'Label591
        '
        Me.Label591.AutoSize = True
        Me.Label591.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label591.Location = New System.Drawing.Point(282, 30)
        Me.Label591.Name = "Label591"
        Me.Label591.Size = New System.Drawing.Size(29, 12)
        Me.Label591.TabIndex = 9
        Me.Label591.Text = "分類"
        '
        'Label592
        '
        Me.Label592.AutoSize = True
        Me.Label592.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label592.Location = New System.Drawing.Point(684, 28)
        Me.Label592.Name = "Label592"
        Me.Label592.Size = New System.Drawing.Size(29, 12)
        Me.Label592.TabIndex = 22
        Me.Label592.Text = "分類"
        '
        'Label593
        '
        Me.Label593.AutoSize = True
        Me.Label593.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label593.Location = New System.Drawing.Point(416, 56)
        Me.Label593.Name = "Label593"
        Me.Label593.Size = New System.Drawing.Size(29, 12)
        Me.Label593.TabIndex = 15
        Me.Label593.Text = "名称"
        '
        'Label594
        '
        Me.Label594.AutoSize = True
        Me.Label594.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label594.Location = New System.Drawing.Point(14, 56)
        Me.Label594.Name = "Label594"
        Me.Label594.Size = New System.Drawing.Size(29, 12)
        Me.Label594.TabIndex = 2
        Me.Label594.Text = "名称"
        '
        'ComboBox391
        '
        Me.ComboBox391.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox391.FormattingEnabled = True
        Me.ComboBox391.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox391.Name = "ComboBox391"
        Me.ComboBox391.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox391.TabIndex = 5
        Me.ComboBox391.Tag = ""
        '
        'ComboBox392
        '
        Me.ComboBox392.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox392.FormattingEnabled = True
        Me.ComboBox392.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox392.Name = "ComboBox392"
        Me.ComboBox392.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox392.TabIndex = 11
        Me.ComboBox392.Tag = ""
        '
        'ComboBox393
        '
        Me.ComboBox393.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox393.FormattingEnabled = True
        Me.ComboBox393.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox393.Name = "ComboBox393"
        Me.ComboBox393.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox393.TabIndex = 9
        Me.ComboBox393.Tag = ""
        '
        'ComboBox394
        '
        Me.ComboBox394.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox394.FormattingEnabled = True
        Me.ComboBox394.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox394.Name = "ComboBox394"
        Me.ComboBox394.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox394.TabIndex = 3
        Me.ComboBox394.Tag = ""
        '
        'Label595
        '
        Me.Label595.AutoSize = True
        Me.Label595.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label595.Location = New System.Drawing.Point(148, 58)
        Me.Label595.Name = "Label595"
        Me.Label595.Size = New System.Drawing.Size(29, 12)
        Me.Label595.TabIndex = 7
        Me.Label595.Text = "名称"
        '
        'Label596
        '
        Me.Label596.AutoSize = True
        Me.Label596.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label596.Location = New System.Drawing.Point(550, 56)
        Me.Label596.Name = "Label596"
        Me.Label596.Size = New System.Drawing.Size(29, 12)
        Me.Label596.TabIndex = 20
        Me.Label596.Text = "名称"
        '
        'Label597
        '
        Me.Label597.AutoSize = True
        Me.Label597.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label597.Location = New System.Drawing.Point(550, 28)
        Me.Label597.Name = "Label597"
        Me.Label597.Size = New System.Drawing.Size(29, 12)
        Me.Label597.TabIndex = 17
        Me.Label597.Text = "分類"
        '
        'Label598
        '
        Me.Label598.AutoSize = True
        Me.Label598.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label598.Location = New System.Drawing.Point(148, 30)
        Me.Label598.Name = "Label598"
        Me.Label598.Size = New System.Drawing.Size(29, 12)
        Me.Label598.TabIndex = 4
        Me.Label598.Text = "分類"
        '
        'ComboBox395
        '
        Me.ComboBox395.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox395.FormattingEnabled = True
        Me.ComboBox395.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox395.Name = "ComboBox395"
        Me.ComboBox395.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox395.TabIndex = 4
        Me.ComboBox395.Tag = ""
        '
        'ComboBox396
        '
        Me.ComboBox396.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox396.FormattingEnabled = True
        Me.ComboBox396.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox396.Name = "ComboBox396"
        Me.ComboBox396.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox396.TabIndex = 10
        Me.ComboBox396.Tag = ""
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.Label422)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_分類4)
        Me.GroupBox71.Controls.Add(Me.Label423)
        Me.GroupBox71.Controls.Add(Me.Label424)
        Me.GroupBox71.Controls.Add(Me.Label425)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_分類1)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_名称3)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_名称6)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_名称4)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_名称1)
        Me.GroupBox71.Controls.Add(Me.Label426)
        Me.GroupBox71.Controls.Add(Me.Label427)
        Me.GroupBox71.Controls.Add(Me.Label428)
        Me.GroupBox71.Controls.Add(Me.Label429)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_分類3)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_分類6)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_分類5)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_分類2)
        Me.GroupBox71.Controls.Add(Me.Label430)
        Me.GroupBox71.Controls.Add(Me.Label431)
        Me.GroupBox71.Controls.Add(Me.Label432)
        Me.GroupBox71.Controls.Add(Me.Label433)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_名称2)
        Me.GroupBox71.Controls.Add(Me.cmb付帯_A1_名称5)
        Me.GroupBox71.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox71.TabIndex = 617
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label422
        '
        Me.Label422.AutoSize = True
        Me.Label422.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label422.Location = New System.Drawing.Point(14, 30)
        Me.Label422.Name = "Label422"
        Me.Label422.Size = New System.Drawing.Size(29, 12)
        Me.Label422.TabIndex = 0
        Me.Label422.Text = "分類"
        '
        'cmb付帯_A1_分類4
        '
        Me.cmb付帯_A1_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_分類4.FormattingEnabled = True
        Me.cmb付帯_A1_分類4.Location = New System.Drawing.Point(445, 25)
        Me.cmb付帯_A1_分類4.Name = "cmb付帯_A1_分類4"
        Me.cmb付帯_A1_分類4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_分類4.TabIndex = 7
        Me.cmb付帯_A1_分類4.Tag = ""
        '
        'Label423
        '
        Me.Label423.AutoSize = True
        Me.Label423.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label423.Location = New System.Drawing.Point(282, 58)
        Me.Label423.Name = "Label423"
        Me.Label423.Size = New System.Drawing.Size(29, 12)
        Me.Label423.TabIndex = 11
        Me.Label423.Text = "名称"
        '
        'Label424
        '
        Me.Label424.AutoSize = True
        Me.Label424.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label424.Location = New System.Drawing.Point(684, 56)
        Me.Label424.Name = "Label424"
        Me.Label424.Size = New System.Drawing.Size(29, 12)
        Me.Label424.TabIndex = 0
        Me.Label424.Text = "名称"
        '
        'Label425
        '
        Me.Label425.AutoSize = True
        Me.Label425.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label425.Location = New System.Drawing.Point(416, 30)
        Me.Label425.Name = "Label425"
        Me.Label425.Size = New System.Drawing.Size(29, 12)
        Me.Label425.TabIndex = 13
        Me.Label425.Text = "分類"
        '
        'cmb付帯_A1_分類1
        '
        Me.cmb付帯_A1_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_分類1.FormattingEnabled = True
        Me.cmb付帯_A1_分類1.Location = New System.Drawing.Point(43, 25)
        Me.cmb付帯_A1_分類1.Name = "cmb付帯_A1_分類1"
        Me.cmb付帯_A1_分類1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_分類1.TabIndex = 1
        Me.cmb付帯_A1_分類1.Tag = ""
        '
        'cmb付帯_A1_名称3
        '
        Me.cmb付帯_A1_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_名称3.FormattingEnabled = True
        Me.cmb付帯_A1_名称3.Location = New System.Drawing.Point(311, 53)
        Me.cmb付帯_A1_名称3.Name = "cmb付帯_A1_名称3"
        Me.cmb付帯_A1_名称3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_名称3.TabIndex = 6
        Me.cmb付帯_A1_名称3.Tag = ""
        '
        'cmb付帯_A1_名称6
        '
        Me.cmb付帯_A1_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_名称6.FormattingEnabled = True
        Me.cmb付帯_A1_名称6.Location = New System.Drawing.Point(713, 51)
        Me.cmb付帯_A1_名称6.Name = "cmb付帯_A1_名称6"
        Me.cmb付帯_A1_名称6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_名称6.TabIndex = 12
        Me.cmb付帯_A1_名称6.Tag = ""
        '
        'cmb付帯_A1_名称4
        '
        Me.cmb付帯_A1_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_名称4.FormattingEnabled = True
        Me.cmb付帯_A1_名称4.Location = New System.Drawing.Point(445, 51)
        Me.cmb付帯_A1_名称4.Name = "cmb付帯_A1_名称4"
        Me.cmb付帯_A1_名称4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_名称4.TabIndex = 8
        Me.cmb付帯_A1_名称4.Tag = ""
        '
        'cmb付帯_A1_名称1
        '
        Me.cmb付帯_A1_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_名称1.FormattingEnabled = True
        Me.cmb付帯_A1_名称1.Location = New System.Drawing.Point(43, 51)
        Me.cmb付帯_A1_名称1.Name = "cmb付帯_A1_名称1"
        Me.cmb付帯_A1_名称1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_名称1.TabIndex = 2
        Me.cmb付帯_A1_名称1.Tag = ""
        '
        'Label426
        '
        Me.Label426.AutoSize = True
        Me.Label426.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label426.Location = New System.Drawing.Point(282, 30)
        Me.Label426.Name = "Label426"
        Me.Label426.Size = New System.Drawing.Size(29, 12)
        Me.Label426.TabIndex = 9
        Me.Label426.Text = "分類"
        '
        'Label427
        '
        Me.Label427.AutoSize = True
        Me.Label427.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label427.Location = New System.Drawing.Point(684, 28)
        Me.Label427.Name = "Label427"
        Me.Label427.Size = New System.Drawing.Size(29, 12)
        Me.Label427.TabIndex = 22
        Me.Label427.Text = "分類"
        '
        'Label428
        '
        Me.Label428.AutoSize = True
        Me.Label428.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label428.Location = New System.Drawing.Point(416, 56)
        Me.Label428.Name = "Label428"
        Me.Label428.Size = New System.Drawing.Size(29, 12)
        Me.Label428.TabIndex = 15
        Me.Label428.Text = "名称"
        '
        'Label429
        '
        Me.Label429.AutoSize = True
        Me.Label429.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label429.Location = New System.Drawing.Point(14, 56)
        Me.Label429.Name = "Label429"
        Me.Label429.Size = New System.Drawing.Size(29, 12)
        Me.Label429.TabIndex = 2
        Me.Label429.Text = "名称"
        '
        'cmb付帯_A1_分類3
        '
        Me.cmb付帯_A1_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_分類3.FormattingEnabled = True
        Me.cmb付帯_A1_分類3.Location = New System.Drawing.Point(311, 25)
        Me.cmb付帯_A1_分類3.Name = "cmb付帯_A1_分類3"
        Me.cmb付帯_A1_分類3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_分類3.TabIndex = 5
        Me.cmb付帯_A1_分類3.Tag = ""
        '
        'cmb付帯_A1_分類6
        '
        Me.cmb付帯_A1_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_分類6.FormattingEnabled = True
        Me.cmb付帯_A1_分類6.Location = New System.Drawing.Point(713, 23)
        Me.cmb付帯_A1_分類6.Name = "cmb付帯_A1_分類6"
        Me.cmb付帯_A1_分類6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_分類6.TabIndex = 11
        Me.cmb付帯_A1_分類6.Tag = ""
        '
        'cmb付帯_A1_分類5
        '
        Me.cmb付帯_A1_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_分類5.FormattingEnabled = True
        Me.cmb付帯_A1_分類5.Location = New System.Drawing.Point(579, 23)
        Me.cmb付帯_A1_分類5.Name = "cmb付帯_A1_分類5"
        Me.cmb付帯_A1_分類5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_分類5.TabIndex = 9
        Me.cmb付帯_A1_分類5.Tag = ""
        '
        'cmb付帯_A1_分類2
        '
        Me.cmb付帯_A1_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_分類2.FormattingEnabled = True
        Me.cmb付帯_A1_分類2.Location = New System.Drawing.Point(177, 25)
        Me.cmb付帯_A1_分類2.Name = "cmb付帯_A1_分類2"
        Me.cmb付帯_A1_分類2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_分類2.TabIndex = 3
        Me.cmb付帯_A1_分類2.Tag = ""
        '
        'Label430
        '
        Me.Label430.AutoSize = True
        Me.Label430.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label430.Location = New System.Drawing.Point(148, 58)
        Me.Label430.Name = "Label430"
        Me.Label430.Size = New System.Drawing.Size(29, 12)
        Me.Label430.TabIndex = 7
        Me.Label430.Text = "名称"
        '
        'Label431
        '
        Me.Label431.AutoSize = True
        Me.Label431.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label431.Location = New System.Drawing.Point(550, 56)
        Me.Label431.Name = "Label431"
        Me.Label431.Size = New System.Drawing.Size(29, 12)
        Me.Label431.TabIndex = 20
        Me.Label431.Text = "名称"
        '
        'Label432
        '
        Me.Label432.AutoSize = True
        Me.Label432.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label432.Location = New System.Drawing.Point(550, 28)
        Me.Label432.Name = "Label432"
        Me.Label432.Size = New System.Drawing.Size(29, 12)
        Me.Label432.TabIndex = 17
        Me.Label432.Text = "分類"
        '
        'Label433
        '
        Me.Label433.AutoSize = True
        Me.Label433.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label433.Location = New System.Drawing.Point(148, 30)
        Me.Label433.Name = "Label433"
        Me.Label433.Size = New System.Drawing.Size(29, 12)
        Me.Label433.TabIndex = 4
        Me.Label433.Text = "分類"
        '
        'cmb付帯_A1_名称2
        '
        Me.cmb付帯_A1_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_名称2.FormattingEnabled = True
        Me.cmb付帯_A1_名称2.Location = New System.Drawing.Point(177, 53)
        Me.cmb付帯_A1_名称2.Name = "cmb付帯_A1_名称2"
        Me.cmb付帯_A1_名称2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_名称2.TabIndex = 4
        Me.cmb付帯_A1_名称2.Tag = ""
        '
        'cmb付帯_A1_名称5
        '
        Me.cmb付帯_A1_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A1_名称5.FormattingEnabled = True
        Me.cmb付帯_A1_名称5.Location = New System.Drawing.Point(579, 51)
        Me.cmb付帯_A1_名称5.Name = "cmb付帯_A1_名称5"
        Me.cmb付帯_A1_名称5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A1_名称5.TabIndex = 10
        Me.cmb付帯_A1_名称5.Tag = ""
        '
        'TabPage26
        '
        Me.TabPage26.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage26.Controls.Add(Me.GroupBox93)
        Me.TabPage26.Controls.Add(Me.GroupBox77)
        Me.TabPage26.Location = New System.Drawing.Point(4, 22)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage26.Size = New System.Drawing.Size(906, 379)
        Me.TabPage26.TabIndex = 3
        Me.TabPage26.Text = "訪問型サービス(独自)"
        '
        'GroupBox93
        '
        Me.GroupBox93.Controls.Add(Me.Label599)
        Me.GroupBox93.Controls.Add(Me.ComboBox397)
        Me.GroupBox93.Controls.Add(Me.Label600)
        Me.GroupBox93.Controls.Add(Me.Label601)
        Me.GroupBox93.Controls.Add(Me.Label602)
        Me.GroupBox93.Controls.Add(Me.ComboBox398)
        Me.GroupBox93.Controls.Add(Me.ComboBox399)
        Me.GroupBox93.Controls.Add(Me.ComboBox400)
        Me.GroupBox93.Controls.Add(Me.ComboBox401)
        Me.GroupBox93.Controls.Add(Me.ComboBox402)
        Me.GroupBox93.Controls.Add(Me.Label603)
        Me.GroupBox93.Controls.Add(Me.Label604)
        Me.GroupBox93.Controls.Add(Me.Label605)
        Me.GroupBox93.Controls.Add(Me.Label606)
        Me.GroupBox93.Controls.Add(Me.ComboBox403)
        Me.GroupBox93.Controls.Add(Me.ComboBox404)
        Me.GroupBox93.Controls.Add(Me.ComboBox405)
        Me.GroupBox93.Controls.Add(Me.ComboBox406)
        Me.GroupBox93.Controls.Add(Me.Label607)
        Me.GroupBox93.Controls.Add(Me.Label608)
        Me.GroupBox93.Controls.Add(Me.Label609)
        Me.GroupBox93.Controls.Add(Me.Label610)
        Me.GroupBox93.Controls.Add(Me.ComboBox407)
        Me.GroupBox93.Controls.Add(Me.ComboBox408)
        Me.GroupBox93.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox93.Location = New System.Drawing.Point(15, 104)
        Me.GroupBox93.Name = "GroupBox93"
        Me.GroupBox93.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox93.TabIndex = 1
        Me.GroupBox93.TabStop = False
        Me.GroupBox93.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label599
        '
        Me.Label599.AutoSize = True
        Me.Label599.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label599.Location = New System.Drawing.Point(14, 30)
        Me.Label599.Name = "Label599"
        Me.Label599.Size = New System.Drawing.Size(29, 12)
        Me.Label599.TabIndex = 0
        Me.Label599.Text = "分類"
        '
        'ComboBox397
        '
        Me.ComboBox397.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox397.FormattingEnabled = True
        Me.ComboBox397.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox397.Name = "ComboBox397"
        Me.ComboBox397.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox397.TabIndex = 7
        Me.ComboBox397.Tag = ""
        '
        'Label600
        '
        Me.Label600.AutoSize = True
        Me.Label600.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label600.Location = New System.Drawing.Point(282, 58)
        Me.Label600.Name = "Label600"
        Me.Label600.Size = New System.Drawing.Size(29, 12)
        Me.Label600.TabIndex = 10
        Me.Label600.Text = "名称"
        '
        'Label601
        '
        Me.Label601.AutoSize = True
        Me.Label601.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label601.Location = New System.Drawing.Point(684, 56)
        Me.Label601.Name = "Label601"
        Me.Label601.Size = New System.Drawing.Size(29, 12)
        Me.Label601.TabIndex = 22
        Me.Label601.Text = "名称"
        '
        'Label602
        '
        Me.Label602.AutoSize = True
        Me.Label602.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label602.Location = New System.Drawing.Point(416, 30)
        Me.Label602.Name = "Label602"
        Me.Label602.Size = New System.Drawing.Size(29, 12)
        Me.Label602.TabIndex = 12
        Me.Label602.Text = "分類"
        '
        'ComboBox398
        '
        Me.ComboBox398.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox398.FormattingEnabled = True
        Me.ComboBox398.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox398.Name = "ComboBox398"
        Me.ComboBox398.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox398.TabIndex = 1
        Me.ComboBox398.Tag = ""
        '
        'ComboBox399
        '
        Me.ComboBox399.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox399.FormattingEnabled = True
        Me.ComboBox399.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox399.Name = "ComboBox399"
        Me.ComboBox399.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox399.TabIndex = 6
        Me.ComboBox399.Tag = ""
        '
        'ComboBox400
        '
        Me.ComboBox400.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox400.FormattingEnabled = True
        Me.ComboBox400.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox400.Name = "ComboBox400"
        Me.ComboBox400.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox400.TabIndex = 12
        Me.ComboBox400.Tag = ""
        '
        'ComboBox401
        '
        Me.ComboBox401.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox401.FormattingEnabled = True
        Me.ComboBox401.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox401.Name = "ComboBox401"
        Me.ComboBox401.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox401.TabIndex = 8
        Me.ComboBox401.Tag = ""
        '
        'ComboBox402
        '
        Me.ComboBox402.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox402.FormattingEnabled = True
        Me.ComboBox402.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox402.Name = "ComboBox402"
        Me.ComboBox402.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox402.TabIndex = 2
        Me.ComboBox402.Tag = ""
        '
        'Label603
        '
        Me.Label603.AutoSize = True
        Me.Label603.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label603.Location = New System.Drawing.Point(282, 30)
        Me.Label603.Name = "Label603"
        Me.Label603.Size = New System.Drawing.Size(29, 12)
        Me.Label603.TabIndex = 8
        Me.Label603.Text = "分類"
        '
        'Label604
        '
        Me.Label604.AutoSize = True
    End Sub
End Class
