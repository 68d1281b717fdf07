Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'RadioButton102
        '
        Me.RadioButton102.TabStop = True
        Me.RadioButton102.Tag = "電話の利用,varchar,10,自立"
        Me.RadioButton102.Text = "自立"
        Me.RadioButton102.UseVisualStyleBackColor = True
        '
        'Panel105
        '
        Me.Panel105.Controls.Add(Me.Label96)
        Me.Panel105.Location = New System.Drawing.Point(22, 70)
        Me.Panel105.Name = "Panel105"
        Me.Panel105.Size = New System.Drawing.Size(75, 25)
        Me.Panel105.TabIndex = 19
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(7, 5)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(29, 12)
        Me.Label96.TabIndex = 0
        Me.Label96.Text = "洗濯"
        '
        'Panel104
        '
        Me.Panel104.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel104.Controls.Add(Me.RadioButton217)
        Me.Panel104.Controls.Add(Me.RadioButton77)
        Me.Panel104.Controls.Add(Me.RadioButton98)
        Me.Panel104.Controls.Add(Me.RadioButton99)
        Me.Panel104.Location = New System.Drawing.Point(97, 70)
        Me.Panel104.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel104.Name = "Panel104"
        Me.Panel104.Size = New System.Drawing.Size(373, 25)
        Me.Panel104.TabIndex = 2
        '
        'RadioButton217
        '
        Me.RadioButton217.AutoSize = True
        Me.RadioButton217.ForeColor = System.Drawing.Color.Black
        Me.RadioButton217.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton217.Name = "RadioButton217"
        Me.RadioButton217.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton217.TabIndex = 1
        Me.RadioButton217.TabStop = True
        Me.RadioButton217.Tag = "洗濯,varchar,10,見守り"
        Me.RadioButton217.Text = "見守り"
        Me.RadioButton217.UseVisualStyleBackColor = True
        '
        'RadioButton77
        '
        Me.RadioButton77.AutoSize = True
        Me.RadioButton77.ForeColor = System.Drawing.Color.Black
        Me.RadioButton77.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton77.TabIndex = 3
        Me.RadioButton77.TabStop = True
        Me.RadioButton77.Tag = "洗濯,varchar,10,全介助"
        Me.RadioButton77.Text = "全介助"
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'RadioButton98
        '
        Me.RadioButton98.AutoSize = True
        Me.RadioButton98.ForeColor = System.Drawing.Color.Black
        Me.RadioButton98.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton98.Name = "RadioButton98"
        Me.RadioButton98.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton98.TabIndex = 2
        Me.RadioButton98.TabStop = True
        Me.RadioButton98.Tag = "洗濯,varchar,10,一部介助"
        Me.RadioButton98.Text = "一部介助"
        Me.RadioButton98.UseVisualStyleBackColor = True
        '
        'RadioButton99
        '
        Me.RadioButton99.AutoSize = True
        Me.RadioButton99.ForeColor = System.Drawing.Color.Black
        Me.RadioButton99.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton99.Name = "RadioButton99"
        Me.RadioButton99.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton99.TabIndex = 0
        Me.RadioButton99.TabStop = True
        Me.RadioButton99.Tag = "洗濯,varchar,10,自立"
        Me.RadioButton99.Text = "自立"
        Me.RadioButton99.UseVisualStyleBackColor = True
        '
        'Panel101
        '
        Me.Panel101.Controls.Add(Me.Label98)
        Me.Panel101.Location = New System.Drawing.Point(22, 94)
        Me.Panel101.Name = "Panel101"
        Me.Panel101.Size = New System.Drawing.Size(75, 25)
        Me.Panel101.TabIndex = 20
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.Location = New System.Drawing.Point(7, 5)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(29, 12)
        Me.Label98.TabIndex = 0
        Me.Label98.Text = "買物"
        '
        'Panel88
        '
        Me.Panel88.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel88.Controls.Add(Me.RadioButton221)
        Me.Panel88.Controls.Add(Me.RadioButton106)
        Me.Panel88.Controls.Add(Me.RadioButton107)
        Me.Panel88.Controls.Add(Me.RadioButton108)
        Me.Panel88.Location = New System.Drawing.Point(97, 166)
        Me.Panel88.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel88.Name = "Panel88"
        Me.Panel88.Size = New System.Drawing.Size(373, 25)
        Me.Panel88.TabIndex = 6
        '
        'RadioButton221
        '
        Me.RadioButton221.AutoSize = True
        Me.RadioButton221.ForeColor = System.Drawing.Color.Black
        Me.RadioButton221.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton221.Name = "RadioButton221"
        Me.RadioButton221.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton221.TabIndex = 1
        Me.RadioButton221.TabStop = True
        Me.RadioButton221.Tag = "服薬管理,varchar,10,見守り"
        Me.RadioButton221.Text = "見守り"
        Me.RadioButton221.UseVisualStyleBackColor = True
        '
        'RadioButton106
        '
        Me.RadioButton106.AutoSize = True
        Me.RadioButton106.ForeColor = System.Drawing.Color.Black
        Me.RadioButton106.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton106.Name = "RadioButton106"
        Me.RadioButton106.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton106.TabIndex = 3
        Me.RadioButton106.TabStop = True
        Me.RadioButton106.Tag = "服薬管理,varchar,10,全介助"
        Me.RadioButton106.Text = "全介助"
        Me.RadioButton106.UseVisualStyleBackColor = True
        '
        'RadioButton107
        '
        Me.RadioButton107.AutoSize = True
        Me.RadioButton107.ForeColor = System.Drawing.Color.Black
        Me.RadioButton107.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton107.Name = "RadioButton107"
        Me.RadioButton107.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton107.TabIndex = 2
        Me.RadioButton107.TabStop = True
        Me.RadioButton107.Tag = "服薬管理,varchar,10,一部介助"
        Me.RadioButton107.Text = "一部介助"
        Me.RadioButton107.UseVisualStyleBackColor = True
        '
        'RadioButton108
        '
        Me.RadioButton108.AutoSize = True
        Me.RadioButton108.ForeColor = System.Drawing.Color.Black
        Me.RadioButton108.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton108.Name = "RadioButton108"
        Me.RadioButton108.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton108.TabIndex = 0
        Me.RadioButton108.TabStop = True
        Me.RadioButton108.Tag = "服薬管理,varchar,10,自立"
        Me.RadioButton108.Text = "自立"
        Me.RadioButton108.UseVisualStyleBackColor = True
        '
        'Panel64
        '
        Me.Panel64.Controls.Add(Me.Label100)
        Me.Panel64.Location = New System.Drawing.Point(22, 190)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(75, 25)
        Me.Panel64.TabIndex = 24
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(7, 5)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(65, 12)
        Me.Label100.TabIndex = 0
        Me.Label100.Text = "電話の利用"
        '
        'Panel92
        '
        Me.Panel92.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel92.Controls.Add(Me.RadioButton220)
        Me.Panel92.Controls.Add(Me.RadioButton112)
        Me.Panel92.Controls.Add(Me.RadioButton113)
        Me.Panel92.Controls.Add(Me.RadioButton114)
        Me.Panel92.Location = New System.Drawing.Point(97, 142)
        Me.Panel92.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel92.Name = "Panel92"
        Me.Panel92.Size = New System.Drawing.Size(373, 25)
        Me.Panel92.TabIndex = 5
        '
        'RadioButton220
        '
        Me.RadioButton220.AutoSize = True
        Me.RadioButton220.ForeColor = System.Drawing.Color.Black
        Me.RadioButton220.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton220.Name = "RadioButton220"
        Me.RadioButton220.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton220.TabIndex = 1
        Me.RadioButton220.TabStop = True
        Me.RadioButton220.Tag = "金銭管理,varchar,10,見守り"
        Me.RadioButton220.Text = "見守り"
        Me.RadioButton220.UseVisualStyleBackColor = True
        '
        'RadioButton112
        '
        Me.RadioButton112.AutoSize = True
        Me.RadioButton112.ForeColor = System.Drawing.Color.Black
        Me.RadioButton112.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton112.Name = "RadioButton112"
        Me.RadioButton112.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton112.TabIndex = 3
        Me.RadioButton112.TabStop = True
        Me.RadioButton112.Tag = "金銭管理,varchar,10,全介助"
        Me.RadioButton112.Text = "全介助"
        Me.RadioButton112.UseVisualStyleBackColor = True
        '
        'RadioButton113
        '
        Me.RadioButton113.AutoSize = True
        Me.RadioButton113.ForeColor = System.Drawing.Color.Black
        Me.RadioButton113.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton113.Name = "RadioButton113"
        Me.RadioButton113.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton113.TabIndex = 2
        Me.RadioButton113.TabStop = True
        Me.RadioButton113.Tag = "金銭管理,varchar,10,一部介助"
        Me.RadioButton113.Text = "一部介助"
        Me.RadioButton113.UseVisualStyleBackColor = True
        '
        'RadioButton114
        '
        Me.RadioButton114.AutoSize = True
        Me.RadioButton114.ForeColor = System.Drawing.Color.Black
        Me.RadioButton114.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton114.Name = "RadioButton114"
        Me.RadioButton114.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton114.TabIndex = 0
        Me.RadioButton114.TabStop = True
        Me.RadioButton114.Tag = "金銭管理,varchar,10,自立"
        Me.RadioButton114.Text = "自立"
        Me.RadioButton114.UseVisualStyleBackColor = True
        '
        'Panel97
        '
        Me.Panel97.Controls.Add(Me.Label102)
        Me.Panel97.Location = New System.Drawing.Point(22, 118)
        Me.Panel97.Name = "Panel97"
        Me.Panel97.Size = New System.Drawing.Size(75, 25)
        Me.Panel97.TabIndex = 21
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Location = New System.Drawing.Point(7, 5)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(65, 12)
        Me.Label102.TabIndex = 0
        Me.Label102.Text = "読書・新聞"
        '
        'Panel96
        '
        Me.Panel96.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel96.Controls.Add(Me.RadioButton219)
        Me.Panel96.Controls.Add(Me.RadioButton109)
        Me.Panel96.Controls.Add(Me.RadioButton110)
        Me.Panel96.Controls.Add(Me.RadioButton111)
        Me.Panel96.Location = New System.Drawing.Point(97, 118)
        Me.Panel96.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel96.Name = "Panel96"
        Me.Panel96.Size = New System.Drawing.Size(373, 25)
        Me.Panel96.TabIndex = 4
        '
        'RadioButton219
        '
        Me.RadioButton219.AutoSize = True
        Me.RadioButton219.ForeColor = System.Drawing.Color.Black
        Me.RadioButton219.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton219.Name = "RadioButton219"
        Me.RadioButton219.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton219.TabIndex = 1
        Me.RadioButton219.TabStop = True
        Me.RadioButton219.Tag = "読書,varchar,10,見守り"
        Me.RadioButton219.Text = "見守り"
        Me.RadioButton219.UseVisualStyleBackColor = True
        '
        'RadioButton109
        '
        Me.RadioButton109.AutoSize = True
        Me.RadioButton109.ForeColor = System.Drawing.Color.Black
        Me.RadioButton109.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton109.Name = "RadioButton109"
        Me.RadioButton109.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton109.TabIndex = 3
        Me.RadioButton109.TabStop = True
        Me.RadioButton109.Tag = "読書,varchar,10,全介助"
        Me.RadioButton109.Text = "全介助"
        Me.RadioButton109.UseVisualStyleBackColor = True
        '
        'RadioButton110
        '
        Me.RadioButton110.AutoSize = True
        Me.RadioButton110.ForeColor = System.Drawing.Color.Black
        Me.RadioButton110.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton110.Name = "RadioButton110"
        Me.RadioButton110.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton110.TabIndex = 2
        Me.RadioButton110.TabStop = True
        Me.RadioButton110.Tag = "読書,varchar,10,一部介助"
        Me.RadioButton110.Text = "一部介助"
        Me.RadioButton110.UseVisualStyleBackColor = True
        '
        'RadioButton111
        '
        Me.RadioButton111.AutoSize = True
        Me.RadioButton111.ForeColor = System.Drawing.Color.Black
        Me.RadioButton111.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton111.Name = "RadioButton111"
        Me.RadioButton111.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton111.TabIndex = 0
        Me.RadioButton111.TabStop = True
        Me.RadioButton111.Tag = "読書,varchar,10,自立"
        Me.RadioButton111.Text = "自立"
        Me.RadioButton111.UseVisualStyleBackColor = True
        '
        'Panel89
        '
        Me.Panel89.Controls.Add(Me.Label104)
        Me.Panel89.Location = New System.Drawing.Point(22, 166)
        Me.Panel89.Name = "Panel89"
        Me.Panel89.Size = New System.Drawing.Size(75, 25)
        Me.Panel89.TabIndex = 23
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Location = New System.Drawing.Point(7, 5)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(53, 12)
        Me.Label104.TabIndex = 0
        Me.Label104.Text = "服薬管理"
        '
        'Panel108
        '
        Me.Panel108.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel108.Controls.Add(Me.RadioButton216)
        Me.Panel108.Controls.Add(Me.RadioButton78)
        Me.Panel108.Controls.Add(Me.RadioButton79)
        Me.Panel108.Controls.Add(Me.RadioButton80)
        Me.Panel108.Location = New System.Drawing.Point(97, 46)
        Me.Panel108.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel108.Name = "Panel108"
        Me.Panel108.Size = New System.Drawing.Size(373, 25)
        Me.Panel108.TabIndex = 1
        '
        'RadioButton216
        '
        Me.RadioButton216.AutoSize = True
        Me.RadioButton216.ForeColor = System.Drawing.Color.Black
        Me.RadioButton216.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton216.Name = "RadioButton216"
        Me.RadioButton216.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton216.TabIndex = 1
        Me.RadioButton216.TabStop = True
        Me.RadioButton216.Tag = "掃除,varchar,10,見守り"
        Me.RadioButton216.Text = "見守り"
        Me.RadioButton216.UseVisualStyleBackColor = True
        '
        'RadioButton78
        '
        Me.RadioButton78.AutoSize = True
        Me.RadioButton78.ForeColor = System.Drawing.Color.Black
        Me.RadioButton78.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton78.Name = "RadioButton78"
        Me.RadioButton78.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton78.TabIndex = 3
        Me.RadioButton78.TabStop = True
        Me.RadioButton78.Tag = "掃除,varchar,10,全介助"
        Me.RadioButton78.Text = "全介助"
        Me.RadioButton78.UseVisualStyleBackColor = True
        '
        'RadioButton79
        '
        Me.RadioButton79.AutoSize = True
        Me.RadioButton79.ForeColor = System.Drawing.Color.Black
        Me.RadioButton79.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton79.Name = "RadioButton79"
        Me.RadioButton79.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton79.TabIndex = 2
        Me.RadioButton79.TabStop = True
        Me.RadioButton79.Tag = "掃除,varchar,10,一部介助"
        Me.RadioButton79.Text = "一部介助"
        Me.RadioButton79.UseVisualStyleBackColor = True
        '
        'RadioButton80
        '
        Me.RadioButton80.AutoSize = True
        Me.RadioButton80.ForeColor = System.Drawing.Color.Black
        Me.RadioButton80.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton80.Name = "RadioButton80"
        Me.RadioButton80.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton80.TabIndex = 0
        Me.RadioButton80.TabStop = True
        Me.RadioButton80.Tag = "掃除,varchar,10,自立"
        Me.RadioButton80.Text = "自立"
        Me.RadioButton80.UseVisualStyleBackColor = True
        '
        'Panel93
        '
        Me.Panel93.Controls.Add(Me.Label106)
        Me.Panel93.Location = New System.Drawing.Point(22, 142)
        Me.Panel93.Name = "Panel93"
        Me.Panel93.Size = New System.Drawing.Size(75, 25)
        Me.Panel93.TabIndex = 22
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Location = New System.Drawing.Point(7, 5)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(53, 12)
        Me.Label106.TabIndex = 0
        Me.Label106.Text = "金銭管理"
        '
        'gb_a3_3
        '
        Me.gb_a3_3.Controls.Add(Me.ttb_a3_3)
        Me.gb_a3_3.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_3.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_3.Name = "gb_a3_3"
        Me.gb_a3_3.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_3.TabIndex = 10
        Me.gb_a3_3.TabStop = False
        Me.gb_a3_3.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_3
        '
        Me.ttb_a3_3.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_3.Multiline = True
        Me.ttb_a3_3.Name = "ttb_a3_3"
        Me.ttb_a3_3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_3.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_3.TabIndex = 0
        Me.ttb_a3_3.Tag = "IADL,varchar"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Panel60)
        Me.GroupBox28.Controls.Add(Me.Panel58)
        Me.GroupBox28.Controls.Add(Me.Panel56)
        Me.GroupBox28.Controls.Add(Me.Panel33)
        Me.GroupBox28.Controls.Add(Me.Panel57)
        Me.GroupBox28.Controls.Add(Me.Panel67)
        Me.GroupBox28.Controls.Add(Me.Panel71)
        Me.GroupBox28.Controls.Add(Me.Panel75)
        Me.GroupBox28.Controls.Add(Me.Panel79)
        Me.GroupBox28.Controls.Add(Me.Panel83)
        Me.GroupBox28.Controls.Add(Me.Panel31)
        Me.GroupBox28.Controls.Add(Me.Panel26)
        Me.GroupBox28.Controls.Add(Me.Panel30)
        Me.GroupBox28.Controls.Add(Me.Panel37)
        Me.GroupBox28.Controls.Add(Me.Panel41)
        Me.GroupBox28.Controls.Add(Me.Panel42)
        Me.GroupBox28.Controls.Add(Me.Panel146)
        Me.GroupBox28.Controls.Add(Me.Panel147)
        Me.GroupBox28.Controls.Add(Me.Panel154)
        Me.GroupBox28.Controls.Add(Me.Panel29)
        Me.GroupBox28.Controls.Add(Me.Panel68)
        Me.GroupBox28.Controls.Add(Me.Panel72)
        Me.GroupBox28.Controls.Add(Me.Panel80)
        Me.GroupBox28.Controls.Add(Me.Panel84)
        Me.GroupBox28.Controls.Add(Me.Panel148)
        Me.GroupBox28.Controls.Add(Me.Panel76)
        Me.GroupBox28.Controls.Add(Me.Panel55)
        Me.GroupBox28.Controls.Add(Me.Panel63)
        Me.GroupBox28.Controls.Add(Me.Panel61)
        Me.GroupBox28.Controls.Add(Me.Panel65)
        Me.GroupBox28.Controls.Add(Me.Panel70)
        Me.GroupBox28.Controls.Add(Me.Panel77)
        Me.GroupBox28.Controls.Add(Me.Panel82)
        Me.GroupBox28.Controls.Add(Me.Panel151)
        Me.GroupBox28.Controls.Add(Me.gb_a3_2)
        Me.GroupBox28.ForeColor = System.Drawing.Color.Black
        Me.GroupBox28.Location = New System.Drawing.Point(4, 726)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(914, 451)
        Me.GroupBox28.TabIndex = 6
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "ＡＤＬ"
        '
        'Panel60
        '
        Me.Panel60.Controls.Add(Me.Label125)
        Me.Panel60.Location = New System.Drawing.Point(22, 409)
        Me.Panel60.Name = "Panel60"
        Me.Panel60.Size = New System.Drawing.Size(75, 25)
        Me.Panel60.TabIndex = 242
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.Location = New System.Drawing.Point(7, 5)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(53, 12)
        Me.Label125.TabIndex = 0
        Me.Label125.Text = "口腔ケア"
        '
        'Panel58
        '
        Me.Panel58.Controls.Add(Me.Label123)
        Me.Panel58.Location = New System.Drawing.Point(22, 241)
        Me.Panel58.Name = "Panel58"
        Me.Panel58.Size = New System.Drawing.Size(75, 25)
        Me.Panel58.TabIndex = 241
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.ForeColor = System.Drawing.Color.Black
        Me.Label123.Location = New System.Drawing.Point(7, 5)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(53, 12)
        Me.Label123.TabIndex = 0
        Me.Label123.Text = "屋外移動"
        '
        'Panel56
        '
        Me.Panel56.Controls.Add(Me.Label121)
        Me.Panel56.Location = New System.Drawing.Point(22, 217)
        Me.Panel56.Name = "Panel56"
        Me.Panel56.Size = New System.Drawing.Size(75, 25)
        Me.Panel56.TabIndex = 240
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.ForeColor = System.Drawing.Color.Black
        Me.Label121.Location = New System.Drawing.Point(7, 5)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(53, 12)
        Me.Label121.TabIndex = 0
        Me.Label121.Text = "室内移動"
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel33.Controls.Add(Me.RadioButton208)
        Me.Panel33.Controls.Add(Me.RadioButton209)
        Me.Panel33.Controls.Add(Me.RadioButton210)
        Me.Panel33.Controls.Add(Me.RadioButton211)
        Me.Panel33.Location = New System.Drawing.Point(97, 409)
        Me.Panel33.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(373, 24)
        Me.Panel33.TabIndex = 16
        '
        'RadioButton208
        '
        Me.RadioButton208.AutoSize = True
        Me.RadioButton208.ForeColor = System.Drawing.Color.Black
        Me.RadioButton208.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton208.Name = "RadioButton208"
        Me.RadioButton208.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton208.TabIndex = 1
        Me.RadioButton208.TabStop = True
        Me.RadioButton208.Tag = "口腔ケア,varchar,10,見守り"
        Me.RadioButton208.Text = "見守り"
        Me.RadioButton208.UseVisualStyleBackColor = True
        '
        'RadioButton209
        '
        Me.RadioButton209.AutoSize = True
        Me.RadioButton209.ForeColor = System.Drawing.Color.Black
        Me.RadioButton209.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton209.Name = "RadioButton209"
        Me.RadioButton209.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton209.TabIndex = 3
        Me.RadioButton209.TabStop = True
        Me.RadioButton209.Tag = "口腔ケア,varchar,10,全介助"
        Me.RadioButton209.Text = "全介助"
        Me.RadioButton209.UseVisualStyleBackColor = True
        '
        'RadioButton210
        '
        Me.RadioButton210.AutoSize = True
        Me.RadioButton210.ForeColor = System.Drawing.Color.Black
        Me.RadioButton210.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton210.Name = "RadioButton210"
        Me.RadioButton210.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton210.TabIndex = 2
        Me.RadioButton210.TabStop = True
        Me.RadioButton210.Tag = "口腔ケア,varchar,10,一部介助"
        Me.RadioButton210.Text = "一部介助"
        Me.RadioButton210.UseVisualStyleBackColor = True
        '
        'RadioButton211
        '
        Me.RadioButton211.AutoSize = True
        Me.RadioButton211.ForeColor = System.Drawing.Color.Black
        Me.RadioButton211.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton211.Name = "RadioButton211"
        Me.RadioButton211.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton211.TabIndex = 0
        Me.RadioButton211.TabStop = True
        Me.RadioButton211.Tag = "口腔ケア,varchar,10,自立"
        Me.RadioButton211.Text = "自立"
        Me.RadioButton211.UseVisualStyleBackColor = True
        '
        'Panel57
        '
        Me.Panel57.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel57.Controls.Add(Me.RadioButton199)
        Me.Panel57.Controls.Add(Me.RadioButton118)
        Me.Panel57.Controls.Add(Me.RadioButton119)
        Me.Panel57.Controls.Add(Me.RadioButton120)
        Me.Panel57.Location = New System.Drawing.Point(97, 385)
        Me.Panel57.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel57.Name = "Panel57"
        Me.Panel57.Size = New System.Drawing.Size(373, 25)
        Me.Panel57.TabIndex = 15
        '
        'RadioButton199
        '
        Me.RadioButton199.AutoSize = True
        Me.RadioButton199.ForeColor = System.Drawing.Color.Black
        Me.RadioButton199.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton199.Name = "RadioButton199"
        Me.RadioButton199.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton199.TabIndex = 1
        Me.RadioButton199.TabStop = True
        Me.RadioButton199.Tag = "排泄,varchar,10,見守り"
        Me.RadioButton199.Text = "見守り"
        Me.RadioButton199.UseVisualStyleBackColor = True
        '
        'RadioButton118
        '
        Me.RadioButton118.AutoSize = True
        Me.RadioButton118.ForeColor = System.Drawing.Color.Black
        Me.RadioButton118.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton118.Name = "RadioButton118"
        Me.RadioButton118.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton118.TabIndex = 3
        Me.RadioButton118.TabStop = True
        Me.RadioButton118.Tag = "排泄,varchar,10,全介助"
        Me.RadioButton118.Text = "全介助"
        Me.RadioButton118.UseVisualStyleBackColor = True
        '
        'RadioButton119
        '
        Me.RadioButton119.AutoSize = True
        Me.RadioButton119.ForeColor = System.Drawing.Color.Black
        Me.RadioButton119.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton119.Name = "RadioButton119"
        Me.RadioButton119.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton119.TabIndex = 2
        Me.RadioButton119.TabStop = True
        Me.RadioButton119.Tag = "排泄,varchar,10,一部介助"
        Me.RadioButton119.Text = "一部介助"
        Me.RadioButton119.UseVisualStyleBackColor = True
        '
        'RadioButton120
        '
        Me.RadioButton120.AutoSize = True
        Me.RadioButton120.ForeColor = System.Drawing.Color.Black
        Me.RadioButton120.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton120.Name = "RadioButton120"
        Me.RadioButton120.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton120.TabIndex = 0
        Me.RadioButton120.TabStop = True
        Me.RadioButton120.Tag = "排泄,varchar,10,自立"
        Me.RadioButton120.Text = "自立"
        Me.RadioButton120.UseVisualStyleBackColor = True
        '
        'Panel67
        '
        Me.Panel67.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel67.Controls.Add(Me.RadioButton198)
        Me.Panel67.Controls.Add(Me.RadioButton121)
        Me.Panel67.Controls.Add(Me.RadioButton122)
        Me.Panel67.Controls.Add(Me.RadioButton123)
        Me.Panel67.Location = New System.Drawing.Point(97, 361)
        Me.Panel67.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(373, 25)
        Me.Panel67.TabIndex = 14
        '
        'RadioButton198
        '
        Me.RadioButton198.AutoSize = True
        Me.RadioButton198.ForeColor = System.Drawing.Color.Black
        Me.RadioButton198.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton198.Name = "RadioButton198"
        Me.RadioButton198.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton198.TabIndex = 1
        Me.RadioButton198.TabStop = True
        Me.RadioButton198.Tag = "食事,varchar,10,見守り"
        Me.RadioButton198.Text = "見守り"
        Me.RadioButton198.UseVisualStyleBackColor = True
        '
        'RadioButton121
        '
        Me.RadioButton121.AutoSize = True
        Me.RadioButton121.ForeColor = System.Drawing.Color.Black
        Me.RadioButton121.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton121.Name = "RadioButton121"
        Me.RadioButton121.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton121.TabIndex = 3
        Me.RadioButton121.TabStop = True
        Me.RadioButton121.Tag = "食事,varchar,10,全介助"
        Me.RadioButton121.Text = "全介助"
        Me.RadioButton121.UseVisualStyleBackColor = True
        '
        'RadioButton122
        '
        Me.RadioButton122.AutoSize = True
        Me.RadioButton122.ForeColor = System.Drawing.Color.Black
        Me.RadioButton122.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton122.Name = "RadioButton122"
        Me.RadioButton122.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton122.TabIndex = 2
        Me.RadioButton122.TabStop = True
        Me.RadioButton122.Tag = "食事,varchar,10,一部介助"
        Me.RadioButton122.Text = "一部介助"
        Me.RadioButton122.UseVisualStyleBackColor = True
        '
        'RadioButton123
        '
        Me.RadioButton123.AutoSize = True
        Me.RadioButton123.ForeColor = System.Drawing.Color.Black
        Me.RadioButton123.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton123.Name = "RadioButton123"
        Me.RadioButton123.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton123.TabIndex = 0
        Me.RadioButton123.TabStop = True
        Me.RadioButton123.Tag = "食事,varchar,10,自立"
        Me.RadioButton123.Text = "自立"
        Me.RadioButton123.UseVisualStyleBackColor = True
        '
        'Panel71
        '
        Me.Panel71.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel71.Controls.Add(Me.RadioButton197)
        Me.Panel71.Controls.Add(Me.RadioButton127)
        Me.Panel71.Controls.Add(Me.RadioButton128)
        Me.Panel71.Controls.Add(Me.RadioButton129)
        Me.Panel71.Location = New System.Drawing.Point(97, 337)
        Me.Panel71.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel71.Name = "Panel71"
        Me.Panel71.Size = New System.Drawing.Size(373, 25)
        Me.Panel71.TabIndex = 13
        '
        'RadioButton197
        '
        Me.RadioButton197.AutoSize = True
        Me.RadioButton197.ForeColor = System.Drawing.Color.Black
        Me.RadioButton197.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton197.Name = "RadioButton197"
        Me.RadioButton197.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton197.TabIndex = 1
        Me.RadioButton197.TabStop = True
        Me.RadioButton197.Tag = "着替え,varchar,10,見守り"
        Me.RadioButton197.Text = "見守り"
        Me.RadioButton197.UseVisualStyleBackColor = True
        '
        'RadioButton127
        '
        Me.RadioButton127.AutoSize = True
        Me.RadioButton127.ForeColor = System.Drawing.Color.Black
        Me.RadioButton127.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton127.Name = "RadioButton127"
        Me.RadioButton127.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton127.TabIndex = 3
        Me.RadioButton127.TabStop = True
        Me.RadioButton127.Tag = "着替え,varchar,10,全介助"
        Me.RadioButton127.Text = "全介助"
        Me.RadioButton127.UseVisualStyleBackColor = True
        '
        'RadioButton128
        '
        Me.RadioButton128.AutoSize = True
        Me.RadioButton128.ForeColor = System.Drawing.Color.Black
        Me.RadioButton128.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton128.Name = "RadioButton128"
        Me.RadioButton128.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton128.TabIndex = 2
        Me.RadioButton128.TabStop = True
        Me.RadioButton128.Tag = "着替え,varchar,10,一部介助"
        Me.RadioButton128.Text = "一部介助"
        Me.RadioButton128.UseVisualStyleBackColor = True
        '
        'RadioButton129
        '
        Me.RadioButton129.AutoSize = True
        Me.RadioButton129.ForeColor = System.Drawing.Color.Black
        Me.RadioButton129.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton129.Name = "RadioButton129"
        Me.RadioButton129.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton129.TabIndex = 0
        Me.RadioButton129.TabStop = True
        Me.RadioButton129.Tag = "着替え,varchar,10,自立"
        Me.RadioButton129.Text = "自立"
        Me.RadioButton129.UseVisualStyleBackColor = True
        '
        'Panel75
        '
        Me.Panel75.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel75.Controls.Add(Me.RadioButton196)
        Me.Panel75.Controls.Add(Me.RadioButton133)
        Me.Panel75.Controls.Add(Me.RadioButton134)
        Me.Panel75.Controls.Add(Me.RadioButton135)
        Me.Panel75.Location = New System.Drawing.Point(97, 313)
        Me.Panel75.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel75.Name = "Panel75"
        Me.Panel75.Size = New System.Drawing.Size(373, 25)
        Me.Panel75.TabIndex = 12
        '
        'RadioButton196
        '
        Me.RadioButton196.AutoSize = True
        Me.RadioButton196.ForeColor = System.Drawing.Color.Black
        Me.RadioButton196.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton196.Name = "RadioButton196"
        Me.RadioButton196.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton196.TabIndex = 1
        Me.RadioButton196.TabStop = True
        Me.RadioButton196.Tag = "整容,varchar,10,見守り"
        Me.RadioButton196.Text = "見守り"
        Me.RadioButton196.UseVisualStyleBackColor = True
        '
        'RadioButton133
        '
        Me.RadioButton133.AutoSize = True
        Me.RadioButton133.ForeColor = System.Drawing.Color.Black
        Me.RadioButton133.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton133.Name = "RadioButton133"
        Me.RadioButton133.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton133.TabIndex = 3
        Me.RadioButton133.TabStop = True
        Me.RadioButton133.Tag = "整容,varchar,10,全介助"
        Me.RadioButton133.Text = "全介助"
        Me.RadioButton133.UseVisualStyleBackColor = True
        '
        'RadioButton134
        '
        Me.RadioButton134.AutoSize = True
        Me.RadioButton134.ForeColor = System.Drawing.Color.Black
        Me.RadioButton134.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton134.Name = "RadioButton134"
        Me.RadioButton134.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton134.TabIndex = 2
        Me.RadioButton134.TabStop = True
        Me.RadioButton134.Tag = "整容,varchar,10,一部介助"
        Me.RadioButton134.Text = "一部介助"
        Me.RadioButton134.UseVisualStyleBackColor = True
        '
        'RadioButton135
        '
        Me.RadioButton135.AutoSize = True
        Me.RadioButton135.ForeColor = System.Drawing.Color.Black
        Me.RadioButton135.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton135.Name = "RadioButton135"
        Me.RadioButton135.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton135.TabIndex = 0
        Me.RadioButton135.TabStop = True
        Me.RadioButton135.Tag = "整容,varchar,10,自立"
        Me.RadioButton135.Text = "自立"
        Me.RadioButton135.UseVisualStyleBackColor = True
        '
        'Panel79
        '
        Me.Panel79.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel79.Controls.Add(Me.RadioButton195)
        Me.Panel79.Controls.Add(Me.RadioButton136)
        Me.Panel79.Controls.Add(Me.RadioButton137)
        Me.Panel79.Controls.Add(Me.RadioButton138)
        Me.Panel79.Location = New System.Drawing.Point(97, 289)
        Me.Panel79.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel79.Name = "Panel79"
        Me.Panel79.Size = New System.Drawing.Size(373, 25)
        Me.Panel79.TabIndex = 11
        '
        'RadioButton195
        '
        Me.RadioButton195.AutoSize = True
        Me.RadioButton195.ForeColor = System.Drawing.Color.Black
        Me.RadioButton195.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton195.Name = "RadioButton195"
        Me.RadioButton195.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton195.TabIndex = 1
        Me.RadioButton195.TabStop = True
        Me.RadioButton195.Tag = "入浴,varchar,10,見守り"
        Me.RadioButton195.Text = "見守り"
        Me.RadioButton195.UseVisualStyleBackColor = True
        '
        'RadioButton136
        '
        Me.RadioButton136.AutoSize = True
        Me.RadioButton136.ForeColor = System.Drawing.Color.Black
        Me.RadioButton136.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton136.Name = "RadioButton136"
        Me.RadioButton136.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton136.TabIndex = 3
        Me.RadioButton136.TabStop = True
        Me.RadioButton136.Tag = "入浴,varchar,10,全介助"
        Me.RadioButton136.Text = "全介助"
        Me.RadioButton136.UseVisualStyleBackColor = True
        '
        'RadioButton137
        '
        Me.RadioButton137.AutoSize = True
        Me.RadioButton137.ForeColor = System.Drawing.Color.Black
        Me.RadioButton137.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton137.Name = "RadioButton137"
        Me.RadioButton137.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton137.TabIndex = 2
        Me.RadioButton137.TabStop = True
        Me.RadioButton137.Tag = "入浴,varchar,10,一部介助"
        Me.RadioButton137.Text = "一部介助"
        Me.RadioButton137.UseVisualStyleBackColor = True
        '
        'RadioButton138
        '
        Me.RadioButton138.AutoSize = True
        Me.RadioButton138.ForeColor = System.Drawing.Color.Black
        Me.RadioButton138.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton138.Name = "RadioButton138"
        Me.RadioButton138.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton138.TabIndex = 0
        Me.RadioButton138.TabStop = True
        Me.RadioButton138.Tag = "入浴,varchar,10,自立"
        Me.RadioButton138.Text = "自立"
        Me.RadioButton138.UseVisualStyleBackColor = True
        '
        'Panel83
        '
        Me.Panel83.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel83.Controls.Add(Me.RadioButton142)
        Me.Panel83.Controls.Add(Me.RadioButton143)
        Me.Panel83.Controls.Add(Me.RadioButton144)
        Me.Panel83.Controls.Add(Me.RadioButton145)
        Me.Panel83.Location = New System.Drawing.Point(97, 265)
        Me.Panel83.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel83.Name = "Panel83"
        Me.Panel83.Size = New System.Drawing.Size(373, 25)
        Me.Panel83.TabIndex = 10
        '
        'RadioButton142
        '
        Me.RadioButton142.AutoSize = True
        Me.RadioButton142.ForeColor = System.Drawing.Color.Black
        Me.RadioButton142.Location = New System.Drawing.Point(264, 3)
        Me.RadioButton142.Name = "RadioButton142"
        Me.RadioButton142.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton142.TabIndex = 3
        Me.RadioButton142.TabStop = True
        Me.RadioButton142.Tag = "移動手段,varchar,10,車椅子"
        Me.RadioButton142.Text = "車椅子"
        Me.RadioButton142.UseVisualStyleBackColor = True
        '
        'RadioButton143
        '
        Me.RadioButton143.AutoSize = True
        Me.RadioButton143.ForeColor = System.Drawing.Color.Black
        Me.RadioButton143.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton143.Name = "RadioButton143"
        Me.RadioButton143.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton143.TabIndex = 2
        Me.RadioButton143.TabStop = True
        Me.RadioButton143.Tag = "移動手段,varchar,10,歩行器"
        Me.RadioButton143.Text = "歩行器"
        Me.RadioButton143.UseVisualStyleBackColor = True
        '
        'RadioButton144
        '
        Me.RadioButton144.AutoSize = True
        Me.RadioButton144.ForeColor = System.Drawing.Color.Black
        Me.RadioButton144.Location = New System.Drawing.Point(108, 3)
        Me.RadioButton144.Name = "RadioButton144"
        Me.RadioButton144.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton144.TabIndex = 1
        Me.RadioButton144.TabStop = True
        Me.RadioButton144.Tag = "移動手段,varchar,10,杖"
        Me.RadioButton144.Text = "杖"
        Me.RadioButton144.UseVisualStyleBackColor = True
        '
        'RadioButton145
        '
        Me.RadioButton145.AutoSize = True
        Me.RadioButton145.ForeColor = System.Drawing.Color.Black
        Me.RadioButton145.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton145.Name = "RadioButton145"
        Me.RadioButton145.Size = New System.Drawing.Size(83, 16)
        Me.RadioButton145.TabIndex = 0
        Me.RadioButton145.TabStop = True
        Me.RadioButton145.Tag = "移動手段,varchar,10,補助具無し"
        Me.RadioButton145.Text = "補助具無し"
        Me.RadioButton145.UseVisualStyleBackColor = True
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.RadioButton204)
        Me.Panel31.Controls.Add(Me.RadioButton205)
        Me.Panel31.Controls.Add(Me.RadioButton206)
        Me.Panel31.Controls.Add(Me.RadioButton207)
        Me.Panel31.Location = New System.Drawing.Point(97, 241)
        Me.Panel31.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(373, 25)
        Me.Panel31.TabIndex = 9
        '
        'RadioButton204
        '
        Me.RadioButton204.AutoSize = True
        Me.RadioButton204.ForeColor = System.Drawing.Color.Black
        Me.RadioButton204.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton204.Name = "RadioButton204"
        Me.RadioButton204.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton204.TabIndex = 1
        Me.RadioButton204.TabStop = True
        Me.RadioButton204.Tag = "屋外移動,varchar,10,見守り"
        Me.RadioButton204.Text = "見守り"
        Me.RadioButton204.UseVisualStyleBackColor = True
        '
        'RadioButton205
        '
        Me.RadioButton205.AutoSize = True
        Me.RadioButton205.ForeColor = System.Drawing.Color.Black
        Me.RadioButton205.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton205.Name = "RadioButton205"
        Me.RadioButton205.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton205.TabIndex = 3
        Me.RadioButton205.TabStop = True
        Me.RadioButton205.Tag = "屋外移動,varchar,10,全介助"
        Me.RadioButton205.Text = "全介助"
        Me.RadioButton205.UseVisualStyleBackColor = True
        '
        'RadioButton206
        '
        Me.RadioButton206.AutoSize = True
        Me.RadioButton206.ForeColor = System.Drawing.Color.Black
        Me.RadioButton206.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton206.Name = "RadioButton206"
        Me.RadioButton206.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton206.TabIndex = 2
        Me.RadioButton206.TabStop = True
        Me.RadioButton206.Tag = "屋外移動,varchar,10,一部介助"
        Me.RadioButton206.Text = "一部介助"
        Me.RadioButton206.UseVisualStyleBackColor = True
        '
        'RadioButton207
        '
        Me.RadioButton207.AutoSize = True
        Me.RadioButton207.ForeColor = System.Drawing.Color.Black
        Me.RadioButton207.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton207.Name = "RadioButton207"
        Me.RadioButton207.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton207.TabIndex = 0
        Me.RadioButton207.TabStop = True
        Me.RadioButton207.Tag = "屋外移動,varchar,10,自立"
        Me.RadioButton207.Text = "自立"
        Me.RadioButton207.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.RadioButton200)
        Me.Panel26.Controls.Add(Me.RadioButton201)
        Me.Panel26.Controls.Add(Me.RadioButton202)
        Me.Panel26.Controls.Add(Me.RadioButton203)
        Me.Panel26.Location = New System.Drawing.Point(97, 217)
        Me.Panel26.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(373, 25)
        Me.Panel26.TabIndex = 8
        '
        'RadioButton200
        '
        Me.RadioButton200.AutoSize = True
        Me.RadioButton200.ForeColor = System.Drawing.Color.Black
        Me.RadioButton200.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton200.Name = "RadioButton200"
        Me.RadioButton200.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton200.TabIndex = 1
        Me.RadioButton200.TabStop = True
        Me.RadioButton200.Tag = "室内移動,varchar,10,見守り"
        Me.RadioButton200.Text = "見守り"
        Me.RadioButton200.UseVisualStyleBackColor = True
        '
        'RadioButton201
        '
        Me.RadioButton201.AutoSize = True
        Me.RadioButton201.ForeColor = System.Drawing.Color.Black
        Me.RadioButton201.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton201.Name = "RadioButton201"
        Me.RadioButton201.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton201.TabIndex = 3
        Me.RadioButton201.TabStop = True
        Me.RadioButton201.Tag = "室内移動,varchar,10,全介助"
        Me.RadioButton201.Text = "全介助"
        Me.RadioButton201.UseVisualStyleBackColor = True
        '
        'RadioButton202
        '
        Me.RadioButton202.AutoSize = True
        Me.RadioButton202.ForeColor = System.Drawing.Color.Black
        Me.RadioButton202.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton202.Name = "RadioButton202"
        Me.RadioButton202.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton202.TabIndex = 2
        Me.RadioButton202.TabStop = True
        Me.RadioButton202.Tag = "室内移動,varchar,10,一部介助"
        Me.RadioButton202.Text = "一部介助"
        Me.RadioButton202.UseVisualStyleBackColor = True
        '
        'RadioButton203
        '
        Me.RadioButton203.AutoSize = True
        Me.RadioButton203.ForeColor = System.Drawing.Color.Black
        Me.RadioButton203.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton203.Name = "RadioButton203"
        Me.RadioButton203.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton203.TabIndex = 0
        Me.RadioButton203.TabStop = True
        Me.RadioButton203.Tag = "室内移動,varchar,10,自立"
        Me.RadioButton203.Text = "自立"
        Me.RadioButton203.UseVisualStyleBackColor = True
    End Sub

End Class
