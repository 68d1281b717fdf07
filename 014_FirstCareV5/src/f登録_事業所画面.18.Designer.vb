Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart15()


        '
        'radio介護予防短期老健_施設区分_1
        '
        Me.radio介護予防短期老健_施設区分_1.Size = New System.Drawing.Size(151, 16)
        Me.radio介護予防短期老健_施設区分_1.TabIndex = 0
        Me.radio介護予防短期老健_施設区分_1.TabStop = True
        Me.radio介護予防短期老健_施設区分_1.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,1.介護老人保健施設"
        Me.radio介護予防短期老健_施設区分_1.Text = "1.介護老人保健施設（Ⅰ）"
        Me.radio介護予防短期老健_施設区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Panel435)
        Me.GroupBox13.Controls.Add(Me.Label687)
        Me.GroupBox13.Controls.Add(Me.Panel417)
        Me.GroupBox13.Controls.Add(Me.Label672)
        Me.GroupBox13.Controls.Add(Me.Panel409)
        Me.GroupBox13.Controls.Add(Me.Label664)
        Me.GroupBox13.Controls.Add(Me.Panel408)
        Me.GroupBox13.Controls.Add(Me.Label663)
        Me.GroupBox13.Controls.Add(Me.Panel170)
        Me.GroupBox13.Controls.Add(Me.Panel209)
        Me.GroupBox13.Controls.Add(Me.Label265)
        Me.GroupBox13.Controls.Add(Me.Label339)
        Me.GroupBox13.Controls.Add(Me.Panel169)
        Me.GroupBox13.Controls.Add(Me.Label264)
        Me.GroupBox13.Controls.Add(Me.Panel168)
        Me.GroupBox13.Controls.Add(Me.Label263)
        Me.GroupBox13.Controls.Add(Me.Label45)
        Me.GroupBox13.Controls.Add(Me.Panel120)
        Me.GroupBox13.Controls.Add(Me.Panel33)
        Me.GroupBox13.Controls.Add(Me.Label216)
        Me.GroupBox13.Controls.Add(Me.Panel121)
        Me.GroupBox13.Controls.Add(Me.Label217)
        Me.GroupBox13.Controls.Add(Me.Panel122)
        Me.GroupBox13.Controls.Add(Me.Label218)
        Me.GroupBox13.Controls.Add(Me.Panel29)
        Me.GroupBox13.Controls.Add(Me.Panel34)
        Me.GroupBox13.Controls.Add(Me.Label43)
        Me.GroupBox13.Controls.Add(Me.Label46)
        Me.GroupBox13.Controls.Add(Me.Panel35)
        Me.GroupBox13.Controls.Add(Me.Panel36)
        Me.GroupBox13.Controls.Add(Me.Label47)
        Me.GroupBox13.Controls.Add(Me.Label48)
        Me.GroupBox13.Location = New System.Drawing.Point(275, 19)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(634, 393)
        Me.GroupBox13.TabIndex = 39
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "その他該当する体制等"
        '
        'Panel435
        '
        Me.Panel435.Controls.Add(Me.RadioButton1094)
        Me.Panel435.Controls.Add(Me.RadioButton1095)
        Me.Panel435.Controls.Add(Me.RadioButton1096)
        Me.Panel435.Location = New System.Drawing.Point(196, 340)
        Me.Panel435.Name = "Panel435"
        Me.Panel435.Size = New System.Drawing.Size(297, 20)
        Me.Panel435.TabIndex = 174
        '
        'RadioButton1094
        '
        Me.RadioButton1094.AutoSize = True
        Me.RadioButton1094.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1094.Name = "RadioButton1094"
        Me.RadioButton1094.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1094.TabIndex = 10
        Me.RadioButton1094.TabStop = True
        Me.RadioButton1094.Tag = "詳細_介護予防短期老健_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1094.Text = "2.加算Ⅰ"
        Me.RadioButton1094.UseVisualStyleBackColor = True
        '
        'RadioButton1095
        '
        Me.RadioButton1095.AutoSize = True
        Me.RadioButton1095.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1095.Name = "RadioButton1095"
        Me.RadioButton1095.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1095.TabIndex = 11
        Me.RadioButton1095.TabStop = True
        Me.RadioButton1095.Tag = "詳細_介護予防短期老健_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1095.Text = "3.加算Ⅱ"
        Me.RadioButton1095.UseVisualStyleBackColor = True
        '
        'RadioButton1096
        '
        Me.RadioButton1096.AutoSize = True
        Me.RadioButton1096.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1096.Name = "RadioButton1096"
        Me.RadioButton1096.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1096.TabIndex = 5
        Me.RadioButton1096.TabStop = True
        Me.RadioButton1096.Tag = "詳細_介護予防短期老健_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1096.Text = "1.なし"
        Me.RadioButton1096.UseVisualStyleBackColor = True
        '
        'Label687
        '
        Me.Label687.AutoSize = True
        Me.Label687.Location = New System.Drawing.Point(15, 340)
        Me.Label687.Name = "Label687"
        Me.Label687.Size = New System.Drawing.Size(161, 24)
        Me.Label687.TabIndex = 173
        Me.Label687.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel417
        '
        Me.Panel417.Controls.Add(Me.RadioButton1066)
        Me.Panel417.Controls.Add(Me.RadioButton1067)
        Me.Panel417.Location = New System.Drawing.Point(196, 215)
        Me.Panel417.Name = "Panel417"
        Me.Panel417.Size = New System.Drawing.Size(297, 20)
        Me.Panel417.TabIndex = 89
        '
        'RadioButton1066
        '
        Me.RadioButton1066.AutoSize = True
        Me.RadioButton1066.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1066.Name = "RadioButton1066"
        Me.RadioButton1066.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1066.TabIndex = 1
        Me.RadioButton1066.TabStop = True
        Me.RadioButton1066.Tag = "詳細_介護予防短期老健_療養体制維持特別加算Ⅱ,varchar,50,2.あり"
        Me.RadioButton1066.Text = "2.あり"
        Me.RadioButton1066.UseVisualStyleBackColor = True
        '
        'RadioButton1067
        '
        Me.RadioButton1067.AutoSize = True
        Me.RadioButton1067.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1067.Name = "RadioButton1067"
        Me.RadioButton1067.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1067.TabIndex = 0
        Me.RadioButton1067.TabStop = True
        Me.RadioButton1067.Tag = "詳細_介護予防短期老健_療養体制維持特別加算Ⅱ,varchar,50,1.なし"
        Me.RadioButton1067.Text = "1.なし"
        Me.RadioButton1067.UseVisualStyleBackColor = True
        '
        'Label672
        '
        Me.Label672.AutoSize = True
        Me.Label672.Location = New System.Drawing.Point(15, 221)
        Me.Label672.Name = "Label672"
        Me.Label672.Size = New System.Drawing.Size(137, 12)
        Me.Label672.TabIndex = 88
        Me.Label672.Text = "療養体制維持特別加算Ⅱ"
        '
        'Panel409
        '
        Me.Panel409.Controls.Add(Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3)
        Me.Panel409.Controls.Add(Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2)
        Me.Panel409.Controls.Add(Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1)
        Me.Panel409.Location = New System.Drawing.Point(196, 135)
        Me.Panel409.Name = "Panel409"
        Me.Panel409.Size = New System.Drawing.Size(297, 20)
        Me.Panel409.TabIndex = 87
        '
        'radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3
        '
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.AutoSize = True
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Location = New System.Drawing.Point(183, 3)
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Name = "radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.TabIndex = 2
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.TabStop = True
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Tag = "詳細_介護予防短期老健_在宅復帰・在宅療養支援機能加算,varchar,50,3.加算Ⅱ"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.Text = "3.加算Ⅱ"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2
        '
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.AutoSize = True
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Name = "radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.TabIndex = 1
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.TabStop = True
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Tag = "詳細_介護予防短期老健_在宅復帰・在宅療養支援機能加算,varchar,50,2.加算Ⅰ"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.Text = "2.加算Ⅰ"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1
        '
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.AutoSize = True
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Name = "radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Size = New System.Drawing.Size(50, 16)
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.TabIndex = 0
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.TabStop = True
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Tag = "詳細_介護予防短期老健_在宅復帰・在宅療養支援機能加算,varchar,50,1.なし"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.Text = "1.なし"
        Me.radio介護予防短期老健_在宅復帰在宅療養支援機能加算_1.UseVisualStyleBackColor = True
        '
        'Label664
        '
        Me.Label664.AutoSize = True
        Me.Label664.Location = New System.Drawing.Point(15, 140)
        Me.Label664.Name = "Label664"
        Me.Label664.Size = New System.Drawing.Size(179, 12)
        Me.Label664.TabIndex = 86
        Me.Label664.Text = "在宅復帰・在宅療養支援機能加算"
        '
        'Panel408
        '
        Me.Panel408.Controls.Add(Me.RadioButton1068)
        Me.Panel408.Controls.Add(Me.RadioButton1061)
        Me.Panel408.Controls.Add(Me.RadioButton1062)
        Me.Panel408.Location = New System.Drawing.Point(196, 255)
        Me.Panel408.Name = "Panel408"
        Me.Panel408.Size = New System.Drawing.Size(297, 20)
        Me.Panel408.TabIndex = 85
        '
        'RadioButton1068
        '
        Me.RadioButton1068.AutoSize = True
        Me.RadioButton1068.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1068.Name = "RadioButton1068"
        Me.RadioButton1068.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1068.TabIndex = 3
        Me.RadioButton1068.TabStop = True
        Me.RadioButton1068.Tag = "詳細_介護予防短期老健_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton1068.Text = "3.加算Ⅱ"
        Me.RadioButton1068.UseVisualStyleBackColor = True
        '
        'RadioButton1061
        '
        Me.RadioButton1061.AutoSize = True
        Me.RadioButton1061.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1061.Name = "RadioButton1061"
        Me.RadioButton1061.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1061.TabIndex = 1
        Me.RadioButton1061.TabStop = True
        Me.RadioButton1061.Tag = "詳細_介護予防短期老健_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton1061.Text = "2.加算Ⅰ"
        Me.RadioButton1061.UseVisualStyleBackColor = True
        '
        'RadioButton1062
        '
        Me.RadioButton1062.AutoSize = True
        Me.RadioButton1062.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1062.Name = "RadioButton1062"
        Me.RadioButton1062.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1062.TabIndex = 0
        Me.RadioButton1062.TabStop = True
        Me.RadioButton1062.Tag = "詳細_介護予防短期老健_認知症専門ケア加算,varchar,50,1.なし"
        Me.RadioButton1062.Text = "1.なし"
        Me.RadioButton1062.UseVisualStyleBackColor = True
        '
        'Label663
        '
        Me.Label663.AutoSize = True
        Me.Label663.Location = New System.Drawing.Point(15, 261)
        Me.Label663.Name = "Label663"
        Me.Label663.Size = New System.Drawing.Size(107, 12)
        Me.Label663.TabIndex = 84
        Me.Label663.Text = "認知症専門ケア加算"
        '
        'Panel170
        '
        Me.Panel170.Controls.Add(Me.RadioButton388)
        Me.Panel170.Controls.Add(Me.RadioButton389)
        Me.Panel170.Location = New System.Drawing.Point(196, 115)
        Me.Panel170.Name = "Panel170"
        Me.Panel170.Size = New System.Drawing.Size(297, 20)
        Me.Panel170.TabIndex = 83
        '
        'RadioButton388
        '
        Me.RadioButton388.AutoSize = True
        Me.RadioButton388.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton388.Name = "RadioButton388"
        Me.RadioButton388.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton388.TabIndex = 1
        Me.RadioButton388.TabStop = True
        Me.RadioButton388.Tag = "詳細_介護予防短期老健_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton388.Text = "2.あり"
        Me.RadioButton388.UseVisualStyleBackColor = True
        '
        'RadioButton389
        '
        Me.RadioButton389.AutoSize = True
        Me.RadioButton389.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton389.Name = "RadioButton389"
        Me.RadioButton389.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton389.TabIndex = 0
        Me.RadioButton389.TabStop = True
        Me.RadioButton389.Tag = "詳細_介護予防短期老健_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton389.Text = "1.なし"
        Me.RadioButton389.UseVisualStyleBackColor = True
        '
        'Panel209
        '
        Me.Panel209.Controls.Add(Me.RadioButton857)
        Me.Panel209.Controls.Add(Me.RadioButton728)
        Me.Panel209.Controls.Add(Me.RadioButton494)
        Me.Panel209.Controls.Add(Me.RadioButton495)
        Me.Panel209.Controls.Add(Me.RadioButton496)
        Me.Panel209.Controls.Add(Me.RadioButton497)
        Me.Panel209.Location = New System.Drawing.Point(196, 315)
        Me.Panel209.Name = "Panel209"
        Me.Panel209.Size = New System.Drawing.Size(435, 20)
        Me.Panel209.TabIndex = 82
        '
        'RadioButton857
        '
        Me.RadioButton857.AutoSize = True
        Me.RadioButton857.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton857.Name = "RadioButton857"
        Me.RadioButton857.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton857.TabIndex = 10
        Me.RadioButton857.TabStop = True
        Me.RadioButton857.Tag = "詳細_介護予防短期老健_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton857.Text = "6.加算Ⅰ"
        Me.RadioButton857.UseVisualStyleBackColor = True
        '
        'RadioButton728
        '
        Me.RadioButton728.AutoSize = True
        Me.RadioButton728.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton728.Name = "RadioButton728"
        Me.RadioButton728.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton728.TabIndex = 9
        Me.RadioButton728.TabStop = True
        Me.RadioButton728.Tag = "詳細_介護予防短期老健_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton728.Text = "5.加算Ⅱ"
        Me.RadioButton728.UseVisualStyleBackColor = True
        '
        'RadioButton494
        '
        Me.RadioButton494.AutoSize = True
        Me.RadioButton494.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton494.Name = "RadioButton494"
        Me.RadioButton494.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton494.TabIndex = 8
        Me.RadioButton494.TabStop = True
        Me.RadioButton494.Tag = "詳細_介護予防短期老健_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton494.Text = "4.加算Ⅴ"
        Me.RadioButton494.UseVisualStyleBackColor = True
        '
        'RadioButton495
        '
        Me.RadioButton495.AutoSize = True
        Me.RadioButton495.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton495.Name = "RadioButton495"
        Me.RadioButton495.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton495.TabIndex = 7
        Me.RadioButton495.TabStop = True
        Me.RadioButton495.Tag = "詳細_介護予防短期老健_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton495.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton495.UseVisualStyleBackColor = True
        '
        'RadioButton496
        '
        Me.RadioButton496.AutoSize = True
        Me.RadioButton496.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton496.Name = "RadioButton496"
        Me.RadioButton496.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton496.TabIndex = 6
        Me.RadioButton496.TabStop = True
        Me.RadioButton496.Tag = "詳細_介護予防短期老健_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton496.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton496.UseVisualStyleBackColor = True
        '
        'RadioButton497
        '
        Me.RadioButton497.AutoSize = True
        Me.RadioButton497.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton497.Name = "RadioButton497"
        Me.RadioButton497.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton497.TabIndex = 5
        Me.RadioButton497.TabStop = True
        Me.RadioButton497.Tag = "詳細_介護予防短期老健_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton497.Text = "1.なし"
        Me.RadioButton497.UseVisualStyleBackColor = True
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(15, 120)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(161, 12)
        Me.Label265.TabIndex = 82
        Me.Label265.Text = "若年性認知症利用者受入加算"
        '
        'Label339
        '
        Me.Label339.AutoSize = True
        Me.Label339.Location = New System.Drawing.Point(15, 320)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(125, 12)
        Me.Label339.TabIndex = 81
        Me.Label339.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel169
        '
        Me.Panel169.Controls.Add(Me.RadioButton124)
        Me.Panel169.Controls.Add(Me.RadioButton387)
        Me.Panel169.Location = New System.Drawing.Point(196, 95)
        Me.Panel169.Name = "Panel169"
        Me.Panel169.Size = New System.Drawing.Size(297, 20)
        Me.Panel169.TabIndex = 81
        '
        'RadioButton124
        '
        Me.RadioButton124.AutoSize = True
        Me.RadioButton124.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton124.Name = "RadioButton124"
        Me.RadioButton124.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton124.TabIndex = 1
        Me.RadioButton124.TabStop = True
        Me.RadioButton124.Tag = "詳細_介護予防短期老健_夜勤職員配置加算,varchar,50,2.あり"
        Me.RadioButton124.Text = "2.あり"
        Me.RadioButton124.UseVisualStyleBackColor = True
        '
        'RadioButton387
        '
        Me.RadioButton387.AutoSize = True
        Me.RadioButton387.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton387.Name = "RadioButton387"
        Me.RadioButton387.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton387.TabIndex = 0
        Me.RadioButton387.TabStop = True
        Me.RadioButton387.Tag = "詳細_介護予防短期老健_夜勤職員配置加算,varchar,50,1.なし"
        Me.RadioButton387.Text = "1.なし"
        Me.RadioButton387.UseVisualStyleBackColor = True
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(15, 100)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(101, 12)
        Me.Label264.TabIndex = 80
        Me.Label264.Text = "夜勤職員配置加算"
        '
        'Panel168
        '
        Me.Panel168.Controls.Add(Me.RadioButton727)
        Me.Panel168.Controls.Add(Me.RadioButton383)
        Me.Panel168.Controls.Add(Me.RadioButton384)
        Me.Panel168.Controls.Add(Me.RadioButton385)
        Me.Panel168.Controls.Add(Me.RadioButton386)
        Me.Panel168.Location = New System.Drawing.Point(196, 295)
        Me.Panel168.Name = "Panel168"
        Me.Panel168.Size = New System.Drawing.Size(435, 20)
        Me.Panel168.TabIndex = 79
        '
        'RadioButton727
        '
        Me.RadioButton727.AutoSize = True
        Me.RadioButton727.Location = New System.Drawing.Point(94, 3)
        Me.RadioButton727.Name = "RadioButton727"
        Me.RadioButton727.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton727.TabIndex = 4
        Me.RadioButton727.TabStop = True
        Me.RadioButton727.Tag = "詳細_介護予防短期老健_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton727.Text = "5.加算Ⅰイ"
        Me.RadioButton727.UseVisualStyleBackColor = True
        '
        'RadioButton383
        '
        Me.RadioButton383.AutoSize = True
        Me.RadioButton383.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton383.Name = "RadioButton383"
        Me.RadioButton383.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton383.TabIndex = 3
        Me.RadioButton383.TabStop = True
        Me.RadioButton383.Tag = "詳細_介護予防短期老健_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton383.Text = "4.加算Ⅲ"
        Me.RadioButton383.UseVisualStyleBackColor = True
        '
        'RadioButton384
        '
        Me.RadioButton384.AutoSize = True
        Me.RadioButton384.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton384.Name = "RadioButton384"
        Me.RadioButton384.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton384.TabIndex = 2
        Me.RadioButton384.TabStop = True
        Me.RadioButton384.Tag = "詳細_介護予防短期老健_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton384.Text = "3.加算Ⅱ"
        Me.RadioButton384.UseVisualStyleBackColor = True
        '
        'RadioButton385
        '
        Me.RadioButton385.AutoSize = True
        Me.RadioButton385.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton385.Name = "RadioButton385"
        Me.RadioButton385.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton385.TabIndex = 1
        Me.RadioButton385.TabStop = True
        Me.RadioButton385.Tag = "詳細_介護予防短期老健_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton385.Text = "2.加算Ⅰロ"
        Me.RadioButton385.UseVisualStyleBackColor = True
        '
        'RadioButton386
        '
        Me.RadioButton386.AutoSize = True
        Me.RadioButton386.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton386.Name = "RadioButton386"
        Me.RadioButton386.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton386.TabIndex = 0
        Me.RadioButton386.TabStop = True
        Me.RadioButton386.Tag = "詳細_介護予防短期老健_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton386.Text = "1.なし"
        Me.RadioButton386.UseVisualStyleBackColor = True
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(15, 300)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(138, 12)
        Me.Label263.TabIndex = 78
        Me.Label263.Text = "サービス提供体制強化加算"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(15, 241)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(65, 12)
        Me.Label45.TabIndex = 51
        Me.Label45.Text = "療養食加算"
        '
        'Panel120
        '
        Me.Panel120.Controls.Add(Me.RadioButton50)
        Me.Panel120.Controls.Add(Me.RadioButton51)
        Me.Panel120.Location = New System.Drawing.Point(196, 195)
        Me.Panel120.Name = "Panel120"
        Me.Panel120.Size = New System.Drawing.Size(297, 20)
        Me.Panel120.TabIndex = 73
        '
        'RadioButton50
        '
        Me.RadioButton50.AutoSize = True
        Me.RadioButton50.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton50.TabIndex = 1
        Me.RadioButton50.TabStop = True
        Me.RadioButton50.Tag = "詳細_介護予防短期老健_療養体制維持特別加算,varchar,50,2.あり"
        Me.RadioButton50.Text = "2.あり"
        Me.RadioButton50.UseVisualStyleBackColor = True
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton51.TabIndex = 0
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.Tag = "詳細_介護予防短期老健_療養体制維持特別加算,varchar,50,1.なし"
        Me.RadioButton51.Text = "1.なし"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.RadioButton125)
        Me.Panel33.Controls.Add(Me.RadioButton126)
        Me.Panel33.Location = New System.Drawing.Point(196, 235)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(297, 20)
        Me.Panel33.TabIndex = 56
        '
        'RadioButton125
        '
        Me.RadioButton125.AutoSize = True
        Me.RadioButton125.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton125.Name = "RadioButton125"
        Me.RadioButton125.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton125.TabIndex = 1
        Me.RadioButton125.TabStop = True
        Me.RadioButton125.Tag = "詳細_介護予防短期老健_療養食加算,varchar,50,2.あり"
        Me.RadioButton125.Text = "2.あり"
        Me.RadioButton125.UseVisualStyleBackColor = True
        '
        'RadioButton126
        '
        Me.RadioButton126.AutoSize = True
        Me.RadioButton126.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton126.Name = "RadioButton126"
        Me.RadioButton126.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton126.TabIndex = 0
        Me.RadioButton126.TabStop = True
        Me.RadioButton126.Tag = "詳細_介護予防短期老健_療養食加算,varchar,50,1.なし"
        Me.RadioButton126.Text = "1.なし"
        Me.RadioButton126.UseVisualStyleBackColor = True
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(15, 201)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(137, 12)
        Me.Label216.TabIndex = 72
        Me.Label216.Text = "療養体制維持特別加算Ⅰ"
        '
        'Panel121
        '
        Me.Panel121.Controls.Add(Me.RadioButton202)
        Me.Panel121.Controls.Add(Me.RadioButton52)
        Me.Panel121.Controls.Add(Me.RadioButton53)
        Me.Panel121.Controls.Add(Me.RadioButton54)
        Me.Panel121.Location = New System.Drawing.Point(196, 275)
        Me.Panel121.Name = "Panel121"
        Me.Panel121.Size = New System.Drawing.Size(435, 20)
        Me.Panel121.TabIndex = 71
        '
        'RadioButton202
        '
        Me.RadioButton202.AutoSize = True
        Me.RadioButton202.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton202.Name = "RadioButton202"
        Me.RadioButton202.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton202.TabIndex = 3
        Me.RadioButton202.TabStop = True
        Me.RadioButton202.Tag = "詳細_介護予防短期老健_リハビリ提供体制,varchar,50,4.なし"
        Me.RadioButton202.Text = "4.なし"
        Me.RadioButton202.UseVisualStyleBackColor = True
        '
        'RadioButton52
        '
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton52.TabIndex = 2
        Me.RadioButton52.TabStop = True
        Me.RadioButton52.Tag = "詳細_介護予防短期老健_リハビリ提供体制,varchar,50,3.その他"
        Me.RadioButton52.Text = "3.その他"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'RadioButton53
        '
        Me.RadioButton53.AutoSize = True
        Me.RadioButton53.Location = New System.Drawing.Point(133, 3)
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.Size = New System.Drawing.Size(115, 16)
        Me.RadioButton53.TabIndex = 1
        Me.RadioButton53.TabStop = True
        Me.RadioButton53.Tag = "詳細_介護予防短期老健_リハビリ提供体制,varchar,50,2.精神科作業療法"
        Me.RadioButton53.Text = "2.精神科作業療法"
        Me.RadioButton53.UseVisualStyleBackColor = True
        '
        'RadioButton54
        '
        Me.RadioButton54.AutoSize = True
        Me.RadioButton54.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton54.TabIndex = 0
        Me.RadioButton54.TabStop = True
        Me.RadioButton54.Tag = "詳細_介護予防短期老健_リハビリ提供体制,varchar,50,1.言語聴覚療法"
        Me.RadioButton54.Text = "1.言語聴覚療法"
        Me.RadioButton54.UseVisualStyleBackColor = True
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(15, 281)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(129, 12)
        Me.Label217.TabIndex = 70
        Me.Label217.Text = "リハビリテーション提供体制"
        '
        'Panel122
        '
        Me.Panel122.Controls.Add(Me.RadioButton102)
        Me.Panel122.Controls.Add(Me.RadioButton57)
        Me.Panel122.Controls.Add(Me.RadioButton58)
        Me.Panel122.Location = New System.Drawing.Point(196, 175)
        Me.Panel122.Name = "Panel122"
        Me.Panel122.Size = New System.Drawing.Size(405, 20)
        Me.Panel122.TabIndex = 69
        '
        'RadioButton102
        '
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.Location = New System.Drawing.Point(326, 3)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton102.TabIndex = 2
        Me.RadioButton102.TabStop = True
        Me.RadioButton102.Tag = "詳細_介護予防短期老健_特別療養費加算項目,varchar,50,3.なし"
        Me.RadioButton102.Text = "3.なし"
        Me.RadioButton102.UseVisualStyleBackColor = True
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton57.TabIndex = 1
        Me.RadioButton57.TabStop = True
        Me.RadioButton57.Tag = "詳細_介護予防短期老健_特別療養費加算項目,varchar,50,2.薬剤管理指導"
        Me.RadioButton57.Text = "2.薬剤管理指導"
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'RadioButton58
        '
        Me.RadioButton58.AutoSize = True
        Me.RadioButton58.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Size = New System.Drawing.Size(151, 16)
        Me.RadioButton58.TabIndex = 0
        Me.RadioButton58.TabStop = True
        Me.RadioButton58.Tag = "詳細_介護予防短期老健_特別療養費加算項目,varchar,50,1.重症皮膚潰瘍指導管理"
        Me.RadioButton58.Text = "1.重症皮膚潰瘍管理指導"
        Me.RadioButton58.UseVisualStyleBackColor = True
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(15, 180)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(113, 12)
        Me.Label218.TabIndex = 68
        Me.Label218.Text = "特別療養費加算項目"
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.radio介護予防短期老健_ユニットケア体制_2)
        Me.Panel29.Controls.Add(Me.radio介護予防短期老健_ユニットケア体制_1)
        Me.Panel29.Location = New System.Drawing.Point(196, 75)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(297, 20)
        Me.Panel29.TabIndex = 59
        '
        'radio介護予防短期老健_ユニットケア体制_2
        '
        Me.radio介護予防短期老健_ユニットケア体制_2.AutoSize = True
        Me.radio介護予防短期老健_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期老健_ユニットケア体制_2.Name = "radio介護予防短期老健_ユニットケア体制_2"
        Me.radio介護予防短期老健_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期老健_ユニットケア体制_2.TabIndex = 1
        Me.radio介護予防短期老健_ユニットケア体制_2.TabStop = True
        Me.radio介護予防短期老健_ユニットケア体制_2.Tag = "詳細_介護予防短期老健_ユニットケア体制,varchar,50,2.対応可"
        Me.radio介護予防短期老健_ユニットケア体制_2.Text = "2.対応可"
        Me.radio介護予防短期老健_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_ユニットケア体制_1
        '
        Me.radio介護予防短期老健_ユニットケア体制_1.AutoSize = True
        Me.radio介護予防短期老健_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期老健_ユニットケア体制_1.Name = "radio介護予防短期老健_ユニットケア体制_1"
        Me.radio介護予防短期老健_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期老健_ユニットケア体制_1.TabIndex = 0
        Me.radio介護予防短期老健_ユニットケア体制_1.TabStop = True
        Me.radio介護予防短期老健_ユニットケア体制_1.Tag = "詳細_介護予防短期老健_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio介護予防短期老健_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio介護予防短期老健_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.RadioButton127)
        Me.Panel34.Controls.Add(Me.RadioButton128)
        Me.Panel34.Location = New System.Drawing.Point(196, 155)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(297, 20)
        Me.Panel34.TabIndex = 55
        '
        'RadioButton127
        '
        Me.RadioButton127.AutoSize = True
        Me.RadioButton127.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton127.Name = "RadioButton127"
        Me.RadioButton127.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton127.TabIndex = 1
        Me.RadioButton127.TabStop = True
        Me.RadioButton127.Tag = "詳細_介護予防短期老健_送迎体制,varchar,50,2.対応可"
        Me.RadioButton127.Text = "2.対応可"
        Me.RadioButton127.UseVisualStyleBackColor = True
        '
        'RadioButton128
        '
        Me.RadioButton128.AutoSize = True
        Me.RadioButton128.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton128.Name = "RadioButton128"
        Me.RadioButton128.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton128.TabIndex = 0
        Me.RadioButton128.TabStop = True
        Me.RadioButton128.Tag = "詳細_介護予防短期老健_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton128.Text = "1.対応不可"
        Me.RadioButton128.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(15, 80)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(81, 12)
        Me.Label43.TabIndex = 54
        Me.Label43.Text = "ユニットケア体制"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(15, 160)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 12)
        Me.Label46.TabIndex = 50
        Me.Label46.Text = "送迎体制"
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.RadioButton382)
        Me.Panel35.Controls.Add(Me.RadioButton129)
        Me.Panel35.Controls.Add(Me.RadioButton130)
        Me.Panel35.Controls.Add(Me.RadioButton131)
        Me.Panel35.Controls.Add(Me.RadioButton132)
        Me.Panel35.Controls.Add(Me.RadioButton133)
        Me.Panel35.Controls.Add(Me.RadioButton134)
        Me.Panel35.Location = New System.Drawing.Point(196, 35)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(408, 40)
        Me.Panel35.TabIndex = 49
        '
        'RadioButton382
        '
        Me.RadioButton382.AutoSize = True
        Me.RadioButton382.Location = New System.Drawing.Point(183, 22)
        Me.RadioButton382.Name = "RadioButton382"
        Me.RadioButton382.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton382.TabIndex = 8
        Me.RadioButton382.TabStop = True
        Me.RadioButton382.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,7.言語聴覚士"
        Me.RadioButton382.Text = "7.言語聴覚士"
        Me.RadioButton382.UseVisualStyleBackColor = True
        '
        'RadioButton129
        '
        Me.RadioButton129.AutoSize = True
        Me.RadioButton129.Location = New System.Drawing.Point(93, 21)
        Me.RadioButton129.Name = "RadioButton129"
        Me.RadioButton129.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton129.TabIndex = 7
        Me.RadioButton129.TabStop = True
        Me.RadioButton129.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,6.作業療法士"
        Me.RadioButton129.Text = "6.作業療法士"
        Me.RadioButton129.UseVisualStyleBackColor = True
        '
        'RadioButton130
        '
        Me.RadioButton130.AutoSize = True
        Me.RadioButton130.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton130.Name = "RadioButton130"
        Me.RadioButton130.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton130.TabIndex = 6
        Me.RadioButton130.TabStop = True
        Me.RadioButton130.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,5.理学療法士"
        Me.RadioButton130.Text = "5.理学療法士"
        Me.RadioButton130.UseVisualStyleBackColor = True
        '
        'RadioButton131
        '
        Me.RadioButton131.AutoSize = True
        Me.RadioButton131.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton131.Name = "RadioButton131"
        Me.RadioButton131.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton131.TabIndex = 3
        Me.RadioButton131.TabStop = True
        Me.RadioButton131.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,4.介護職員"
        Me.RadioButton131.Text = "4.介護職員"
        Me.RadioButton131.UseVisualStyleBackColor = True
        '
        'RadioButton132
        '
        Me.RadioButton132.AutoSize = True
        Me.RadioButton132.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton132.Name = "RadioButton132"
        Me.RadioButton132.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton132.TabIndex = 2
        Me.RadioButton132.TabStop = True
        Me.RadioButton132.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,3.看護職員"
        Me.RadioButton132.Text = "3.看護職員"
        Me.RadioButton132.UseVisualStyleBackColor = True
        '
        'RadioButton133
        '
        Me.RadioButton133.AutoSize = True
        Me.RadioButton133.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton133.Name = "RadioButton133"
        Me.RadioButton133.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton133.TabIndex = 1
        Me.RadioButton133.TabStop = True
        Me.RadioButton133.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,2.医師"
        Me.RadioButton133.Text = "2.医師"
        Me.RadioButton133.UseVisualStyleBackColor = True
        '
        'RadioButton134
        '
        Me.RadioButton134.AutoSize = True
        Me.RadioButton134.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton134.Name = "RadioButton134"
        Me.RadioButton134.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton134.TabIndex = 0
        Me.RadioButton134.TabStop = True
        Me.RadioButton134.Tag = "詳細_介護予防短期老健_職員欠員,varchar,50,1.なし"
        Me.RadioButton134.Text = "1.なし"
        Me.RadioButton134.UseVisualStyleBackColor = True
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.RadioButton135)
        Me.Panel36.Controls.Add(Me.RadioButton136)
        Me.Panel36.Location = New System.Drawing.Point(196, 15)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(408, 20)
        Me.Panel36.TabIndex = 9
        '
        'RadioButton135
        '
        Me.RadioButton135.AutoSize = True
        Me.RadioButton135.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton135.Name = "RadioButton135"
        Me.RadioButton135.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton135.TabIndex = 1
        Me.RadioButton135.Tag = "詳細_介護予防短期老健_夜間勤務条件,varchar,25,6.減算型"
        Me.RadioButton135.Text = "6.減算型"
        Me.RadioButton135.UseVisualStyleBackColor = True
        '
        'RadioButton136
        '
        Me.RadioButton136.AutoSize = True
        Me.RadioButton136.Checked = True
        Me.RadioButton136.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton136.Name = "RadioButton136"
        Me.RadioButton136.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton136.TabIndex = 0
        Me.RadioButton136.TabStop = True
        Me.RadioButton136.Tag = "詳細_介護予防短期老健_夜間勤務条件,varchar,25,1.基準型"
        Me.RadioButton136.Text = "1.基準型"
        Me.RadioButton136.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(15, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(148, 12)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "職員の欠員による減算の状況"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(15, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(101, 12)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "夜間勤務条件基準"
        '
        'grp71_夜間訪問
        '
        Me.grp71_夜間訪問.Controls.Add(Me.GroupBox37)
        Me.grp71_夜間訪問.Controls.Add(Me.GroupBox34)
        Me.grp71_夜間訪問.Controls.Add(Me.GroupBox62)
        Me.grp71_夜間訪問.Controls.Add(Me.GroupBox63)
        Me.grp71_夜間訪問.Location = New System.Drawing.Point(3, 11025)
        Me.grp71_夜間訪問.Name = "grp71_夜間訪問"
        Me.grp71_夜間訪問.Size = New System.Drawing.Size(915, 249)
        Me.grp71_夜間訪問.TabIndex = 109
        Me.grp71_夜間訪問.TabStop = False
        Me.grp71_夜間訪問.Text = "71.夜間対応型訪問介護"
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.Label289)
        Me.GroupBox37.Controls.Add(Me.ComboBox16)
        Me.GroupBox37.Location = New System.Drawing.Point(5, 95)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(262, 46)
        Me.GroupBox37.TabIndex = 28
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "独自報酬基準"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(16, 21)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(89, 12)
        Me.Label289.TabIndex = 89
        Me.Label289.Text = "市町村独自加算"
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(111, 17)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox16.TabIndex = 56
        Me.ComboBox16.Tag = "詳細_夜間対応型訪問介護_市町村独自加算,varchar,50"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Panel444)
        Me.GroupBox34.Controls.Add(Me.Label703)
        Me.GroupBox34.Controls.Add(Me.Panel184)
        Me.GroupBox34.Controls.Add(Me.Label279)
        Me.GroupBox34.Controls.Add(Me.Panel186)
        Me.GroupBox34.Controls.Add(Me.Label281)
        Me.GroupBox34.Controls.Add(Me.Panel187)
        Me.GroupBox34.Controls.Add(Me.Label282)
        Me.GroupBox34.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(634, 133)
        Me.GroupBox34.TabIndex = 27
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "その他該当する体制等"
        '
        'Panel444
        '
        Me.Panel444.Controls.Add(Me.RadioButton1121)
        Me.Panel444.Controls.Add(Me.RadioButton1122)
        Me.Panel444.Controls.Add(Me.RadioButton1123)
        Me.Panel444.Location = New System.Drawing.Point(179, 81)
        Me.Panel444.Name = "Panel444"
        Me.Panel444.Size = New System.Drawing.Size(297, 20)
        Me.Panel444.TabIndex = 198
        '
        'RadioButton1121
        '
        Me.RadioButton1121.AutoSize = True
        Me.RadioButton1121.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1121.Name = "RadioButton1121"
        Me.RadioButton1121.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1121.TabIndex = 10
        Me.RadioButton1121.TabStop = True
        Me.RadioButton1121.Tag = "詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1121.Text = "2.加算Ⅰ"
        Me.RadioButton1121.UseVisualStyleBackColor = True
        '
        'RadioButton1122
        '
        Me.RadioButton1122.AutoSize = True
        Me.RadioButton1122.Location = New System.Drawing.Point(185, 3)
        Me.RadioButton1122.Name = "RadioButton1122"
        Me.RadioButton1122.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1122.TabIndex = 11
        Me.RadioButton1122.TabStop = True
        Me.RadioButton1122.Tag = "詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1122.Text = "3.加算Ⅱ"
        Me.RadioButton1122.UseVisualStyleBackColor = True
        '
        'RadioButton1123
        '
        Me.RadioButton1123.AutoSize = True
        Me.RadioButton1123.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1123.Name = "RadioButton1123"
        Me.RadioButton1123.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1123.TabIndex = 5
        Me.RadioButton1123.TabStop = True
        Me.RadioButton1123.Tag = "詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1123.Text = "1.なし"
        Me.RadioButton1123.UseVisualStyleBackColor = True
        '
        'Label703
        '
        Me.Label703.AutoSize = True
        Me.Label703.Location = New System.Drawing.Point(15, 81)
        Me.Label703.Name = "Label703"
        Me.Label703.Size = New System.Drawing.Size(161, 24)
        Me.Label703.TabIndex = 197
        Me.Label703.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel184
        '
        Me.Panel184.Controls.Add(Me.RadioButton866)
        Me.Panel184.Controls.Add(Me.RadioButton738)
        Me.Panel184.Controls.Add(Me.RadioButton428)
        Me.Panel184.Controls.Add(Me.RadioButton429)
        Me.Panel184.Controls.Add(Me.RadioButton540)
        Me.Panel184.Controls.Add(Me.RadioButton542)
        Me.Panel184.Location = New System.Drawing.Point(179, 56)
        Me.Panel184.Name = "Panel184"
        Me.Panel184.Size = New System.Drawing.Size(446, 20)
        Me.Panel184.TabIndex = 36
        '
        'RadioButton866
        '
        Me.RadioButton866.AutoSize = True
        Me.RadioButton866.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton866.Name = "RadioButton866"
        Me.RadioButton866.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton866.TabIndex = 10
        Me.RadioButton866.TabStop = True
        Me.RadioButton866.Tag = "詳細_夜間対応型訪問介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton866.Text = "6.加算Ⅰ"
        Me.RadioButton866.UseVisualStyleBackColor = True
        '
        'RadioButton738
        '
        Me.RadioButton738.AutoSize = True
        Me.RadioButton738.Location = New System.Drawing.Point(136, 3)
        Me.RadioButton738.Name = "RadioButton738"
        Me.RadioButton738.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton738.TabIndex = 9
        Me.RadioButton738.TabStop = True
        Me.RadioButton738.Tag = "詳細_夜間対応型訪問介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton738.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton738.UseVisualStyleBackColor = True
        '
        'RadioButton428
        '
        Me.RadioButton428.AutoSize = True
        Me.RadioButton428.Location = New System.Drawing.Point(373, 3)
        Me.RadioButton428.Name = "RadioButton428"
        Me.RadioButton428.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton428.TabIndex = 8
        Me.RadioButton428.TabStop = True
        Me.RadioButton428.Tag = "詳細_夜間対応型訪問介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton428.Text = "4.加算Ⅴ"
        Me.RadioButton428.UseVisualStyleBackColor = True
        '
        'RadioButton429
        '
        Me.RadioButton429.AutoSize = True
        Me.RadioButton429.Location = New System.Drawing.Point(294, 3)
        Me.RadioButton429.Name = "RadioButton429"
        Me.RadioButton429.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton429.TabIndex = 7
        Me.RadioButton429.TabStop = True
        Me.RadioButton429.Tag = "詳細_夜間対応型訪問介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton429.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton429.UseVisualStyleBackColor = True
        '
        'RadioButton540
        '
        Me.RadioButton540.AutoSize = True
    End Sub

End Class
