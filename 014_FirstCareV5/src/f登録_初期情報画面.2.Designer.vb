Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart18()
        '
        'ComboBox157
        '
        Me.ComboBox157.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox157.Name = "ComboBox157"
        Me.ComboBox157.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox157.TabIndex = 602
        Me.ComboBox157.Tag = ""
        '
        'ComboBox158
        '
        Me.ComboBox158.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox158.FormattingEnabled = True
        Me.ComboBox158.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox158.Name = "ComboBox158"
        Me.ComboBox158.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox158.TabIndex = 614
        Me.ComboBox158.Tag = ""
        '
        'ComboBox159
        '
        Me.ComboBox159.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox159.FormattingEnabled = True
        Me.ComboBox159.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox159.Name = "ComboBox159"
        Me.ComboBox159.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox159.TabIndex = 606
        Me.ComboBox159.Tag = ""
        '
        'ComboBox160
        '
        Me.ComboBox160.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox160.FormattingEnabled = True
        Me.ComboBox160.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox160.Name = "ComboBox160"
        Me.ComboBox160.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox160.TabIndex = 594
        Me.ComboBox160.Tag = ""
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label174.Location = New System.Drawing.Point(282, 30)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(29, 12)
        Me.Label174.TabIndex = 601
        Me.Label174.Text = "分類"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label175.Location = New System.Drawing.Point(684, 28)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(29, 12)
        Me.Label175.TabIndex = 613
        Me.Label175.Text = "分類"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label176.Location = New System.Drawing.Point(416, 56)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(29, 12)
        Me.Label176.TabIndex = 607
        Me.Label176.Text = "名称"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label177.Location = New System.Drawing.Point(14, 56)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(29, 12)
        Me.Label177.TabIndex = 595
        Me.Label177.Text = "名称"
        '
        'ComboBox161
        '
        Me.ComboBox161.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox161.FormattingEnabled = True
        Me.ComboBox161.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox161.Name = "ComboBox161"
        Me.ComboBox161.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox161.TabIndex = 600
        Me.ComboBox161.Tag = ""
        '
        'ComboBox162
        '
        Me.ComboBox162.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox162.FormattingEnabled = True
        Me.ComboBox162.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox162.Name = "ComboBox162"
        Me.ComboBox162.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox162.TabIndex = 612
        Me.ComboBox162.Tag = ""
        '
        'ComboBox163
        '
        Me.ComboBox163.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox163.FormattingEnabled = True
        Me.ComboBox163.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox163.Name = "ComboBox163"
        Me.ComboBox163.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox163.TabIndex = 608
        Me.ComboBox163.Tag = ""
        '
        'ComboBox164
        '
        Me.ComboBox164.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox164.FormattingEnabled = True
        Me.ComboBox164.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox164.Name = "ComboBox164"
        Me.ComboBox164.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox164.TabIndex = 596
        Me.ComboBox164.Tag = ""
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label178.Location = New System.Drawing.Point(148, 58)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(29, 12)
        Me.Label178.TabIndex = 599
        Me.Label178.Text = "名称"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label179.Location = New System.Drawing.Point(550, 56)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(29, 12)
        Me.Label179.TabIndex = 611
        Me.Label179.Text = "名称"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label180.Location = New System.Drawing.Point(550, 28)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(29, 12)
        Me.Label180.TabIndex = 609
        Me.Label180.Text = "分類"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label181.Location = New System.Drawing.Point(148, 30)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(29, 12)
        Me.Label181.TabIndex = 597
        Me.Label181.Text = "分類"
        '
        'ComboBox165
        '
        Me.ComboBox165.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox165.FormattingEnabled = True
        Me.ComboBox165.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox165.Name = "ComboBox165"
        Me.ComboBox165.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox165.TabIndex = 598
        Me.ComboBox165.Tag = ""
        '
        'ComboBox166
        '
        Me.ComboBox166.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox166.FormattingEnabled = True
        Me.ComboBox166.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox166.Name = "ComboBox166"
        Me.ComboBox166.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox166.TabIndex = 610
        Me.ComboBox166.Tag = ""
        '
        '夜間訪問介護
        '
        Me.夜間訪問介護.Controls.Add(Me.TabControl9)
        Me.夜間訪問介護.Location = New System.Drawing.Point(4, 22)
        Me.夜間訪問介護.Name = "夜間訪問介護"
        Me.夜間訪問介護.Size = New System.Drawing.Size(928, 456)
        Me.夜間訪問介護.TabIndex = 9
        Me.夜間訪問介護.Text = "夜間訪問介護"
        '
        'TabControl9
        '
        Me.TabControl9.Controls.Add(Me.TabPage13)
        Me.TabControl9.Location = New System.Drawing.Point(8, 10)
        Me.TabControl9.Name = "TabControl9"
        Me.TabControl9.SelectedIndex = 0
        Me.TabControl9.Size = New System.Drawing.Size(914, 405)
        Me.TabControl9.TabIndex = 594
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage13.Controls.Add(Me.GroupBox111)
        Me.TabPage13.Controls.Add(Me.GroupBox32)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(906, 379)
        Me.TabPage13.TabIndex = 0
        Me.TabPage13.Text = "介護給付"
        '
        'GroupBox111
        '
        Me.GroupBox111.Controls.Add(Me.Label815)
        Me.GroupBox111.Controls.Add(Me.ComboBox613)
        Me.GroupBox111.Controls.Add(Me.Label816)
        Me.GroupBox111.Controls.Add(Me.Label817)
        Me.GroupBox111.Controls.Add(Me.ComboBox614)
        Me.GroupBox111.Controls.Add(Me.Label818)
        Me.GroupBox111.Controls.Add(Me.ComboBox615)
        Me.GroupBox111.Controls.Add(Me.ComboBox616)
        Me.GroupBox111.Controls.Add(Me.ComboBox617)
        Me.GroupBox111.Controls.Add(Me.ComboBox618)
        Me.GroupBox111.Controls.Add(Me.Label819)
        Me.GroupBox111.Controls.Add(Me.Label820)
        Me.GroupBox111.Controls.Add(Me.Label821)
        Me.GroupBox111.Controls.Add(Me.Label822)
        Me.GroupBox111.Controls.Add(Me.ComboBox619)
        Me.GroupBox111.Controls.Add(Me.ComboBox620)
        Me.GroupBox111.Controls.Add(Me.ComboBox621)
        Me.GroupBox111.Controls.Add(Me.ComboBox622)
        Me.GroupBox111.Controls.Add(Me.Label823)
        Me.GroupBox111.Controls.Add(Me.Label824)
        Me.GroupBox111.Controls.Add(Me.Label825)
        Me.GroupBox111.Controls.Add(Me.Label826)
        Me.GroupBox111.Controls.Add(Me.ComboBox623)
        Me.GroupBox111.Controls.Add(Me.ComboBox624)
        Me.GroupBox111.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox111.Location = New System.Drawing.Point(15, 105)
        Me.GroupBox111.Name = "GroupBox111"
        Me.GroupBox111.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox111.TabIndex = 236
        Me.GroupBox111.TabStop = False
        Me.GroupBox111.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label815
        '
        Me.Label815.AutoSize = True
        Me.Label815.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label815.Location = New System.Drawing.Point(14, 30)
        Me.Label815.Name = "Label815"
        Me.Label815.Size = New System.Drawing.Size(29, 12)
        Me.Label815.TabIndex = 593
        Me.Label815.Text = "分類"
        '
        'ComboBox613
        '
        Me.ComboBox613.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox613.FormattingEnabled = True
        Me.ComboBox613.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox613.Name = "ComboBox613"
        Me.ComboBox613.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox613.TabIndex = 604
        Me.ComboBox613.Tag = ""
        '
        'Label816
        '
        Me.Label816.AutoSize = True
        Me.Label816.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label816.Location = New System.Drawing.Point(684, 56)
        Me.Label816.Name = "Label816"
        Me.Label816.Size = New System.Drawing.Size(29, 12)
        Me.Label816.TabIndex = 615
        Me.Label816.Text = "名称"
        '
        'Label817
        '
        Me.Label817.AutoSize = True
        Me.Label817.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label817.Location = New System.Drawing.Point(282, 58)
        Me.Label817.Name = "Label817"
        Me.Label817.Size = New System.Drawing.Size(29, 12)
        Me.Label817.TabIndex = 603
        Me.Label817.Text = "名称"
        '
        'ComboBox614
        '
        Me.ComboBox614.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox614.FormattingEnabled = True
        Me.ComboBox614.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox614.Name = "ComboBox614"
        Me.ComboBox614.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox614.TabIndex = 592
        Me.ComboBox614.Tag = ""
        '
        'Label818
        '
        Me.Label818.AutoSize = True
        Me.Label818.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label818.Location = New System.Drawing.Point(416, 30)
        Me.Label818.Name = "Label818"
        Me.Label818.Size = New System.Drawing.Size(29, 12)
        Me.Label818.TabIndex = 605
        Me.Label818.Text = "分類"
        '
        'ComboBox615
        '
        Me.ComboBox615.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox615.FormattingEnabled = True
        Me.ComboBox615.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox615.Name = "ComboBox615"
        Me.ComboBox615.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox615.TabIndex = 614
        Me.ComboBox615.Tag = ""
        '
        'ComboBox616
        '
        Me.ComboBox616.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox616.FormattingEnabled = True
        Me.ComboBox616.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox616.Name = "ComboBox616"
        Me.ComboBox616.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox616.TabIndex = 602
        Me.ComboBox616.Tag = ""
        '
        'ComboBox617
        '
        Me.ComboBox617.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox617.FormattingEnabled = True
        Me.ComboBox617.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox617.Name = "ComboBox617"
        Me.ComboBox617.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox617.TabIndex = 594
        Me.ComboBox617.Tag = ""
        '
        'ComboBox618
        '
        Me.ComboBox618.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox618.FormattingEnabled = True
        Me.ComboBox618.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox618.Name = "ComboBox618"
        Me.ComboBox618.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox618.TabIndex = 606
        Me.ComboBox618.Tag = ""
        '
        'Label819
        '
        Me.Label819.AutoSize = True
        Me.Label819.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label819.Location = New System.Drawing.Point(684, 28)
        Me.Label819.Name = "Label819"
        Me.Label819.Size = New System.Drawing.Size(29, 12)
        Me.Label819.TabIndex = 613
        Me.Label819.Text = "分類"
        '
        'Label820
        '
        Me.Label820.AutoSize = True
        Me.Label820.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label820.Location = New System.Drawing.Point(282, 30)
        Me.Label820.Name = "Label820"
        Me.Label820.Size = New System.Drawing.Size(29, 12)
        Me.Label820.TabIndex = 601
        Me.Label820.Text = "分類"
        '
        'Label821
        '
        Me.Label821.AutoSize = True
        Me.Label821.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label821.Location = New System.Drawing.Point(14, 56)
        Me.Label821.Name = "Label821"
        Me.Label821.Size = New System.Drawing.Size(29, 12)
        Me.Label821.TabIndex = 595
        Me.Label821.Text = "名称"
        '
        'Label822
        '
        Me.Label822.AutoSize = True
        Me.Label822.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label822.Location = New System.Drawing.Point(416, 56)
        Me.Label822.Name = "Label822"
        Me.Label822.Size = New System.Drawing.Size(29, 12)
        Me.Label822.TabIndex = 607
        Me.Label822.Text = "名称"
        '
        'ComboBox619
        '
        Me.ComboBox619.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox619.FormattingEnabled = True
        Me.ComboBox619.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox619.Name = "ComboBox619"
        Me.ComboBox619.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox619.TabIndex = 612
        Me.ComboBox619.Tag = ""
        '
        'ComboBox620
        '
        Me.ComboBox620.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox620.FormattingEnabled = True
        Me.ComboBox620.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox620.Name = "ComboBox620"
        Me.ComboBox620.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox620.TabIndex = 600
        Me.ComboBox620.Tag = ""
        '
        'ComboBox621
        '
        Me.ComboBox621.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox621.FormattingEnabled = True
        Me.ComboBox621.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox621.Name = "ComboBox621"
        Me.ComboBox621.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox621.TabIndex = 596
        Me.ComboBox621.Tag = ""
        '
        'ComboBox622
        '
        Me.ComboBox622.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox622.FormattingEnabled = True
        Me.ComboBox622.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox622.Name = "ComboBox622"
        Me.ComboBox622.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox622.TabIndex = 608
        Me.ComboBox622.Tag = ""
        '
        'Label823
        '
        Me.Label823.AutoSize = True
        Me.Label823.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label823.Location = New System.Drawing.Point(550, 56)
        Me.Label823.Name = "Label823"
        Me.Label823.Size = New System.Drawing.Size(29, 12)
        Me.Label823.TabIndex = 611
        Me.Label823.Text = "名称"
        '
        'Label824
        '
        Me.Label824.AutoSize = True
        Me.Label824.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label824.Location = New System.Drawing.Point(148, 58)
        Me.Label824.Name = "Label824"
        Me.Label824.Size = New System.Drawing.Size(29, 12)
        Me.Label824.TabIndex = 599
        Me.Label824.Text = "名称"
        '
        'Label825
        '
        Me.Label825.AutoSize = True
        Me.Label825.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label825.Location = New System.Drawing.Point(148, 30)
        Me.Label825.Name = "Label825"
        Me.Label825.Size = New System.Drawing.Size(29, 12)
        Me.Label825.TabIndex = 597
        Me.Label825.Text = "分類"
        '
        'Label826
        '
        Me.Label826.AutoSize = True
        Me.Label826.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label826.Location = New System.Drawing.Point(550, 28)
        Me.Label826.Name = "Label826"
        Me.Label826.Size = New System.Drawing.Size(29, 12)
        Me.Label826.TabIndex = 609
        Me.Label826.Text = "分類"
        '
        'ComboBox623
        '
        Me.ComboBox623.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox623.FormattingEnabled = True
        Me.ComboBox623.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox623.Name = "ComboBox623"
        Me.ComboBox623.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox623.TabIndex = 610
        Me.ComboBox623.Tag = ""
        '
        'ComboBox624
        '
        Me.ComboBox624.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox624.FormattingEnabled = True
        Me.ComboBox624.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox624.Name = "ComboBox624"
        Me.ComboBox624.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox624.TabIndex = 598
        Me.ComboBox624.Tag = ""
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Label182)
        Me.GroupBox32.Controls.Add(Me.ComboBox167)
        Me.GroupBox32.Controls.Add(Me.Label183)
        Me.GroupBox32.Controls.Add(Me.Label184)
        Me.GroupBox32.Controls.Add(Me.ComboBox168)
        Me.GroupBox32.Controls.Add(Me.Label185)
        Me.GroupBox32.Controls.Add(Me.ComboBox169)
        Me.GroupBox32.Controls.Add(Me.ComboBox170)
        Me.GroupBox32.Controls.Add(Me.ComboBox171)
        Me.GroupBox32.Controls.Add(Me.ComboBox172)
        Me.GroupBox32.Controls.Add(Me.Label186)
        Me.GroupBox32.Controls.Add(Me.Label187)
        Me.GroupBox32.Controls.Add(Me.Label188)
        Me.GroupBox32.Controls.Add(Me.Label189)
        Me.GroupBox32.Controls.Add(Me.ComboBox173)
        Me.GroupBox32.Controls.Add(Me.ComboBox174)
        Me.GroupBox32.Controls.Add(Me.ComboBox175)
        Me.GroupBox32.Controls.Add(Me.ComboBox176)
        Me.GroupBox32.Controls.Add(Me.Label190)
        Me.GroupBox32.Controls.Add(Me.Label191)
        Me.GroupBox32.Controls.Add(Me.Label192)
        Me.GroupBox32.Controls.Add(Me.Label193)
        Me.GroupBox32.Controls.Add(Me.ComboBox177)
        Me.GroupBox32.Controls.Add(Me.ComboBox178)
        Me.GroupBox32.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox32.TabIndex = 235
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label182.Location = New System.Drawing.Point(14, 30)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(29, 12)
        Me.Label182.TabIndex = 593
        Me.Label182.Text = "分類"
        '
        'ComboBox167
        '
        Me.ComboBox167.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox167.FormattingEnabled = True
        Me.ComboBox167.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox167.Name = "ComboBox167"
        Me.ComboBox167.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox167.TabIndex = 604
        Me.ComboBox167.Tag = ""
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label183.Location = New System.Drawing.Point(684, 56)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(29, 12)
        Me.Label183.TabIndex = 615
        Me.Label183.Text = "名称"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label184.Location = New System.Drawing.Point(282, 58)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(29, 12)
        Me.Label184.TabIndex = 603
        Me.Label184.Text = "名称"
        '
        'ComboBox168
        '
        Me.ComboBox168.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox168.FormattingEnabled = True
        Me.ComboBox168.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox168.Name = "ComboBox168"
        Me.ComboBox168.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox168.TabIndex = 592
        Me.ComboBox168.Tag = ""
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label185.Location = New System.Drawing.Point(416, 30)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(29, 12)
        Me.Label185.TabIndex = 605
        Me.Label185.Text = "分類"
        '
        'ComboBox169
        '
        Me.ComboBox169.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox169.FormattingEnabled = True
        Me.ComboBox169.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox169.Name = "ComboBox169"
        Me.ComboBox169.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox169.TabIndex = 614
        Me.ComboBox169.Tag = ""
        '
        'ComboBox170
        '
        Me.ComboBox170.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox170.FormattingEnabled = True
        Me.ComboBox170.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox170.Name = "ComboBox170"
        Me.ComboBox170.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox170.TabIndex = 602
        Me.ComboBox170.Tag = ""
        '
        'ComboBox171
        '
        Me.ComboBox171.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox171.FormattingEnabled = True
        Me.ComboBox171.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox171.Name = "ComboBox171"
        Me.ComboBox171.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox171.TabIndex = 594
        Me.ComboBox171.Tag = ""
        '
        'ComboBox172
        '
        Me.ComboBox172.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox172.FormattingEnabled = True
        Me.ComboBox172.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox172.Name = "ComboBox172"
        Me.ComboBox172.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox172.TabIndex = 606
        Me.ComboBox172.Tag = ""
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label186.Location = New System.Drawing.Point(684, 28)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(29, 12)
        Me.Label186.TabIndex = 613
        Me.Label186.Text = "分類"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label187.Location = New System.Drawing.Point(282, 30)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(29, 12)
        Me.Label187.TabIndex = 601
        Me.Label187.Text = "分類"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label188.Location = New System.Drawing.Point(14, 56)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(29, 12)
        Me.Label188.TabIndex = 595
        Me.Label188.Text = "名称"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label189.Location = New System.Drawing.Point(416, 56)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(29, 12)
        Me.Label189.TabIndex = 607
        Me.Label189.Text = "名称"
        '
        'ComboBox173
        '
        Me.ComboBox173.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox173.FormattingEnabled = True
        Me.ComboBox173.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox173.Name = "ComboBox173"
        Me.ComboBox173.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox173.TabIndex = 612
        Me.ComboBox173.Tag = ""
        '
        'ComboBox174
        '
        Me.ComboBox174.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox174.FormattingEnabled = True
        Me.ComboBox174.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox174.Name = "ComboBox174"
        Me.ComboBox174.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox174.TabIndex = 600
        Me.ComboBox174.Tag = ""
        '
        'ComboBox175
        '
        Me.ComboBox175.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox175.FormattingEnabled = True
        Me.ComboBox175.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox175.Name = "ComboBox175"
        Me.ComboBox175.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox175.TabIndex = 596
        Me.ComboBox175.Tag = ""
        '
        'ComboBox176
        '
        Me.ComboBox176.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox176.FormattingEnabled = True
        Me.ComboBox176.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox176.Name = "ComboBox176"
        Me.ComboBox176.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox176.TabIndex = 608
        Me.ComboBox176.Tag = ""
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label190.Location = New System.Drawing.Point(550, 56)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(29, 12)
        Me.Label190.TabIndex = 611
        Me.Label190.Text = "名称"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label191.Location = New System.Drawing.Point(148, 58)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(29, 12)
        Me.Label191.TabIndex = 599
        Me.Label191.Text = "名称"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label192.Location = New System.Drawing.Point(148, 30)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(29, 12)
        Me.Label192.TabIndex = 597
        Me.Label192.Text = "分類"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label193.Location = New System.Drawing.Point(550, 28)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(29, 12)
        Me.Label193.TabIndex = 609
        Me.Label193.Text = "分類"
        '
        'ComboBox177
        '
        Me.ComboBox177.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox177.FormattingEnabled = True
        Me.ComboBox177.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox177.Name = "ComboBox177"
        Me.ComboBox177.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox177.TabIndex = 610
        Me.ComboBox177.Tag = ""
        '
        'ComboBox178
        '
        Me.ComboBox178.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox178.FormattingEnabled = True
        Me.ComboBox178.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox178.Name = "ComboBox178"
        Me.ComboBox178.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox178.TabIndex = 598
        Me.ComboBox178.Tag = ""
        '
        '認知通所介護
        '
        Me.認知通所介護.Controls.Add(Me.TabControl10)
        Me.認知通所介護.Location = New System.Drawing.Point(4, 22)
        Me.認知通所介護.Name = "認知通所介護"
        Me.認知通所介護.Size = New System.Drawing.Size(928, 456)
        Me.認知通所介護.TabIndex = 10
        Me.認知通所介護.Text = "認知通所介護"
        '
        'TabControl10
        '
        Me.TabControl10.Controls.Add(Me.TabPage15)
        Me.TabControl10.Controls.Add(Me.TabPage16)
        Me.TabControl10.Location = New System.Drawing.Point(8, 10)
        Me.TabControl10.Name = "TabControl10"
        Me.TabControl10.SelectedIndex = 0
        Me.TabControl10.Size = New System.Drawing.Size(914, 405)
        Me.TabControl10.TabIndex = 594
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage15.Controls.Add(Me.GroupBox112)
        Me.TabPage15.Controls.Add(Me.GroupBox65)
        Me.TabPage15.Controls.Add(Me.GroupBox52)
        Me.TabPage15.Controls.Add(Me.GroupBox34)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(906, 379)
        Me.TabPage15.TabIndex = 0
        Me.TabPage15.Text = "介護給付"
        '
        'GroupBox112
        '
        Me.GroupBox112.Controls.Add(Me.Label827)
        Me.GroupBox112.Controls.Add(Me.ComboBox625)
        Me.GroupBox112.Controls.Add(Me.Label828)
        Me.GroupBox112.Controls.Add(Me.Label829)
        Me.GroupBox112.Controls.Add(Me.ComboBox626)
        Me.GroupBox112.Controls.Add(Me.Label830)
        Me.GroupBox112.Controls.Add(Me.ComboBox627)
        Me.GroupBox112.Controls.Add(Me.ComboBox628)
        Me.GroupBox112.Controls.Add(Me.ComboBox629)
        Me.GroupBox112.Controls.Add(Me.ComboBox630)
        Me.GroupBox112.Controls.Add(Me.Label831)
        Me.GroupBox112.Controls.Add(Me.Label832)
        Me.GroupBox112.Controls.Add(Me.Label833)
        Me.GroupBox112.Controls.Add(Me.Label834)
        Me.GroupBox112.Controls.Add(Me.ComboBox631)
        Me.GroupBox112.Controls.Add(Me.ComboBox632)
        Me.GroupBox112.Controls.Add(Me.ComboBox633)
        Me.GroupBox112.Controls.Add(Me.ComboBox634)
        Me.GroupBox112.Controls.Add(Me.Label835)
        Me.GroupBox112.Controls.Add(Me.Label836)
        Me.GroupBox112.Controls.Add(Me.Label837)
        Me.GroupBox112.Controls.Add(Me.Label838)
        Me.GroupBox112.Controls.Add(Me.ComboBox635)
        Me.GroupBox112.Controls.Add(Me.ComboBox636)
        Me.GroupBox112.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox112.Location = New System.Drawing.Point(15, 204)
        Me.GroupBox112.Name = "GroupBox112"
        Me.GroupBox112.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox112.TabIndex = 369
        Me.GroupBox112.TabStop = False
        Me.GroupBox112.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label827
        '
        Me.Label827.AutoSize = True
        Me.Label827.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label827.Location = New System.Drawing.Point(14, 30)
        Me.Label827.Name = "Label827"
        Me.Label827.Size = New System.Drawing.Size(29, 12)
        Me.Label827.TabIndex = 593
        Me.Label827.Text = "分類"
        '
        'ComboBox625
        '
        Me.ComboBox625.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox625.FormattingEnabled = True
        Me.ComboBox625.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox625.Name = "ComboBox625"
        Me.ComboBox625.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox625.TabIndex = 604
        Me.ComboBox625.Tag = ""
        '
        'Label828
        '
        Me.Label828.AutoSize = True
        Me.Label828.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label828.Location = New System.Drawing.Point(684, 56)
        Me.Label828.Name = "Label828"
        Me.Label828.Size = New System.Drawing.Size(29, 12)
        Me.Label828.TabIndex = 615
        Me.Label828.Text = "名称"
        '
        'Label829
        '
        Me.Label829.AutoSize = True
        Me.Label829.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label829.Location = New System.Drawing.Point(282, 58)
        Me.Label829.Name = "Label829"
        Me.Label829.Size = New System.Drawing.Size(29, 12)
        Me.Label829.TabIndex = 603
        Me.Label829.Text = "名称"
        '
        'ComboBox626
        '
        Me.ComboBox626.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox626.FormattingEnabled = True
        Me.ComboBox626.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox626.Name = "ComboBox626"
        Me.ComboBox626.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox626.TabIndex = 592
        Me.ComboBox626.Tag = ""
        '
        'Label830
        '
        Me.Label830.AutoSize = True
        Me.Label830.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label830.Location = New System.Drawing.Point(416, 30)
        Me.Label830.Name = "Label830"
        Me.Label830.Size = New System.Drawing.Size(29, 12)
        Me.Label830.TabIndex = 605
        Me.Label830.Text = "分類"
        '
        'ComboBox627
        '
        Me.ComboBox627.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox627.FormattingEnabled = True
        Me.ComboBox627.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox627.Name = "ComboBox627"
        Me.ComboBox627.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox627.TabIndex = 614
        Me.ComboBox627.Tag = ""
        '
        'ComboBox628
        '
        Me.ComboBox628.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox628.FormattingEnabled = True
        Me.ComboBox628.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox628.Name = "ComboBox628"
        Me.ComboBox628.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox628.TabIndex = 602
        Me.ComboBox628.Tag = ""
        '
        'ComboBox629
        '
        Me.ComboBox629.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox629.FormattingEnabled = True
        Me.ComboBox629.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox629.Name = "ComboBox629"
        Me.ComboBox629.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox629.TabIndex = 594
        Me.ComboBox629.Tag = ""
        '
        'ComboBox630
        '
        Me.ComboBox630.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox630.FormattingEnabled = True
        Me.ComboBox630.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox630.Name = "ComboBox630"
        Me.ComboBox630.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox630.TabIndex = 606
        Me.ComboBox630.Tag = ""
        '
        'Label831
        '
        Me.Label831.AutoSize = True
        Me.Label831.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label831.Location = New System.Drawing.Point(684, 28)
        Me.Label831.Name = "Label831"
        Me.Label831.Size = New System.Drawing.Size(29, 12)
        Me.Label831.TabIndex = 613
        Me.Label831.Text = "分類"
        '
        'Label832
        '
        Me.Label832.AutoSize = True
        Me.Label832.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label832.Location = New System.Drawing.Point(282, 30)
        Me.Label832.Name = "Label832"
        Me.Label832.Size = New System.Drawing.Size(29, 12)
        Me.Label832.TabIndex = 601
        Me.Label832.Text = "分類"
        '
        'Label833
        '
        Me.Label833.AutoSize = True
        Me.Label833.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label833.Location = New System.Drawing.Point(14, 56)
        Me.Label833.Name = "Label833"
        Me.Label833.Size = New System.Drawing.Size(29, 12)
        Me.Label833.TabIndex = 595
        Me.Label833.Text = "名称"
        '
        'Label834
        '
        Me.Label834.AutoSize = True
        Me.Label834.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label834.Location = New System.Drawing.Point(416, 56)
        Me.Label834.Name = "Label834"
        Me.Label834.Size = New System.Drawing.Size(29, 12)
        Me.Label834.TabIndex = 607
        Me.Label834.Text = "名称"
        '
        'ComboBox631
        '
        Me.ComboBox631.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox631.FormattingEnabled = True
        Me.ComboBox631.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox631.Name = "ComboBox631"
        Me.ComboBox631.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox631.TabIndex = 612
        Me.ComboBox631.Tag = ""
        '
        'ComboBox632
        '
        Me.ComboBox632.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox632.FormattingEnabled = True
        Me.ComboBox632.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox632.Name = "ComboBox632"
        Me.ComboBox632.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox632.TabIndex = 600
        Me.ComboBox632.Tag = ""
        '
        'ComboBox633
        '
        Me.ComboBox633.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox633.FormattingEnabled = True
        Me.ComboBox633.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox633.Name = "ComboBox633"
        Me.ComboBox633.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox633.TabIndex = 596
        Me.ComboBox633.Tag = ""
        '
        'ComboBox634
        '
        Me.ComboBox634.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox634.FormattingEnabled = True
        Me.ComboBox634.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox634.Name = "ComboBox634"
        Me.ComboBox634.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox634.TabIndex = 608
        Me.ComboBox634.Tag = ""
        '
        'Label835
        '
        Me.Label835.AutoSize = True
        Me.Label835.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label835.Location = New System.Drawing.Point(550, 56)
        Me.Label835.Name = "Label835"
        Me.Label835.Size = New System.Drawing.Size(29, 12)
        Me.Label835.TabIndex = 611
        Me.Label835.Text = "名称"
        '
        'Label836
        '
        Me.Label836.AutoSize = True
        Me.Label836.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label836.Location = New System.Drawing.Point(148, 58)
        Me.Label836.Name = "Label836"
        Me.Label836.Size = New System.Drawing.Size(29, 12)
        Me.Label836.TabIndex = 599
        Me.Label836.Text = "名称"
        '
        'Label837
        '
        Me.Label837.AutoSize = True
        Me.Label837.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label837.Location = New System.Drawing.Point(148, 30)
        Me.Label837.Name = "Label837"
        Me.Label837.Size = New System.Drawing.Size(29, 12)
        Me.Label837.TabIndex = 597
        Me.Label837.Text = "分類"
        '
        'Label838
        '
        Me.Label838.AutoSize = True
        Me.Label838.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label838.Location = New System.Drawing.Point(550, 28)
        Me.Label838.Name = "Label838"
        Me.Label838.Size = New System.Drawing.Size(29, 12)
        Me.Label838.TabIndex = 609
        Me.Label838.Text = "分類"
        '
        'ComboBox635
        '
        Me.ComboBox635.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox635.FormattingEnabled = True
        Me.ComboBox635.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox635.Name = "ComboBox635"
        Me.ComboBox635.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox635.TabIndex = 610
        Me.ComboBox635.Tag = ""
        '
        'ComboBox636
        '
        Me.ComboBox636.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox636.FormattingEnabled = True
        Me.ComboBox636.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox636.Name = "ComboBox636"
        Me.ComboBox636.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox636.TabIndex = 598
        Me.ComboBox636.Tag = ""
        '
        'GroupBox65
        '
        Me.GroupBox65.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox65.Controls.Add(Me.Label357)
        Me.GroupBox65.Controls.Add(Me.Label358)
        Me.GroupBox65.Controls.Add(Me.RadioButton20)
        Me.GroupBox65.Controls.Add(Me.RadioButton21)
        Me.GroupBox65.Location = New System.Drawing.Point(15, 314)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(860, 59)
        Me.GroupBox65.TabIndex = 368
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "提供時間区切りの扱い"
        '
        'Label357
        '
        Me.Label357.AutoSize = True
        Me.Label357.Location = New System.Drawing.Point(370, 27)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(311, 12)
        Me.Label357.TabIndex = 360
        Me.Label357.Text = "サービス提供時間の指定の際、区切り時間の扱いを切替えます。"
        '
        'Label358
        '
        Me.Label358.AutoSize = True
        Me.Label358.Location = New System.Drawing.Point(191, 27)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(167, 12)
        Me.Label358.TabIndex = 359
        Me.Label358.Text = "例）　９：００ ～ １０：００ → ５９分"
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(97, 23)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton20.TabIndex = 2
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Tag = "時間区切り_72_未満_以上,varchar,16,2.以上"
        Me.RadioButton20.Text = "以上"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(26, 23)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton21.TabIndex = 1
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Tag = "時間区切り_72_未満_以上,varchar,16,1.未満"
        Me.RadioButton21.Text = "未満"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox52.Controls.Add(Me.Label194)
        Me.GroupBox52.Controls.Add(Me.CheckBox27)
        Me.GroupBox52.Controls.Add(Me.Label195)
        Me.GroupBox52.Controls.Add(Me.CheckBox37)
        Me.GroupBox52.Controls.Add(Me.CheckBox28)
        Me.GroupBox52.Controls.Add(Me.CheckBox29)
        Me.GroupBox52.Controls.Add(Me.CheckBox38)
        Me.GroupBox52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox52.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox52.TabIndex = 237
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "サービス詳細の初期値"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.BackColor = System.Drawing.Color.Transparent
        Me.Label194.ForeColor = System.Drawing.Color.Green
        Me.Label194.Location = New System.Drawing.Point(506, 44)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(71, 12)
        Me.Label194.TabIndex = 409
        Me.Label194.Text = "（月2回限度）"
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox27.Location = New System.Drawing.Point(185, 24)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(180, 16)
        Me.CheckBox27.TabIndex = 410
        Me.CheckBox27.Tag = "通所_72_若年性認知症利用者受入加算,varchar,16,2.あり"
        Me.CheckBox27.Text = "若年性認知症利用者受入加算"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.BackColor = System.Drawing.Color.Transparent
        Me.Label195.ForeColor = System.Drawing.Color.Green
        Me.Label195.Location = New System.Drawing.Point(506, 25)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(71, 12)
        Me.Label195.TabIndex = 408
        Me.Label195.Text = "（月2回限度）"
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(24, 43)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox37.TabIndex = 1
        Me.CheckBox37.Tag = "通所_72_機能訓練,varchar,16,2.あり"
        Me.CheckBox37.Text = "個別機能訓練加算"
    End Sub

End Class
