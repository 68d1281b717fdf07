Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'Label368
        '
        Me.Label368.Location = New System.Drawing.Point(16, 20)
        Me.Label368.Name = "Label368"
        Me.Label368.Size = New System.Drawing.Size(148, 12)
        Me.Label368.TabIndex = 17
        Me.Label368.Text = "職員の欠員による減算の状況"
        '
        'Panel235
        '
        Me.Panel235.Controls.Add(Me.RadioButton585)
        Me.Panel235.Controls.Add(Me.RadioButton586)
        Me.Panel235.Location = New System.Drawing.Point(179, 35)
        Me.Panel235.Name = "Panel235"
        Me.Panel235.Size = New System.Drawing.Size(297, 20)
        Me.Panel235.TabIndex = 16
        '
        'RadioButton585
        '
        Me.RadioButton585.AutoSize = True
        Me.RadioButton585.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton585.Name = "RadioButton585"
        Me.RadioButton585.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton585.TabIndex = 1
        Me.RadioButton585.TabStop = True
        Me.RadioButton585.Tag = "詳細_短期特定施設_夜間看護体制,varchar,50,2.対応可"
        Me.RadioButton585.Text = "2.対応可"
        Me.RadioButton585.UseVisualStyleBackColor = True
        '
        'RadioButton586
        '
        Me.RadioButton586.AutoSize = True
        Me.RadioButton586.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton586.Name = "RadioButton586"
        Me.RadioButton586.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton586.TabIndex = 0
        Me.RadioButton586.TabStop = True
        Me.RadioButton586.Tag = "詳細_短期特定施設_夜間看護体制,varchar,50,1.対応不可"
        Me.RadioButton586.Text = "1.対応不可"
        Me.RadioButton586.UseVisualStyleBackColor = True
        '
        'Label369
        '
        Me.Label369.AutoSize = True
        Me.Label369.Location = New System.Drawing.Point(16, 40)
        Me.Label369.Name = "Label369"
        Me.Label369.Size = New System.Drawing.Size(77, 12)
        Me.Label369.TabIndex = 8
        Me.Label369.Text = "夜間看護体制"
        '
        'grp79_短期看護小規模
        '
        Me.grp79_短期看護小規模.Controls.Add(Me.GroupBox98)
        Me.grp79_短期看護小規模.Controls.Add(Me.GroupBox100)
        Me.grp79_短期看護小規模.Location = New System.Drawing.Point(3, 12464)
        Me.grp79_短期看護小規模.Name = "grp79_短期看護小規模"
        Me.grp79_短期看護小規模.Size = New System.Drawing.Size(915, 162)
        Me.grp79_短期看護小規模.TabIndex = 130
        Me.grp79_短期看護小規模.TabStop = False
        Me.grp79_短期看護小規模.Text = "79.看護小規模多機能型居宅介護(短期利用)"
        '
        'GroupBox98
        '
        Me.GroupBox98.Controls.Add(Me.Panel449)
        Me.GroupBox98.Controls.Add(Me.Label713)
        Me.GroupBox98.Controls.Add(Me.Panel78)
        Me.GroupBox98.Controls.Add(Me.Label240)
        Me.GroupBox98.Controls.Add(Me.Panel177)
        Me.GroupBox98.Controls.Add(Me.Label272)
        Me.GroupBox98.Controls.Add(Me.Panel197)
        Me.GroupBox98.Controls.Add(Me.Label327)
        Me.GroupBox98.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox98.Name = "GroupBox98"
        Me.GroupBox98.Size = New System.Drawing.Size(634, 130)
        Me.GroupBox98.TabIndex = 21
        Me.GroupBox98.TabStop = False
        Me.GroupBox98.Text = "その他該当する体制等"
        '
        'Panel449
        '
        Me.Panel449.Controls.Add(Me.RadioButton1136)
        Me.Panel449.Controls.Add(Me.RadioButton1137)
        Me.Panel449.Controls.Add(Me.RadioButton1138)
        Me.Panel449.Location = New System.Drawing.Point(179, 79)
        Me.Panel449.Name = "Panel449"
        Me.Panel449.Size = New System.Drawing.Size(297, 20)
        Me.Panel449.TabIndex = 213
        '
        'RadioButton1136
        '
        Me.RadioButton1136.AutoSize = True
        Me.RadioButton1136.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton1136.Name = "RadioButton1136"
        Me.RadioButton1136.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1136.TabIndex = 10
        Me.RadioButton1136.TabStop = True
        Me.RadioButton1136.Tag = "詳細_短期看護小規模_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1136.Text = "2.加算Ⅰ"
        Me.RadioButton1136.UseVisualStyleBackColor = True
        '
        'RadioButton1137
        '
        Me.RadioButton1137.AutoSize = True
        Me.RadioButton1137.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1137.Name = "RadioButton1137"
        Me.RadioButton1137.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1137.TabIndex = 11
        Me.RadioButton1137.TabStop = True
        Me.RadioButton1137.Tag = "詳細_短期看護小規模_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1137.Text = "3.加算Ⅱ"
        Me.RadioButton1137.UseVisualStyleBackColor = True
        '
        'RadioButton1138
        '
        Me.RadioButton1138.AutoSize = True
        Me.RadioButton1138.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1138.Name = "RadioButton1138"
        Me.RadioButton1138.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1138.TabIndex = 5
        Me.RadioButton1138.TabStop = True
        Me.RadioButton1138.Tag = "詳細_短期看護小規模_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1138.Text = "1.なし"
        Me.RadioButton1138.UseVisualStyleBackColor = True
        '
        'Label713
        '
        Me.Label713.AutoSize = True
        Me.Label713.Location = New System.Drawing.Point(15, 79)
        Me.Label713.Name = "Label713"
        Me.Label713.Size = New System.Drawing.Size(161, 24)
        Me.Label713.TabIndex = 212
        Me.Label713.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel78
        '
        Me.Panel78.Controls.Add(Me.RadioButton257)
        Me.Panel78.Controls.Add(Me.RadioButton258)
        Me.Panel78.Controls.Add(Me.RadioButton407)
        Me.Panel78.Location = New System.Drawing.Point(179, 15)
        Me.Panel78.Name = "Panel78"
        Me.Panel78.Size = New System.Drawing.Size(297, 20)
        Me.Panel78.TabIndex = 101
        '
        'RadioButton257
        '
        Me.RadioButton257.AutoSize = True
        Me.RadioButton257.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton257.Name = "RadioButton257"
        Me.RadioButton257.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton257.TabIndex = 2
        Me.RadioButton257.TabStop = True
        Me.RadioButton257.Tag = "詳細_短期看護小規模_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton257.Text = "3.介護職員"
        Me.RadioButton257.UseVisualStyleBackColor = True
        '
        'RadioButton258
        '
        Me.RadioButton258.AutoSize = True
        Me.RadioButton258.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton258.Name = "RadioButton258"
        Me.RadioButton258.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton258.TabIndex = 1
        Me.RadioButton258.TabStop = True
        Me.RadioButton258.Tag = "詳細_短期看護小規模_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton258.Text = "2.看護職員"
        Me.RadioButton258.UseVisualStyleBackColor = True
        '
        'RadioButton407
        '
        Me.RadioButton407.AutoSize = True
        Me.RadioButton407.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton407.Name = "RadioButton407"
        Me.RadioButton407.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton407.TabIndex = 0
        Me.RadioButton407.TabStop = True
        Me.RadioButton407.Tag = "詳細_短期看護小規模_職員欠員,varchar,50,1.なし"
        Me.RadioButton407.Text = "1.なし"
        Me.RadioButton407.UseVisualStyleBackColor = True
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(15, 20)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(148, 12)
        Me.Label240.TabIndex = 100
        Me.Label240.Text = "職員の欠員による減算の状況"
        '
        'Panel177
        '
        Me.Panel177.Controls.Add(Me.RadioButton871)
        Me.Panel177.Controls.Add(Me.RadioButton462)
        Me.Panel177.Controls.Add(Me.RadioButton463)
        Me.Panel177.Controls.Add(Me.RadioButton464)
        Me.Panel177.Controls.Add(Me.RadioButton465)
        Me.Panel177.Controls.Add(Me.RadioButton466)
        Me.Panel177.Location = New System.Drawing.Point(179, 54)
        Me.Panel177.Name = "Panel177"
        Me.Panel177.Size = New System.Drawing.Size(435, 20)
        Me.Panel177.TabIndex = 93
        '
        'RadioButton871
        '
        Me.RadioButton871.AutoSize = True
        Me.RadioButton871.Location = New System.Drawing.Point(57, 3)
        Me.RadioButton871.Name = "RadioButton871"
        Me.RadioButton871.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton871.TabIndex = 10
        Me.RadioButton871.TabStop = True
        Me.RadioButton871.Tag = "詳細_短期看護小規模_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton871.Text = "6.加算Ⅰ"
        Me.RadioButton871.UseVisualStyleBackColor = True
        '
        'RadioButton462
        '
        Me.RadioButton462.AutoSize = True
        Me.RadioButton462.Location = New System.Drawing.Point(132, 3)
        Me.RadioButton462.Name = "RadioButton462"
        Me.RadioButton462.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton462.TabIndex = 9
        Me.RadioButton462.TabStop = True
        Me.RadioButton462.Tag = "詳細_短期看護小規模_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton462.Text = "5.加算Ⅱ"
        Me.RadioButton462.UseVisualStyleBackColor = True
        '
        'RadioButton463
        '
        Me.RadioButton463.AutoSize = True
        Me.RadioButton463.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton463.Name = "RadioButton463"
        Me.RadioButton463.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton463.TabIndex = 8
        Me.RadioButton463.TabStop = True
        Me.RadioButton463.Tag = "詳細_短期看護小規模_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton463.Text = "4.加算Ⅴ"
        Me.RadioButton463.UseVisualStyleBackColor = True
        '
        'RadioButton464
        '
        Me.RadioButton464.AutoSize = True
        Me.RadioButton464.Location = New System.Drawing.Point(290, 3)
        Me.RadioButton464.Name = "RadioButton464"
        Me.RadioButton464.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton464.TabIndex = 7
        Me.RadioButton464.TabStop = True
        Me.RadioButton464.Tag = "詳細_短期看護小規模_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton464.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton464.UseVisualStyleBackColor = True
        '
        'RadioButton465
        '
        Me.RadioButton465.AutoSize = True
        Me.RadioButton465.Location = New System.Drawing.Point(211, 3)
        Me.RadioButton465.Name = "RadioButton465"
        Me.RadioButton465.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton465.TabIndex = 6
        Me.RadioButton465.TabStop = True
        Me.RadioButton465.Tag = "詳細_短期看護小規模_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton465.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton465.UseVisualStyleBackColor = True
        '
        'RadioButton466
        '
        Me.RadioButton466.AutoSize = True
        Me.RadioButton466.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton466.Name = "RadioButton466"
        Me.RadioButton466.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton466.TabIndex = 5
        Me.RadioButton466.TabStop = True
        Me.RadioButton466.Tag = "詳細_短期看護小規模_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton466.Text = "1.なし"
        Me.RadioButton466.UseVisualStyleBackColor = True
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(15, 60)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(125, 12)
        Me.Label272.TabIndex = 92
        Me.Label272.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel197
        '
        Me.Panel197.Controls.Add(Me.RadioButton519)
        Me.Panel197.Controls.Add(Me.RadioButton524)
        Me.Panel197.Controls.Add(Me.RadioButton525)
        Me.Panel197.Controls.Add(Me.RadioButton526)
        Me.Panel197.Controls.Add(Me.RadioButton527)
        Me.Panel197.Location = New System.Drawing.Point(179, 35)
        Me.Panel197.Name = "Panel197"
        Me.Panel197.Size = New System.Drawing.Size(436, 20)
        Me.Panel197.TabIndex = 89
        '
        'RadioButton519
        '
        Me.RadioButton519.AutoSize = True
        Me.RadioButton519.Location = New System.Drawing.Point(73, 2)
        Me.RadioButton519.Name = "RadioButton519"
        Me.RadioButton519.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton519.TabIndex = 4
        Me.RadioButton519.TabStop = True
        Me.RadioButton519.Tag = "詳細_短期看護小規模_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton519.Text = "5.加算Ⅰイ"
        Me.RadioButton519.UseVisualStyleBackColor = True
        '
        'RadioButton524
        '
        Me.RadioButton524.AutoSize = True
        Me.RadioButton524.Location = New System.Drawing.Point(362, 2)
        Me.RadioButton524.Name = "RadioButton524"
        Me.RadioButton524.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton524.TabIndex = 3
        Me.RadioButton524.TabStop = True
        Me.RadioButton524.Tag = "詳細_短期看護小規模_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton524.Text = "4.加算Ⅲ"
        Me.RadioButton524.UseVisualStyleBackColor = True
        '
        'RadioButton525
        '
        Me.RadioButton525.AutoSize = True
        Me.RadioButton525.Location = New System.Drawing.Point(277, 2)
        Me.RadioButton525.Name = "RadioButton525"
        Me.RadioButton525.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton525.TabIndex = 2
        Me.RadioButton525.TabStop = True
        Me.RadioButton525.Tag = "詳細_短期看護小規模_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton525.Text = "3.加算Ⅱ"
        Me.RadioButton525.UseVisualStyleBackColor = True
        '
        'RadioButton526
        '
        Me.RadioButton526.AutoSize = True
        Me.RadioButton526.Location = New System.Drawing.Point(175, 2)
        Me.RadioButton526.Name = "RadioButton526"
        Me.RadioButton526.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton526.TabIndex = 1
        Me.RadioButton526.TabStop = True
        Me.RadioButton526.Tag = "詳細_短期看護小規模_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton526.Text = "2.加算Ⅰロ"
        Me.RadioButton526.UseVisualStyleBackColor = True
        '
        'RadioButton527
        '
        Me.RadioButton527.AutoSize = True
        Me.RadioButton527.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton527.Name = "RadioButton527"
        Me.RadioButton527.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton527.TabIndex = 0
        Me.RadioButton527.TabStop = True
        Me.RadioButton527.Tag = "詳細_短期看護小規模_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton527.Text = "1.なし"
        Me.RadioButton527.UseVisualStyleBackColor = True
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.Location = New System.Drawing.Point(15, 40)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(138, 12)
        Me.Label327.TabIndex = 88
        Me.Label327.Text = "サービス提供体制強化加算"
        '
        'GroupBox100
        '
        Me.GroupBox100.Controls.Add(Me.Label347)
        Me.GroupBox100.Controls.Add(Me.Label348)
        Me.GroupBox100.Controls.Add(Me.TextBox31)
        Me.GroupBox100.Controls.Add(Me.Label352)
        Me.GroupBox100.Controls.Add(Me.ComboBox32)
        Me.GroupBox100.Controls.Add(Me.Label356)
        Me.GroupBox100.Location = New System.Drawing.Point(10, 282)
        Me.GroupBox100.Name = "GroupBox100"
        Me.GroupBox100.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox100.TabIndex = 25
        Me.GroupBox100.TabStop = False
        Me.GroupBox100.Text = "割引率・適用条件"
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(20, 55)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(50, 12)
        Me.Label347.TabIndex = 17
        Me.Label347.Text = "（コメント）"
        '
        'Label348
        '
        Me.Label348.AutoSize = True
        Me.Label348.Location = New System.Drawing.Point(111, 20)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(11, 12)
        Me.Label348.TabIndex = 16
        Me.Label348.Text = "%"
        '
        'TextBox31
        '
        Me.TextBox31.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox31.Location = New System.Drawing.Point(75, 15)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(33, 19)
        Me.TextBox31.TabIndex = 15
        Me.TextBox31.Tag = ""
        Me.TextBox31.Text = "12.34"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label352
        '
        Me.Label352.AutoSize = True
        Me.Label352.Location = New System.Drawing.Point(16, 20)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(41, 12)
        Me.Label352.TabIndex = 13
        Me.Label352.Text = "割引率"
        '
        'ComboBox32
        '
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox32.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox32.TabIndex = 12
        Me.ComboBox32.Tag = "種類77_コメント_複合型サービス,varchar,100"
        Me.ComboBox32.Text = "1.なし"
        '
        'Label356
        '
        Me.Label356.AutoSize = True
        Me.Label356.Location = New System.Drawing.Point(16, 40)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(53, 12)
        Me.Label356.TabIndex = 11
        Me.Label356.Text = "適用条件"
        '
        'grp67_予防福祉用具
        '
        Me.grp67_予防福祉用具.Controls.Add(Me.GroupBox24)
        Me.grp67_予防福祉用具.Location = New System.Drawing.Point(3, 7073)
        Me.grp67_予防福祉用具.Name = "grp67_予防福祉用具"
        Me.grp67_予防福祉用具.Size = New System.Drawing.Size(915, 106)
        Me.grp67_予防福祉用具.TabIndex = 99
        Me.grp67_予防福祉用具.TabStop = False
        Me.grp67_予防福祉用具.Text = "67.介護予防福祉用具貸与"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Panel158)
        Me.GroupBox24.Controls.Add(Me.Label253)
        Me.GroupBox24.Controls.Add(Me.Panel159)
        Me.GroupBox24.Controls.Add(Me.Label254)
        Me.GroupBox24.Controls.Add(Me.Panel45)
        Me.GroupBox24.Controls.Add(Me.Label52)
        Me.GroupBox24.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(634, 81)
        Me.GroupBox24.TabIndex = 21
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "その他該当する体制等"
        '
        'Panel158
        '
        Me.Panel158.Controls.Add(Me.RadioButton358)
        Me.Panel158.Controls.Add(Me.RadioButton359)
        Me.Panel158.Location = New System.Drawing.Point(167, 56)
        Me.Panel158.Name = "Panel158"
        Me.Panel158.Size = New System.Drawing.Size(297, 20)
        Me.Panel158.TabIndex = 24
        '
        'RadioButton358
        '
        Me.RadioButton358.AutoSize = True
        Me.RadioButton358.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton358.Name = "RadioButton358"
        Me.RadioButton358.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton358.TabIndex = 1
        Me.RadioButton358.TabStop = True
        Me.RadioButton358.Tag = "詳細_介護予防福祉用具_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton358.Text = "2.該当"
        Me.RadioButton358.UseVisualStyleBackColor = True
        '
        'RadioButton359
        '
        Me.RadioButton359.AutoSize = True
        Me.RadioButton359.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton359.Name = "RadioButton359"
        Me.RadioButton359.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton359.TabIndex = 0
        Me.RadioButton359.TabStop = True
        Me.RadioButton359.Tag = "詳細_介護予防福祉用具_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton359.Text = "1.非該当"
        Me.RadioButton359.UseVisualStyleBackColor = True
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(16, 61)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(121, 12)
        Me.Label253.TabIndex = 23
        Me.Label253.Text = "中山間地域加算(規模)"
        '
        'Panel159
        '
        Me.Panel159.Controls.Add(Me.RadioButton360)
        Me.Panel159.Controls.Add(Me.RadioButton361)
        Me.Panel159.Location = New System.Drawing.Point(167, 36)
        Me.Panel159.Name = "Panel159"
        Me.Panel159.Size = New System.Drawing.Size(297, 20)
        Me.Panel159.TabIndex = 22
        '
        'RadioButton360
        '
        Me.RadioButton360.AutoSize = True
        Me.RadioButton360.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton360.Name = "RadioButton360"
        Me.RadioButton360.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton360.TabIndex = 1
        Me.RadioButton360.TabStop = True
        Me.RadioButton360.Tag = "詳細_介護予防福祉用具_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton360.Text = "2.該当"
        Me.RadioButton360.UseVisualStyleBackColor = True
        '
        'RadioButton361
        '
        Me.RadioButton361.AutoSize = True
        Me.RadioButton361.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton361.Name = "RadioButton361"
        Me.RadioButton361.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton361.TabIndex = 0
        Me.RadioButton361.TabStop = True
        Me.RadioButton361.Tag = "詳細_介護予防福祉用具_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton361.Text = "1.非該当"
        Me.RadioButton361.UseVisualStyleBackColor = True
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(16, 41)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(121, 12)
        Me.Label254.TabIndex = 21
        Me.Label254.Text = "中山間地域加算(地域)"
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.RadioButton166)
        Me.Panel45.Controls.Add(Me.RadioButton167)
        Me.Panel45.Location = New System.Drawing.Point(167, 16)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(297, 20)
        Me.Panel45.TabIndex = 9
        '
        'RadioButton166
        '
        Me.RadioButton166.AutoSize = True
        Me.RadioButton166.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton166.Name = "RadioButton166"
        Me.RadioButton166.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton166.TabIndex = 1
        Me.RadioButton166.TabStop = True
        Me.RadioButton166.Tag = "詳細_介護予防福祉用具_特別地域,varchar,10,2.あり"
        Me.RadioButton166.Text = "2.あり"
        Me.RadioButton166.UseVisualStyleBackColor = True
        '
        'RadioButton167
        '
        Me.RadioButton167.AutoSize = True
        Me.RadioButton167.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton167.Name = "RadioButton167"
        Me.RadioButton167.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton167.TabIndex = 0
        Me.RadioButton167.TabStop = True
        Me.RadioButton167.Tag = "詳細_介護予防福祉用具_特別地域,varchar,10,1.なし"
        Me.RadioButton167.Text = "1.なし"
        Me.RadioButton167.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(16, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(77, 12)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "特別地域加算"
        '
        'grp77_看護小規模多機能
        '
        Me.grp77_看護小規模多機能.Controls.Add(Me.GroupBox84)
        Me.grp77_看護小規模多機能.Controls.Add(Me.MyDate3)
        Me.grp77_看護小規模多機能.Controls.Add(Me.Label370)
        Me.grp77_看護小規模多機能.Controls.Add(Me.GroupBox82)
        Me.grp77_看護小規模多機能.Controls.Add(Me.GroupBox83)
        Me.grp77_看護小規模多機能.Location = New System.Drawing.Point(3, 12119)
        Me.grp77_看護小規模多機能.Name = "grp77_看護小規模多機能"
        Me.grp77_看護小規模多機能.Size = New System.Drawing.Size(915, 339)
        Me.grp77_看護小規模多機能.TabIndex = 128
        Me.grp77_看護小規模多機能.TabStop = False
        Me.grp77_看護小規模多機能.Text = "77.複合型サービス(看護小規模多機能型居宅介護)"
        '
        'GroupBox84
        '
        Me.GroupBox84.Controls.Add(Me.Panel448)
        Me.GroupBox84.Controls.Add(Me.Label711)
        Me.GroupBox84.Controls.Add(Me.Panel397)
        Me.GroupBox84.Controls.Add(Me.Label652)
        Me.GroupBox84.Controls.Add(Me.Panel396)
        Me.GroupBox84.Controls.Add(Me.Label651)
        Me.GroupBox84.Controls.Add(Me.Panel395)
        Me.GroupBox84.Controls.Add(Me.Label650)
        Me.GroupBox84.Controls.Add(Me.Panel295)
        Me.GroupBox84.Controls.Add(Me.Label444)
        Me.GroupBox84.Controls.Add(Me.Panel294)
        Me.GroupBox84.Controls.Add(Me.Panel293)
        Me.GroupBox84.Controls.Add(Me.Label442)
        Me.GroupBox84.Controls.Add(Me.Label443)
        Me.GroupBox84.Controls.Add(Me.Panel291)
        Me.GroupBox84.Controls.Add(Me.Label440)
        Me.GroupBox84.Controls.Add(Me.Panel232)
        Me.GroupBox84.Controls.Add(Me.Panel231)
        Me.GroupBox84.Controls.Add(Me.Label376)
        Me.GroupBox84.Controls.Add(Me.Panel236)
        Me.GroupBox84.Controls.Add(Me.Panel233)
        Me.GroupBox84.Controls.Add(Me.Label378)
        Me.GroupBox84.Controls.Add(Me.Panel238)
        Me.GroupBox84.Controls.Add(Me.Label377)
        Me.GroupBox84.Controls.Add(Me.Label379)
        Me.GroupBox84.Controls.Add(Me.Label381)
        Me.GroupBox84.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox84.Name = "GroupBox84"
        Me.GroupBox84.Size = New System.Drawing.Size(634, 316)
        Me.GroupBox84.TabIndex = 21
        Me.GroupBox84.TabStop = False
        Me.GroupBox84.Text = "その他該当する体制等"
        '
        'Panel448
        '
        Me.Panel448.Controls.Add(Me.RadioButton1133)
        Me.Panel448.Controls.Add(Me.RadioButton1134)
        Me.Panel448.Controls.Add(Me.RadioButton1135)
        Me.Panel448.Location = New System.Drawing.Point(179, 260)
        Me.Panel448.Name = "Panel448"
        Me.Panel448.Size = New System.Drawing.Size(297, 20)
        Me.Panel448.TabIndex = 210
        '
        'RadioButton1133
        '
        Me.RadioButton1133.AutoSize = True
        Me.RadioButton1133.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1133.Name = "RadioButton1133"
        Me.RadioButton1133.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1133.TabIndex = 10
        Me.RadioButton1133.TabStop = True
        Me.RadioButton1133.Tag = "詳細_複合型サービス_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1133.Text = "2.加算Ⅰ"
        Me.RadioButton1133.UseVisualStyleBackColor = True
        '
        'RadioButton1134
        '
        Me.RadioButton1134.AutoSize = True
        Me.RadioButton1134.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1134.Name = "RadioButton1134"
        Me.RadioButton1134.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1134.TabIndex = 11
        Me.RadioButton1134.TabStop = True
        Me.RadioButton1134.Tag = "詳細_複合型サービス_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1134.Text = "3.加算Ⅱ"
        Me.RadioButton1134.UseVisualStyleBackColor = True
        '
        'RadioButton1135
        '
        Me.RadioButton1135.AutoSize = True
        Me.RadioButton1135.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1135.Name = "RadioButton1135"
        Me.RadioButton1135.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1135.TabIndex = 5
        Me.RadioButton1135.TabStop = True
        Me.RadioButton1135.Tag = "詳細_複合型サービス_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1135.Text = "1.なし"
        Me.RadioButton1135.UseVisualStyleBackColor = True
        '
        'Label711
        '
        Me.Label711.AutoSize = True
        Me.Label711.Location = New System.Drawing.Point(15, 260)
        Me.Label711.Name = "Label711"
        Me.Label711.Size = New System.Drawing.Size(161, 24)
        Me.Label711.TabIndex = 209
        Me.Label711.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel397
        '
        Me.Panel397.Controls.Add(Me.RadioButton1039)
        Me.Panel397.Controls.Add(Me.RadioButton1040)
        Me.Panel397.Location = New System.Drawing.Point(179, 75)
        Me.Panel397.Name = "Panel397"
        Me.Panel397.Size = New System.Drawing.Size(297, 20)
        Me.Panel397.TabIndex = 113
        '
        'RadioButton1039
        '
        Me.RadioButton1039.AutoSize = True
        Me.RadioButton1039.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1039.Name = "RadioButton1039"
        Me.RadioButton1039.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1039.TabIndex = 5
        Me.RadioButton1039.TabStop = True
        Me.RadioButton1039.Tag = "詳細_複合型サービス_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton1039.Text = "2.あり"
        Me.RadioButton1039.UseVisualStyleBackColor = True
        '
        'RadioButton1040
        '
        Me.RadioButton1040.AutoSize = True
        Me.RadioButton1040.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1040.Name = "RadioButton1040"
        Me.RadioButton1040.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1040.TabIndex = 4
        Me.RadioButton1040.TabStop = True
        Me.RadioButton1040.Tag = "詳細_複合型サービス_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton1040.Text = "1.なし"
        Me.RadioButton1040.UseVisualStyleBackColor = True
        '
        'Label652
        '
        Me.Label652.AutoSize = True
        Me.Label652.Location = New System.Drawing.Point(15, 80)
        Me.Label652.Name = "Label652"
        Me.Label652.Size = New System.Drawing.Size(161, 12)
        Me.Label652.TabIndex = 112
        Me.Label652.Text = "若年性認知症利用者受入加算"
        '
        'Panel396
        '
        Me.Panel396.Controls.Add(Me.RadioButton1037)
        Me.Panel396.Controls.Add(Me.RadioButton1038)
        Me.Panel396.Location = New System.Drawing.Point(179, 55)
        Me.Panel396.Name = "Panel396"
        Me.Panel396.Size = New System.Drawing.Size(297, 20)
        Me.Panel396.TabIndex = 111
        '
        'RadioButton1037
        '
        Me.RadioButton1037.AutoSize = True
        Me.RadioButton1037.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1037.Name = "RadioButton1037"
        Me.RadioButton1037.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1037.TabIndex = 5
        Me.RadioButton1037.TabStop = True
        Me.RadioButton1037.Tag = "詳細_複合型サービス_サテライト体制,varchar,50,2.減算型"
        Me.RadioButton1037.Text = "2.減算型"
        Me.RadioButton1037.UseVisualStyleBackColor = True
        '
        'RadioButton1038
        '
        Me.RadioButton1038.AutoSize = True
        Me.RadioButton1038.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1038.Name = "RadioButton1038"
        Me.RadioButton1038.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1038.TabIndex = 4
        Me.RadioButton1038.TabStop = True
        Me.RadioButton1038.Tag = "詳細_複合型サービス_サテライト体制,varchar,50,1.基準型"
        Me.RadioButton1038.Text = "1.基準型"
        Me.RadioButton1038.UseVisualStyleBackColor = True
        '
        'Label651
        '
        Me.Label651.AutoSize = True
        Me.Label651.Location = New System.Drawing.Point(15, 60)
        Me.Label651.Name = "Label651"
        Me.Label651.Size = New System.Drawing.Size(73, 12)
        Me.Label651.TabIndex = 110
        Me.Label651.Text = "サテライト体制"
        '
        'Panel395
        '
        Me.Panel395.Controls.Add(Me.RadioButton1034)
        Me.Panel395.Controls.Add(Me.RadioButton1035)
        Me.Panel395.Location = New System.Drawing.Point(179, 175)
        Me.Panel395.Name = "Panel395"
        Me.Panel395.Size = New System.Drawing.Size(297, 20)
        Me.Panel395.TabIndex = 109
        '
        'RadioButton1034
        '
        Me.RadioButton1034.AutoSize = True
        Me.RadioButton1034.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1034.Name = "RadioButton1034"
        Me.RadioButton1034.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1034.TabIndex = 9
        Me.RadioButton1034.TabStop = True
        Me.RadioButton1034.Tag = "詳細_複合型サービス_訪問体制強化加算,varchar,50,2.あり"
        Me.RadioButton1034.Text = "2.あり"
        Me.RadioButton1034.UseVisualStyleBackColor = True
        '
        'RadioButton1035
        '
        Me.RadioButton1035.AutoSize = True
        Me.RadioButton1035.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1035.Name = "RadioButton1035"
        Me.RadioButton1035.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1035.TabIndex = 8
        Me.RadioButton1035.TabStop = True
        Me.RadioButton1035.Tag = "詳細_複合型サービス_訪問体制強化加算,varchar,50,1.なし"
        Me.RadioButton1035.Text = "1.なし"
        Me.RadioButton1035.UseVisualStyleBackColor = True
        '
        'Label650
        '
        Me.Label650.AutoSize = True
        Me.Label650.Location = New System.Drawing.Point(15, 180)
        Me.Label650.Name = "Label650"
        Me.Label650.Size = New System.Drawing.Size(101, 12)
        Me.Label650.TabIndex = 108
        Me.Label650.Text = "訪問体制強化加算"
        '
        'Panel295
        '
        Me.Panel295.Controls.Add(Me.RadioButton1036)
        Me.Panel295.Controls.Add(Me.RadioButton788)
        Me.Panel295.Controls.Add(Me.RadioButton789)
        Me.Panel295.Location = New System.Drawing.Point(179, 155)
        Me.Panel295.Name = "Panel295"
        Me.Panel295.Size = New System.Drawing.Size(297, 20)
        Me.Panel295.TabIndex = 107
        '
        'RadioButton1036
        '
        Me.RadioButton1036.AutoSize = True
        Me.RadioButton1036.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1036.Name = "RadioButton1036"
        Me.RadioButton1036.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1036.TabIndex = 10
        Me.RadioButton1036.TabStop = True
        Me.RadioButton1036.Tag = "詳細_複合型サービス_訪問看護体制強化加算,varchar,50,2.加算Ⅱ"
        Me.RadioButton1036.Text = "2.加算Ⅱ"
        Me.RadioButton1036.UseVisualStyleBackColor = True
        '
        'RadioButton788
        '
        Me.RadioButton788.AutoSize = True
        Me.RadioButton788.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton788.Name = "RadioButton788"
        Me.RadioButton788.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton788.TabIndex = 9
        Me.RadioButton788.TabStop = True
        Me.RadioButton788.Tag = "詳細_複合型サービス_訪問看護体制強化加算,varchar,50,3.加算Ⅰ"
        Me.RadioButton788.Text = "3.加算Ⅰ"
        Me.RadioButton788.UseVisualStyleBackColor = True
        '
        'RadioButton789
        '
        Me.RadioButton789.AutoSize = True
        Me.RadioButton789.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton789.Name = "RadioButton789"
        Me.RadioButton789.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton789.TabIndex = 8
        Me.RadioButton789.TabStop = True
        Me.RadioButton789.Tag = "詳細_複合型サービス_訪問看護体制強化加算,varchar,50,1.なし"
        Me.RadioButton789.Text = "1.なし"
        Me.RadioButton789.UseVisualStyleBackColor = True
        '
        'Label444
        '
        Me.Label444.AutoSize = True
        Me.Label444.Location = New System.Drawing.Point(15, 160)
        Me.Label444.Name = "Label444"
        Me.Label444.Size = New System.Drawing.Size(101, 12)
        Me.Label444.TabIndex = 106
        Me.Label444.Text = "看護体制強化加算"
        '
        'Panel294
        '
        Me.Panel294.Controls.Add(Me.RadioButton786)
        Me.Panel294.Controls.Add(Me.RadioButton787)
        Me.Panel294.Location = New System.Drawing.Point(179, 195)
        Me.Panel294.Name = "Panel294"
        Me.Panel294.Size = New System.Drawing.Size(297, 20)
        Me.Panel294.TabIndex = 105
        '
        'RadioButton786
        '
        Me.RadioButton786.AutoSize = True
        Me.RadioButton786.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton786.Name = "RadioButton786"
        Me.RadioButton786.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton786.TabIndex = 9
        Me.RadioButton786.TabStop = True
        Me.RadioButton786.Tag = "詳細_複合型サービス_総合マネジメント体制強化加算,varchar,50,2.あり"
        Me.RadioButton786.Text = "2.あり"
        Me.RadioButton786.UseVisualStyleBackColor = True
        '
        'RadioButton787
        '
        Me.RadioButton787.AutoSize = True
        Me.RadioButton787.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton787.Name = "RadioButton787"
        Me.RadioButton787.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton787.TabIndex = 8
        Me.RadioButton787.TabStop = True
        Me.RadioButton787.Tag = "詳細_複合型サービス_総合マネジメント体制強化加算,varchar,50,1.なし"
        Me.RadioButton787.Text = "1.なし"
        Me.RadioButton787.UseVisualStyleBackColor = True
        '
        'Panel293
        '
        Me.Panel293.Controls.Add(Me.RadioButton784)
        Me.Panel293.Controls.Add(Me.RadioButton785)
        Me.Panel293.Location = New System.Drawing.Point(179, 35)
        Me.Panel293.Name = "Panel293"
        Me.Panel293.Size = New System.Drawing.Size(297, 20)
        Me.Panel293.TabIndex = 99
        '
        'RadioButton784
        '
        Me.RadioButton784.AutoSize = True
        Me.RadioButton784.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton784.Name = "RadioButton784"
        Me.RadioButton784.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton784.TabIndex = 5
        Me.RadioButton784.TabStop = True
        Me.RadioButton784.Tag = "詳細_複合型サービス_訪問看護体制減算,varchar,50,2.あり"
        Me.RadioButton784.Text = "2.あり"
        Me.RadioButton784.UseVisualStyleBackColor = True
        '
        'RadioButton785
        '
        Me.RadioButton785.AutoSize = True
        Me.RadioButton785.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton785.Name = "RadioButton785"
        Me.RadioButton785.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton785.TabIndex = 4
        Me.RadioButton785.TabStop = True
        Me.RadioButton785.Tag = "詳細_複合型サービス_訪問看護体制減算,varchar,50,1.なし"
        Me.RadioButton785.Text = "1.なし"
        Me.RadioButton785.UseVisualStyleBackColor = True
        '
        'Label442
        '
        Me.Label442.AutoSize = True
        Me.Label442.Location = New System.Drawing.Point(15, 40)
        Me.Label442.Name = "Label442"
        Me.Label442.Size = New System.Drawing.Size(101, 12)
        Me.Label442.TabIndex = 98
        Me.Label442.Text = "訪問看護体制減算"
        '
        'Label443
        '
        Me.Label443.AutoSize = True
        Me.Label443.Location = New System.Drawing.Point(15, 200)
        Me.Label443.Name = "Label443"
        Me.Label443.Size = New System.Drawing.Size(155, 12)
        Me.Label443.TabIndex = 104
        Me.Label443.Text = "総合マネジメント体制強化加算"
        '
        'Panel291
        '
        Me.Panel291.Controls.Add(Me.RadioButton778)
        Me.Panel291.Controls.Add(Me.RadioButton779)
        Me.Panel291.Controls.Add(Me.RadioButton780)
        Me.Panel291.Location = New System.Drawing.Point(179, 15)
        Me.Panel291.Name = "Panel291"
        Me.Panel291.Size = New System.Drawing.Size(297, 20)
        Me.Panel291.TabIndex = 101
        '
        'RadioButton778
        '
        Me.RadioButton778.AutoSize = True
        Me.RadioButton778.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton778.Name = "RadioButton778"
        Me.RadioButton778.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton778.TabIndex = 2
        Me.RadioButton778.TabStop = True
        Me.RadioButton778.Tag = "詳細_複合型サービス_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton778.Text = "3.介護職員"
        Me.RadioButton778.UseVisualStyleBackColor = True
        '
        'RadioButton779
        '
        Me.RadioButton779.AutoSize = True
        Me.RadioButton779.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton779.Name = "RadioButton779"
        Me.RadioButton779.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton779.TabIndex = 1
        Me.RadioButton779.TabStop = True
        Me.RadioButton779.Tag = "詳細_複合型サービス_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton779.Text = "2.看護職員"
        Me.RadioButton779.UseVisualStyleBackColor = True
        '
        'RadioButton780
        '
        Me.RadioButton780.AutoSize = True
        Me.RadioButton780.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton780.Name = "RadioButton780"
        Me.RadioButton780.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton780.TabIndex = 0
        Me.RadioButton780.TabStop = True
        Me.RadioButton780.Tag = "詳細_複合型サービス_職員欠員,varchar,50,1.なし"
        Me.RadioButton780.Text = "1.なし"
        Me.RadioButton780.UseVisualStyleBackColor = True
        '
        'Label440
        '
        Me.Label440.AutoSize = True
        Me.Label440.Location = New System.Drawing.Point(15, 20)
        Me.Label440.Name = "Label440"
        Me.Label440.Size = New System.Drawing.Size(148, 12)
        Me.Label440.TabIndex = 100
        Me.Label440.Text = "職員の欠員による減算の状況"
        '
        'Panel232
        '
        Me.Panel232.Controls.Add(Me.RadioButton598)
        Me.Panel232.Controls.Add(Me.RadioButton599)
        Me.Panel232.Location = New System.Drawing.Point(179, 135)
        Me.Panel232.Name = "Panel232"
        Me.Panel232.Size = New System.Drawing.Size(297, 20)
        Me.Panel232.TabIndex = 99
        '
        'RadioButton598
        '
        Me.RadioButton598.AutoSize = True
        Me.RadioButton598.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton598.Name = "RadioButton598"
        Me.RadioButton598.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton598.TabIndex = 9
        Me.RadioButton598.TabStop = True
        Me.RadioButton598.Tag = "詳細_複合型サービス_ターミナルケア体制,varchar,50,2.あり"
        Me.RadioButton598.Text = "2.あり"
        Me.RadioButton598.UseVisualStyleBackColor = True
        '
        'RadioButton599
        '
        Me.RadioButton599.AutoSize = True
        Me.RadioButton599.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton599.Name = "RadioButton599"
        Me.RadioButton599.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton599.TabIndex = 8
        Me.RadioButton599.TabStop = True
        Me.RadioButton599.Tag = "詳細_複合型サービス_ターミナルケア体制,varchar,50,1.なし"
        Me.RadioButton599.Text = "1.なし"
        Me.RadioButton599.UseVisualStyleBackColor = True
        '
        'Panel231
        '
        Me.Panel231.Controls.Add(Me.RadioButton870)
        Me.Panel231.Controls.Add(Me.RadioButton781)
        Me.Panel231.Controls.Add(Me.RadioButton594)
        Me.Panel231.Controls.Add(Me.RadioButton595)
        Me.Panel231.Controls.Add(Me.RadioButton596)
        Me.Panel231.Controls.Add(Me.RadioButton597)
        Me.Panel231.Location = New System.Drawing.Point(179, 235)
        Me.Panel231.Name = "Panel231"
        Me.Panel231.Size = New System.Drawing.Size(435, 20)
        Me.Panel231.TabIndex = 93
        '
        'RadioButton870
        '
        Me.RadioButton870.AutoSize = True
        Me.RadioButton870.Location = New System.Drawing.Point(57, 3)
        Me.RadioButton870.Name = "RadioButton870"
        Me.RadioButton870.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton870.TabIndex = 10
        Me.RadioButton870.TabStop = True
        Me.RadioButton870.Tag = "詳細_複合型サービス_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton870.Text = "6.加算Ⅰ"
        Me.RadioButton870.UseVisualStyleBackColor = True
        '
        'RadioButton781
        '
        Me.RadioButton781.AutoSize = True
        Me.RadioButton781.Location = New System.Drawing.Point(132, 3)
        Me.RadioButton781.Name = "RadioButton781"
        Me.RadioButton781.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton781.TabIndex = 9
        Me.RadioButton781.TabStop = True
        Me.RadioButton781.Tag = "詳細_複合型サービス_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton781.Text = "5.加算Ⅱ"
        Me.RadioButton781.UseVisualStyleBackColor = True
        '
        'RadioButton594
        '
        Me.RadioButton594.AutoSize = True
        Me.RadioButton594.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton594.Name = "RadioButton594"
        Me.RadioButton594.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton594.TabIndex = 8
        Me.RadioButton594.TabStop = True
        Me.RadioButton594.Tag = "詳細_複合型サービス_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton594.Text = "4.加算Ⅴ"
        Me.RadioButton594.UseVisualStyleBackColor = True
        '
        'RadioButton595
        '
        Me.RadioButton595.AutoSize = True
        Me.RadioButton595.Location = New System.Drawing.Point(290, 3)
        Me.RadioButton595.Name = "RadioButton595"
        Me.RadioButton595.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton595.TabIndex = 7
        Me.RadioButton595.TabStop = True
        Me.RadioButton595.Tag = "詳細_複合型サービス_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton595.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton595.UseVisualStyleBackColor = True
        '
        'RadioButton596
        '
        Me.RadioButton596.AutoSize = True
        Me.RadioButton596.Location = New System.Drawing.Point(211, 3)
        Me.RadioButton596.Name = "RadioButton596"
        Me.RadioButton596.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton596.TabIndex = 6
        Me.RadioButton596.TabStop = True
        Me.RadioButton596.Tag = "詳細_複合型サービス_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton596.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton596.UseVisualStyleBackColor = True
        '
        'RadioButton597
        '
        Me.RadioButton597.AutoSize = True
        Me.RadioButton597.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton597.Name = "RadioButton597"
        Me.RadioButton597.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton597.TabIndex = 5
        Me.RadioButton597.TabStop = True
        Me.RadioButton597.Tag = "詳細_複合型サービス_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton597.Text = "1.なし"
        Me.RadioButton597.UseVisualStyleBackColor = True
        '
        'Label376
        '
        Me.Label376.AutoSize = True
        Me.Label376.Location = New System.Drawing.Point(15, 240)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New System.Drawing.Size(125, 12)
        Me.Label376.TabIndex = 92
        Me.Label376.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel236
        '
        Me.Panel236.Controls.Add(Me.RadioButton604)
        Me.Panel236.Controls.Add(Me.RadioButton605)
        Me.Panel236.Location = New System.Drawing.Point(179, 115)
        Me.Panel236.Name = "Panel236"
        Me.Panel236.Size = New System.Drawing.Size(297, 20)
        Me.Panel236.TabIndex = 98
        '
        'RadioButton604
        '
        Me.RadioButton604.AutoSize = True
        Me.RadioButton604.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton604.Name = "RadioButton604"
    End Sub

End Class
