Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        '
        'Panel155
        '
        Me.Panel155.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel155.Controls.Add(Me.GroupBox16)
        Me.Panel155.Controls.Add(Me.GroupBox34)
        Me.Panel155.Controls.Add(Me.GroupBox31)
        Me.Panel155.Controls.Add(Me.GroupBox32)
        Me.Panel155.Controls.Add(Me.GroupBox33)
        Me.Panel155.Controls.Add(Me.GroupBox35)
        Me.Panel155.Controls.Add(Me.GroupBox36)
        Me.Panel155.Controls.Add(Me.GroupBox37)
        Me.Panel155.Controls.Add(Me.GroupBox38)
        Me.Panel155.Location = New System.Drawing.Point(2, 2)
        Me.Panel155.Name = "Panel155"
        Me.Panel155.Size = New System.Drawing.Size(925, 2200)
        Me.Panel155.TabIndex = 0
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TextBox43)
        Me.GroupBox16.ForeColor = System.Drawing.Color.Black
        Me.GroupBox16.Location = New System.Drawing.Point(4, 1955)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(916, 188)
        Me.GroupBox16.TabIndex = 8
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "備 考"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(10, 23)
        Me.TextBox43.Multiline = True
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox43.Size = New System.Drawing.Size(627, 150)
        Me.TextBox43.TabIndex = 0
        Me.TextBox43.Tag = "アセスメント備考,varchar"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Panel45)
        Me.GroupBox34.Controls.Add(Me.Panel112)
        Me.GroupBox34.Controls.Add(Me.txt食事摂取)
        Me.GroupBox34.Controls.Add(Me.CheckBox20)
        Me.GroupBox34.Controls.Add(Me.CheckBox21)
        Me.GroupBox34.Controls.Add(Me.CheckBox22)
        Me.GroupBox34.Controls.Add(Me.CheckBox23)
        Me.GroupBox34.Controls.Add(Me.CheckBox24)
        Me.GroupBox34.Controls.Add(Me.gb_a3_11)
        Me.GroupBox34.ForeColor = System.Drawing.Color.Black
        Me.GroupBox34.Location = New System.Drawing.Point(4, 1043)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(915, 197)
        Me.GroupBox34.TabIndex = 4
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "食 事"
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.RadioButton239)
        Me.Panel45.Controls.Add(Me.Label116)
        Me.Panel45.Controls.Add(Me.RadioButton240)
        Me.Panel45.Location = New System.Drawing.Point(7, 22)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(271, 35)
        Me.Panel45.TabIndex = 0
        '
        'RadioButton239
        '
        Me.RadioButton239.AutoSize = True
        Me.RadioButton239.ForeColor = System.Drawing.Color.Black
        Me.RadioButton239.Location = New System.Drawing.Point(183, 9)
        Me.RadioButton239.Name = "RadioButton239"
        Me.RadioButton239.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton239.TabIndex = 1
        Me.RadioButton239.TabStop = True
        Me.RadioButton239.Tag = "食事内容支障,varchar,10,支障あり"
        Me.RadioButton239.Text = "支障あり"
        Me.RadioButton239.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Location = New System.Drawing.Point(9, 5)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(73, 25)
        Me.Label116.TabIndex = 142
        Me.Label116.Text = "食事内容"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton240
        '
        Me.RadioButton240.AutoSize = True
        Me.RadioButton240.ForeColor = System.Drawing.Color.Black
        Me.RadioButton240.Location = New System.Drawing.Point(95, 9)
        Me.RadioButton240.Name = "RadioButton240"
        Me.RadioButton240.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton240.TabIndex = 0
        Me.RadioButton240.TabStop = True
        Me.RadioButton240.Tag = "食事内容支障,varchar,10,支障なし"
        Me.RadioButton240.Text = "支障なし"
        Me.RadioButton240.UseVisualStyleBackColor = True
        '
        'Panel112
        '
        Me.Panel112.Controls.Add(Me.Label156)
        Me.Panel112.Location = New System.Drawing.Point(27, 63)
        Me.Panel112.Name = "Panel112"
        Me.Panel112.Size = New System.Drawing.Size(65, 25)
        Me.Panel112.TabIndex = 157
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.ForeColor = System.Drawing.Color.Black
        Me.Label156.Location = New System.Drawing.Point(2, 5)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(53, 12)
        Me.Label156.TabIndex = 0
        Me.Label156.Text = "問題点等"
        '
        'txt食事摂取
        '
        Me.txt食事摂取.Location = New System.Drawing.Point(100, 89)
        Me.txt食事摂取.Name = "txt食事摂取"
        Me.txt食事摂取.Size = New System.Drawing.Size(365, 19)
        Me.txt食事摂取.TabIndex = 6
        Me.txt食事摂取.Tag = "問題点等,varchar,80"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.ForeColor = System.Drawing.Color.Black
        Me.CheckBox20.Location = New System.Drawing.Point(246, 67)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox20.TabIndex = 3
        Me.CheckBox20.Tag = "水分量"
        Me.CheckBox20.Text = "水分量"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.ForeColor = System.Drawing.Color.Black
        Me.CheckBox21.Location = New System.Drawing.Point(169, 67)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox21.TabIndex = 2
        Me.CheckBox21.Tag = "食事回数"
        Me.CheckBox21.Text = "食事回数"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.ForeColor = System.Drawing.Color.Black
        Me.CheckBox22.Location = New System.Drawing.Point(373, 67)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox22.TabIndex = 5
        Me.CheckBox22.Tag = "栄養バランス"
        Me.CheckBox22.Text = "栄養バランス"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.ForeColor = System.Drawing.Color.Black
        Me.CheckBox23.Location = New System.Drawing.Point(313, 67)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox23.TabIndex = 4
        Me.CheckBox23.Tag = "食欲"
        Me.CheckBox23.Text = "食欲"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.ForeColor = System.Drawing.Color.Black
        Me.CheckBox24.Location = New System.Drawing.Point(102, 67)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox24.TabIndex = 1
        Me.CheckBox24.Tag = "食事量"
        Me.CheckBox24.Text = "食事量"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'gb_a3_11
        '
        Me.gb_a3_11.Controls.Add(Me.ttb_a3_11)
        Me.gb_a3_11.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_11.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_11.Name = "gb_a3_11"
        Me.gb_a3_11.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_11.TabIndex = 7
        Me.gb_a3_11.TabStop = False
        Me.gb_a3_11.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_11
        '
        Me.ttb_a3_11.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_11.Multiline = True
        Me.ttb_a3_11.Name = "ttb_a3_11"
        Me.ttb_a3_11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_11.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_11.TabIndex = 0
        Me.ttb_a3_11.Tag = "食事摂取,varchar"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.gb_a3_14)
        Me.GroupBox31.Controls.Add(Me.TextBox26)
        Me.GroupBox31.Controls.Add(Me.CheckBox16)
        Me.GroupBox31.Controls.Add(Me.CheckBox14)
        Me.GroupBox31.Controls.Add(Me.CheckBox19)
        Me.GroupBox31.Controls.Add(Me.CheckBox15)
        Me.GroupBox31.Controls.Add(Me.CheckBox18)
        Me.GroupBox31.Controls.Add(Me.CheckBox17)
        Me.GroupBox31.ForeColor = System.Drawing.Color.Black
        Me.GroupBox31.Location = New System.Drawing.Point(4, 1741)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(916, 197)
        Me.GroupBox31.TabIndex = 7
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "特 別 な 状 況"
        '
        'gb_a3_14
        '
        Me.gb_a3_14.Controls.Add(Me.ttb_a3_14)
        Me.gb_a3_14.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_14.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_14.Name = "gb_a3_14"
        Me.gb_a3_14.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_14.TabIndex = 7
        Me.gb_a3_14.TabStop = False
        Me.gb_a3_14.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_14
        '
        Me.ttb_a3_14.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_14.Multiline = True
        Me.ttb_a3_14.Name = "ttb_a3_14"
        Me.ttb_a3_14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_14.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_14.TabIndex = 0
        Me.ttb_a3_14.Tag = "特別な状況_AS,varchar"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(10, 69)
        Me.TextBox26.Multiline = True
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox26.Size = New System.Drawing.Size(447, 106)
        Me.TextBox26.TabIndex = 6
        Me.TextBox26.Tag = "特別な状況,varchar"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.ForeColor = System.Drawing.Color.Black
        Me.CheckBox16.Location = New System.Drawing.Point(150, 24)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox16.TabIndex = 1
        Me.CheckBox16.Tag = "ターミナルケア"
        Me.CheckBox16.Text = "ターミナルケア"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.ForeColor = System.Drawing.Color.Black
        Me.CheckBox14.Location = New System.Drawing.Point(283, 46)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox14.TabIndex = 5
        Me.CheckBox14.Tag = "寝たきり独居"
        Me.CheckBox14.Text = "寝たきり独居"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.ForeColor = System.Drawing.Color.Black
        Me.CheckBox19.Location = New System.Drawing.Point(18, 24)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox19.TabIndex = 0
        Me.CheckBox19.Tag = "虐待"
        Me.CheckBox19.Text = "虐待"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.ForeColor = System.Drawing.Color.Black
        Me.CheckBox15.Location = New System.Drawing.Point(283, 24)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox15.TabIndex = 2
        Me.CheckBox15.Tag = "老々世帯"
        Me.CheckBox15.Text = "老々世帯"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.ForeColor = System.Drawing.Color.Black
        Me.CheckBox18.Location = New System.Drawing.Point(18, 46)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox18.TabIndex = 3
        Me.CheckBox18.Tag = "成年後見人"
        Me.CheckBox18.Text = "成年後見人"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.ForeColor = System.Drawing.Color.Black
        Me.CheckBox17.Location = New System.Drawing.Point(150, 46)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox17.TabIndex = 4
        Me.CheckBox17.Tag = "介護者の不在"
        Me.CheckBox17.Text = "介護者の不在"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Panel47)
        Me.GroupBox32.Controls.Add(Me.Panel121)
        Me.GroupBox32.Controls.Add(Me.Panel120)
        Me.GroupBox32.Controls.Add(Me.gb_a3_13)
        Me.GroupBox32.Controls.Add(Me.Panel156)
        Me.GroupBox32.Controls.Add(Me.TextBox27)
        Me.GroupBox32.Controls.Add(Me.TextBox28)
        Me.GroupBox32.Controls.Add(Me.Panel157)
        Me.GroupBox32.Controls.Add(Me.Label143)
        Me.GroupBox32.Controls.Add(Me.Label144)
        Me.GroupBox32.Controls.Add(Me.Label146)
        Me.GroupBox32.Controls.Add(Me.Label147)
        Me.GroupBox32.ForeColor = System.Drawing.Color.Black
        Me.GroupBox32.Location = New System.Drawing.Point(4, 1529)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(915, 197)
        Me.GroupBox32.TabIndex = 6
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "居 住 環 境"
        '
        'Panel47
        '
        Me.Panel47.Controls.Add(Me.RadioButton243)
        Me.Panel47.Controls.Add(Me.Label120)
        Me.Panel47.Controls.Add(Me.RadioButton244)
        Me.Panel47.Location = New System.Drawing.Point(7, 22)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(271, 35)
        Me.Panel47.TabIndex = 0
        '
        'RadioButton243
        '
        Me.RadioButton243.AutoSize = True
        Me.RadioButton243.ForeColor = System.Drawing.Color.Black
        Me.RadioButton243.Location = New System.Drawing.Point(183, 9)
        Me.RadioButton243.Name = "RadioButton243"
        Me.RadioButton243.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton243.TabIndex = 1
        Me.RadioButton243.TabStop = True
        Me.RadioButton243.Tag = "居住環境支障,varchar,10,支障あり"
        Me.RadioButton243.Text = "支障あり"
        Me.RadioButton243.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.ForeColor = System.Drawing.Color.Black
        Me.Label120.Location = New System.Drawing.Point(9, 5)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(73, 25)
        Me.Label120.TabIndex = 142
        Me.Label120.Text = "居住環境"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton244
        '
        Me.RadioButton244.AutoSize = True
        Me.RadioButton244.ForeColor = System.Drawing.Color.Black
        Me.RadioButton244.Location = New System.Drawing.Point(95, 9)
        Me.RadioButton244.Name = "RadioButton244"
        Me.RadioButton244.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton244.TabIndex = 0
        Me.RadioButton244.TabStop = True
        Me.RadioButton244.Tag = "居住環境支障,varchar,10,支障なし"
        Me.RadioButton244.Text = "支障なし"
        Me.RadioButton244.UseVisualStyleBackColor = True
        '
        'Panel121
        '
        Me.Panel121.Controls.Add(Me.Label151)
        Me.Panel121.Location = New System.Drawing.Point(25, 124)
        Me.Panel121.Name = "Panel121"
        Me.Panel121.Size = New System.Drawing.Size(120, 25)
        Me.Panel121.TabIndex = 163
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.ForeColor = System.Drawing.Color.Black
        Me.Label151.Location = New System.Drawing.Point(2, 5)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(53, 12)
        Me.Label151.TabIndex = 0
        Me.Label151.Text = "危険箇所"
        '
        'Panel120
        '
        Me.Panel120.Controls.Add(Me.Label150)
        Me.Panel120.Location = New System.Drawing.Point(25, 63)
        Me.Panel120.Name = "Panel120"
        Me.Panel120.Size = New System.Drawing.Size(120, 25)
        Me.Panel120.TabIndex = 162
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.ForeColor = System.Drawing.Color.Black
        Me.Label150.Location = New System.Drawing.Point(2, 5)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(101, 12)
        Me.Label150.TabIndex = 0
        Me.Label150.Text = "住宅改修の必要性"
        '
        'gb_a3_13
        '
        Me.gb_a3_13.Controls.Add(Me.ttb_a3_13)
        Me.gb_a3_13.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_13.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_13.Name = "gb_a3_13"
        Me.gb_a3_13.Size = New System.Drawing.Size(402, 166)
        Me.gb_a3_13.TabIndex = 5
        Me.gb_a3_13.TabStop = False
        Me.gb_a3_13.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_13
        '
        Me.ttb_a3_13.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_13.Multiline = True
        Me.ttb_a3_13.Name = "ttb_a3_13"
        Me.ttb_a3_13.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_13.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_13.TabIndex = 0
        Me.ttb_a3_13.Tag = "住居環境,varchar"
        '
        'Panel156
        '
        Me.Panel156.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel156.Controls.Add(Me.RadioButton158)
        Me.Panel156.Controls.Add(Me.RadioButton159)
        Me.Panel156.Location = New System.Drawing.Point(145, 124)
        Me.Panel156.Name = "Panel156"
        Me.Panel156.Size = New System.Drawing.Size(145, 25)
        Me.Panel156.TabIndex = 3
        '
        'RadioButton158
        '
        Me.RadioButton158.AutoSize = True
        Me.RadioButton158.ForeColor = System.Drawing.Color.Black
        Me.RadioButton158.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton158.Name = "RadioButton158"
        Me.RadioButton158.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton158.TabIndex = 0
        Me.RadioButton158.TabStop = True
        Me.RadioButton158.Tag = "危険個所,varchar,10,無"
        Me.RadioButton158.Text = "無"
        Me.RadioButton158.UseVisualStyleBackColor = True
        '
        'RadioButton159
        '
        Me.RadioButton159.AutoSize = True
        Me.RadioButton159.ForeColor = System.Drawing.Color.Black
        Me.RadioButton159.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton159.Name = "RadioButton159"
        Me.RadioButton159.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton159.TabIndex = 1
        Me.RadioButton159.TabStop = True
        Me.RadioButton159.Tag = "危険個所,varchar,10,有"
        Me.RadioButton159.Text = "有"
        Me.RadioButton159.UseVisualStyleBackColor = True
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(190, 156)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(174, 19)
        Me.TextBox27.TabIndex = 4
        Me.TextBox27.Tag = "危険個所_テキスト,varchar,44"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(189, 95)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(174, 19)
        Me.TextBox28.TabIndex = 2
        Me.TextBox28.Tag = "住宅改修_テキスト,varchar,44"
        '
        'Panel157
        '
        Me.Panel157.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel157.Controls.Add(Me.RadioButton160)
        Me.Panel157.Controls.Add(Me.RadioButton161)
        Me.Panel157.Location = New System.Drawing.Point(145, 63)
        Me.Panel157.Name = "Panel157"
        Me.Panel157.Size = New System.Drawing.Size(145, 25)
        Me.Panel157.TabIndex = 1
        '
        'RadioButton160
        '
        Me.RadioButton160.AutoSize = True
        Me.RadioButton160.ForeColor = System.Drawing.Color.Black
        Me.RadioButton160.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton160.Name = "RadioButton160"
        Me.RadioButton160.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton160.TabIndex = 0
        Me.RadioButton160.TabStop = True
        Me.RadioButton160.Tag = "住宅改修,varchar,10,無"
        Me.RadioButton160.Text = "無"
        Me.RadioButton160.UseVisualStyleBackColor = True
        '
        'RadioButton161
        '
        Me.RadioButton161.AutoSize = True
        Me.RadioButton161.ForeColor = System.Drawing.Color.Black
        Me.RadioButton161.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton161.Name = "RadioButton161"
        Me.RadioButton161.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton161.TabIndex = 1
        Me.RadioButton161.TabStop = True
        Me.RadioButton161.Tag = "住宅改修,varchar,10,有"
        Me.RadioButton161.Text = "有"
        Me.RadioButton161.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.ForeColor = System.Drawing.Color.Black
        Me.Label143.Location = New System.Drawing.Point(147, 160)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(41, 12)
        Me.Label143.TabIndex = 7
        Me.Label143.Text = "（場所"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.ForeColor = System.Drawing.Color.Black
        Me.Label144.Location = New System.Drawing.Point(146, 99)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(41, 12)
        Me.Label144.TabIndex = 2
        Me.Label144.Text = "（場所"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.ForeColor = System.Drawing.Color.Black
        Me.Label146.Location = New System.Drawing.Point(368, 160)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(17, 12)
        Me.Label146.TabIndex = 9
        Me.Label146.Text = "）"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.ForeColor = System.Drawing.Color.Black
        Me.Label147.Location = New System.Drawing.Point(367, 99)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(17, 12)
        Me.Label147.TabIndex = 4
        Me.Label147.Text = "）"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Panel46)
        Me.GroupBox33.Controls.Add(Me.Panel117)
        Me.GroupBox33.Controls.Add(Me.Panel116)
        Me.GroupBox33.Controls.Add(Me.Panel115)
        Me.GroupBox33.Controls.Add(Me.Panel114)
        Me.GroupBox33.Controls.Add(Me.gb_a3_12)
        Me.GroupBox33.Controls.Add(Me.Panel158)
        Me.GroupBox33.Controls.Add(Me.Panel159)
        Me.GroupBox33.Controls.Add(Me.Panel160)
        Me.GroupBox33.Controls.Add(Me.TextBox29)
        Me.GroupBox33.Controls.Add(Me.Label149)
        Me.GroupBox33.Controls.Add(Me.TextBox30)
        Me.GroupBox33.ForeColor = System.Drawing.Color.Black
        Me.GroupBox33.Location = New System.Drawing.Point(4, 1256)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(915, 261)
        Me.GroupBox33.TabIndex = 5
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "介 護 力"
        '
        'Panel46
        '
        Me.Panel46.Controls.Add(Me.RadioButton241)
        Me.Panel46.Controls.Add(Me.Label118)
        Me.Panel46.Controls.Add(Me.RadioButton242)
        Me.Panel46.Location = New System.Drawing.Point(7, 22)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(325, 35)
        Me.Panel46.TabIndex = 0
        '
        'RadioButton241
        '
        Me.RadioButton241.AutoSize = True
        Me.RadioButton241.ForeColor = System.Drawing.Color.Black
        Me.RadioButton241.Location = New System.Drawing.Point(245, 9)
        Me.RadioButton241.Name = "RadioButton241"
        Me.RadioButton241.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton241.TabIndex = 1
        Me.RadioButton241.TabStop = True
        Me.RadioButton241.Tag = "介護力支障,varchar,10,支障あり"
        Me.RadioButton241.Text = "支障あり"
        Me.RadioButton241.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Location = New System.Drawing.Point(9, 5)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(143, 25)
        Me.Label118.TabIndex = 142
        Me.Label118.Text = "介護力（家族関係含む）"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton242
        '
        Me.RadioButton242.AutoSize = True
        Me.RadioButton242.ForeColor = System.Drawing.Color.Black
        Me.RadioButton242.Location = New System.Drawing.Point(158, 9)
        Me.RadioButton242.Name = "RadioButton242"
        Me.RadioButton242.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton242.TabIndex = 0
        Me.RadioButton242.TabStop = True
        Me.RadioButton242.Tag = "介護力支障,varchar,10,支障なし"
        Me.RadioButton242.Text = "支障なし"
        Me.RadioButton242.UseVisualStyleBackColor = True
        '
        'Panel117
        '
        Me.Panel117.Controls.Add(Me.Label153)
        Me.Panel117.Location = New System.Drawing.Point(27, 135)
        Me.Panel117.Name = "Panel117"
        Me.Panel117.Size = New System.Drawing.Size(120, 25)
        Me.Panel117.TabIndex = 161
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.ForeColor = System.Drawing.Color.Black
        Me.Label153.Location = New System.Drawing.Point(2, 5)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(89, 12)
        Me.Label153.TabIndex = 0
        Me.Label153.Text = "介護費用の負担"
        '
        'Panel116
        '
        Me.Panel116.Controls.Add(Me.Label152)
        Me.Panel116.Location = New System.Drawing.Point(27, 111)
        Me.Panel116.Name = "Panel116"
        Me.Panel116.Size = New System.Drawing.Size(120, 25)
        Me.Panel116.TabIndex = 160
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.ForeColor = System.Drawing.Color.Black
        Me.Label152.Location = New System.Drawing.Point(2, 5)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(101, 12)
        Me.Label152.TabIndex = 0
        Me.Label152.Text = "介護者の介護意志"
        '
        'Panel115
        '
        Me.Panel115.Controls.Add(Me.Label161)
        Me.Panel115.Location = New System.Drawing.Point(27, 87)
        Me.Panel115.Name = "Panel115"
        Me.Panel115.Size = New System.Drawing.Size(120, 25)
        Me.Panel115.TabIndex = 159
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.ForeColor = System.Drawing.Color.Black
        Me.Label161.Location = New System.Drawing.Point(2, 5)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(101, 12)
        Me.Label161.TabIndex = 0
        Me.Label161.Text = "介護の知識・経験"
        '
        'Panel114
        '
        Me.Panel114.Controls.Add(Me.Label154)
        Me.Panel114.Location = New System.Drawing.Point(27, 63)
        Me.Panel114.Name = "Panel114"
        Me.Panel114.Size = New System.Drawing.Size(120, 25)
        Me.Panel114.TabIndex = 158
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.ForeColor = System.Drawing.Color.Black
        Me.Label154.Location = New System.Drawing.Point(2, 5)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(113, 12)
        Me.Label154.TabIndex = 0
        Me.Label154.Text = "介護者の仕事の有無"
        '
        'gb_a3_12
        '
        Me.gb_a3_12.Controls.Add(Me.ttb_a3_12)
        Me.gb_a3_12.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_12.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_12.Name = "gb_a3_12"
        Me.gb_a3_12.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_12.TabIndex = 6
        Me.gb_a3_12.TabStop = False
        Me.gb_a3_12.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_12
        '
        Me.ttb_a3_12.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_12.Multiline = True
        Me.ttb_a3_12.Name = "ttb_a3_12"
        Me.ttb_a3_12.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_12.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_12.TabIndex = 0
        Me.ttb_a3_12.Tag = "介護力,varchar"
        '
        'Panel158
        '
        Me.Panel158.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel158.Controls.Add(Me.RadioButton162)
        Me.Panel158.Controls.Add(Me.RadioButton163)
        Me.Panel158.Location = New System.Drawing.Point(147, 63)
        Me.Panel158.Name = "Panel158"
        Me.Panel158.Size = New System.Drawing.Size(146, 25)
        Me.Panel158.TabIndex = 1
        '
        'RadioButton162
        '
        Me.RadioButton162.AutoSize = True
        Me.RadioButton162.ForeColor = System.Drawing.Color.Black
        Me.RadioButton162.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton162.Name = "RadioButton162"
        Me.RadioButton162.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton162.TabIndex = 1
        Me.RadioButton162.TabStop = True
        Me.RadioButton162.Tag = "介護者の仕事,varchar,10,無"
        Me.RadioButton162.Text = "無"
        Me.RadioButton162.UseVisualStyleBackColor = True
        '
        'RadioButton163
        '
        Me.RadioButton163.AutoSize = True
        Me.RadioButton163.ForeColor = System.Drawing.Color.Black
        Me.RadioButton163.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton163.Name = "RadioButton163"
        Me.RadioButton163.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton163.TabIndex = 0
        Me.RadioButton163.TabStop = True
        Me.RadioButton163.Tag = "介護者の仕事,varchar,10,有"
        Me.RadioButton163.Text = "有"
        Me.RadioButton163.UseVisualStyleBackColor = True
        '
        'Panel159
        '
        Me.Panel159.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel159.Controls.Add(Me.RadioButton164)
        Me.Panel159.Controls.Add(Me.RadioButton165)
        Me.Panel159.Location = New System.Drawing.Point(147, 135)
        Me.Panel159.Name = "Panel159"
        Me.Panel159.Size = New System.Drawing.Size(177, 25)
        Me.Panel159.TabIndex = 4
        '
        'RadioButton164
        '
        Me.RadioButton164.AutoSize = True
        Me.RadioButton164.ForeColor = System.Drawing.Color.Black
        Me.RadioButton164.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton164.Name = "RadioButton164"
        Me.RadioButton164.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton164.TabIndex = 1
        Me.RadioButton164.TabStop = True
        Me.RadioButton164.Tag = "負担,varchar,10,困難"
        Me.RadioButton164.Text = "困難"
        Me.RadioButton164.UseVisualStyleBackColor = True
        '
        'RadioButton165
        '
        Me.RadioButton165.AutoSize = True
        Me.RadioButton165.ForeColor = System.Drawing.Color.Black
        Me.RadioButton165.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton165.Name = "RadioButton165"
        Me.RadioButton165.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton165.TabIndex = 0
        Me.RadioButton165.TabStop = True
        Me.RadioButton165.Tag = "負担,varchar,10,可"
        Me.RadioButton165.Text = "可"
        Me.RadioButton165.UseVisualStyleBackColor = True
        '
        'Panel160
        '
        Me.Panel160.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel160.Controls.Add(Me.RadioButton166)
        Me.Panel160.Controls.Add(Me.RadioButton167)
        Me.Panel160.Location = New System.Drawing.Point(147, 111)
        Me.Panel160.Name = "Panel160"
        Me.Panel160.Size = New System.Drawing.Size(177, 25)
        Me.Panel160.TabIndex = 3
        '
        'RadioButton166
        '
        Me.RadioButton166.AutoSize = True
        Me.RadioButton166.ForeColor = System.Drawing.Color.Black
        Me.RadioButton166.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton166.Name = "RadioButton166"
        Me.RadioButton166.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton166.TabIndex = 0
        Me.RadioButton166.TabStop = True
        Me.RadioButton166.Tag = "介護意志,varchar,10,積極的"
        Me.RadioButton166.Text = "積極的"
        Me.RadioButton166.UseVisualStyleBackColor = True
        '
        'RadioButton167
        '
        Me.RadioButton167.AutoSize = True
        Me.RadioButton167.ForeColor = System.Drawing.Color.Black
        Me.RadioButton167.Location = New System.Drawing.Point(85, 4)
        Me.RadioButton167.Name = "RadioButton167"
        Me.RadioButton167.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton167.TabIndex = 1
        Me.RadioButton167.TabStop = True
        Me.RadioButton167.Tag = "介護意志,varchar,10,消極的"
        Me.RadioButton167.Text = "消極的"
        Me.RadioButton167.UseVisualStyleBackColor = True
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(63, 170)
        Me.TextBox29.Multiline = True
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox29.Size = New System.Drawing.Size(411, 70)
        Me.TextBox29.TabIndex = 5
        Me.TextBox29.Tag = "介護備考,varchar"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.ForeColor = System.Drawing.Color.Black
        Me.Label149.Location = New System.Drawing.Point(29, 173)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(29, 12)
        Me.Label149.TabIndex = 8
        Me.Label149.Text = "備考"
        '
        'TextBox30
        '
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Location = New System.Drawing.Point(147, 90)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(294, 19)
        Me.TextBox30.TabIndex = 2
        Me.TextBox30.Tag = "介護の知識,varchar,48"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Panel44)
        Me.GroupBox35.Controls.Add(Me.gb_a3_10)
        Me.GroupBox35.Controls.Add(Me.TextBox32)
        Me.GroupBox35.Controls.Add(Me.Label155)
        Me.GroupBox35.Controls.Add(Me.CheckBox25)
        Me.GroupBox35.Controls.Add(Me.CheckBox26)
        Me.GroupBox35.Controls.Add(Me.CheckBox27)
        Me.GroupBox35.Controls.Add(Me.CheckBox28)
        Me.GroupBox35.Controls.Add(Me.CheckBox29)
        Me.GroupBox35.Controls.Add(Me.CheckBox30)
        Me.GroupBox35.Controls.Add(Me.CheckBox31)
        Me.GroupBox35.Controls.Add(Me.CheckBox32)
        Me.GroupBox35.ForeColor = System.Drawing.Color.Black
        Me.GroupBox35.Location = New System.Drawing.Point(4, 816)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(915, 215)
        Me.GroupBox35.TabIndex = 3
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "行動・心理症状（BPSD等）"
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.RadioButton237)
        Me.Panel44.Controls.Add(Me.Label114)
        Me.Panel44.Controls.Add(Me.RadioButton238)
        Me.Panel44.Location = New System.Drawing.Point(7, 22)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(352, 35)
        Me.Panel44.TabIndex = 0
        '
        'RadioButton237
        '
        Me.RadioButton237.AutoSize = True
        Me.RadioButton237.ForeColor = System.Drawing.Color.Black
        Me.RadioButton237.Location = New System.Drawing.Point(260, 9)
        Me.RadioButton237.Name = "RadioButton237"
        Me.RadioButton237.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton237.TabIndex = 1
        Me.RadioButton237.TabStop = True
        Me.RadioButton237.Tag = "行動心理支障,varchar,10,支障あり"
        Me.RadioButton237.Text = "支障あり"
        Me.RadioButton237.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Me.Label114.ForeColor = System.Drawing.Color.Black
        Me.Label114.Location = New System.Drawing.Point(9, 5)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(160, 25)
        Me.Label114.TabIndex = 142
        Me.Label114.Text = "行動・心理症状（BPSD等）"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton238
        '
        Me.RadioButton238.AutoSize = True
        Me.RadioButton238.ForeColor = System.Drawing.Color.Black
        Me.RadioButton238.Location = New System.Drawing.Point(173, 9)
        Me.RadioButton238.Name = "RadioButton238"
        Me.RadioButton238.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton238.TabIndex = 0
        Me.RadioButton238.TabStop = True
        Me.RadioButton238.Tag = "行動心理支障,varchar,10,支障なし"
        Me.RadioButton238.Text = "支障なし"
        Me.RadioButton238.UseVisualStyleBackColor = True
        '
        'gb_a3_10
        '
        Me.gb_a3_10.Controls.Add(Me.ttb_a3_10)
        Me.gb_a3_10.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_10.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_10.Name = "gb_a3_10"
        Me.gb_a3_10.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_10.TabIndex = 10
        Me.gb_a3_10.TabStop = False
        Me.gb_a3_10.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_10
        '
        Me.ttb_a3_10.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_10.Multiline = True
        Me.ttb_a3_10.Name = "ttb_a3_10"
        Me.ttb_a3_10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_10.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_10.TabIndex = 0
        Me.ttb_a3_10.Tag = "問題行動,varchar"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(98, 111)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(306, 19)
        Me.TextBox32.TabIndex = 9
        Me.TextBox32.Tag = "問題行動_その他_テキスト,varchar,50"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.ForeColor = System.Drawing.Color.Black
        Me.Label155.Location = New System.Drawing.Point(409, 114)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(17, 12)
        Me.Label155.TabIndex = 9
        Me.Label155.Text = "）"
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.ForeColor = System.Drawing.Color.Black
        Me.CheckBox25.Location = New System.Drawing.Point(180, 71)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox25.TabIndex = 3
        Me.CheckBox25.Tag = "介護の抵抗"
        Me.CheckBox25.Text = "介護の抵抗"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.ForeColor = System.Drawing.Color.Black
        Me.CheckBox26.Location = New System.Drawing.Point(107, 71)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox26.TabIndex = 2
        Me.CheckBox26.Tag = "徘徊"
        Me.CheckBox26.Text = "徘徊"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.ForeColor = System.Drawing.Color.Black
        Me.CheckBox27.Location = New System.Drawing.Point(26, 114)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox27.TabIndex = 8
        Me.CheckBox27.Tag = "問題行動_その他"
        Me.CheckBox27.Text = "その他（"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.ForeColor = System.Drawing.Color.Black
        Me.CheckBox28.Location = New System.Drawing.Point(107, 93)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox28.TabIndex = 6
        Me.CheckBox28.Tag = "不潔行為"
        Me.CheckBox28.Text = "不潔行為"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.ForeColor = System.Drawing.Color.Black
        Me.CheckBox29.Location = New System.Drawing.Point(180, 93)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox29.TabIndex = 7
        Me.CheckBox29.Tag = "異食行動"
        Me.CheckBox29.Text = "異食行動"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.ForeColor = System.Drawing.Color.Black
        Me.CheckBox30.Location = New System.Drawing.Point(26, 93)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox30.TabIndex = 5
        Me.CheckBox30.Tag = "火の不始末"
        Me.CheckBox30.Text = "火の不始末"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.ForeColor = System.Drawing.Color.Black
        Me.CheckBox31.Location = New System.Drawing.Point(279, 71)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(60, 16)
        Me.CheckBox31.TabIndex = 4
        Me.CheckBox31.Tag = "収集癖"
        Me.CheckBox31.Text = "収集癖"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.ForeColor = System.Drawing.Color.Black
        Me.CheckBox32.Location = New System.Drawing.Point(26, 71)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox32.TabIndex = 1
        Me.CheckBox32.Tag = "暴言行動"
        Me.CheckBox32.Text = "暴言行動"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Panel43)
        Me.GroupBox36.Controls.Add(Me.Panel111)
        Me.GroupBox36.Controls.Add(Me.gb_a3_9)
        Me.GroupBox36.Controls.Add(Me.Panel161)
        Me.GroupBox36.Controls.Add(Me.TextBox33)
        Me.GroupBox36.ForeColor = System.Drawing.Color.Black
        Me.GroupBox36.Location = New System.Drawing.Point(4, 586)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(915, 215)
        Me.GroupBox36.TabIndex = 2
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "口 腔 衛 生"
        '
        'Panel43
        '
        Me.Panel43.Controls.Add(Me.RadioButton235)
        Me.Panel43.Controls.Add(Me.Label112)
        Me.Panel43.Controls.Add(Me.RadioButton236)
        Me.Panel43.Location = New System.Drawing.Point(7, 22)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(271, 35)
        Me.Panel43.TabIndex = 0
        '
        'RadioButton235
        '
        Me.RadioButton235.AutoSize = True
        Me.RadioButton235.ForeColor = System.Drawing.Color.Black
        Me.RadioButton235.Location = New System.Drawing.Point(183, 9)
        Me.RadioButton235.Name = "RadioButton235"
        Me.RadioButton235.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton235.TabIndex = 1
        Me.RadioButton235.TabStop = True
        Me.RadioButton235.Tag = "口腔衛生支障,varchar,10,支障あり"
        Me.RadioButton235.Text = "支障あり"
        Me.RadioButton235.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.ForeColor = System.Drawing.Color.Black
        Me.Label112.Location = New System.Drawing.Point(9, 5)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(64, 25)
        Me.Label112.TabIndex = 142
        Me.Label112.Text = "口腔衛生"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton236
        '
        Me.RadioButton236.AutoSize = True
        Me.RadioButton236.ForeColor = System.Drawing.Color.Black
        Me.RadioButton236.Location = New System.Drawing.Point(96, 9)
        Me.RadioButton236.Name = "RadioButton236"
        Me.RadioButton236.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton236.TabIndex = 0
        Me.RadioButton236.TabStop = True
        Me.RadioButton236.Tag = "口腔衛生支障,varchar,10,支障なし"
        Me.RadioButton236.Text = "支障なし"
        Me.RadioButton236.UseVisualStyleBackColor = True
        '
        'Panel111
        '
        Me.Panel111.Controls.Add(Me.Label160)
        Me.Panel111.Location = New System.Drawing.Point(27, 63)
        Me.Panel111.Name = "Panel111"
        Me.Panel111.Size = New System.Drawing.Size(44, 25)
        Me.Panel111.TabIndex = 156
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.ForeColor = System.Drawing.Color.Black
        Me.Label160.Location = New System.Drawing.Point(2, 5)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(41, 12)
        Me.Label160.TabIndex = 0
        Me.Label160.Text = "入れ歯"
        '
        'gb_a3_9
        '
        Me.gb_a3_9.Controls.Add(Me.ttb_a3_9)
        Me.gb_a3_9.ForeColor = System.Drawing.Color.Blue
        Me.gb_a3_9.Location = New System.Drawing.Point(506, 15)
        Me.gb_a3_9.Name = "gb_a3_9"
        Me.gb_a3_9.Size = New System.Drawing.Size(402, 169)
        Me.gb_a3_9.TabIndex = 3
        Me.gb_a3_9.TabStop = False
        Me.gb_a3_9.Text = "生活全般の解決すべき課題・利用者が望む生活"
        '
        'ttb_a3_9
        '
        Me.ttb_a3_9.Location = New System.Drawing.Point(8, 18)
        Me.ttb_a3_9.Multiline = True
        Me.ttb_a3_9.Name = "ttb_a3_9"
        Me.ttb_a3_9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ttb_a3_9.Size = New System.Drawing.Size(387, 142)
        Me.ttb_a3_9.TabIndex = 0
        Me.ttb_a3_9.Tag = "口腔衛生,varchar"
        '
        'Panel161
        '
        Me.Panel161.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel161.Controls.Add(Me.RadioButton168)
        Me.Panel161.Controls.Add(Me.RadioButton169)
        Me.Panel161.Location = New System.Drawing.Point(71, 63)
        Me.Panel161.Name = "Panel161"
        Me.Panel161.Size = New System.Drawing.Size(145, 25)
        Me.Panel161.TabIndex = 1
        '
        'RadioButton168
        '
        Me.RadioButton168.AutoSize = True
        Me.RadioButton168.ForeColor = System.Drawing.Color.Black
        Me.RadioButton168.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton168.Name = "RadioButton168"
        Me.RadioButton168.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton168.TabIndex = 0
        Me.RadioButton168.TabStop = True
    End Sub
End Class
