Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(2, 7)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(77, 12)
        Me.Label82.TabIndex = 0
        Me.Label82.Text = "社会活動参加"
        '
        'gb_a3_6
        '
        Me.gb_a3_6.Controls.Add(Me.ttb_a3_6)
        Me.gb_a3_6.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_6.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_6.Name = "gb_a3_6"
        Me.gb_a3_6.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_6.TabIndex = 5
        Me.gb_a3_6.TabStop = False
        Me.gb_a3_6.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_6
        '
        Me.ttb_a3_6.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_6.Multiline = True
        Me.ttb_a3_6.Name = "ttb_a3_6"
        Me.ttb_a3_6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_6.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_6.TabIndex = 0
        Me.ttb_a3_6.Tag = "社会との関わり,varchar"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Panel20)
        Me.GroupBox26.Controls.Add(Me.Panel52)
        Me.GroupBox26.Controls.Add(Me.Panel23)
        Me.GroupBox26.Controls.Add(Me.Panel22)
        Me.GroupBox26.Controls.Add(Me.Panel81)
        Me.GroupBox26.Controls.Add(Me.Panel78)
        Me.GroupBox26.Controls.Add(Me.Panel74)
        Me.GroupBox26.Controls.Add(Me.gb_a3_4)
        Me.GroupBox26.ForeColor = System.Drawing.Color.Black
        Me.GroupBox26.Location = New System.Drawing.Point(4, 1495)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(915, 240)
        Me.GroupBox26.TabIndex = 9
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "認知"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.RadioButton227)
        Me.Panel20.Controls.Add(Me.Label91)
        Me.Panel20.Controls.Add(Me.RadioButton228)
        Me.Panel20.Location = New System.Drawing.Point(7, 22)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(244, 35)
        Me.Panel20.TabIndex = 0
        '
        'RadioButton227
        '
        Me.RadioButton227.AutoSize = True
        Me.RadioButton227.ForeColor = System.Drawing.Color.Black
        Me.RadioButton227.Location = New System.Drawing.Point(151, 9)
        Me.RadioButton227.Name = "RadioButton227"
        Me.RadioButton227.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton227.TabIndex = 1
        Me.RadioButton227.TabStop = True
        Me.RadioButton227.Tag = "認知支障,varchar,10,支障あり"
        Me.RadioButton227.Text = "支障あり"
        Me.RadioButton227.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(9, 5)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(33, 25)
        Me.Label91.TabIndex = 142
        Me.Label91.Text = "認知"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton228
        '
        Me.RadioButton228.AutoSize = True
        Me.RadioButton228.ForeColor = System.Drawing.Color.Black
        Me.RadioButton228.Location = New System.Drawing.Point(60, 9)
        Me.RadioButton228.Name = "RadioButton228"
        Me.RadioButton228.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton228.TabIndex = 0
        Me.RadioButton228.TabStop = True
        Me.RadioButton228.Tag = "認知支障,varchar,10,支障なし"
        Me.RadioButton228.Text = "支障なし"
        Me.RadioButton228.UseVisualStyleBackColor = True
        '
        'Panel52
        '
        Me.Panel52.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel52.Controls.Add(Me.RadioButton65)
        Me.Panel52.Controls.Add(Me.RadioButton66)
        Me.Panel52.Location = New System.Drawing.Point(86, 198)
        Me.Panel52.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel52.Name = "Panel52"
        Me.Panel52.Size = New System.Drawing.Size(407, 25)
        Me.Panel52.TabIndex = 3
        '
        'RadioButton65
        '
        Me.RadioButton65.AutoSize = True
        Me.RadioButton65.ForeColor = System.Drawing.Color.Black
        Me.RadioButton65.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton65.TabIndex = 1
        Me.RadioButton65.TabStop = True
        Me.RadioButton65.Tag = "言語理解,varchar,10,問題あり"
        Me.RadioButton65.Text = "問題あり"
        Me.RadioButton65.UseVisualStyleBackColor = True
        '
        'RadioButton66
        '
        Me.RadioButton66.AutoSize = True
        Me.RadioButton66.ForeColor = System.Drawing.Color.Black
        Me.RadioButton66.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton66.TabIndex = 0
        Me.RadioButton66.TabStop = True
        Me.RadioButton66.Tag = "言語理解,varchar,10,問題なし"
        Me.RadioButton66.Text = "問題なし"
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.chk精神状態_せん妄)
        Me.Panel23.Controls.Add(Me.chk精神状態_興奮)
        Me.Panel23.Controls.Add(Me.chk精神状態_幻覚)
        Me.Panel23.Controls.Add(Me.chk精神症状_妄想)
        Me.Panel23.Controls.Add(Me.TextBox19)
        Me.Panel23.Controls.Add(Me.Label85)
        Me.Panel23.Controls.Add(Me.Label86)
        Me.Panel23.Controls.Add(Me.CheckBox7)
        Me.Panel23.Controls.Add(Me.CheckBox1)
        Me.Panel23.Location = New System.Drawing.Point(86, 115)
        Me.Panel23.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(407, 84)
        Me.Panel23.TabIndex = 2
        '
        'chk精神状態_せん妄
        '
        Me.chk精神状態_せん妄.AutoSize = True
        Me.chk精神状態_せん妄.ForeColor = System.Drawing.Color.Black
        Me.chk精神状態_せん妄.Location = New System.Drawing.Point(181, 9)
        Me.chk精神状態_せん妄.Name = "chk精神状態_せん妄"
        Me.chk精神状態_せん妄.Size = New System.Drawing.Size(60, 16)
        Me.chk精神状態_せん妄.TabIndex = 13
        Me.chk精神状態_せん妄.Tag = "精神状態_せん妄,varchar,1"
        Me.chk精神状態_せん妄.Text = "せん妄"
        Me.chk精神状態_せん妄.UseVisualStyleBackColor = True
        '
        'chk精神状態_興奮
        '
        Me.chk精神状態_興奮.AutoSize = True
        Me.chk精神状態_興奮.ForeColor = System.Drawing.Color.Black
        Me.chk精神状態_興奮.Location = New System.Drawing.Point(127, 9)
        Me.chk精神状態_興奮.Name = "chk精神状態_興奮"
        Me.chk精神状態_興奮.Size = New System.Drawing.Size(48, 16)
        Me.chk精神状態_興奮.TabIndex = 12
        Me.chk精神状態_興奮.Tag = "精神状態_興奮,varchar,1"
        Me.chk精神状態_興奮.Text = "興奮"
        Me.chk精神状態_興奮.UseVisualStyleBackColor = True
        '
        'chk精神状態_幻覚
        '
        Me.chk精神状態_幻覚.AutoSize = True
        Me.chk精神状態_幻覚.ForeColor = System.Drawing.Color.Black
        Me.chk精神状態_幻覚.Location = New System.Drawing.Point(71, 9)
        Me.chk精神状態_幻覚.Name = "chk精神状態_幻覚"
        Me.chk精神状態_幻覚.Size = New System.Drawing.Size(48, 16)
        Me.chk精神状態_幻覚.TabIndex = 11
        Me.chk精神状態_幻覚.Tag = "精神状態_幻覚,varchar,1"
        Me.chk精神状態_幻覚.Text = "幻覚"
        Me.chk精神状態_幻覚.UseVisualStyleBackColor = True
        '
        'chk精神症状_妄想
        '
        Me.chk精神症状_妄想.AutoSize = True
        Me.chk精神症状_妄想.ForeColor = System.Drawing.Color.Black
        Me.chk精神症状_妄想.Location = New System.Drawing.Point(17, 9)
        Me.chk精神症状_妄想.Name = "chk精神症状_妄想"
        Me.chk精神症状_妄想.Size = New System.Drawing.Size(48, 16)
        Me.chk精神症状_妄想.TabIndex = 10
        Me.chk精神症状_妄想.Tag = "精神状態_妄想,varchar,1"
        Me.chk精神症状_妄想.Text = "妄想"
        Me.chk精神症状_妄想.UseVisualStyleBackColor = True
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(148, 43)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(245, 19)
        Me.TextBox19.TabIndex = 5
        Me.TextBox19.Tag = "精神状態_その他_テキスト,varchar,40"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(4, 49)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(17, 12)
        Me.Label85.TabIndex = 2
        Me.Label85.Text = "（"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(395, 48)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(17, 12)
        Me.Label86.TabIndex = 6
        Me.Label86.Text = "）"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.ForeColor = System.Drawing.Color.Black
        Me.CheckBox7.Location = New System.Drawing.Point(91, 46)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox7.TabIndex = 4
        Me.CheckBox7.Tag = "精神状態_その他"
        Me.CheckBox7.Text = "その他"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(22, 47)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Tag = "物取られ"
        Me.CheckBox1.Text = "物取られ"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.Label87)
        Me.Panel22.Controls.Add(Me.RadioButton72)
        Me.Panel22.Controls.Add(Me.TextBox20)
        Me.Panel22.Controls.Add(Me.RadioButton73)
        Me.Panel22.Location = New System.Drawing.Point(86, 63)
        Me.Panel22.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(407, 53)
        Me.Panel22.TabIndex = 1
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(389, 30)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(17, 12)
        Me.Label87.TabIndex = 3
        Me.Label87.Text = "）"
        '
        'RadioButton72
        '
        Me.RadioButton72.AutoSize = True
        Me.RadioButton72.ForeColor = System.Drawing.Color.Black
        Me.RadioButton72.Location = New System.Drawing.Point(17, 28)
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton72.TabIndex = 1
        Me.RadioButton72.TabStop = True
        Me.RadioButton72.Tag = "物忘れ,varchar,10,あり"
        Me.RadioButton72.Text = "あり（"
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(77, 27)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(307, 19)
        Me.TextBox20.TabIndex = 2
        Me.TextBox20.Tag = "物忘れ_テキスト,varchar,50"
        '
        'RadioButton73
        '
        Me.RadioButton73.AutoSize = True
        Me.RadioButton73.ForeColor = System.Drawing.Color.Black
        Me.RadioButton73.Location = New System.Drawing.Point(17, 5)
        Me.RadioButton73.Name = "RadioButton73"
        Me.RadioButton73.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton73.TabIndex = 0
        Me.RadioButton73.TabStop = True
        Me.RadioButton73.Tag = "物忘れ,varchar,10,なし"
        Me.RadioButton73.Text = "なし"
        Me.RadioButton73.UseVisualStyleBackColor = True
        '
        'Panel81
        '
        Me.Panel81.Controls.Add(Me.Label124)
        Me.Panel81.Location = New System.Drawing.Point(27, 198)
        Me.Panel81.Name = "Panel81"
        Me.Panel81.Size = New System.Drawing.Size(75, 25)
        Me.Panel81.TabIndex = 152
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.Location = New System.Drawing.Point(2, 5)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(53, 12)
        Me.Label124.TabIndex = 0
        Me.Label124.Text = "言語理解"
        '
        'Panel78
        '
        Me.Panel78.Controls.Add(Me.Label84)
        Me.Panel78.Location = New System.Drawing.Point(27, 115)
        Me.Panel78.Name = "Panel78"
        Me.Panel78.Size = New System.Drawing.Size(75, 25)
        Me.Panel78.TabIndex = 152
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(2, 5)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(53, 12)
        Me.Label84.TabIndex = 0
        Me.Label84.Text = "精神症状"
        '
        'Panel74
        '
        Me.Panel74.Controls.Add(Me.Label64)
        Me.Panel74.Location = New System.Drawing.Point(27, 63)
        Me.Panel74.Name = "Panel74"
        Me.Panel74.Size = New System.Drawing.Size(75, 25)
        Me.Panel74.TabIndex = 151
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(2, 5)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(41, 12)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "物忘れ"
        '
        'gb_a3_4
        '
        Me.gb_a3_4.Controls.Add(Me.ttb_a3_4)
        Me.gb_a3_4.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_4.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_4.Name = "gb_a3_4"
        Me.gb_a3_4.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_4.TabIndex = 4
        Me.gb_a3_4.TabStop = False
        Me.gb_a3_4.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_4
        '
        Me.ttb_a3_4.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_4.Multiline = True
        Me.ttb_a3_4.Name = "ttb_a3_4"
        Me.ttb_a3_4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_4.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_4.TabIndex = 0
        Me.ttb_a3_4.Tag = "認知,varchar"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Panel36)
        Me.GroupBox25.Controls.Add(Me.Panel73)
        Me.GroupBox25.Controls.Add(Me.Panel69)
        Me.GroupBox25.Controls.Add(Me.Panel119)
        Me.GroupBox25.Controls.Add(Me.Panel123)
        Me.GroupBox25.Controls.Add(Me.Panel127)
        Me.GroupBox25.Controls.Add(Me.Panel54)
        Me.GroupBox25.Controls.Add(Me.Panel126)
        Me.GroupBox25.Controls.Add(Me.Panel122)
        Me.GroupBox25.Controls.Add(Me.Panel118)
        Me.GroupBox25.Controls.Add(Me.Panel18)
        Me.GroupBox25.Controls.Add(Me.gb_a3_5)
        Me.GroupBox25.ForeColor = System.Drawing.Color.Black
        Me.GroupBox25.Location = New System.Drawing.Point(4, 1744)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(915, 195)
        Me.GroupBox25.TabIndex = 8
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "コミュニケーション"
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.RadioButton226)
        Me.Panel36.Controls.Add(Me.Label89)
        Me.Panel36.Controls.Add(Me.RadioButton225)
        Me.Panel36.Location = New System.Drawing.Point(7, 22)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(358, 35)
        Me.Panel36.TabIndex = 0
        '
        'RadioButton226
        '
        Me.RadioButton226.AutoSize = True
        Me.RadioButton226.ForeColor = System.Drawing.Color.Black
        Me.RadioButton226.Location = New System.Drawing.Point(250, 9)
        Me.RadioButton226.Name = "RadioButton226"
        Me.RadioButton226.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton226.TabIndex = 1
        Me.RadioButton226.TabStop = True
        Me.RadioButton226.Tag = "コミュニケーション支障,varchar,10,支障あり"
        Me.RadioButton226.Text = "支障あり"
        Me.RadioButton226.UseVisualStyleBackColor = True
        '
        'Label89
        '
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(9, 5)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(144, 25)
        Me.Label89.TabIndex = 142
        Me.Label89.Text = "コミュニケーション能力"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton225
        '
        Me.RadioButton225.AutoSize = True
        Me.RadioButton225.ForeColor = System.Drawing.Color.Black
        Me.RadioButton225.Location = New System.Drawing.Point(163, 9)
        Me.RadioButton225.Name = "RadioButton225"
        Me.RadioButton225.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton225.TabIndex = 0
        Me.RadioButton225.TabStop = True
        Me.RadioButton225.Tag = "コミュニケーション支障,varchar,10,支障なし"
        Me.RadioButton225.Text = "支障なし"
        Me.RadioButton225.UseVisualStyleBackColor = True
        '
        'Panel73
        '
        Me.Panel73.Controls.Add(Me.Label122)
        Me.Panel73.Location = New System.Drawing.Point(300, 135)
        Me.Panel73.Name = "Panel73"
        Me.Panel73.Size = New System.Drawing.Size(48, 25)
        Me.Panel73.TabIndex = 151
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.ForeColor = System.Drawing.Color.Black
        Me.Label122.Location = New System.Drawing.Point(2, 5)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(41, 12)
        Me.Label122.TabIndex = 0
        Me.Label122.Text = "補聴器"
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.Label66)
        Me.Panel69.Location = New System.Drawing.Point(27, 135)
        Me.Panel69.Name = "Panel69"
        Me.Panel69.Size = New System.Drawing.Size(75, 25)
        Me.Panel69.TabIndex = 150
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(2, 5)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(29, 12)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "聴力"
        '
        'Panel119
        '
        Me.Panel119.Controls.Add(Me.Label68)
        Me.Panel119.Location = New System.Drawing.Point(27, 111)
        Me.Panel119.Name = "Panel119"
        Me.Panel119.Size = New System.Drawing.Size(75, 25)
        Me.Panel119.TabIndex = 149
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(3, 5)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(29, 12)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "視力"
        '
        'Panel123
        '
        Me.Panel123.Controls.Add(Me.Label70)
        Me.Panel123.Location = New System.Drawing.Point(27, 87)
        Me.Panel123.Name = "Panel123"
        Me.Panel123.Size = New System.Drawing.Size(75, 25)
        Me.Panel123.TabIndex = 148
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(2, 6)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(65, 12)
        Me.Label70.TabIndex = 0
        Me.Label70.Text = "他者の理解"
        '
        'Panel127
        '
        Me.Panel127.Controls.Add(Me.Label72)
        Me.Panel127.Location = New System.Drawing.Point(27, 63)
        Me.Panel127.Name = "Panel127"
        Me.Panel127.Size = New System.Drawing.Size(75, 25)
        Me.Panel127.TabIndex = 147
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(2, 5)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(65, 12)
        Me.Label72.TabIndex = 0
        Me.Label72.Text = "意思の伝達"
        '
        'Panel54
        '
        Me.Panel54.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel54.Controls.Add(Me.RadioButton253)
        Me.Panel54.Controls.Add(Me.RadioButton254)
        Me.Panel54.Location = New System.Drawing.Point(348, 135)
        Me.Panel54.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel54.Name = "Panel54"
        Me.Panel54.Size = New System.Drawing.Size(133, 25)
        Me.Panel54.TabIndex = 5
        '
        'RadioButton253
        '
        Me.RadioButton253.AutoSize = True
        Me.RadioButton253.ForeColor = System.Drawing.Color.Black
        Me.RadioButton253.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton253.Name = "RadioButton253"
        Me.RadioButton253.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton253.TabIndex = 0
        Me.RadioButton253.TabStop = True
        Me.RadioButton253.Tag = "補聴器,varchar,10,無"
        Me.RadioButton253.Text = "無"
        Me.RadioButton253.UseVisualStyleBackColor = True
        '
        'RadioButton254
        '
        Me.RadioButton254.AutoSize = True
        Me.RadioButton254.ForeColor = System.Drawing.Color.Black
        Me.RadioButton254.Location = New System.Drawing.Point(73, 4)
        Me.RadioButton254.Name = "RadioButton254"
        Me.RadioButton254.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton254.TabIndex = 1
        Me.RadioButton254.TabStop = True
        Me.RadioButton254.Tag = "補聴器,varchar,10,有"
        Me.RadioButton254.Text = "有"
        Me.RadioButton254.UseVisualStyleBackColor = True
        '
        'Panel126
        '
        Me.Panel126.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel126.Controls.Add(Me.RadioButton88)
        Me.Panel126.Controls.Add(Me.RadioButton89)
        Me.Panel126.Location = New System.Drawing.Point(102, 63)
        Me.Panel126.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel126.Name = "Panel126"
        Me.Panel126.Size = New System.Drawing.Size(196, 25)
        Me.Panel126.TabIndex = 1
        '
        'RadioButton88
        '
        Me.RadioButton88.AutoSize = True
        Me.RadioButton88.ForeColor = System.Drawing.Color.Black
        Me.RadioButton88.Location = New System.Drawing.Point(96, 4)
        Me.RadioButton88.Name = "RadioButton88"
        Me.RadioButton88.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton88.TabIndex = 1
        Me.RadioButton88.TabStop = True
        Me.RadioButton88.Tag = "意思の伝達,varchar,10,問題あり"
        Me.RadioButton88.Text = "問題あり"
        Me.RadioButton88.UseVisualStyleBackColor = True
        '
        'RadioButton89
        '
        Me.RadioButton89.AutoSize = True
        Me.RadioButton89.ForeColor = System.Drawing.Color.Black
        Me.RadioButton89.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton89.Name = "RadioButton89"
        Me.RadioButton89.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton89.TabIndex = 0
        Me.RadioButton89.TabStop = True
        Me.RadioButton89.Tag = "意思の伝達,varchar,10,問題なし"
        Me.RadioButton89.Text = "問題なし"
        Me.RadioButton89.UseVisualStyleBackColor = True
        '
        'Panel122
        '
        Me.Panel122.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel122.Controls.Add(Me.RadioButton86)
        Me.Panel122.Controls.Add(Me.RadioButton87)
        Me.Panel122.Location = New System.Drawing.Point(102, 87)
        Me.Panel122.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel122.Name = "Panel122"
        Me.Panel122.Size = New System.Drawing.Size(196, 25)
        Me.Panel122.TabIndex = 2
        '
        'RadioButton86
        '
        Me.RadioButton86.AutoSize = True
        Me.RadioButton86.ForeColor = System.Drawing.Color.Black
        Me.RadioButton86.Location = New System.Drawing.Point(96, 4)
        Me.RadioButton86.Name = "RadioButton86"
        Me.RadioButton86.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton86.TabIndex = 1
        Me.RadioButton86.TabStop = True
        Me.RadioButton86.Tag = "他者の理解,varchar,10,問題あり"
        Me.RadioButton86.Text = "問題あり"
        Me.RadioButton86.UseVisualStyleBackColor = True
        '
        'RadioButton87
        '
        Me.RadioButton87.AutoSize = True
        Me.RadioButton87.ForeColor = System.Drawing.Color.Black
        Me.RadioButton87.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton87.Name = "RadioButton87"
        Me.RadioButton87.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton87.TabIndex = 0
        Me.RadioButton87.TabStop = True
        Me.RadioButton87.Tag = "他者の理解,varchar,10,問題なし"
        Me.RadioButton87.Text = "問題なし"
        Me.RadioButton87.UseVisualStyleBackColor = True
        '
        'Panel118
        '
        Me.Panel118.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel118.Controls.Add(Me.RadioButton84)
        Me.Panel118.Controls.Add(Me.RadioButton85)
        Me.Panel118.Location = New System.Drawing.Point(102, 111)
        Me.Panel118.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel118.Name = "Panel118"
        Me.Panel118.Size = New System.Drawing.Size(196, 25)
        Me.Panel118.TabIndex = 3
        '
        'RadioButton84
        '
        Me.RadioButton84.AutoSize = True
        Me.RadioButton84.ForeColor = System.Drawing.Color.Black
        Me.RadioButton84.Location = New System.Drawing.Point(96, 4)
        Me.RadioButton84.Name = "RadioButton84"
        Me.RadioButton84.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton84.TabIndex = 1
        Me.RadioButton84.TabStop = True
        Me.RadioButton84.Tag = "視力,varchar,10,問題あり"
        Me.RadioButton84.Text = "問題あり"
        Me.RadioButton84.UseVisualStyleBackColor = True
        '
        'RadioButton85
        '
        Me.RadioButton85.AutoSize = True
        Me.RadioButton85.ForeColor = System.Drawing.Color.Black
        Me.RadioButton85.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton85.Name = "RadioButton85"
        Me.RadioButton85.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton85.TabIndex = 0
        Me.RadioButton85.TabStop = True
        Me.RadioButton85.Tag = "視力,varchar,10,問題なし"
        Me.RadioButton85.Text = "問題なし"
        Me.RadioButton85.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.RadioButton63)
        Me.Panel18.Controls.Add(Me.RadioButton64)
        Me.Panel18.Location = New System.Drawing.Point(102, 135)
        Me.Panel18.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(196, 25)
        Me.Panel18.TabIndex = 4
        '
        'RadioButton63
        '
        Me.RadioButton63.AutoSize = True
        Me.RadioButton63.ForeColor = System.Drawing.Color.Black
        Me.RadioButton63.Location = New System.Drawing.Point(96, 4)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton63.TabIndex = 1
        Me.RadioButton63.TabStop = True
        Me.RadioButton63.Tag = "聴力,varchar,10,問題あり"
        Me.RadioButton63.Text = "問題あり"
        Me.RadioButton63.UseVisualStyleBackColor = True
        '
        'RadioButton64
        '
        Me.RadioButton64.AutoSize = True
        Me.RadioButton64.ForeColor = System.Drawing.Color.Black
        Me.RadioButton64.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton64.TabIndex = 0
        Me.RadioButton64.TabStop = True
        Me.RadioButton64.Tag = "聴力,varchar,10,問題なし"
        Me.RadioButton64.Text = "問題なし"
        Me.RadioButton64.UseVisualStyleBackColor = True
        '
        'gb_a3_5
        '
        Me.gb_a3_5.Controls.Add(Me.ttb_a3_5)
        Me.gb_a3_5.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_5.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_5.Name = "gb_a3_5"
        Me.gb_a3_5.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_5.TabIndex = 6
        Me.gb_a3_5.TabStop = False
        Me.gb_a3_5.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_5
        '
        Me.ttb_a3_5.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_5.Multiline = True
        Me.ttb_a3_5.Name = "ttb_a3_5"
        Me.ttb_a3_5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_5.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_5.TabIndex = 0
        Me.ttb_a3_5.Tag = "コミニュケーション,varchar"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Panel66)
        Me.GroupBox27.Controls.Add(Me.Panel53)
        Me.GroupBox27.Controls.Add(Me.Panel62)
        Me.GroupBox27.Controls.Add(Me.Panel25)
        Me.GroupBox27.Controls.Add(Me.Panel113)
        Me.GroupBox27.Controls.Add(Me.Panel24)
        Me.GroupBox27.Controls.Add(Me.Panel110)
        Me.GroupBox27.Controls.Add(Me.Panel109)
        Me.GroupBox27.Controls.Add(Me.Panel59)
        Me.GroupBox27.Controls.Add(Me.Panel105)
        Me.GroupBox27.Controls.Add(Me.Panel104)
        Me.GroupBox27.Controls.Add(Me.Panel101)
        Me.GroupBox27.Controls.Add(Me.Panel88)
        Me.GroupBox27.Controls.Add(Me.Panel64)
        Me.GroupBox27.Controls.Add(Me.Panel92)
        Me.GroupBox27.Controls.Add(Me.Panel97)
        Me.GroupBox27.Controls.Add(Me.Panel96)
        Me.GroupBox27.Controls.Add(Me.Panel89)
        Me.GroupBox27.Controls.Add(Me.Panel108)
        Me.GroupBox27.Controls.Add(Me.Panel93)
        Me.GroupBox27.Controls.Add(Me.gb_a3_3)
        Me.GroupBox27.ForeColor = System.Drawing.Color.Black
        Me.GroupBox27.Location = New System.Drawing.Point(4, 1194)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(915, 295)
        Me.GroupBox27.TabIndex = 7
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "ＩＡＤＬ"
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.Label97)
        Me.Panel66.Location = New System.Drawing.Point(22, 245)
        Me.Panel66.Name = "Panel66"
        Me.Panel66.Size = New System.Drawing.Size(75, 33)
        Me.Panel66.TabIndex = 26
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Location = New System.Drawing.Point(7, 5)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(65, 24)
        Me.Label97.TabIndex = 0
        Me.Label97.Text = "整理・物品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "の管理"
        '
        'Panel53
        '
        Me.Panel53.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel53.Controls.Add(Me.RadioButton61)
        Me.Panel53.Controls.Add(Me.RadioButton62)
        Me.Panel53.Controls.Add(Me.RadioButton245)
        Me.Panel53.Controls.Add(Me.RadioButton246)
        Me.Panel53.Location = New System.Drawing.Point(97, 94)
        Me.Panel53.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel53.Name = "Panel53"
        Me.Panel53.Size = New System.Drawing.Size(373, 25)
        Me.Panel53.TabIndex = 3
        '
        'RadioButton61
        '
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.ForeColor = System.Drawing.Color.Black
        Me.RadioButton61.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton61.TabIndex = 1
        Me.RadioButton61.TabStop = True
        Me.RadioButton61.Tag = "買物,varchar,10,見守り"
        Me.RadioButton61.Text = "見守り"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'RadioButton62
        '
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.ForeColor = System.Drawing.Color.Black
        Me.RadioButton62.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton62.TabIndex = 3
        Me.RadioButton62.TabStop = True
        Me.RadioButton62.Tag = "買物,varchar,10,全介助"
        Me.RadioButton62.Text = "全介助"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'RadioButton245
        '
        Me.RadioButton245.AutoSize = True
        Me.RadioButton245.ForeColor = System.Drawing.Color.Black
        Me.RadioButton245.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton245.Name = "RadioButton245"
        Me.RadioButton245.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton245.TabIndex = 2
        Me.RadioButton245.TabStop = True
        Me.RadioButton245.Tag = "買物,varchar,10,一部介助"
        Me.RadioButton245.Text = "一部介助"
        Me.RadioButton245.UseVisualStyleBackColor = True
        '
        'RadioButton246
        '
        Me.RadioButton246.AutoSize = True
        Me.RadioButton246.ForeColor = System.Drawing.Color.Black
        Me.RadioButton246.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton246.Name = "RadioButton246"
        Me.RadioButton246.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton246.TabIndex = 0
        Me.RadioButton246.TabStop = True
        Me.RadioButton246.Tag = "買物,varchar,10,自立"
        Me.RadioButton246.Text = "自立"
        Me.RadioButton246.UseVisualStyleBackColor = True
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.Label94)
        Me.Panel62.Location = New System.Drawing.Point(22, 214)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(75, 34)
        Me.Panel62.TabIndex = 25
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(7, 5)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(65, 24)
        Me.Label94.TabIndex = 0
        Me.Label94.Text = "交通機関の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "利用"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.RadioButton224)
        Me.Panel25.Controls.Add(Me.RadioButton212)
        Me.Panel25.Controls.Add(Me.RadioButton213)
        Me.Panel25.Controls.Add(Me.RadioButton214)
        Me.Panel25.Location = New System.Drawing.Point(97, 245)
        Me.Panel25.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(373, 31)
        Me.Panel25.TabIndex = 9
        '
        'RadioButton224
        '
        Me.RadioButton224.AutoSize = True
        Me.RadioButton224.ForeColor = System.Drawing.Color.Black
        Me.RadioButton224.Location = New System.Drawing.Point(96, 7)
        Me.RadioButton224.Name = "RadioButton224"
        Me.RadioButton224.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton224.TabIndex = 1
        Me.RadioButton224.TabStop = True
        Me.RadioButton224.Tag = "整理物品,varchar,10,見守り"
        Me.RadioButton224.Text = "見守り"
        Me.RadioButton224.UseVisualStyleBackColor = True
        '
        'RadioButton212
        '
        Me.RadioButton212.AutoSize = True
        Me.RadioButton212.ForeColor = System.Drawing.Color.Black
        Me.RadioButton212.Location = New System.Drawing.Point(281, 7)
        Me.RadioButton212.Name = "RadioButton212"
        Me.RadioButton212.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton212.TabIndex = 3
        Me.RadioButton212.TabStop = True
        Me.RadioButton212.Tag = "整理物品,varchar,10,全介助"
        Me.RadioButton212.Text = "全介助"
        Me.RadioButton212.UseVisualStyleBackColor = True
        '
        'RadioButton213
        '
        Me.RadioButton213.AutoSize = True
        Me.RadioButton213.ForeColor = System.Drawing.Color.Black
        Me.RadioButton213.Location = New System.Drawing.Point(181, 7)
        Me.RadioButton213.Name = "RadioButton213"
        Me.RadioButton213.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton213.TabIndex = 2
        Me.RadioButton213.TabStop = True
        Me.RadioButton213.Tag = "整理物品,varchar,10,一部介助"
        Me.RadioButton213.Text = "一部介助"
        Me.RadioButton213.UseVisualStyleBackColor = True
        '
        'RadioButton214
        '
        Me.RadioButton214.AutoSize = True
        Me.RadioButton214.ForeColor = System.Drawing.Color.Black
        Me.RadioButton214.Location = New System.Drawing.Point(17, 7)
        Me.RadioButton214.Name = "RadioButton214"
        Me.RadioButton214.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton214.TabIndex = 0
        Me.RadioButton214.TabStop = True
        Me.RadioButton214.Tag = "整理物品,varchar,10,自立"
        Me.RadioButton214.Text = "自立"
        Me.RadioButton214.UseVisualStyleBackColor = True
        '
        'Panel113
        '
        Me.Panel113.Controls.Add(Me.Label90)
        Me.Panel113.Location = New System.Drawing.Point(22, 22)
        Me.Panel113.Name = "Panel113"
        Me.Panel113.Size = New System.Drawing.Size(75, 25)
        Me.Panel113.TabIndex = 17
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(7, 5)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(29, 12)
        Me.Label90.TabIndex = 0
        Me.Label90.Text = "調理"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.RadioButton223)
        Me.Panel24.Controls.Add(Me.RadioButton74)
        Me.Panel24.Controls.Add(Me.RadioButton75)
        Me.Panel24.Controls.Add(Me.RadioButton76)
        Me.Panel24.Location = New System.Drawing.Point(97, 214)
        Me.Panel24.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(373, 33)
        Me.Panel24.TabIndex = 8
        '
        'RadioButton223
        '
        Me.RadioButton223.AutoSize = True
        Me.RadioButton223.ForeColor = System.Drawing.Color.Black
        Me.RadioButton223.Location = New System.Drawing.Point(96, 7)
        Me.RadioButton223.Name = "RadioButton223"
        Me.RadioButton223.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton223.TabIndex = 1
        Me.RadioButton223.TabStop = True
        Me.RadioButton223.Tag = "交通機関,varchar,10,見守り"
        Me.RadioButton223.Text = "見守り"
        Me.RadioButton223.UseVisualStyleBackColor = True
        '
        'RadioButton74
        '
        Me.RadioButton74.AutoSize = True
        Me.RadioButton74.ForeColor = System.Drawing.Color.Black
        Me.RadioButton74.Location = New System.Drawing.Point(281, 7)
        Me.RadioButton74.Name = "RadioButton74"
        Me.RadioButton74.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton74.TabIndex = 3
        Me.RadioButton74.TabStop = True
        Me.RadioButton74.Tag = "交通機関,varchar,10,全介助"
        Me.RadioButton74.Text = "全介助"
        Me.RadioButton74.UseVisualStyleBackColor = True
        '
        'RadioButton75
        '
        Me.RadioButton75.AutoSize = True
        Me.RadioButton75.ForeColor = System.Drawing.Color.Black
        Me.RadioButton75.Location = New System.Drawing.Point(17, 7)
        Me.RadioButton75.Name = "RadioButton75"
        Me.RadioButton75.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton75.TabIndex = 0
        Me.RadioButton75.TabStop = True
        Me.RadioButton75.Tag = "交通機関,varchar,10,自立"
        Me.RadioButton75.Text = "自立"
        Me.RadioButton75.UseVisualStyleBackColor = True
        '
        'RadioButton76
        '
        Me.RadioButton76.AutoSize = True
        Me.RadioButton76.ForeColor = System.Drawing.Color.Black
        Me.RadioButton76.Location = New System.Drawing.Point(181, 7)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton76.TabIndex = 2
        Me.RadioButton76.TabStop = True
        Me.RadioButton76.Tag = "交通機関,varchar,10,一部介助"
        Me.RadioButton76.Text = "一部介助"
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'Panel110
        '
        Me.Panel110.Controls.Add(Me.Label93)
        Me.Panel110.Location = New System.Drawing.Point(22, 46)
        Me.Panel110.Name = "Panel110"
        Me.Panel110.Size = New System.Drawing.Size(75, 25)
        Me.Panel110.TabIndex = 18
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(7, 5)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(29, 12)
        Me.Label93.TabIndex = 0
        Me.Label93.Text = "掃除"
        '
        'Panel109
        '
        Me.Panel109.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel109.Controls.Add(Me.RadioButton215)
        Me.Panel109.Controls.Add(Me.RadioButton81)
        Me.Panel109.Controls.Add(Me.RadioButton82)
        Me.Panel109.Controls.Add(Me.RadioButton83)
        Me.Panel109.Location = New System.Drawing.Point(97, 22)
        Me.Panel109.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel109.Name = "Panel109"
        Me.Panel109.Size = New System.Drawing.Size(373, 25)
        Me.Panel109.TabIndex = 0
        '
        'RadioButton215
        '
        Me.RadioButton215.AutoSize = True
        Me.RadioButton215.ForeColor = System.Drawing.Color.Black
        Me.RadioButton215.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton215.Name = "RadioButton215"
        Me.RadioButton215.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton215.TabIndex = 1
        Me.RadioButton215.TabStop = True
        Me.RadioButton215.Tag = "調理,varchar,10,見守り"
        Me.RadioButton215.Text = "見守り"
        Me.RadioButton215.UseVisualStyleBackColor = True
        '
        'RadioButton81
        '
        Me.RadioButton81.AutoSize = True
        Me.RadioButton81.ForeColor = System.Drawing.Color.Black
        Me.RadioButton81.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton81.Name = "RadioButton81"
        Me.RadioButton81.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton81.TabIndex = 3
        Me.RadioButton81.TabStop = True
        Me.RadioButton81.Tag = "調理,varchar,10,全介助"
        Me.RadioButton81.Text = "全介助"
        Me.RadioButton81.UseVisualStyleBackColor = True
        '
        'RadioButton82
        '
        Me.RadioButton82.AutoSize = True
        Me.RadioButton82.ForeColor = System.Drawing.Color.Black
        Me.RadioButton82.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton82.Name = "RadioButton82"
        Me.RadioButton82.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton82.TabIndex = 2
        Me.RadioButton82.TabStop = True
        Me.RadioButton82.Tag = "調理,varchar,10,一部介助"
        Me.RadioButton82.Text = "一部介助"
        Me.RadioButton82.UseVisualStyleBackColor = True
        '
        'RadioButton83
        '
        Me.RadioButton83.AutoSize = True
        Me.RadioButton83.ForeColor = System.Drawing.Color.Black
        Me.RadioButton83.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton83.Name = "RadioButton83"
        Me.RadioButton83.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton83.TabIndex = 0
        Me.RadioButton83.TabStop = True
        Me.RadioButton83.Tag = "調理,varchar,10,自立"
        Me.RadioButton83.Text = "自立"
        Me.RadioButton83.UseVisualStyleBackColor = True
        '
        'Panel59
        '
        Me.Panel59.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel59.Controls.Add(Me.RadioButton222)
        Me.Panel59.Controls.Add(Me.RadioButton100)
        Me.Panel59.Controls.Add(Me.RadioButton101)
        Me.Panel59.Controls.Add(Me.RadioButton102)
        Me.Panel59.Location = New System.Drawing.Point(97, 190)
        Me.Panel59.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(373, 25)
        Me.Panel59.TabIndex = 7
        '
        'RadioButton222
        '
        Me.RadioButton222.AutoSize = True
        Me.RadioButton222.ForeColor = System.Drawing.Color.Black
        Me.RadioButton222.Location = New System.Drawing.Point(96, 3)
        Me.RadioButton222.Name = "RadioButton222"
        Me.RadioButton222.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton222.TabIndex = 1
        Me.RadioButton222.TabStop = True
        Me.RadioButton222.Tag = "電話の利用,varchar,10,見守り"
        Me.RadioButton222.Text = "見守り"
        Me.RadioButton222.UseVisualStyleBackColor = True
        '
        'RadioButton100
        '
        Me.RadioButton100.AutoSize = True
        Me.RadioButton100.ForeColor = System.Drawing.Color.Black
        Me.RadioButton100.Location = New System.Drawing.Point(281, 3)
        Me.RadioButton100.Name = "RadioButton100"
        Me.RadioButton100.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton100.TabIndex = 3
        Me.RadioButton100.TabStop = True
        Me.RadioButton100.Tag = "電話の利用,varchar,10,全介助"
        Me.RadioButton100.Text = "全介助"
        Me.RadioButton100.UseVisualStyleBackColor = True
        '
        'RadioButton101
        '
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.ForeColor = System.Drawing.Color.Black
        Me.RadioButton101.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton101.TabIndex = 2
        Me.RadioButton101.TabStop = True
        Me.RadioButton101.Tag = "電話の利用,varchar,10,一部介助"
        Me.RadioButton101.Text = "一部介助"
        Me.RadioButton101.UseVisualStyleBackColor = True
        '
        'RadioButton102
        '
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.ForeColor = System.Drawing.Color.Black
        Me.RadioButton102.Location = New System.Drawing.Point(17, 3)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton102.TabIndex = 0
    End Sub

End Class
