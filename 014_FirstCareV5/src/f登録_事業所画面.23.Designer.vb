Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart22()
        Me.RadioButton376.UseVisualStyleBackColor = True
        Me.Panel32.Controls.Add(Me.RadioButton122)
        Me.Panel32.Controls.Add(Me.RadioButton123)
        Me.Panel32.Location = New System.Drawing.Point(196, 195)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(297, 20)
        Me.Panel32.TabIndex = 55
        '
        'RadioButton122
        '
        Me.RadioButton122.AutoSize = True
        Me.RadioButton122.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton122.Name = "RadioButton122"
        Me.RadioButton122.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton122.TabIndex = 1
        Me.RadioButton122.TabStop = True
        Me.RadioButton122.Tag = "詳細_短期老健_送迎体制,varchar,50,2.対応可"
        Me.RadioButton122.Text = "2.対応可"
        Me.RadioButton122.UseVisualStyleBackColor = True
        '
        'RadioButton123
        '
        Me.RadioButton123.AutoSize = True
        Me.RadioButton123.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton123.Name = "RadioButton123"
        Me.RadioButton123.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton123.TabIndex = 0
        Me.RadioButton123.TabStop = True
        Me.RadioButton123.Tag = "詳細_短期老健_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton123.Text = "1.対応不可"
        Me.RadioButton123.UseVisualStyleBackColor = True
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(15, 100)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(101, 12)
        Me.Label260.TabIndex = 55
        Me.Label260.Text = "夜勤職員配置加算"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.RadioButton203)
        Me.Panel12.Controls.Add(Me.RadioButton43)
        Me.Panel12.Controls.Add(Me.RadioButton25)
        Me.Panel12.Controls.Add(Me.RadioButton26)
        Me.Panel12.Location = New System.Drawing.Point(196, 115)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(420, 20)
        Me.Panel12.TabIndex = 71
        '
        'RadioButton203
        '
        Me.RadioButton203.AutoSize = True
        Me.RadioButton203.Location = New System.Drawing.Point(355, 2)
        Me.RadioButton203.Name = "RadioButton203"
        Me.RadioButton203.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton203.TabIndex = 3
        Me.RadioButton203.TabStop = True
        Me.RadioButton203.Tag = "詳細_短期老健_リハビリ提供体制,varchar,50,4.なし"
        Me.RadioButton203.Text = "4.なし"
        Me.RadioButton203.UseVisualStyleBackColor = True
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton43.TabIndex = 2
        Me.RadioButton43.TabStop = True
        Me.RadioButton43.Tag = "詳細_短期老健_リハビリ提供体制,varchar,50,3.その他"
        Me.RadioButton43.Text = "3.その他"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(133, 3)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(115, 16)
        Me.RadioButton25.TabIndex = 1
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Tag = "詳細_短期老健_リハビリ提供体制,varchar,50,2.精神科作業療法"
        Me.RadioButton25.Text = "2.精神科作業療法"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton26.TabIndex = 0
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Tag = "詳細_短期老健_リハビリ提供体制,varchar,50,1.言語聴覚療法"
        Me.RadioButton26.Text = "1.言語聴覚療法"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 12)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "リハビリテーション提供体制"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.RadioButton35)
        Me.Panel13.Controls.Add(Me.RadioButton42)
        Me.Panel13.Location = New System.Drawing.Point(196, 235)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(297, 20)
        Me.Panel13.TabIndex = 73
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton35.TabIndex = 1
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Tag = "詳細_短期老健_療養体制維持特別加算,varchar,50,2.あり"
        Me.RadioButton35.Text = "2.あり"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton42.TabIndex = 0
        Me.RadioButton42.TabStop = True
        Me.RadioButton42.Tag = "詳細_短期老健_療養体制維持特別加算,varchar,50,1.なし"
        Me.RadioButton42.Text = "1.なし"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 240)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 12)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "療養体制維持特別加算Ⅰ"
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.radio短期老健_ユニットケア体制_2)
        Me.Panel25.Controls.Add(Me.radio短期老健_ユニットケア体制_1)
        Me.Panel25.Location = New System.Drawing.Point(196, 75)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(297, 20)
        Me.Panel25.TabIndex = 59
        '
        'radio短期老健_ユニットケア体制_2
        '
        Me.radio短期老健_ユニットケア体制_2.AutoSize = True
        Me.radio短期老健_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期老健_ユニットケア体制_2.Name = "radio短期老健_ユニットケア体制_2"
        Me.radio短期老健_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期老健_ユニットケア体制_2.TabIndex = 1
        Me.radio短期老健_ユニットケア体制_2.TabStop = True
        Me.radio短期老健_ユニットケア体制_2.Tag = "詳細_短期老健_ユニットケア体制,varchar,50,2.対応可"
        Me.radio短期老健_ユニットケア体制_2.Text = "2.対応可"
        Me.radio短期老健_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio短期老健_ユニットケア体制_1
        '
        Me.radio短期老健_ユニットケア体制_1.AutoSize = True
        Me.radio短期老健_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期老健_ユニットケア体制_1.Name = "radio短期老健_ユニットケア体制_1"
        Me.radio短期老健_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio短期老健_ユニットケア体制_1.TabIndex = 0
        Me.radio短期老健_ユニットケア体制_1.TabStop = True
        Me.radio短期老健_ユニットケア体制_1.Tag = "詳細_短期老健_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio短期老健_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio短期老健_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.radio短期老健_認知症ケア加算_2)
        Me.Panel28.Controls.Add(Me.radio短期老健_認知症ケア加算_1)
        Me.Panel28.Location = New System.Drawing.Point(196, 135)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(297, 20)
        Me.Panel28.TabIndex = 57
        '
        'radio短期老健_認知症ケア加算_2
        '
        Me.radio短期老健_認知症ケア加算_2.AutoSize = True
        Me.radio短期老健_認知症ケア加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期老健_認知症ケア加算_2.Name = "radio短期老健_認知症ケア加算_2"
        Me.radio短期老健_認知症ケア加算_2.Size = New System.Drawing.Size(49, 16)
        Me.radio短期老健_認知症ケア加算_2.TabIndex = 1
        Me.radio短期老健_認知症ケア加算_2.TabStop = True
        Me.radio短期老健_認知症ケア加算_2.Tag = "詳細_短期老健_認知症ケア加算,varchar,50,2.あり"
        Me.radio短期老健_認知症ケア加算_2.Text = "2.あり"
        Me.radio短期老健_認知症ケア加算_2.UseVisualStyleBackColor = True
        '
        'radio短期老健_認知症ケア加算_1
        '
        Me.radio短期老健_認知症ケア加算_1.AutoSize = True
        Me.radio短期老健_認知症ケア加算_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期老健_認知症ケア加算_1.Name = "radio短期老健_認知症ケア加算_1"
        Me.radio短期老健_認知症ケア加算_1.Size = New System.Drawing.Size(50, 16)
        Me.radio短期老健_認知症ケア加算_1.TabIndex = 0
        Me.radio短期老健_認知症ケア加算_1.TabStop = True
        Me.radio短期老健_認知症ケア加算_1.Tag = "詳細_短期老健_認知症ケア加算,varchar,50,1.なし"
        Me.radio短期老健_認知症ケア加算_1.Text = "1.なし"
        Me.radio短期老健_認知症ケア加算_1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RadioButton100)
        Me.Panel3.Controls.Add(Me.RadioButton23)
        Me.Panel3.Controls.Add(Me.RadioButton24)
        Me.Panel3.Location = New System.Drawing.Point(196, 215)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(385, 20)
        Me.Panel3.TabIndex = 69
        '
        'RadioButton100
        '
        Me.RadioButton100.AutoSize = True
        Me.RadioButton100.Location = New System.Drawing.Point(317, 3)
        Me.RadioButton100.Name = "RadioButton100"
        Me.RadioButton100.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton100.TabIndex = 2
        Me.RadioButton100.TabStop = True
        Me.RadioButton100.Tag = "詳細_短期老健_特別療養費加算項目,varchar,50,3.なし"
        Me.RadioButton100.Text = "3.なし"
        Me.RadioButton100.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton23.TabIndex = 1
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Tag = "詳細_短期老健_特別療養費加算項目,varchar,50,2.薬剤管理指導"
        Me.RadioButton23.Text = "2.薬剤管理指導"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(151, 16)
        Me.RadioButton24.TabIndex = 0
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Tag = "詳細_短期老健_特別療養費加算項目,varchar,50,1.重症皮膚潰瘍指導管理"
        Me.RadioButton24.Text = "1.重症皮膚潰瘍管理指導"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.RadioButton116)
        Me.Panel30.Controls.Add(Me.RadioButton117)
        Me.Panel30.Location = New System.Drawing.Point(196, 275)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(297, 20)
        Me.Panel30.TabIndex = 56
        '
        'RadioButton116
        '
        Me.RadioButton116.AutoSize = True
        Me.RadioButton116.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton116.Name = "RadioButton116"
        Me.RadioButton116.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton116.TabIndex = 1
        Me.RadioButton116.TabStop = True
        Me.RadioButton116.Tag = "詳細_短期老健_療養食加算,varchar,50,2.あり"
        Me.RadioButton116.Text = "2.あり"
        Me.RadioButton116.UseVisualStyleBackColor = True
        '
        'RadioButton117
        '
        Me.RadioButton117.AutoSize = True
        Me.RadioButton117.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton117.Name = "RadioButton117"
        Me.RadioButton117.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton117.TabIndex = 0
        Me.RadioButton117.TabStop = True
        Me.RadioButton117.Tag = "詳細_短期老健_療養食加算,varchar,50,1.なし"
        Me.RadioButton117.Text = "1.なし"
        Me.RadioButton117.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 220)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 12)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "特別療養費加算項目"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(15, 80)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(81, 12)
        Me.Label50.TabIndex = 54
        Me.Label50.Text = "ユニットケア体制"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(15, 140)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 12)
        Me.Label53.TabIndex = 52
        Me.Label53.Text = "認知症ケア加算"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(15, 280)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(65, 12)
        Me.Label54.TabIndex = 51
        Me.Label54.Text = "療養食加算"
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.RadioButton374)
        Me.Panel37.Controls.Add(Me.RadioButton137)
        Me.Panel37.Controls.Add(Me.RadioButton138)
        Me.Panel37.Controls.Add(Me.RadioButton139)
        Me.Panel37.Controls.Add(Me.RadioButton140)
        Me.Panel37.Controls.Add(Me.RadioButton141)
        Me.Panel37.Controls.Add(Me.RadioButton142)
        Me.Panel37.Location = New System.Drawing.Point(196, 35)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(356, 40)
        Me.Panel37.TabIndex = 49
        '
        'RadioButton374
        '
        Me.RadioButton374.AutoSize = True
        Me.RadioButton374.Location = New System.Drawing.Point(183, 22)
        Me.RadioButton374.Name = "RadioButton374"
        Me.RadioButton374.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton374.TabIndex = 8
        Me.RadioButton374.TabStop = True
        Me.RadioButton374.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,7.言語聴覚士"
        Me.RadioButton374.Text = "7.言語聴覚士"
        Me.RadioButton374.UseVisualStyleBackColor = True
        '
        'RadioButton137
        '
        Me.RadioButton137.AutoSize = True
        Me.RadioButton137.Location = New System.Drawing.Point(93, 21)
        Me.RadioButton137.Name = "RadioButton137"
        Me.RadioButton137.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton137.TabIndex = 7
        Me.RadioButton137.TabStop = True
        Me.RadioButton137.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,6.作業療法士"
        Me.RadioButton137.Text = "6.作業療法士"
        Me.RadioButton137.UseVisualStyleBackColor = True
        '
        'RadioButton138
        '
        Me.RadioButton138.AutoSize = True
        Me.RadioButton138.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton138.Name = "RadioButton138"
        Me.RadioButton138.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton138.TabIndex = 6
        Me.RadioButton138.TabStop = True
        Me.RadioButton138.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,5.理学療法士"
        Me.RadioButton138.Text = "5.理学療法士"
        Me.RadioButton138.UseVisualStyleBackColor = True
        '
        'RadioButton139
        '
        Me.RadioButton139.AutoSize = True
        Me.RadioButton139.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton139.Name = "RadioButton139"
        Me.RadioButton139.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton139.TabIndex = 3
        Me.RadioButton139.TabStop = True
        Me.RadioButton139.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,4.介護職員"
        Me.RadioButton139.Text = "4.介護職員"
        Me.RadioButton139.UseVisualStyleBackColor = True
        '
        'RadioButton140
        '
        Me.RadioButton140.AutoSize = True
        Me.RadioButton140.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton140.Name = "RadioButton140"
        Me.RadioButton140.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton140.TabIndex = 2
        Me.RadioButton140.TabStop = True
        Me.RadioButton140.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,3.看護職員"
        Me.RadioButton140.Text = "3.看護職員"
        Me.RadioButton140.UseVisualStyleBackColor = True
        '
        'RadioButton141
        '
        Me.RadioButton141.AutoSize = True
        Me.RadioButton141.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton141.Name = "RadioButton141"
        Me.RadioButton141.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton141.TabIndex = 1
        Me.RadioButton141.TabStop = True
        Me.RadioButton141.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,2.医師"
        Me.RadioButton141.Text = "2.医師"
        Me.RadioButton141.UseVisualStyleBackColor = True
        '
        'RadioButton142
        '
        Me.RadioButton142.AutoSize = True
        Me.RadioButton142.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton142.Name = "RadioButton142"
        Me.RadioButton142.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton142.TabIndex = 0
        Me.RadioButton142.TabStop = True
        Me.RadioButton142.Tag = "詳細_H15_短期老健_職員欠員,varchar,50,1.なし"
        Me.RadioButton142.Text = "1.なし"
        Me.RadioButton142.UseVisualStyleBackColor = True
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.RadioButton143)
        Me.Panel38.Controls.Add(Me.RadioButton144)
        Me.Panel38.Location = New System.Drawing.Point(196, 15)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(297, 20)
        Me.Panel38.TabIndex = 9
        '
        'RadioButton143
        '
        Me.RadioButton143.AutoSize = True
        Me.RadioButton143.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton143.Name = "RadioButton143"
        Me.RadioButton143.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton143.TabIndex = 1
        Me.RadioButton143.Tag = "詳細_短期老健_夜間勤務条件,varchar,25,6.減算型"
        Me.RadioButton143.Text = "6.減算型"
        Me.RadioButton143.UseVisualStyleBackColor = True
        '
        'RadioButton144
        '
        Me.RadioButton144.AutoSize = True
        Me.RadioButton144.Checked = True
        Me.RadioButton144.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton144.Name = "RadioButton144"
        Me.RadioButton144.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton144.TabIndex = 0
        Me.RadioButton144.TabStop = True
        Me.RadioButton144.Tag = "詳細_短期老健_夜間勤務条件,varchar,25,1.基準型"
        Me.RadioButton144.Text = "1.基準型"
        Me.RadioButton144.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(15, 40)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(148, 12)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "職員の欠員による減算の状況"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(15, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(101, 12)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "夜間勤務条件基準"
        '
        'GroupBox85
        '
        Me.GroupBox85.Controls.Add(Me.radio短期老健_人員区分_2)
        Me.GroupBox85.Controls.Add(Me.radio短期老健_人員区分_1)
        Me.GroupBox85.Location = New System.Drawing.Point(6, 201)
        Me.GroupBox85.Name = "GroupBox85"
        Me.GroupBox85.Size = New System.Drawing.Size(122, 77)
        Me.GroupBox85.TabIndex = 43
        Me.GroupBox85.TabStop = False
        Me.GroupBox85.Text = "人員区分"
        '
        'radio短期老健_人員区分_2
        '
        Me.radio短期老健_人員区分_2.AutoSize = True
        Me.radio短期老健_人員区分_2.Location = New System.Drawing.Point(16, 47)
        Me.radio短期老健_人員区分_2.Name = "radio短期老健_人員区分_2"
        Me.radio短期老健_人員区分_2.Size = New System.Drawing.Size(91, 16)
        Me.radio短期老健_人員区分_2.TabIndex = 9
        Me.radio短期老健_人員区分_2.TabStop = True
        Me.radio短期老健_人員区分_2.Tag = "詳細_短期老健_人員区分,varchar,50,2.在宅強化型"
        Me.radio短期老健_人員区分_2.Text = "2.在宅強化型"
        Me.radio短期老健_人員区分_2.UseVisualStyleBackColor = True
        '
        'radio短期老健_人員区分_1
        '
        Me.radio短期老健_人員区分_1.AutoSize = True
        Me.radio短期老健_人員区分_1.Location = New System.Drawing.Point(16, 22)
        Me.radio短期老健_人員区分_1.Name = "radio短期老健_人員区分_1"
        Me.radio短期老健_人員区分_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期老健_人員区分_1.TabIndex = 0
        Me.radio短期老健_人員区分_1.TabStop = True
        Me.radio短期老健_人員区分_1.Tag = "詳細_短期老健_人員区分,varchar,50,1.従来型"
        Me.radio短期老健_人員区分_1.Text = "1.基本型"
        Me.radio短期老健_人員区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_A)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_9)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_8)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_7)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_6)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_5)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_2)
        Me.GroupBox7.Controls.Add(Me.radio短期老健_施設区分_1)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(234, 171)
        Me.GroupBox7.TabIndex = 40
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "施設等の区分"
        '
        'radio短期老健_施設区分_A
        '
        Me.radio短期老健_施設区分_A.AutoSize = True
        Me.radio短期老健_施設区分_A.Location = New System.Drawing.Point(16, 139)
        Me.radio短期老健_施設区分_A.Name = "radio短期老健_施設区分_A"
        Me.radio短期老健_施設区分_A.Size = New System.Drawing.Size(199, 16)
        Me.radio短期老健_施設区分_A.TabIndex = 16
        Me.radio短期老健_施設区分_A.TabStop = True
        Me.radio短期老健_施設区分_A.Tag = "詳細_短期老健_施設区分,varchar,50,A.ユニット型介護介護老人保健施設（Ⅳ）"
        Me.radio短期老健_施設区分_A.Text = "A.ユニット型介護老人保健施設（Ⅳ）"
        Me.radio短期老健_施設区分_A.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_9
        '
        Me.radio短期老健_施設区分_9.AutoSize = True
        Me.radio短期老健_施設区分_9.Location = New System.Drawing.Point(16, 122)
        Me.radio短期老健_施設区分_9.Name = "radio短期老健_施設区分_9"
        Me.radio短期老健_施設区分_9.Size = New System.Drawing.Size(151, 16)
        Me.radio短期老健_施設区分_9.TabIndex = 15
        Me.radio短期老健_施設区分_9.TabStop = True
        Me.radio短期老健_施設区分_9.Tag = "詳細_短期老健_施設区分,varchar,50,9.介護老人保健施設（Ⅳ）"
        Me.radio短期老健_施設区分_9.Text = "9.介護老人保健施設（Ⅳ）"
        Me.radio短期老健_施設区分_9.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_8
        '
        Me.radio短期老健_施設区分_8.AutoSize = True
        Me.radio短期老健_施設区分_8.Location = New System.Drawing.Point(16, 105)
        Me.radio短期老健_施設区分_8.Name = "radio短期老健_施設区分_8"
        Me.radio短期老健_施設区分_8.Size = New System.Drawing.Size(197, 16)
        Me.radio短期老健_施設区分_8.TabIndex = 12
        Me.radio短期老健_施設区分_8.TabStop = True
        Me.radio短期老健_施設区分_8.Tag = "詳細_短期老健_施設区分,varchar,50,8.ユ型介護老人保健施設（Ⅲ）"
        Me.radio短期老健_施設区分_8.Text = "8.ユニット型介護老人保健施設（Ⅲ）"
        Me.radio短期老健_施設区分_8.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_7
        '
        Me.radio短期老健_施設区分_7.AutoSize = True
        Me.radio短期老健_施設区分_7.Location = New System.Drawing.Point(16, 88)
        Me.radio短期老健_施設区分_7.Name = "radio短期老健_施設区分_7"
        Me.radio短期老健_施設区分_7.Size = New System.Drawing.Size(151, 16)
        Me.radio短期老健_施設区分_7.TabIndex = 11
        Me.radio短期老健_施設区分_7.TabStop = True
        Me.radio短期老健_施設区分_7.Tag = "詳細_短期老健_施設区分,varchar,50,7.介護老人保健施設（Ⅲ）"
        Me.radio短期老健_施設区分_7.Text = "7.介護老人保健施設（Ⅲ）"
        Me.radio短期老健_施設区分_7.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_6
        '
        Me.radio短期老健_施設区分_6.AutoSize = True
        Me.radio短期老健_施設区分_6.Location = New System.Drawing.Point(16, 71)
        Me.radio短期老健_施設区分_6.Name = "radio短期老健_施設区分_6"
        Me.radio短期老健_施設区分_6.Size = New System.Drawing.Size(197, 16)
        Me.radio短期老健_施設区分_6.TabIndex = 10
        Me.radio短期老健_施設区分_6.TabStop = True
        Me.radio短期老健_施設区分_6.Tag = "詳細_短期老健_施設区分,varchar,50,6.ユ型介護老人保健施設（Ⅱ）"
        Me.radio短期老健_施設区分_6.Text = "6.ユニット型介護老人保健施設（Ⅱ）"
        Me.radio短期老健_施設区分_6.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_5
        '
        Me.radio短期老健_施設区分_5.AutoSize = True
        Me.radio短期老健_施設区分_5.Location = New System.Drawing.Point(16, 54)
        Me.radio短期老健_施設区分_5.Name = "radio短期老健_施設区分_5"
        Me.radio短期老健_施設区分_5.Size = New System.Drawing.Size(151, 16)
        Me.radio短期老健_施設区分_5.TabIndex = 9
        Me.radio短期老健_施設区分_5.TabStop = True
        Me.radio短期老健_施設区分_5.Tag = "詳細_短期老健_施設区分,varchar,50,5.介護老人保健施設（Ⅱ）"
        Me.radio短期老健_施設区分_5.Text = "5.介護老人保健施設（Ⅱ）"
        Me.radio短期老健_施設区分_5.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_2
        '
        Me.radio短期老健_施設区分_2.AutoSize = True
        Me.radio短期老健_施設区分_2.Location = New System.Drawing.Point(16, 37)
        Me.radio短期老健_施設区分_2.Name = "radio短期老健_施設区分_2"
        Me.radio短期老健_施設区分_2.Size = New System.Drawing.Size(197, 16)
        Me.radio短期老健_施設区分_2.TabIndex = 4
        Me.radio短期老健_施設区分_2.TabStop = True
        Me.radio短期老健_施設区分_2.Tag = "詳細_短期老健_施設区分,varchar,50,2.ユニット型介護老人保健施設"
        Me.radio短期老健_施設区分_2.Text = "2.ユニット型介護老人保健施設（Ⅰ）"
        Me.radio短期老健_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio短期老健_施設区分_1
        '
        Me.radio短期老健_施設区分_1.AutoSize = True
        Me.radio短期老健_施設区分_1.Location = New System.Drawing.Point(16, 20)
        Me.radio短期老健_施設区分_1.Name = "radio短期老健_施設区分_1"
        Me.radio短期老健_施設区分_1.Size = New System.Drawing.Size(151, 16)
        Me.radio短期老健_施設区分_1.TabIndex = 0
        Me.radio短期老健_施設区分_1.TabStop = True
        Me.radio短期老健_施設区分_1.Tag = "詳細_短期老健_施設区分,varchar,50,1.介護老人保健施設"
        Me.radio短期老健_施設区分_1.Text = "1.介護老人保健施設（Ⅰ）"
        Me.radio短期老健_施設区分_1.UseVisualStyleBackColor = True
        '
        'grp28_短期地域特定施設
        '
        Me.grp28_短期地域特定施設.Controls.Add(Me.GroupBox79)
        Me.grp28_短期地域特定施設.Controls.Add(Me.GroupBox80)
        Me.grp28_短期地域特定施設.Controls.Add(Me.GroupBox81)
        Me.grp28_短期地域特定施設.Location = New System.Drawing.Point(3, 10013)
        Me.grp28_短期地域特定施設.Name = "grp28_短期地域特定施設"
        Me.grp28_短期地域特定施設.Size = New System.Drawing.Size(915, 222)
        Me.grp28_短期地域特定施設.TabIndex = 127
        Me.grp28_短期地域特定施設.TabStop = False
        Me.grp28_短期地域特定施設.Text = "28.地域密着型特定施設（短期利用型）"
        '
        'GroupBox79
        '
        Me.GroupBox79.Controls.Add(Me.RadioButton574)
        Me.GroupBox79.Controls.Add(Me.RadioButton575)
        Me.GroupBox79.Controls.Add(Me.RadioButton576)
        Me.GroupBox79.Controls.Add(Me.RadioButton577)
        Me.GroupBox79.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox79.Name = "GroupBox79"
        Me.GroupBox79.Size = New System.Drawing.Size(224, 101)
        Me.GroupBox79.TabIndex = 41
        Me.GroupBox79.TabStop = False
        Me.GroupBox79.Text = "施設等の区分"
        '
        'RadioButton574
        '
        Me.RadioButton574.AutoSize = True
        Me.RadioButton574.Location = New System.Drawing.Point(15, 77)
        Me.RadioButton574.Name = "RadioButton574"
        Me.RadioButton574.Size = New System.Drawing.Size(165, 16)
        Me.RadioButton574.TabIndex = 6
        Me.RadioButton574.TabStop = True
        Me.RadioButton574.Tag = "詳細_短期地域密着型特定施設_施設区分,varchar,50,6.サテライト型軽費老人ホーム"
        Me.RadioButton574.Text = "6.サテライト型軽費老人ホーム"
        Me.RadioButton574.UseVisualStyleBackColor = True
        '
        'RadioButton575
        '
        Me.RadioButton575.AutoSize = True
        Me.RadioButton575.Location = New System.Drawing.Point(15, 57)
        Me.RadioButton575.Name = "RadioButton575"
        Me.RadioButton575.Size = New System.Drawing.Size(165, 16)
        Me.RadioButton575.TabIndex = 5
        Me.RadioButton575.TabStop = True
        Me.RadioButton575.Tag = "詳細_短期地域密着型特定施設_施設区分,varchar,50,5.サテライト型有料老人ホーム"
        Me.RadioButton575.Text = "5.サテライト型有料老人ホーム"
        Me.RadioButton575.UseVisualStyleBackColor = True
        '
        'RadioButton576
        '
        Me.RadioButton576.AutoSize = True
        Me.RadioButton576.Location = New System.Drawing.Point(15, 17)
        Me.RadioButton576.Name = "RadioButton576"
        Me.RadioButton576.Size = New System.Drawing.Size(109, 16)
        Me.RadioButton576.TabIndex = 4
        Me.RadioButton576.TabStop = True
        Me.RadioButton576.Tag = "詳細_短期地域密着型特定施設_施設区分,varchar,50,1.有料老人ホーム"
        Me.RadioButton576.Text = "1.有料老人ホーム"
        Me.RadioButton576.UseVisualStyleBackColor = True
        '
        'RadioButton577
        '
        Me.RadioButton577.AutoSize = True
        Me.RadioButton577.Location = New System.Drawing.Point(15, 37)
        Me.RadioButton577.Name = "RadioButton577"
        Me.RadioButton577.Size = New System.Drawing.Size(109, 16)
        Me.RadioButton577.TabIndex = 0
        Me.RadioButton577.TabStop = True
        Me.RadioButton577.Tag = "詳細_短期地域密着型特定施設_施設区分,varchar,50,2.軽費老人ホーム"
        Me.RadioButton577.Text = "2.軽費老人ホーム"
        Me.RadioButton577.UseVisualStyleBackColor = True
        '
        'GroupBox80
        '
        Me.GroupBox80.Controls.Add(Me.Label25)
        Me.GroupBox80.Controls.Add(Me.Label49)
        Me.GroupBox80.Controls.Add(Me.TextBox28)
        Me.GroupBox80.Controls.Add(Me.Label325)
        Me.GroupBox80.Controls.Add(Me.ComboBox18)
        Me.GroupBox80.Controls.Add(Me.Label364)
        Me.GroupBox80.Location = New System.Drawing.Point(5, 130)
        Me.GroupBox80.Name = "GroupBox80"
        Me.GroupBox80.Size = New System.Drawing.Size(253, 79)
        Me.GroupBox80.TabIndex = 24
        Me.GroupBox80.TabStop = False
        Me.GroupBox80.Text = "割引率・適用条件"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(20, 55)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 12)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "（コメント）"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(111, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(11, 12)
        Me.Label49.TabIndex = 16
        Me.Label49.Text = "%"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(75, 15)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(33, 19)
        Me.TextBox28.TabIndex = 15
        Me.TextBox28.Tag = "種類28_割引_短期地域密着型特定施設,varchar,10"
        Me.TextBox28.Text = "12.34"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label325
        '
        Me.Label325.AutoSize = True
        Me.Label325.Location = New System.Drawing.Point(16, 20)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(41, 12)
        Me.Label325.TabIndex = 13
        Me.Label325.Text = "割引率"
        '
        'ComboBox18
        '
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox18.TabIndex = 12
        Me.ComboBox18.Tag = "種類28_コメント_短期地域密着型特定施設,varchar,100"
        Me.ComboBox18.Text = "1.なし"
        '
        'Label364
        '
        Me.Label364.AutoSize = True
        Me.Label364.Location = New System.Drawing.Point(16, 40)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(53, 12)
        Me.Label364.TabIndex = 11
        Me.Label364.Text = "適用条件"
        '
        'GroupBox81
        '
        Me.GroupBox81.Controls.Add(Me.Panel439)
        Me.GroupBox81.Controls.Add(Me.Label693)
        Me.GroupBox81.Controls.Add(Me.Panel392)
        Me.GroupBox81.Controls.Add(Me.Label647)
        Me.GroupBox81.Controls.Add(Me.Panel290)
        Me.GroupBox81.Controls.Add(Me.Label439)
        Me.GroupBox81.Controls.Add(Me.Panel20)
        Me.GroupBox81.Controls.Add(Me.Label365)
        Me.GroupBox81.Controls.Add(Me.Panel27)
        Me.GroupBox81.Controls.Add(Me.Label366)
        Me.GroupBox81.Controls.Add(Me.Panel230)
        Me.GroupBox81.Controls.Add(Me.Label367)
        Me.GroupBox81.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox81.Name = "GroupBox81"
        Me.GroupBox81.Size = New System.Drawing.Size(634, 165)
        Me.GroupBox81.TabIndex = 21
        Me.GroupBox81.TabStop = False
        Me.GroupBox81.Text = "その他該当する体制等"
        '
        'Panel439
        '
        Me.Panel439.Controls.Add(Me.RadioButton1106)
        Me.Panel439.Controls.Add(Me.RadioButton1107)
        Me.Panel439.Controls.Add(Me.RadioButton1108)
        Me.Panel439.Location = New System.Drawing.Point(179, 120)
        Me.Panel439.Name = "Panel439"
        Me.Panel439.Size = New System.Drawing.Size(297, 20)
        Me.Panel439.TabIndex = 183
        '
        'RadioButton1106
        '
        Me.RadioButton1106.AutoSize = True
        Me.RadioButton1106.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1106.Name = "RadioButton1106"
        Me.RadioButton1106.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1106.TabIndex = 10
        Me.RadioButton1106.TabStop = True
        Me.RadioButton1106.Tag = "詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1106.Text = "2.加算Ⅰ"
        Me.RadioButton1106.UseVisualStyleBackColor = True
        '
        'RadioButton1107
        '
        Me.RadioButton1107.AutoSize = True
        Me.RadioButton1107.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1107.Name = "RadioButton1107"
        Me.RadioButton1107.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1107.TabIndex = 11
        Me.RadioButton1107.TabStop = True
        Me.RadioButton1107.Tag = "詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1107.Text = "3.加算Ⅱ"
        Me.RadioButton1107.UseVisualStyleBackColor = True
        '
        'RadioButton1108
        '
        Me.RadioButton1108.AutoSize = True
        Me.RadioButton1108.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1108.Name = "RadioButton1108"
        Me.RadioButton1108.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1108.TabIndex = 5
        Me.RadioButton1108.TabStop = True
        Me.RadioButton1108.Tag = "詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1108.Text = "1.なし"
        Me.RadioButton1108.UseVisualStyleBackColor = True
        '
        'Label693
        '
        Me.Label693.AutoSize = True
        Me.Label693.Location = New System.Drawing.Point(15, 120)
        Me.Label693.Name = "Label693"
        Me.Label693.Size = New System.Drawing.Size(161, 24)
        Me.Label693.TabIndex = 182
        Me.Label693.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel392
        '
        Me.Panel392.Controls.Add(Me.RadioButton1030)
        Me.Panel392.Controls.Add(Me.RadioButton1031)
        Me.Panel392.Location = New System.Drawing.Point(179, 55)
        Me.Panel392.Name = "Panel392"
        Me.Panel392.Size = New System.Drawing.Size(297, 20)
        Me.Panel392.TabIndex = 101
        '
        'RadioButton1030
        '
        Me.RadioButton1030.AutoSize = True
        Me.RadioButton1030.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1030.Name = "RadioButton1030"
        Me.RadioButton1030.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1030.TabIndex = 1
        Me.RadioButton1030.TabStop = True
        Me.RadioButton1030.Tag = "詳細_短期地域密着型特定施設_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton1030.Text = "2.あり"
        Me.RadioButton1030.UseVisualStyleBackColor = True
        '
        'RadioButton1031
        '
        Me.RadioButton1031.AutoSize = True
        Me.RadioButton1031.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1031.Name = "RadioButton1031"
        Me.RadioButton1031.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1031.TabIndex = 0
        Me.RadioButton1031.TabStop = True
        Me.RadioButton1031.Tag = "詳細_短期地域密着型特定施設_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton1031.Text = "1.なし"
        Me.RadioButton1031.UseVisualStyleBackColor = True
        '
        'Label647
        '
        Me.Label647.AutoSize = True
        Me.Label647.Location = New System.Drawing.Point(15, 60)
        Me.Label647.Name = "Label647"
        Me.Label647.Size = New System.Drawing.Size(161, 12)
        Me.Label647.TabIndex = 100
        Me.Label647.Text = "若年性認知症入居者受入加算"
        '
        'Panel290
        '
        Me.Panel290.Controls.Add(Me.RadioButton771)
        Me.Panel290.Controls.Add(Me.RadioButton763)
        Me.Panel290.Controls.Add(Me.RadioButton767)
        Me.Panel290.Controls.Add(Me.RadioButton768)
        Me.Panel290.Controls.Add(Me.RadioButton769)
        Me.Panel290.Location = New System.Drawing.Point(179, 75)
        Me.Panel290.Name = "Panel290"
        Me.Panel290.Size = New System.Drawing.Size(438, 20)
        Me.Panel290.TabIndex = 99
        '
        'RadioButton771
        '
        Me.RadioButton771.AutoSize = True
        Me.RadioButton771.Location = New System.Drawing.Point(363, 3)
        Me.RadioButton771.Name = "RadioButton771"
        Me.RadioButton771.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton771.TabIndex = 9
        Me.RadioButton771.TabStop = True
        Me.RadioButton771.Tag = "詳細_短期地域密着型特定施設_サービス提供体制強化加算,varchar,10,5.加算Ⅲ"
        Me.RadioButton771.Text = "5.加算Ⅲ"
        Me.RadioButton771.UseVisualStyleBackColor = True
        '
        'RadioButton763
        '
        Me.RadioButton763.AutoSize = True
        Me.RadioButton763.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton763.Name = "RadioButton763"
        Me.RadioButton763.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton763.TabIndex = 8
        Me.RadioButton763.TabStop = True
        Me.RadioButton763.Tag = "詳細_短期地域密着型特定施設_サービス提供体制強化加算,varchar,10,4.加算Ⅱ"
        Me.RadioButton763.Text = "4.加算Ⅱ"
        Me.RadioButton763.UseVisualStyleBackColor = True
        '
        'RadioButton767
        '
        Me.RadioButton767.AutoSize = True
        Me.RadioButton767.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton767.Name = "RadioButton767"
        Me.RadioButton767.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton767.TabIndex = 7
        Me.RadioButton767.TabStop = True
        Me.RadioButton767.Tag = "詳細_短期地域密着型特定施設_サービス提供体制強化加算,varchar,10,3.加算Ⅰロ"
        Me.RadioButton767.Text = "3.加算Ⅰロ"
        Me.RadioButton767.UseVisualStyleBackColor = True
        '
        'RadioButton768
        '
        Me.RadioButton768.AutoSize = True
        Me.RadioButton768.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton768.Name = "RadioButton768"
        Me.RadioButton768.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton768.TabIndex = 6
        Me.RadioButton768.TabStop = True
        Me.RadioButton768.Tag = "詳細_短期地域密着型特定施設_サービス提供体制強化加算,varchar,10,2.加算Ⅰイ"
        Me.RadioButton768.Text = "2.加算Ⅰイ"
        Me.RadioButton768.UseVisualStyleBackColor = True
        '
        'RadioButton769
        '
        Me.RadioButton769.AutoSize = True
        Me.RadioButton769.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton769.Name = "RadioButton769"
        Me.RadioButton769.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton769.TabIndex = 5
        Me.RadioButton769.TabStop = True
        Me.RadioButton769.Tag = "詳細_短期地域密着型特定施設_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton769.Text = "1.なし"
        Me.RadioButton769.UseVisualStyleBackColor = True
        '
        'Label439
        '
        Me.Label439.AutoSize = True
        Me.Label439.Location = New System.Drawing.Point(15, 80)
        Me.Label439.Name = "Label439"
        Me.Label439.Size = New System.Drawing.Size(138, 12)
        Me.Label439.TabIndex = 98
        Me.Label439.Text = "サービス提供体制強化加算"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.RadioButton861)
        Me.Panel20.Controls.Add(Me.RadioButton770)
        Me.Panel20.Controls.Add(Me.RadioButton578)
        Me.Panel20.Controls.Add(Me.RadioButton579)
        Me.Panel20.Controls.Add(Me.RadioButton580)
        Me.Panel20.Controls.Add(Me.RadioButton581)
        Me.Panel20.Location = New System.Drawing.Point(179, 95)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(438, 20)
        Me.Panel20.TabIndex = 95
        '
        'RadioButton861
        '
        Me.RadioButton861.AutoSize = True
        Me.RadioButton861.Location = New System.Drawing.Point(59, 3)
        Me.RadioButton861.Name = "RadioButton861"
        Me.RadioButton861.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton861.TabIndex = 10
        Me.RadioButton861.TabStop = True
        Me.RadioButton861.Tag = "詳細_短期地域密着型特定施設_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton861.Text = "6.加算Ⅰ"
        Me.RadioButton861.UseVisualStyleBackColor = True
        '
        'RadioButton770
        '
        Me.RadioButton770.AutoSize = True
        Me.RadioButton770.Location = New System.Drawing.Point(132, 3)
        Me.RadioButton770.Name = "RadioButton770"
        Me.RadioButton770.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton770.TabIndex = 9
        Me.RadioButton770.TabStop = True
        Me.RadioButton770.Tag = "詳細_短期地域密着型特定施設_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton770.Text = "5.加算Ⅱ"
        Me.RadioButton770.UseVisualStyleBackColor = True
        '
        'RadioButton578
        '
        Me.RadioButton578.AutoSize = True
        Me.RadioButton578.Location = New System.Drawing.Point(363, 3)
        Me.RadioButton578.Name = "RadioButton578"
        Me.RadioButton578.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton578.TabIndex = 8
        Me.RadioButton578.TabStop = True
        Me.RadioButton578.Tag = "詳細_短期地域密着型特定施設_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton578.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton578.UseVisualStyleBackColor = True
        '
        'RadioButton579
        '
        Me.RadioButton579.AutoSize = True
        Me.RadioButton579.Location = New System.Drawing.Point(286, 3)
        Me.RadioButton579.Name = "RadioButton579"
        Me.RadioButton579.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton579.TabIndex = 7
        Me.RadioButton579.TabStop = True
        Me.RadioButton579.Tag = "詳細_短期地域密着型特定施設_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton579.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton579.UseVisualStyleBackColor = True
        '
        'RadioButton580
        '
        Me.RadioButton580.AutoSize = True
        Me.RadioButton580.Location = New System.Drawing.Point(209, 3)
        Me.RadioButton580.Name = "RadioButton580"
        Me.RadioButton580.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton580.TabIndex = 6
        Me.RadioButton580.TabStop = True
        Me.RadioButton580.Tag = "詳細_短期地域密着型特定施設_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton580.Text = "2.加算Ⅲ"
        Me.RadioButton580.UseVisualStyleBackColor = True
        '
        'RadioButton581
        '
        Me.RadioButton581.AutoSize = True
        Me.RadioButton581.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton581.Name = "RadioButton581"
        Me.RadioButton581.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton581.TabIndex = 5
        Me.RadioButton581.TabStop = True
        Me.RadioButton581.Tag = "詳細_短期地域密着型特定施設_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton581.Text = "1.なし"
        Me.RadioButton581.UseVisualStyleBackColor = True
        '
        'Label365
        '
        Me.Label365.AutoSize = True
        Me.Label365.Location = New System.Drawing.Point(15, 100)
        Me.Label365.Name = "Label365"
        Me.Label365.Size = New System.Drawing.Size(125, 12)
        Me.Label365.TabIndex = 94
        Me.Label365.Text = "介護職員処遇改善加算"
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.RadioButton582)
        Me.Panel27.Controls.Add(Me.RadioButton587)
        Me.Panel27.Controls.Add(Me.RadioButton588)
        Me.Panel27.Location = New System.Drawing.Point(179, 15)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(297, 20)
        Me.Panel27.TabIndex = 52
        '
        'RadioButton582
        '
        Me.RadioButton582.AutoSize = True
        Me.RadioButton582.Location = New System.Drawing.Point(182, 3)
        Me.RadioButton582.Name = "RadioButton582"
        Me.RadioButton582.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton582.TabIndex = 2
        Me.RadioButton582.TabStop = True
        Me.RadioButton582.Tag = "詳細_短期地域密着型特定施設_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton582.Text = "3.介護職員"
        Me.RadioButton582.UseVisualStyleBackColor = True
        '
        'RadioButton587
        '
        Me.RadioButton587.AutoSize = True
        Me.RadioButton587.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton587.Name = "RadioButton587"
        Me.RadioButton587.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton587.TabIndex = 1
        Me.RadioButton587.TabStop = True
        Me.RadioButton587.Tag = "詳細_短期地域密着型特定施設_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton587.Text = "2.看護職員"
        Me.RadioButton587.UseVisualStyleBackColor = True
        '
        'RadioButton588
        '
        Me.RadioButton588.AutoSize = True
        Me.RadioButton588.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton588.Name = "RadioButton588"
        Me.RadioButton588.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton588.TabIndex = 0
        Me.RadioButton588.Tag = "詳細_短期地域密着型特定施設_職員欠員,varchar,50,1.なし"
        Me.RadioButton588.Text = "1.なし"
        Me.RadioButton588.UseVisualStyleBackColor = True
        '
        'Label366
        '
        Me.Label366.AutoSize = True
        Me.Label366.Location = New System.Drawing.Point(15, 20)
        Me.Label366.Name = "Label366"
        Me.Label366.Size = New System.Drawing.Size(148, 12)
        Me.Label366.TabIndex = 17
        Me.Label366.Text = "職員の欠員による減算の状況"
        '
        'Panel230
        '
        Me.Panel230.Controls.Add(Me.RadioButton592)
        Me.Panel230.Controls.Add(Me.RadioButton593)
        Me.Panel230.Location = New System.Drawing.Point(179, 35)
        Me.Panel230.Name = "Panel230"
        Me.Panel230.Size = New System.Drawing.Size(297, 20)
        Me.Panel230.TabIndex = 16
        '
        'RadioButton592
        '
        Me.RadioButton592.AutoSize = True
        Me.RadioButton592.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton592.Name = "RadioButton592"
        Me.RadioButton592.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton592.TabIndex = 1
        Me.RadioButton592.TabStop = True
        Me.RadioButton592.Tag = "詳細_短期地域密着型特定施設_夜間看護体制,varchar,50,2.対応可"
        Me.RadioButton592.Text = "2.対応可"
        Me.RadioButton592.UseVisualStyleBackColor = True
        '
        'RadioButton593
        '
        Me.RadioButton593.AutoSize = True
        Me.RadioButton593.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton593.Name = "RadioButton593"
        Me.RadioButton593.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton593.TabIndex = 0
        Me.RadioButton593.TabStop = True
    End Sub

End Class
