Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart26()
        Me.Panel427.Controls.Add(Me.RadioButton1072)
        Me.Panel427.Location = New System.Drawing.Point(179, 220)
        Me.Panel427.Name = "Panel427"
        Me.Panel427.Size = New System.Drawing.Size(297, 20)
        Me.Panel427.TabIndex = 97
        'RadioButton1048
        Me.RadioButton1048.AutoSize = True
        Me.RadioButton1048.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1048.Name = "RadioButton1048"
        Me.RadioButton1048.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1048.TabIndex = 10
        Me.RadioButton1048.TabStop = True
        Me.RadioButton1048.Tag = "詳細_地域密着通所介護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1048.Text = "2.加算Ⅰ"
        Me.RadioButton1048.UseVisualStyleBackColor = True
        'RadioButton1069
        Me.RadioButton1069.AutoSize = True
        Me.RadioButton1069.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1069.Name = "RadioButton1069"
        Me.RadioButton1069.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1069.TabIndex = 11
        Me.RadioButton1069.TabStop = True
        Me.RadioButton1069.Tag = "詳細_地域密着通所介護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1069.Text = "3.加算Ⅱ"
        Me.RadioButton1069.UseVisualStyleBackColor = True
        'RadioButton1072
        Me.RadioButton1072.AutoSize = True
        Me.RadioButton1072.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1072.Name = "RadioButton1072"
        Me.RadioButton1072.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1072.TabIndex = 5
        Me.RadioButton1072.TabStop = True
        Me.RadioButton1072.Tag = "詳細_地域密着通所介護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1072.Text = "1.なし"
        Me.RadioButton1072.UseVisualStyleBackColor = True
        'Label679
        Me.Label679.AutoSize = True
        Me.Label679.Location = New System.Drawing.Point(15, 220)
        Me.Label679.Name = "Label679"
        Me.Label679.Size = New System.Drawing.Size(161, 24)
        Me.Label679.TabIndex = 96
        Me.Label679.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        'Panel394
        Me.Panel394.Controls.Add(Me.RadioButton294)
        Me.Panel394.Controls.Add(Me.RadioButton1033)
        Me.Panel394.Location = New System.Drawing.Point(179, 95)
        Me.Panel394.Name = "Panel394"
        Me.Panel394.Size = New System.Drawing.Size(297, 20)
        Me.Panel394.TabIndex = 95
        'RadioButton294
        Me.RadioButton294.AutoSize = True
        Me.RadioButton294.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton294.Name = "RadioButton294"
        Me.RadioButton294.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton294.TabIndex = 1
        Me.RadioButton294.TabStop = True
        Me.RadioButton294.Tag = "詳細_地域密着通所介護_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton294.Text = "2.あり"
        Me.RadioButton294.UseVisualStyleBackColor = True
        'RadioButton1033
        Me.RadioButton1033.AutoSize = True
        Me.RadioButton1033.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1033.Name = "RadioButton1033"
        Me.RadioButton1033.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1033.TabIndex = 0
        Me.RadioButton1033.TabStop = True
        Me.RadioButton1033.Tag = "詳細_地域密着通所介護_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton1033.Text = "1.なし"
        Me.RadioButton1033.UseVisualStyleBackColor = True
        'Label649
        Me.Label649.AutoSize = True
        Me.Label649.Location = New System.Drawing.Point(15, 100)
        Me.Label649.Name = "Label649"
        Me.Label649.Size = New System.Drawing.Size(125, 12)
        Me.Label649.TabIndex = 94
        Me.Label649.Text = "生活機能向上連携加算"
        'Panel223
        Me.Panel223.Controls.Add(Me.RadioButton814)
        Me.Panel223.Controls.Add(Me.RadioButton742)
        Me.Panel223.Controls.Add(Me.RadioButton546)
        Me.Panel223.Controls.Add(Me.RadioButton547)
        Me.Panel223.Controls.Add(Me.RadioButton548)
        Me.Panel223.Controls.Add(Me.RadioButton549)
        Me.Panel223.Location = New System.Drawing.Point(179, 195)
        Me.Panel223.Name = "Panel223"
        Me.Panel223.Size = New System.Drawing.Size(429, 20)
        Me.Panel223.TabIndex = 93
        'RadioButton814
        Me.RadioButton814.AutoSize = True
        Me.RadioButton814.Location = New System.Drawing.Point(56, 3)
        Me.RadioButton814.Name = "RadioButton814"
        Me.RadioButton814.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton814.TabIndex = 10
        Me.RadioButton814.TabStop = True
        Me.RadioButton814.Tag = "詳細_地域密着通所介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton814.Text = "6.加算Ⅰ"
        Me.RadioButton814.UseVisualStyleBackColor = True
        'RadioButton742
        Me.RadioButton742.AutoSize = True
        Me.RadioButton742.Location = New System.Drawing.Point(124, 3)
        Me.RadioButton742.Name = "RadioButton742"
        Me.RadioButton742.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton742.TabIndex = 9
        Me.RadioButton742.TabStop = True
        Me.RadioButton742.Tag = "詳細_地域密着通所介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton742.Text = "5.加算Ⅱ"
        Me.RadioButton742.UseVisualStyleBackColor = True
        'RadioButton546
        Me.RadioButton546.AutoSize = True
        Me.RadioButton546.Location = New System.Drawing.Point(357, 3)
        Me.RadioButton546.Name = "RadioButton546"
        Me.RadioButton546.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton546.TabIndex = 8
        Me.RadioButton546.TabStop = True
        Me.RadioButton546.Tag = "詳細_地域密着通所介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton546.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton546.UseVisualStyleBackColor = True
        'RadioButton547
        Me.RadioButton547.AutoSize = True
        Me.RadioButton547.Location = New System.Drawing.Point(280, 3)
        Me.RadioButton547.Name = "RadioButton547"
        Me.RadioButton547.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton547.TabIndex = 7
        Me.RadioButton547.TabStop = True
        Me.RadioButton547.Tag = "詳細_地域密着通所介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton547.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton547.UseVisualStyleBackColor = True
        'RadioButton548
        Me.RadioButton548.AutoSize = True
        Me.RadioButton548.Location = New System.Drawing.Point(201, 3)
        Me.RadioButton548.Name = "RadioButton548"
        Me.RadioButton548.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton548.TabIndex = 6
        Me.RadioButton548.TabStop = True
        Me.RadioButton548.Tag = "詳細_地域密着通所介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton548.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton548.UseVisualStyleBackColor = True
        'RadioButton549
        Me.RadioButton549.AutoSize = True
        Me.RadioButton549.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton549.Name = "RadioButton549"
        Me.RadioButton549.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton549.TabIndex = 5
        Me.RadioButton549.TabStop = True
        Me.RadioButton549.Tag = "詳細_地域密着通所介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton549.Text = "1.なし"
        Me.RadioButton549.UseVisualStyleBackColor = True
        'Label353
        Me.Label353.AutoSize = True
        Me.Label353.Location = New System.Drawing.Point(15, 200)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(125, 12)
        Me.Label353.TabIndex = 92
        Me.Label353.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'Panel188
        Me.Panel188.Controls.Add(Me.RadioButton430)
        Me.Panel188.Controls.Add(Me.RadioButton439)
        Me.Panel188.Location = New System.Drawing.Point(179, 115)
        Me.Panel188.Name = "Panel188"
        Me.Panel188.Size = New System.Drawing.Size(297, 20)
        Me.Panel188.TabIndex = 91
        'RadioButton430
        Me.RadioButton430.AutoSize = True
        Me.RadioButton430.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton430.Name = "RadioButton430"
        Me.RadioButton430.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton430.TabIndex = 1
        Me.RadioButton430.TabStop = True
        Me.RadioButton430.Tag = "詳細_地域密着通所介護_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton430.Text = "2.あり"
        Me.RadioButton430.UseVisualStyleBackColor = True
        'RadioButton439
        Me.RadioButton439.AutoSize = True
        Me.RadioButton439.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton439.Name = "RadioButton439"
        Me.RadioButton439.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton439.TabIndex = 0
        Me.RadioButton439.TabStop = True
        Me.RadioButton439.Tag = "詳細_地域密着通所介護_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton439.Text = "1.なし"
        Me.RadioButton439.UseVisualStyleBackColor = True
        'Label283
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(15, 120)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(161, 12)
        Me.Label283.TabIndex = 90
        Me.Label283.Text = "若年性認知症利用者受入加算"
        'Panel185
        Me.Panel185.Controls.Add(Me.RadioButton741)
        Me.Panel185.Controls.Add(Me.RadioButton431)
        Me.Panel185.Controls.Add(Me.RadioButton435)
        Me.Panel185.Controls.Add(Me.RadioButton438)
        Me.Panel185.Location = New System.Drawing.Point(179, 175)
        Me.Panel185.Name = "Panel185"
        Me.Panel185.Size = New System.Drawing.Size(438, 20)
        Me.Panel185.TabIndex = 89
        'RadioButton741
        Me.RadioButton741.AutoSize = True
        Me.RadioButton741.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton741.Name = "RadioButton741"
        Me.RadioButton741.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton741.TabIndex = 3
        Me.RadioButton741.TabStop = True
        Me.RadioButton741.Tag = "詳細_地域密着通所介護_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton741.Text = "4.加算Ⅰイ"
        Me.RadioButton741.UseVisualStyleBackColor = True
        'RadioButton431
        Me.RadioButton431.AutoSize = True
        Me.RadioButton431.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton431.Name = "RadioButton431"
        Me.RadioButton431.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton431.TabIndex = 2
        Me.RadioButton431.TabStop = True
        Me.RadioButton431.Tag = "詳細_地域密着通所介護_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton431.Text = "3.加算Ⅱ"
        Me.RadioButton431.UseVisualStyleBackColor = True
        'RadioButton435
        Me.RadioButton435.AutoSize = True
        Me.RadioButton435.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton435.Name = "RadioButton435"
        Me.RadioButton435.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton435.TabIndex = 1
        Me.RadioButton435.TabStop = True
        Me.RadioButton435.Tag = "詳細_地域密着通所介護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton435.Text = "2.加算Ⅰロ"
        Me.RadioButton435.UseVisualStyleBackColor = True
        'RadioButton438
        Me.RadioButton438.AutoSize = True
        Me.RadioButton438.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton438.Name = "RadioButton438"
        Me.RadioButton438.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton438.TabIndex = 0
        Me.RadioButton438.TabStop = True
        Me.RadioButton438.Tag = "詳細_地域密着通所介護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton438.Text = "1.なし"
        Me.RadioButton438.UseVisualStyleBackColor = True
        'Label280
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(15, 180)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(138, 12)
        Me.Label280.TabIndex = 88
        Me.Label280.Text = "サービス提供体制強化加算"
        'Panel90
        Me.Panel90.Controls.Add(Me.RadioButton301)
        Me.Panel90.Controls.Add(Me.RadioButton306)
        Me.Panel90.Location = New System.Drawing.Point(179, 75)
        Me.Panel90.Name = "Panel90"
        Me.Panel90.Size = New System.Drawing.Size(297, 20)
        Me.Panel90.TabIndex = 54
        'RadioButton301
        Me.RadioButton301.AutoSize = True
        Me.RadioButton301.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton301.Name = "RadioButton301"
        Me.RadioButton301.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton301.TabIndex = 1
        Me.RadioButton301.TabStop = True
        Me.RadioButton301.Tag = "詳細_地域密着通所介護_機能訓練体制,varchar,50,2.あり"
        Me.RadioButton301.Text = "2.あり"
        Me.RadioButton301.UseVisualStyleBackColor = True
        'RadioButton306
        Me.RadioButton306.AutoSize = True
        Me.RadioButton306.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton306.Name = "RadioButton306"
        Me.RadioButton306.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton306.TabIndex = 0
        Me.RadioButton306.TabStop = True
        Me.RadioButton306.Tag = "詳細_地域密着通所介護_機能訓練体制,varchar,50,1.なし"
        Me.RadioButton306.Text = "1.なし"
        Me.RadioButton306.UseVisualStyleBackColor = True
        'Panel93
        Me.Panel93.Controls.Add(Me.RadioButton307)
        Me.Panel93.Controls.Add(Me.RadioButton308)
        Me.Panel93.Controls.Add(Me.RadioButton309)
        Me.Panel93.Location = New System.Drawing.Point(179, 15)
        Me.Panel93.Name = "Panel93"
        Me.Panel93.Size = New System.Drawing.Size(297, 20)
        Me.Panel93.TabIndex = 52
        'RadioButton307
        Me.RadioButton307.AutoSize = True
        Me.RadioButton307.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton307.Name = "RadioButton307"
        Me.RadioButton307.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton307.TabIndex = 2
        Me.RadioButton307.TabStop = True
        Me.RadioButton307.Tag = "詳細_地域密着通所介護_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton307.Text = "3.介護職員"
        Me.RadioButton307.UseVisualStyleBackColor = True
        'RadioButton308
        Me.RadioButton308.AutoSize = True
        Me.RadioButton308.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton308.Name = "RadioButton308"
        Me.RadioButton308.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton308.TabIndex = 1
        Me.RadioButton308.TabStop = True
        Me.RadioButton308.Tag = "詳細_地域密着通所介護_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton308.Text = "2.看護職員"
        Me.RadioButton308.UseVisualStyleBackColor = True
        'RadioButton309
        Me.RadioButton309.AutoSize = True
        Me.RadioButton309.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton309.Name = "RadioButton309"
        Me.RadioButton309.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton309.TabIndex = 0
        Me.RadioButton309.TabStop = True
        Me.RadioButton309.Tag = "詳細_地域密着通所介護_職員欠員,varchar,50,1.なし"
        Me.RadioButton309.Text = "1.なし"
        Me.RadioButton309.UseVisualStyleBackColor = True
        'Label137
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(15, 80)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(101, 12)
        Me.Label137.TabIndex = 53
        Me.Label137.Text = "個別機能訓練体制"
        'Label138
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(15, 20)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(148, 12)
        Me.Label138.TabIndex = 17
        Me.Label138.Text = "職員の欠員による減算の状況"
        'Panel96
        Me.Panel96.Controls.Add(Me.RadioButton310)
        Me.Panel96.Controls.Add(Me.RadioButton311)
        Me.Panel96.Location = New System.Drawing.Point(179, 155)
        Me.Panel96.Name = "Panel96"
        Me.Panel96.Size = New System.Drawing.Size(297, 20)
        Me.Panel96.TabIndex = 15
        'RadioButton310
        Me.RadioButton310.AutoSize = True
        Me.RadioButton310.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton310.Name = "RadioButton310"
        Me.RadioButton310.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton310.TabIndex = 1
        Me.RadioButton310.TabStop = True
        Me.RadioButton310.Tag = "詳細_地域密着通所介護_口腔機能,varchar,50,2.あり"
        Me.RadioButton310.Text = "2.あり"
        Me.RadioButton310.UseVisualStyleBackColor = True
        'RadioButton311
        Me.RadioButton311.AutoSize = True
        Me.RadioButton311.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton311.Name = "RadioButton311"
        Me.RadioButton311.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton311.TabIndex = 0
        Me.RadioButton311.TabStop = True
        Me.RadioButton311.Tag = "詳細_地域密着通所介護_口腔機能,varchar,50,1.なし"
        Me.RadioButton311.Text = "1.なし"
        Me.RadioButton311.UseVisualStyleBackColor = True
        'Panel97
        Me.Panel97.Controls.Add(Me.RadioButton312)
        Me.Panel97.Controls.Add(Me.RadioButton313)
        Me.Panel97.Location = New System.Drawing.Point(179, 135)
        Me.Panel97.Name = "Panel97"
        Me.Panel97.Size = New System.Drawing.Size(297, 20)
        Me.Panel97.TabIndex = 14
        'RadioButton312
        Me.RadioButton312.AutoSize = True
        Me.RadioButton312.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton312.Name = "RadioButton312"
        Me.RadioButton312.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton312.TabIndex = 1
        Me.RadioButton312.TabStop = True
        Me.RadioButton312.Tag = "詳細_地域密着通所介護_栄養改善体制,varchar,50,2.あり"
        Me.RadioButton312.Text = "2.あり"
        Me.RadioButton312.UseVisualStyleBackColor = True
        'RadioButton313
        Me.RadioButton313.AutoSize = True
        Me.RadioButton313.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton313.Name = "RadioButton313"
        Me.RadioButton313.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton313.TabIndex = 0
        Me.RadioButton313.TabStop = True
        Me.RadioButton313.Tag = "詳細_地域密着通所介護_栄養改善体制,varchar,50,1.なし"
        Me.RadioButton313.Text = "1.なし"
        Me.RadioButton313.UseVisualStyleBackColor = True
        'Panel98
        Me.Panel98.Controls.Add(Me.RadioButton314)
        Me.Panel98.Controls.Add(Me.RadioButton315)
        Me.Panel98.Location = New System.Drawing.Point(179, 55)
        Me.Panel98.Name = "Panel98"
        Me.Panel98.Size = New System.Drawing.Size(297, 20)
        Me.Panel98.TabIndex = 12
        'RadioButton314
        Me.RadioButton314.AutoSize = True
        Me.RadioButton314.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton314.Name = "RadioButton314"
        Me.RadioButton314.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton314.TabIndex = 1
        Me.RadioButton314.TabStop = True
        Me.RadioButton314.Tag = "詳細_地域密着通所介護_入浴介助,varchar,50,2.あり"
        Me.RadioButton314.Text = "2.あり"
        Me.RadioButton314.UseVisualStyleBackColor = True
        'RadioButton315
        Me.RadioButton315.AutoSize = True
        Me.RadioButton315.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton315.Name = "RadioButton315"
        Me.RadioButton315.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton315.TabIndex = 0
        Me.RadioButton315.TabStop = True
        Me.RadioButton315.Tag = "詳細_地域密着通所介護_入浴介助,varchar,50,1.なし"
        Me.RadioButton315.Text = "1.なし"
        Me.RadioButton315.UseVisualStyleBackColor = True
        'Panel99
        Me.Panel99.Controls.Add(Me.RadioButton316)
        Me.Panel99.Controls.Add(Me.RadioButton317)
        Me.Panel99.Location = New System.Drawing.Point(179, 35)
        Me.Panel99.Name = "Panel99"
        Me.Panel99.Size = New System.Drawing.Size(297, 20)
        Me.Panel99.TabIndex = 11
        'RadioButton316
        Me.RadioButton316.AutoSize = True
        Me.RadioButton316.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton316.Name = "RadioButton316"
        Me.RadioButton316.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton316.TabIndex = 1
        Me.RadioButton316.TabStop = True
        Me.RadioButton316.Tag = "詳細_地域密着通所介護_時間延長,varchar,50,2.対応可"
        Me.RadioButton316.Text = "2.対応可"
        Me.RadioButton316.UseVisualStyleBackColor = True
        'RadioButton317
        Me.RadioButton317.AutoSize = True
        Me.RadioButton317.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton317.Name = "RadioButton317"
        Me.RadioButton317.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton317.TabIndex = 0
        Me.RadioButton317.TabStop = True
        Me.RadioButton317.Tag = "詳細_地域密着通所介護_時間延長,varchar,50,1.対応不可"
        Me.RadioButton317.Text = "1.対応不可"
        Me.RadioButton317.UseVisualStyleBackColor = True
        'Label139
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(15, 160)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(101, 12)
        Me.Label139.TabIndex = 7
        Me.Label139.Text = "口腔機能向上体制"
        'Label140
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(15, 140)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(77, 12)
        Me.Label140.TabIndex = 6
        Me.Label140.Text = "栄養改善体制"
        'Label141
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(15, 60)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(77, 12)
        Me.Label141.TabIndex = 4
        Me.Label141.Text = "入浴介助体制"
        'Label142
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(15, 40)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(114, 12)
        Me.Label142.TabIndex = 3
        Me.Label142.Text = "時間延長サービス体制"
        'CheckBox9
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(14, 303)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox9.TabIndex = 29
        Me.CheckBox9.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox9.UseVisualStyleBackColor = True
        'grp21_短期入所
        Me.grp21_短期入所.Controls.Add(Me.GroupBox15)
        Me.grp21_短期入所.Controls.Add(Me.GroupBox16)
        Me.grp21_短期入所.Controls.Add(Me.GroupBox17)
        Me.grp21_短期入所.Location = New System.Drawing.Point(3, 7185)
        Me.grp21_短期入所.Name = "grp21_短期入所"
        Me.grp21_短期入所.Size = New System.Drawing.Size(915, 488)
        Me.grp21_短期入所.TabIndex = 104
        Me.grp21_短期入所.TabStop = False
        Me.grp21_短期入所.Text = "21.短期入所生活"
        'GroupBox15
        Me.GroupBox15.Controls.Add(Me.Label69)
        Me.GroupBox15.Controls.Add(Me.Label70)
        Me.GroupBox15.Controls.Add(Me.TextBox8)
        Me.GroupBox15.Controls.Add(Me.Label71)
        Me.GroupBox15.Controls.Add(Me.ComboBox3)
        Me.GroupBox15.Controls.Add(Me.Label72)
        Me.GroupBox15.Location = New System.Drawing.Point(4, 198)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox15.TabIndex = 23
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "割引率・適用条件"
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(20, 55)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(50, 12)
        Me.Label69.TabIndex = 17
        Me.Label69.Text = "（コメント）"
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(111, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(11, 12)
        Me.Label70.TabIndex = 16
        Me.Label70.Text = "%"
        'TextBox8
        Me.TextBox8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox8.Location = New System.Drawing.Point(75, 15)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(33, 19)
        Me.TextBox8.TabIndex = 15
        Me.TextBox8.Tag = "種類21_割引_短期生活,varchar,10"
        Me.TextBox8.Text = "12.34"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(16, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(41, 12)
        Me.Label71.TabIndex = 13
        Me.Label71.Text = "割引率"
        'ComboBox3
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox3.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox3.TabIndex = 12
        Me.ComboBox3.Tag = "種類21_コメント_短期生活,varchar,100"
        Me.ComboBox3.Text = "1.なし"
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(16, 40)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(53, 12)
        Me.Label72.TabIndex = 11
        Me.Label72.Text = "適用条件"
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.radio短期生活_施設区分_4)
        Me.GroupBox16.Controls.Add(Me.radio短期生活_施設区分_3)
        Me.GroupBox16.Controls.Add(Me.radio短期生活_施設区分_2)
        Me.GroupBox16.Controls.Add(Me.radio短期生活_施設区分_1)
        Me.GroupBox16.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(175, 101)
        Me.GroupBox16.TabIndex = 22
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "施設等の区分"
        'radio短期生活_施設区分_4
        Me.radio短期生活_施設区分_4.AutoSize = True
        Me.radio短期生活_施設区分_4.Location = New System.Drawing.Point(16, 80)
        Me.radio短期生活_施設区分_4.Name = "radio短期生活_施設区分_4"
        Me.radio短期生活_施設区分_4.Size = New System.Drawing.Size(155, 16)
        Me.radio短期生活_施設区分_4.TabIndex = 3
        Me.radio短期生活_施設区分_4.TabStop = True
        Me.radio短期生活_施設区分_4.Tag = "詳細_短期生活_施設区分,varchar,50,4.併設型ユニット型"
        Me.radio短期生活_施設区分_4.Text = "4.併設型・空床型ユニット型"
        Me.radio短期生活_施設区分_4.UseVisualStyleBackColor = True
        'radio短期生活_施設区分_3
        Me.radio短期生活_施設区分_3.AutoSize = True
        Me.radio短期生活_施設区分_3.Location = New System.Drawing.Point(16, 60)
        Me.radio短期生活_施設区分_3.Name = "radio短期生活_施設区分_3"
        Me.radio短期生活_施設区分_3.Size = New System.Drawing.Size(113, 16)
        Me.radio短期生活_施設区分_3.TabIndex = 2
        Me.radio短期生活_施設区分_3.TabStop = True
        Me.radio短期生活_施設区分_3.Tag = "詳細_短期生活_施設区分,varchar,50,3.単独型ユニット型"
        Me.radio短期生活_施設区分_3.Text = "3.単独型ユニット型"
        Me.radio短期生活_施設区分_3.UseVisualStyleBackColor = True
        'radio短期生活_施設区分_2
        Me.radio短期生活_施設区分_2.AutoSize = True
        Me.radio短期生活_施設区分_2.Location = New System.Drawing.Point(16, 40)
        Me.radio短期生活_施設区分_2.Name = "radio短期生活_施設区分_2"
        Me.radio短期生活_施設区分_2.Size = New System.Drawing.Size(109, 16)
        Me.radio短期生活_施設区分_2.TabIndex = 1
        Me.radio短期生活_施設区分_2.TabStop = True
        Me.radio短期生活_施設区分_2.Tag = "詳細_短期生活_施設区分,varchar,50,2.併設型"
        Me.radio短期生活_施設区分_2.Text = "2.併設型・空床型"
        Me.radio短期生活_施設区分_2.UseVisualStyleBackColor = True
        'radio短期生活_施設区分_1
        Me.radio短期生活_施設区分_1.AutoSize = True
        Me.radio短期生活_施設区分_1.Location = New System.Drawing.Point(16, 20)
        Me.radio短期生活_施設区分_1.Name = "radio短期生活_施設区分_1"
        Me.radio短期生活_施設区分_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期生活_施設区分_1.TabIndex = 0
        Me.radio短期生活_施設区分_1.TabStop = True
        Me.radio短期生活_施設区分_1.Tag = "詳細_短期生活_施設区分,varchar,50,1.単独型"
        Me.radio短期生活_施設区分_1.Text = "1.単独型"
        Me.radio短期生活_施設区分_1.UseVisualStyleBackColor = True
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.Panel432)
        Me.GroupBox17.Controls.Add(Me.Label684)
        Me.GroupBox17.Controls.Add(Me.grp利用定員)
        Me.GroupBox17.Controls.Add(Me.Panel376)
        Me.GroupBox17.Controls.Add(Me.Label206)
        Me.GroupBox17.Controls.Add(Me.Panel377)
        Me.GroupBox17.Controls.Add(Me.Label632)
        Me.GroupBox17.Controls.Add(Me.Panel378)
        Me.GroupBox17.Controls.Add(Me.Label633)
        Me.GroupBox17.Controls.Add(Me.Panel375)
        Me.GroupBox17.Controls.Add(Me.Label631)
        Me.GroupBox17.Controls.Add(Me.Panel374)
        Me.GroupBox17.Controls.Add(Me.Label630)
        Me.GroupBox17.Controls.Add(Me.Panel372)
        Me.GroupBox17.Controls.Add(Me.Label628)
        Me.GroupBox17.Controls.Add(Me.Panel270)
        Me.GroupBox17.Controls.Add(Me.Label419)
        Me.GroupBox17.Controls.Add(Me.Panel269)
        Me.GroupBox17.Controls.Add(Me.Label418)
        Me.GroupBox17.Controls.Add(Me.Panel205)
        Me.GroupBox17.Controls.Add(Me.Label335)
        Me.GroupBox17.Controls.Add(Me.Panel46)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.Panel162)
        Me.GroupBox17.Controls.Add(Me.Label257)
        Me.GroupBox17.Controls.Add(Me.Panel40)
        Me.GroupBox17.Controls.Add(Me.Label75)
        Me.GroupBox17.Controls.Add(Me.Panel161)
        Me.GroupBox17.Controls.Add(Me.Label256)
        Me.GroupBox17.Controls.Add(Me.Panel160)
        Me.GroupBox17.Controls.Add(Me.Label255)
        Me.GroupBox17.Controls.Add(Me.Panel42)
        Me.GroupBox17.Controls.Add(Me.Label73)
        Me.GroupBox17.Controls.Add(Me.Panel39)
        Me.GroupBox17.Controls.Add(Me.Panel51)
        Me.GroupBox17.Controls.Add(Me.Panel52)
        Me.GroupBox17.Controls.Add(Me.Panel53)
        Me.GroupBox17.Controls.Add(Me.Label74)
        Me.GroupBox17.Controls.Add(Me.Label78)
        Me.GroupBox17.Controls.Add(Me.Label79)
        Me.GroupBox17.Controls.Add(Me.Label80)
        Me.GroupBox17.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(634, 461)
        Me.GroupBox17.TabIndex = 21
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "その他該当する体制等"
        'Panel432
        Me.Panel432.Controls.Add(Me.RadioButton1085)
        Me.Panel432.Controls.Add(Me.RadioButton1086)
        Me.Panel432.Controls.Add(Me.RadioButton1087)
        Me.Panel432.Location = New System.Drawing.Point(178, 410)
        Me.Panel432.Name = "Panel432"
        Me.Panel432.Size = New System.Drawing.Size(297, 20)
        Me.Panel432.TabIndex = 168
        'RadioButton1085
        Me.RadioButton1085.AutoSize = True
        Me.RadioButton1085.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1085.Name = "RadioButton1085"
        Me.RadioButton1085.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1085.TabIndex = 10
        Me.RadioButton1085.TabStop = True
        Me.RadioButton1085.Tag = "詳細_短期生活_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1085.Text = "2.加算Ⅰ"
        Me.RadioButton1085.UseVisualStyleBackColor = True
        'RadioButton1086
        Me.RadioButton1086.AutoSize = True
        Me.RadioButton1086.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1086.Name = "RadioButton1086"
        Me.RadioButton1086.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1086.TabIndex = 11
        Me.RadioButton1086.TabStop = True
        Me.RadioButton1086.Tag = "詳細_短期生活_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1086.Text = "3.加算Ⅱ"
        Me.RadioButton1086.UseVisualStyleBackColor = True
        'RadioButton1087
        Me.RadioButton1087.AutoSize = True
        Me.RadioButton1087.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1087.Name = "RadioButton1087"
        Me.RadioButton1087.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1087.TabIndex = 5
        Me.RadioButton1087.TabStop = True
        Me.RadioButton1087.Tag = "詳細_短期生活_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1087.Text = "1.なし"
        Me.RadioButton1087.UseVisualStyleBackColor = True
        'Label684
        Me.Label684.AutoSize = True
        Me.Label684.Location = New System.Drawing.Point(15, 410)
        Me.Label684.Name = "Label684"
        Me.Label684.Size = New System.Drawing.Size(161, 24)
        Me.Label684.TabIndex = 167
        Me.Label684.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        'grp利用定員
        Me.grp利用定員.Controls.Add(Me.radio定員数区分_1)
        Me.grp利用定員.Controls.Add(Me.radio定員数区分_2)
        Me.grp利用定員.Location = New System.Drawing.Point(478, 170)
        Me.grp利用定員.Name = "grp利用定員"
        Me.grp利用定員.Size = New System.Drawing.Size(150, 62)
        Me.grp利用定員.TabIndex = 43
        Me.grp利用定員.TabStop = False
        Me.grp利用定員.Text = "利用定員"
        'radio定員数区分_1
        Me.radio定員数区分_1.AutoSize = True
        Me.radio定員数区分_1.Location = New System.Drawing.Point(8, 18)
        Me.radio定員数区分_1.Name = "radio定員数区分_1"
        Me.radio定員数区分_1.Size = New System.Drawing.Size(79, 16)
        Me.radio定員数区分_1.TabIndex = 0
        Me.radio定員数区分_1.TabStop = True
        Me.radio定員数区分_1.Tag = "詳細_短期生活_定員数区分,varchar,50,1.29人以下"
        Me.radio定員数区分_1.Text = "1.29人以下"
        Me.radio定員数区分_1.UseVisualStyleBackColor = True
        'radio定員数区分_2
        Me.radio定員数区分_2.AutoSize = True
        Me.radio定員数区分_2.Location = New System.Drawing.Point(8, 37)
        Me.radio定員数区分_2.Name = "radio定員数区分_2"
        Me.radio定員数区分_2.Size = New System.Drawing.Size(127, 16)
        Me.radio定員数区分_2.TabIndex = 4
        Me.radio定員数区分_2.TabStop = True
        Me.radio定員数区分_2.Tag = "詳細_短期生活_定員数区分,varchar,50,2.30人以上50人以下"
        Me.radio定員数区分_2.Text = "2.30人以上50人以下"
        Me.radio定員数区分_2.UseVisualStyleBackColor = True
        'Panel376
        Me.Panel376.Controls.Add(Me.RadioButton993)
        Me.Panel376.Controls.Add(Me.RadioButton994)
        Me.Panel376.Location = New System.Drawing.Point(178, 125)
        Me.Panel376.Name = "Panel376"
        Me.Panel376.Size = New System.Drawing.Size(271, 20)
        Me.Panel376.TabIndex = 109
        'RadioButton993
        Me.RadioButton993.AutoSize = True
        Me.RadioButton993.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton993.Name = "RadioButton993"
        Me.RadioButton993.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton993.TabIndex = 1
        Me.RadioButton993.TabStop = True
        Me.RadioButton993.Tag = "詳細_短期生活_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton993.Text = "2.あり"
        Me.RadioButton993.UseVisualStyleBackColor = True
        'RadioButton994
        Me.RadioButton994.AutoSize = True
        Me.RadioButton994.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton994.Name = "RadioButton994"
        Me.RadioButton994.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton994.TabIndex = 0
        Me.RadioButton994.TabStop = True
        Me.RadioButton994.Tag = "詳細_短期生活_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton994.Text = "1.なし"
        Me.RadioButton994.UseVisualStyleBackColor = True
        'Label206
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(15, 130)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(125, 12)
        Me.Label206.TabIndex = 108
        Me.Label206.Text = "生活機能向上連携加算"
        'Panel377
        Me.Panel377.Controls.Add(Me.RadioButton995)
        Me.Panel377.Controls.Add(Me.RadioButton996)
        Me.Panel377.Location = New System.Drawing.Point(178, 105)
        Me.Panel377.Name = "Panel377"
        Me.Panel377.Size = New System.Drawing.Size(271, 20)
        Me.Panel377.TabIndex = 107
        'RadioButton995
        Me.RadioButton995.AutoSize = True
        Me.RadioButton995.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton995.Name = "RadioButton995"
        Me.RadioButton995.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton995.TabIndex = 1
        Me.RadioButton995.TabStop = True
        Me.RadioButton995.Tag = "詳細_短期生活_生活相談員配置等加算,varchar,50,2.あり"
        Me.RadioButton995.Text = "2.あり"
        Me.RadioButton995.UseVisualStyleBackColor = True
        'RadioButton996
        Me.RadioButton996.AutoSize = True
        Me.RadioButton996.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton996.Name = "RadioButton996"
        Me.RadioButton996.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton996.TabIndex = 0
        Me.RadioButton996.TabStop = True
        Me.RadioButton996.Tag = "詳細_短期生活_生活相談員配置等加算,varchar,50,1.なし"
        Me.RadioButton996.Text = "1.なし"
        Me.RadioButton996.UseVisualStyleBackColor = True
        'Label632
        Me.Label632.AutoSize = True
        Me.Label632.Location = New System.Drawing.Point(15, 110)
        Me.Label632.Name = "Label632"
        Me.Label632.Size = New System.Drawing.Size(125, 12)
        Me.Label632.TabIndex = 106
        Me.Label632.Text = "生活相談員配置等加算"
        'Panel378
        Me.Panel378.Controls.Add(Me.RadioButton997)
        Me.Panel378.Controls.Add(Me.RadioButton998)
        Me.Panel378.Location = New System.Drawing.Point(178, 80)
        Me.Panel378.Name = "Panel378"
        Me.Panel378.Size = New System.Drawing.Size(297, 20)
        Me.Panel378.TabIndex = 104
        'RadioButton997
        Me.RadioButton997.AutoSize = True
        Me.RadioButton997.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton997.Name = "RadioButton997"
        Me.RadioButton997.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton997.TabIndex = 1
        Me.RadioButton997.TabStop = True
        Me.RadioButton997.Tag = "詳細_短期生活_共生型サービス_短期,varchar,10,2.あり"
        Me.RadioButton997.Text = "2.あり"
        Me.RadioButton997.UseVisualStyleBackColor = True
        'RadioButton998
        Me.RadioButton998.AutoSize = True
        Me.RadioButton998.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton998.Name = "RadioButton998"
        Me.RadioButton998.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton998.TabIndex = 0
        Me.RadioButton998.TabStop = True
        Me.RadioButton998.Tag = "詳細_短期生活_共生型サービス_短期,varchar,10,1.なし"
        Me.RadioButton998.Text = "1.なし"
        Me.RadioButton998.UseVisualStyleBackColor = True
        'Label633
        Me.Label633.AutoSize = True
        Me.Label633.Location = New System.Drawing.Point(15, 80)
        Me.Label633.Name = "Label633"
        Me.Label633.Size = New System.Drawing.Size(137, 24)
        Me.Label633.TabIndex = 105
        Me.Label633.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(短期入所事業所)"
        'Panel375
        Me.Panel375.Controls.Add(Me.radio短期生活_看護加算_3)
        Me.Panel375.Controls.Add(Me.radio短期生活_看護加算_1)
        Me.Panel375.Controls.Add(Me.radio短期生活_看護加算_なし_1)
        Me.Panel375.Location = New System.Drawing.Point(178, 185)
        Me.Panel375.Name = "Panel375"
        Me.Panel375.Size = New System.Drawing.Size(297, 20)
        Me.Panel375.TabIndex = 103
        'radio短期生活_看護加算_3
        Me.radio短期生活_看護加算_3.AutoSize = True
        Me.radio短期生活_看護加算_3.Location = New System.Drawing.Point(183, 3)
        Me.radio短期生活_看護加算_3.Name = "radio短期生活_看護加算_3"
        Me.radio短期生活_看護加算_3.Size = New System.Drawing.Size(67, 16)
        Me.radio短期生活_看護加算_3.TabIndex = 2
        Me.radio短期生活_看護加算_3.TabStop = True
        Me.radio短期生活_看護加算_3.Tag = "詳細_短期生活_看護体制加算Ⅰ又はⅢ,varchar,50,3.加算Ⅲ"
        Me.radio短期生活_看護加算_3.Text = "3.加算Ⅲ"
        Me.radio短期生活_看護加算_3.UseVisualStyleBackColor = True
        'radio短期生活_看護加算_1
        Me.radio短期生活_看護加算_1.AutoSize = True
        Me.radio短期生活_看護加算_1.Location = New System.Drawing.Point(93, 3)
        Me.radio短期生活_看護加算_1.Name = "radio短期生活_看護加算_1"
        Me.radio短期生活_看護加算_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期生活_看護加算_1.TabIndex = 1
        Me.radio短期生活_看護加算_1.TabStop = True
        Me.radio短期生活_看護加算_1.Tag = "詳細_短期生活_看護体制加算Ⅰ又はⅢ,varchar,50,2.加算Ⅰ"
        Me.radio短期生活_看護加算_1.Text = "2.加算Ⅰ"
        Me.radio短期生活_看護加算_1.UseVisualStyleBackColor = True
        'radio短期生活_看護加算_なし_1
        Me.radio短期生活_看護加算_なし_1.AutoSize = True
        Me.radio短期生活_看護加算_なし_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期生活_看護加算_なし_1.Name = "radio短期生活_看護加算_なし_1"
        Me.radio短期生活_看護加算_なし_1.Size = New System.Drawing.Size(50, 16)
        Me.radio短期生活_看護加算_なし_1.TabIndex = 0
        Me.radio短期生活_看護加算_なし_1.TabStop = True
        Me.radio短期生活_看護加算_なし_1.Tag = "詳細_短期生活_看護体制加算Ⅰ又はⅢ,varchar,50,1.なし"
        Me.radio短期生活_看護加算_なし_1.Text = "1.なし"
        Me.radio短期生活_看護加算_なし_1.UseVisualStyleBackColor = True
        'Label631
        Me.Label631.AutoSize = True
        Me.Label631.Location = New System.Drawing.Point(15, 190)
        Me.Label631.Name = "Label631"
        Me.Label631.Size = New System.Drawing.Size(123, 12)
        Me.Label631.TabIndex = 102
        Me.Label631.Text = "看護体制加算Ⅰ又はⅢ"
        'Panel374
        Me.Panel374.Controls.Add(Me.RadioButton987)
        Me.Panel374.Controls.Add(Me.RadioButton988)
        Me.Panel374.Location = New System.Drawing.Point(178, 265)
        Me.Panel374.Name = "Panel374"
        Me.Panel374.Size = New System.Drawing.Size(297, 20)
        Me.Panel374.TabIndex = 101
        'RadioButton987
        Me.RadioButton987.AutoSize = True
        Me.RadioButton987.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton987.Name = "RadioButton987"
        Me.RadioButton987.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton987.TabIndex = 1
        Me.RadioButton987.TabStop = True
        Me.RadioButton987.Tag = "詳細_短期生活_介護ロボットの導入,varchar,50,2.あり"
        Me.RadioButton987.Text = "2.あり"
        Me.RadioButton987.UseVisualStyleBackColor = True
        'RadioButton988
        Me.RadioButton988.AutoSize = True
        Me.RadioButton988.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton988.Name = "RadioButton988"
        Me.RadioButton988.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton988.TabIndex = 0
        Me.RadioButton988.TabStop = True
        Me.RadioButton988.Tag = "詳細_短期生活_介護ロボットの導入,varchar,50,1.なし"
        Me.RadioButton988.Text = "1.なし"
        Me.RadioButton988.UseVisualStyleBackColor = True
        'Label630
        Me.Label630.AutoSize = True
        Me.Label630.Location = New System.Drawing.Point(15, 270)
        Me.Label630.Name = "Label630"
        Me.Label630.Size = New System.Drawing.Size(97, 12)
        Me.Label630.TabIndex = 100
        Me.Label630.Text = "介護ロボットの導入"
        'Panel372
        Me.Panel372.Controls.Add(Me.RadioButton982)
        Me.Panel372.Controls.Add(Me.RadioButton985)
        Me.Panel372.Controls.Add(Me.RadioButton986)
        Me.Panel372.Location = New System.Drawing.Point(178, 345)
        Me.Panel372.Name = "Panel372"
        Me.Panel372.Size = New System.Drawing.Size(297, 20)
        Me.Panel372.TabIndex = 98
        'RadioButton982
        Me.RadioButton982.AutoSize = True
        Me.RadioButton982.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton982.Name = "RadioButton982"
        Me.RadioButton982.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton982.TabIndex = 2
        Me.RadioButton982.TabStop = True
        Me.RadioButton982.Tag = "詳細_短期生活_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton982.Text = "3.加算Ⅱ"
        Me.RadioButton982.UseVisualStyleBackColor = True
        'RadioButton985
        Me.RadioButton985.AutoSize = True
        Me.RadioButton985.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton985.Name = "RadioButton985"
        Me.RadioButton985.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton985.TabIndex = 1
        Me.RadioButton985.TabStop = True
        Me.RadioButton985.Tag = "詳細_短期生活_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton985.Text = "2.加算Ⅰ"
        Me.RadioButton985.UseVisualStyleBackColor = True
        'RadioButton986
        Me.RadioButton986.AutoSize = True
        Me.RadioButton986.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton986.Name = "RadioButton986"
        Me.RadioButton986.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton986.TabIndex = 0
        Me.RadioButton986.TabStop = True
        Me.RadioButton986.Tag = "詳細_短期生活_認知症専門ケア加算,varchar,50,1.なし"
        Me.RadioButton986.Text = "1.なし"
        Me.RadioButton986.UseVisualStyleBackColor = True
        'Label628
        Me.Label628.AutoSize = True
        Me.Label628.Location = New System.Drawing.Point(15, 350)
        Me.Label628.Name = "Label628"
        Me.Label628.Size = New System.Drawing.Size(107, 12)
        Me.Label628.TabIndex = 99
        Me.Label628.Text = "認知症専門ケア加算"
        'Panel270
        Me.Panel270.Controls.Add(Me.RadioButton689)
        Me.Panel270.Controls.Add(Me.RadioButton690)
        Me.Panel270.Location = New System.Drawing.Point(178, 225)
        Me.Panel270.Name = "Panel270"
        Me.Panel270.Size = New System.Drawing.Size(297, 20)
        Me.Panel270.TabIndex = 70
        'RadioButton689
        Me.RadioButton689.AutoSize = True
        Me.RadioButton689.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton689.Name = "RadioButton689"
        Me.RadioButton689.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton689.TabIndex = 1
        Me.RadioButton689.TabStop = True
        Me.RadioButton689.Tag = "詳細_短期生活_医療連携強化加算,varchar,50,2.あり"
        Me.RadioButton689.Text = "2.あり"
    End Sub

End Class
