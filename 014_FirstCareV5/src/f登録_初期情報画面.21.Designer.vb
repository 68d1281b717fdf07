Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart23()


        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Me.Label297.TabIndex = 603
        Me.Label297.Text = "名称"
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label298.Location = New System.Drawing.Point(150, 21)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(29, 12)
        Me.Label298.TabIndex = 597
        Me.Label298.Text = "分類"
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label299.Location = New System.Drawing.Point(150, 47)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(29, 12)
        Me.Label299.TabIndex = 599
        Me.Label299.Text = "名称"
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label300.Location = New System.Drawing.Point(418, 21)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(29, 12)
        Me.Label300.TabIndex = 605
        Me.Label300.Text = "分類"
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label301.Location = New System.Drawing.Point(552, 47)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(29, 12)
        Me.Label301.TabIndex = 611
        Me.Label301.Text = "名称"
        '
        'ComboBox257
        '
        Me.ComboBox257.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox257.FormattingEnabled = True
        Me.ComboBox257.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox257.Name = "ComboBox257"
        Me.ComboBox257.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox257.TabIndex = 614
        Me.ComboBox257.Tag = ""
        '
        'ComboBox258
        '
        Me.ComboBox258.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox258.FormattingEnabled = True
        Me.ComboBox258.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox258.Name = "ComboBox258"
        Me.ComboBox258.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox258.TabIndex = 608
        Me.ComboBox258.Tag = ""
        '
        'ComboBox259
        '
        Me.ComboBox259.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox259.FormattingEnabled = True
        Me.ComboBox259.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox259.Name = "ComboBox259"
        Me.ComboBox259.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox259.TabIndex = 602
        Me.ComboBox259.Tag = ""
        '
        'ComboBox260
        '
        Me.ComboBox260.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox260.FormattingEnabled = True
        Me.ComboBox260.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox260.Name = "ComboBox260"
        Me.ComboBox260.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox260.TabIndex = 596
        Me.ComboBox260.Tag = ""
        '
        'ComboBox261
        '
        Me.ComboBox261.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox261.FormattingEnabled = True
        Me.ComboBox261.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox261.Name = "ComboBox261"
        Me.ComboBox261.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox261.TabIndex = 594
        Me.ComboBox261.Tag = ""
        '
        'ComboBox262
        '
        Me.ComboBox262.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox262.FormattingEnabled = True
        Me.ComboBox262.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox262.Name = "ComboBox262"
        Me.ComboBox262.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox262.TabIndex = 600
        Me.ComboBox262.Tag = ""
        '
        'ComboBox263
        '
        Me.ComboBox263.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox263.FormattingEnabled = True
        Me.ComboBox263.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox263.Name = "ComboBox263"
        Me.ComboBox263.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox263.TabIndex = 606
        Me.ComboBox263.Tag = ""
        '
        'ComboBox264
        '
        Me.ComboBox264.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox264.FormattingEnabled = True
        Me.ComboBox264.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox264.Name = "ComboBox264"
        Me.ComboBox264.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox264.TabIndex = 612
        Me.ComboBox264.Tag = ""
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label302.Location = New System.Drawing.Point(686, 21)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(29, 12)
        Me.Label302.TabIndex = 613
        Me.Label302.Text = "分類"
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label303.Location = New System.Drawing.Point(418, 47)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(29, 12)
        Me.Label303.TabIndex = 607
        Me.Label303.Text = "名称"
        '
        'Label304
        '
        Me.Label304.AutoSize = True
        Me.Label304.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label304.Location = New System.Drawing.Point(284, 21)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(29, 12)
        Me.Label304.TabIndex = 601
        Me.Label304.Text = "分類"
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label305.Location = New System.Drawing.Point(16, 47)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(29, 12)
        Me.Label305.TabIndex = 595
        Me.Label305.Text = "名称"
        '
        'GroupBox42
        '
        Me.GroupBox42.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox42.Controls.Add(Me.ComboBox180)
        Me.GroupBox42.Controls.Add(Me.Label200)
        Me.GroupBox42.Controls.Add(Me.ComboBox190)
        Me.GroupBox42.Controls.Add(Me.ComboBox179)
        Me.GroupBox42.Controls.Add(Me.ComboBox189)
        Me.GroupBox42.Controls.Add(Me.Label201)
        Me.GroupBox42.Controls.Add(Me.Label247)
        Me.GroupBox42.Controls.Add(Me.Label202)
        Me.GroupBox42.Controls.Add(Me.Label246)
        Me.GroupBox42.Controls.Add(Me.Label245)
        Me.GroupBox42.Controls.Add(Me.Label203)
        Me.GroupBox42.Controls.Add(Me.Label244)
        Me.GroupBox42.Controls.Add(Me.ComboBox181)
        Me.GroupBox42.Controls.Add(Me.ComboBox188)
        Me.GroupBox42.Controls.Add(Me.ComboBox182)
        Me.GroupBox42.Controls.Add(Me.ComboBox187)
        Me.GroupBox42.Controls.Add(Me.ComboBox183)
        Me.GroupBox42.Controls.Add(Me.ComboBox186)
        Me.GroupBox42.Controls.Add(Me.ComboBox184)
        Me.GroupBox42.Controls.Add(Me.ComboBox185)
        Me.GroupBox42.Controls.Add(Me.Label204)
        Me.GroupBox42.Controls.Add(Me.Label243)
        Me.GroupBox42.Controls.Add(Me.Label205)
        Me.GroupBox42.Controls.Add(Me.Label242)
        Me.GroupBox42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox42.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox42.TabIndex = 616
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "宿泊サービス"
        '
        'ComboBox180
        '
        Me.ComboBox180.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox180.FormattingEnabled = True
        Me.ComboBox180.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox180.Name = "ComboBox180"
        Me.ComboBox180.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox180.TabIndex = 592
        Me.ComboBox180.Tag = ""
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label200.Location = New System.Drawing.Point(16, 21)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(29, 12)
        Me.Label200.TabIndex = 593
        Me.Label200.Text = "分類"
        '
        'ComboBox190
        '
        Me.ComboBox190.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox190.FormattingEnabled = True
        Me.ComboBox190.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox190.Name = "ComboBox190"
        Me.ComboBox190.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox190.TabIndex = 598
        Me.ComboBox190.Tag = ""
        '
        'ComboBox179
        '
        Me.ComboBox179.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox179.FormattingEnabled = True
        Me.ComboBox179.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox179.Name = "ComboBox179"
        Me.ComboBox179.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox179.TabIndex = 604
        Me.ComboBox179.Tag = ""
        '
        'ComboBox189
        '
        Me.ComboBox189.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox189.FormattingEnabled = True
        Me.ComboBox189.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox189.Name = "ComboBox189"
        Me.ComboBox189.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox189.TabIndex = 610
        Me.ComboBox189.Tag = ""
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label201.Location = New System.Drawing.Point(686, 47)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(29, 12)
        Me.Label201.TabIndex = 615
        Me.Label201.Text = "名称"
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label247.Location = New System.Drawing.Point(552, 21)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(29, 12)
        Me.Label247.TabIndex = 609
        Me.Label247.Text = "分類"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label202.Location = New System.Drawing.Point(284, 47)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(29, 12)
        Me.Label202.TabIndex = 603
        Me.Label202.Text = "名称"
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label246.Location = New System.Drawing.Point(150, 21)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(29, 12)
        Me.Label246.TabIndex = 597
        Me.Label246.Text = "分類"
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label245.Location = New System.Drawing.Point(150, 47)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(29, 12)
        Me.Label245.TabIndex = 599
        Me.Label245.Text = "名称"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label203.Location = New System.Drawing.Point(418, 21)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(29, 12)
        Me.Label203.TabIndex = 605
        Me.Label203.Text = "分類"
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label244.Location = New System.Drawing.Point(552, 47)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(29, 12)
        Me.Label244.TabIndex = 611
        Me.Label244.Text = "名称"
        '
        'ComboBox181
        '
        Me.ComboBox181.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox181.FormattingEnabled = True
        Me.ComboBox181.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox181.Name = "ComboBox181"
        Me.ComboBox181.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox181.TabIndex = 614
        Me.ComboBox181.Tag = ""
        '
        'ComboBox188
        '
        Me.ComboBox188.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox188.FormattingEnabled = True
        Me.ComboBox188.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox188.Name = "ComboBox188"
        Me.ComboBox188.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox188.TabIndex = 608
        Me.ComboBox188.Tag = ""
        '
        'ComboBox182
        '
        Me.ComboBox182.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox182.FormattingEnabled = True
        Me.ComboBox182.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox182.Name = "ComboBox182"
        Me.ComboBox182.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox182.TabIndex = 602
        Me.ComboBox182.Tag = ""
        '
        'ComboBox187
        '
        Me.ComboBox187.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox187.FormattingEnabled = True
        Me.ComboBox187.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox187.Name = "ComboBox187"
        Me.ComboBox187.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox187.TabIndex = 596
        Me.ComboBox187.Tag = ""
        '
        'ComboBox183
        '
        Me.ComboBox183.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox183.FormattingEnabled = True
        Me.ComboBox183.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox183.Name = "ComboBox183"
        Me.ComboBox183.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox183.TabIndex = 594
        Me.ComboBox183.Tag = ""
        '
        'ComboBox186
        '
        Me.ComboBox186.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox186.FormattingEnabled = True
        Me.ComboBox186.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox186.Name = "ComboBox186"
        Me.ComboBox186.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox186.TabIndex = 600
        Me.ComboBox186.Tag = ""
        '
        'ComboBox184
        '
        Me.ComboBox184.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox184.FormattingEnabled = True
        Me.ComboBox184.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox184.Name = "ComboBox184"
        Me.ComboBox184.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox184.TabIndex = 606
        Me.ComboBox184.Tag = ""
        '
        'ComboBox185
        '
        Me.ComboBox185.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox185.FormattingEnabled = True
        Me.ComboBox185.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox185.Name = "ComboBox185"
        Me.ComboBox185.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox185.TabIndex = 612
        Me.ComboBox185.Tag = ""
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label204.Location = New System.Drawing.Point(686, 21)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(29, 12)
        Me.Label204.TabIndex = 613
        Me.Label204.Text = "分類"
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label243.Location = New System.Drawing.Point(418, 47)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(29, 12)
        Me.Label243.TabIndex = 607
        Me.Label243.Text = "名称"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label205.Location = New System.Drawing.Point(284, 21)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(29, 12)
        Me.Label205.TabIndex = 601
        Me.Label205.Text = "分類"
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label242.Location = New System.Drawing.Point(16, 47)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(29, 12)
        Me.Label242.TabIndex = 595
        Me.Label242.Text = "名称"
        '
        'TabPage18
        '
        Me.TabPage18.AutoScroll = True
        Me.TabPage18.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage18.Controls.Add(Me.GroupBox122)
        Me.TabPage18.Controls.Add(Me.GroupBox10)
        Me.TabPage18.Controls.Add(Me.GroupBox11)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(906, 417)
        Me.TabPage18.TabIndex = 1
        Me.TabPage18.Text = "予防給付"
        '
        'GroupBox122
        '
        Me.GroupBox122.Controls.Add(Me.GroupBox123)
        Me.GroupBox122.Controls.Add(Me.GroupBox124)
        Me.GroupBox122.Controls.Add(Me.GroupBox125)
        Me.GroupBox122.Controls.Add(Me.GroupBox126)
        Me.GroupBox122.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox122.Location = New System.Drawing.Point(15, 419)
        Me.GroupBox122.Name = "GroupBox122"
        Me.GroupBox122.Size = New System.Drawing.Size(860, 319)
        Me.GroupBox122.TabIndex = 618
        Me.GroupBox122.TabStop = False
        Me.GroupBox122.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'GroupBox123
        '
        Me.GroupBox123.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox123.Controls.Add(Me.ComboBox733)
        Me.GroupBox123.Controls.Add(Me.Label935)
        Me.GroupBox123.Controls.Add(Me.ComboBox734)
        Me.GroupBox123.Controls.Add(Me.ComboBox735)
        Me.GroupBox123.Controls.Add(Me.ComboBox736)
        Me.GroupBox123.Controls.Add(Me.Label936)
        Me.GroupBox123.Controls.Add(Me.Label937)
        Me.GroupBox123.Controls.Add(Me.Label938)
        Me.GroupBox123.Controls.Add(Me.Label939)
        Me.GroupBox123.Controls.Add(Me.Label940)
        Me.GroupBox123.Controls.Add(Me.Label941)
        Me.GroupBox123.Controls.Add(Me.Label942)
        Me.GroupBox123.Controls.Add(Me.ComboBox737)
        Me.GroupBox123.Controls.Add(Me.ComboBox738)
        Me.GroupBox123.Controls.Add(Me.ComboBox739)
        Me.GroupBox123.Controls.Add(Me.ComboBox740)
        Me.GroupBox123.Controls.Add(Me.ComboBox741)
        Me.GroupBox123.Controls.Add(Me.ComboBox742)
        Me.GroupBox123.Controls.Add(Me.ComboBox743)
        Me.GroupBox123.Controls.Add(Me.ComboBox744)
        Me.GroupBox123.Controls.Add(Me.Label943)
        Me.GroupBox123.Controls.Add(Me.Label944)
        Me.GroupBox123.Controls.Add(Me.Label945)
        Me.GroupBox123.Controls.Add(Me.Label946)
        Me.GroupBox123.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox123.Location = New System.Drawing.Point(16, 245)
        Me.GroupBox123.Name = "GroupBox123"
        Me.GroupBox123.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox123.TabIndex = 624
        Me.GroupBox123.TabStop = False
        Me.GroupBox123.Text = "短期利用サービス"
        '
        'ComboBox733
        '
        Me.ComboBox733.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox733.FormattingEnabled = True
        Me.ComboBox733.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox733.Name = "ComboBox733"
        Me.ComboBox733.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox733.TabIndex = 592
        Me.ComboBox733.Tag = ""
        '
        'Label935
        '
        Me.Label935.AutoSize = True
        Me.Label935.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label935.Location = New System.Drawing.Point(16, 21)
        Me.Label935.Name = "Label935"
        Me.Label935.Size = New System.Drawing.Size(29, 12)
        Me.Label935.TabIndex = 593
        Me.Label935.Text = "分類"
        '
        'ComboBox734
        '
        Me.ComboBox734.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox734.FormattingEnabled = True
        Me.ComboBox734.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox734.Name = "ComboBox734"
        Me.ComboBox734.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox734.TabIndex = 610
        Me.ComboBox734.Tag = ""
        '
        'ComboBox735
        '
        Me.ComboBox735.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox735.FormattingEnabled = True
        Me.ComboBox735.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox735.Name = "ComboBox735"
        Me.ComboBox735.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox735.TabIndex = 604
        Me.ComboBox735.Tag = ""
        '
        'ComboBox736
        '
        Me.ComboBox736.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox736.FormattingEnabled = True
        Me.ComboBox736.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox736.Name = "ComboBox736"
        Me.ComboBox736.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox736.TabIndex = 598
        Me.ComboBox736.Tag = ""
        '
        'Label936
        '
        Me.Label936.AutoSize = True
        Me.Label936.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label936.Location = New System.Drawing.Point(284, 47)
        Me.Label936.Name = "Label936"
        Me.Label936.Size = New System.Drawing.Size(29, 12)
        Me.Label936.TabIndex = 603
        Me.Label936.Text = "名称"
        '
        'Label937
        '
        Me.Label937.AutoSize = True
        Me.Label937.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label937.Location = New System.Drawing.Point(150, 21)
        Me.Label937.Name = "Label937"
        Me.Label937.Size = New System.Drawing.Size(29, 12)
        Me.Label937.TabIndex = 597
        Me.Label937.Text = "分類"
        '
        'Label938
        '
        Me.Label938.AutoSize = True
        Me.Label938.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label938.Location = New System.Drawing.Point(686, 47)
        Me.Label938.Name = "Label938"
        Me.Label938.Size = New System.Drawing.Size(29, 12)
        Me.Label938.TabIndex = 615
        Me.Label938.Text = "名称"
        '
        'Label939
        '
        Me.Label939.AutoSize = True
        Me.Label939.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label939.Location = New System.Drawing.Point(552, 21)
        Me.Label939.Name = "Label939"
        Me.Label939.Size = New System.Drawing.Size(29, 12)
        Me.Label939.TabIndex = 609
        Me.Label939.Text = "分類"
        '
        'Label940
        '
        Me.Label940.AutoSize = True
        Me.Label940.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label940.Location = New System.Drawing.Point(418, 21)
        Me.Label940.Name = "Label940"
        Me.Label940.Size = New System.Drawing.Size(29, 12)
        Me.Label940.TabIndex = 605
        Me.Label940.Text = "分類"
        '
        'Label941
        '
        Me.Label941.AutoSize = True
        Me.Label941.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label941.Location = New System.Drawing.Point(552, 47)
        Me.Label941.Name = "Label941"
        Me.Label941.Size = New System.Drawing.Size(29, 12)
        Me.Label941.TabIndex = 611
        Me.Label941.Text = "名称"
        '
        'Label942
        '
        Me.Label942.AutoSize = True
        Me.Label942.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label942.Location = New System.Drawing.Point(150, 47)
        Me.Label942.Name = "Label942"
        Me.Label942.Size = New System.Drawing.Size(29, 12)
        Me.Label942.TabIndex = 599
        Me.Label942.Text = "名称"
        '
        'ComboBox737
        '
        Me.ComboBox737.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox737.FormattingEnabled = True
        Me.ComboBox737.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox737.Name = "ComboBox737"
        Me.ComboBox737.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox737.TabIndex = 602
        Me.ComboBox737.Tag = ""
        '
        'ComboBox738
        '
        Me.ComboBox738.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox738.FormattingEnabled = True
        Me.ComboBox738.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox738.Name = "ComboBox738"
        Me.ComboBox738.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox738.TabIndex = 596
        Me.ComboBox738.Tag = ""
        '
        'ComboBox739
        '
        Me.ComboBox739.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox739.FormattingEnabled = True
        Me.ComboBox739.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox739.Name = "ComboBox739"
        Me.ComboBox739.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox739.TabIndex = 614
        Me.ComboBox739.Tag = ""
        '
        'ComboBox740
        '
        Me.ComboBox740.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox740.FormattingEnabled = True
        Me.ComboBox740.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox740.Name = "ComboBox740"
        Me.ComboBox740.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox740.TabIndex = 608
        Me.ComboBox740.Tag = ""
        '
        'ComboBox741
        '
        Me.ComboBox741.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox741.FormattingEnabled = True
        Me.ComboBox741.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox741.Name = "ComboBox741"
        Me.ComboBox741.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox741.TabIndex = 606
        Me.ComboBox741.Tag = ""
        '
        'ComboBox742
        '
        Me.ComboBox742.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox742.FormattingEnabled = True
        Me.ComboBox742.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox742.Name = "ComboBox742"
        Me.ComboBox742.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox742.TabIndex = 612
        Me.ComboBox742.Tag = ""
        '
        'ComboBox743
        '
        Me.ComboBox743.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox743.FormattingEnabled = True
        Me.ComboBox743.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox743.Name = "ComboBox743"
        Me.ComboBox743.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox743.TabIndex = 594
        Me.ComboBox743.Tag = ""
        '
        'ComboBox744
        '
        Me.ComboBox744.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox744.FormattingEnabled = True
        Me.ComboBox744.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox744.Name = "ComboBox744"
        Me.ComboBox744.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox744.TabIndex = 600
        Me.ComboBox744.Tag = ""
        '
        'Label943
        '
        Me.Label943.AutoSize = True
        Me.Label943.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label943.Location = New System.Drawing.Point(284, 21)
        Me.Label943.Name = "Label943"
        Me.Label943.Size = New System.Drawing.Size(29, 12)
        Me.Label943.TabIndex = 601
        Me.Label943.Text = "分類"
        '
        'Label944
        '
        Me.Label944.AutoSize = True
        Me.Label944.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label944.Location = New System.Drawing.Point(16, 47)
        Me.Label944.Name = "Label944"
        Me.Label944.Size = New System.Drawing.Size(29, 12)
        Me.Label944.TabIndex = 595
        Me.Label944.Text = "名称"
        '
        'Label945
        '
        Me.Label945.AutoSize = True
        Me.Label945.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label945.Location = New System.Drawing.Point(686, 21)
        Me.Label945.Name = "Label945"
        Me.Label945.Size = New System.Drawing.Size(29, 12)
        Me.Label945.TabIndex = 613
        Me.Label945.Text = "分類"
        '
        'Label946
        '
        Me.Label946.AutoSize = True
        Me.Label946.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label946.Location = New System.Drawing.Point(418, 47)
        Me.Label946.Name = "Label946"
        Me.Label946.Size = New System.Drawing.Size(29, 12)
        Me.Label946.TabIndex = 607
        Me.Label946.Text = "名称"
        '
        'GroupBox124
        '
        Me.GroupBox124.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox124.Controls.Add(Me.ComboBox745)
        Me.GroupBox124.Controls.Add(Me.Label947)
        Me.GroupBox124.Controls.Add(Me.ComboBox746)
        Me.GroupBox124.Controls.Add(Me.ComboBox747)
        Me.GroupBox124.Controls.Add(Me.ComboBox748)
        Me.GroupBox124.Controls.Add(Me.Label948)
        Me.GroupBox124.Controls.Add(Me.Label949)
        Me.GroupBox124.Controls.Add(Me.Label950)
        Me.GroupBox124.Controls.Add(Me.Label951)
        Me.GroupBox124.Controls.Add(Me.Label952)
        Me.GroupBox124.Controls.Add(Me.Label953)
        Me.GroupBox124.Controls.Add(Me.Label954)
        Me.GroupBox124.Controls.Add(Me.ComboBox749)
        Me.GroupBox124.Controls.Add(Me.ComboBox750)
        Me.GroupBox124.Controls.Add(Me.ComboBox751)
        Me.GroupBox124.Controls.Add(Me.ComboBox752)
        Me.GroupBox124.Controls.Add(Me.ComboBox753)
        Me.GroupBox124.Controls.Add(Me.ComboBox754)
        Me.GroupBox124.Controls.Add(Me.ComboBox755)
        Me.GroupBox124.Controls.Add(Me.ComboBox756)
        Me.GroupBox124.Controls.Add(Me.Label955)
        Me.GroupBox124.Controls.Add(Me.Label956)
        Me.GroupBox124.Controls.Add(Me.Label957)
        Me.GroupBox124.Controls.Add(Me.Label958)
        Me.GroupBox124.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox124.Location = New System.Drawing.Point(16, 169)
        Me.GroupBox124.Name = "GroupBox124"
        Me.GroupBox124.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox124.TabIndex = 623
        Me.GroupBox124.TabStop = False
        Me.GroupBox124.Text = "訪問サービス"
        '
        'ComboBox745
        '
        Me.ComboBox745.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox745.FormattingEnabled = True
        Me.ComboBox745.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox745.Name = "ComboBox745"
        Me.ComboBox745.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox745.TabIndex = 592
        Me.ComboBox745.Tag = ""
        '
        'Label947
        '
        Me.Label947.AutoSize = True
        Me.Label947.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label947.Location = New System.Drawing.Point(16, 21)
        Me.Label947.Name = "Label947"
        Me.Label947.Size = New System.Drawing.Size(29, 12)
        Me.Label947.TabIndex = 593
        Me.Label947.Text = "分類"
        '
        'ComboBox746
        '
        Me.ComboBox746.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox746.FormattingEnabled = True
        Me.ComboBox746.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox746.Name = "ComboBox746"
        Me.ComboBox746.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox746.TabIndex = 610
        Me.ComboBox746.Tag = ""
        '
        'ComboBox747
        '
        Me.ComboBox747.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox747.FormattingEnabled = True
        Me.ComboBox747.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox747.Name = "ComboBox747"
        Me.ComboBox747.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox747.TabIndex = 604
        Me.ComboBox747.Tag = ""
        '
        'ComboBox748
        '
        Me.ComboBox748.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox748.FormattingEnabled = True
        Me.ComboBox748.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox748.Name = "ComboBox748"
        Me.ComboBox748.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox748.TabIndex = 598
        Me.ComboBox748.Tag = ""
        '
        'Label948
        '
        Me.Label948.AutoSize = True
        Me.Label948.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label948.Location = New System.Drawing.Point(284, 47)
        Me.Label948.Name = "Label948"
        Me.Label948.Size = New System.Drawing.Size(29, 12)
        Me.Label948.TabIndex = 603
        Me.Label948.Text = "名称"
        '
        'Label949
        '
        Me.Label949.AutoSize = True
        Me.Label949.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label949.Location = New System.Drawing.Point(150, 21)
        Me.Label949.Name = "Label949"
        Me.Label949.Size = New System.Drawing.Size(29, 12)
        Me.Label949.TabIndex = 597
        Me.Label949.Text = "分類"
        '
        'Label950
        '
        Me.Label950.AutoSize = True
        Me.Label950.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label950.Location = New System.Drawing.Point(686, 47)
        Me.Label950.Name = "Label950"
        Me.Label950.Size = New System.Drawing.Size(29, 12)
        Me.Label950.TabIndex = 615
        Me.Label950.Text = "名称"
        '
        'Label951
        '
        Me.Label951.AutoSize = True
        Me.Label951.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label951.Location = New System.Drawing.Point(552, 21)
        Me.Label951.Name = "Label951"
        Me.Label951.Size = New System.Drawing.Size(29, 12)
        Me.Label951.TabIndex = 609
        Me.Label951.Text = "分類"
        '
        'Label952
        '
        Me.Label952.AutoSize = True
        Me.Label952.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label952.Location = New System.Drawing.Point(418, 21)
        Me.Label952.Name = "Label952"
        Me.Label952.Size = New System.Drawing.Size(29, 12)
        Me.Label952.TabIndex = 605
        Me.Label952.Text = "分類"
        '
        'Label953
        '
        Me.Label953.AutoSize = True
        Me.Label953.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label953.Location = New System.Drawing.Point(552, 47)
        Me.Label953.Name = "Label953"
        Me.Label953.Size = New System.Drawing.Size(29, 12)
        Me.Label953.TabIndex = 611
        Me.Label953.Text = "名称"
        '
        'Label954
        '
        Me.Label954.AutoSize = True
        Me.Label954.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label954.Location = New System.Drawing.Point(150, 47)
        Me.Label954.Name = "Label954"
        Me.Label954.Size = New System.Drawing.Size(29, 12)
        Me.Label954.TabIndex = 599
        Me.Label954.Text = "名称"
        '
        'ComboBox749
        '
        Me.ComboBox749.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox749.FormattingEnabled = True
        Me.ComboBox749.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox749.Name = "ComboBox749"
        Me.ComboBox749.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox749.TabIndex = 602
        Me.ComboBox749.Tag = ""
        '
        'ComboBox750
        '
        Me.ComboBox750.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox750.FormattingEnabled = True
        Me.ComboBox750.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox750.Name = "ComboBox750"
        Me.ComboBox750.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox750.TabIndex = 596
        Me.ComboBox750.Tag = ""
        '
        'ComboBox751
        '
        Me.ComboBox751.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox751.FormattingEnabled = True
        Me.ComboBox751.Location = New System.Drawing.Point(715, 43)
        Me.ComboBox751.Name = "ComboBox751"
        Me.ComboBox751.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox751.TabIndex = 614
        Me.ComboBox751.Tag = ""
        '
        'ComboBox752
        '
        Me.ComboBox752.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox752.FormattingEnabled = True
        Me.ComboBox752.Location = New System.Drawing.Point(581, 17)
        Me.ComboBox752.Name = "ComboBox752"
        Me.ComboBox752.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox752.TabIndex = 608
        Me.ComboBox752.Tag = ""
        '
        'ComboBox753
        '
        Me.ComboBox753.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox753.FormattingEnabled = True
        Me.ComboBox753.Location = New System.Drawing.Point(447, 43)
        Me.ComboBox753.Name = "ComboBox753"
        Me.ComboBox753.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox753.TabIndex = 606
        Me.ComboBox753.Tag = ""
        '
        'ComboBox754
        '
        Me.ComboBox754.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox754.FormattingEnabled = True
        Me.ComboBox754.Location = New System.Drawing.Point(715, 17)
        Me.ComboBox754.Name = "ComboBox754"
        Me.ComboBox754.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox754.TabIndex = 612
        Me.ComboBox754.Tag = ""
        '
        'ComboBox755
        '
        Me.ComboBox755.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox755.FormattingEnabled = True
        Me.ComboBox755.Location = New System.Drawing.Point(45, 43)
        Me.ComboBox755.Name = "ComboBox755"
        Me.ComboBox755.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox755.TabIndex = 594
        Me.ComboBox755.Tag = ""
        '
        'ComboBox756
        '
        Me.ComboBox756.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox756.FormattingEnabled = True
        Me.ComboBox756.Location = New System.Drawing.Point(313, 17)
        Me.ComboBox756.Name = "ComboBox756"
        Me.ComboBox756.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox756.TabIndex = 600
        Me.ComboBox756.Tag = ""
        '
        'Label955
        '
        Me.Label955.AutoSize = True
        Me.Label955.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label955.Location = New System.Drawing.Point(284, 21)
        Me.Label955.Name = "Label955"
        Me.Label955.Size = New System.Drawing.Size(29, 12)
        Me.Label955.TabIndex = 601
        Me.Label955.Text = "分類"
        '
        'Label956
        '
        Me.Label956.AutoSize = True
        Me.Label956.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label956.Location = New System.Drawing.Point(16, 47)
        Me.Label956.Name = "Label956"
        Me.Label956.Size = New System.Drawing.Size(29, 12)
        Me.Label956.TabIndex = 595
        Me.Label956.Text = "名称"
        '
        'Label957
        '
        Me.Label957.AutoSize = True
        Me.Label957.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label957.Location = New System.Drawing.Point(686, 21)
        Me.Label957.Name = "Label957"
        Me.Label957.Size = New System.Drawing.Size(29, 12)
        Me.Label957.TabIndex = 613
        Me.Label957.Text = "分類"
        '
        'Label958
        '
        Me.Label958.AutoSize = True
        Me.Label958.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label958.Location = New System.Drawing.Point(418, 47)
        Me.Label958.Name = "Label958"
        Me.Label958.Size = New System.Drawing.Size(29, 12)
        Me.Label958.TabIndex = 607
        Me.Label958.Text = "名称"
        '
        'GroupBox125
        '
        Me.GroupBox125.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox125.Controls.Add(Me.ComboBox757)
        Me.GroupBox125.Controls.Add(Me.Label959)
        Me.GroupBox125.Controls.Add(Me.ComboBox758)
        Me.GroupBox125.Controls.Add(Me.ComboBox759)
        Me.GroupBox125.Controls.Add(Me.ComboBox760)
        Me.GroupBox125.Controls.Add(Me.Label960)
        Me.GroupBox125.Controls.Add(Me.Label961)
        Me.GroupBox125.Controls.Add(Me.Label962)
        Me.GroupBox125.Controls.Add(Me.Label963)
        Me.GroupBox125.Controls.Add(Me.Label964)
        Me.GroupBox125.Controls.Add(Me.Label965)
        Me.GroupBox125.Controls.Add(Me.Label966)
        Me.GroupBox125.Controls.Add(Me.ComboBox761)
        Me.GroupBox125.Controls.Add(Me.ComboBox762)
        Me.GroupBox125.Controls.Add(Me.ComboBox763)
        Me.GroupBox125.Controls.Add(Me.ComboBox764)
        Me.GroupBox125.Controls.Add(Me.ComboBox765)
        Me.GroupBox125.Controls.Add(Me.ComboBox766)
        Me.GroupBox125.Controls.Add(Me.ComboBox767)
        Me.GroupBox125.Controls.Add(Me.ComboBox768)
        Me.GroupBox125.Controls.Add(Me.Label967)
        Me.GroupBox125.Controls.Add(Me.Label968)
        Me.GroupBox125.Controls.Add(Me.Label969)
        Me.GroupBox125.Controls.Add(Me.Label970)
        Me.GroupBox125.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox125.Location = New System.Drawing.Point(16, 93)
        Me.GroupBox125.Name = "GroupBox125"
        Me.GroupBox125.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox125.TabIndex = 622
        Me.GroupBox125.TabStop = False
        Me.GroupBox125.Text = "通いサービス"
        '
        'ComboBox757
        '
        Me.ComboBox757.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox757.FormattingEnabled = True
        Me.ComboBox757.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox757.Name = "ComboBox757"
        Me.ComboBox757.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox757.TabIndex = 592
        Me.ComboBox757.Tag = ""
        '
        'Label959
        '
        Me.Label959.AutoSize = True
        Me.Label959.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label959.Location = New System.Drawing.Point(16, 21)
        Me.Label959.Name = "Label959"
        Me.Label959.Size = New System.Drawing.Size(29, 12)
        Me.Label959.TabIndex = 593
        Me.Label959.Text = "分類"
        '
        'ComboBox758
        '
        Me.ComboBox758.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox758.FormattingEnabled = True
        Me.ComboBox758.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox758.Name = "ComboBox758"
        Me.ComboBox758.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox758.TabIndex = 610
        Me.ComboBox758.Tag = ""
        '
        'ComboBox759
        '
        Me.ComboBox759.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox759.FormattingEnabled = True
        Me.ComboBox759.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox759.Name = "ComboBox759"
        Me.ComboBox759.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox759.TabIndex = 604
        Me.ComboBox759.Tag = ""
        '
        'ComboBox760
        '
        Me.ComboBox760.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox760.FormattingEnabled = True
        Me.ComboBox760.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox760.Name = "ComboBox760"
        Me.ComboBox760.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox760.TabIndex = 598
        Me.ComboBox760.Tag = ""
        '
        'Label960
        '
        Me.Label960.AutoSize = True
        Me.Label960.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label960.Location = New System.Drawing.Point(284, 47)
        Me.Label960.Name = "Label960"
        Me.Label960.Size = New System.Drawing.Size(29, 12)
        Me.Label960.TabIndex = 603
        Me.Label960.Text = "名称"
        '
        'Label961
        '
        Me.Label961.AutoSize = True
        Me.Label961.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label961.Location = New System.Drawing.Point(150, 21)
        Me.Label961.Name = "Label961"
        Me.Label961.Size = New System.Drawing.Size(29, 12)
        Me.Label961.TabIndex = 597
        Me.Label961.Text = "分類"
        '
        'Label962
        '
        Me.Label962.AutoSize = True
        Me.Label962.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label962.Location = New System.Drawing.Point(686, 47)
        Me.Label962.Name = "Label962"
        Me.Label962.Size = New System.Drawing.Size(29, 12)
        Me.Label962.TabIndex = 615
        Me.Label962.Text = "名称"
        '
        'Label963
        '
        Me.Label963.AutoSize = True
        Me.Label963.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label963.Location = New System.Drawing.Point(552, 21)
        Me.Label963.Name = "Label963"
        Me.Label963.Size = New System.Drawing.Size(29, 12)
        Me.Label963.TabIndex = 609
        Me.Label963.Text = "分類"
        '
        'Label964
        '
        Me.Label964.AutoSize = True
        Me.Label964.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label964.Location = New System.Drawing.Point(418, 21)
        Me.Label964.Name = "Label964"
        Me.Label964.Size = New System.Drawing.Size(29, 12)
        Me.Label964.TabIndex = 605
        Me.Label964.Text = "分類"
        '
        'Label965
        '
        Me.Label965.AutoSize = True
        Me.Label965.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label965.Location = New System.Drawing.Point(552, 47)
        Me.Label965.Name = "Label965"
        Me.Label965.Size = New System.Drawing.Size(29, 12)
        Me.Label965.TabIndex = 611
        Me.Label965.Text = "名称"
        '
        'Label966
        '
        Me.Label966.AutoSize = True
        Me.Label966.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label966.Location = New System.Drawing.Point(150, 47)
        Me.Label966.Name = "Label966"
        Me.Label966.Size = New System.Drawing.Size(29, 12)
        Me.Label966.TabIndex = 599
        Me.Label966.Text = "名称"
        '
        'ComboBox761
        '
        Me.ComboBox761.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox761.FormattingEnabled = True
        Me.ComboBox761.Location = New System.Drawing.Point(313, 43)
        Me.ComboBox761.Name = "ComboBox761"
    End Sub

#End Region

End Class
