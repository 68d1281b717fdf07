Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart25()
        '
        'RadioButton87
        '
        Me.RadioButton87.UseVisualStyleBackColor = True
        '
        'RadioButton88
        '
        Me.RadioButton88.AutoSize = True
        Me.RadioButton88.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton88.Name = "RadioButton88"
        Me.RadioButton88.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton88.TabIndex = 0
        Me.RadioButton88.TabStop = True
        Me.RadioButton88.Tag = "詳細_介護予防訪問介護_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton88.Text = "1.非該当"
        Me.RadioButton88.UseVisualStyleBackColor = True
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.Location = New System.Drawing.Point(15, 20)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(160, 12)
        Me.Label345.TabIndex = 33
        Me.Label345.Text = "サービス提供責任者体制の減算"
        '
        'Panel215
        '
        Me.Panel215.Controls.Add(Me.RadioButton520)
        Me.Panel215.Controls.Add(Me.RadioButton521)
        Me.Panel215.Location = New System.Drawing.Point(179, 15)
        Me.Panel215.Name = "Panel215"
        Me.Panel215.Size = New System.Drawing.Size(297, 20)
        Me.Panel215.TabIndex = 34
        '
        'RadioButton520
        '
        Me.RadioButton520.AutoSize = True
        Me.RadioButton520.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton520.Name = "RadioButton520"
        Me.RadioButton520.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton520.TabIndex = 4
        Me.RadioButton520.TabStop = True
        Me.RadioButton520.Tag = "詳細_介護予防訪問介護_サービス提供責任者体制,varchar,10,2.減算あり"
        Me.RadioButton520.Text = "2.あり"
        Me.RadioButton520.UseVisualStyleBackColor = True
        '
        'RadioButton521
        '
        Me.RadioButton521.AutoSize = True
        Me.RadioButton521.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton521.Name = "RadioButton521"
        Me.RadioButton521.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton521.TabIndex = 3
        Me.RadioButton521.TabStop = True
        Me.RadioButton521.Tag = "詳細_介護予防訪問介護_サービス提供責任者体制,varchar,10,1.減算なし"
        Me.RadioButton521.Text = "1.なし"
        Me.RadioButton521.UseVisualStyleBackColor = True
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(15, 60)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(121, 12)
        Me.Label232.TabIndex = 21
        Me.Label232.Text = "中山間地域加算(地域)"
        '
        'Panel138
        '
        Me.Panel138.Controls.Add(Me.RadioButton109)
        Me.Panel138.Controls.Add(Me.RadioButton110)
        Me.Panel138.Location = New System.Drawing.Point(179, 35)
        Me.Panel138.Name = "Panel138"
        Me.Panel138.Size = New System.Drawing.Size(297, 20)
        Me.Panel138.TabIndex = 16
        '
        'RadioButton109
        '
        Me.RadioButton109.AutoSize = True
        Me.RadioButton109.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton109.Name = "RadioButton109"
        Me.RadioButton109.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton109.TabIndex = 4
        Me.RadioButton109.TabStop = True
        Me.RadioButton109.Tag = "詳細_介護予防訪問介護_特別地域,varchar,10,2.あり"
        Me.RadioButton109.Text = "2.あり"
        Me.RadioButton109.UseVisualStyleBackColor = True
        '
        'RadioButton110
        '
        Me.RadioButton110.AutoSize = True
        Me.RadioButton110.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton110.Name = "RadioButton110"
        Me.RadioButton110.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton110.TabIndex = 3
        Me.RadioButton110.TabStop = True
        Me.RadioButton110.Tag = "詳細_介護予防訪問介護_特別地域,varchar,10,1.なし"
        Me.RadioButton110.Text = "1.なし"
        Me.RadioButton110.UseVisualStyleBackColor = True
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(15, 40)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(77, 12)
        Me.Label234.TabIndex = 8
        Me.Label234.Text = "特別地域加算"
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Label108)
        Me.GroupBox55.Controls.Add(Me.Label109)
        Me.GroupBox55.Controls.Add(Me.TextBox16)
        Me.GroupBox55.Controls.Add(Me.Label110)
        Me.GroupBox55.Controls.Add(Me.ComboBox7)
        Me.GroupBox55.Controls.Add(Me.Label111)
        Me.GroupBox55.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox55.TabIndex = 25
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "割引率・適用条件"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(20, 55)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(50, 12)
        Me.Label108.TabIndex = 17
        Me.Label108.Text = "（コメント）"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(111, 20)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(11, 12)
        Me.Label109.TabIndex = 16
        Me.Label109.Text = "%"
        '
        'TextBox16
        '
        Me.TextBox16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox16.Location = New System.Drawing.Point(75, 15)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(33, 19)
        Me.TextBox16.TabIndex = 15
        Me.TextBox16.Tag = "種類61_割引_介護予防訪問介護,varchar,10"
        Me.TextBox16.Text = "12.34"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(16, 20)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(41, 12)
        Me.Label110.TabIndex = 13
        Me.Label110.Text = "割引率"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox7.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox7.TabIndex = 12
        Me.ComboBox7.Tag = "種類61_コメント_介護予防訪問介護,varchar,100"
        Me.ComboBox7.Text = "1.なし"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(16, 40)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(53, 12)
        Me.Label111.TabIndex = 11
        Me.Label111.Text = "適用条件"
        '
        'grp74_予防認知通所
        '
        Me.grp74_予防認知通所.Controls.Add(Me.MyTime9)
        Me.grp74_予防認知通所.Controls.Add(Me.Label199)
        Me.grp74_予防認知通所.Controls.Add(Me.MyTime10)
        Me.grp74_予防認知通所.Controls.Add(Me.Label200)
        Me.grp74_予防認知通所.Controls.Add(Me.GroupBox65)
        Me.grp74_予防認知通所.Controls.Add(Me.GroupBox66)
        Me.grp74_予防認知通所.Controls.Add(Me.GroupBox67)
        Me.grp74_予防認知通所.Controls.Add(Me.CheckBox10)
        Me.grp74_予防認知通所.Location = New System.Drawing.Point(3, 5277)
        Me.grp74_予防認知通所.Name = "grp74_予防認知通所"
        Me.grp74_予防認知通所.Size = New System.Drawing.Size(915, 300)
        Me.grp74_予防認知通所.TabIndex = 107
        Me.grp74_予防認知通所.TabStop = False
        Me.grp74_予防認知通所.Text = "74.介護予防認知症対応型通所介護"
        '
        'MyTime9
        '
        Me.MyTime9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime9.Location = New System.Drawing.Point(105, 16)
        Me.MyTime9.Name = "MyTime9"
        Me.MyTime9.Size = New System.Drawing.Size(38, 19)
        Me.MyTime9.TabIndex = 28
        Me.MyTime9.Tag = "詳細_介護予防地域密着通所介護_終了時間,datetime"
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(84, 20)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(17, 12)
        Me.Label199.TabIndex = 27
        Me.Label199.Text = "～"
        '
        'MyTime10
        '
        Me.MyTime10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime10.Location = New System.Drawing.Point(42, 16)
        Me.MyTime10.Name = "MyTime10"
        Me.MyTime10.Size = New System.Drawing.Size(38, 19)
        Me.MyTime10.TabIndex = 26
        Me.MyTime10.Tag = "詳細_介護予防地域密着通所介護_開始時間,datetime"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(11, 20)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(29, 12)
        Me.Label200.TabIndex = 25
        Me.Label200.Text = "営業"
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.Label123)
        Me.GroupBox65.Controls.Add(Me.Label124)
        Me.GroupBox65.Controls.Add(Me.TextBox10)
        Me.GroupBox65.Controls.Add(Me.Label125)
        Me.GroupBox65.Controls.Add(Me.ComboBox10)
        Me.GroupBox65.Controls.Add(Me.Label126)
        Me.GroupBox65.Location = New System.Drawing.Point(6, 150)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox65.TabIndex = 24
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "割引率・適用条件"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(20, 55)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(50, 12)
        Me.Label123.TabIndex = 17
        Me.Label123.Text = "（コメント）"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(111, 20)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(11, 12)
        Me.Label124.TabIndex = 16
        Me.Label124.Text = "%"
        '
        'TextBox10
        '
        Me.TextBox10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox10.Location = New System.Drawing.Point(75, 15)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(33, 19)
        Me.TextBox10.TabIndex = 15
        Me.TextBox10.Tag = "種類74_割引_介護予防地域密着通所介護,varchar,10"
        Me.TextBox10.Text = "12.34"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(16, 20)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(41, 12)
        Me.Label125.TabIndex = 13
        Me.Label125.Text = "割引率"
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox10.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox10.TabIndex = 12
        Me.ComboBox10.Tag = "種類74_コメント_介護予防地域密着通所介護,varchar,100"
        Me.ComboBox10.Text = "1.なし"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(16, 40)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(53, 12)
        Me.Label126.TabIndex = 11
        Me.Label126.Text = "適用条件"
        '
        'GroupBox66
        '
        Me.GroupBox66.Controls.Add(Me.RadioButton937)
        Me.GroupBox66.Controls.Add(Me.RadioButton278)
        Me.GroupBox66.Controls.Add(Me.RadioButton279)
        Me.GroupBox66.Location = New System.Drawing.Point(6, 45)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Size = New System.Drawing.Size(175, 85)
        Me.GroupBox66.TabIndex = 22
        Me.GroupBox66.TabStop = False
        Me.GroupBox66.Text = "施設等の区分"
        '
        'RadioButton937
        '
        Me.RadioButton937.AutoSize = True
        Me.RadioButton937.Location = New System.Drawing.Point(16, 60)
        Me.RadioButton937.Name = "RadioButton937"
        Me.RadioButton937.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton937.TabIndex = 2
        Me.RadioButton937.TabStop = True
        Me.RadioButton937.Tag = "詳細_介護予防地域密着通所介護_施設区分,varchar,50,3.共用型"
        Me.RadioButton937.Text = "3.共用型"
        Me.RadioButton937.UseVisualStyleBackColor = True
        '
        'RadioButton278
        '
        Me.RadioButton278.AutoSize = True
        Me.RadioButton278.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton278.Name = "RadioButton278"
        Me.RadioButton278.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton278.TabIndex = 1
        Me.RadioButton278.TabStop = True
        Me.RadioButton278.Tag = "詳細_介護予防地域密着通所介護_施設区分,varchar,50,2.併設型"
        Me.RadioButton278.Text = "2.併設型"
        Me.RadioButton278.UseVisualStyleBackColor = True
        '
        'RadioButton279
        '
        Me.RadioButton279.AutoSize = True
        Me.RadioButton279.Location = New System.Drawing.Point(16, 20)
        Me.RadioButton279.Name = "RadioButton279"
        Me.RadioButton279.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton279.TabIndex = 0
        Me.RadioButton279.TabStop = True
        Me.RadioButton279.Tag = "詳細_介護予防地域密着通所介護_施設区分,varchar,50,1.単独型"
        Me.RadioButton279.Text = "1.単独型"
        Me.RadioButton279.UseVisualStyleBackColor = True
        '
        'GroupBox67
        '
        Me.GroupBox67.Controls.Add(Me.Panel428)
        Me.GroupBox67.Controls.Add(Me.Label680)
        Me.GroupBox67.Controls.Add(Me.Panel393)
        Me.GroupBox67.Controls.Add(Me.Label648)
        Me.GroupBox67.Controls.Add(Me.Panel224)
        Me.GroupBox67.Controls.Add(Me.Label354)
        Me.GroupBox67.Controls.Add(Me.Panel192)
        Me.GroupBox67.Controls.Add(Me.Label286)
        Me.GroupBox67.Controls.Add(Me.Panel191)
        Me.GroupBox67.Controls.Add(Me.Label219)
        Me.GroupBox67.Controls.Add(Me.Panel86)
        Me.GroupBox67.Controls.Add(Me.Label127)
        Me.GroupBox67.Controls.Add(Me.Panel89)
        Me.GroupBox67.Controls.Add(Me.Label128)
        Me.GroupBox67.Controls.Add(Me.Panel91)
        Me.GroupBox67.Controls.Add(Me.Panel92)
        Me.GroupBox67.Controls.Add(Me.Panel94)
        Me.GroupBox67.Controls.Add(Me.Panel95)
        Me.GroupBox67.Controls.Add(Me.Label130)
        Me.GroupBox67.Controls.Add(Me.Label131)
        Me.GroupBox67.Controls.Add(Me.Label133)
        Me.GroupBox67.Controls.Add(Me.Label134)
        Me.GroupBox67.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox67.Name = "GroupBox67"
        Me.GroupBox67.Size = New System.Drawing.Size(634, 273)
        Me.GroupBox67.TabIndex = 21
        Me.GroupBox67.TabStop = False
        Me.GroupBox67.Text = "その他該当する体制等"
        '
        'Panel428
        '
        Me.Panel428.Controls.Add(Me.RadioButton1073)
        Me.Panel428.Controls.Add(Me.RadioButton1074)
        Me.Panel428.Controls.Add(Me.RadioButton1075)
        Me.Panel428.Location = New System.Drawing.Point(178, 223)
        Me.Panel428.Name = "Panel428"
        Me.Panel428.Size = New System.Drawing.Size(297, 20)
        Me.Panel428.TabIndex = 99
        '
        'RadioButton1073
        '
        Me.RadioButton1073.AutoSize = True
        Me.RadioButton1073.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1073.Name = "RadioButton1073"
        Me.RadioButton1073.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1073.TabIndex = 10
        Me.RadioButton1073.TabStop = True
        Me.RadioButton1073.Tag = "詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1073.Text = "2.加算Ⅰ"
        Me.RadioButton1073.UseVisualStyleBackColor = True
        '
        'RadioButton1074
        '
        Me.RadioButton1074.AutoSize = True
        Me.RadioButton1074.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1074.Name = "RadioButton1074"
        Me.RadioButton1074.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1074.TabIndex = 11
        Me.RadioButton1074.TabStop = True
        Me.RadioButton1074.Tag = "詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1074.Text = "3.加算Ⅱ"
        Me.RadioButton1074.UseVisualStyleBackColor = True
        '
        'RadioButton1075
        '
        Me.RadioButton1075.AutoSize = True
        Me.RadioButton1075.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1075.Name = "RadioButton1075"
        Me.RadioButton1075.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1075.TabIndex = 5
        Me.RadioButton1075.TabStop = True
        Me.RadioButton1075.Tag = "詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1075.Text = "1.なし"
        Me.RadioButton1075.UseVisualStyleBackColor = True
        '
        'Label680
        '
        Me.Label680.AutoSize = True
        Me.Label680.Location = New System.Drawing.Point(15, 223)
        Me.Label680.Name = "Label680"
        Me.Label680.Size = New System.Drawing.Size(161, 24)
        Me.Label680.TabIndex = 98
        Me.Label680.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel393
        '
        Me.Panel393.Controls.Add(Me.RadioButton275)
        Me.Panel393.Controls.Add(Me.RadioButton1032)
        Me.Panel393.Location = New System.Drawing.Point(178, 98)
        Me.Panel393.Name = "Panel393"
        Me.Panel393.Size = New System.Drawing.Size(297, 20)
        Me.Panel393.TabIndex = 97
        '
        'RadioButton275
        '
        Me.RadioButton275.AutoSize = True
        Me.RadioButton275.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton275.Name = "RadioButton275"
        Me.RadioButton275.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton275.TabIndex = 1
        Me.RadioButton275.TabStop = True
        Me.RadioButton275.Tag = "詳細_介護予防地域密着通所介護_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton275.Text = "2.あり"
        Me.RadioButton275.UseVisualStyleBackColor = True
        '
        'RadioButton1032
        '
        Me.RadioButton1032.AutoSize = True
        Me.RadioButton1032.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1032.Name = "RadioButton1032"
        Me.RadioButton1032.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1032.TabIndex = 0
        Me.RadioButton1032.TabStop = True
        Me.RadioButton1032.Tag = "詳細_介護予防地域密着通所介護_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton1032.Text = "1.なし"
        Me.RadioButton1032.UseVisualStyleBackColor = True
        '
        'Label648
        '
        Me.Label648.AutoSize = True
        Me.Label648.Location = New System.Drawing.Point(15, 104)
        Me.Label648.Name = "Label648"
        Me.Label648.Size = New System.Drawing.Size(125, 12)
        Me.Label648.TabIndex = 96
        Me.Label648.Text = "生活機能向上連携加算"
        '
        'Panel224
        '
        Me.Panel224.Controls.Add(Me.RadioButton815)
        Me.Panel224.Controls.Add(Me.RadioButton745)
        Me.Panel224.Controls.Add(Me.RadioButton550)
        Me.Panel224.Controls.Add(Me.RadioButton551)
        Me.Panel224.Controls.Add(Me.RadioButton552)
        Me.Panel224.Controls.Add(Me.RadioButton553)
        Me.Panel224.Location = New System.Drawing.Point(178, 198)
        Me.Panel224.Name = "Panel224"
        Me.Panel224.Size = New System.Drawing.Size(426, 20)
        Me.Panel224.TabIndex = 95
        '
        'RadioButton815
        '
        Me.RadioButton815.AutoSize = True
        Me.RadioButton815.Location = New System.Drawing.Point(57, 3)
        Me.RadioButton815.Name = "RadioButton815"
        Me.RadioButton815.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton815.TabIndex = 10
        Me.RadioButton815.TabStop = True
        Me.RadioButton815.Tag = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton815.Text = "6.加算Ⅰ"
        Me.RadioButton815.UseVisualStyleBackColor = True
        '
        'RadioButton745
        '
        Me.RadioButton745.AutoSize = True
        Me.RadioButton745.Location = New System.Drawing.Point(128, 3)
        Me.RadioButton745.Name = "RadioButton745"
        Me.RadioButton745.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton745.TabIndex = 9
        Me.RadioButton745.TabStop = True
        Me.RadioButton745.Tag = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton745.Text = "5.加算Ⅱ"
        Me.RadioButton745.UseVisualStyleBackColor = True
        '
        'RadioButton550
        '
        Me.RadioButton550.AutoSize = True
        Me.RadioButton550.Location = New System.Drawing.Point(353, 3)
        Me.RadioButton550.Name = "RadioButton550"
        Me.RadioButton550.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton550.TabIndex = 8
        Me.RadioButton550.TabStop = True
        Me.RadioButton550.Tag = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton550.Text = "4.加算Ⅴ"
        Me.RadioButton550.UseVisualStyleBackColor = True
        '
        'RadioButton551
        '
        Me.RadioButton551.AutoSize = True
        Me.RadioButton551.Location = New System.Drawing.Point(278, 3)
        Me.RadioButton551.Name = "RadioButton551"
        Me.RadioButton551.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton551.TabIndex = 7
        Me.RadioButton551.TabStop = True
        Me.RadioButton551.Tag = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton551.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton551.UseVisualStyleBackColor = True
        '
        'RadioButton552
        '
        Me.RadioButton552.AutoSize = True
        Me.RadioButton552.Location = New System.Drawing.Point(203, 3)
        Me.RadioButton552.Name = "RadioButton552"
        Me.RadioButton552.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton552.TabIndex = 6
        Me.RadioButton552.TabStop = True
        Me.RadioButton552.Tag = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton552.Text = "2.加算Ⅲ"
        Me.RadioButton552.UseVisualStyleBackColor = True
        '
        'RadioButton553
        '
        Me.RadioButton553.AutoSize = True
        Me.RadioButton553.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton553.Name = "RadioButton553"
        Me.RadioButton553.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton553.TabIndex = 5
        Me.RadioButton553.TabStop = True
        Me.RadioButton553.Tag = "詳細_介護予防地域密着通所介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton553.Text = "1.なし"
        Me.RadioButton553.UseVisualStyleBackColor = True
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.Location = New System.Drawing.Point(15, 203)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(125, 12)
        Me.Label354.TabIndex = 94
        Me.Label354.Text = "介護職員処遇改善加算"
        '
        'Panel192
        '
        Me.Panel192.Controls.Add(Me.RadioButton746)
        Me.Panel192.Controls.Add(Me.RadioButton450)
        Me.Panel192.Controls.Add(Me.RadioButton451)
        Me.Panel192.Controls.Add(Me.RadioButton452)
        Me.Panel192.Location = New System.Drawing.Point(178, 178)
        Me.Panel192.Name = "Panel192"
        Me.Panel192.Size = New System.Drawing.Size(440, 20)
        Me.Panel192.TabIndex = 91
        '
        'RadioButton746
        '
        Me.RadioButton746.AutoSize = True
        Me.RadioButton746.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton746.Name = "RadioButton746"
        Me.RadioButton746.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton746.TabIndex = 3
        Me.RadioButton746.TabStop = True
        Me.RadioButton746.Tag = "詳細_介護予防地域密着通所介護_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton746.Text = "4.加算Ⅰイ"
        Me.RadioButton746.UseVisualStyleBackColor = True
        '
        'RadioButton450
        '
        Me.RadioButton450.AutoSize = True
        Me.RadioButton450.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton450.Name = "RadioButton450"
        Me.RadioButton450.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton450.TabIndex = 2
        Me.RadioButton450.TabStop = True
        Me.RadioButton450.Tag = "詳細_介護予防地域密着通所介護_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton450.Text = "3.加算Ⅱ"
        Me.RadioButton450.UseVisualStyleBackColor = True
        '
        'RadioButton451
        '
        Me.RadioButton451.AutoSize = True
        Me.RadioButton451.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton451.Name = "RadioButton451"
        Me.RadioButton451.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton451.TabIndex = 1
        Me.RadioButton451.TabStop = True
        Me.RadioButton451.Tag = "詳細_介護予防地域密着通所介護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton451.Text = "2.加算Ⅰロ"
        Me.RadioButton451.UseVisualStyleBackColor = True
        '
        'RadioButton452
        '
        Me.RadioButton452.AutoSize = True
        Me.RadioButton452.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton452.Name = "RadioButton452"
        Me.RadioButton452.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton452.TabIndex = 0
        Me.RadioButton452.TabStop = True
        Me.RadioButton452.Tag = "詳細_介護予防地域密着通所介護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton452.Text = "1.なし"
        Me.RadioButton452.UseVisualStyleBackColor = True
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(15, 183)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(138, 12)
        Me.Label286.TabIndex = 90
        Me.Label286.Text = "サービス提供体制強化加算"
        '
        'Panel191
        '
        Me.Panel191.Controls.Add(Me.RadioButton447)
        Me.Panel191.Controls.Add(Me.RadioButton448)
        Me.Panel191.Location = New System.Drawing.Point(178, 118)
        Me.Panel191.Name = "Panel191"
        Me.Panel191.Size = New System.Drawing.Size(297, 20)
        Me.Panel191.TabIndex = 87
        '
        'RadioButton447
        '
        Me.RadioButton447.AutoSize = True
        Me.RadioButton447.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton447.Name = "RadioButton447"
        Me.RadioButton447.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton447.TabIndex = 1
        Me.RadioButton447.TabStop = True
        Me.RadioButton447.Tag = "詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton447.Text = "2.あり"
        Me.RadioButton447.UseVisualStyleBackColor = True
        '
        'RadioButton448
        '
        Me.RadioButton448.AutoSize = True
        Me.RadioButton448.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton448.Name = "RadioButton448"
        Me.RadioButton448.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton448.TabIndex = 0
        Me.RadioButton448.TabStop = True
        Me.RadioButton448.Tag = "詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton448.Text = "1.なし"
        Me.RadioButton448.UseVisualStyleBackColor = True
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(15, 123)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(161, 12)
        Me.Label219.TabIndex = 86
        Me.Label219.Text = "若年性認知症利用者受入加算"
        '
        'Panel86
        '
        Me.Panel86.Controls.Add(Me.RadioButton280)
        Me.Panel86.Controls.Add(Me.RadioButton281)
        Me.Panel86.Location = New System.Drawing.Point(178, 78)
        Me.Panel86.Name = "Panel86"
        Me.Panel86.Size = New System.Drawing.Size(297, 20)
        Me.Panel86.TabIndex = 54
        '
        'RadioButton280
        '
        Me.RadioButton280.AutoSize = True
        Me.RadioButton280.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton280.Name = "RadioButton280"
        Me.RadioButton280.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton280.TabIndex = 1
        Me.RadioButton280.TabStop = True
        Me.RadioButton280.Tag = "詳細_介護予防地域密着通所介護_機能訓練体制,varchar,50,2.あり"
        Me.RadioButton280.Text = "2.あり"
        Me.RadioButton280.UseVisualStyleBackColor = True
        '
        'RadioButton281
        '
        Me.RadioButton281.AutoSize = True
        Me.RadioButton281.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton281.Name = "RadioButton281"
        Me.RadioButton281.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton281.TabIndex = 0
        Me.RadioButton281.TabStop = True
        Me.RadioButton281.Tag = "詳細_介護予防地域密着通所介護_機能訓練体制,varchar,50,1.なし"
        Me.RadioButton281.Text = "1.なし"
        Me.RadioButton281.UseVisualStyleBackColor = True
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(15, 84)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(101, 12)
        Me.Label127.TabIndex = 53
        Me.Label127.Text = "個別機能訓練体制"
        '
        'Panel89
        '
        Me.Panel89.Controls.Add(Me.RadioButton291)
        Me.Panel89.Controls.Add(Me.RadioButton292)
        Me.Panel89.Controls.Add(Me.RadioButton293)
        Me.Panel89.Location = New System.Drawing.Point(178, 18)
        Me.Panel89.Name = "Panel89"
        Me.Panel89.Size = New System.Drawing.Size(297, 20)
        Me.Panel89.TabIndex = 52
        '
        'RadioButton291
        '
        Me.RadioButton291.AutoSize = True
        Me.RadioButton291.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton291.Name = "RadioButton291"
        Me.RadioButton291.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton291.TabIndex = 2
        Me.RadioButton291.TabStop = True
        Me.RadioButton291.Tag = "詳細_介護予防地域密着通所介護_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton291.Text = "3.介護職員"
        Me.RadioButton291.UseVisualStyleBackColor = True
        '
        'RadioButton292
        '
        Me.RadioButton292.AutoSize = True
        Me.RadioButton292.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton292.Name = "RadioButton292"
        Me.RadioButton292.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton292.TabIndex = 1
        Me.RadioButton292.TabStop = True
        Me.RadioButton292.Tag = "詳細_介護予防地域密着通所介護_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton292.Text = "2.看護職員"
        Me.RadioButton292.UseVisualStyleBackColor = True
        '
        'RadioButton293
        '
        Me.RadioButton293.AutoSize = True
        Me.RadioButton293.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton293.Name = "RadioButton293"
        Me.RadioButton293.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton293.TabIndex = 0
        Me.RadioButton293.TabStop = True
        Me.RadioButton293.Tag = "詳細_介護予防地域密着通所介護_職員欠員,varchar,50,1.なし"
        Me.RadioButton293.Text = "1.なし"
        Me.RadioButton293.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(15, 23)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(148, 12)
        Me.Label128.TabIndex = 17
        Me.Label128.Text = "職員の欠員による減算の状況"
        '
        'Panel91
        '
        Me.Panel91.Controls.Add(Me.RadioButton296)
        Me.Panel91.Controls.Add(Me.RadioButton297)
        Me.Panel91.Location = New System.Drawing.Point(178, 158)
        Me.Panel91.Name = "Panel91"
        Me.Panel91.Size = New System.Drawing.Size(297, 20)
        Me.Panel91.TabIndex = 15
        '
        'RadioButton296
        '
        Me.RadioButton296.AutoSize = True
        Me.RadioButton296.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton296.Name = "RadioButton296"
        Me.RadioButton296.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton296.TabIndex = 1
        Me.RadioButton296.TabStop = True
        Me.RadioButton296.Tag = "詳細_介護予防地域密着通所介護_口腔機能,varchar,50,2.あり"
        Me.RadioButton296.Text = "2.あり"
        Me.RadioButton296.UseVisualStyleBackColor = True
        '
        'RadioButton297
        '
        Me.RadioButton297.AutoSize = True
        Me.RadioButton297.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton297.Name = "RadioButton297"
        Me.RadioButton297.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton297.TabIndex = 0
        Me.RadioButton297.TabStop = True
        Me.RadioButton297.Tag = "詳細_介護予防地域密着通所介護_口腔機能,varchar,50,1.なし"
        Me.RadioButton297.Text = "1.なし"
        Me.RadioButton297.UseVisualStyleBackColor = True
        '
        'Panel92
        '
        Me.Panel92.Controls.Add(Me.RadioButton298)
        Me.Panel92.Controls.Add(Me.RadioButton299)
        Me.Panel92.Location = New System.Drawing.Point(178, 138)
        Me.Panel92.Name = "Panel92"
        Me.Panel92.Size = New System.Drawing.Size(297, 20)
        Me.Panel92.TabIndex = 14
        '
        'RadioButton298
        '
        Me.RadioButton298.AutoSize = True
        Me.RadioButton298.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton298.Name = "RadioButton298"
        Me.RadioButton298.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton298.TabIndex = 1
        Me.RadioButton298.TabStop = True
        Me.RadioButton298.Tag = "詳細_介護予防地域密着通所介護_栄養改善体制,varchar,50,2.あり"
        Me.RadioButton298.Text = "2.あり"
        Me.RadioButton298.UseVisualStyleBackColor = True
        '
        'RadioButton299
        '
        Me.RadioButton299.AutoSize = True
        Me.RadioButton299.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton299.Name = "RadioButton299"
        Me.RadioButton299.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton299.TabIndex = 0
        Me.RadioButton299.TabStop = True
        Me.RadioButton299.Tag = "詳細_介護予防地域密着通所介護_栄養改善体制,varchar,50,1.なし"
        Me.RadioButton299.Text = "1.なし"
        Me.RadioButton299.UseVisualStyleBackColor = True
        '
        'Panel94
        '
        Me.Panel94.Controls.Add(Me.RadioButton302)
        Me.Panel94.Controls.Add(Me.RadioButton303)
        Me.Panel94.Location = New System.Drawing.Point(178, 58)
        Me.Panel94.Name = "Panel94"
        Me.Panel94.Size = New System.Drawing.Size(297, 20)
        Me.Panel94.TabIndex = 12
        '
        'RadioButton302
        '
        Me.RadioButton302.AutoSize = True
        Me.RadioButton302.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton302.Name = "RadioButton302"
        Me.RadioButton302.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton302.TabIndex = 1
        Me.RadioButton302.TabStop = True
        Me.RadioButton302.Tag = "詳細_介護予防地域密着通所介護_入浴介助,varchar,50,2.あり"
        Me.RadioButton302.Text = "2.あり"
        Me.RadioButton302.UseVisualStyleBackColor = True
        '
        'RadioButton303
        '
        Me.RadioButton303.AutoSize = True
        Me.RadioButton303.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton303.Name = "RadioButton303"
        Me.RadioButton303.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton303.TabIndex = 0
        Me.RadioButton303.TabStop = True
        Me.RadioButton303.Tag = "詳細_介護予防地域密着通所介護_入浴介助,varchar,50,1.なし"
        Me.RadioButton303.Text = "1.なし"
        Me.RadioButton303.UseVisualStyleBackColor = True
        '
        'Panel95
        '
        Me.Panel95.Controls.Add(Me.RadioButton304)
        Me.Panel95.Controls.Add(Me.RadioButton305)
        Me.Panel95.Location = New System.Drawing.Point(178, 38)
        Me.Panel95.Name = "Panel95"
        Me.Panel95.Size = New System.Drawing.Size(297, 20)
        Me.Panel95.TabIndex = 11
        '
        'RadioButton304
        '
        Me.RadioButton304.AutoSize = True
        Me.RadioButton304.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton304.Name = "RadioButton304"
        Me.RadioButton304.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton304.TabIndex = 1
        Me.RadioButton304.TabStop = True
        Me.RadioButton304.Tag = "詳細_介護予防地域密着通所介護_時間延長,varchar,50,2.対応可"
        Me.RadioButton304.Text = "2.対応可"
        Me.RadioButton304.UseVisualStyleBackColor = True
        '
        'RadioButton305
        '
        Me.RadioButton305.AutoSize = True
        Me.RadioButton305.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton305.Name = "RadioButton305"
        Me.RadioButton305.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton305.TabIndex = 0
        Me.RadioButton305.TabStop = True
        Me.RadioButton305.Tag = "詳細_介護予防地域密着通所介護_時間延長,varchar,50,1.対応不可"
        Me.RadioButton305.Text = "1.対応不可"
        Me.RadioButton305.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(15, 163)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(101, 12)
        Me.Label130.TabIndex = 7
        Me.Label130.Text = "口腔機能向上体制"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(15, 143)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(77, 12)
        Me.Label131.TabIndex = 6
        Me.Label131.Text = "栄養改善体制"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(15, 64)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(77, 12)
        Me.Label133.TabIndex = 4
        Me.Label133.Text = "入浴介助体制"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(15, 43)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(114, 12)
        Me.Label134.TabIndex = 3
        Me.Label134.Text = "時間延長サービス体制"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(6, 327)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox10.TabIndex = 29
        Me.CheckBox10.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'grp72_認知通所
        '
        Me.grp72_認知通所.Controls.Add(Me.MyTime7)
        Me.grp72_認知通所.Controls.Add(Me.Label197)
        Me.grp72_認知通所.Controls.Add(Me.MyTime8)
        Me.grp72_認知通所.Controls.Add(Me.Label198)
        Me.grp72_認知通所.Controls.Add(Me.GroupBox69)
        Me.grp72_認知通所.Controls.Add(Me.GroupBox70)
        Me.grp72_認知通所.Controls.Add(Me.GroupBox71)
        Me.grp72_認知通所.Controls.Add(Me.CheckBox9)
        Me.grp72_認知通所.Location = New System.Drawing.Point(3, 4971)
        Me.grp72_認知通所.Name = "grp72_認知通所"
        Me.grp72_認知通所.Size = New System.Drawing.Size(915, 300)
        Me.grp72_認知通所.TabIndex = 108
        Me.grp72_認知通所.TabStop = False
        Me.grp72_認知通所.Text = "72.認知症対応型通所介護"
        '
        'MyTime7
        '
        Me.MyTime7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime7.Location = New System.Drawing.Point(105, 19)
        Me.MyTime7.Name = "MyTime7"
        Me.MyTime7.Size = New System.Drawing.Size(38, 19)
        Me.MyTime7.TabIndex = 28
        Me.MyTime7.Tag = "詳細_地域密着通所介護_終了時間,datetime"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(84, 23)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(17, 12)
        Me.Label197.TabIndex = 27
        Me.Label197.Text = "～"
        '
        'MyTime8
        '
        Me.MyTime8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime8.Location = New System.Drawing.Point(42, 19)
        Me.MyTime8.Name = "MyTime8"
        Me.MyTime8.Size = New System.Drawing.Size(38, 19)
        Me.MyTime8.TabIndex = 26
        Me.MyTime8.Tag = "詳細_地域密着通所介護_開始時間,datetime"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(11, 23)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(29, 12)
        Me.Label198.TabIndex = 25
        Me.Label198.Text = "営業"
        '
        'GroupBox69
        '
        Me.GroupBox69.Controls.Add(Me.Label129)
        Me.GroupBox69.Controls.Add(Me.Label132)
        Me.GroupBox69.Controls.Add(Me.TextBox11)
        Me.GroupBox69.Controls.Add(Me.Label135)
        Me.GroupBox69.Controls.Add(Me.ComboBox11)
        Me.GroupBox69.Controls.Add(Me.Label136)
        Me.GroupBox69.Location = New System.Drawing.Point(5, 151)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Size = New System.Drawing.Size(253, 93)
        Me.GroupBox69.TabIndex = 24
        Me.GroupBox69.TabStop = False
        Me.GroupBox69.Text = "割引率・適用条件"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(20, 55)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(50, 12)
        Me.Label129.TabIndex = 17
        Me.Label129.Text = "（コメント）"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(111, 20)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(11, 12)
        Me.Label132.TabIndex = 16
        Me.Label132.Text = "%"
        '
        'TextBox11
        '
        Me.TextBox11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox11.Location = New System.Drawing.Point(75, 15)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(33, 19)
        Me.TextBox11.TabIndex = 15
        Me.TextBox11.Tag = "種類72_割引_地域密着通所介護,varchar,10"
        Me.TextBox11.Text = "12.34"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(16, 20)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(41, 12)
        Me.Label135.TabIndex = 13
        Me.Label135.Text = "割引率"
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox11.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox11.TabIndex = 12
        Me.ComboBox11.Tag = "種類72_コメント_地域密着通所介護,varchar,100"
        Me.ComboBox11.Text = "1.なし"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(16, 40)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(53, 12)
        Me.Label136.TabIndex = 11
        Me.Label136.Text = "適用条件"
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.RadioButton936)
        Me.GroupBox70.Controls.Add(Me.RadioButton295)
        Me.GroupBox70.Controls.Add(Me.RadioButton300)
        Me.GroupBox70.Location = New System.Drawing.Point(5, 44)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Size = New System.Drawing.Size(175, 85)
        Me.GroupBox70.TabIndex = 22
        Me.GroupBox70.TabStop = False
        Me.GroupBox70.Text = "施設等の区分"
        '
        'RadioButton936
        '
        Me.RadioButton936.AutoSize = True
        Me.RadioButton936.Location = New System.Drawing.Point(16, 60)
        Me.RadioButton936.Name = "RadioButton936"
        Me.RadioButton936.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton936.TabIndex = 2
        Me.RadioButton936.TabStop = True
        Me.RadioButton936.Tag = "詳細_地域密着通所介護_施設区分,varchar,50,3.共用型"
        Me.RadioButton936.Text = "3.共用型"
        Me.RadioButton936.UseVisualStyleBackColor = True
        '
        'RadioButton295
        '
        Me.RadioButton295.AutoSize = True
        Me.RadioButton295.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton295.Name = "RadioButton295"
        Me.RadioButton295.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton295.TabIndex = 1
        Me.RadioButton295.TabStop = True
        Me.RadioButton295.Tag = "詳細_地域密着通所介護_施設区分,varchar,50,2.併設型"
        Me.RadioButton295.Text = "2.併設型"
        Me.RadioButton295.UseVisualStyleBackColor = True
        '
        'RadioButton300
        '
        Me.RadioButton300.AutoSize = True
        Me.RadioButton300.Location = New System.Drawing.Point(16, 20)
        Me.RadioButton300.Name = "RadioButton300"
        Me.RadioButton300.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton300.TabIndex = 0
        Me.RadioButton300.TabStop = True
        Me.RadioButton300.Tag = "詳細_地域密着通所介護_施設区分,varchar,50,1.単独型"
        Me.RadioButton300.Text = "1.単独型"
        Me.RadioButton300.UseVisualStyleBackColor = True
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.Panel427)
        Me.GroupBox71.Controls.Add(Me.Label679)
        Me.GroupBox71.Controls.Add(Me.Panel394)
        Me.GroupBox71.Controls.Add(Me.Label649)
        Me.GroupBox71.Controls.Add(Me.Panel223)
        Me.GroupBox71.Controls.Add(Me.Label353)
        Me.GroupBox71.Controls.Add(Me.Panel188)
        Me.GroupBox71.Controls.Add(Me.Label283)
        Me.GroupBox71.Controls.Add(Me.Panel185)
        Me.GroupBox71.Controls.Add(Me.Label280)
        Me.GroupBox71.Controls.Add(Me.Panel90)
        Me.GroupBox71.Controls.Add(Me.Panel93)
        Me.GroupBox71.Controls.Add(Me.Label137)
        Me.GroupBox71.Controls.Add(Me.Label138)
        Me.GroupBox71.Controls.Add(Me.Panel96)
        Me.GroupBox71.Controls.Add(Me.Panel97)
        Me.GroupBox71.Controls.Add(Me.Panel98)
        Me.GroupBox71.Controls.Add(Me.Panel99)
        Me.GroupBox71.Controls.Add(Me.Label139)
        Me.GroupBox71.Controls.Add(Me.Label140)
        Me.GroupBox71.Controls.Add(Me.Label141)
        Me.GroupBox71.Controls.Add(Me.Label142)
        Me.GroupBox71.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(634, 271)
        Me.GroupBox71.TabIndex = 21
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "その他該当する体制等"
        '
        'Panel427
        '
        Me.Panel427.Controls.Add(Me.RadioButton1048)
        Me.Panel427.Controls.Add(Me.RadioButton1069)
    End Sub
End Class
