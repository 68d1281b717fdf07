Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()

        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Controls.Add(Me.RadioButton188)
        Me.Panel30.Controls.Add(Me.RadioButton124)
        Me.Panel30.Controls.Add(Me.RadioButton125)
        Me.Panel30.Controls.Add(Me.RadioButton126)
        Me.Panel30.Location = New System.Drawing.Point(97, 49)
        Me.Panel30.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(373, 25)
        Me.Panel30.TabIndex = 1
        '
        'RadioButton188
        '
        Me.RadioButton188.AutoSize = True
        Me.RadioButton188.ForeColor = System.Drawing.Color.Black
        Me.RadioButton188.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton188.Name = "RadioButton188"
        Me.RadioButton188.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton188.TabIndex = 1
        Me.RadioButton188.TabStop = True
        Me.RadioButton188.Tag = "起き上がり,varchar,10,見守り"
        Me.RadioButton188.Text = "見守り"
        Me.RadioButton188.UseVisualStyleBackColor = True
        '
        'RadioButton124
        '
        Me.RadioButton124.AutoSize = True
        Me.RadioButton124.ForeColor = System.Drawing.Color.Black
        Me.RadioButton124.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton124.Name = "RadioButton124"
        Me.RadioButton124.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton124.TabIndex = 3
        Me.RadioButton124.TabStop = True
        Me.RadioButton124.Tag = "起き上がり,varchar,10,全介助"
        Me.RadioButton124.Text = "全介助"
        Me.RadioButton124.UseVisualStyleBackColor = True
        '
        'RadioButton125
        '
        Me.RadioButton125.AutoSize = True
        Me.RadioButton125.ForeColor = System.Drawing.Color.Black
        Me.RadioButton125.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton125.Name = "RadioButton125"
        Me.RadioButton125.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton125.TabIndex = 2
        Me.RadioButton125.TabStop = True
        Me.RadioButton125.Tag = "起き上がり,varchar,10,一部介助"
        Me.RadioButton125.Text = "一部介助"
        Me.RadioButton125.UseVisualStyleBackColor = True
        '
        'RadioButton126
        '
        Me.RadioButton126.AutoSize = True
        Me.RadioButton126.ForeColor = System.Drawing.Color.Black
        Me.RadioButton126.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton126.Name = "RadioButton126"
        Me.RadioButton126.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton126.TabIndex = 0
        Me.RadioButton126.TabStop = True
        Me.RadioButton126.Tag = "起き上がり,varchar,10,自立"
        Me.RadioButton126.Text = "自立"
        Me.RadioButton126.UseVisualStyleBackColor = True
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel37.Controls.Add(Me.RadioButton189)
        Me.Panel37.Controls.Add(Me.RadioButton130)
        Me.Panel37.Controls.Add(Me.RadioButton131)
        Me.Panel37.Controls.Add(Me.RadioButton132)
        Me.Panel37.Location = New System.Drawing.Point(97, 73)
        Me.Panel37.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(373, 25)
        Me.Panel37.TabIndex = 2
        '
        'RadioButton189
        '
        Me.RadioButton189.AutoSize = True
        Me.RadioButton189.ForeColor = System.Drawing.Color.Black
        Me.RadioButton189.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton189.Name = "RadioButton189"
        Me.RadioButton189.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton189.TabIndex = 1
        Me.RadioButton189.TabStop = True
        Me.RadioButton189.Tag = "座位保持,varchar,10,見守り"
        Me.RadioButton189.Text = "見守り"
        Me.RadioButton189.UseVisualStyleBackColor = True
        '
        'RadioButton130
        '
        Me.RadioButton130.AutoSize = True
        Me.RadioButton130.ForeColor = System.Drawing.Color.Black
        Me.RadioButton130.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton130.Name = "RadioButton130"
        Me.RadioButton130.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton130.TabIndex = 3
        Me.RadioButton130.TabStop = True
        Me.RadioButton130.Tag = "座位保持,varchar,10,全介助"
        Me.RadioButton130.Text = "全介助"
        Me.RadioButton130.UseVisualStyleBackColor = True
        '
        'RadioButton131
        '
        Me.RadioButton131.AutoSize = True
        Me.RadioButton131.ForeColor = System.Drawing.Color.Black
        Me.RadioButton131.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton131.Name = "RadioButton131"
        Me.RadioButton131.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton131.TabIndex = 2
        Me.RadioButton131.TabStop = True
        Me.RadioButton131.Tag = "座位保持,varchar,10,一部介助"
        Me.RadioButton131.Text = "一部介助"
        Me.RadioButton131.UseVisualStyleBackColor = True
        '
        'RadioButton132
        '
        Me.RadioButton132.AutoSize = True
        Me.RadioButton132.ForeColor = System.Drawing.Color.Black
        Me.RadioButton132.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton132.Name = "RadioButton132"
        Me.RadioButton132.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton132.TabIndex = 0
        Me.RadioButton132.TabStop = True
        Me.RadioButton132.Tag = "座位保持,varchar,10,自立"
        Me.RadioButton132.Text = "自立"
        Me.RadioButton132.UseVisualStyleBackColor = True
        '
        'Panel41
        '
        Me.Panel41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel41.Controls.Add(Me.RadioButton190)
        Me.Panel41.Controls.Add(Me.RadioButton139)
        Me.Panel41.Controls.Add(Me.RadioButton140)
        Me.Panel41.Controls.Add(Me.RadioButton141)
        Me.Panel41.Location = New System.Drawing.Point(97, 97)
        Me.Panel41.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(373, 25)
        Me.Panel41.TabIndex = 3
        '
        'RadioButton190
        '
        Me.RadioButton190.AutoSize = True
        Me.RadioButton190.ForeColor = System.Drawing.Color.Black
        Me.RadioButton190.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton190.Name = "RadioButton190"
        Me.RadioButton190.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton190.TabIndex = 1
        Me.RadioButton190.TabStop = True
        Me.RadioButton190.Tag = "立ち上がり,varchar,10,見守り"
        Me.RadioButton190.Text = "見守り"
        Me.RadioButton190.UseVisualStyleBackColor = True
        '
        'RadioButton139
        '
        Me.RadioButton139.AutoSize = True
        Me.RadioButton139.ForeColor = System.Drawing.Color.Black
        Me.RadioButton139.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton139.Name = "RadioButton139"
        Me.RadioButton139.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton139.TabIndex = 3
        Me.RadioButton139.TabStop = True
        Me.RadioButton139.Tag = "立ち上がり,varchar,10,全介助"
        Me.RadioButton139.Text = "全介助"
        Me.RadioButton139.UseVisualStyleBackColor = True
        '
        'RadioButton140
        '
        Me.RadioButton140.AutoSize = True
        Me.RadioButton140.ForeColor = System.Drawing.Color.Black
        Me.RadioButton140.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton140.Name = "RadioButton140"
        Me.RadioButton140.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton140.TabIndex = 2
        Me.RadioButton140.TabStop = True
        Me.RadioButton140.Tag = "立ち上がり,varchar,10,一部介助"
        Me.RadioButton140.Text = "一部介助"
        Me.RadioButton140.UseVisualStyleBackColor = True
        '
        'RadioButton141
        '
        Me.RadioButton141.AutoSize = True
        Me.RadioButton141.ForeColor = System.Drawing.Color.Black
        Me.RadioButton141.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton141.Name = "RadioButton141"
        Me.RadioButton141.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton141.TabIndex = 0
        Me.RadioButton141.TabStop = True
        Me.RadioButton141.Tag = "立ち上がり,varchar,10,自立"
        Me.RadioButton141.Text = "自立"
        Me.RadioButton141.UseVisualStyleBackColor = True
        '
        'Panel42
        '
        Me.Panel42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel42.Controls.Add(Me.RadioButton191)
        Me.Panel42.Controls.Add(Me.RadioButton146)
        Me.Panel42.Controls.Add(Me.RadioButton147)
        Me.Panel42.Controls.Add(Me.RadioButton148)
        Me.Panel42.Location = New System.Drawing.Point(97, 121)
        Me.Panel42.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(373, 25)
        Me.Panel42.TabIndex = 4
        '
        'RadioButton191
        '
        Me.RadioButton191.AutoSize = True
        Me.RadioButton191.ForeColor = System.Drawing.Color.Black
        Me.RadioButton191.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton191.Name = "RadioButton191"
        Me.RadioButton191.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton191.TabIndex = 1
        Me.RadioButton191.TabStop = True
        Me.RadioButton191.Tag = "立位保持,varchar,10,見守り"
        Me.RadioButton191.Text = "見守り"
        Me.RadioButton191.UseVisualStyleBackColor = True
        '
        'RadioButton146
        '
        Me.RadioButton146.AutoSize = True
        Me.RadioButton146.ForeColor = System.Drawing.Color.Black
        Me.RadioButton146.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton146.Name = "RadioButton146"
        Me.RadioButton146.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton146.TabIndex = 3
        Me.RadioButton146.TabStop = True
        Me.RadioButton146.Tag = "立位保持,varchar,10,全介助"
        Me.RadioButton146.Text = "全介助"
        Me.RadioButton146.UseVisualStyleBackColor = True
        '
        'RadioButton147
        '
        Me.RadioButton147.AutoSize = True
        Me.RadioButton147.ForeColor = System.Drawing.Color.Black
        Me.RadioButton147.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton147.Name = "RadioButton147"
        Me.RadioButton147.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton147.TabIndex = 2
        Me.RadioButton147.TabStop = True
        Me.RadioButton147.Tag = "立位保持,varchar,10,一部介助"
        Me.RadioButton147.Text = "一部介助"
        Me.RadioButton147.UseVisualStyleBackColor = True
        '
        'RadioButton148
        '
        Me.RadioButton148.AutoSize = True
        Me.RadioButton148.ForeColor = System.Drawing.Color.Black
        Me.RadioButton148.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton148.Name = "RadioButton148"
        Me.RadioButton148.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton148.TabIndex = 0
        Me.RadioButton148.TabStop = True
        Me.RadioButton148.Tag = "立位保持,varchar,10,自立"
        Me.RadioButton148.Text = "自立"
        Me.RadioButton148.UseVisualStyleBackColor = True
        '
        'Panel146
        '
        Me.Panel146.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel146.Controls.Add(Me.RadioButton194)
        Me.Panel146.Controls.Add(Me.RadioButton149)
        Me.Panel146.Controls.Add(Me.RadioButton150)
        Me.Panel146.Controls.Add(Me.RadioButton151)
        Me.Panel146.Location = New System.Drawing.Point(97, 193)
        Me.Panel146.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel146.Name = "Panel146"
        Me.Panel146.Size = New System.Drawing.Size(373, 25)
        Me.Panel146.TabIndex = 7
        '
        'RadioButton194
        '
        Me.RadioButton194.AutoSize = True
        Me.RadioButton194.ForeColor = System.Drawing.Color.Black
        Me.RadioButton194.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton194.Name = "RadioButton194"
        Me.RadioButton194.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton194.TabIndex = 1
        Me.RadioButton194.TabStop = True
        Me.RadioButton194.Tag = "移動,varchar,10,見守り"
        Me.RadioButton194.Text = "見守り"
        Me.RadioButton194.UseVisualStyleBackColor = True
        '
        'RadioButton149
        '
        Me.RadioButton149.AutoSize = True
        Me.RadioButton149.ForeColor = System.Drawing.Color.Black
        Me.RadioButton149.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton149.Name = "RadioButton149"
        Me.RadioButton149.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton149.TabIndex = 3
        Me.RadioButton149.TabStop = True
        Me.RadioButton149.Tag = "移動,varchar,10,全介助"
        Me.RadioButton149.Text = "全介助"
        Me.RadioButton149.UseVisualStyleBackColor = True
        '
        'RadioButton150
        '
        Me.RadioButton150.AutoSize = True
        Me.RadioButton150.ForeColor = System.Drawing.Color.Black
        Me.RadioButton150.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton150.Name = "RadioButton150"
        Me.RadioButton150.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton150.TabIndex = 2
        Me.RadioButton150.TabStop = True
        Me.RadioButton150.Tag = "移動,varchar,10,一部介助"
        Me.RadioButton150.Text = "一部介助"
        Me.RadioButton150.UseVisualStyleBackColor = True
        '
        'RadioButton151
        '
        Me.RadioButton151.AutoSize = True
        Me.RadioButton151.ForeColor = System.Drawing.Color.Black
        Me.RadioButton151.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton151.Name = "RadioButton151"
        Me.RadioButton151.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton151.TabIndex = 0
        Me.RadioButton151.TabStop = True
        Me.RadioButton151.Tag = "移動,varchar,10,自立"
        Me.RadioButton151.Text = "自立"
        Me.RadioButton151.UseVisualStyleBackColor = True
        '
        'Panel147
        '
        Me.Panel147.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel147.Controls.Add(Me.RadioButton192)
        Me.Panel147.Controls.Add(Me.RadioButton152)
        Me.Panel147.Controls.Add(Me.RadioButton153)
        Me.Panel147.Controls.Add(Me.RadioButton154)
        Me.Panel147.Location = New System.Drawing.Point(97, 145)
        Me.Panel147.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel147.Name = "Panel147"
        Me.Panel147.Size = New System.Drawing.Size(373, 25)
        Me.Panel147.TabIndex = 5
        '
        'RadioButton192
        '
        Me.RadioButton192.AutoSize = True
        Me.RadioButton192.ForeColor = System.Drawing.Color.Black
        Me.RadioButton192.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton192.Name = "RadioButton192"
        Me.RadioButton192.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton192.TabIndex = 1
        Me.RadioButton192.TabStop = True
        Me.RadioButton192.Tag = "歩行,varchar,10,見守り"
        Me.RadioButton192.Text = "見守り"
        Me.RadioButton192.UseVisualStyleBackColor = True
        '
        'RadioButton152
        '
        Me.RadioButton152.AutoSize = True
        Me.RadioButton152.ForeColor = System.Drawing.Color.Black
        Me.RadioButton152.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton152.Name = "RadioButton152"
        Me.RadioButton152.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton152.TabIndex = 3
        Me.RadioButton152.TabStop = True
        Me.RadioButton152.Tag = "歩行,varchar,10,全介助"
        Me.RadioButton152.Text = "全介助"
        Me.RadioButton152.UseVisualStyleBackColor = True
        '
        'RadioButton153
        '
        Me.RadioButton153.AutoSize = True
        Me.RadioButton153.ForeColor = System.Drawing.Color.Black
        Me.RadioButton153.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton153.Name = "RadioButton153"
        Me.RadioButton153.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton153.TabIndex = 2
        Me.RadioButton153.TabStop = True
        Me.RadioButton153.Tag = "歩行,varchar,10,一部介助"
        Me.RadioButton153.Text = "一部介助"
        Me.RadioButton153.UseVisualStyleBackColor = True
        '
        'RadioButton154
        '
        Me.RadioButton154.AutoSize = True
        Me.RadioButton154.ForeColor = System.Drawing.Color.Black
        Me.RadioButton154.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton154.Name = "RadioButton154"
        Me.RadioButton154.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton154.TabIndex = 0
        Me.RadioButton154.TabStop = True
        Me.RadioButton154.Tag = "歩行,varchar,10,自立"
        Me.RadioButton154.Text = "自立"
        Me.RadioButton154.UseVisualStyleBackColor = True
        '
        'Panel154
        '
        Me.Panel154.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel154.Controls.Add(Me.RadioButton193)
        Me.Panel154.Controls.Add(Me.RadioButton155)
        Me.Panel154.Controls.Add(Me.RadioButton156)
        Me.Panel154.Controls.Add(Me.RadioButton157)
        Me.Panel154.Location = New System.Drawing.Point(97, 169)
        Me.Panel154.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel154.Name = "Panel154"
        Me.Panel154.Size = New System.Drawing.Size(373, 25)
        Me.Panel154.TabIndex = 6
        '
        'RadioButton193
        '
        Me.RadioButton193.AutoSize = True
        Me.RadioButton193.ForeColor = System.Drawing.Color.Black
        Me.RadioButton193.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton193.Name = "RadioButton193"
        Me.RadioButton193.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton193.TabIndex = 1
        Me.RadioButton193.TabStop = True
        Me.RadioButton193.Tag = "移乗,varchar,10,見守り"
        Me.RadioButton193.Text = "見守り"
        Me.RadioButton193.UseVisualStyleBackColor = True
        '
        'RadioButton155
        '
        Me.RadioButton155.AutoSize = True
        Me.RadioButton155.ForeColor = System.Drawing.Color.Black
        Me.RadioButton155.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton155.Name = "RadioButton155"
        Me.RadioButton155.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton155.TabIndex = 3
        Me.RadioButton155.TabStop = True
        Me.RadioButton155.Tag = "移乗,varchar,10,全介助"
        Me.RadioButton155.Text = "全介助"
        Me.RadioButton155.UseVisualStyleBackColor = True
        '
        'RadioButton156
        '
        Me.RadioButton156.AutoSize = True
        Me.RadioButton156.ForeColor = System.Drawing.Color.Black
        Me.RadioButton156.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton156.Name = "RadioButton156"
        Me.RadioButton156.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton156.TabIndex = 2
        Me.RadioButton156.TabStop = True
        Me.RadioButton156.Tag = "移乗,varchar,10,一部介助"
        Me.RadioButton156.Text = "一部介助"
        Me.RadioButton156.UseVisualStyleBackColor = True
        '
        'RadioButton157
        '
        Me.RadioButton157.AutoSize = True
        Me.RadioButton157.ForeColor = System.Drawing.Color.Black
        Me.RadioButton157.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton157.Name = "RadioButton157"
        Me.RadioButton157.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton157.TabIndex = 0
        Me.RadioButton157.TabStop = True
        Me.RadioButton157.Tag = "移乗,varchar,10,自立"
        Me.RadioButton157.Text = "自立"
        Me.RadioButton157.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.RadioButton187)
        Me.Panel29.Controls.Add(Me.RadioButton115)
        Me.Panel29.Controls.Add(Me.RadioButton116)
        Me.Panel29.Controls.Add(Me.RadioButton117)
        Me.Panel29.Location = New System.Drawing.Point(97, 25)
        Me.Panel29.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(373, 25)
        Me.Panel29.TabIndex = 0
        '
        'RadioButton187
        '
        Me.RadioButton187.AutoSize = True
        Me.RadioButton187.ForeColor = System.Drawing.Color.Black
        Me.RadioButton187.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton187.Name = "RadioButton187"
        Me.RadioButton187.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton187.TabIndex = 1
        Me.RadioButton187.TabStop = True
        Me.RadioButton187.Tag = "寝返り,varchar,10,見守り"
        Me.RadioButton187.Text = "見守り"
        Me.RadioButton187.UseVisualStyleBackColor = True
        '
        'RadioButton115
        '
        Me.RadioButton115.AutoSize = True
        Me.RadioButton115.ForeColor = System.Drawing.Color.Black
        Me.RadioButton115.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton115.Name = "RadioButton115"
        Me.RadioButton115.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton115.TabIndex = 3
        Me.RadioButton115.TabStop = True
        Me.RadioButton115.Tag = "寝返り,varchar,10,全介助"
        Me.RadioButton115.Text = "全介助"
        Me.RadioButton115.UseVisualStyleBackColor = True
        '
        'RadioButton116
        '
        Me.RadioButton116.AutoSize = True
        Me.RadioButton116.ForeColor = System.Drawing.Color.Black
        Me.RadioButton116.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton116.Name = "RadioButton116"
        Me.RadioButton116.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton116.TabIndex = 2
        Me.RadioButton116.TabStop = True
        Me.RadioButton116.Tag = "寝返り,varchar,10,一部介助"
        Me.RadioButton116.Text = "一部介助"
        Me.RadioButton116.UseVisualStyleBackColor = True
        '
        'RadioButton117
        '
        Me.RadioButton117.AutoSize = True
        Me.RadioButton117.ForeColor = System.Drawing.Color.Black
        Me.RadioButton117.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton117.Name = "RadioButton117"
        Me.RadioButton117.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton117.TabIndex = 0
        Me.RadioButton117.TabStop = True
        Me.RadioButton117.Tag = "寝返り,varchar,10,自立"
        Me.RadioButton117.Text = "自立"
        Me.RadioButton117.UseVisualStyleBackColor = True
        '
        'Panel68
        '
        Me.Panel68.Controls.Add(Me.Label83)
        Me.Panel68.Location = New System.Drawing.Point(22, 361)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(75, 25)
        Me.Panel68.TabIndex = 221
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(7, 5)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(53, 12)
        Me.Label83.TabIndex = 0
        Me.Label83.Text = "食事摂取"
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.Label99)
        Me.Panel72.Location = New System.Drawing.Point(22, 337)
        Me.Panel72.Name = "Panel72"
        Me.Panel72.Size = New System.Drawing.Size(75, 25)
        Me.Panel72.TabIndex = 220
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(7, 5)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(29, 12)
        Me.Label99.TabIndex = 0
        Me.Label99.Text = "更衣"
        '
        'Panel80
        '
        Me.Panel80.Controls.Add(Me.Label101)
        Me.Panel80.Location = New System.Drawing.Point(22, 289)
        Me.Panel80.Name = "Panel80"
        Me.Panel80.Size = New System.Drawing.Size(75, 25)
        Me.Panel80.TabIndex = 218
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.Location = New System.Drawing.Point(7, 5)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(29, 12)
        Me.Label101.TabIndex = 0
        Me.Label101.Text = "入浴"
        '
        'Panel84
        '
        Me.Panel84.Controls.Add(Me.Label103)
        Me.Panel84.Location = New System.Drawing.Point(22, 265)
        Me.Panel84.Name = "Panel84"
        Me.Panel84.Size = New System.Drawing.Size(75, 25)
        Me.Panel84.TabIndex = 217
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.Location = New System.Drawing.Point(7, 5)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(53, 12)
        Me.Label103.TabIndex = 0
        Me.Label103.Text = "移動手段"
        '
        'Panel148
        '
        Me.Panel148.Controls.Add(Me.Label132)
        Me.Panel148.Location = New System.Drawing.Point(22, 193)
        Me.Panel148.Name = "Panel148"
        Me.Panel148.Size = New System.Drawing.Size(75, 25)
        Me.Panel148.TabIndex = 216
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.ForeColor = System.Drawing.Color.Black
        Me.Label132.Location = New System.Drawing.Point(7, 5)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(29, 12)
        Me.Label132.TabIndex = 0
        Me.Label132.Text = "移動"
        '
        'Panel76
        '
        Me.Panel76.Controls.Add(Me.Label107)
        Me.Panel76.Location = New System.Drawing.Point(22, 313)
        Me.Panel76.Name = "Panel76"
        Me.Panel76.Size = New System.Drawing.Size(75, 25)
        Me.Panel76.TabIndex = 219
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Location = New System.Drawing.Point(7, 5)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(29, 12)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "整容"
        '
        'Panel55
        '
        Me.Panel55.Controls.Add(Me.Label108)
        Me.Panel55.Location = New System.Drawing.Point(22, 25)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(75, 25)
        Me.Panel55.TabIndex = 209
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Location = New System.Drawing.Point(7, 5)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(41, 12)
        Me.Label108.TabIndex = 0
        Me.Label108.Text = "寝返り"
        '
        'Panel63
        '
        Me.Panel63.Controls.Add(Me.Label109)
        Me.Panel63.Location = New System.Drawing.Point(22, 385)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(75, 25)
        Me.Panel63.TabIndex = 222
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ForeColor = System.Drawing.Color.Black
        Me.Label109.Location = New System.Drawing.Point(7, 5)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(53, 12)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = "排泄動作"
        '
        'Panel61
        '
        Me.Panel61.Controls.Add(Me.Label111)
        Me.Panel61.Location = New System.Drawing.Point(22, 49)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(75, 25)
        Me.Panel61.TabIndex = 210
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.ForeColor = System.Drawing.Color.Black
        Me.Label111.Location = New System.Drawing.Point(7, 5)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(65, 12)
        Me.Label111.TabIndex = 0
        Me.Label111.Text = "起き上がり"
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.Label113)
        Me.Panel65.Location = New System.Drawing.Point(22, 73)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(75, 25)
        Me.Panel65.TabIndex = 211
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.ForeColor = System.Drawing.Color.Black
        Me.Label113.Location = New System.Drawing.Point(7, 5)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(53, 12)
        Me.Label113.TabIndex = 0
        Me.Label113.Text = "座位保持"
        '
        'Panel70
        '
        Me.Panel70.Controls.Add(Me.Label115)
        Me.Panel70.Location = New System.Drawing.Point(22, 97)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(75, 25)
        Me.Panel70.TabIndex = 212
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.Location = New System.Drawing.Point(7, 5)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(65, 12)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "立ち上がり"
        '
        'Panel77
        '
        Me.Panel77.Controls.Add(Me.Label117)
        Me.Panel77.Location = New System.Drawing.Point(22, 121)
        Me.Panel77.Name = "Panel77"
        Me.Panel77.Size = New System.Drawing.Size(75, 25)
        Me.Panel77.TabIndex = 213
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.ForeColor = System.Drawing.Color.Black
        Me.Label117.Location = New System.Drawing.Point(7, 5)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(53, 12)
        Me.Label117.TabIndex = 0
        Me.Label117.Text = "立位保持"
        '
        'Panel82
        '
        Me.Panel82.Controls.Add(Me.Label119)
        Me.Panel82.Location = New System.Drawing.Point(22, 145)
        Me.Panel82.Name = "Panel82"
        Me.Panel82.Size = New System.Drawing.Size(75, 25)
        Me.Panel82.TabIndex = 214
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.ForeColor = System.Drawing.Color.Black
        Me.Label119.Location = New System.Drawing.Point(7, 4)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(29, 12)
        Me.Label119.TabIndex = 0
        Me.Label119.Text = "歩行"
        '
        'Panel151
        '
        Me.Panel151.Controls.Add(Me.Label134)
        Me.Panel151.Location = New System.Drawing.Point(22, 169)
        Me.Panel151.Name = "Panel151"
        Me.Panel151.Size = New System.Drawing.Size(75, 25)
        Me.Panel151.TabIndex = 215
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.ForeColor = System.Drawing.Color.Black
        Me.Label134.Location = New System.Drawing.Point(7, 5)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(29, 12)
        Me.Label134.TabIndex = 0
        Me.Label134.Text = "移乗"
        '
        'gb_a3_2
        '
        Me.gb_a3_2.Controls.Add(Me.ttb_a3_2)
        Me.gb_a3_2.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_2.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_2.Name = "gb_a3_2"
        Me.gb_a3_2.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_2.TabIndex = 17
        Me.gb_a3_2.TabStop = False
        Me.gb_a3_2.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_2
        '
        Me.ttb_a3_2.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_2.Multiline = True
        Me.ttb_a3_2.Name = "ttb_a3_2"
        Me.ttb_a3_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_2.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_2.TabIndex = 137
        Me.ttb_a3_2.Tag = "ADL,varchar"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(889, 12)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(29, 12)
        Me.Label135.TabIndex = 4
        Me.Label135.Text = "回目"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ComboBox4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox4.Location = New System.Drawing.Point(837, 7)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(47, 20)
        Me.ComboBox4.TabIndex = 3
        Me.ComboBox4.Tag = "アセスメント回数,varchar,10"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(730, 12)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(101, 12)
        Me.Label136.TabIndex = 2
        Me.Label136.Text = "アセスメント回数"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"", "初回", "定期", "退院退所時", "状態変化"})
        Me.ComboBox6.Location = New System.Drawing.Point(622, 7)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox6.TabIndex = 1
        Me.ComboBox6.Tag = "アセスメント理由,varchar,24"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(515, 10)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(101, 12)
        Me.Label137.TabIndex = 0
        Me.Label137.Text = "アセスメント理由"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.gb_a3_1)
        Me.GroupBox29.Controls.Add(Me.txt服用中の薬)
        Me.GroupBox29.Controls.Add(Me.TextBox22)
        Me.GroupBox29.Controls.Add(Me.txt既往症)
        Me.GroupBox29.Controls.Add(Me.Label138)
        Me.GroupBox29.Controls.Add(Me.Label139)
        Me.GroupBox29.Controls.Add(Me.Label140)
        Me.GroupBox29.Controls.Add(Me.GroupBox30)
        Me.GroupBox29.ForeColor = System.Drawing.Color.Black
        Me.GroupBox29.Location = New System.Drawing.Point(4, 27)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(914, 683)
        Me.GroupBox29.TabIndex = 5
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "健康状態"
        '
        'gb_a3_1
        '
        Me.gb_a3_1.Controls.Add(Me.ttb_a3_1)
        Me.gb_a3_1.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_1.Location = New System.Drawing.Point(506, 20)
        Me.gb_a3_1.Name = "gb_a3_1"
        Me.gb_a3_1.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_1.TabIndex = 13
        Me.gb_a3_1.TabStop = False
        Me.gb_a3_1.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_1
        '
        Me.ttb_a3_1.Location = New System.Drawing.Point(8, 16)
        Me.ttb_a3_1.Multiline = True
        Me.ttb_a3_1.Name = "ttb_a3_1"
        Me.ttb_a3_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_1.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_1.TabIndex = 0
        Me.ttb_a3_1.Tag = "健康状態,varchar"
        '
        'txt服用中の薬
        '
        Me.txt服用中の薬.Location = New System.Drawing.Point(15, 294)
        Me.txt服用中の薬.Multiline = True
        Me.txt服用中の薬.Name = "txt服用中の薬"
        Me.txt服用中の薬.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt服用中の薬.Size = New System.Drawing.Size(411, 126)
        Me.txt服用中の薬.TabIndex = 5
        Me.txt服用中の薬.Tag = "服用中の薬,varchar"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(15, 164)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox22.Size = New System.Drawing.Size(484, 103)
        Me.TextBox22.TabIndex = 3
        Me.TextBox22.Tag = "現症病,varchar"
        '
        'txt既往症
        '
        Me.txt既往症.Location = New System.Drawing.Point(15, 37)
        Me.txt既往症.Multiline = True
        Me.txt既往症.Name = "txt既往症"
        Me.txt既往症.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt既往症.Size = New System.Drawing.Size(484, 103)
        Me.txt既往症.TabIndex = 1
        Me.txt既往症.Tag = "既往症,varchar"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.ForeColor = System.Drawing.Color.Black
        Me.Label138.Location = New System.Drawing.Point(17, 274)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(41, 12)
        Me.Label138.TabIndex = 4
        Me.Label138.Text = "薬情報"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.Location = New System.Drawing.Point(15, 20)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(41, 12)
        Me.Label139.TabIndex = 0
        Me.Label139.Text = "既往症"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.Location = New System.Drawing.Point(15, 148)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(41, 12)
        Me.Label140.TabIndex = 2
        Me.Label140.Text = "現症病" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.GroupBox15)
        Me.GroupBox30.Controls.Add(Me.TextBox24)
        Me.GroupBox30.Controls.Add(Me.Label141)
        Me.GroupBox30.Controls.Add(Me.TextBox25)
        Me.GroupBox30.Controls.Add(Me.CheckBox13)
        Me.GroupBox30.Controls.Add(Me.Label142)
        Me.GroupBox30.Controls.Add(Me.CheckBox8)
        Me.GroupBox30.Controls.Add(Me.CheckBox5)
        Me.GroupBox30.Controls.Add(Me.CheckBox10)
        Me.GroupBox30.Controls.Add(Me.CheckBox6)
        Me.GroupBox30.Controls.Add(Me.CheckBox11)
        Me.GroupBox30.Controls.Add(Me.CheckBox9)
        Me.GroupBox30.Controls.Add(Me.CheckBox4)
        Me.GroupBox30.Controls.Add(Me.CheckBox3)
        Me.GroupBox30.Controls.Add(Me.CheckBox12)
        Me.GroupBox30.ForeColor = System.Drawing.Color.Black
        Me.GroupBox30.Location = New System.Drawing.Point(14, 431)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(554, 237)
        Me.GroupBox30.TabIndex = 6
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "現在の症状"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txt健康状態特記事項)
        Me.GroupBox15.ForeColor = System.Drawing.Color.Black
        Me.GroupBox15.Location = New System.Drawing.Point(8, 111)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(532, 118)
        Me.GroupBox15.TabIndex = 12
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "特記事項"
        '
        'txt健康状態特記事項
        '
        Me.txt健康状態特記事項.Location = New System.Drawing.Point(11, 20)
        Me.txt健康状態特記事項.Multiline = True
        Me.txt健康状態特記事項.Name = "txt健康状態特記事項"
        Me.txt健康状態特記事項.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt健康状態特記事項.Size = New System.Drawing.Size(484, 90)
        Me.txt健康状態特記事項.TabIndex = 0
        Me.txt健康状態特記事項.Tag = "健康状態特記事項,varchar"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(80, 84)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(305, 19)
        Me.TextBox24.TabIndex = 11
        Me.TextBox24.Tag = "痛み_テキスト,varchar,50"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(389, 87)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(17, 12)
        Me.Label141.TabIndex = 128
        Me.Label141.Text = "）"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(112, 63)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(304, 19)
        Me.TextBox25.TabIndex = 9
        Me.TextBox25.Tag = "麻痺_テキスト,varchar,50"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(19, 87)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox13.TabIndex = 10
        Me.CheckBox13.Tag = "痛み"
        Me.CheckBox13.Text = "痛み（"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(422, 66)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(17, 12)
        Me.Label142.TabIndex = 130
        Me.Label142.Text = "）"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(184, 23)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox8.TabIndex = 2
        Me.CheckBox8.Tag = "頻尿"
        Me.CheckBox8.Text = "頻尿"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(87, 23)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox5.TabIndex = 1
        Me.CheckBox5.Tag = "排尿困難"
        Me.CheckBox5.Text = "排尿困難"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(256, 45)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox10.TabIndex = 7
        Me.CheckBox10.Tag = "めまい"
        Me.CheckBox10.Text = "めまい"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(19, 66)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox6.TabIndex = 8
        Me.CheckBox6.Tag = "麻痺"
        Me.CheckBox6.Text = "麻痺・拘縮（"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(87, 45)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox11.TabIndex = 5
        Me.CheckBox11.Tag = "吐き気"
        Me.CheckBox11.Text = "吐き気"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(184, 45)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox9.TabIndex = 6
        Me.CheckBox9.Tag = "浮腫"
        Me.CheckBox9.Text = "浮腫"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(19, 45)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox4.TabIndex = 4
        Me.CheckBox4.Tag = "嘔吐"
        Me.CheckBox4.Text = "嘔吐"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(256, 23)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Tag = "うつ状態"
        Me.CheckBox3.Text = "うつ状態"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(19, 23)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox12.TabIndex = 0
        Me.CheckBox12.Tag = "下痢"
        Me.CheckBox12.Text = "下痢"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'RadioButton218
        '
        Me.RadioButton218.AutoSize = True
        Me.RadioButton218.ForeColor = System.Drawing.Color.Black
        Me.RadioButton218.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton218.Name = "RadioButton218"
        Me.RadioButton218.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton218.TabIndex = 4
        Me.RadioButton218.TabStop = True
        Me.RadioButton218.Tag = "買物,varchar,10,見守り"
        Me.RadioButton218.Text = "見守り"
        Me.RadioButton218.UseVisualStyleBackColor = True
        '
        'RadioButton103
        '
        Me.RadioButton103.AutoSize = True
        Me.RadioButton103.ForeColor = System.Drawing.Color.Black
        Me.RadioButton103.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton103.Name = "RadioButton103"
        Me.RadioButton103.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton103.TabIndex = 2
        Me.RadioButton103.TabStop = True
        Me.RadioButton103.Tag = "買物,varchar,10,全介助"
        Me.RadioButton103.Text = "全介助"
        Me.RadioButton103.UseVisualStyleBackColor = True
        '
        'RadioButton104
        '
        Me.RadioButton104.AutoSize = True
        Me.RadioButton104.ForeColor = System.Drawing.Color.Black
        Me.RadioButton104.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton104.Name = "RadioButton104"
        Me.RadioButton104.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton104.TabIndex = 1
        Me.RadioButton104.TabStop = True
        Me.RadioButton104.Tag = "買物,varchar,10,一部介助"
        Me.RadioButton104.Text = "一部介助"
        Me.RadioButton104.UseVisualStyleBackColor = True
        '
        'RadioButton105
        '
        Me.RadioButton105.AutoSize = True
        Me.RadioButton105.ForeColor = System.Drawing.Color.Black
        Me.RadioButton105.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton105.Name = "RadioButton105"
        Me.RadioButton105.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton105.TabIndex = 0
        Me.RadioButton105.TabStop = True
        Me.RadioButton105.Tag = "買物,varchar,10,自立"
        Me.RadioButton105.Text = "自立"
        Me.RadioButton105.UseVisualStyleBackColor = True
        '
        'Panelアセスメントシート2
        '
        Me.Panelアセスメントシート2.AutoScroll = True
        Me.Panelアセスメントシート2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panelアセスメントシート2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelアセスメントシート2.Controls.Add(Me.Panel155)
        Me.Panelアセスメントシート2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panelアセスメントシート2.Location = New System.Drawing.Point(12, 140)
        Me.Panelアセスメントシート2.Name = "Panelアセスメントシート2"
        Me.Panelアセスメントシート2.Size = New System.Drawing.Size(950, 490)
        Me.Panelアセスメントシート2.TabIndex = 9
    End Sub

End Class
