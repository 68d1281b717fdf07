Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart17()
        '
        'Label147
        '
        Me.Label147.Size = New System.Drawing.Size(29, 12)
        Me.Label147.TabIndex = 603
        Me.Label147.Text = "名称"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label148.Location = New System.Drawing.Point(684, 56)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(29, 12)
        Me.Label148.TabIndex = 615
        Me.Label148.Text = "名称"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label149.Location = New System.Drawing.Point(416, 30)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(29, 12)
        Me.Label149.TabIndex = 605
        Me.Label149.Text = "分類"
        '
        'ComboBox132
        '
        Me.ComboBox132.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox132.FormattingEnabled = True
        Me.ComboBox132.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox132.Name = "ComboBox132"
        Me.ComboBox132.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox132.TabIndex = 592
        Me.ComboBox132.Tag = ""
        '
        'ComboBox133
        '
        Me.ComboBox133.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox133.FormattingEnabled = True
        Me.ComboBox133.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox133.Name = "ComboBox133"
        Me.ComboBox133.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox133.TabIndex = 602
        Me.ComboBox133.Tag = ""
        '
        'ComboBox134
        '
        Me.ComboBox134.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox134.FormattingEnabled = True
        Me.ComboBox134.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox134.Name = "ComboBox134"
        Me.ComboBox134.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox134.TabIndex = 614
        Me.ComboBox134.Tag = ""
        '
        'ComboBox135
        '
        Me.ComboBox135.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox135.FormattingEnabled = True
        Me.ComboBox135.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox135.Name = "ComboBox135"
        Me.ComboBox135.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox135.TabIndex = 606
        Me.ComboBox135.Tag = ""
        '
        'ComboBox136
        '
        Me.ComboBox136.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox136.FormattingEnabled = True
        Me.ComboBox136.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox136.Name = "ComboBox136"
        Me.ComboBox136.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox136.TabIndex = 594
        Me.ComboBox136.Tag = ""
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label150.Location = New System.Drawing.Point(282, 30)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(29, 12)
        Me.Label150.TabIndex = 601
        Me.Label150.Text = "分類"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label151.Location = New System.Drawing.Point(684, 28)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(29, 12)
        Me.Label151.TabIndex = 613
        Me.Label151.Text = "分類"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label152.Location = New System.Drawing.Point(416, 56)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(29, 12)
        Me.Label152.TabIndex = 607
        Me.Label152.Text = "名称"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label153.Location = New System.Drawing.Point(14, 56)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(29, 12)
        Me.Label153.TabIndex = 595
        Me.Label153.Text = "名称"
        '
        'ComboBox137
        '
        Me.ComboBox137.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox137.FormattingEnabled = True
        Me.ComboBox137.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox137.Name = "ComboBox137"
        Me.ComboBox137.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox137.TabIndex = 600
        Me.ComboBox137.Tag = ""
        '
        'ComboBox138
        '
        Me.ComboBox138.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox138.FormattingEnabled = True
        Me.ComboBox138.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox138.Name = "ComboBox138"
        Me.ComboBox138.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox138.TabIndex = 612
        Me.ComboBox138.Tag = ""
        '
        'ComboBox139
        '
        Me.ComboBox139.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox139.FormattingEnabled = True
        Me.ComboBox139.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox139.Name = "ComboBox139"
        Me.ComboBox139.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox139.TabIndex = 608
        Me.ComboBox139.Tag = ""
        '
        'ComboBox140
        '
        Me.ComboBox140.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox140.FormattingEnabled = True
        Me.ComboBox140.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox140.Name = "ComboBox140"
        Me.ComboBox140.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox140.TabIndex = 596
        Me.ComboBox140.Tag = ""
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label154.Location = New System.Drawing.Point(148, 58)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(29, 12)
        Me.Label154.TabIndex = 599
        Me.Label154.Text = "名称"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label155.Location = New System.Drawing.Point(550, 56)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(29, 12)
        Me.Label155.TabIndex = 611
        Me.Label155.Text = "名称"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label156.Location = New System.Drawing.Point(550, 28)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(29, 12)
        Me.Label156.TabIndex = 609
        Me.Label156.Text = "分類"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label157.Location = New System.Drawing.Point(148, 30)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(29, 12)
        Me.Label157.TabIndex = 597
        Me.Label157.Text = "分類"
        '
        'ComboBox141
        '
        Me.ComboBox141.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox141.FormattingEnabled = True
        Me.ComboBox141.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox141.Name = "ComboBox141"
        Me.ComboBox141.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox141.TabIndex = 598
        Me.ComboBox141.Tag = ""
        '
        'ComboBox142
        '
        Me.ComboBox142.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox142.FormattingEnabled = True
        Me.ComboBox142.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox142.Name = "ComboBox142"
        Me.ComboBox142.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox142.TabIndex = 610
        Me.ComboBox142.Tag = ""
        '
        '福祉用具貸与
        '
        Me.福祉用具貸与.Controls.Add(Me.TabControl8)
        Me.福祉用具貸与.Location = New System.Drawing.Point(4, 22)
        Me.福祉用具貸与.Name = "福祉用具貸与"
        Me.福祉用具貸与.Size = New System.Drawing.Size(928, 456)
        Me.福祉用具貸与.TabIndex = 8
        Me.福祉用具貸与.Text = "福祉用具貸与"
        '
        'TabControl8
        '
        Me.TabControl8.Controls.Add(Me.TabPage11)
        Me.TabControl8.Controls.Add(Me.TabPage12)
        Me.TabControl8.Location = New System.Drawing.Point(8, 10)
        Me.TabControl8.Name = "TabControl8"
        Me.TabControl8.SelectedIndex = 0
        Me.TabControl8.Size = New System.Drawing.Size(914, 405)
        Me.TabControl8.TabIndex = 594
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage11.Controls.Add(Me.GroupBox109)
        Me.TabPage11.Controls.Add(Me.GroupBox30)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(906, 379)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "介護給付"
        '
        'GroupBox109
        '
        Me.GroupBox109.Controls.Add(Me.Label791)
        Me.GroupBox109.Controls.Add(Me.ComboBox589)
        Me.GroupBox109.Controls.Add(Me.Label792)
        Me.GroupBox109.Controls.Add(Me.Label793)
        Me.GroupBox109.Controls.Add(Me.ComboBox590)
        Me.GroupBox109.Controls.Add(Me.Label794)
        Me.GroupBox109.Controls.Add(Me.ComboBox591)
        Me.GroupBox109.Controls.Add(Me.ComboBox592)
        Me.GroupBox109.Controls.Add(Me.ComboBox593)
        Me.GroupBox109.Controls.Add(Me.ComboBox594)
        Me.GroupBox109.Controls.Add(Me.Label795)
        Me.GroupBox109.Controls.Add(Me.Label796)
        Me.GroupBox109.Controls.Add(Me.Label797)
        Me.GroupBox109.Controls.Add(Me.Label798)
        Me.GroupBox109.Controls.Add(Me.ComboBox595)
        Me.GroupBox109.Controls.Add(Me.ComboBox596)
        Me.GroupBox109.Controls.Add(Me.ComboBox597)
        Me.GroupBox109.Controls.Add(Me.ComboBox598)
        Me.GroupBox109.Controls.Add(Me.Label799)
        Me.GroupBox109.Controls.Add(Me.Label800)
        Me.GroupBox109.Controls.Add(Me.Label801)
        Me.GroupBox109.Controls.Add(Me.Label802)
        Me.GroupBox109.Controls.Add(Me.ComboBox599)
        Me.GroupBox109.Controls.Add(Me.ComboBox600)
        Me.GroupBox109.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox109.Location = New System.Drawing.Point(15, 105)
        Me.GroupBox109.Name = "GroupBox109"
        Me.GroupBox109.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox109.TabIndex = 236
        Me.GroupBox109.TabStop = False
        Me.GroupBox109.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label791
        '
        Me.Label791.AutoSize = True
        Me.Label791.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label791.Location = New System.Drawing.Point(14, 30)
        Me.Label791.Name = "Label791"
        Me.Label791.Size = New System.Drawing.Size(29, 12)
        Me.Label791.TabIndex = 593
        Me.Label791.Text = "分類"
        '
        'ComboBox589
        '
        Me.ComboBox589.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox589.FormattingEnabled = True
        Me.ComboBox589.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox589.Name = "ComboBox589"
        Me.ComboBox589.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox589.TabIndex = 604
        Me.ComboBox589.Tag = ""
        '
        'Label792
        '
        Me.Label792.AutoSize = True
        Me.Label792.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label792.Location = New System.Drawing.Point(684, 56)
        Me.Label792.Name = "Label792"
        Me.Label792.Size = New System.Drawing.Size(29, 12)
        Me.Label792.TabIndex = 615
        Me.Label792.Text = "名称"
        '
        'Label793
        '
        Me.Label793.AutoSize = True
        Me.Label793.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label793.Location = New System.Drawing.Point(282, 58)
        Me.Label793.Name = "Label793"
        Me.Label793.Size = New System.Drawing.Size(29, 12)
        Me.Label793.TabIndex = 603
        Me.Label793.Text = "名称"
        '
        'ComboBox590
        '
        Me.ComboBox590.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox590.FormattingEnabled = True
        Me.ComboBox590.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox590.Name = "ComboBox590"
        Me.ComboBox590.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox590.TabIndex = 592
        Me.ComboBox590.Tag = ""
        '
        'Label794
        '
        Me.Label794.AutoSize = True
        Me.Label794.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label794.Location = New System.Drawing.Point(416, 30)
        Me.Label794.Name = "Label794"
        Me.Label794.Size = New System.Drawing.Size(29, 12)
        Me.Label794.TabIndex = 605
        Me.Label794.Text = "分類"
        '
        'ComboBox591
        '
        Me.ComboBox591.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox591.FormattingEnabled = True
        Me.ComboBox591.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox591.Name = "ComboBox591"
        Me.ComboBox591.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox591.TabIndex = 614
        Me.ComboBox591.Tag = ""
        '
        'ComboBox592
        '
        Me.ComboBox592.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox592.FormattingEnabled = True
        Me.ComboBox592.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox592.Name = "ComboBox592"
        Me.ComboBox592.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox592.TabIndex = 602
        Me.ComboBox592.Tag = ""
        '
        'ComboBox593
        '
        Me.ComboBox593.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox593.FormattingEnabled = True
        Me.ComboBox593.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox593.Name = "ComboBox593"
        Me.ComboBox593.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox593.TabIndex = 594
        Me.ComboBox593.Tag = ""
        '
        'ComboBox594
        '
        Me.ComboBox594.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox594.FormattingEnabled = True
        Me.ComboBox594.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox594.Name = "ComboBox594"
        Me.ComboBox594.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox594.TabIndex = 606
        Me.ComboBox594.Tag = ""
        '
        'Label795
        '
        Me.Label795.AutoSize = True
        Me.Label795.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label795.Location = New System.Drawing.Point(684, 28)
        Me.Label795.Name = "Label795"
        Me.Label795.Size = New System.Drawing.Size(29, 12)
        Me.Label795.TabIndex = 613
        Me.Label795.Text = "分類"
        '
        'Label796
        '
        Me.Label796.AutoSize = True
        Me.Label796.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label796.Location = New System.Drawing.Point(282, 30)
        Me.Label796.Name = "Label796"
        Me.Label796.Size = New System.Drawing.Size(29, 12)
        Me.Label796.TabIndex = 601
        Me.Label796.Text = "分類"
        '
        'Label797
        '
        Me.Label797.AutoSize = True
        Me.Label797.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label797.Location = New System.Drawing.Point(14, 56)
        Me.Label797.Name = "Label797"
        Me.Label797.Size = New System.Drawing.Size(29, 12)
        Me.Label797.TabIndex = 595
        Me.Label797.Text = "名称"
        '
        'Label798
        '
        Me.Label798.AutoSize = True
        Me.Label798.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label798.Location = New System.Drawing.Point(416, 56)
        Me.Label798.Name = "Label798"
        Me.Label798.Size = New System.Drawing.Size(29, 12)
        Me.Label798.TabIndex = 607
        Me.Label798.Text = "名称"
        '
        'ComboBox595
        '
        Me.ComboBox595.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox595.FormattingEnabled = True
        Me.ComboBox595.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox595.Name = "ComboBox595"
        Me.ComboBox595.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox595.TabIndex = 612
        Me.ComboBox595.Tag = ""
        '
        'ComboBox596
        '
        Me.ComboBox596.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox596.FormattingEnabled = True
        Me.ComboBox596.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox596.Name = "ComboBox596"
        Me.ComboBox596.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox596.TabIndex = 600
        Me.ComboBox596.Tag = ""
        '
        'ComboBox597
        '
        Me.ComboBox597.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox597.FormattingEnabled = True
        Me.ComboBox597.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox597.Name = "ComboBox597"
        Me.ComboBox597.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox597.TabIndex = 596
        Me.ComboBox597.Tag = ""
        '
        'ComboBox598
        '
        Me.ComboBox598.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox598.FormattingEnabled = True
        Me.ComboBox598.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox598.Name = "ComboBox598"
        Me.ComboBox598.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox598.TabIndex = 608
        Me.ComboBox598.Tag = ""
        '
        'Label799
        '
        Me.Label799.AutoSize = True
        Me.Label799.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label799.Location = New System.Drawing.Point(550, 56)
        Me.Label799.Name = "Label799"
        Me.Label799.Size = New System.Drawing.Size(29, 12)
        Me.Label799.TabIndex = 611
        Me.Label799.Text = "名称"
        '
        'Label800
        '
        Me.Label800.AutoSize = True
        Me.Label800.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label800.Location = New System.Drawing.Point(148, 58)
        Me.Label800.Name = "Label800"
        Me.Label800.Size = New System.Drawing.Size(29, 12)
        Me.Label800.TabIndex = 599
        Me.Label800.Text = "名称"
        '
        'Label801
        '
        Me.Label801.AutoSize = True
        Me.Label801.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label801.Location = New System.Drawing.Point(148, 30)
        Me.Label801.Name = "Label801"
        Me.Label801.Size = New System.Drawing.Size(29, 12)
        Me.Label801.TabIndex = 597
        Me.Label801.Text = "分類"
        '
        'Label802
        '
        Me.Label802.AutoSize = True
        Me.Label802.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label802.Location = New System.Drawing.Point(550, 28)
        Me.Label802.Name = "Label802"
        Me.Label802.Size = New System.Drawing.Size(29, 12)
        Me.Label802.TabIndex = 609
        Me.Label802.Text = "分類"
        '
        'ComboBox599
        '
        Me.ComboBox599.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox599.FormattingEnabled = True
        Me.ComboBox599.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox599.Name = "ComboBox599"
        Me.ComboBox599.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox599.TabIndex = 610
        Me.ComboBox599.Tag = ""
        '
        'ComboBox600
        '
        Me.ComboBox600.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox600.FormattingEnabled = True
        Me.ComboBox600.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox600.Name = "ComboBox600"
        Me.ComboBox600.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox600.TabIndex = 598
        Me.ComboBox600.Tag = ""
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label158)
        Me.GroupBox30.Controls.Add(Me.ComboBox143)
        Me.GroupBox30.Controls.Add(Me.Label159)
        Me.GroupBox30.Controls.Add(Me.Label160)
        Me.GroupBox30.Controls.Add(Me.ComboBox144)
        Me.GroupBox30.Controls.Add(Me.Label161)
        Me.GroupBox30.Controls.Add(Me.ComboBox145)
        Me.GroupBox30.Controls.Add(Me.ComboBox146)
        Me.GroupBox30.Controls.Add(Me.ComboBox147)
        Me.GroupBox30.Controls.Add(Me.ComboBox148)
        Me.GroupBox30.Controls.Add(Me.Label162)
        Me.GroupBox30.Controls.Add(Me.Label163)
        Me.GroupBox30.Controls.Add(Me.Label164)
        Me.GroupBox30.Controls.Add(Me.Label165)
        Me.GroupBox30.Controls.Add(Me.ComboBox149)
        Me.GroupBox30.Controls.Add(Me.ComboBox150)
        Me.GroupBox30.Controls.Add(Me.ComboBox151)
        Me.GroupBox30.Controls.Add(Me.ComboBox152)
        Me.GroupBox30.Controls.Add(Me.Label166)
        Me.GroupBox30.Controls.Add(Me.Label167)
        Me.GroupBox30.Controls.Add(Me.Label168)
        Me.GroupBox30.Controls.Add(Me.Label169)
        Me.GroupBox30.Controls.Add(Me.ComboBox153)
        Me.GroupBox30.Controls.Add(Me.ComboBox154)
        Me.GroupBox30.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox30.TabIndex = 235
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label158.Location = New System.Drawing.Point(14, 30)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(29, 12)
        Me.Label158.TabIndex = 593
        Me.Label158.Text = "分類"
        '
        'ComboBox143
        '
        Me.ComboBox143.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox143.FormattingEnabled = True
        Me.ComboBox143.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox143.Name = "ComboBox143"
        Me.ComboBox143.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox143.TabIndex = 604
        Me.ComboBox143.Tag = ""
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label159.Location = New System.Drawing.Point(684, 56)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(29, 12)
        Me.Label159.TabIndex = 615
        Me.Label159.Text = "名称"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label160.Location = New System.Drawing.Point(282, 58)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(29, 12)
        Me.Label160.TabIndex = 603
        Me.Label160.Text = "名称"
        '
        'ComboBox144
        '
        Me.ComboBox144.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox144.FormattingEnabled = True
        Me.ComboBox144.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox144.Name = "ComboBox144"
        Me.ComboBox144.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox144.TabIndex = 592
        Me.ComboBox144.Tag = ""
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label161.Location = New System.Drawing.Point(416, 30)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(29, 12)
        Me.Label161.TabIndex = 605
        Me.Label161.Text = "分類"
        '
        'ComboBox145
        '
        Me.ComboBox145.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox145.FormattingEnabled = True
        Me.ComboBox145.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox145.Name = "ComboBox145"
        Me.ComboBox145.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox145.TabIndex = 614
        Me.ComboBox145.Tag = ""
        '
        'ComboBox146
        '
        Me.ComboBox146.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox146.FormattingEnabled = True
        Me.ComboBox146.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox146.Name = "ComboBox146"
        Me.ComboBox146.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox146.TabIndex = 602
        Me.ComboBox146.Tag = ""
        '
        'ComboBox147
        '
        Me.ComboBox147.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox147.FormattingEnabled = True
        Me.ComboBox147.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox147.Name = "ComboBox147"
        Me.ComboBox147.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox147.TabIndex = 594
        Me.ComboBox147.Tag = ""
        '
        'ComboBox148
        '
        Me.ComboBox148.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox148.FormattingEnabled = True
        Me.ComboBox148.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox148.Name = "ComboBox148"
        Me.ComboBox148.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox148.TabIndex = 606
        Me.ComboBox148.Tag = ""
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label162.Location = New System.Drawing.Point(684, 28)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(29, 12)
        Me.Label162.TabIndex = 613
        Me.Label162.Text = "分類"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label163.Location = New System.Drawing.Point(282, 30)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(29, 12)
        Me.Label163.TabIndex = 601
        Me.Label163.Text = "分類"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label164.Location = New System.Drawing.Point(14, 56)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(29, 12)
        Me.Label164.TabIndex = 595
        Me.Label164.Text = "名称"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label165.Location = New System.Drawing.Point(416, 56)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(29, 12)
        Me.Label165.TabIndex = 607
        Me.Label165.Text = "名称"
        '
        'ComboBox149
        '
        Me.ComboBox149.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox149.FormattingEnabled = True
        Me.ComboBox149.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox149.Name = "ComboBox149"
        Me.ComboBox149.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox149.TabIndex = 612
        Me.ComboBox149.Tag = ""
        '
        'ComboBox150
        '
        Me.ComboBox150.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox150.FormattingEnabled = True
        Me.ComboBox150.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox150.Name = "ComboBox150"
        Me.ComboBox150.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox150.TabIndex = 600
        Me.ComboBox150.Tag = ""
        '
        'ComboBox151
        '
        Me.ComboBox151.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox151.FormattingEnabled = True
        Me.ComboBox151.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox151.Name = "ComboBox151"
        Me.ComboBox151.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox151.TabIndex = 596
        Me.ComboBox151.Tag = ""
        '
        'ComboBox152
        '
        Me.ComboBox152.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox152.FormattingEnabled = True
        Me.ComboBox152.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox152.Name = "ComboBox152"
        Me.ComboBox152.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox152.TabIndex = 608
        Me.ComboBox152.Tag = ""
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label166.Location = New System.Drawing.Point(550, 56)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(29, 12)
        Me.Label166.TabIndex = 611
        Me.Label166.Text = "名称"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label167.Location = New System.Drawing.Point(148, 58)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(29, 12)
        Me.Label167.TabIndex = 599
        Me.Label167.Text = "名称"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label168.Location = New System.Drawing.Point(148, 30)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(29, 12)
        Me.Label168.TabIndex = 597
        Me.Label168.Text = "分類"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label169.Location = New System.Drawing.Point(550, 28)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(29, 12)
        Me.Label169.TabIndex = 609
        Me.Label169.Text = "分類"
        '
        'ComboBox153
        '
        Me.ComboBox153.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox153.FormattingEnabled = True
        Me.ComboBox153.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox153.Name = "ComboBox153"
        Me.ComboBox153.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox153.TabIndex = 610
        Me.ComboBox153.Tag = ""
        '
        'ComboBox154
        '
        Me.ComboBox154.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox154.FormattingEnabled = True
        Me.ComboBox154.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox154.Name = "ComboBox154"
        Me.ComboBox154.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox154.TabIndex = 598
        Me.ComboBox154.Tag = ""
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage12.Controls.Add(Me.GroupBox110)
        Me.TabPage12.Controls.Add(Me.GroupBox31)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(906, 379)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "予防給付"
        '
        'GroupBox110
        '
        Me.GroupBox110.Controls.Add(Me.Label803)
        Me.GroupBox110.Controls.Add(Me.ComboBox601)
        Me.GroupBox110.Controls.Add(Me.Label804)
        Me.GroupBox110.Controls.Add(Me.Label805)
        Me.GroupBox110.Controls.Add(Me.Label806)
        Me.GroupBox110.Controls.Add(Me.ComboBox602)
        Me.GroupBox110.Controls.Add(Me.ComboBox603)
        Me.GroupBox110.Controls.Add(Me.ComboBox604)
        Me.GroupBox110.Controls.Add(Me.ComboBox605)
        Me.GroupBox110.Controls.Add(Me.ComboBox606)
        Me.GroupBox110.Controls.Add(Me.Label807)
        Me.GroupBox110.Controls.Add(Me.Label808)
        Me.GroupBox110.Controls.Add(Me.Label809)
        Me.GroupBox110.Controls.Add(Me.Label810)
        Me.GroupBox110.Controls.Add(Me.ComboBox607)
        Me.GroupBox110.Controls.Add(Me.ComboBox608)
        Me.GroupBox110.Controls.Add(Me.ComboBox609)
        Me.GroupBox110.Controls.Add(Me.ComboBox610)
        Me.GroupBox110.Controls.Add(Me.Label811)
        Me.GroupBox110.Controls.Add(Me.Label812)
        Me.GroupBox110.Controls.Add(Me.Label813)
        Me.GroupBox110.Controls.Add(Me.Label814)
        Me.GroupBox110.Controls.Add(Me.ComboBox611)
        Me.GroupBox110.Controls.Add(Me.ComboBox612)
        Me.GroupBox110.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox110.Location = New System.Drawing.Point(15, 105)
        Me.GroupBox110.Name = "GroupBox110"
        Me.GroupBox110.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox110.TabIndex = 617
        Me.GroupBox110.TabStop = False
        Me.GroupBox110.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label803
        '
        Me.Label803.AutoSize = True
        Me.Label803.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label803.Location = New System.Drawing.Point(14, 30)
        Me.Label803.Name = "Label803"
        Me.Label803.Size = New System.Drawing.Size(29, 12)
        Me.Label803.TabIndex = 593
        Me.Label803.Text = "分類"
        '
        'ComboBox601
        '
        Me.ComboBox601.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox601.FormattingEnabled = True
        Me.ComboBox601.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox601.Name = "ComboBox601"
        Me.ComboBox601.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox601.TabIndex = 604
        Me.ComboBox601.Tag = ""
        '
        'Label804
        '
        Me.Label804.AutoSize = True
        Me.Label804.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label804.Location = New System.Drawing.Point(282, 58)
        Me.Label804.Name = "Label804"
        Me.Label804.Size = New System.Drawing.Size(29, 12)
        Me.Label804.TabIndex = 603
        Me.Label804.Text = "名称"
        '
        'Label805
        '
        Me.Label805.AutoSize = True
        Me.Label805.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label805.Location = New System.Drawing.Point(684, 56)
        Me.Label805.Name = "Label805"
        Me.Label805.Size = New System.Drawing.Size(29, 12)
        Me.Label805.TabIndex = 615
        Me.Label805.Text = "名称"
        '
        'Label806
        '
        Me.Label806.AutoSize = True
        Me.Label806.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label806.Location = New System.Drawing.Point(416, 30)
        Me.Label806.Name = "Label806"
        Me.Label806.Size = New System.Drawing.Size(29, 12)
        Me.Label806.TabIndex = 605
        Me.Label806.Text = "分類"
        '
        'ComboBox602
        '
        Me.ComboBox602.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox602.FormattingEnabled = True
        Me.ComboBox602.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox602.Name = "ComboBox602"
        Me.ComboBox602.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox602.TabIndex = 592
        Me.ComboBox602.Tag = ""
        '
        'ComboBox603
        '
        Me.ComboBox603.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox603.FormattingEnabled = True
        Me.ComboBox603.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox603.Name = "ComboBox603"
        Me.ComboBox603.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox603.TabIndex = 602
        Me.ComboBox603.Tag = ""
        '
        'ComboBox604
        '
        Me.ComboBox604.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox604.FormattingEnabled = True
        Me.ComboBox604.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox604.Name = "ComboBox604"
        Me.ComboBox604.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox604.TabIndex = 614
        Me.ComboBox604.Tag = ""
        '
        'ComboBox605
        '
        Me.ComboBox605.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox605.FormattingEnabled = True
        Me.ComboBox605.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox605.Name = "ComboBox605"
        Me.ComboBox605.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox605.TabIndex = 606
        Me.ComboBox605.Tag = ""
        '
        'ComboBox606
        '
        Me.ComboBox606.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox606.FormattingEnabled = True
        Me.ComboBox606.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox606.Name = "ComboBox606"
        Me.ComboBox606.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox606.TabIndex = 594
        Me.ComboBox606.Tag = ""
        '
        'Label807
        '
        Me.Label807.AutoSize = True
        Me.Label807.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label807.Location = New System.Drawing.Point(282, 30)
        Me.Label807.Name = "Label807"
        Me.Label807.Size = New System.Drawing.Size(29, 12)
        Me.Label807.TabIndex = 601
        Me.Label807.Text = "分類"
        '
        'Label808
        '
        Me.Label808.AutoSize = True
        Me.Label808.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label808.Location = New System.Drawing.Point(684, 28)
        Me.Label808.Name = "Label808"
        Me.Label808.Size = New System.Drawing.Size(29, 12)
        Me.Label808.TabIndex = 613
        Me.Label808.Text = "分類"
        '
        'Label809
        '
        Me.Label809.AutoSize = True
        Me.Label809.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label809.Location = New System.Drawing.Point(416, 56)
        Me.Label809.Name = "Label809"
        Me.Label809.Size = New System.Drawing.Size(29, 12)
        Me.Label809.TabIndex = 607
        Me.Label809.Text = "名称"
        '
        'Label810
        '
        Me.Label810.AutoSize = True
        Me.Label810.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label810.Location = New System.Drawing.Point(14, 56)
        Me.Label810.Name = "Label810"
        Me.Label810.Size = New System.Drawing.Size(29, 12)
        Me.Label810.TabIndex = 595
        Me.Label810.Text = "名称"
        '
        'ComboBox607
        '
        Me.ComboBox607.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox607.FormattingEnabled = True
        Me.ComboBox607.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox607.Name = "ComboBox607"
        Me.ComboBox607.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox607.TabIndex = 600
        Me.ComboBox607.Tag = ""
        '
        'ComboBox608
        '
        Me.ComboBox608.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox608.FormattingEnabled = True
        Me.ComboBox608.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox608.Name = "ComboBox608"
        Me.ComboBox608.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox608.TabIndex = 612
        Me.ComboBox608.Tag = ""
        '
        'ComboBox609
        '
        Me.ComboBox609.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox609.FormattingEnabled = True
        Me.ComboBox609.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox609.Name = "ComboBox609"
        Me.ComboBox609.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox609.TabIndex = 608
        Me.ComboBox609.Tag = ""
        '
        'ComboBox610
        '
        Me.ComboBox610.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox610.FormattingEnabled = True
        Me.ComboBox610.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox610.Name = "ComboBox610"
        Me.ComboBox610.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox610.TabIndex = 596
        Me.ComboBox610.Tag = ""
        '
        'Label811
        '
        Me.Label811.AutoSize = True
        Me.Label811.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label811.Location = New System.Drawing.Point(148, 58)
        Me.Label811.Name = "Label811"
        Me.Label811.Size = New System.Drawing.Size(29, 12)
        Me.Label811.TabIndex = 599
        Me.Label811.Text = "名称"
        '
        'Label812
        '
        Me.Label812.AutoSize = True
        Me.Label812.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label812.Location = New System.Drawing.Point(550, 56)
        Me.Label812.Name = "Label812"
        Me.Label812.Size = New System.Drawing.Size(29, 12)
        Me.Label812.TabIndex = 611
        Me.Label812.Text = "名称"
        '
        'Label813
        '
        Me.Label813.AutoSize = True
        Me.Label813.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label813.Location = New System.Drawing.Point(550, 28)
        Me.Label813.Name = "Label813"
        Me.Label813.Size = New System.Drawing.Size(29, 12)
        Me.Label813.TabIndex = 609
        Me.Label813.Text = "分類"
        '
        'Label814
        '
        Me.Label814.AutoSize = True
        Me.Label814.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label814.Location = New System.Drawing.Point(148, 30)
        Me.Label814.Name = "Label814"
        Me.Label814.Size = New System.Drawing.Size(29, 12)
        Me.Label814.TabIndex = 597
        Me.Label814.Text = "分類"
        '
        'ComboBox611
        '
        Me.ComboBox611.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox611.FormattingEnabled = True
        Me.ComboBox611.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox611.Name = "ComboBox611"
        Me.ComboBox611.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox611.TabIndex = 598
        Me.ComboBox611.Tag = ""
        '
        'ComboBox612
        '
        Me.ComboBox612.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox612.FormattingEnabled = True
        Me.ComboBox612.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox612.Name = "ComboBox612"
        Me.ComboBox612.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox612.TabIndex = 610
        Me.ComboBox612.Tag = ""
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Label170)
        Me.GroupBox31.Controls.Add(Me.ComboBox155)
        Me.GroupBox31.Controls.Add(Me.Label171)
        Me.GroupBox31.Controls.Add(Me.Label172)
        Me.GroupBox31.Controls.Add(Me.Label173)
        Me.GroupBox31.Controls.Add(Me.ComboBox156)
        Me.GroupBox31.Controls.Add(Me.ComboBox157)
        Me.GroupBox31.Controls.Add(Me.ComboBox158)
        Me.GroupBox31.Controls.Add(Me.ComboBox159)
        Me.GroupBox31.Controls.Add(Me.ComboBox160)
        Me.GroupBox31.Controls.Add(Me.Label174)
        Me.GroupBox31.Controls.Add(Me.Label175)
        Me.GroupBox31.Controls.Add(Me.Label176)
        Me.GroupBox31.Controls.Add(Me.Label177)
        Me.GroupBox31.Controls.Add(Me.ComboBox161)
        Me.GroupBox31.Controls.Add(Me.ComboBox162)
        Me.GroupBox31.Controls.Add(Me.ComboBox163)
        Me.GroupBox31.Controls.Add(Me.ComboBox164)
        Me.GroupBox31.Controls.Add(Me.Label178)
        Me.GroupBox31.Controls.Add(Me.Label179)
        Me.GroupBox31.Controls.Add(Me.Label180)
        Me.GroupBox31.Controls.Add(Me.Label181)
        Me.GroupBox31.Controls.Add(Me.ComboBox165)
        Me.GroupBox31.Controls.Add(Me.ComboBox166)
        Me.GroupBox31.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox31.TabIndex = 616
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label170.Location = New System.Drawing.Point(14, 30)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(29, 12)
        Me.Label170.TabIndex = 593
        Me.Label170.Text = "分類"
        '
        'ComboBox155
        '
        Me.ComboBox155.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox155.FormattingEnabled = True
        Me.ComboBox155.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox155.Name = "ComboBox155"
        Me.ComboBox155.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox155.TabIndex = 604
        Me.ComboBox155.Tag = ""
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label171.Location = New System.Drawing.Point(282, 58)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(29, 12)
        Me.Label171.TabIndex = 603
        Me.Label171.Text = "名称"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label172.Location = New System.Drawing.Point(684, 56)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(29, 12)
        Me.Label172.TabIndex = 615
        Me.Label172.Text = "名称"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label173.Location = New System.Drawing.Point(416, 30)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(29, 12)
        Me.Label173.TabIndex = 605
        Me.Label173.Text = "分類"
        '
        'ComboBox156
        '
        Me.ComboBox156.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox156.FormattingEnabled = True
        Me.ComboBox156.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox156.Name = "ComboBox156"
        Me.ComboBox156.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox156.TabIndex = 592
        Me.ComboBox156.Tag = ""
        '
        'ComboBox157
        '
        Me.ComboBox157.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox157.FormattingEnabled = True
    End Sub

End Class
