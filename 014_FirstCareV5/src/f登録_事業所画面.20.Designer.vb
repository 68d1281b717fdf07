Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart17()
        '
        'MyTime64
        '
        Me.MyTime64.Tag = "詳細_通所型サービスA8_単位1_終了時間,datetime"
        '
        'Label567
        '
        Me.Label567.AutoSize = True
        Me.Label567.Location = New System.Drawing.Point(8, 51)
        Me.Label567.Name = "Label567"
        Me.Label567.Size = New System.Drawing.Size(35, 12)
        Me.Label567.TabIndex = 131
        Me.Label567.Text = "単位3"
        '
        'Label568
        '
        Me.Label568.AutoSize = True
        Me.Label568.Location = New System.Drawing.Point(8, 29)
        Me.Label568.Name = "Label568"
        Me.Label568.Size = New System.Drawing.Size(35, 12)
        Me.Label568.TabIndex = 127
        Me.Label568.Text = "単位2"
        '
        'MyTime65
        '
        Me.MyTime65.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime65.Location = New System.Drawing.Point(111, 26)
        Me.MyTime65.Name = "MyTime65"
        Me.MyTime65.Size = New System.Drawing.Size(38, 19)
        Me.MyTime65.TabIndex = 5
        Me.MyTime65.Tag = "詳細_通所型サービスA8_単位2_終了時間,datetime"
        '
        'MyTime66
        '
        Me.MyTime66.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime66.Location = New System.Drawing.Point(48, 26)
        Me.MyTime66.Name = "MyTime66"
        Me.MyTime66.Size = New System.Drawing.Size(38, 19)
        Me.MyTime66.TabIndex = 4
        Me.MyTime66.Tag = "詳細_通所型サービスA8_単位2_開始時間,datetime"
        '
        'Label569
        '
        Me.Label569.AutoSize = True
        Me.Label569.Location = New System.Drawing.Point(90, 30)
        Me.Label569.Name = "Label569"
        Me.Label569.Size = New System.Drawing.Size(17, 12)
        Me.Label569.TabIndex = 129
        Me.Label569.Text = "～"
        '
        'MyTime67
        '
        Me.MyTime67.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime67.Location = New System.Drawing.Point(112, 18)
        Me.MyTime67.Name = "MyTime67"
        Me.MyTime67.Size = New System.Drawing.Size(38, 19)
        Me.MyTime67.TabIndex = 1
        Me.MyTime67.Tag = "詳細_通所型サービスA8_終了時間,datetime"
        '
        'Label570
        '
        Me.Label570.AutoSize = True
        Me.Label570.Location = New System.Drawing.Point(91, 22)
        Me.Label570.Name = "Label570"
        Me.Label570.Size = New System.Drawing.Size(17, 12)
        Me.Label570.TabIndex = 27
        Me.Label570.Text = "～"
        '
        'MyTime68
        '
        Me.MyTime68.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime68.Location = New System.Drawing.Point(49, 18)
        Me.MyTime68.Name = "MyTime68"
        Me.MyTime68.Size = New System.Drawing.Size(38, 19)
        Me.MyTime68.TabIndex = 0
        Me.MyTime68.Tag = "詳細_通所型サービスA8_開始時間,datetime"
        '
        'Label571
        '
        Me.Label571.AutoSize = True
        Me.Label571.Location = New System.Drawing.Point(18, 22)
        Me.Label571.Name = "Label571"
        Me.Label571.Size = New System.Drawing.Size(29, 12)
        Me.Label571.TabIndex = 25
        Me.Label571.Text = "営業"
        '
        'GroupBox93
        '
        Me.GroupBox93.Controls.Add(Me.Label572)
        Me.GroupBox93.Controls.Add(Me.Label573)
        Me.GroupBox93.Controls.Add(Me.TextBox38)
        Me.GroupBox93.Controls.Add(Me.Label574)
        Me.GroupBox93.Controls.Add(Me.ComboBox24)
        Me.GroupBox93.Controls.Add(Me.Label575)
        Me.GroupBox93.Enabled = False
        Me.GroupBox93.Location = New System.Drawing.Point(17, 118)
        Me.GroupBox93.Name = "GroupBox93"
        Me.GroupBox93.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox93.TabIndex = 3
        Me.GroupBox93.TabStop = False
        Me.GroupBox93.Text = "割引率・適用条件"
        Me.GroupBox93.Visible = False
        '
        'Label572
        '
        Me.Label572.AutoSize = True
        Me.Label572.Location = New System.Drawing.Point(20, 55)
        Me.Label572.Name = "Label572"
        Me.Label572.Size = New System.Drawing.Size(50, 12)
        Me.Label572.TabIndex = 17
        Me.Label572.Text = "（コメント）"
        '
        'Label573
        '
        Me.Label573.AutoSize = True
        Me.Label573.Location = New System.Drawing.Point(111, 20)
        Me.Label573.Name = "Label573"
        Me.Label573.Size = New System.Drawing.Size(11, 12)
        Me.Label573.TabIndex = 16
        Me.Label573.Text = "%"
        '
        'TextBox38
        '
        Me.TextBox38.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox38.Location = New System.Drawing.Point(75, 15)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(33, 19)
        Me.TextBox38.TabIndex = 8
        Me.TextBox38.Tag = ""
        Me.TextBox38.Text = "12.34"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label574
        '
        Me.Label574.AutoSize = True
        Me.Label574.Location = New System.Drawing.Point(16, 20)
        Me.Label574.Name = "Label574"
        Me.Label574.Size = New System.Drawing.Size(41, 12)
        Me.Label574.TabIndex = 13
        Me.Label574.Text = "割引率"
        '
        'ComboBox24
        '
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox24.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox24.TabIndex = 9
        Me.ComboBox24.Tag = ""
        Me.ComboBox24.Text = "1.なし"
        '
        'Label575
        '
        Me.Label575.AutoSize = True
        Me.Label575.Location = New System.Drawing.Point(16, 40)
        Me.Label575.Name = "Label575"
        Me.Label575.Size = New System.Drawing.Size(53, 12)
        Me.Label575.TabIndex = 11
        Me.Label575.Text = "適用条件"
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(25, 298)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox18.TabIndex = 29
        Me.CheckBox18.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'grp69_予防短期小規模
        '
        Me.grp69_予防短期小規模.Controls.Add(Me.GroupBox104)
        Me.grp69_予防短期小規模.Controls.Add(Me.GroupBox105)
        Me.grp69_予防短期小規模.Location = New System.Drawing.Point(3, 10864)
        Me.grp69_予防短期小規模.Name = "grp69_予防短期小規模"
        Me.grp69_予防短期小規模.Size = New System.Drawing.Size(915, 155)
        Me.grp69_予防短期小規模.TabIndex = 132
        Me.grp69_予防短期小規模.TabStop = False
        Me.grp69_予防短期小規模.Text = "69.介護予防小規模多機能型居宅介護(短期利用)"
        '
        'GroupBox104
        '
        Me.GroupBox104.Controls.Add(Me.Panel443)
        Me.GroupBox104.Controls.Add(Me.Label701)
        Me.GroupBox104.Controls.Add(Me.Panel144)
        Me.GroupBox104.Controls.Add(Me.Label380)
        Me.GroupBox104.Controls.Add(Me.Panel180)
        Me.GroupBox104.Controls.Add(Me.Label394)
        Me.GroupBox104.Controls.Add(Me.Panel200)
        Me.GroupBox104.Controls.Add(Me.Label406)
        Me.GroupBox104.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox104.Name = "GroupBox104"
        Me.GroupBox104.Size = New System.Drawing.Size(634, 124)
        Me.GroupBox104.TabIndex = 21
        Me.GroupBox104.TabStop = False
        Me.GroupBox104.Text = "その他該当する体制等"
        '
        'Panel443
        '
        Me.Panel443.Controls.Add(Me.RadioButton1118)
        Me.Panel443.Controls.Add(Me.RadioButton1119)
        Me.Panel443.Controls.Add(Me.RadioButton1120)
        Me.Panel443.Location = New System.Drawing.Point(179, 80)
        Me.Panel443.Name = "Panel443"
        Me.Panel443.Size = New System.Drawing.Size(297, 20)
        Me.Panel443.TabIndex = 195
        '
        'RadioButton1118
        '
        Me.RadioButton1118.AutoSize = True
        Me.RadioButton1118.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton1118.Name = "RadioButton1118"
        Me.RadioButton1118.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1118.TabIndex = 10
        Me.RadioButton1118.TabStop = True
        Me.RadioButton1118.Tag = "詳細_介護予防短期小規模_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1118.Text = "2.加算Ⅰ"
        Me.RadioButton1118.UseVisualStyleBackColor = True
        '
        'RadioButton1119
        '
        Me.RadioButton1119.AutoSize = True
        Me.RadioButton1119.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1119.Name = "RadioButton1119"
        Me.RadioButton1119.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1119.TabIndex = 11
        Me.RadioButton1119.TabStop = True
        Me.RadioButton1119.Tag = "詳細_介護予防短期小規模_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1119.Text = "3.加算Ⅱ"
        Me.RadioButton1119.UseVisualStyleBackColor = True
        '
        'RadioButton1120
        '
        Me.RadioButton1120.AutoSize = True
        Me.RadioButton1120.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1120.Name = "RadioButton1120"
        Me.RadioButton1120.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1120.TabIndex = 5
        Me.RadioButton1120.TabStop = True
        Me.RadioButton1120.Tag = "詳細_介護予防短期小規模_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1120.Text = "1.なし"
        Me.RadioButton1120.UseVisualStyleBackColor = True
        '
        'Label701
        '
        Me.Label701.AutoSize = True
        Me.Label701.Location = New System.Drawing.Point(15, 80)
        Me.Label701.Name = "Label701"
        Me.Label701.Size = New System.Drawing.Size(161, 24)
        Me.Label701.TabIndex = 194
        Me.Label701.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel144
        '
        Me.Panel144.Controls.Add(Me.RadioButton545)
        Me.Panel144.Controls.Add(Me.RadioButton558)
        Me.Panel144.Controls.Add(Me.RadioButton559)
        Me.Panel144.Location = New System.Drawing.Point(179, 15)
        Me.Panel144.Name = "Panel144"
        Me.Panel144.Size = New System.Drawing.Size(297, 20)
        Me.Panel144.TabIndex = 101
        '
        'RadioButton545
        '
        Me.RadioButton545.AutoSize = True
        Me.RadioButton545.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton545.Name = "RadioButton545"
        Me.RadioButton545.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton545.TabIndex = 2
        Me.RadioButton545.TabStop = True
        Me.RadioButton545.Tag = "詳細_介護予防短期小規模_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton545.Text = "3.介護職員"
        Me.RadioButton545.UseVisualStyleBackColor = True
        '
        'RadioButton558
        '
        Me.RadioButton558.AutoSize = True
        Me.RadioButton558.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton558.Name = "RadioButton558"
        Me.RadioButton558.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton558.TabIndex = 1
        Me.RadioButton558.TabStop = True
        Me.RadioButton558.Tag = "詳細_介護予防短期小規模_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton558.Text = "2.看護職員"
        Me.RadioButton558.UseVisualStyleBackColor = True
        '
        'RadioButton559
        '
        Me.RadioButton559.AutoSize = True
        Me.RadioButton559.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton559.Name = "RadioButton559"
        Me.RadioButton559.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton559.TabIndex = 0
        Me.RadioButton559.TabStop = True
        Me.RadioButton559.Tag = "詳細_介護予防短期小規模_職員欠員,varchar,50,1.なし"
        Me.RadioButton559.Text = "1.なし"
        Me.RadioButton559.UseVisualStyleBackColor = True
        '
        'Label380
        '
        Me.Label380.AutoSize = True
        Me.Label380.Location = New System.Drawing.Point(15, 20)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(148, 12)
        Me.Label380.TabIndex = 100
        Me.Label380.Text = "職員の欠員による減算の状況"
        '
        'Panel180
        '
        Me.Panel180.Controls.Add(Me.RadioButton865)
        Me.Panel180.Controls.Add(Me.RadioButton564)
        Me.Panel180.Controls.Add(Me.RadioButton565)
        Me.Panel180.Controls.Add(Me.RadioButton608)
        Me.Panel180.Controls.Add(Me.RadioButton609)
        Me.Panel180.Controls.Add(Me.RadioButton630)
        Me.Panel180.Location = New System.Drawing.Point(179, 55)
        Me.Panel180.Name = "Panel180"
        Me.Panel180.Size = New System.Drawing.Size(446, 20)
        Me.Panel180.TabIndex = 93
        '
        'RadioButton865
        '
        Me.RadioButton865.AutoSize = True
        Me.RadioButton865.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton865.Name = "RadioButton865"
        Me.RadioButton865.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton865.TabIndex = 10
        Me.RadioButton865.TabStop = True
        Me.RadioButton865.Tag = "詳細_介護予防短期小規模_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton865.Text = "6.加算Ⅰ"
        Me.RadioButton865.UseVisualStyleBackColor = True
        '
        'RadioButton564
        '
        Me.RadioButton564.AutoSize = True
        Me.RadioButton564.Location = New System.Drawing.Point(136, 3)
        Me.RadioButton564.Name = "RadioButton564"
        Me.RadioButton564.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton564.TabIndex = 9
        Me.RadioButton564.TabStop = True
        Me.RadioButton564.Tag = "詳細_介護予防短期小規模_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton564.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton564.UseVisualStyleBackColor = True
        '
        'RadioButton565
        '
        Me.RadioButton565.AutoSize = True
        Me.RadioButton565.Location = New System.Drawing.Point(373, 3)
        Me.RadioButton565.Name = "RadioButton565"
        Me.RadioButton565.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton565.TabIndex = 8
        Me.RadioButton565.TabStop = True
        Me.RadioButton565.Tag = "詳細_介護予防短期小規模_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton565.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton565.UseVisualStyleBackColor = True
        '
        'RadioButton608
        '
        Me.RadioButton608.AutoSize = True
        Me.RadioButton608.Location = New System.Drawing.Point(294, 3)
        Me.RadioButton608.Name = "RadioButton608"
        Me.RadioButton608.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton608.TabIndex = 7
        Me.RadioButton608.TabStop = True
        Me.RadioButton608.Tag = "詳細_介護予防短期小規模_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton608.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton608.UseVisualStyleBackColor = True
        '
        'RadioButton609
        '
        Me.RadioButton609.AutoSize = True
        Me.RadioButton609.Location = New System.Drawing.Point(215, 3)
        Me.RadioButton609.Name = "RadioButton609"
        Me.RadioButton609.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton609.TabIndex = 6
        Me.RadioButton609.TabStop = True
        Me.RadioButton609.Tag = "詳細_介護予防短期小規模_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton609.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton609.UseVisualStyleBackColor = True
        '
        'RadioButton630
        '
        Me.RadioButton630.AutoSize = True
        Me.RadioButton630.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton630.Name = "RadioButton630"
        Me.RadioButton630.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton630.TabIndex = 5
        Me.RadioButton630.TabStop = True
        Me.RadioButton630.Tag = "詳細_介護予防短期小規模_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton630.Text = "1.なし"
        Me.RadioButton630.UseVisualStyleBackColor = True
        '
        'Label394
        '
        Me.Label394.AutoSize = True
        Me.Label394.Location = New System.Drawing.Point(15, 59)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(125, 12)
        Me.Label394.TabIndex = 92
        Me.Label394.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel200
        '
        Me.Panel200.Controls.Add(Me.RadioButton631)
        Me.Panel200.Controls.Add(Me.RadioButton659)
        Me.Panel200.Controls.Add(Me.RadioButton660)
        Me.Panel200.Controls.Add(Me.RadioButton667)
        Me.Panel200.Controls.Add(Me.RadioButton668)
        Me.Panel200.Location = New System.Drawing.Point(179, 35)
        Me.Panel200.Name = "Panel200"
        Me.Panel200.Size = New System.Drawing.Size(446, 20)
        Me.Panel200.TabIndex = 89
        '
        'RadioButton631
        '
        Me.RadioButton631.AutoSize = True
        Me.RadioButton631.Location = New System.Drawing.Point(73, 2)
        Me.RadioButton631.Name = "RadioButton631"
        Me.RadioButton631.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton631.TabIndex = 4
        Me.RadioButton631.TabStop = True
        Me.RadioButton631.Tag = "詳細_介護予防短期小規模_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton631.Text = "5.加算Ⅰイ"
        Me.RadioButton631.UseVisualStyleBackColor = True
        '
        'RadioButton659
        '
        Me.RadioButton659.AutoSize = True
        Me.RadioButton659.Location = New System.Drawing.Point(373, 2)
        Me.RadioButton659.Name = "RadioButton659"
        Me.RadioButton659.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton659.TabIndex = 3
        Me.RadioButton659.TabStop = True
        Me.RadioButton659.Tag = "詳細_介護予防短期小規模_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton659.Text = "4.加算Ⅲ"
        Me.RadioButton659.UseVisualStyleBackColor = True
        '
        'RadioButton660
        '
        Me.RadioButton660.AutoSize = True
        Me.RadioButton660.Location = New System.Drawing.Point(277, 2)
        Me.RadioButton660.Name = "RadioButton660"
        Me.RadioButton660.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton660.TabIndex = 2
        Me.RadioButton660.TabStop = True
        Me.RadioButton660.Tag = "詳細_介護予防短期小規模_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton660.Text = "3.加算Ⅱ"
        Me.RadioButton660.UseVisualStyleBackColor = True
        '
        'RadioButton667
        '
        Me.RadioButton667.AutoSize = True
        Me.RadioButton667.Location = New System.Drawing.Point(175, 2)
        Me.RadioButton667.Name = "RadioButton667"
        Me.RadioButton667.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton667.TabIndex = 1
        Me.RadioButton667.TabStop = True
        Me.RadioButton667.Tag = "詳細_介護予防短期小規模_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton667.Text = "2.加算Ⅰロ"
        Me.RadioButton667.UseVisualStyleBackColor = True
        '
        'RadioButton668
        '
        Me.RadioButton668.AutoSize = True
        Me.RadioButton668.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton668.Name = "RadioButton668"
        Me.RadioButton668.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton668.TabIndex = 0
        Me.RadioButton668.TabStop = True
        Me.RadioButton668.Tag = "詳細_介護予防短期小規模_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton668.Text = "1.なし"
        Me.RadioButton668.UseVisualStyleBackColor = True
        '
        'Label406
        '
        Me.Label406.AutoSize = True
        Me.Label406.Location = New System.Drawing.Point(15, 39)
        Me.Label406.Name = "Label406"
        Me.Label406.Size = New System.Drawing.Size(138, 12)
        Me.Label406.TabIndex = 88
        Me.Label406.Text = "サービス提供体制強化加算"
        '
        'GroupBox105
        '
        Me.GroupBox105.Controls.Add(Me.Label409)
        Me.GroupBox105.Controls.Add(Me.Label413)
        Me.GroupBox105.Controls.Add(Me.TextBox33)
        Me.GroupBox105.Controls.Add(Me.Label414)
        Me.GroupBox105.Controls.Add(Me.ComboBox35)
        Me.GroupBox105.Controls.Add(Me.Label416)
        Me.GroupBox105.Location = New System.Drawing.Point(10, 282)
        Me.GroupBox105.Name = "GroupBox105"
        Me.GroupBox105.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox105.TabIndex = 25
        Me.GroupBox105.TabStop = False
        Me.GroupBox105.Text = "割引率・適用条件"
        '
        'Label409
        '
        Me.Label409.AutoSize = True
        Me.Label409.Location = New System.Drawing.Point(20, 55)
        Me.Label409.Name = "Label409"
        Me.Label409.Size = New System.Drawing.Size(50, 12)
        Me.Label409.TabIndex = 17
        Me.Label409.Text = "（コメント）"
        '
        'Label413
        '
        Me.Label413.AutoSize = True
        Me.Label413.Location = New System.Drawing.Point(111, 20)
        Me.Label413.Name = "Label413"
        Me.Label413.Size = New System.Drawing.Size(11, 12)
        Me.Label413.TabIndex = 16
        Me.Label413.Text = "%"
        '
        'TextBox33
        '
        Me.TextBox33.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox33.Location = New System.Drawing.Point(75, 15)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(33, 19)
        Me.TextBox33.TabIndex = 15
        Me.TextBox33.Tag = ""
        Me.TextBox33.Text = "12.34"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label414
        '
        Me.Label414.AutoSize = True
        Me.Label414.Location = New System.Drawing.Point(16, 20)
        Me.Label414.Name = "Label414"
        Me.Label414.Size = New System.Drawing.Size(41, 12)
        Me.Label414.TabIndex = 13
        Me.Label414.Text = "割引率"
        '
        'ComboBox35
        '
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox35.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox35.TabIndex = 12
        Me.ComboBox35.Tag = "種類77_コメント_複合型サービス,varchar,100"
        Me.ComboBox35.Text = "1.なし"
        '
        'Label416
        '
        Me.Label416.AutoSize = True
        Me.Label416.Location = New System.Drawing.Point(16, 40)
        Me.Label416.Name = "Label416"
        Me.Label416.Size = New System.Drawing.Size(53, 12)
        Me.Label416.TabIndex = 11
        Me.Label416.Text = "適用条件"
        '
        'grp63_予防訪問看護
        '
        Me.grp63_予防訪問看護.Controls.Add(Me.GroupBox41)
        Me.grp63_予防訪問看護.Controls.Add(Me.GroupBox42)
        Me.grp63_予防訪問看護.Location = New System.Drawing.Point(3, 2499)
        Me.grp63_予防訪問看護.Name = "grp63_予防訪問看護"
        Me.grp63_予防訪問看護.Size = New System.Drawing.Size(915, 189)
        Me.grp63_予防訪問看護.TabIndex = 112
        Me.grp63_予防訪問看護.TabStop = False
        Me.grp63_予防訪問看護.Text = "63.介護予防訪問看護"
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.RadioButton244)
        Me.GroupBox41.Controls.Add(Me.RadioButton253)
        Me.GroupBox41.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(175, 61)
        Me.GroupBox41.TabIndex = 22
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "施設等の区分"
        '
        'RadioButton244
        '
        Me.RadioButton244.AutoSize = True
        Me.RadioButton244.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton244.Name = "RadioButton244"
        Me.RadioButton244.Size = New System.Drawing.Size(113, 16)
        Me.RadioButton244.TabIndex = 1
        Me.RadioButton244.TabStop = True
        Me.RadioButton244.Tag = "詳細_介護予防訪問看護_施設区分,varchar,50,2.病院又は診療所"
        Me.RadioButton244.Text = "2.病院又は診療所"
        Me.RadioButton244.UseVisualStyleBackColor = True
        '
        'RadioButton253
        '
        Me.RadioButton253.AutoSize = True
        Me.RadioButton253.Location = New System.Drawing.Point(16, 20)
        Me.RadioButton253.Name = "RadioButton253"
        Me.RadioButton253.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton253.TabIndex = 0
        Me.RadioButton253.TabStop = True
        Me.RadioButton253.Tag = "詳細_介護予防訪問看護_施設区分,varchar,50,1.訪問看護ステーション"
        Me.RadioButton253.Text = "1.訪問看護ステーション"
        Me.RadioButton253.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.Panel272)
        Me.GroupBox42.Controls.Add(Me.Label421)
        Me.GroupBox42.Controls.Add(Me.Panel142)
        Me.GroupBox42.Controls.Add(Me.Label238)
        Me.GroupBox42.Controls.Add(Me.Panel143)
        Me.GroupBox42.Controls.Add(Me.Label239)
        Me.GroupBox42.Controls.Add(Me.Panel141)
        Me.GroupBox42.Controls.Add(Me.Label237)
        Me.GroupBox42.Controls.Add(Me.Panel77)
        Me.GroupBox42.Controls.Add(Me.Panel81)
        Me.GroupBox42.Controls.Add(Me.Panel82)
        Me.GroupBox42.Controls.Add(Me.Label84)
        Me.GroupBox42.Controls.Add(Me.Label88)
        Me.GroupBox42.Controls.Add(Me.Label89)
        Me.GroupBox42.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(634, 160)
        Me.GroupBox42.TabIndex = 21
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "その他該当する体制等"
        '
        'Panel272
        '
        Me.Panel272.Controls.Add(Me.RadioButton707)
        Me.Panel272.Controls.Add(Me.RadioButton708)
        Me.Panel272.Location = New System.Drawing.Point(179, 135)
        Me.Panel272.Name = "Panel272"
        Me.Panel272.Size = New System.Drawing.Size(297, 20)
        Me.Panel272.TabIndex = 44
        '
        'RadioButton707
        '
        Me.RadioButton707.AutoSize = True
        Me.RadioButton707.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton707.Name = "RadioButton707"
        Me.RadioButton707.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton707.TabIndex = 1
        Me.RadioButton707.TabStop = True
        Me.RadioButton707.Tag = "詳細_介護予防訪問看護_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton707.Text = "2.あり"
        Me.RadioButton707.UseVisualStyleBackColor = True
        '
        'RadioButton708
        '
        Me.RadioButton708.AutoSize = True
        Me.RadioButton708.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton708.Name = "RadioButton708"
        Me.RadioButton708.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton708.TabIndex = 0
        Me.RadioButton708.TabStop = True
        Me.RadioButton708.Tag = "詳細_介護予防訪問看護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton708.Text = "1.なし"
        Me.RadioButton708.UseVisualStyleBackColor = True
        '
        'Label421
        '
        Me.Label421.AutoSize = True
        Me.Label421.Location = New System.Drawing.Point(15, 140)
        Me.Label421.Name = "Label421"
        Me.Label421.Size = New System.Drawing.Size(138, 12)
        Me.Label421.TabIndex = 43
        Me.Label421.Text = "サービス提供体制強化加算"
        '
        'Panel142
        '
        Me.Panel142.Controls.Add(Me.RadioButton145)
        Me.Panel142.Controls.Add(Me.RadioButton146)
        Me.Panel142.Location = New System.Drawing.Point(179, 55)
        Me.Panel142.Name = "Panel142"
        Me.Panel142.Size = New System.Drawing.Size(297, 20)
        Me.Panel142.TabIndex = 32
        '
        'RadioButton145
        '
        Me.RadioButton145.AutoSize = True
        Me.RadioButton145.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton145.Name = "RadioButton145"
        Me.RadioButton145.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton145.TabIndex = 1
        Me.RadioButton145.TabStop = True
        Me.RadioButton145.Tag = "詳細_介護予防訪問看護_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton145.Text = "2.該当"
        Me.RadioButton145.UseVisualStyleBackColor = True
        '
        'RadioButton146
        '
        Me.RadioButton146.AutoSize = True
        Me.RadioButton146.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton146.Name = "RadioButton146"
        Me.RadioButton146.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton146.TabIndex = 0
        Me.RadioButton146.TabStop = True
        Me.RadioButton146.Tag = "詳細_介護予防訪問看護_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton146.Text = "1.非該当"
        Me.RadioButton146.UseVisualStyleBackColor = True
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(15, 60)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(121, 12)
        Me.Label238.TabIndex = 31
        Me.Label238.Text = "中山間地域加算(規模)"
        '
        'Panel143
        '
        Me.Panel143.Controls.Add(Me.RadioButton147)
        Me.Panel143.Controls.Add(Me.RadioButton148)
        Me.Panel143.Location = New System.Drawing.Point(179, 35)
        Me.Panel143.Name = "Panel143"
        Me.Panel143.Size = New System.Drawing.Size(297, 20)
        Me.Panel143.TabIndex = 30
        '
        'RadioButton147
        '
        Me.RadioButton147.AutoSize = True
        Me.RadioButton147.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton147.Name = "RadioButton147"
        Me.RadioButton147.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton147.TabIndex = 1
        Me.RadioButton147.TabStop = True
        Me.RadioButton147.Tag = "詳細_介護予防訪問看護_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton147.Text = "2.該当"
        Me.RadioButton147.UseVisualStyleBackColor = True
        '
        'RadioButton148
        '
        Me.RadioButton148.AutoSize = True
        Me.RadioButton148.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton148.Name = "RadioButton148"
        Me.RadioButton148.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton148.TabIndex = 0
        Me.RadioButton148.TabStop = True
        Me.RadioButton148.Tag = "詳細_介護予防訪問看護_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton148.Text = "1.非該当"
        Me.RadioButton148.UseVisualStyleBackColor = True
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(15, 40)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(121, 12)
        Me.Label239.TabIndex = 29
        Me.Label239.Text = "中山間地域加算(地域)"
        '
        'Panel141
        '
        Me.Panel141.Controls.Add(Me.RadioButton118)
        Me.Panel141.Controls.Add(Me.RadioButton119)
        Me.Panel141.Location = New System.Drawing.Point(179, 115)
        Me.Panel141.Name = "Panel141"
        Me.Panel141.Size = New System.Drawing.Size(297, 20)
        Me.Panel141.TabIndex = 26
        '
        'RadioButton118
        '
        Me.RadioButton118.AutoSize = True
        Me.RadioButton118.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton118.Name = "RadioButton118"
        Me.RadioButton118.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton118.TabIndex = 1
        Me.RadioButton118.TabStop = True
        Me.RadioButton118.Tag = "詳細_介護予防訪問看護_看護体制強化加算,varchar,10,2.あり"
        Me.RadioButton118.Text = "2.あり"
        Me.RadioButton118.UseVisualStyleBackColor = True
        '
        'RadioButton119
        '
        Me.RadioButton119.AutoSize = True
        Me.RadioButton119.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton119.Name = "RadioButton119"
        Me.RadioButton119.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton119.TabIndex = 0
        Me.RadioButton119.TabStop = True
        Me.RadioButton119.Tag = "詳細_介護予防訪問看護_看護体制強化加算,varchar,10,1.なし"
        Me.RadioButton119.Text = "1.なし"
        Me.RadioButton119.UseVisualStyleBackColor = True
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(15, 120)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(101, 12)
        Me.Label237.TabIndex = 25
        Me.Label237.Text = "看護体制強化加算"
        '
        'Panel77
        '
        Me.Panel77.Controls.Add(Me.RadioButton261)
        Me.Panel77.Controls.Add(Me.RadioButton262)
        Me.Panel77.Location = New System.Drawing.Point(179, 15)
        Me.Panel77.Name = "Panel77"
        Me.Panel77.Size = New System.Drawing.Size(297, 20)
        Me.Panel77.TabIndex = 16
        '
        'RadioButton261
        '
        Me.RadioButton261.AutoSize = True
        Me.RadioButton261.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton261.Name = "RadioButton261"
        Me.RadioButton261.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton261.TabIndex = 1
        Me.RadioButton261.TabStop = True
        Me.RadioButton261.Tag = "詳細_介護予防訪問看護_特別地域,varchar,50,2.あり"
        Me.RadioButton261.Text = "2.あり"
        Me.RadioButton261.UseVisualStyleBackColor = True
        '
        'RadioButton262
        '
        Me.RadioButton262.AutoSize = True
        Me.RadioButton262.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton262.Name = "RadioButton262"
        Me.RadioButton262.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton262.TabIndex = 0
        Me.RadioButton262.TabStop = True
        Me.RadioButton262.Tag = "詳細_介護予防訪問看護_特別地域,varchar,50,1.なし"
        Me.RadioButton262.Text = "1.なし"
        Me.RadioButton262.UseVisualStyleBackColor = True
        '
        'Panel81
        '
        Me.Panel81.Controls.Add(Me.RadioButton269)
        Me.Panel81.Controls.Add(Me.RadioButton270)
        Me.Panel81.Location = New System.Drawing.Point(179, 95)
        Me.Panel81.Name = "Panel81"
        Me.Panel81.Size = New System.Drawing.Size(297, 20)
        Me.Panel81.TabIndex = 12
        '
        'RadioButton269
        '
        Me.RadioButton269.AutoSize = True
        Me.RadioButton269.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton269.Name = "RadioButton269"
        Me.RadioButton269.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton269.TabIndex = 1
        Me.RadioButton269.TabStop = True
        Me.RadioButton269.Tag = "詳細_介護予防訪問看護_特別管理,varchar,50,2.対応可"
        Me.RadioButton269.Text = "2.対応可"
        Me.RadioButton269.UseVisualStyleBackColor = True
        '
        'RadioButton270
        '
        Me.RadioButton270.AutoSize = True
        Me.RadioButton270.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton270.Name = "RadioButton270"
        Me.RadioButton270.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton270.TabIndex = 0
        Me.RadioButton270.TabStop = True
        Me.RadioButton270.Tag = "詳細_介護予防訪問看護_特別管理,varchar,50,1.対応不可"
        Me.RadioButton270.Text = "1.対応不可"
        Me.RadioButton270.UseVisualStyleBackColor = True
        '
        'Panel82
        '
        Me.Panel82.Controls.Add(Me.RadioButton271)
        Me.Panel82.Controls.Add(Me.RadioButton272)
        Me.Panel82.Location = New System.Drawing.Point(179, 75)
        Me.Panel82.Name = "Panel82"
        Me.Panel82.Size = New System.Drawing.Size(297, 20)
        Me.Panel82.TabIndex = 11
        '
        'RadioButton271
        '
        Me.RadioButton271.AutoSize = True
        Me.RadioButton271.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton271.Name = "RadioButton271"
        Me.RadioButton271.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton271.TabIndex = 1
        Me.RadioButton271.TabStop = True
        Me.RadioButton271.Tag = "詳細_介護予防訪問看護_緊急時訪問看護加算,varchar,50,2.あり"
        Me.RadioButton271.Text = "2.あり"
        Me.RadioButton271.UseVisualStyleBackColor = True
        '
        'RadioButton272
        '
        Me.RadioButton272.AutoSize = True
        Me.RadioButton272.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton272.Name = "RadioButton272"
        Me.RadioButton272.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton272.TabIndex = 0
        Me.RadioButton272.TabStop = True
        Me.RadioButton272.Tag = "詳細_介護予防訪問看護_緊急時訪問看護加算,varchar,50,1.なし"
        Me.RadioButton272.Text = "1.なし"
        Me.RadioButton272.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(15, 20)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(77, 12)
        Me.Label84.TabIndex = 8
        Me.Label84.Text = "特別地域加算"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(15, 100)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(77, 12)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "特別管理体制"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(15, 80)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(161, 12)
        Me.Label89.TabIndex = 3
        Me.Label89.Text = "緊急時介護予防訪問看護加算"
        '
        'grp64_予防訪問リハ
        '
        Me.grp64_予防訪問リハ.Controls.Add(Me.GroupBox28)
        Me.grp64_予防訪問リハ.Controls.Add(Me.GroupBox38)
        Me.grp64_予防訪問リハ.Location = New System.Drawing.Point(3, 2898)
        Me.grp64_予防訪問リハ.Name = "grp64_予防訪問リハ"
        Me.grp64_予防訪問リハ.Size = New System.Drawing.Size(915, 201)
        Me.grp64_予防訪問リハ.TabIndex = 116
        Me.grp64_予防訪問リハ.TabStop = False
        Me.grp64_予防訪問リハ.Text = "64.介護予防訪問リハビリテーション"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label614)
        Me.GroupBox28.Controls.Add(Me.Label613)
        Me.GroupBox28.Controls.Add(Me.Panel358)
        Me.GroupBox28.Controls.Add(Me.Panel357)
        Me.GroupBox28.Controls.Add(Me.Panel353)
        Me.GroupBox28.Controls.Add(Me.Label609)
        Me.GroupBox28.Controls.Add(Me.Panel354)
        Me.GroupBox28.Controls.Add(Me.Label610)
        Me.GroupBox28.Controls.Add(Me.Panel355)
        Me.GroupBox28.Controls.Add(Me.Label611)
        Me.GroupBox28.Controls.Add(Me.Panel356)
        Me.GroupBox28.Controls.Add(Me.Label612)
        Me.GroupBox28.Controls.Add(Me.Panel273)
        Me.GroupBox28.Controls.Add(Me.Label422)
        Me.GroupBox28.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(634, 165)
        Me.GroupBox28.TabIndex = 28
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "その他該当する体制等"
        '
        'Label614
        '
        Me.Label614.AutoSize = True
        Me.Label614.Location = New System.Drawing.Point(15, 120)
        Me.Label614.Name = "Label614"
        Me.Label614.Size = New System.Drawing.Size(89, 12)
        Me.Label614.TabIndex = 63
        Me.Label614.Text = "事業所評価加算"
        '
        'Label613
        '
        Me.Label613.AutoSize = True
        Me.Label613.Location = New System.Drawing.Point(15, 100)
        Me.Label613.Name = "Label613"
        Me.Label613.Size = New System.Drawing.Size(159, 12)
        Me.Label613.TabIndex = 62
        Me.Label613.Text = "事業所評価加算〔申出〕の有無"
        '
        'Panel358
        '
        Me.Panel358.Controls.Add(Me.RadioButton942)
        Me.Panel358.Controls.Add(Me.RadioButton943)
        Me.Panel358.Location = New System.Drawing.Point(179, 115)
        Me.Panel358.Name = "Panel358"
        Me.Panel358.Size = New System.Drawing.Size(297, 20)
        Me.Panel358.TabIndex = 61
        '
        'RadioButton942
        '
        Me.RadioButton942.AutoSize = True
        Me.RadioButton942.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton942.Name = "RadioButton942"
        Me.RadioButton942.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton942.TabIndex = 1
        Me.RadioButton942.TabStop = True
        Me.RadioButton942.Tag = "詳細_介護予防訪問リハ_事業所評価,varchar,10,2.あり"
        Me.RadioButton942.Text = "2.あり"
        Me.RadioButton942.UseVisualStyleBackColor = True
        '
        'RadioButton943
        '
        Me.RadioButton943.AutoSize = True
        Me.RadioButton943.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton943.Name = "RadioButton943"
        Me.RadioButton943.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton943.TabIndex = 0
        Me.RadioButton943.TabStop = True
        Me.RadioButton943.Tag = "詳細_介護予防訪問リハ_事業所評価,varchar,10,1.なし"
        Me.RadioButton943.Text = "1.なし"
        Me.RadioButton943.UseVisualStyleBackColor = True
        '
        'Panel357
        '
        Me.Panel357.Controls.Add(Me.RadioButton940)
        Me.Panel357.Controls.Add(Me.RadioButton941)
        Me.Panel357.Location = New System.Drawing.Point(179, 95)
        Me.Panel357.Name = "Panel357"
        Me.Panel357.Size = New System.Drawing.Size(297, 20)
        Me.Panel357.TabIndex = 60
        '
        'RadioButton940
        '
        Me.RadioButton940.AutoSize = True
        Me.RadioButton940.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton940.Name = "RadioButton940"
        Me.RadioButton940.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton940.TabIndex = 1
        Me.RadioButton940.TabStop = True
        Me.RadioButton940.Tag = "詳細_介護予防訪問リハ_事業所評価申出,varchar,10,2.あり"
        Me.RadioButton940.Text = "2.あり"
        Me.RadioButton940.UseVisualStyleBackColor = True
        '
        'RadioButton941
        '
        Me.RadioButton941.AutoSize = True
        Me.RadioButton941.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton941.Name = "RadioButton941"
        Me.RadioButton941.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton941.TabIndex = 0
        Me.RadioButton941.TabStop = True
        Me.RadioButton941.Tag = "詳細_介護予防訪問リハ_事業所評価申出,varchar,10,1.なし"
        Me.RadioButton941.Text = "1.なし"
        Me.RadioButton941.UseVisualStyleBackColor = True
        '
        'Panel353
        '
        Me.Panel353.Controls.Add(Me.RadioButton919)
        Me.Panel353.Controls.Add(Me.RadioButton920)
        Me.Panel353.Location = New System.Drawing.Point(179, 55)
        Me.Panel353.Name = "Panel353"
        Me.Panel353.Size = New System.Drawing.Size(297, 20)
        Me.Panel353.TabIndex = 2
        '
        'RadioButton919
        '
        Me.RadioButton919.AutoSize = True
        Me.RadioButton919.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton919.Name = "RadioButton919"
        Me.RadioButton919.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton919.TabIndex = 1
        Me.RadioButton919.TabStop = True
        Me.RadioButton919.Tag = "詳細_介護予防訪問リハ_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton919.Text = "2.該当"
        Me.RadioButton919.UseVisualStyleBackColor = True
        '
        'RadioButton920
        '
        Me.RadioButton920.AutoSize = True
        Me.RadioButton920.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton920.Name = "RadioButton920"
        Me.RadioButton920.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton920.TabIndex = 0
        Me.RadioButton920.TabStop = True
        Me.RadioButton920.Tag = "詳細_介護予防訪問リハ_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton920.Text = "1.非該当"
        Me.RadioButton920.UseVisualStyleBackColor = True
        '
        'Label609
        '
        Me.Label609.AutoSize = True
        Me.Label609.Location = New System.Drawing.Point(15, 60)
        Me.Label609.Name = "Label609"
        Me.Label609.Size = New System.Drawing.Size(121, 12)
        Me.Label609.TabIndex = 59
        Me.Label609.Text = "中山間地域加算(規模)"
        '
        'Panel354
        '
        Me.Panel354.Controls.Add(Me.RadioButton921)
        Me.Panel354.Controls.Add(Me.RadioButton923)
        Me.Panel354.Location = New System.Drawing.Point(179, 35)
        Me.Panel354.Name = "Panel354"
        Me.Panel354.Size = New System.Drawing.Size(297, 20)
        Me.Panel354.TabIndex = 1
        '
        'RadioButton921
        '
        Me.RadioButton921.AutoSize = True
        Me.RadioButton921.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton921.Name = "RadioButton921"
        Me.RadioButton921.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton921.TabIndex = 1
        Me.RadioButton921.TabStop = True
        Me.RadioButton921.Tag = "詳細_介護予防訪問リハ_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton921.Text = "2.該当"
        Me.RadioButton921.UseVisualStyleBackColor = True
        '
        'RadioButton923
        '
        Me.RadioButton923.AutoSize = True
        Me.RadioButton923.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton923.Name = "RadioButton923"
        Me.RadioButton923.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton923.TabIndex = 0
        Me.RadioButton923.TabStop = True
        Me.RadioButton923.Tag = "詳細_介護予防訪問リハ_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton923.Text = "1.非該当"
        Me.RadioButton923.UseVisualStyleBackColor = True
        '
        'Label610
        '
        Me.Label610.AutoSize = True
        Me.Label610.Location = New System.Drawing.Point(15, 40)
        Me.Label610.Name = "Label610"
        Me.Label610.Size = New System.Drawing.Size(121, 12)
        Me.Label610.TabIndex = 58
        Me.Label610.Text = "中山間地域加算(地域)"
        '
        'Panel355
        '
        Me.Panel355.Controls.Add(Me.RadioButton933)
        Me.Panel355.Controls.Add(Me.RadioButton934)
        Me.Panel355.Location = New System.Drawing.Point(179, 15)
        Me.Panel355.Name = "Panel355"
        Me.Panel355.Size = New System.Drawing.Size(297, 20)
        Me.Panel355.TabIndex = 0
        '
        'RadioButton933
        '
        Me.RadioButton933.AutoSize = True
        Me.RadioButton933.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton933.Name = "RadioButton933"
        Me.RadioButton933.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton933.TabIndex = 1
        Me.RadioButton933.TabStop = True
        Me.RadioButton933.Tag = "詳細_介護予防訪問リハ_特別地域,varchar,10,2.あり"
        Me.RadioButton933.Text = "2.あり"
        Me.RadioButton933.UseVisualStyleBackColor = True
        '
        'RadioButton934
        '
        Me.RadioButton934.AutoSize = True
        Me.RadioButton934.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton934.Name = "RadioButton934"
        Me.RadioButton934.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton934.TabIndex = 0
        Me.RadioButton934.TabStop = True
        Me.RadioButton934.Tag = "詳細_介護予防訪問リハ_特別地域,varchar,10,1.なし"
        Me.RadioButton934.Text = "1.なし"
        Me.RadioButton934.UseVisualStyleBackColor = True
        '
        'Label611
        '
        Me.Label611.AutoSize = True
        Me.Label611.Location = New System.Drawing.Point(15, 20)
        Me.Label611.Name = "Label611"
        Me.Label611.Size = New System.Drawing.Size(77, 12)
        Me.Label611.TabIndex = 57
        Me.Label611.Text = "特別地域加算"
        '
        'Panel356
        '
        Me.Panel356.Controls.Add(Me.RadioButton938)
        Me.Panel356.Controls.Add(Me.RadioButton939)
        Me.Panel356.Location = New System.Drawing.Point(179, 75)
        Me.Panel356.Name = "Panel356"
        Me.Panel356.Size = New System.Drawing.Size(297, 20)
        Me.Panel356.TabIndex = 3
        '
        'RadioButton938
        '
        Me.RadioButton938.AutoSize = True
        Me.RadioButton938.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton938.Name = "RadioButton938"
        Me.RadioButton938.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton938.TabIndex = 1
        Me.RadioButton938.TabStop = True

    End Sub

End Class
