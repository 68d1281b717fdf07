Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        '
        'RadioButton171
        '
        Me.RadioButton171.Name = "RadioButton171"
        Me.RadioButton171.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton171.TabIndex = 2
        Me.RadioButton171.TabStop = True
        Me.RadioButton171.Tag = "詳細_介護予防短期生活_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton171.Text = "3.加算Ⅱ"
        Me.RadioButton171.UseVisualStyleBackColor = True
        '
        'RadioButton172
        '
        Me.RadioButton172.AutoSize = True
        Me.RadioButton172.Location = New System.Drawing.Point(191, 3)
        Me.RadioButton172.Name = "RadioButton172"
        Me.RadioButton172.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton172.TabIndex = 1
        Me.RadioButton172.TabStop = True
        Me.RadioButton172.Tag = "詳細_介護予防短期生活_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton172.Text = "2.加算Ⅰロ"
        Me.RadioButton172.UseVisualStyleBackColor = True
        '
        'RadioButton180
        '
        Me.RadioButton180.AutoSize = True
        Me.RadioButton180.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton180.Name = "RadioButton180"
        Me.RadioButton180.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton180.TabIndex = 0
        Me.RadioButton180.TabStop = True
        Me.RadioButton180.Tag = "詳細_介護予防短期生活_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton180.Text = "1.なし"
        Me.RadioButton180.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(15, 270)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(138, 12)
        Me.Label64.TabIndex = 65
        Me.Label64.Text = "サービス提供体制強化加算"
        '
        'Panel163
        '
        Me.Panel163.Controls.Add(Me.RadioButton370)
        Me.Panel163.Controls.Add(Me.RadioButton371)
        Me.Panel163.Location = New System.Drawing.Point(179, 225)
        Me.Panel163.Name = "Panel163"
        Me.Panel163.Size = New System.Drawing.Size(297, 20)
        Me.Panel163.TabIndex = 64
        '
        'RadioButton370
        '
        Me.RadioButton370.AutoSize = True
        Me.RadioButton370.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton370.Name = "RadioButton370"
        Me.RadioButton370.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton370.TabIndex = 1
        Me.RadioButton370.TabStop = True
        Me.RadioButton370.Tag = "詳細_介護予防短期生活_療養食加算,varchar,50,2.あり"
        Me.RadioButton370.Text = "2.あり"
        Me.RadioButton370.UseVisualStyleBackColor = True
        '
        'RadioButton371
        '
        Me.RadioButton371.AutoSize = True
        Me.RadioButton371.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton371.Name = "RadioButton371"
        Me.RadioButton371.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton371.TabIndex = 0
        Me.RadioButton371.TabStop = True
        Me.RadioButton371.Tag = "詳細_介護予防短期生活_療養食加算,varchar,50,1.なし"
        Me.RadioButton371.Text = "1.なし"
        Me.RadioButton371.UseVisualStyleBackColor = True
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(15, 230)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(65, 12)
        Me.Label258.TabIndex = 63
        Me.Label258.Text = "療養食加算"
        '
        'Panel43
        '
        Me.Panel43.Controls.Add(Me.RadioButton161)
        Me.Panel43.Controls.Add(Me.RadioButton162)
        Me.Panel43.Controls.Add(Me.RadioButton163)
        Me.Panel43.Location = New System.Drawing.Point(179, 35)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(297, 20)
        Me.Panel43.TabIndex = 50
        '
        'RadioButton161
        '
        Me.RadioButton161.AutoSize = True
        Me.RadioButton161.Location = New System.Drawing.Point(191, 3)
        Me.RadioButton161.Name = "RadioButton161"
        Me.RadioButton161.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton161.TabIndex = 2
        Me.RadioButton161.TabStop = True
        Me.RadioButton161.Tag = "詳細_介護予防短期生活_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton161.Text = "3.介護職員"
        Me.RadioButton161.UseVisualStyleBackColor = True
        '
        'RadioButton162
        '
        Me.RadioButton162.AutoSize = True
        Me.RadioButton162.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton162.Name = "RadioButton162"
        Me.RadioButton162.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton162.TabIndex = 1
        Me.RadioButton162.TabStop = True
        Me.RadioButton162.Tag = "詳細_介護予防短期生活_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton162.Text = "2.看護職員"
        Me.RadioButton162.UseVisualStyleBackColor = True
        '
        'RadioButton163
        '
        Me.RadioButton163.AutoSize = True
        Me.RadioButton163.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton163.Name = "RadioButton163"
        Me.RadioButton163.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton163.TabIndex = 0
        Me.RadioButton163.TabStop = True
        Me.RadioButton163.Tag = "詳細_介護予防短期生活_職員欠員,varchar,50,1.なし"
        Me.RadioButton163.Text = "1.なし"
        Me.RadioButton163.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(15, 38)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(148, 12)
        Me.Label62.TabIndex = 17
        Me.Label62.Text = "職員の欠員による減算の状況"
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.radio介護予防短期生活_ユニットケア体制_2)
        Me.Panel44.Controls.Add(Me.radio介護予防短期生活_ユニットケア体制_1)
        Me.Panel44.Location = New System.Drawing.Point(179, 55)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(297, 20)
        Me.Panel44.TabIndex = 16
        '
        'radio介護予防短期生活_ユニットケア体制_2
        '
        Me.radio介護予防短期生活_ユニットケア体制_2.AutoSize = True
        Me.radio介護予防短期生活_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期生活_ユニットケア体制_2.Name = "radio介護予防短期生活_ユニットケア体制_2"
        Me.radio介護予防短期生活_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期生活_ユニットケア体制_2.TabIndex = 1
        Me.radio介護予防短期生活_ユニットケア体制_2.TabStop = True
        Me.radio介護予防短期生活_ユニットケア体制_2.Tag = "詳細_介護予防短期生活_ユニットケア体制,varchar,50,2.対応可"
        Me.radio介護予防短期生活_ユニットケア体制_2.Text = "2.対応可"
        Me.radio介護予防短期生活_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期生活_ユニットケア体制_1
        '
        Me.radio介護予防短期生活_ユニットケア体制_1.AutoSize = True
        Me.radio介護予防短期生活_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期生活_ユニットケア体制_1.Name = "radio介護予防短期生活_ユニットケア体制_1"
        Me.radio介護予防短期生活_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期生活_ユニットケア体制_1.TabIndex = 0
        Me.radio介護予防短期生活_ユニットケア体制_1.TabStop = True
        Me.radio介護予防短期生活_ユニットケア体制_1.Tag = "詳細_介護予防短期生活_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio介護予防短期生活_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio介護予防短期生活_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Panel48
        '
        Me.Panel48.Controls.Add(Me.RadioButton173)
        Me.Panel48.Controls.Add(Me.RadioButton174)
        Me.Panel48.Location = New System.Drawing.Point(179, 205)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(297, 20)
        Me.Panel48.TabIndex = 12
        '
        'RadioButton173
        '
        Me.RadioButton173.AutoSize = True
        Me.RadioButton173.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton173.Name = "RadioButton173"
        Me.RadioButton173.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton173.TabIndex = 1
        Me.RadioButton173.TabStop = True
        Me.RadioButton173.Tag = "詳細_介護予防短期生活_送迎体制,varchar,50,2.対応可"
        Me.RadioButton173.Text = "2.対応可"
        Me.RadioButton173.UseVisualStyleBackColor = True
        '
        'RadioButton174
        '
        Me.RadioButton174.AutoSize = True
        Me.RadioButton174.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton174.Name = "RadioButton174"
        Me.RadioButton174.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton174.TabIndex = 0
        Me.RadioButton174.TabStop = True
        Me.RadioButton174.Tag = "詳細_介護予防短期生活_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton174.Text = "1.対応不可"
        Me.RadioButton174.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Me.Panel49.Controls.Add(Me.RadioButton175)
        Me.Panel49.Controls.Add(Me.RadioButton176)
        Me.Panel49.Location = New System.Drawing.Point(179, 145)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(297, 20)
        Me.Panel49.TabIndex = 11
        '
        'RadioButton175
        '
        Me.RadioButton175.AutoSize = True
        Me.RadioButton175.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton175.Name = "RadioButton175"
        Me.RadioButton175.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton175.TabIndex = 1
        Me.RadioButton175.TabStop = True
        Me.RadioButton175.Tag = "詳細_介護予防短期生活_機能訓練体制,varchar,50,2.あり"
        Me.RadioButton175.Text = "2.あり"
        Me.RadioButton175.UseVisualStyleBackColor = True
        '
        'RadioButton176
        '
        Me.RadioButton176.AutoSize = True
        Me.RadioButton176.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton176.Name = "RadioButton176"
        Me.RadioButton176.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton176.TabIndex = 0
        Me.RadioButton176.TabStop = True
        Me.RadioButton176.Tag = "詳細_介護予防短期生活_機能訓練体制,varchar,50,1.なし"
        Me.RadioButton176.Text = "1.なし"
        Me.RadioButton176.UseVisualStyleBackColor = True
        '
        'Panel50
        '
        Me.Panel50.Controls.Add(Me.RadioButton177)
        Me.Panel50.Controls.Add(Me.RadioButton178)
        Me.Panel50.Location = New System.Drawing.Point(179, 15)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(297, 20)
        Me.Panel50.TabIndex = 9
        '
        'RadioButton177
        '
        Me.RadioButton177.AutoSize = True
        Me.RadioButton177.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton177.Name = "RadioButton177"
        Me.RadioButton177.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton177.TabIndex = 1
        Me.RadioButton177.TabStop = True
        Me.RadioButton177.Tag = "詳細_介護予防短期生活_夜間勤務条件,varchar,50,6.減算型"
        Me.RadioButton177.Text = "6.減算型"
        Me.RadioButton177.UseVisualStyleBackColor = True
        '
        'RadioButton178
        '
        Me.RadioButton178.AutoSize = True
        Me.RadioButton178.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton178.Name = "RadioButton178"
        Me.RadioButton178.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton178.TabIndex = 0
        Me.RadioButton178.TabStop = True
        Me.RadioButton178.Tag = "詳細_介護予防短期生活_夜間勤務条件,varchar,50,1.基準型"
        Me.RadioButton178.Text = "1.基準型"
        Me.RadioButton178.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(15, 60)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(81, 12)
        Me.Label63.TabIndex = 8
        Me.Label63.Text = "ユニットケア体制"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(15, 210)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(53, 12)
        Me.Label65.TabIndex = 4
        Me.Label65.Text = "送迎体制"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(15, 150)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(101, 12)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "機能訓練指導体制"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(15, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(101, 12)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "夜間勤務条件基準"
        '
        'grp73_小規模多機能
        '
        Me.grp73_小規模多機能.Controls.Add(Me.GroupBox77)
        Me.grp73_小規模多機能.Controls.Add(Me.MyDate1)
        Me.grp73_小規模多機能.Controls.Add(Me.Label290)
        Me.grp73_小規模多機能.Controls.Add(Me.GroupBox36)
        Me.grp73_小規模多機能.Controls.Add(Me.GroupBox76)
        Me.grp73_小規模多機能.Location = New System.Drawing.Point(3, 11280)
        Me.grp73_小規模多機能.Name = "grp73_小規模多機能"
        Me.grp73_小規模多機能.Size = New System.Drawing.Size(915, 262)
        Me.grp73_小規模多機能.TabIndex = 106
        Me.grp73_小規模多機能.TabStop = False
        Me.grp73_小規模多機能.Text = "73.小規模多機能型居宅介護"
        '
        'GroupBox77
        '
        Me.GroupBox77.Controls.Add(Me.Panel445)
        Me.GroupBox77.Controls.Add(Me.Label705)
        Me.GroupBox77.Controls.Add(Me.Panel390)
        Me.GroupBox77.Controls.Add(Me.Label645)
        Me.GroupBox77.Controls.Add(Me.Panel286)
        Me.GroupBox77.Controls.Add(Me.Label435)
        Me.GroupBox77.Controls.Add(Me.Panel285)
        Me.GroupBox77.Controls.Add(Me.Label434)
        Me.GroupBox77.Controls.Add(Me.Panel284)
        Me.GroupBox77.Controls.Add(Me.Label433)
        Me.GroupBox77.Controls.Add(Me.Panel225)
        Me.GroupBox77.Controls.Add(Me.Label355)
        Me.GroupBox77.Controls.Add(Me.Panel190)
        Me.GroupBox77.Controls.Add(Me.Label285)
        Me.GroupBox77.Controls.Add(Me.Panel189)
        Me.GroupBox77.Controls.Add(Me.Label284)
        Me.GroupBox77.Controls.Add(Me.Panel101)
        Me.GroupBox77.Controls.Add(Me.Label152)
        Me.GroupBox77.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox77.Name = "GroupBox77"
        Me.GroupBox77.Size = New System.Drawing.Size(634, 223)
        Me.GroupBox77.TabIndex = 21
        Me.GroupBox77.TabStop = False
        Me.GroupBox77.Text = "その他該当する体制等"
        '
        'Panel445
        '
        Me.Panel445.Controls.Add(Me.RadioButton1124)
        Me.Panel445.Controls.Add(Me.RadioButton1125)
        Me.Panel445.Controls.Add(Me.RadioButton1126)
        Me.Panel445.Location = New System.Drawing.Point(179, 180)
        Me.Panel445.Name = "Panel445"
        Me.Panel445.Size = New System.Drawing.Size(297, 20)
        Me.Panel445.TabIndex = 201
        '
        'RadioButton1124
        '
        Me.RadioButton1124.AutoSize = True
        Me.RadioButton1124.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton1124.Name = "RadioButton1124"
        Me.RadioButton1124.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1124.TabIndex = 10
        Me.RadioButton1124.TabStop = True
        Me.RadioButton1124.Tag = "詳細_小規模多機能_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1124.Text = "2.加算Ⅰ"
        Me.RadioButton1124.UseVisualStyleBackColor = True
        '
        'RadioButton1125
        '
        Me.RadioButton1125.AutoSize = True
        Me.RadioButton1125.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1125.Name = "RadioButton1125"
        Me.RadioButton1125.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1125.TabIndex = 11
        Me.RadioButton1125.TabStop = True
        Me.RadioButton1125.Tag = "詳細_小規模多機能_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1125.Text = "3.加算Ⅱ"
        Me.RadioButton1125.UseVisualStyleBackColor = True
        '
        'RadioButton1126
        '
        Me.RadioButton1126.AutoSize = True
        Me.RadioButton1126.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1126.Name = "RadioButton1126"
        Me.RadioButton1126.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1126.TabIndex = 5
        Me.RadioButton1126.TabStop = True
        Me.RadioButton1126.Tag = "詳細_小規模多機能_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1126.Text = "1.なし"
        Me.RadioButton1126.UseVisualStyleBackColor = True
        '
        'Label705
        '
        Me.Label705.AutoSize = True
        Me.Label705.Location = New System.Drawing.Point(15, 180)
        Me.Label705.Name = "Label705"
        Me.Label705.Size = New System.Drawing.Size(161, 24)
        Me.Label705.TabIndex = 200
        Me.Label705.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel390
        '
        Me.Panel390.Controls.Add(Me.RadioButton1026)
        Me.Panel390.Controls.Add(Me.RadioButton1027)
        Me.Panel390.Location = New System.Drawing.Point(179, 35)
        Me.Panel390.Name = "Panel390"
        Me.Panel390.Size = New System.Drawing.Size(271, 20)
        Me.Panel390.TabIndex = 102
        '
        'RadioButton1026
        '
        Me.RadioButton1026.AutoSize = True
        Me.RadioButton1026.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton1026.Name = "RadioButton1026"
        Me.RadioButton1026.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1026.TabIndex = 1
        Me.RadioButton1026.TabStop = True
        Me.RadioButton1026.Tag = "詳細_小規模多機能_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton1026.Text = "2.あり"
        Me.RadioButton1026.UseVisualStyleBackColor = True
        '
        'RadioButton1027
        '
        Me.RadioButton1027.AutoSize = True
        Me.RadioButton1027.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1027.Name = "RadioButton1027"
        Me.RadioButton1027.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1027.TabIndex = 0
        Me.RadioButton1027.TabStop = True
        Me.RadioButton1027.Tag = "詳細_小規模多機能_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton1027.Text = "1.なし"
        Me.RadioButton1027.UseVisualStyleBackColor = True
        '
        'Label645
        '
        Me.Label645.AutoSize = True
        Me.Label645.Location = New System.Drawing.Point(15, 40)
        Me.Label645.Name = "Label645"
        Me.Label645.Size = New System.Drawing.Size(161, 12)
        Me.Label645.TabIndex = 103
        Me.Label645.Text = "若年性認知症利用者受入加算"
        '
        'Panel286
        '
        Me.Panel286.Controls.Add(Me.RadioButton753)
        Me.Panel286.Controls.Add(Me.RadioButton754)
        Me.Panel286.Location = New System.Drawing.Point(179, 115)
        Me.Panel286.Name = "Panel286"
        Me.Panel286.Size = New System.Drawing.Size(297, 20)
        Me.Panel286.TabIndex = 101
        '
        'RadioButton753
        '
        Me.RadioButton753.AutoSize = True
        Me.RadioButton753.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton753.Name = "RadioButton753"
        Me.RadioButton753.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton753.TabIndex = 4
        Me.RadioButton753.TabStop = True
        Me.RadioButton753.Tag = "詳細_小規模多機能_総合マネジメント体制強化加算,varchar,10,2.あり"
        Me.RadioButton753.Text = "2.あり"
        Me.RadioButton753.UseVisualStyleBackColor = True
        '
        'RadioButton754
        '
        Me.RadioButton754.AutoSize = True
        Me.RadioButton754.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton754.Name = "RadioButton754"
        Me.RadioButton754.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton754.TabIndex = 3
        Me.RadioButton754.TabStop = True
        Me.RadioButton754.Tag = "詳細_小規模多機能_総合マネジメント体制強化加算,varchar,10,1.なし"
        Me.RadioButton754.Text = "1.なし"
        Me.RadioButton754.UseVisualStyleBackColor = True
        '
        'Label435
        '
        Me.Label435.AutoSize = True
        Me.Label435.Location = New System.Drawing.Point(15, 120)
        Me.Label435.Name = "Label435"
        Me.Label435.Size = New System.Drawing.Size(155, 12)
        Me.Label435.TabIndex = 100
        Me.Label435.Text = "総合マネジメント体制強化加算"
        '
        'Panel285
        '
        Me.Panel285.Controls.Add(Me.RadioButton751)
        Me.Panel285.Controls.Add(Me.RadioButton752)
        Me.Panel285.Location = New System.Drawing.Point(179, 95)
        Me.Panel285.Name = "Panel285"
        Me.Panel285.Size = New System.Drawing.Size(297, 20)
        Me.Panel285.TabIndex = 99
        '
        'RadioButton751
        '
        Me.RadioButton751.AutoSize = True
        Me.RadioButton751.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton751.Name = "RadioButton751"
        Me.RadioButton751.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton751.TabIndex = 4
        Me.RadioButton751.TabStop = True
        Me.RadioButton751.Tag = "詳細_小規模多機能_訪問体制強化加算,varchar,10,2.あり"
        Me.RadioButton751.Text = "2.あり"
        Me.RadioButton751.UseVisualStyleBackColor = True
        '
        'RadioButton752
        '
        Me.RadioButton752.AutoSize = True
        Me.RadioButton752.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton752.Name = "RadioButton752"
        Me.RadioButton752.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton752.TabIndex = 3
        Me.RadioButton752.TabStop = True
        Me.RadioButton752.Tag = "詳細_小規模多機能_訪問体制強化加算,varchar,10,1.なし"
        Me.RadioButton752.Text = "1.なし"
        Me.RadioButton752.UseVisualStyleBackColor = True
        '
        'Label434
        '
        Me.Label434.AutoSize = True
        Me.Label434.Location = New System.Drawing.Point(15, 100)
        Me.Label434.Name = "Label434"
        Me.Label434.Size = New System.Drawing.Size(101, 12)
        Me.Label434.TabIndex = 98
        Me.Label434.Text = "訪問体制強化加算"
        '
        'Panel284
        '
        Me.Panel284.Controls.Add(Me.RadioButton749)
        Me.Panel284.Controls.Add(Me.RadioButton750)
        Me.Panel284.Location = New System.Drawing.Point(179, 75)
        Me.Panel284.Name = "Panel284"
        Me.Panel284.Size = New System.Drawing.Size(297, 20)
        Me.Panel284.TabIndex = 97
        '
        'RadioButton749
        '
        Me.RadioButton749.AutoSize = True
        Me.RadioButton749.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton749.Name = "RadioButton749"
        Me.RadioButton749.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton749.TabIndex = 4
        Me.RadioButton749.TabStop = True
        Me.RadioButton749.Tag = "詳細_小規模多機能_看取り連携体制加算,varchar,10,2.あり"
        Me.RadioButton749.Text = "2.あり"
        Me.RadioButton749.UseVisualStyleBackColor = True
        '
        'RadioButton750
        '
        Me.RadioButton750.AutoSize = True
        Me.RadioButton750.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton750.Name = "RadioButton750"
        Me.RadioButton750.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton750.TabIndex = 3
        Me.RadioButton750.TabStop = True
        Me.RadioButton750.Tag = "詳細_小規模多機能_看取り連携体制加算,varchar,10,1.なし"
        Me.RadioButton750.Text = "1.なし"
        Me.RadioButton750.UseVisualStyleBackColor = True
        '
        'Label433
        '
        Me.Label433.AutoSize = True
        Me.Label433.Location = New System.Drawing.Point(15, 80)
        Me.Label433.Name = "Label433"
        Me.Label433.Size = New System.Drawing.Size(109, 12)
        Me.Label433.TabIndex = 96
        Me.Label433.Text = "看取り連携体制加算"
        '
        'Panel225
        '
        Me.Panel225.Controls.Add(Me.RadioButton867)
        Me.Panel225.Controls.Add(Me.RadioButton755)
        Me.Panel225.Controls.Add(Me.RadioButton554)
        Me.Panel225.Controls.Add(Me.RadioButton555)
        Me.Panel225.Controls.Add(Me.RadioButton556)
        Me.Panel225.Controls.Add(Me.RadioButton557)
        Me.Panel225.Location = New System.Drawing.Point(179, 155)
        Me.Panel225.Name = "Panel225"
        Me.Panel225.Size = New System.Drawing.Size(434, 20)
        Me.Panel225.TabIndex = 93
        '
        'RadioButton867
        '
        Me.RadioButton867.AutoSize = True
        Me.RadioButton867.Location = New System.Drawing.Point(60, 3)
        Me.RadioButton867.Name = "RadioButton867"
        Me.RadioButton867.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton867.TabIndex = 10
        Me.RadioButton867.TabStop = True
        Me.RadioButton867.Tag = "詳細_小規模多機能_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton867.Text = "6.加算Ⅰ"
        Me.RadioButton867.UseVisualStyleBackColor = True
        '
        'RadioButton755
        '
        Me.RadioButton755.AutoSize = True
        Me.RadioButton755.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton755.Name = "RadioButton755"
        Me.RadioButton755.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton755.TabIndex = 9
        Me.RadioButton755.TabStop = True
        Me.RadioButton755.Tag = "詳細_小規模多機能_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton755.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton755.UseVisualStyleBackColor = True
        '
        'RadioButton554
        '
        Me.RadioButton554.AutoSize = True
        Me.RadioButton554.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton554.Name = "RadioButton554"
        Me.RadioButton554.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton554.TabIndex = 8
        Me.RadioButton554.TabStop = True
        Me.RadioButton554.Tag = "詳細_小規模多機能_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton554.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton554.UseVisualStyleBackColor = True
        '
        'RadioButton555
        '
        Me.RadioButton555.AutoSize = True
        Me.RadioButton555.Location = New System.Drawing.Point(290, 3)
        Me.RadioButton555.Name = "RadioButton555"
        Me.RadioButton555.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton555.TabIndex = 7
        Me.RadioButton555.TabStop = True
        Me.RadioButton555.Tag = "詳細_小規模多機能_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton555.Text = "3.加算Ⅳ"
        Me.RadioButton555.UseVisualStyleBackColor = True
        '
        'RadioButton556
        '
        Me.RadioButton556.AutoSize = True
        Me.RadioButton556.Location = New System.Drawing.Point(212, 3)
        Me.RadioButton556.Name = "RadioButton556"
        Me.RadioButton556.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton556.TabIndex = 6
        Me.RadioButton556.TabStop = True
        Me.RadioButton556.Tag = "詳細_小規模多機能_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton556.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton556.UseVisualStyleBackColor = True
        '
        'RadioButton557
        '
        Me.RadioButton557.AutoSize = True
        Me.RadioButton557.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton557.Name = "RadioButton557"
        Me.RadioButton557.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton557.TabIndex = 5
        Me.RadioButton557.TabStop = True
        Me.RadioButton557.Tag = "詳細_小規模多機能_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton557.Text = "1.なし"
        Me.RadioButton557.UseVisualStyleBackColor = True
        '
        'Label355
        '
        Me.Label355.AutoSize = True
        Me.Label355.Location = New System.Drawing.Point(15, 160)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(125, 12)
        Me.Label355.TabIndex = 92
        Me.Label355.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel190
        '
        Me.Panel190.Controls.Add(Me.RadioButton756)
        Me.Panel190.Controls.Add(Me.RadioButton443)
        Me.Panel190.Controls.Add(Me.RadioButton444)
        Me.Panel190.Controls.Add(Me.RadioButton445)
        Me.Panel190.Controls.Add(Me.RadioButton446)
        Me.Panel190.Location = New System.Drawing.Point(179, 135)
        Me.Panel190.Name = "Panel190"
        Me.Panel190.Size = New System.Drawing.Size(433, 20)
        Me.Panel190.TabIndex = 89
        '
        'RadioButton756
        '
        Me.RadioButton756.AutoSize = True
        Me.RadioButton756.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton756.Name = "RadioButton756"
        Me.RadioButton756.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton756.TabIndex = 4
        Me.RadioButton756.TabStop = True
        Me.RadioButton756.Tag = "詳細_小規模多機能_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton756.Text = "5.加算Ⅰイ"
        Me.RadioButton756.UseVisualStyleBackColor = True
        '
        'RadioButton443
        '
        Me.RadioButton443.AutoSize = True
        Me.RadioButton443.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton443.Name = "RadioButton443"
        Me.RadioButton443.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton443.TabIndex = 3
        Me.RadioButton443.TabStop = True
        Me.RadioButton443.Tag = "詳細_小規模多機能_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton443.Text = "4.加算Ⅲ"
        Me.RadioButton443.UseVisualStyleBackColor = True
        '
        'RadioButton444
        '
        Me.RadioButton444.AutoSize = True
        Me.RadioButton444.Location = New System.Drawing.Point(276, 3)
        Me.RadioButton444.Name = "RadioButton444"
        Me.RadioButton444.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton444.TabIndex = 2
        Me.RadioButton444.TabStop = True
        Me.RadioButton444.Tag = "詳細_小規模多機能_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton444.Text = "3.加算Ⅱ"
        Me.RadioButton444.UseVisualStyleBackColor = True
        '
        'RadioButton445
        '
        Me.RadioButton445.AutoSize = True
        Me.RadioButton445.Location = New System.Drawing.Point(174, 3)
        Me.RadioButton445.Name = "RadioButton445"
        Me.RadioButton445.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton445.TabIndex = 1
        Me.RadioButton445.TabStop = True
        Me.RadioButton445.Tag = "詳細_小規模多機能_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton445.Text = "2.加算Ⅰロ"
        Me.RadioButton445.UseVisualStyleBackColor = True
        '
        'RadioButton446
        '
        Me.RadioButton446.AutoSize = True
        Me.RadioButton446.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton446.Name = "RadioButton446"
        Me.RadioButton446.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton446.TabIndex = 0
        Me.RadioButton446.TabStop = True
        Me.RadioButton446.Tag = "詳細_小規模多機能_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton446.Text = "1.なし"
        Me.RadioButton446.UseVisualStyleBackColor = True
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(15, 140)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(138, 12)
        Me.Label285.TabIndex = 88
        Me.Label285.Text = "サービス提供体制強化加算"
        '
        'Panel189
        '
        Me.Panel189.Controls.Add(Me.RadioButton121)
        Me.Panel189.Controls.Add(Me.RadioButton440)
        Me.Panel189.Controls.Add(Me.RadioButton441)
        Me.Panel189.Controls.Add(Me.RadioButton442)
        Me.Panel189.Location = New System.Drawing.Point(179, 55)
        Me.Panel189.Name = "Panel189"
        Me.Panel189.Size = New System.Drawing.Size(384, 20)
        Me.Panel189.TabIndex = 55
        '
        'RadioButton121
        '
        Me.RadioButton121.AutoSize = True
        Me.RadioButton121.Location = New System.Drawing.Point(275, 2)
        Me.RadioButton121.Name = "RadioButton121"
        Me.RadioButton121.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton121.TabIndex = 3
        Me.RadioButton121.TabStop = True
        Me.RadioButton121.Tag = "詳細_小規模多機能_看護職員配置加算,varchar,50,4.加算Ⅲ"
        Me.RadioButton121.Text = "4.加算Ⅲ"
        Me.RadioButton121.UseVisualStyleBackColor = True
        '
        'RadioButton440
        '
        Me.RadioButton440.AutoSize = True
        Me.RadioButton440.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton440.Name = "RadioButton440"
        Me.RadioButton440.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton440.TabIndex = 2
        Me.RadioButton440.TabStop = True
        Me.RadioButton440.Tag = "詳細_小規模多機能_看護職員配置加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton440.Text = "3.加算Ⅱ"
        Me.RadioButton440.UseVisualStyleBackColor = True
        '
        'RadioButton441
        '
        Me.RadioButton441.AutoSize = True
        Me.RadioButton441.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton441.Name = "RadioButton441"
        Me.RadioButton441.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton441.TabIndex = 1
        Me.RadioButton441.TabStop = True
        Me.RadioButton441.Tag = "詳細_小規模多機能_看護職員配置加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton441.Text = "2.加算Ⅰ"
        Me.RadioButton441.UseVisualStyleBackColor = True
        '
        'RadioButton442
        '
        Me.RadioButton442.AutoSize = True
        Me.RadioButton442.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton442.Name = "RadioButton442"
        Me.RadioButton442.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton442.TabIndex = 0
        Me.RadioButton442.TabStop = True
        Me.RadioButton442.Tag = "詳細_小規模多機能_看護職員配置加算,varchar,50,1.なし"
        Me.RadioButton442.Text = "1.なし"
        Me.RadioButton442.UseVisualStyleBackColor = True
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(15, 60)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(101, 12)
        Me.Label284.TabIndex = 54
        Me.Label284.Text = "看護職員配置加算"
        '
        'Panel101
        '
        Me.Panel101.Controls.Add(Me.RadioButton321)
        Me.Panel101.Controls.Add(Me.RadioButton322)
        Me.Panel101.Controls.Add(Me.RadioButton323)
        Me.Panel101.Location = New System.Drawing.Point(179, 15)
        Me.Panel101.Name = "Panel101"
        Me.Panel101.Size = New System.Drawing.Size(297, 20)
        Me.Panel101.TabIndex = 53
        '
        'RadioButton321
        '
        Me.RadioButton321.AutoSize = True
        Me.RadioButton321.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton321.Name = "RadioButton321"
        Me.RadioButton321.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton321.TabIndex = 2
        Me.RadioButton321.TabStop = True
        Me.RadioButton321.Tag = "詳細_小規模多機能_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton321.Text = "3.介護職員"
        Me.RadioButton321.UseVisualStyleBackColor = True
        '
        'RadioButton322
        '
        Me.RadioButton322.AutoSize = True
        Me.RadioButton322.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton322.Name = "RadioButton322"
        Me.RadioButton322.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton322.TabIndex = 1
        Me.RadioButton322.TabStop = True
        Me.RadioButton322.Tag = "詳細_小規模多機能_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton322.Text = "2.看護職員"
        Me.RadioButton322.UseVisualStyleBackColor = True
        '
        'RadioButton323
        '
        Me.RadioButton323.AutoSize = True
        Me.RadioButton323.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton323.Name = "RadioButton323"
        Me.RadioButton323.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton323.TabIndex = 0
        Me.RadioButton323.TabStop = True
        Me.RadioButton323.Tag = "詳細_小規模多機能_職員欠員,varchar,50,1.なし"
        Me.RadioButton323.Text = "1.なし"
        Me.RadioButton323.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(15, 20)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(148, 12)
        Me.Label152.TabIndex = 8
        Me.Label152.Text = "職員の欠員による減算の状況"
        '
        'MyDate1
        '
        Me.MyDate1._MyIsReadOnly = False
        Me.MyDate1._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate1._MyIsボタン表示 = True
        Me.MyDate1._My日付 = New Date(CType(0, Long))
        Me.MyDate1.BackColor = System.Drawing.Color.White
        Me.MyDate1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate1.Location = New System.Drawing.Point(89, 23)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.NotChanging = False
        Me.MyDate1.Size = New System.Drawing.Size(126, 19)
        Me.MyDate1.TabIndex = 90
        Me.MyDate1.Tag = "詳細_小規模多機能_事業開始日,datetime"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(18, 27)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(65, 12)
        Me.Label290.TabIndex = 89
        Me.Label290.Text = "事業開始日"
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Label288)
        Me.GroupBox36.Controls.Add(Me.cmb市町村独自加算)
        Me.GroupBox36.Location = New System.Drawing.Point(7, 55)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(254, 47)
        Me.GroupBox36.TabIndex = 26
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "独自報酬基準"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(16, 21)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(89, 12)
        Me.Label288.TabIndex = 89
        Me.Label288.Text = "市町村独自加算"
        '
        'cmb市町村独自加算
        '
        Me.cmb市町村独自加算.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb市町村独自加算.FormattingEnabled = True
        Me.cmb市町村独自加算.Location = New System.Drawing.Point(111, 17)
        Me.cmb市町村独自加算.Name = "cmb市町村独自加算"
        Me.cmb市町村独自加算.Size = New System.Drawing.Size(138, 20)
        Me.cmb市町村独自加算.TabIndex = 56
        Me.cmb市町村独自加算.Tag = "詳細_小規模多機能_市町村独自加算,varchar,50"
        '
        'GroupBox76
        '
        Me.GroupBox76.Controls.Add(Me.Label148)
        Me.GroupBox76.Controls.Add(Me.Label149)
        Me.GroupBox76.Controls.Add(Me.TextBox13)
        Me.GroupBox76.Controls.Add(Me.Label150)
        Me.GroupBox76.Controls.Add(Me.ComboBox13)
        Me.GroupBox76.Controls.Add(Me.Label151)
        Me.GroupBox76.Location = New System.Drawing.Point(7, 115)
        Me.GroupBox76.Name = "GroupBox76"
        Me.GroupBox76.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox76.TabIndex = 25
        Me.GroupBox76.TabStop = False
        Me.GroupBox76.Text = "割引率・適用条件"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(20, 55)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(50, 12)
        Me.Label148.TabIndex = 17
        Me.Label148.Text = "（コメント）"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(111, 20)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(11, 12)
        Me.Label149.TabIndex = 16
        Me.Label149.Text = "%"
        '
        'TextBox13
        '
        Me.TextBox13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox13.Location = New System.Drawing.Point(75, 15)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(33, 19)
        Me.TextBox13.TabIndex = 15
        Me.TextBox13.Tag = "種類73_割引_小規模多機能,varchar,10"
        Me.TextBox13.Text = "12.34"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(16, 20)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(41, 12)
        Me.Label150.TabIndex = 13
        Me.Label150.Text = "割引率"
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox13.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox13.TabIndex = 12
        Me.ComboBox13.Tag = "種類73_コメント_小規模多機能,varchar,100"
        Me.ComboBox13.Text = "1.なし"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(16, 40)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(53, 12)
        Me.Label151.TabIndex = 11
        Me.Label151.Text = "適用条件"
        '
        'grp25_予防短期老健
        '
        Me.grp25_予防短期老健.Controls.Add(Me.GroupBox54)
        Me.grp25_予防短期老健.Controls.Add(Me.GroupBox12)
        Me.grp25_予防短期老健.Controls.Add(Me.GroupBox13)
        Me.grp25_予防短期老健.Location = New System.Drawing.Point(3, 8500)
        Me.grp25_予防短期老健.Name = "grp25_予防短期老健"
        Me.grp25_予防短期老健.Size = New System.Drawing.Size(915, 420)
        Me.grp25_予防短期老健.TabIndex = 101
        Me.grp25_予防短期老健.TabStop = False
        Me.grp25_予防短期老健.Text = "25.介護予防短期入所老健"
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.radio介護予防短期老健_人員区分_2)
        Me.GroupBox54.Controls.Add(Me.radio介護予防短期老健_人員区分_1)
        Me.GroupBox54.Location = New System.Drawing.Point(6, 204)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(122, 77)
        Me.GroupBox54.TabIndex = 80
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "人員区分"
        '
        'radio介護予防短期老健_人員区分_2
        '
        Me.radio介護予防短期老健_人員区分_2.AutoSize = True
        Me.radio介護予防短期老健_人員区分_2.Location = New System.Drawing.Point(14, 47)
        Me.radio介護予防短期老健_人員区分_2.Name = "radio介護予防短期老健_人員区分_2"
        Me.radio介護予防短期老健_人員区分_2.Size = New System.Drawing.Size(91, 16)
        Me.radio介護予防短期老健_人員区分_2.TabIndex = 9
        Me.radio介護予防短期老健_人員区分_2.TabStop = True
        Me.radio介護予防短期老健_人員区分_2.Tag = "詳細_介護予防短期老健_人員区分,varchar,50,2.在宅強化型"
        Me.radio介護予防短期老健_人員区分_2.Text = "2.在宅強化型"
        Me.radio介護予防短期老健_人員区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_人員区分_1
        '
        Me.radio介護予防短期老健_人員区分_1.AutoSize = True
        Me.radio介護予防短期老健_人員区分_1.Location = New System.Drawing.Point(14, 22)
        Me.radio介護予防短期老健_人員区分_1.Name = "radio介護予防短期老健_人員区分_1"
        Me.radio介護予防短期老健_人員区分_1.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期老健_人員区分_1.TabIndex = 0
        Me.radio介護予防短期老健_人員区分_1.TabStop = True
        Me.radio介護予防短期老健_人員区分_1.Tag = "詳細_介護予防短期老健_人員区分,varchar,50,1.従来型"
        Me.radio介護予防短期老健_人員区分_1.Text = "1.基本型"
        Me.radio介護予防短期老健_人員区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_A)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_9)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_8)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_7)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_6)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_5)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_2)
        Me.GroupBox12.Controls.Add(Me.radio介護予防短期老健_施設区分_1)
        Me.GroupBox12.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(237, 173)
        Me.GroupBox12.TabIndex = 40
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "施設等の区分"
        '
        'radio介護予防短期老健_施設区分_A
        '
        Me.radio介護予防短期老健_施設区分_A.AutoSize = True
        Me.radio介護予防短期老健_施設区分_A.Location = New System.Drawing.Point(16, 139)
        Me.radio介護予防短期老健_施設区分_A.Name = "radio介護予防短期老健_施設区分_A"
        Me.radio介護予防短期老健_施設区分_A.Size = New System.Drawing.Size(199, 16)
        Me.radio介護予防短期老健_施設区分_A.TabIndex = 14
        Me.radio介護予防短期老健_施設区分_A.TabStop = True
        Me.radio介護予防短期老健_施設区分_A.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,A.ユニット型介護介護老人保健施設（Ⅳ）"
        Me.radio介護予防短期老健_施設区分_A.Text = "A.ユニット型介護老人保健施設（Ⅳ）"
        Me.radio介護予防短期老健_施設区分_A.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_9
        '
        Me.radio介護予防短期老健_施設区分_9.AutoSize = True
        Me.radio介護予防短期老健_施設区分_9.Location = New System.Drawing.Point(16, 122)
        Me.radio介護予防短期老健_施設区分_9.Name = "radio介護予防短期老健_施設区分_9"
        Me.radio介護予防短期老健_施設区分_9.Size = New System.Drawing.Size(151, 16)
        Me.radio介護予防短期老健_施設区分_9.TabIndex = 13
        Me.radio介護予防短期老健_施設区分_9.TabStop = True
        Me.radio介護予防短期老健_施設区分_9.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,9.介護老人保健施設（Ⅳ）"
        Me.radio介護予防短期老健_施設区分_9.Text = "9.介護老人保健施設（Ⅳ）"
        Me.radio介護予防短期老健_施設区分_9.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_8
        '
        Me.radio介護予防短期老健_施設区分_8.AutoSize = True
        Me.radio介護予防短期老健_施設区分_8.Location = New System.Drawing.Point(16, 105)
        Me.radio介護予防短期老健_施設区分_8.Name = "radio介護予防短期老健_施設区分_8"
        Me.radio介護予防短期老健_施設区分_8.Size = New System.Drawing.Size(197, 16)
        Me.radio介護予防短期老健_施設区分_8.TabIndex = 12
        Me.radio介護予防短期老健_施設区分_8.TabStop = True
        Me.radio介護予防短期老健_施設区分_8.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,8.ユニット型介護老人保健施設（Ⅲ）"
        Me.radio介護予防短期老健_施設区分_8.Text = "8.ユニット型介護老人保健施設（Ⅲ）"
        Me.radio介護予防短期老健_施設区分_8.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_7
        '
        Me.radio介護予防短期老健_施設区分_7.AutoSize = True
        Me.radio介護予防短期老健_施設区分_7.Location = New System.Drawing.Point(16, 88)
        Me.radio介護予防短期老健_施設区分_7.Name = "radio介護予防短期老健_施設区分_7"
        Me.radio介護予防短期老健_施設区分_7.Size = New System.Drawing.Size(151, 16)
        Me.radio介護予防短期老健_施設区分_7.TabIndex = 11
        Me.radio介護予防短期老健_施設区分_7.TabStop = True
        Me.radio介護予防短期老健_施設区分_7.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,7.介護老人保健施設（Ⅲ）"
        Me.radio介護予防短期老健_施設区分_7.Text = "7.介護老人保健施設（Ⅲ）"
        Me.radio介護予防短期老健_施設区分_7.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_6
        '
        Me.radio介護予防短期老健_施設区分_6.AutoSize = True
        Me.radio介護予防短期老健_施設区分_6.Location = New System.Drawing.Point(16, 71)
        Me.radio介護予防短期老健_施設区分_6.Name = "radio介護予防短期老健_施設区分_6"
        Me.radio介護予防短期老健_施設区分_6.Size = New System.Drawing.Size(197, 16)
        Me.radio介護予防短期老健_施設区分_6.TabIndex = 10
        Me.radio介護予防短期老健_施設区分_6.TabStop = True
        Me.radio介護予防短期老健_施設区分_6.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,6.ユニット型介護老人保健施設（Ⅱ）"
        Me.radio介護予防短期老健_施設区分_6.Text = "6.ユニット型介護老人保健施設（Ⅱ）"
        Me.radio介護予防短期老健_施設区分_6.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_5
        '
        Me.radio介護予防短期老健_施設区分_5.AutoSize = True
        Me.radio介護予防短期老健_施設区分_5.Location = New System.Drawing.Point(16, 54)
        Me.radio介護予防短期老健_施設区分_5.Name = "radio介護予防短期老健_施設区分_5"
        Me.radio介護予防短期老健_施設区分_5.Size = New System.Drawing.Size(151, 16)
        Me.radio介護予防短期老健_施設区分_5.TabIndex = 9
        Me.radio介護予防短期老健_施設区分_5.TabStop = True
        Me.radio介護予防短期老健_施設区分_5.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,5.介護老人保健施設（Ⅱ）"
        Me.radio介護予防短期老健_施設区分_5.Text = "5.介護老人保健施設（Ⅱ）"
        Me.radio介護予防短期老健_施設区分_5.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_2
        '
        Me.radio介護予防短期老健_施設区分_2.AutoSize = True
        Me.radio介護予防短期老健_施設区分_2.Location = New System.Drawing.Point(16, 37)
        Me.radio介護予防短期老健_施設区分_2.Name = "radio介護予防短期老健_施設区分_2"
        Me.radio介護予防短期老健_施設区分_2.Size = New System.Drawing.Size(197, 16)
        Me.radio介護予防短期老健_施設区分_2.TabIndex = 4
        Me.radio介護予防短期老健_施設区分_2.TabStop = True
        Me.radio介護予防短期老健_施設区分_2.Tag = "詳細_介護予防短期老健_施設区分,varchar,50,2.ユニット型介護老人保健施設"
        Me.radio介護予防短期老健_施設区分_2.Text = "2.ユニット型介護老人保健施設（Ⅰ）"
        Me.radio介護予防短期老健_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期老健_施設区分_1
        '
        Me.radio介護予防短期老健_施設区分_1.AutoSize = True
        Me.radio介護予防短期老健_施設区分_1.Location = New System.Drawing.Point(16, 20)
        Me.radio介護予防短期老健_施設区分_1.Name = "radio介護予防短期老健_施設区分_1"
    End Sub
End Class
