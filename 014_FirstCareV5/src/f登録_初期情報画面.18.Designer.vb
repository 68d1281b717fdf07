Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart20()
        Me.ComboBox655.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox655.FormattingEnabled = True
        Me.ComboBox655.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox655.Name = "ComboBox655"
        Me.ComboBox655.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox655.TabIndex = 612
        Me.ComboBox655.Tag = ""
        '
        'ComboBox656
        '
        Me.ComboBox656.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox656.FormattingEnabled = True
        Me.ComboBox656.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox656.Name = "ComboBox656"
        Me.ComboBox656.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox656.TabIndex = 600
        Me.ComboBox656.Tag = ""
        '
        'ComboBox657
        '
        Me.ComboBox657.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox657.FormattingEnabled = True
        Me.ComboBox657.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox657.Name = "ComboBox657"
        Me.ComboBox657.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox657.TabIndex = 596
        Me.ComboBox657.Tag = ""
        '
        'ComboBox658
        '
        Me.ComboBox658.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox658.FormattingEnabled = True
        Me.ComboBox658.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox658.Name = "ComboBox658"
        Me.ComboBox658.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox658.TabIndex = 608
        Me.ComboBox658.Tag = ""
        '
        'Label859
        '
        Me.Label859.AutoSize = True
        Me.Label859.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label859.Location = New System.Drawing.Point(550, 56)
        Me.Label859.Name = "Label859"
        Me.Label859.Size = New System.Drawing.Size(29, 12)
        Me.Label859.TabIndex = 611
        Me.Label859.Text = "名称"
        '
        'Label860
        '
        Me.Label860.AutoSize = True
        Me.Label860.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label860.Location = New System.Drawing.Point(148, 58)
        Me.Label860.Name = "Label860"
        Me.Label860.Size = New System.Drawing.Size(29, 12)
        Me.Label860.TabIndex = 599
        Me.Label860.Text = "名称"
        '
        'Label861
        '
        Me.Label861.AutoSize = True
        Me.Label861.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label861.Location = New System.Drawing.Point(148, 30)
        Me.Label861.Name = "Label861"
        Me.Label861.Size = New System.Drawing.Size(29, 12)
        Me.Label861.TabIndex = 597
        Me.Label861.Text = "分類"
        '
        'Label862
        '
        Me.Label862.AutoSize = True
        Me.Label862.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label862.Location = New System.Drawing.Point(550, 28)
        Me.Label862.Name = "Label862"
        Me.Label862.Size = New System.Drawing.Size(29, 12)
        Me.Label862.TabIndex = 609
        Me.Label862.Text = "分類"
        '
        'ComboBox659
        '
        Me.ComboBox659.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox659.FormattingEnabled = True
        Me.ComboBox659.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox659.Name = "ComboBox659"
        Me.ComboBox659.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox659.TabIndex = 610
        Me.ComboBox659.Tag = ""
        '
        'ComboBox660
        '
        Me.ComboBox660.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox660.FormattingEnabled = True
        Me.ComboBox660.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox660.Name = "ComboBox660"
        Me.ComboBox660.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox660.TabIndex = 598
        Me.ComboBox660.Tag = ""
        '
        'GroupBox54
        '
        Me.GroupBox54.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox54.Controls.Add(Me.Label4)
        Me.GroupBox54.Controls.Add(Me.cmb療養_資格者区分)
        Me.GroupBox54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox54.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox54.TabIndex = 237
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "サービス詳細の初期値"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "資格者区分"
        '
        'cmb療養_資格者区分
        '
        Me.cmb療養_資格者区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb療養_資格者区分.FormattingEnabled = True
        Me.cmb療養_資格者区分.Location = New System.Drawing.Point(95, 27)
        Me.cmb療養_資格者区分.Name = "cmb療養_資格者区分"
        Me.cmb療養_資格者区分.Size = New System.Drawing.Size(139, 20)
        Me.cmb療養_資格者区分.TabIndex = 0
        Me.cmb療養_資格者区分.Tag = "療養_資格者区分,varchar,32,1.医師または歯科医師"
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Label230)
        Me.GroupBox36.Controls.Add(Me.ComboBox215)
        Me.GroupBox36.Controls.Add(Me.Label231)
        Me.GroupBox36.Controls.Add(Me.Label232)
        Me.GroupBox36.Controls.Add(Me.ComboBox216)
        Me.GroupBox36.Controls.Add(Me.Label233)
        Me.GroupBox36.Controls.Add(Me.ComboBox217)
        Me.GroupBox36.Controls.Add(Me.ComboBox218)
        Me.GroupBox36.Controls.Add(Me.ComboBox219)
        Me.GroupBox36.Controls.Add(Me.ComboBox220)
        Me.GroupBox36.Controls.Add(Me.Label234)
        Me.GroupBox36.Controls.Add(Me.Label235)
        Me.GroupBox36.Controls.Add(Me.Label236)
        Me.GroupBox36.Controls.Add(Me.Label237)
        Me.GroupBox36.Controls.Add(Me.ComboBox221)
        Me.GroupBox36.Controls.Add(Me.ComboBox222)
        Me.GroupBox36.Controls.Add(Me.ComboBox223)
        Me.GroupBox36.Controls.Add(Me.ComboBox224)
        Me.GroupBox36.Controls.Add(Me.Label238)
        Me.GroupBox36.Controls.Add(Me.Label239)
        Me.GroupBox36.Controls.Add(Me.Label240)
        Me.GroupBox36.Controls.Add(Me.Label241)
        Me.GroupBox36.Controls.Add(Me.ComboBox225)
        Me.GroupBox36.Controls.Add(Me.ComboBox226)
        Me.GroupBox36.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox36.TabIndex = 235
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label230.Location = New System.Drawing.Point(14, 30)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(29, 12)
        Me.Label230.TabIndex = 593
        Me.Label230.Text = "分類"
        '
        'ComboBox215
        '
        Me.ComboBox215.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox215.FormattingEnabled = True
        Me.ComboBox215.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox215.Name = "ComboBox215"
        Me.ComboBox215.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox215.TabIndex = 604
        Me.ComboBox215.Tag = ""
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label231.Location = New System.Drawing.Point(684, 56)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(29, 12)
        Me.Label231.TabIndex = 615
        Me.Label231.Text = "名称"
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label232.Location = New System.Drawing.Point(282, 58)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(29, 12)
        Me.Label232.TabIndex = 603
        Me.Label232.Text = "名称"
        '
        'ComboBox216
        '
        Me.ComboBox216.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox216.FormattingEnabled = True
        Me.ComboBox216.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox216.Name = "ComboBox216"
        Me.ComboBox216.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox216.TabIndex = 592
        Me.ComboBox216.Tag = ""
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label233.Location = New System.Drawing.Point(416, 30)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(29, 12)
        Me.Label233.TabIndex = 605
        Me.Label233.Text = "分類"
        '
        'ComboBox217
        '
        Me.ComboBox217.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox217.FormattingEnabled = True
        Me.ComboBox217.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox217.Name = "ComboBox217"
        Me.ComboBox217.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox217.TabIndex = 614
        Me.ComboBox217.Tag = ""
        '
        'ComboBox218
        '
        Me.ComboBox218.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox218.FormattingEnabled = True
        Me.ComboBox218.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox218.Name = "ComboBox218"
        Me.ComboBox218.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox218.TabIndex = 602
        Me.ComboBox218.Tag = ""
        '
        'ComboBox219
        '
        Me.ComboBox219.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox219.FormattingEnabled = True
        Me.ComboBox219.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox219.Name = "ComboBox219"
        Me.ComboBox219.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox219.TabIndex = 594
        Me.ComboBox219.Tag = ""
        '
        'ComboBox220
        '
        Me.ComboBox220.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox220.FormattingEnabled = True
        Me.ComboBox220.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox220.Name = "ComboBox220"
        Me.ComboBox220.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox220.TabIndex = 606
        Me.ComboBox220.Tag = ""
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label234.Location = New System.Drawing.Point(684, 28)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(29, 12)
        Me.Label234.TabIndex = 613
        Me.Label234.Text = "分類"
        '
        'Label235
        '
        Me.Label235.AutoSize = True
        Me.Label235.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label235.Location = New System.Drawing.Point(282, 30)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(29, 12)
        Me.Label235.TabIndex = 601
        Me.Label235.Text = "分類"
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label236.Location = New System.Drawing.Point(14, 56)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(29, 12)
        Me.Label236.TabIndex = 595
        Me.Label236.Text = "名称"
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label237.Location = New System.Drawing.Point(416, 56)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(29, 12)
        Me.Label237.TabIndex = 607
        Me.Label237.Text = "名称"
        '
        'ComboBox221
        '
        Me.ComboBox221.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox221.FormattingEnabled = True
        Me.ComboBox221.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox221.Name = "ComboBox221"
        Me.ComboBox221.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox221.TabIndex = 612
        Me.ComboBox221.Tag = ""
        '
        'ComboBox222
        '
        Me.ComboBox222.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox222.FormattingEnabled = True
        Me.ComboBox222.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox222.Name = "ComboBox222"
        Me.ComboBox222.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox222.TabIndex = 600
        Me.ComboBox222.Tag = ""
        '
        'ComboBox223
        '
        Me.ComboBox223.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox223.FormattingEnabled = True
        Me.ComboBox223.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox223.Name = "ComboBox223"
        Me.ComboBox223.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox223.TabIndex = 596
        Me.ComboBox223.Tag = ""
        '
        'ComboBox224
        '
        Me.ComboBox224.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox224.FormattingEnabled = True
        Me.ComboBox224.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox224.Name = "ComboBox224"
        Me.ComboBox224.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox224.TabIndex = 608
        Me.ComboBox224.Tag = ""
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label238.Location = New System.Drawing.Point(550, 56)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(29, 12)
        Me.Label238.TabIndex = 611
        Me.Label238.Text = "名称"
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label239.Location = New System.Drawing.Point(148, 58)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(29, 12)
        Me.Label239.TabIndex = 599
        Me.Label239.Text = "名称"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label240.Location = New System.Drawing.Point(148, 30)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(29, 12)
        Me.Label240.TabIndex = 597
        Me.Label240.Text = "分類"
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label241.Location = New System.Drawing.Point(550, 28)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(29, 12)
        Me.Label241.TabIndex = 609
        Me.Label241.Text = "分類"
        '
        'ComboBox225
        '
        Me.ComboBox225.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox225.FormattingEnabled = True
        Me.ComboBox225.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox225.Name = "ComboBox225"
        Me.ComboBox225.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox225.TabIndex = 610
        Me.ComboBox225.Tag = ""
        '
        'ComboBox226
        '
        Me.ComboBox226.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox226.FormattingEnabled = True
        Me.ComboBox226.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox226.Name = "ComboBox226"
        Me.ComboBox226.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox226.TabIndex = 598
        Me.ComboBox226.Tag = ""
        '
        'TabPage19
        '
        Me.TabPage19.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage19.Controls.Add(Me.GroupBox115)
        Me.TabPage19.Controls.Add(Me.GroupBox12)
        Me.TabPage19.Controls.Add(Me.GroupBox13)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(906, 379)
        Me.TabPage19.TabIndex = 1
        Me.TabPage19.Text = "予防給付"
        '
        'GroupBox115
        '
        Me.GroupBox115.Controls.Add(Me.Label863)
        Me.GroupBox115.Controls.Add(Me.ComboBox661)
        Me.GroupBox115.Controls.Add(Me.Label864)
        Me.GroupBox115.Controls.Add(Me.Label865)
        Me.GroupBox115.Controls.Add(Me.ComboBox662)
        Me.GroupBox115.Controls.Add(Me.Label866)
        Me.GroupBox115.Controls.Add(Me.ComboBox663)
        Me.GroupBox115.Controls.Add(Me.ComboBox664)
        Me.GroupBox115.Controls.Add(Me.ComboBox665)
        Me.GroupBox115.Controls.Add(Me.ComboBox666)
        Me.GroupBox115.Controls.Add(Me.Label867)
        Me.GroupBox115.Controls.Add(Me.Label868)
        Me.GroupBox115.Controls.Add(Me.Label869)
        Me.GroupBox115.Controls.Add(Me.Label870)
        Me.GroupBox115.Controls.Add(Me.ComboBox667)
        Me.GroupBox115.Controls.Add(Me.ComboBox668)
        Me.GroupBox115.Controls.Add(Me.ComboBox669)
        Me.GroupBox115.Controls.Add(Me.ComboBox670)
        Me.GroupBox115.Controls.Add(Me.Label871)
        Me.GroupBox115.Controls.Add(Me.Label872)
        Me.GroupBox115.Controls.Add(Me.Label873)
        Me.GroupBox115.Controls.Add(Me.Label874)
        Me.GroupBox115.Controls.Add(Me.ComboBox671)
        Me.GroupBox115.Controls.Add(Me.ComboBox672)
        Me.GroupBox115.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox115.Location = New System.Drawing.Point(15, 204)
        Me.GroupBox115.Name = "GroupBox115"
        Me.GroupBox115.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox115.TabIndex = 240
        Me.GroupBox115.TabStop = False
        Me.GroupBox115.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label863
        '
        Me.Label863.AutoSize = True
        Me.Label863.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label863.Location = New System.Drawing.Point(14, 30)
        Me.Label863.Name = "Label863"
        Me.Label863.Size = New System.Drawing.Size(29, 12)
        Me.Label863.TabIndex = 593
        Me.Label863.Text = "分類"
        '
        'ComboBox661
        '
        Me.ComboBox661.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox661.FormattingEnabled = True
        Me.ComboBox661.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox661.Name = "ComboBox661"
        Me.ComboBox661.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox661.TabIndex = 604
        Me.ComboBox661.Tag = ""
        '
        'Label864
        '
        Me.Label864.AutoSize = True
        Me.Label864.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label864.Location = New System.Drawing.Point(684, 56)
        Me.Label864.Name = "Label864"
        Me.Label864.Size = New System.Drawing.Size(29, 12)
        Me.Label864.TabIndex = 615
        Me.Label864.Text = "名称"
        '
        'Label865
        '
        Me.Label865.AutoSize = True
        Me.Label865.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label865.Location = New System.Drawing.Point(282, 58)
        Me.Label865.Name = "Label865"
        Me.Label865.Size = New System.Drawing.Size(29, 12)
        Me.Label865.TabIndex = 603
        Me.Label865.Text = "名称"
        '
        'ComboBox662
        '
        Me.ComboBox662.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox662.FormattingEnabled = True
        Me.ComboBox662.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox662.Name = "ComboBox662"
        Me.ComboBox662.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox662.TabIndex = 592
        Me.ComboBox662.Tag = ""
        '
        'Label866
        '
        Me.Label866.AutoSize = True
        Me.Label866.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label866.Location = New System.Drawing.Point(416, 30)
        Me.Label866.Name = "Label866"
        Me.Label866.Size = New System.Drawing.Size(29, 12)
        Me.Label866.TabIndex = 605
        Me.Label866.Text = "分類"
        '
        'ComboBox663
        '
        Me.ComboBox663.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox663.FormattingEnabled = True
        Me.ComboBox663.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox663.Name = "ComboBox663"
        Me.ComboBox663.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox663.TabIndex = 614
        Me.ComboBox663.Tag = ""
        '
        'ComboBox664
        '
        Me.ComboBox664.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox664.FormattingEnabled = True
        Me.ComboBox664.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox664.Name = "ComboBox664"
        Me.ComboBox664.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox664.TabIndex = 602
        Me.ComboBox664.Tag = ""
        '
        'ComboBox665
        '
        Me.ComboBox665.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox665.FormattingEnabled = True
        Me.ComboBox665.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox665.Name = "ComboBox665"
        Me.ComboBox665.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox665.TabIndex = 594
        Me.ComboBox665.Tag = ""
        '
        'ComboBox666
        '
        Me.ComboBox666.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox666.FormattingEnabled = True
        Me.ComboBox666.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox666.Name = "ComboBox666"
        Me.ComboBox666.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox666.TabIndex = 606
        Me.ComboBox666.Tag = ""
        '
        'Label867
        '
        Me.Label867.AutoSize = True
        Me.Label867.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label867.Location = New System.Drawing.Point(684, 28)
        Me.Label867.Name = "Label867"
        Me.Label867.Size = New System.Drawing.Size(29, 12)
        Me.Label867.TabIndex = 613
        Me.Label867.Text = "分類"
        '
        'Label868
        '
        Me.Label868.AutoSize = True
        Me.Label868.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label868.Location = New System.Drawing.Point(282, 30)
        Me.Label868.Name = "Label868"
        Me.Label868.Size = New System.Drawing.Size(29, 12)
        Me.Label868.TabIndex = 601
        Me.Label868.Text = "分類"
        '
        'Label869
        '
        Me.Label869.AutoSize = True
        Me.Label869.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label869.Location = New System.Drawing.Point(14, 56)
        Me.Label869.Name = "Label869"
        Me.Label869.Size = New System.Drawing.Size(29, 12)
        Me.Label869.TabIndex = 595
        Me.Label869.Text = "名称"
        '
        'Label870
        '
        Me.Label870.AutoSize = True
        Me.Label870.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label870.Location = New System.Drawing.Point(416, 56)
        Me.Label870.Name = "Label870"
        Me.Label870.Size = New System.Drawing.Size(29, 12)
        Me.Label870.TabIndex = 607
        Me.Label870.Text = "名称"
        '
        'ComboBox667
        '
        Me.ComboBox667.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox667.FormattingEnabled = True
        Me.ComboBox667.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox667.Name = "ComboBox667"
        Me.ComboBox667.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox667.TabIndex = 612
        Me.ComboBox667.Tag = ""
        '
        'ComboBox668
        '
        Me.ComboBox668.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox668.FormattingEnabled = True
        Me.ComboBox668.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox668.Name = "ComboBox668"
        Me.ComboBox668.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox668.TabIndex = 600
        Me.ComboBox668.Tag = ""
        '
        'ComboBox669
        '
        Me.ComboBox669.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox669.FormattingEnabled = True
        Me.ComboBox669.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox669.Name = "ComboBox669"
        Me.ComboBox669.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox669.TabIndex = 596
        Me.ComboBox669.Tag = ""
        '
        'ComboBox670
        '
        Me.ComboBox670.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox670.FormattingEnabled = True
        Me.ComboBox670.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox670.Name = "ComboBox670"
        Me.ComboBox670.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox670.TabIndex = 608
        Me.ComboBox670.Tag = ""
        '
        'Label871
        '
        Me.Label871.AutoSize = True
        Me.Label871.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label871.Location = New System.Drawing.Point(550, 56)
        Me.Label871.Name = "Label871"
        Me.Label871.Size = New System.Drawing.Size(29, 12)
        Me.Label871.TabIndex = 611
        Me.Label871.Text = "名称"
        '
        'Label872
        '
        Me.Label872.AutoSize = True
        Me.Label872.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label872.Location = New System.Drawing.Point(148, 58)
        Me.Label872.Name = "Label872"
        Me.Label872.Size = New System.Drawing.Size(29, 12)
        Me.Label872.TabIndex = 599
        Me.Label872.Text = "名称"
        '
        'Label873
        '
        Me.Label873.AutoSize = True
        Me.Label873.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label873.Location = New System.Drawing.Point(148, 30)
        Me.Label873.Name = "Label873"
        Me.Label873.Size = New System.Drawing.Size(29, 12)
        Me.Label873.TabIndex = 597
        Me.Label873.Text = "分類"
        '
        'Label874
        '
        Me.Label874.AutoSize = True
        Me.Label874.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label874.Location = New System.Drawing.Point(550, 28)
        Me.Label874.Name = "Label874"
        Me.Label874.Size = New System.Drawing.Size(29, 12)
        Me.Label874.TabIndex = 609
        Me.Label874.Text = "分類"
        '
        'ComboBox671
        '
        Me.ComboBox671.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox671.FormattingEnabled = True
        Me.ComboBox671.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox671.Name = "ComboBox671"
        Me.ComboBox671.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox671.TabIndex = 610
        Me.ComboBox671.Tag = ""
        '
        'ComboBox672
        '
        Me.ComboBox672.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox672.FormattingEnabled = True
        Me.ComboBox672.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox672.Name = "ComboBox672"
        Me.ComboBox672.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox672.TabIndex = 598
        Me.ComboBox672.Tag = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.Label198)
        Me.GroupBox12.Controls.Add(Me.ComboBox240)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox12.TabIndex = 239
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "サービス詳細の初期値"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(24, 30)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(65, 12)
        Me.Label198.TabIndex = 1
        Me.Label198.Text = "資格者区分"
        '
        'ComboBox240
        '
        Me.ComboBox240.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox240.FormattingEnabled = True
        Me.ComboBox240.Location = New System.Drawing.Point(95, 27)
        Me.ComboBox240.Name = "ComboBox240"
        Me.ComboBox240.Size = New System.Drawing.Size(139, 20)
        Me.ComboBox240.TabIndex = 0
        Me.ComboBox240.Tag = "療養_34_資格者区分,varchar,32,1.医師または歯科医師"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label199)
        Me.GroupBox13.Controls.Add(Me.ComboBox241)
        Me.GroupBox13.Controls.Add(Me.Label248)
        Me.GroupBox13.Controls.Add(Me.Label249)
        Me.GroupBox13.Controls.Add(Me.ComboBox242)
        Me.GroupBox13.Controls.Add(Me.Label269)
        Me.GroupBox13.Controls.Add(Me.ComboBox243)
        Me.GroupBox13.Controls.Add(Me.ComboBox244)
        Me.GroupBox13.Controls.Add(Me.ComboBox245)
        Me.GroupBox13.Controls.Add(Me.ComboBox246)
        Me.GroupBox13.Controls.Add(Me.Label270)
        Me.GroupBox13.Controls.Add(Me.Label271)
        Me.GroupBox13.Controls.Add(Me.Label272)
        Me.GroupBox13.Controls.Add(Me.Label273)
        Me.GroupBox13.Controls.Add(Me.ComboBox247)
        Me.GroupBox13.Controls.Add(Me.ComboBox248)
        Me.GroupBox13.Controls.Add(Me.ComboBox249)
        Me.GroupBox13.Controls.Add(Me.ComboBox250)
        Me.GroupBox13.Controls.Add(Me.Label274)
        Me.GroupBox13.Controls.Add(Me.Label275)
        Me.GroupBox13.Controls.Add(Me.Label276)
        Me.GroupBox13.Controls.Add(Me.Label277)
        Me.GroupBox13.Controls.Add(Me.ComboBox251)
        Me.GroupBox13.Controls.Add(Me.ComboBox252)
        Me.GroupBox13.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox13.TabIndex = 238
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label199.Location = New System.Drawing.Point(14, 30)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(29, 12)
        Me.Label199.TabIndex = 593
        Me.Label199.Text = "分類"
        '
        'ComboBox241
        '
        Me.ComboBox241.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox241.FormattingEnabled = True
        Me.ComboBox241.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox241.Name = "ComboBox241"
        Me.ComboBox241.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox241.TabIndex = 604
        Me.ComboBox241.Tag = ""
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label248.Location = New System.Drawing.Point(684, 56)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(29, 12)
        Me.Label248.TabIndex = 615
        Me.Label248.Text = "名称"
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label249.Location = New System.Drawing.Point(282, 58)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(29, 12)
        Me.Label249.TabIndex = 603
        Me.Label249.Text = "名称"
        '
        'ComboBox242
        '
        Me.ComboBox242.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox242.FormattingEnabled = True
        Me.ComboBox242.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox242.Name = "ComboBox242"
        Me.ComboBox242.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox242.TabIndex = 592
        Me.ComboBox242.Tag = ""
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label269.Location = New System.Drawing.Point(416, 30)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(29, 12)
        Me.Label269.TabIndex = 605
        Me.Label269.Text = "分類"
        '
        'ComboBox243
        '
        Me.ComboBox243.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox243.FormattingEnabled = True
        Me.ComboBox243.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox243.Name = "ComboBox243"
        Me.ComboBox243.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox243.TabIndex = 614
        Me.ComboBox243.Tag = ""
        '
        'ComboBox244
        '
        Me.ComboBox244.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox244.FormattingEnabled = True
        Me.ComboBox244.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox244.Name = "ComboBox244"
        Me.ComboBox244.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox244.TabIndex = 602
        Me.ComboBox244.Tag = ""
        '
        'ComboBox245
        '
        Me.ComboBox245.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox245.FormattingEnabled = True
        Me.ComboBox245.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox245.Name = "ComboBox245"
        Me.ComboBox245.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox245.TabIndex = 594
        Me.ComboBox245.Tag = ""
        '
        'ComboBox246
        '
        Me.ComboBox246.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox246.FormattingEnabled = True
        Me.ComboBox246.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox246.Name = "ComboBox246"
        Me.ComboBox246.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox246.TabIndex = 606
        Me.ComboBox246.Tag = ""
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label270.Location = New System.Drawing.Point(684, 28)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(29, 12)
        Me.Label270.TabIndex = 613
        Me.Label270.Text = "分類"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label271.Location = New System.Drawing.Point(282, 30)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(29, 12)
        Me.Label271.TabIndex = 601
        Me.Label271.Text = "分類"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label272.Location = New System.Drawing.Point(14, 56)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(29, 12)
        Me.Label272.TabIndex = 595
        Me.Label272.Text = "名称"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label273.Location = New System.Drawing.Point(416, 56)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(29, 12)
        Me.Label273.TabIndex = 607
        Me.Label273.Text = "名称"
        '
        'ComboBox247
        '
        Me.ComboBox247.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox247.FormattingEnabled = True
        Me.ComboBox247.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox247.Name = "ComboBox247"
        Me.ComboBox247.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox247.TabIndex = 612
        Me.ComboBox247.Tag = ""
        '
        'ComboBox248
        '
        Me.ComboBox248.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox248.FormattingEnabled = True
        Me.ComboBox248.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox248.Name = "ComboBox248"
        Me.ComboBox248.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox248.TabIndex = 600
        Me.ComboBox248.Tag = ""
        '
        'ComboBox249
        '
        Me.ComboBox249.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox249.FormattingEnabled = True
        Me.ComboBox249.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox249.Name = "ComboBox249"
        Me.ComboBox249.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox249.TabIndex = 596
        Me.ComboBox249.Tag = ""
        '
        'ComboBox250
        '
        Me.ComboBox250.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox250.FormattingEnabled = True
        Me.ComboBox250.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox250.Name = "ComboBox250"
        Me.ComboBox250.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox250.TabIndex = 608
        Me.ComboBox250.Tag = ""
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label274.Location = New System.Drawing.Point(550, 56)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(29, 12)
        Me.Label274.TabIndex = 611
        Me.Label274.Text = "名称"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label275.Location = New System.Drawing.Point(148, 58)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(29, 12)
        Me.Label275.TabIndex = 599
        Me.Label275.Text = "名称"
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label276.Location = New System.Drawing.Point(148, 30)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(29, 12)
        Me.Label276.TabIndex = 597
        Me.Label276.Text = "分類"
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label277.Location = New System.Drawing.Point(550, 28)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(29, 12)
        Me.Label277.TabIndex = 609
        Me.Label277.Text = "分類"
        '
        'ComboBox251
        '
        Me.ComboBox251.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox251.FormattingEnabled = True
        Me.ComboBox251.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox251.Name = "ComboBox251"
        Me.ComboBox251.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox251.TabIndex = 610
        Me.ComboBox251.Tag = ""
        '
        'ComboBox252
        '
        Me.ComboBox252.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox252.FormattingEnabled = True
        Me.ComboBox252.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox252.Name = "ComboBox252"
        Me.ComboBox252.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox252.TabIndex = 598
        Me.ComboBox252.Tag = ""
        '
        '小規模多機能
        '
        Me.小規模多機能.Controls.Add(Me.TabControl12)
        Me.小規模多機能.Location = New System.Drawing.Point(4, 22)
        Me.小規模多機能.Name = "小規模多機能"
        Me.小規模多機能.Size = New System.Drawing.Size(928, 456)
        Me.小規模多機能.TabIndex = 12
        Me.小規模多機能.Text = "小規模多機能"
        '
        'TabControl12
        '
        Me.TabControl12.Controls.Add(Me.TabPage14)
        Me.TabControl12.Controls.Add(Me.TabPage18)
        Me.TabControl12.Location = New System.Drawing.Point(8, 10)
        Me.TabControl12.Name = "TabControl12"
        Me.TabControl12.SelectedIndex = 0
        Me.TabControl12.Size = New System.Drawing.Size(914, 443)
        Me.TabControl12.TabIndex = 595
        '
        'TabPage14
        '
        Me.TabPage14.AutoScroll = True
        Me.TabPage14.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage14.Controls.Add(Me.GroupBox116)
        Me.TabPage14.Controls.Add(Me.GroupBox8)
        Me.TabPage14.Controls.Add(Me.GroupBox9)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(906, 417)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "介護給付"
        '
        'GroupBox116
        '
        Me.GroupBox116.Controls.Add(Me.GroupBox117)
        Me.GroupBox116.Controls.Add(Me.GroupBox118)
        Me.GroupBox116.Controls.Add(Me.GroupBox119)
        Me.GroupBox116.Controls.Add(Me.GroupBox120)
        Me.GroupBox116.Controls.Add(Me.GroupBox121)
        Me.GroupBox116.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox116.Location = New System.Drawing.Point(15, 496)
        Me.GroupBox116.Name = "GroupBox116"
        Me.GroupBox116.Size = New System.Drawing.Size(860, 396)
        Me.GroupBox116.TabIndex = 626
        Me.GroupBox116.TabStop = False
        Me.GroupBox116.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'GroupBox117
        '
        Me.GroupBox117.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox117.Controls.Add(Me.ComboBox673)
        Me.GroupBox117.Controls.Add(Me.Label875)
        Me.GroupBox117.Controls.Add(Me.ComboBox674)
        Me.GroupBox117.Controls.Add(Me.ComboBox675)
        Me.GroupBox117.Controls.Add(Me.ComboBox676)
        Me.GroupBox117.Controls.Add(Me.Label876)
        Me.GroupBox117.Controls.Add(Me.Label877)
        Me.GroupBox117.Controls.Add(Me.Label878)
        Me.GroupBox117.Controls.Add(Me.Label879)
        Me.GroupBox117.Controls.Add(Me.Label880)
        Me.GroupBox117.Controls.Add(Me.Label881)
        Me.GroupBox117.Controls.Add(Me.Label882)
        Me.GroupBox117.Controls.Add(Me.ComboBox677)
        Me.GroupBox117.Controls.Add(Me.ComboBox678)
        Me.GroupBox117.Controls.Add(Me.ComboBox679)
        Me.GroupBox117.Controls.Add(Me.ComboBox680)
        Me.GroupBox117.Controls.Add(Me.ComboBox681)
        Me.GroupBox117.Controls.Add(Me.ComboBox682)
        Me.GroupBox117.Controls.Add(Me.ComboBox683)
        Me.GroupBox117.Controls.Add(Me.ComboBox684)
        Me.GroupBox117.Controls.Add(Me.Label883)
        Me.GroupBox117.Controls.Add(Me.Label884)
        Me.GroupBox117.Controls.Add(Me.Label885)
        Me.GroupBox117.Controls.Add(Me.Label886)
        Me.GroupBox117.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox117.Location = New System.Drawing.Point(16, 245)
        Me.GroupBox117.Name = "GroupBox117"
        Me.GroupBox117.Size = New System.Drawing.Size(829, 70)
        Me.GroupBox117.TabIndex = 625
        Me.GroupBox117.TabStop = False
        Me.GroupBox117.Text = "短期利用サービス"
        '
        'ComboBox673
        '
        Me.ComboBox673.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox673.FormattingEnabled = True
        Me.ComboBox673.Location = New System.Drawing.Point(45, 17)
        Me.ComboBox673.Name = "ComboBox673"
        Me.ComboBox673.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox673.TabIndex = 592
        Me.ComboBox673.Tag = ""
        '
        'Label875
        '
        Me.Label875.AutoSize = True
        Me.Label875.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label875.Location = New System.Drawing.Point(16, 21)
        Me.Label875.Name = "Label875"
        Me.Label875.Size = New System.Drawing.Size(29, 12)
        Me.Label875.TabIndex = 593
        Me.Label875.Text = "分類"
        '
        'ComboBox674
        '
        Me.ComboBox674.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox674.FormattingEnabled = True
        Me.ComboBox674.Location = New System.Drawing.Point(581, 43)
        Me.ComboBox674.Name = "ComboBox674"
        Me.ComboBox674.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox674.TabIndex = 610
        Me.ComboBox674.Tag = ""
        '
        'ComboBox675
        '
        Me.ComboBox675.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox675.FormattingEnabled = True
        Me.ComboBox675.Location = New System.Drawing.Point(447, 17)
        Me.ComboBox675.Name = "ComboBox675"
        Me.ComboBox675.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox675.TabIndex = 604
        Me.ComboBox675.Tag = ""
        '
        'ComboBox676
        '
        Me.ComboBox676.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox676.FormattingEnabled = True
        Me.ComboBox676.Location = New System.Drawing.Point(179, 43)
        Me.ComboBox676.Name = "ComboBox676"
        Me.ComboBox676.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox676.TabIndex = 598
        Me.ComboBox676.Tag = ""
        '
        'Label876
        '
        Me.Label876.AutoSize = True
        Me.Label876.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label876.Location = New System.Drawing.Point(284, 47)
        Me.Label876.Name = "Label876"
        Me.Label876.Size = New System.Drawing.Size(29, 12)
        Me.Label876.TabIndex = 603
        Me.Label876.Text = "名称"
        '
        'Label877
        '
        Me.Label877.AutoSize = True
        Me.Label877.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label877.Location = New System.Drawing.Point(150, 21)
        Me.Label877.Name = "Label877"
        Me.Label877.Size = New System.Drawing.Size(29, 12)
        Me.Label877.TabIndex = 597
        Me.Label877.Text = "分類"
        '
        'Label878
        '
        Me.Label878.AutoSize = True
        Me.Label878.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label878.Location = New System.Drawing.Point(686, 47)
        Me.Label878.Name = "Label878"
        Me.Label878.Size = New System.Drawing.Size(29, 12)
        Me.Label878.TabIndex = 615
        Me.Label878.Text = "名称"
        '
        'Label879
        '
        Me.Label879.AutoSize = True
        Me.Label879.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label879.Location = New System.Drawing.Point(552, 21)
        Me.Label879.Name = "Label879"
    End Sub

End Class
