Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        '
        'RadioButton168
        '
        Me.RadioButton168.Tag = "入れ歯,varchar,10,無"
        Me.RadioButton168.Text = "無"
        Me.RadioButton168.UseVisualStyleBackColor = True
        '
        'RadioButton169
        '
        Me.RadioButton169.AutoSize = True
        Me.RadioButton169.ForeColor = System.Drawing.Color.Black
        Me.RadioButton169.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton169.Name = "RadioButton169"
        Me.RadioButton169.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton169.TabIndex = 1
        Me.RadioButton169.TabStop = True
        Me.RadioButton169.Tag = "入れ歯,varchar,10,有"
        Me.RadioButton169.Text = "有"
        Me.RadioButton169.UseVisualStyleBackColor = True
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(71, 94)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(407, 19)
        Me.TextBox33.TabIndex = 2
        Me.TextBox33.Tag = "入れ歯_テキスト,varchar,66"
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.Panel40)
        Me.GroupBox37.Controls.Add(Me.Panel107)
        Me.GroupBox37.Controls.Add(Me.Panel106)
        Me.GroupBox37.Controls.Add(Me.Panel103)
        Me.GroupBox37.Controls.Add(Me.Panel102)
        Me.GroupBox37.Controls.Add(Me.Panel100)
        Me.GroupBox37.Controls.Add(Me.Panel99)
        Me.GroupBox37.Controls.Add(Me.gb_a3_8)
        Me.GroupBox37.Controls.Add(Me.Panel162)
        Me.GroupBox37.Controls.Add(Me.Panel163)
        Me.GroupBox37.Controls.Add(Me.Panel164)
        Me.GroupBox37.Controls.Add(Me.TextBox34)
        Me.GroupBox37.Controls.Add(Me.TextBox35)
        Me.GroupBox37.Controls.Add(Me.TextBox36)
        Me.GroupBox37.Controls.Add(Me.TextBox37)
        Me.GroupBox37.Controls.Add(Me.Label157)
        Me.GroupBox37.Controls.Add(Me.TextBox38)
        Me.GroupBox37.Controls.Add(Me.Label158)
        Me.GroupBox37.Controls.Add(Me.TextBox39)
        Me.GroupBox37.Controls.Add(Me.Label159)
        Me.GroupBox37.ForeColor = System.Drawing.Color.Black
        Me.GroupBox37.Location = New System.Drawing.Point(4, 223)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(914, 345)
        Me.GroupBox37.TabIndex = 1
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "皮膚の状態"
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.RadioButton233)
        Me.Panel40.Controls.Add(Me.Label110)
        Me.Panel40.Controls.Add(Me.RadioButton234)
        Me.Panel40.Location = New System.Drawing.Point(7, 22)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(325, 35)
        Me.Panel40.TabIndex = 0
        '
        'RadioButton233
        '
        Me.RadioButton233.AutoSize = True
        Me.RadioButton233.ForeColor = System.Drawing.Color.Black
        Me.RadioButton233.Location = New System.Drawing.Point(222, 9)
        Me.RadioButton233.Name = "RadioButton233"
        Me.RadioButton233.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton233.TabIndex = 1
        Me.RadioButton233.TabStop = True
        Me.RadioButton233.Tag = "皮膚支障,varchar,10,支障あり"
        Me.RadioButton233.Text = "支障あり"
        Me.RadioButton233.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.ForeColor = System.Drawing.Color.Black
        Me.Label110.Location = New System.Drawing.Point(9, 5)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(108, 25)
        Me.Label110.TabIndex = 142
        Me.Label110.Text = "皮膚・褥瘡の問題"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton234
        '
        Me.RadioButton234.AutoSize = True
        Me.RadioButton234.ForeColor = System.Drawing.Color.Black
        Me.RadioButton234.Location = New System.Drawing.Point(135, 9)
        Me.RadioButton234.Name = "RadioButton234"
        Me.RadioButton234.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton234.TabIndex = 0
        Me.RadioButton234.TabStop = True
        Me.RadioButton234.Tag = "皮膚支障,varchar,10,支障なし"
        Me.RadioButton234.Text = "支障なし"
        Me.RadioButton234.UseVisualStyleBackColor = True
        '
        'Panel107
        '
        Me.Panel107.Controls.Add(Me.Label165)
        Me.Panel107.Location = New System.Drawing.Point(27, 311)
        Me.Panel107.Name = "Panel107"
        Me.Panel107.Size = New System.Drawing.Size(44, 25)
        Me.Panel107.TabIndex = 158
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.ForeColor = System.Drawing.Color.Black
        Me.Label165.Location = New System.Drawing.Point(2, 5)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(41, 12)
        Me.Label165.TabIndex = 0
        Me.Label165.Text = "その他"
        '
        'Panel106
        '
        Me.Panel106.Controls.Add(Me.Label133)
        Me.Panel106.Location = New System.Drawing.Point(27, 280)
        Me.Panel106.Name = "Panel106"
        Me.Panel106.Size = New System.Drawing.Size(44, 25)
        Me.Panel106.TabIndex = 157
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(2, 5)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(41, 12)
        Me.Label133.TabIndex = 0
        Me.Label133.Text = "感染症"
        '
        'Panel103
        '
        Me.Panel103.Controls.Add(Me.Label131)
        Me.Panel103.Location = New System.Drawing.Point(27, 249)
        Me.Panel103.Name = "Panel103"
        Me.Panel103.Size = New System.Drawing.Size(44, 25)
        Me.Panel103.TabIndex = 156
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.ForeColor = System.Drawing.Color.Black
        Me.Label131.Location = New System.Drawing.Point(2, 5)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(29, 12)
        Me.Label131.TabIndex = 0
        Me.Label131.Text = "疥癬"
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.Label130)
        Me.Panel102.Location = New System.Drawing.Point(27, 185)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(44, 25)
        Me.Panel102.TabIndex = 155
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.ForeColor = System.Drawing.Color.Black
        Me.Label130.Location = New System.Drawing.Point(2, 5)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(29, 12)
        Me.Label130.TabIndex = 0
        Me.Label130.Text = "湿疹"
        '
        'Panel100
        '
        Me.Panel100.Controls.Add(Me.Label129)
        Me.Panel100.Location = New System.Drawing.Point(27, 124)
        Me.Panel100.Name = "Panel100"
        Me.Panel100.Size = New System.Drawing.Size(44, 25)
        Me.Panel100.TabIndex = 154
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Location = New System.Drawing.Point(2, 5)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(41, 12)
        Me.Label129.TabIndex = 0
        Me.Label129.Text = "かゆみ"
        '
        'Panel99
        '
        Me.Panel99.Controls.Add(Me.Label128)
        Me.Panel99.Location = New System.Drawing.Point(27, 63)
        Me.Panel99.Name = "Panel99"
        Me.Panel99.Size = New System.Drawing.Size(44, 25)
        Me.Panel99.TabIndex = 153
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(2, 5)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(29, 12)
        Me.Label128.TabIndex = 0
        Me.Label128.Text = "褥瘡"
        '
        'gb_a3_8
        '
        Me.gb_a3_8.Controls.Add(Me.ttb_a3_8)
        Me.gb_a3_8.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_8.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_8.Name = "gb_a3_8"
        Me.gb_a3_8.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_8.TabIndex = 10
        Me.gb_a3_8.TabStop = False
        Me.gb_a3_8.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_8
        '
        Me.ttb_a3_8.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_8.Multiline = True
        Me.ttb_a3_8.Name = "ttb_a3_8"
        Me.ttb_a3_8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_8.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_8.TabIndex = 0
        Me.ttb_a3_8.Tag = "皮膚の状態,varchar"
        '
        'Panel162
        '
        Me.Panel162.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel162.Controls.Add(Me.RadioButton170)
        Me.Panel162.Controls.Add(Me.RadioButton171)
        Me.Panel162.Location = New System.Drawing.Point(71, 185)
        Me.Panel162.Name = "Panel162"
        Me.Panel162.Size = New System.Drawing.Size(145, 25)
        Me.Panel162.TabIndex = 5
        '
        'RadioButton170
        '
        Me.RadioButton170.AutoSize = True
        Me.RadioButton170.ForeColor = System.Drawing.Color.Black
        Me.RadioButton170.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton170.Name = "RadioButton170"
        Me.RadioButton170.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton170.TabIndex = 0
        Me.RadioButton170.TabStop = True
        Me.RadioButton170.Tag = "湿疹,varchar,10,無"
        Me.RadioButton170.Text = "無"
        Me.RadioButton170.UseVisualStyleBackColor = True
        '
        'RadioButton171
        '
        Me.RadioButton171.AutoSize = True
        Me.RadioButton171.ForeColor = System.Drawing.Color.Black
        Me.RadioButton171.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton171.Name = "RadioButton171"
        Me.RadioButton171.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton171.TabIndex = 1
        Me.RadioButton171.TabStop = True
        Me.RadioButton171.Tag = "湿疹,varchar,10,有"
        Me.RadioButton171.Text = "有"
        Me.RadioButton171.UseVisualStyleBackColor = True
        '
        'Panel163
        '
        Me.Panel163.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel163.Controls.Add(Me.RadioButton172)
        Me.Panel163.Controls.Add(Me.RadioButton173)
        Me.Panel163.Location = New System.Drawing.Point(71, 124)
        Me.Panel163.Name = "Panel163"
        Me.Panel163.Size = New System.Drawing.Size(145, 25)
        Me.Panel163.TabIndex = 3
        '
        'RadioButton172
        '
        Me.RadioButton172.AutoSize = True
        Me.RadioButton172.ForeColor = System.Drawing.Color.Black
        Me.RadioButton172.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton172.Name = "RadioButton172"
        Me.RadioButton172.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton172.TabIndex = 0
        Me.RadioButton172.TabStop = True
        Me.RadioButton172.Tag = "かゆみ,varchar,10,無"
        Me.RadioButton172.Text = "無"
        Me.RadioButton172.UseVisualStyleBackColor = True
        '
        'RadioButton173
        '
        Me.RadioButton173.AutoSize = True
        Me.RadioButton173.ForeColor = System.Drawing.Color.Black
        Me.RadioButton173.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton173.Name = "RadioButton173"
        Me.RadioButton173.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton173.TabIndex = 1
        Me.RadioButton173.TabStop = True
        Me.RadioButton173.Tag = "かゆみ,varchar,10,有"
        Me.RadioButton173.Text = "有"
        Me.RadioButton173.UseVisualStyleBackColor = True
        '
        'Panel164
        '
        Me.Panel164.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel164.Controls.Add(Me.RadioButton174)
        Me.Panel164.Controls.Add(Me.RadioButton175)
        Me.Panel164.Location = New System.Drawing.Point(71, 63)
        Me.Panel164.Name = "Panel164"
        Me.Panel164.Size = New System.Drawing.Size(145, 25)
        Me.Panel164.TabIndex = 1
        '
        'RadioButton174
        '
        Me.RadioButton174.AutoSize = True
        Me.RadioButton174.ForeColor = System.Drawing.Color.Black
        Me.RadioButton174.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton174.Name = "RadioButton174"
        Me.RadioButton174.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton174.TabIndex = 0
        Me.RadioButton174.TabStop = True
        Me.RadioButton174.Tag = "辱そう,varchar,10,無"
        Me.RadioButton174.Text = "無"
        Me.RadioButton174.UseVisualStyleBackColor = True
        '
        'RadioButton175
        '
        Me.RadioButton175.AutoSize = True
        Me.RadioButton175.ForeColor = System.Drawing.Color.Black
        Me.RadioButton175.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton175.Name = "RadioButton175"
        Me.RadioButton175.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton175.TabIndex = 1
        Me.RadioButton175.TabStop = True
        Me.RadioButton175.Tag = "辱そう,varchar,10,有"
        Me.RadioButton175.Text = "有"
        Me.RadioButton175.UseVisualStyleBackColor = True
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(71, 313)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(378, 19)
        Me.TextBox34.TabIndex = 9
        Me.TextBox34.Tag = "皮膚_その他,varchar,82"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(71, 282)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(378, 19)
        Me.TextBox35.TabIndex = 8
        Me.TextBox35.Tag = "感染症,varchar,82"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(71, 252)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(378, 19)
        Me.TextBox36.TabIndex = 7
        Me.TextBox36.Tag = "疥癬,varchar,82"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(139, 217)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(309, 19)
        Me.TextBox37.TabIndex = 6
        Me.TextBox37.Tag = "湿疹_テキスト,varchar,50"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.ForeColor = System.Drawing.Color.Black
        Me.Label157.Location = New System.Drawing.Point(72, 221)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(65, 12)
        Me.Label157.TabIndex = 10
        Me.Label157.Text = "部位・程度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(140, 156)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(309, 19)
        Me.TextBox38.TabIndex = 4
        Me.TextBox38.Tag = "かゆみ_テキスト,varchar,50"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.ForeColor = System.Drawing.Color.Black
        Me.Label158.Location = New System.Drawing.Point(72, 160)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(65, 12)
        Me.Label158.TabIndex = 6
        Me.Label158.Text = "部位・程度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(140, 95)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(309, 19)
        Me.TextBox39.TabIndex = 2
        Me.TextBox39.Tag = "辱そう_テキスト,varchar,50"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.ForeColor = System.Drawing.Color.Black
        Me.Label159.Location = New System.Drawing.Point(72, 99)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(65, 12)
        Me.Label159.TabIndex = 2
        Me.Label159.Text = "部位・程度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Panel39)
        Me.GroupBox38.Controls.Add(Me.Panel98)
        Me.GroupBox38.Controls.Add(Me.Panel95)
        Me.GroupBox38.Controls.Add(Me.Panel94)
        Me.GroupBox38.Controls.Add(Me.Panel91)
        Me.GroupBox38.Controls.Add(Me.Panel17)
        Me.GroupBox38.Controls.Add(Me.Panel48)
        Me.GroupBox38.Controls.Add(Me.Panel49)
        Me.GroupBox38.Controls.Add(Me.Panel51)
        Me.GroupBox38.Controls.Add(Me.gb_a3_7)
        Me.GroupBox38.Controls.Add(Me.CheckBox33)
        Me.GroupBox38.Controls.Add(Me.CheckBox34)
        Me.GroupBox38.Controls.Add(Me.CheckBox35)
        Me.GroupBox38.Controls.Add(Me.CheckBox36)
        Me.GroupBox38.ForeColor = System.Drawing.Color.Black
        Me.GroupBox38.Location = New System.Drawing.Point(4, 7)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(912, 204)
        Me.GroupBox38.TabIndex = 0
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "排 泄"
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.RadioButton231)
        Me.Panel39.Controls.Add(Me.Label105)
        Me.Panel39.Controls.Add(Me.RadioButton232)
        Me.Panel39.Location = New System.Drawing.Point(7, 22)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(271, 35)
        Me.Panel39.TabIndex = 0
        '
        'RadioButton231
        '
        Me.RadioButton231.AutoSize = True
        Me.RadioButton231.ForeColor = System.Drawing.Color.Black
        Me.RadioButton231.Location = New System.Drawing.Point(182, 9)
        Me.RadioButton231.Name = "RadioButton231"
        Me.RadioButton231.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton231.TabIndex = 1
        Me.RadioButton231.TabStop = True
        Me.RadioButton231.Tag = "排尿排便支障,varchar,10,支障あり"
        Me.RadioButton231.Text = "支障あり"
        Me.RadioButton231.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Location = New System.Drawing.Point(9, 5)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(66, 25)
        Me.Label105.TabIndex = 142
        Me.Label105.Text = "排尿・排便"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton232
        '
        Me.RadioButton232.AutoSize = True
        Me.RadioButton232.ForeColor = System.Drawing.Color.Black
        Me.RadioButton232.Location = New System.Drawing.Point(95, 9)
        Me.RadioButton232.Name = "RadioButton232"
        Me.RadioButton232.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton232.TabIndex = 0
        Me.RadioButton232.TabStop = True
        Me.RadioButton232.Tag = "排尿排便支障,varchar,10,支障なし"
        Me.RadioButton232.Text = "支障なし"
        Me.RadioButton232.UseVisualStyleBackColor = True
        '
        'Panel98
        '
        Me.Panel98.Controls.Add(Me.Label80)
        Me.Panel98.Location = New System.Drawing.Point(27, 135)
        Me.Panel98.Name = "Panel98"
        Me.Panel98.Size = New System.Drawing.Size(44, 25)
        Me.Panel98.TabIndex = 152
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(2, 5)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 12)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "便秘"
        '
        'Panel95
        '
        Me.Panel95.Controls.Add(Me.Label78)
        Me.Panel95.Location = New System.Drawing.Point(27, 111)
        Me.Panel95.Name = "Panel95"
        Me.Panel95.Size = New System.Drawing.Size(44, 25)
        Me.Panel95.TabIndex = 152
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(2, 5)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 12)
        Me.Label78.TabIndex = 0
        Me.Label78.Text = "失禁"
        '
        'Panel94
        '
        Me.Panel94.Controls.Add(Me.Label76)
        Me.Panel94.Location = New System.Drawing.Point(27, 87)
        Me.Panel94.Name = "Panel94"
        Me.Panel94.Size = New System.Drawing.Size(44, 25)
        Me.Panel94.TabIndex = 152
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(2, 5)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(29, 12)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "便意"
        '
        'Panel91
        '
        Me.Panel91.Controls.Add(Me.Label74)
        Me.Panel91.Location = New System.Drawing.Point(27, 63)
        Me.Panel91.Name = "Panel91"
        Me.Panel91.Size = New System.Drawing.Size(44, 25)
        Me.Panel91.TabIndex = 151
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(2, 5)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(29, 12)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "尿意"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.RadioButton182)
        Me.Panel17.Controls.Add(Me.RadioButton183)
        Me.Panel17.Location = New System.Drawing.Point(71, 63)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(145, 25)
        Me.Panel17.TabIndex = 1
        '
        'RadioButton182
        '
        Me.RadioButton182.AutoSize = True
        Me.RadioButton182.ForeColor = System.Drawing.Color.Black
        Me.RadioButton182.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton182.Name = "RadioButton182"
        Me.RadioButton182.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton182.TabIndex = 1
        Me.RadioButton182.TabStop = True
        Me.RadioButton182.Tag = "尿意,varchar,10,無"
        Me.RadioButton182.Text = "無"
        Me.RadioButton182.UseVisualStyleBackColor = True
        '
        'RadioButton183
        '
        Me.RadioButton183.AutoSize = True
        Me.RadioButton183.ForeColor = System.Drawing.Color.Black
        Me.RadioButton183.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton183.Name = "RadioButton183"
        Me.RadioButton183.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton183.TabIndex = 0
        Me.RadioButton183.TabStop = True
        Me.RadioButton183.Tag = "尿意,varchar,10,有"
        Me.RadioButton183.Text = "有"
        Me.RadioButton183.UseVisualStyleBackColor = True
        '
        'Panel48
        '
        Me.Panel48.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel48.Controls.Add(Me.RadioButton180)
        Me.Panel48.Controls.Add(Me.RadioButton181)
        Me.Panel48.Location = New System.Drawing.Point(71, 87)
        Me.Panel48.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(145, 25)
        Me.Panel48.TabIndex = 2
        '
        'RadioButton180
        '
        Me.RadioButton180.AutoSize = True
        Me.RadioButton180.ForeColor = System.Drawing.Color.Black
        Me.RadioButton180.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton180.Name = "RadioButton180"
        Me.RadioButton180.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton180.TabIndex = 1
        Me.RadioButton180.TabStop = True
        Me.RadioButton180.Tag = "便意,varchar,10,無"
        Me.RadioButton180.Text = "無"
        Me.RadioButton180.UseVisualStyleBackColor = True
        '
        'RadioButton181
        '
        Me.RadioButton181.AutoSize = True
        Me.RadioButton181.ForeColor = System.Drawing.Color.Black
        Me.RadioButton181.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton181.Name = "RadioButton181"
        Me.RadioButton181.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton181.TabIndex = 0
        Me.RadioButton181.TabStop = True
        Me.RadioButton181.Tag = "便意,varchar,10,有"
        Me.RadioButton181.Text = "有"
        Me.RadioButton181.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Me.Panel49.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel49.Controls.Add(Me.RadioButton178)
        Me.Panel49.Controls.Add(Me.RadioButton179)
        Me.Panel49.Location = New System.Drawing.Point(71, 111)
        Me.Panel49.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(145, 25)
        Me.Panel49.TabIndex = 3
        '
        'RadioButton178
        '
        Me.RadioButton178.AutoSize = True
        Me.RadioButton178.ForeColor = System.Drawing.Color.Black
        Me.RadioButton178.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton178.Name = "RadioButton178"
        Me.RadioButton178.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton178.TabIndex = 0
        Me.RadioButton178.TabStop = True
        Me.RadioButton178.Tag = "失禁,varchar,10,無"
        Me.RadioButton178.Text = "無"
        Me.RadioButton178.UseVisualStyleBackColor = True
        '
        'RadioButton179
        '
        Me.RadioButton179.AutoSize = True
        Me.RadioButton179.ForeColor = System.Drawing.Color.Black
        Me.RadioButton179.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton179.Name = "RadioButton179"
        Me.RadioButton179.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton179.TabIndex = 1
        Me.RadioButton179.TabStop = True
        Me.RadioButton179.Tag = "失禁,varchar,10,有"
        Me.RadioButton179.Text = "有"
        Me.RadioButton179.UseVisualStyleBackColor = True
        '
        'Panel51
        '
        Me.Panel51.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel51.Controls.Add(Me.RadioButton177)
        Me.Panel51.Controls.Add(Me.RadioButton176)
        Me.Panel51.Location = New System.Drawing.Point(71, 135)
        Me.Panel51.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(145, 25)
        Me.Panel51.TabIndex = 4
        '
        'RadioButton177
        '
        Me.RadioButton177.AutoSize = True
        Me.RadioButton177.ForeColor = System.Drawing.Color.Black
        Me.RadioButton177.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton177.Name = "RadioButton177"
        Me.RadioButton177.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton177.TabIndex = 1
        Me.RadioButton177.TabStop = True
        Me.RadioButton177.Tag = "便秘,varchar,10,有"
        Me.RadioButton177.Text = "有"
        Me.RadioButton177.UseVisualStyleBackColor = True
        '
        'RadioButton176
        '
        Me.RadioButton176.AutoSize = True
        Me.RadioButton176.ForeColor = System.Drawing.Color.Black
        Me.RadioButton176.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton176.Name = "RadioButton176"
        Me.RadioButton176.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton176.TabIndex = 0
        Me.RadioButton176.TabStop = True
        Me.RadioButton176.Tag = "便秘,varchar,10,無"
        Me.RadioButton176.Text = "無"
        Me.RadioButton176.UseVisualStyleBackColor = True
        '
        'gb_a3_7
        '
        Me.gb_a3_7.Controls.Add(Me.ttb_a3_7)
        Me.gb_a3_7.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_7.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_7.Name = "gb_a3_7"
        Me.gb_a3_7.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_7.TabIndex = 9
        Me.gb_a3_7.TabStop = False
        Me.gb_a3_7.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_7
        '
        Me.ttb_a3_7.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_7.Multiline = True
        Me.ttb_a3_7.Name = "ttb_a3_7"
        Me.ttb_a3_7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_7.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_7.TabIndex = 0
        Me.ttb_a3_7.Tag = "排泄_AS,varchar"
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.ForeColor = System.Drawing.Color.Black
        Me.CheckBox33.Location = New System.Drawing.Point(362, 171)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox33.TabIndex = 8
        Me.CheckBox33.Tag = "採尿器"
        Me.CheckBox33.Text = "採尿器"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.ForeColor = System.Drawing.Color.Black
        Me.CheckBox34.Location = New System.Drawing.Point(56, 171)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox34.TabIndex = 5
        Me.CheckBox34.Tag = "おむつ使用"
        Me.CheckBox34.Text = "おむつ使用"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.ForeColor = System.Drawing.Color.Black
        Me.CheckBox35.Location = New System.Drawing.Point(146, 171)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox35.TabIndex = 6
        Me.CheckBox35.Tag = "ポータブルトイレ"
        Me.CheckBox35.Text = "ポータブルトイレ"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.ForeColor = System.Drawing.Color.Black
        Me.CheckBox36.Location = New System.Drawing.Point(272, 171)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox36.TabIndex = 7
        Me.CheckBox36.Tag = "カテーテル"
        Me.CheckBox36.Text = "カテーテル"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'Panelアセスメントシート3
        '
        Me.Panelアセスメントシート3.AutoScroll = True
        Me.Panelアセスメントシート3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panelアセスメントシート3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelアセスメントシート3.Controls.Add(Me.Panel181)
        Me.Panelアセスメントシート3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panelアセスメントシート3.Location = New System.Drawing.Point(12, 146)
        Me.Panelアセスメントシート3.Name = "Panelアセスメントシート3"
        Me.Panelアセスメントシート3.Size = New System.Drawing.Size(950, 490)
        Me.Panelアセスメントシート3.TabIndex = 10
        '
        'Panel181
        '
        Me.Panel181.AutoSize = True
        Me.Panel181.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel181.Controls.Add(Me.gb解決すべき課題)
        Me.Panel181.Location = New System.Drawing.Point(3, 15)
        Me.Panel181.Name = "Panel181"
        Me.Panel181.Size = New System.Drawing.Size(924, 487)
        Me.Panel181.TabIndex = 0
        '
        'gb解決すべき課題
        '
        Me.gb解決すべき課題.ForeColor = System.Drawing.Color.Black
        Me.gb解決すべき課題.Location = New System.Drawing.Point(3, 3)
        Me.gb解決すべき課題.Name = "gb解決すべき課題"
        Me.gb解決すべき課題.Size = New System.Drawing.Size(812, 481)
        Me.gb解決すべき課題.TabIndex = 0
        Me.gb解決すべき課題.TabStop = False
        Me.gb解決すべき課題.Text = "生活全般の解決すべき課題・利用者が望む生活（○○したい、○○になりたい）"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_6_アセス
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 263
        Me.PictureBox1.TabStop = False
        '
        'gp業務モード制御
        '
        Me.gp業務モード制御.Controls.Add(Me.Label169)
        Me.gp業務モード制御.Controls.Add(Me.rdo標準アセスメント_表示モード制御_提供)
        Me.gp業務モード制御.Controls.Add(Me.rdo標準アセスメント_表示モード制御_支援)
        Me.gp業務モード制御.Controls.Add(Me.rdo標準アセスメント_表示モード制御_共通)
        Me.gp業務モード制御.Location = New System.Drawing.Point(719, 100)
        Me.gp業務モード制御.Name = "gp業務モード制御"
        Me.gp業務モード制御.Size = New System.Drawing.Size(263, 42)
        Me.gp業務モード制御.TabIndex = 5
        Me.gp業務モード制御.TabStop = False
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label169.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label169.Location = New System.Drawing.Point(8, 18)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(53, 12)
        Me.Label169.TabIndex = 6
        Me.Label169.Text = "表示対象"
        '
        'rdo標準アセスメント_表示モード制御_提供
        '
        Me.rdo標準アセスメント_表示モード制御_提供.AutoSize = True
        Me.rdo標準アセスメント_表示モード制御_提供.Location = New System.Drawing.Point(142, 16)
        Me.rdo標準アセスメント_表示モード制御_提供.Name = "rdo標準アセスメント_表示モード制御_提供"
        Me.rdo標準アセスメント_表示モード制御_提供.Size = New System.Drawing.Size(47, 16)
        Me.rdo標準アセスメント_表示モード制御_提供.TabIndex = 1
        Me.rdo標準アセスメント_表示モード制御_提供.Tag = "表示モード,varchar,10,提供"
        Me.rdo標準アセスメント_表示モード制御_提供.Text = "提供"
        Me.rdo標準アセスメント_表示モード制御_提供.UseVisualStyleBackColor = True
        '
        'rdo標準アセスメント_表示モード制御_支援
        '
        Me.rdo標準アセスメント_表示モード制御_支援.AutoSize = True
        Me.rdo標準アセスメント_表示モード制御_支援.Location = New System.Drawing.Point(78, 16)
        Me.rdo標準アセスメント_表示モード制御_支援.Name = "rdo標準アセスメント_表示モード制御_支援"
        Me.rdo標準アセスメント_表示モード制御_支援.Size = New System.Drawing.Size(47, 16)
        Me.rdo標準アセスメント_表示モード制御_支援.TabIndex = 0
        Me.rdo標準アセスメント_表示モード制御_支援.Tag = "表示モード,varchar,10,支援"
        Me.rdo標準アセスメント_表示モード制御_支援.Text = "支援"
        Me.rdo標準アセスメント_表示モード制御_支援.UseVisualStyleBackColor = True
        '
        'rdo標準アセスメント_表示モード制御_共通
        '
        Me.rdo標準アセスメント_表示モード制御_共通.AutoSize = True
        Me.rdo標準アセスメント_表示モード制御_共通.Location = New System.Drawing.Point(206, 16)
        Me.rdo標準アセスメント_表示モード制御_共通.Name = "rdo標準アセスメント_表示モード制御_共通"
        Me.rdo標準アセスメント_表示モード制御_共通.Size = New System.Drawing.Size(47, 16)
        Me.rdo標準アセスメント_表示モード制御_共通.TabIndex = 2
        Me.rdo標準アセスメント_表示モード制御_共通.Tag = "表示モード,varchar,10,共通"
        Me.rdo標準アセスメント_表示モード制御_共通.Text = "共通"
        Me.rdo標準アセスメント_表示モード制御_共通.UseVisualStyleBackColor = True
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.TOP画面
        Me.My利用者パネル1._Myケアマネージャ = ""
        Me.My利用者パネル1._My他支援事業所_担当者名 = Nothing
        Me.My利用者パネル1._My他支援事業所名 = Nothing
        Me.My利用者パネル1._My他支援事業所番号 = Nothing
        Me.My利用者パネル1._My利用者連絡先ツールチップ情報 = ""
        Me.My利用者パネル1._My包括支援センター名 = Nothing
        Me.My利用者パネル1._My性別 = ""
        Me.My利用者パネル1._My氏名_名 = ""
        Me.My利用者パネル1._My氏名_名_カナ = ""
        Me.My利用者パネル1._My氏名_姓 = ""
        Me.My利用者パネル1._My氏名_姓_カナ = ""
        Me.My利用者パネル1._My生年月日 = New Date(0)
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(0)
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(0)
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 12
        '
        'f簡易アセスメント
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.gp業務モード制御)
        Me.Controls.Add(Me.Panelフェイスシート1)
        Me.Controls.Add(Me.Panelアセスメントシート1)
        Me.Controls.Add(Me.Panelフェイスシート2)
        Me.Controls.Add(Me.Panelアセスメントシート2)
        Me.Controls.Add(Me.Panelアセスメントシート3)
        Me.Controls.Add(Me.gb切り替えボタン)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.cmbアセスメント作成日)
        Me.Controls.Add(Me.btn印刷)

    End Sub

End Class
