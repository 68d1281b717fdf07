Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        '
        'Label20
        '
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 12)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "夜間勤務条件基準"
        '
        'grp75_予防小規模多機能
        '
        Me.grp75_予防小規模多機能.Controls.Add(Me.MyDate2)
        Me.grp75_予防小規模多機能.Controls.Add(Me.Label291)
        Me.grp75_予防小規模多機能.Controls.Add(Me.GroupBox73)
        Me.grp75_予防小規模多機能.Controls.Add(Me.GroupBox74)
        Me.grp75_予防小規模多機能.Location = New System.Drawing.Point(3, 11548)
        Me.grp75_予防小規模多機能.Name = "grp75_予防小規模多機能"
        Me.grp75_予防小規模多機能.Size = New System.Drawing.Size(915, 190)
        Me.grp75_予防小規模多機能.TabIndex = 105
        Me.grp75_予防小規模多機能.TabStop = False
        Me.grp75_予防小規模多機能.Text = "75.介護予防小規模多機能型居宅介護"
        '
        'MyDate2
        '
        Me.MyDate2._MyIsReadOnly = False
        Me.MyDate2._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate2._MyIsボタン表示 = True
        Me.MyDate2._My日付 = New Date(0)
        Me.MyDate2.BackColor = System.Drawing.Color.White
        Me.MyDate2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate2.Location = New System.Drawing.Point(86, 23)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.NotChanging = False
        Me.MyDate2.Size = New System.Drawing.Size(126, 19)
        Me.MyDate2.TabIndex = 92
        Me.MyDate2.Tag = "詳細_介護予防小規模多機能_事業開始日,datetime"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(15, 27)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(65, 12)
        Me.Label291.TabIndex = 91
        Me.Label291.Text = "事業開始日"
        '
        'GroupBox73
        '
        Me.GroupBox73.Controls.Add(Me.Label143)
        Me.GroupBox73.Controls.Add(Me.Label144)
        Me.GroupBox73.Controls.Add(Me.TextBox12)
        Me.GroupBox73.Controls.Add(Me.Label145)
        Me.GroupBox73.Controls.Add(Me.ComboBox12)
        Me.GroupBox73.Controls.Add(Me.Label146)
        Me.GroupBox73.Location = New System.Drawing.Point(13, 55)
        Me.GroupBox73.Name = "GroupBox73"
        Me.GroupBox73.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox73.TabIndex = 25
        Me.GroupBox73.TabStop = False
        Me.GroupBox73.Text = "割引率・適用条件"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(20, 55)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(50, 12)
        Me.Label143.TabIndex = 17
        Me.Label143.Text = "（コメント）"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(111, 20)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(11, 12)
        Me.Label144.TabIndex = 16
        Me.Label144.Text = "%"
        '
        'TextBox12
        '
        Me.TextBox12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox12.Location = New System.Drawing.Point(75, 15)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(33, 19)
        Me.TextBox12.TabIndex = 15
        Me.TextBox12.Tag = "種類75_割引_介護予防小規模多機能,varchar,10"
        Me.TextBox12.Text = "12.34"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(16, 20)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(41, 12)
        Me.Label145.TabIndex = 13
        Me.Label145.Text = "割引率"
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ComboBox12.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox12.TabIndex = 12
        Me.ComboBox12.Tag = "種類75_コメント_介護予防小規模多機能,varchar,100"
        Me.ComboBox12.Text = "1.なし"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(16, 40)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(53, 12)
        Me.Label146.TabIndex = 11
        Me.Label146.Text = "適用条件"
        '
        'GroupBox74
        '
        Me.GroupBox74.Controls.Add(Me.Panel446)
        Me.GroupBox74.Controls.Add(Me.Label707)
        Me.GroupBox74.Controls.Add(Me.Panel391)
        Me.GroupBox74.Controls.Add(Me.Label646)
        Me.GroupBox74.Controls.Add(Me.Panel288)
        Me.GroupBox74.Controls.Add(Me.Label437)
        Me.GroupBox74.Controls.Add(Me.Panel227)
        Me.GroupBox74.Controls.Add(Me.Label357)
        Me.GroupBox74.Controls.Add(Me.Panel193)
        Me.GroupBox74.Controls.Add(Me.Label287)
        Me.GroupBox74.Controls.Add(Me.Panel100)
        Me.GroupBox74.Controls.Add(Me.Label147)
        Me.GroupBox74.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox74.Name = "GroupBox74"
        Me.GroupBox74.Size = New System.Drawing.Size(634, 161)
        Me.GroupBox74.TabIndex = 21
        Me.GroupBox74.TabStop = False
        Me.GroupBox74.Text = "その他該当する体制等"
        '
        'Panel446
        '
        Me.Panel446.Controls.Add(Me.RadioButton1127)
        Me.Panel446.Controls.Add(Me.RadioButton1128)
        Me.Panel446.Controls.Add(Me.RadioButton1129)
        Me.Panel446.Location = New System.Drawing.Point(179, 120)
        Me.Panel446.Name = "Panel446"
        Me.Panel446.Size = New System.Drawing.Size(297, 20)
        Me.Panel446.TabIndex = 204
        '
        'RadioButton1127
        '
        Me.RadioButton1127.AutoSize = True
        Me.RadioButton1127.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton1127.Name = "RadioButton1127"
        Me.RadioButton1127.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1127.TabIndex = 10
        Me.RadioButton1127.TabStop = True
        Me.RadioButton1127.Tag = "詳細_介護予防小規模多機能_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1127.Text = "2.加算Ⅰ"
        Me.RadioButton1127.UseVisualStyleBackColor = True
        '
        'RadioButton1128
        '
        Me.RadioButton1128.AutoSize = True
        Me.RadioButton1128.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1128.Name = "RadioButton1128"
        Me.RadioButton1128.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1128.TabIndex = 11
        Me.RadioButton1128.TabStop = True
        Me.RadioButton1128.Tag = "詳細_介護予防小規模多機能_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1128.Text = "3.加算Ⅱ"
        Me.RadioButton1128.UseVisualStyleBackColor = True
        '
        'RadioButton1129
        '
        Me.RadioButton1129.AutoSize = True
        Me.RadioButton1129.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1129.Name = "RadioButton1129"
        Me.RadioButton1129.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1129.TabIndex = 5
        Me.RadioButton1129.TabStop = True
        Me.RadioButton1129.Tag = "詳細_介護予防小規模多機能_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1129.Text = "1.なし"
        Me.RadioButton1129.UseVisualStyleBackColor = True
        '
        'Label707
        '
        Me.Label707.AutoSize = True
        Me.Label707.Location = New System.Drawing.Point(15, 120)
        Me.Label707.Name = "Label707"
        Me.Label707.Size = New System.Drawing.Size(161, 24)
        Me.Label707.TabIndex = 203
        Me.Label707.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel391
        '
        Me.Panel391.Controls.Add(Me.RadioButton1028)
        Me.Panel391.Controls.Add(Me.RadioButton1029)
        Me.Panel391.Location = New System.Drawing.Point(179, 35)
        Me.Panel391.Name = "Panel391"
        Me.Panel391.Size = New System.Drawing.Size(271, 20)
        Me.Panel391.TabIndex = 104
        '
        'RadioButton1028
        '
        Me.RadioButton1028.AutoSize = True
        Me.RadioButton1028.Location = New System.Drawing.Point(72, 3)
        Me.RadioButton1028.Name = "RadioButton1028"
        Me.RadioButton1028.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1028.TabIndex = 1
        Me.RadioButton1028.TabStop = True
        Me.RadioButton1028.Tag = "詳細_介護予防小規模多機能_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton1028.Text = "2.あり"
        Me.RadioButton1028.UseVisualStyleBackColor = True
        '
        'RadioButton1029
        '
        Me.RadioButton1029.AutoSize = True
        Me.RadioButton1029.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1029.Name = "RadioButton1029"
        Me.RadioButton1029.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1029.TabIndex = 0
        Me.RadioButton1029.TabStop = True
        Me.RadioButton1029.Tag = "詳細_介護予防小規模多機能_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton1029.Text = "1.なし"
        Me.RadioButton1029.UseVisualStyleBackColor = True
        '
        'Label646
        '
        Me.Label646.AutoSize = True
        Me.Label646.Location = New System.Drawing.Point(15, 40)
        Me.Label646.Name = "Label646"
        Me.Label646.Size = New System.Drawing.Size(161, 12)
        Me.Label646.TabIndex = 105
        Me.Label646.Text = "若年性認知症利用者受入加算"
        '
        'Panel288
        '
        Me.Panel288.Controls.Add(Me.RadioButton759)
        Me.Panel288.Controls.Add(Me.RadioButton760)
        Me.Panel288.Location = New System.Drawing.Point(179, 55)
        Me.Panel288.Name = "Panel288"
        Me.Panel288.Size = New System.Drawing.Size(297, 20)
        Me.Panel288.TabIndex = 101
        '
        'RadioButton759
        '
        Me.RadioButton759.AutoSize = True
        Me.RadioButton759.Location = New System.Drawing.Point(72, 3)
        Me.RadioButton759.Name = "RadioButton759"
        Me.RadioButton759.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton759.TabIndex = 4
        Me.RadioButton759.TabStop = True
        Me.RadioButton759.Tag = "詳細_介護予防小規模多機能_総合マネジメント体制強化加算,varchar,10,2.あり"
        Me.RadioButton759.Text = "2.あり"
        Me.RadioButton759.UseVisualStyleBackColor = True
        '
        'RadioButton760
        '
        Me.RadioButton760.AutoSize = True
        Me.RadioButton760.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton760.Name = "RadioButton760"
        Me.RadioButton760.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton760.TabIndex = 3
        Me.RadioButton760.TabStop = True
        Me.RadioButton760.Tag = "詳細_介護予防小規模多機能_総合マネジメント体制強化加算,varchar,10,1.なし"
        Me.RadioButton760.Text = "1.なし"
        Me.RadioButton760.UseVisualStyleBackColor = True
        '
        'Label437
        '
        Me.Label437.AutoSize = True
        Me.Label437.Location = New System.Drawing.Point(15, 60)
        Me.Label437.Name = "Label437"
        Me.Label437.Size = New System.Drawing.Size(155, 12)
        Me.Label437.TabIndex = 100
        Me.Label437.Text = "総合マネジメント体制強化加算"
        '
        'Panel227
        '
        Me.Panel227.Controls.Add(Me.RadioButton868)
        Me.Panel227.Controls.Add(Me.RadioButton762)
        Me.Panel227.Controls.Add(Me.RadioButton560)
        Me.Panel227.Controls.Add(Me.RadioButton561)
        Me.Panel227.Controls.Add(Me.RadioButton562)
        Me.Panel227.Controls.Add(Me.RadioButton563)
        Me.Panel227.Location = New System.Drawing.Point(179, 95)
        Me.Panel227.Name = "Panel227"
        Me.Panel227.Size = New System.Drawing.Size(430, 20)
        Me.Panel227.TabIndex = 97
        '
        'RadioButton868
        '
        Me.RadioButton868.AutoSize = True
        Me.RadioButton868.Location = New System.Drawing.Point(60, 3)
        Me.RadioButton868.Name = "RadioButton868"
        Me.RadioButton868.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton868.TabIndex = 10
        Me.RadioButton868.TabStop = True
        Me.RadioButton868.Tag = "詳細_介護予防小規模多機能_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton868.Text = "6.加算Ⅰ"
        Me.RadioButton868.UseVisualStyleBackColor = True
        '
        'RadioButton762
        '
        Me.RadioButton762.AutoSize = True
        Me.RadioButton762.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton762.Name = "RadioButton762"
        Me.RadioButton762.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton762.TabIndex = 9
        Me.RadioButton762.TabStop = True
        Me.RadioButton762.Tag = "詳細_介護予防小規模多機能_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton762.Text = "5.加算Ⅱ"
        Me.RadioButton762.UseVisualStyleBackColor = True
        '
        'RadioButton560
        '
        Me.RadioButton560.AutoSize = True
        Me.RadioButton560.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton560.Name = "RadioButton560"
        Me.RadioButton560.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton560.TabIndex = 8
        Me.RadioButton560.TabStop = True
        Me.RadioButton560.Tag = "詳細_介護予防小規模多機能_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton560.Text = "4.加算Ⅴ"
        Me.RadioButton560.UseVisualStyleBackColor = True
        '
        'RadioButton561
        '
        Me.RadioButton561.AutoSize = True
        Me.RadioButton561.Location = New System.Drawing.Point(290, 3)
        Me.RadioButton561.Name = "RadioButton561"
        Me.RadioButton561.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton561.TabIndex = 7
        Me.RadioButton561.TabStop = True
        Me.RadioButton561.Tag = "詳細_介護予防小規模多機能_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton561.Text = "3.加算Ⅳ"
        Me.RadioButton561.UseVisualStyleBackColor = True
        '
        'RadioButton562
        '
        Me.RadioButton562.AutoSize = True
        Me.RadioButton562.Location = New System.Drawing.Point(212, 3)
        Me.RadioButton562.Name = "RadioButton562"
        Me.RadioButton562.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton562.TabIndex = 6
        Me.RadioButton562.TabStop = True
        Me.RadioButton562.Tag = "詳細_介護予防小規模多機能_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton562.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton562.UseVisualStyleBackColor = True
        '
        'RadioButton563
        '
        Me.RadioButton563.AutoSize = True
        Me.RadioButton563.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton563.Name = "RadioButton563"
        Me.RadioButton563.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton563.TabIndex = 5
        Me.RadioButton563.TabStop = True
        Me.RadioButton563.Tag = "詳細_介護予防小規模多機能_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton563.Text = "1.なし"
        Me.RadioButton563.UseVisualStyleBackColor = True
        '
        'Label357
        '
        Me.Label357.AutoSize = True
        Me.Label357.Location = New System.Drawing.Point(15, 100)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(125, 12)
        Me.Label357.TabIndex = 96
        Me.Label357.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel193
        '
        Me.Panel193.Controls.Add(Me.RadioButton761)
        Me.Panel193.Controls.Add(Me.RadioButton455)
        Me.Panel193.Controls.Add(Me.RadioButton449)
        Me.Panel193.Controls.Add(Me.RadioButton453)
        Me.Panel193.Controls.Add(Me.RadioButton454)
        Me.Panel193.Location = New System.Drawing.Point(179, 75)
        Me.Panel193.Name = "Panel193"
        Me.Panel193.Size = New System.Drawing.Size(431, 20)
        Me.Panel193.TabIndex = 93
        '
        'RadioButton761
        '
        Me.RadioButton761.AutoSize = True
        Me.RadioButton761.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton761.Name = "RadioButton761"
        Me.RadioButton761.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton761.TabIndex = 5
        Me.RadioButton761.TabStop = True
        Me.RadioButton761.Tag = "詳細_介護予防小規模多機能_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton761.Text = "5.加算Ⅰイ"
        Me.RadioButton761.UseVisualStyleBackColor = True
        '
        'RadioButton455
        '
        Me.RadioButton455.AutoSize = True
        Me.RadioButton455.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton455.Name = "RadioButton455"
        Me.RadioButton455.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton455.TabIndex = 4
        Me.RadioButton455.TabStop = True
        Me.RadioButton455.Tag = "詳細_介護予防小規模多機能_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton455.Text = "4.加算Ⅲ"
        Me.RadioButton455.UseVisualStyleBackColor = True
        '
        'RadioButton449
        '
        Me.RadioButton449.AutoSize = True
        Me.RadioButton449.Location = New System.Drawing.Point(269, 3)
        Me.RadioButton449.Name = "RadioButton449"
        Me.RadioButton449.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton449.TabIndex = 2
        Me.RadioButton449.TabStop = True
        Me.RadioButton449.Tag = "詳細_介護予防小規模多機能_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton449.Text = "3.加算Ⅱ"
        Me.RadioButton449.UseVisualStyleBackColor = True
        '
        'RadioButton453
        '
        Me.RadioButton453.AutoSize = True
        Me.RadioButton453.Location = New System.Drawing.Point(174, 3)
        Me.RadioButton453.Name = "RadioButton453"
        Me.RadioButton453.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton453.TabIndex = 1
        Me.RadioButton453.TabStop = True
        Me.RadioButton453.Tag = "詳細_介護予防小規模多機能_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton453.Text = "2.加算Ⅰロ"
        Me.RadioButton453.UseVisualStyleBackColor = True
        '
        'RadioButton454
        '
        Me.RadioButton454.AutoSize = True
        Me.RadioButton454.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton454.Name = "RadioButton454"
        Me.RadioButton454.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton454.TabIndex = 0
        Me.RadioButton454.TabStop = True
        Me.RadioButton454.Tag = "詳細_介護予防小規模多機能_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton454.Text = "1.なし"
        Me.RadioButton454.UseVisualStyleBackColor = True
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(15, 80)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(138, 12)
        Me.Label287.TabIndex = 92
        Me.Label287.Text = "サービス提供体制強化加算"
        '
        'Panel100
        '
        Me.Panel100.Controls.Add(Me.RadioButton318)
        Me.Panel100.Controls.Add(Me.RadioButton319)
        Me.Panel100.Controls.Add(Me.RadioButton320)
        Me.Panel100.Location = New System.Drawing.Point(179, 15)
        Me.Panel100.Name = "Panel100"
        Me.Panel100.Size = New System.Drawing.Size(297, 20)
        Me.Panel100.TabIndex = 53
        '
        'RadioButton318
        '
        Me.RadioButton318.AutoSize = True
        Me.RadioButton318.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton318.Name = "RadioButton318"
        Me.RadioButton318.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton318.TabIndex = 2
        Me.RadioButton318.TabStop = True
        Me.RadioButton318.Tag = "詳細_介護予防小規模多機能_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton318.Text = "3.介護職員"
        Me.RadioButton318.UseVisualStyleBackColor = True
        '
        'RadioButton319
        '
        Me.RadioButton319.AutoSize = True
        Me.RadioButton319.Location = New System.Drawing.Point(72, 3)
        Me.RadioButton319.Name = "RadioButton319"
        Me.RadioButton319.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton319.TabIndex = 1
        Me.RadioButton319.TabStop = True
        Me.RadioButton319.Tag = "詳細_介護予防小規模多機能_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton319.Text = "2.看護職員"
        Me.RadioButton319.UseVisualStyleBackColor = True
        '
        'RadioButton320
        '
        Me.RadioButton320.AutoSize = True
        Me.RadioButton320.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton320.Name = "RadioButton320"
        Me.RadioButton320.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton320.TabIndex = 0
        Me.RadioButton320.TabStop = True
        Me.RadioButton320.Tag = "詳細_介護予防小規模多機能_職員欠員,varchar,50,1.なし"
        Me.RadioButton320.Text = "1.なし"
        Me.RadioButton320.UseVisualStyleBackColor = True
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(15, 20)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(148, 12)
        Me.Label147.TabIndex = 8
        Me.Label147.Text = "職員の欠員による減算の状況"
        '
        'grp24_予防短期入所
        '
        Me.grp24_予防短期入所.Controls.Add(Me.GroupBox19)
        Me.grp24_予防短期入所.Controls.Add(Me.GroupBox20)
        Me.grp24_予防短期入所.Controls.Add(Me.GroupBox21)
        Me.grp24_予防短期入所.Location = New System.Drawing.Point(3, 7679)
        Me.grp24_予防短期入所.Name = "grp24_予防短期入所"
        Me.grp24_予防短期入所.Size = New System.Drawing.Size(915, 379)
        Me.grp24_予防短期入所.TabIndex = 103
        Me.grp24_予防短期入所.TabStop = False
        Me.grp24_予防短期入所.Text = "24.介護予防短期入所生活"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label58)
        Me.GroupBox19.Controls.Add(Me.Label59)
        Me.GroupBox19.Controls.Add(Me.TextBox6)
        Me.GroupBox19.Controls.Add(Me.Label60)
        Me.GroupBox19.Controls.Add(Me.ComboBox1)
        Me.GroupBox19.Controls.Add(Me.Label61)
        Me.GroupBox19.Location = New System.Drawing.Point(5, 128)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox19.TabIndex = 23
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "割引率・適用条件"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(20, 55)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(50, 12)
        Me.Label58.TabIndex = 17
        Me.Label58.Text = "（コメント）"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(111, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(11, 12)
        Me.Label59.TabIndex = 16
        Me.Label59.Text = "%"
        '
        'TextBox6
        '
        Me.TextBox6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox6.Location = New System.Drawing.Point(75, 15)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(33, 19)
        Me.TextBox6.TabIndex = 15
        Me.TextBox6.Tag = "種類24_割引_介護予防短期生活,varchar,10"
        Me.TextBox6.Text = "12.34"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(16, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(41, 12)
        Me.Label60.TabIndex = 13
        Me.Label60.Text = "割引率"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.ComboBox1.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox1.TabIndex = 12
        Me.ComboBox1.Tag = "種類24_コメント_介護予防短期生活,varchar,100"
        Me.ComboBox1.Text = "1.なし"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(16, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(53, 12)
        Me.Label61.TabIndex = 11
        Me.Label61.Text = "適用条件"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.radio介護予防短期生活_施設区分_4)
        Me.GroupBox20.Controls.Add(Me.radio介護予防短期生活_施設区分_3)
        Me.GroupBox20.Controls.Add(Me.radio介護予防短期生活_施設区分_2)
        Me.GroupBox20.Controls.Add(Me.radio介護予防短期生活_施設区分_1)
        Me.GroupBox20.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(175, 101)
        Me.GroupBox20.TabIndex = 22
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "施設等の区分"
        '
        'radio介護予防短期生活_施設区分_4
        '
        Me.radio介護予防短期生活_施設区分_4.AutoSize = True
        Me.radio介護予防短期生活_施設区分_4.Location = New System.Drawing.Point(16, 80)
        Me.radio介護予防短期生活_施設区分_4.Name = "radio介護予防短期生活_施設区分_4"
        Me.radio介護予防短期生活_施設区分_4.Size = New System.Drawing.Size(155, 16)
        Me.radio介護予防短期生活_施設区分_4.TabIndex = 3
        Me.radio介護予防短期生活_施設区分_4.TabStop = True
        Me.radio介護予防短期生活_施設区分_4.Tag = "詳細_介護予防短期生活_施設区分,varchar,50,4.併設型ユニット型"
        Me.radio介護予防短期生活_施設区分_4.Text = "4.併設型・空床型ユニット型"
        Me.radio介護予防短期生活_施設区分_4.UseVisualStyleBackColor = True
        '
        'radio介護予防短期生活_施設区分_3
        '
        Me.radio介護予防短期生活_施設区分_3.AutoSize = True
        Me.radio介護予防短期生活_施設区分_3.Location = New System.Drawing.Point(16, 60)
        Me.radio介護予防短期生活_施設区分_3.Name = "radio介護予防短期生活_施設区分_3"
        Me.radio介護予防短期生活_施設区分_3.Size = New System.Drawing.Size(113, 16)
        Me.radio介護予防短期生活_施設区分_3.TabIndex = 2
        Me.radio介護予防短期生活_施設区分_3.TabStop = True
        Me.radio介護予防短期生活_施設区分_3.Tag = "詳細_介護予防短期生活_施設区分,varchar,50,3.単独型ユニット型"
        Me.radio介護予防短期生活_施設区分_3.Text = "3.単独型ユニット型"
        Me.radio介護予防短期生活_施設区分_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期生活_施設区分_2
        '
        Me.radio介護予防短期生活_施設区分_2.AutoSize = True
        Me.radio介護予防短期生活_施設区分_2.Location = New System.Drawing.Point(16, 40)
        Me.radio介護予防短期生活_施設区分_2.Name = "radio介護予防短期生活_施設区分_2"
        Me.radio介護予防短期生活_施設区分_2.Size = New System.Drawing.Size(109, 16)
        Me.radio介護予防短期生活_施設区分_2.TabIndex = 1
        Me.radio介護予防短期生活_施設区分_2.TabStop = True
        Me.radio介護予防短期生活_施設区分_2.Tag = "詳細_介護予防短期生活_施設区分,varchar,50,2.併設型"
        Me.radio介護予防短期生活_施設区分_2.Text = "2.併設型・空床型"
        Me.radio介護予防短期生活_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期生活_施設区分_1
        '
        Me.radio介護予防短期生活_施設区分_1.AutoSize = True
        Me.radio介護予防短期生活_施設区分_1.Location = New System.Drawing.Point(16, 20)
        Me.radio介護予防短期生活_施設区分_1.Name = "radio介護予防短期生活_施設区分_1"
        Me.radio介護予防短期生活_施設区分_1.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期生活_施設区分_1.TabIndex = 0
        Me.radio介護予防短期生活_施設区分_1.TabStop = True
        Me.radio介護予防短期生活_施設区分_1.Tag = "詳細_介護予防短期生活_施設区分,varchar,50,1.単独型"
        Me.radio介護予防短期生活_施設区分_1.Text = "1.単独型"
        Me.radio介護予防短期生活_施設区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Panel433)
        Me.GroupBox21.Controls.Add(Me.Label685)
        Me.GroupBox21.Controls.Add(Me.Panel387)
        Me.GroupBox21.Controls.Add(Me.Label642)
        Me.GroupBox21.Controls.Add(Me.Panel388)
        Me.GroupBox21.Controls.Add(Me.Label643)
        Me.GroupBox21.Controls.Add(Me.Panel389)
        Me.GroupBox21.Controls.Add(Me.Label644)
        Me.GroupBox21.Controls.Add(Me.Panel386)
        Me.GroupBox21.Controls.Add(Me.Label641)
        Me.GroupBox21.Controls.Add(Me.Panel278)
        Me.GroupBox21.Controls.Add(Me.Label427)
        Me.GroupBox21.Controls.Add(Me.Panel208)
        Me.GroupBox21.Controls.Add(Me.Label338)
        Me.GroupBox21.Controls.Add(Me.Panel164)
        Me.GroupBox21.Controls.Add(Me.Label259)
        Me.GroupBox21.Controls.Add(Me.Panel47)
        Me.GroupBox21.Controls.Add(Me.Label64)
        Me.GroupBox21.Controls.Add(Me.Panel163)
        Me.GroupBox21.Controls.Add(Me.Label258)
        Me.GroupBox21.Controls.Add(Me.Panel43)
        Me.GroupBox21.Controls.Add(Me.Label62)
        Me.GroupBox21.Controls.Add(Me.Panel44)
        Me.GroupBox21.Controls.Add(Me.Panel48)
        Me.GroupBox21.Controls.Add(Me.Panel49)
        Me.GroupBox21.Controls.Add(Me.Panel50)
        Me.GroupBox21.Controls.Add(Me.Label63)
        Me.GroupBox21.Controls.Add(Me.Label65)
        Me.GroupBox21.Controls.Add(Me.Label66)
        Me.GroupBox21.Controls.Add(Me.Label68)
        Me.GroupBox21.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(634, 352)
        Me.GroupBox21.TabIndex = 21
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "その他該当する体制等"
        '
        'Panel433
        '
        Me.Panel433.Controls.Add(Me.RadioButton1088)
        Me.Panel433.Controls.Add(Me.RadioButton1089)
        Me.Panel433.Controls.Add(Me.RadioButton1090)
        Me.Panel433.Location = New System.Drawing.Point(179, 310)
        Me.Panel433.Name = "Panel433"
        Me.Panel433.Size = New System.Drawing.Size(297, 20)
        Me.Panel433.TabIndex = 170
        '
        'RadioButton1088
        '
        Me.RadioButton1088.AutoSize = True
        Me.RadioButton1088.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1088.Name = "RadioButton1088"
        Me.RadioButton1088.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1088.TabIndex = 10
        Me.RadioButton1088.TabStop = True
        Me.RadioButton1088.Tag = "詳細_介護予防短期生活_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1088.Text = "2.加算Ⅰ"
        Me.RadioButton1088.UseVisualStyleBackColor = True
        '
        'RadioButton1089
        '
        Me.RadioButton1089.AutoSize = True
        Me.RadioButton1089.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1089.Name = "RadioButton1089"
        Me.RadioButton1089.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1089.TabIndex = 11
        Me.RadioButton1089.TabStop = True
        Me.RadioButton1089.Tag = "詳細_介護予防短期生活_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1089.Text = "3.加算Ⅱ"
        Me.RadioButton1089.UseVisualStyleBackColor = True
        '
        'RadioButton1090
        '
        Me.RadioButton1090.AutoSize = True
        Me.RadioButton1090.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1090.Name = "RadioButton1090"
        Me.RadioButton1090.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1090.TabIndex = 5
        Me.RadioButton1090.TabStop = True
        Me.RadioButton1090.Tag = "詳細_介護予防短期生活_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1090.Text = "1.なし"
        Me.RadioButton1090.UseVisualStyleBackColor = True
        '
        'Label685
        '
        Me.Label685.AutoSize = True
        Me.Label685.Location = New System.Drawing.Point(15, 310)
        Me.Label685.Name = "Label685"
        Me.Label685.Size = New System.Drawing.Size(161, 24)
        Me.Label685.TabIndex = 169
        Me.Label685.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel387
        '
        Me.Panel387.Controls.Add(Me.RadioButton1020)
        Me.Panel387.Controls.Add(Me.RadioButton1021)
        Me.Panel387.Location = New System.Drawing.Point(179, 125)
        Me.Panel387.Name = "Panel387"
        Me.Panel387.Size = New System.Drawing.Size(297, 20)
        Me.Panel387.TabIndex = 115
        '
        'RadioButton1020
        '
        Me.RadioButton1020.AutoSize = True
        Me.RadioButton1020.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1020.Name = "RadioButton1020"
        Me.RadioButton1020.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1020.TabIndex = 1
        Me.RadioButton1020.TabStop = True
        Me.RadioButton1020.Tag = "詳細_介護予防短期生活_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton1020.Text = "2.あり"
        Me.RadioButton1020.UseVisualStyleBackColor = True
        '
        'RadioButton1021
        '
        Me.RadioButton1021.AutoSize = True
        Me.RadioButton1021.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1021.Name = "RadioButton1021"
        Me.RadioButton1021.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1021.TabIndex = 0
        Me.RadioButton1021.TabStop = True
        Me.RadioButton1021.Tag = "詳細_介護予防短期生活_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton1021.Text = "1.なし"
        Me.RadioButton1021.UseVisualStyleBackColor = True
        '
        'Label642
        '
        Me.Label642.AutoSize = True
        Me.Label642.Location = New System.Drawing.Point(15, 130)
        Me.Label642.Name = "Label642"
        Me.Label642.Size = New System.Drawing.Size(125, 12)
        Me.Label642.TabIndex = 114
        Me.Label642.Text = "生活機能向上連携加算"
        '
        'Panel388
        '
        Me.Panel388.Controls.Add(Me.RadioButton1022)
        Me.Panel388.Controls.Add(Me.RadioButton1023)
        Me.Panel388.Location = New System.Drawing.Point(179, 105)
        Me.Panel388.Name = "Panel388"
        Me.Panel388.Size = New System.Drawing.Size(297, 20)
        Me.Panel388.TabIndex = 113
        '
        'RadioButton1022
        '
        Me.RadioButton1022.AutoSize = True
        Me.RadioButton1022.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1022.Name = "RadioButton1022"
        Me.RadioButton1022.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1022.TabIndex = 1
        Me.RadioButton1022.TabStop = True
        Me.RadioButton1022.Tag = "詳細_介護予防短期生活_生活相談員配置等加算,varchar,50,2.あり"
        Me.RadioButton1022.Text = "2.あり"
        Me.RadioButton1022.UseVisualStyleBackColor = True
        '
        'RadioButton1023
        '
        Me.RadioButton1023.AutoSize = True
        Me.RadioButton1023.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1023.Name = "RadioButton1023"
        Me.RadioButton1023.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1023.TabIndex = 0
        Me.RadioButton1023.TabStop = True
        Me.RadioButton1023.Tag = "詳細_介護予防短期生活_生活相談員配置等加算,varchar,50,1.なし"
        Me.RadioButton1023.Text = "1.なし"
        Me.RadioButton1023.UseVisualStyleBackColor = True
        '
        'Label643
        '
        Me.Label643.AutoSize = True
        Me.Label643.Location = New System.Drawing.Point(15, 110)
        Me.Label643.Name = "Label643"
        Me.Label643.Size = New System.Drawing.Size(125, 12)
        Me.Label643.TabIndex = 112
        Me.Label643.Text = "生活相談員配置等加算"
        '
        'Panel389
        '
        Me.Panel389.Controls.Add(Me.RadioButton1024)
        Me.Panel389.Controls.Add(Me.RadioButton1025)
        Me.Panel389.Location = New System.Drawing.Point(179, 80)
        Me.Panel389.Name = "Panel389"
        Me.Panel389.Size = New System.Drawing.Size(297, 20)
        Me.Panel389.TabIndex = 110
        '
        'RadioButton1024
        '
        Me.RadioButton1024.AutoSize = True
        Me.RadioButton1024.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1024.Name = "RadioButton1024"
        Me.RadioButton1024.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1024.TabIndex = 1
        Me.RadioButton1024.TabStop = True
        Me.RadioButton1024.Tag = "詳細_介護予防短期生活_共生型サービス_短期,varchar,10,2.あり"
        Me.RadioButton1024.Text = "2.あり"
        Me.RadioButton1024.UseVisualStyleBackColor = True
        '
        'RadioButton1025
        '
        Me.RadioButton1025.AutoSize = True
        Me.RadioButton1025.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1025.Name = "RadioButton1025"
        Me.RadioButton1025.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1025.TabIndex = 0
        Me.RadioButton1025.TabStop = True
        Me.RadioButton1025.Tag = "詳細_介護予防短期生活_共生型サービス_短期,varchar,10,1.なし"
        Me.RadioButton1025.Text = "1.なし"
        Me.RadioButton1025.UseVisualStyleBackColor = True
        '
        'Label644
        '
        Me.Label644.AutoSize = True
        Me.Label644.Location = New System.Drawing.Point(15, 80)
        Me.Label644.Name = "Label644"
        Me.Label644.Size = New System.Drawing.Size(137, 24)
        Me.Label644.TabIndex = 111
        Me.Label644.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(短期入所事業所)"
        '
        'Panel386
        '
        Me.Panel386.Controls.Add(Me.RadioButton1016)
        Me.Panel386.Controls.Add(Me.RadioButton1017)
        Me.Panel386.Controls.Add(Me.RadioButton1018)
        Me.Panel386.Location = New System.Drawing.Point(179, 245)
        Me.Panel386.Name = "Panel386"
        Me.Panel386.Size = New System.Drawing.Size(297, 20)
        Me.Panel386.TabIndex = 100
        '
        'RadioButton1016
        '
        Me.RadioButton1016.AutoSize = True
        Me.RadioButton1016.Location = New System.Drawing.Point(191, 3)
        Me.RadioButton1016.Name = "RadioButton1016"
        Me.RadioButton1016.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1016.TabIndex = 2
        Me.RadioButton1016.TabStop = True
        Me.RadioButton1016.Tag = "詳細_介護予防短期生活_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton1016.Text = "3.加算Ⅱ"
        Me.RadioButton1016.UseVisualStyleBackColor = True
        '
        'RadioButton1017
        '
        Me.RadioButton1017.AutoSize = True
        Me.RadioButton1017.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1017.Name = "RadioButton1017"
        Me.RadioButton1017.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1017.TabIndex = 1
        Me.RadioButton1017.TabStop = True
        Me.RadioButton1017.Tag = "詳細_介護予防短期生活_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton1017.Text = "2.加算Ⅰ"
        Me.RadioButton1017.UseVisualStyleBackColor = True
        '
        'RadioButton1018
        '
        Me.RadioButton1018.AutoSize = True
        Me.RadioButton1018.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1018.Name = "RadioButton1018"
        Me.RadioButton1018.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1018.TabIndex = 0
        Me.RadioButton1018.TabStop = True
        Me.RadioButton1018.Tag = "詳細_介護予防短期生活_認知症専門ケア加算,varchar,50,1.なし"
        Me.RadioButton1018.Text = "1.なし"
        Me.RadioButton1018.UseVisualStyleBackColor = True
        '
        'Label641
        '
        Me.Label641.AutoSize = True
        Me.Label641.Location = New System.Drawing.Point(15, 250)
        Me.Label641.Name = "Label641"
        Me.Label641.Size = New System.Drawing.Size(107, 12)
        Me.Label641.TabIndex = 101
        Me.Label641.Text = "認知症専門ケア加算"
        '
        'Panel278
        '
        Me.Panel278.Controls.Add(Me.RadioButton723)
        Me.Panel278.Controls.Add(Me.RadioButton724)
        Me.Panel278.Location = New System.Drawing.Point(179, 165)
        Me.Panel278.Name = "Panel278"
        Me.Panel278.Size = New System.Drawing.Size(297, 20)
        Me.Panel278.TabIndex = 72
        '
        'RadioButton723
        '
        Me.RadioButton723.AutoSize = True
        Me.RadioButton723.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton723.Name = "RadioButton723"
        Me.RadioButton723.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton723.TabIndex = 1
        Me.RadioButton723.TabStop = True
        Me.RadioButton723.Tag = "詳細_介護予防短期生活_個別機能訓練体制,varchar,50,2.あり"
        Me.RadioButton723.Text = "2.あり"
        Me.RadioButton723.UseVisualStyleBackColor = True
        '
        'RadioButton724
        '
        Me.RadioButton724.AutoSize = True
        Me.RadioButton724.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton724.Name = "RadioButton724"
        Me.RadioButton724.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton724.TabIndex = 0
        Me.RadioButton724.TabStop = True
        Me.RadioButton724.Tag = "詳細_介護予防短期生活_個別機能訓練体制,varchar,50,1.なし"
        Me.RadioButton724.Text = "1.なし"
        Me.RadioButton724.UseVisualStyleBackColor = True
        '
        'Label427
        '
        Me.Label427.AutoSize = True
        Me.Label427.Location = New System.Drawing.Point(15, 170)
        Me.Label427.Name = "Label427"
        Me.Label427.Size = New System.Drawing.Size(101, 12)
        Me.Label427.TabIndex = 71
        Me.Label427.Text = "個別機能訓練体制"
        '
        'Panel208
        '
        Me.Panel208.Controls.Add(Me.RadioButton855)
        Me.Panel208.Controls.Add(Me.RadioButton726)
        Me.Panel208.Controls.Add(Me.RadioButton488)
        Me.Panel208.Controls.Add(Me.RadioButton489)
        Me.Panel208.Controls.Add(Me.RadioButton490)
        Me.Panel208.Controls.Add(Me.RadioButton491)
        Me.Panel208.Location = New System.Drawing.Point(179, 285)
        Me.Panel208.Name = "Panel208"
        Me.Panel208.Size = New System.Drawing.Size(450, 20)
        Me.Panel208.TabIndex = 70
        '
        'RadioButton855
        '
        Me.RadioButton855.AutoSize = True
        Me.RadioButton855.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton855.Name = "RadioButton855"
        Me.RadioButton855.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton855.TabIndex = 10
        Me.RadioButton855.TabStop = True
        Me.RadioButton855.Tag = "詳細_介護予防短期生活_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton855.Text = "6.加算Ⅰ"
        Me.RadioButton855.UseVisualStyleBackColor = True
        '
        'RadioButton726
        '
        Me.RadioButton726.AutoSize = True
        Me.RadioButton726.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton726.Name = "RadioButton726"
        Me.RadioButton726.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton726.TabIndex = 9
        Me.RadioButton726.TabStop = True
        Me.RadioButton726.Tag = "詳細_介護予防短期生活_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton726.Text = "5.加算Ⅱ"
        Me.RadioButton726.UseVisualStyleBackColor = True
        '
        'RadioButton488
        '
        Me.RadioButton488.AutoSize = True
        Me.RadioButton488.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton488.Name = "RadioButton488"
        Me.RadioButton488.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton488.TabIndex = 8
        Me.RadioButton488.TabStop = True
        Me.RadioButton488.Tag = "詳細_介護予防短期生活_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton488.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton488.UseVisualStyleBackColor = True
        '
        'RadioButton489
        '
        Me.RadioButton489.AutoSize = True
        Me.RadioButton489.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton489.Name = "RadioButton489"
        Me.RadioButton489.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton489.TabIndex = 7
        Me.RadioButton489.TabStop = True
        Me.RadioButton489.Tag = "詳細_介護予防短期生活_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton489.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton489.UseVisualStyleBackColor = True
        '
        'RadioButton490
        '
        Me.RadioButton490.AutoSize = True
        Me.RadioButton490.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton490.Name = "RadioButton490"
        Me.RadioButton490.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton490.TabIndex = 6
        Me.RadioButton490.TabStop = True
        Me.RadioButton490.Tag = "詳細_介護予防短期生活_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton490.Text = "2.加算Ⅲ"
        Me.RadioButton490.UseVisualStyleBackColor = True
        '
        'RadioButton491
        '
        Me.RadioButton491.AutoSize = True
        Me.RadioButton491.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton491.Name = "RadioButton491"
        Me.RadioButton491.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton491.TabIndex = 5
        Me.RadioButton491.TabStop = True
        Me.RadioButton491.Tag = "詳細_介護予防短期生活_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton491.Text = "1.なし"
        Me.RadioButton491.UseVisualStyleBackColor = True
        '
        'Label338
        '
        Me.Label338.AutoSize = True
        Me.Label338.Location = New System.Drawing.Point(15, 290)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(125, 12)
        Me.Label338.TabIndex = 69
        Me.Label338.Text = "介護職員処遇改善加算"
        '
        'Panel164
        '
        Me.Panel164.Controls.Add(Me.RadioButton372)
        Me.Panel164.Controls.Add(Me.RadioButton373)
        Me.Panel164.Location = New System.Drawing.Point(179, 185)
        Me.Panel164.Name = "Panel164"
        Me.Panel164.Size = New System.Drawing.Size(297, 20)
        Me.Panel164.TabIndex = 68
        '
        'RadioButton372
        '
        Me.RadioButton372.AutoSize = True
        Me.RadioButton372.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton372.Name = "RadioButton372"
        Me.RadioButton372.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton372.TabIndex = 1
        Me.RadioButton372.TabStop = True
        Me.RadioButton372.Tag = "詳細_介護予防短期生活_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton372.Text = "2.あり"
        Me.RadioButton372.UseVisualStyleBackColor = True
        '
        'RadioButton373
        '
        Me.RadioButton373.AutoSize = True
        Me.RadioButton373.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton373.Name = "RadioButton373"
        Me.RadioButton373.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton373.TabIndex = 0
        Me.RadioButton373.TabStop = True
        Me.RadioButton373.Tag = "詳細_介護予防短期生活_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton373.Text = "1.なし"
        Me.RadioButton373.UseVisualStyleBackColor = True
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(15, 190)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(161, 12)
        Me.Label259.TabIndex = 67
        Me.Label259.Text = "若年性認知症利用者受入加算"
        '
        'Panel47
        '
        Me.Panel47.Controls.Add(Me.RadioButton725)
        Me.Panel47.Controls.Add(Me.RadioButton170)
        Me.Panel47.Controls.Add(Me.RadioButton171)
        Me.Panel47.Controls.Add(Me.RadioButton172)
        Me.Panel47.Controls.Add(Me.RadioButton180)
        Me.Panel47.Location = New System.Drawing.Point(179, 265)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(449, 20)
        Me.Panel47.TabIndex = 66
        '
        'RadioButton725
        '
        Me.RadioButton725.AutoSize = True
        Me.RadioButton725.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton725.Name = "RadioButton725"
        Me.RadioButton725.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton725.TabIndex = 4
        Me.RadioButton725.TabStop = True
        Me.RadioButton725.Tag = "詳細_介護予防短期生活_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton725.Text = "5.加算Ⅰイ"
        Me.RadioButton725.UseVisualStyleBackColor = True
        '
        'RadioButton170
        '
        Me.RadioButton170.AutoSize = True
        Me.RadioButton170.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton170.Name = "RadioButton170"
        Me.RadioButton170.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton170.TabIndex = 3
        Me.RadioButton170.TabStop = True
        Me.RadioButton170.Tag = "詳細_介護予防短期生活_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton170.Text = "4.加算Ⅲ"
        Me.RadioButton170.UseVisualStyleBackColor = True
        '
        'RadioButton171
        '
        Me.RadioButton171.AutoSize = True
        Me.RadioButton171.Location = New System.Drawing.Point(282, 3)
    End Sub

End Class
