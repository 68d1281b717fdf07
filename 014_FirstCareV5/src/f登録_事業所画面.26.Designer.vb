Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart31()
        Me.RadioButton764.UseVisualStyleBackColor = True
        '
        'Label474
        '
        Me.Label474.AutoSize = True
        Me.Label474.Location = New System.Drawing.Point(15, 220)
        Me.Label474.Name = "Label474"
        Me.Label474.Size = New System.Drawing.Size(125, 12)
        Me.Label474.TabIndex = 60
        Me.Label474.Text = "介護職員処遇改善加算"
        '
        'Panel237
        '
        Me.Panel237.Controls.Add(Me.RadioButton765)
        Me.Panel237.Controls.Add(Me.RadioButton766)
        Me.Panel237.Location = New System.Drawing.Point(179, 35)
        Me.Panel237.Name = "Panel237"
        Me.Panel237.Size = New System.Drawing.Size(297, 20)
        Me.Panel237.TabIndex = 1
        '
        'RadioButton765
        '
        Me.RadioButton765.AutoSize = True
        Me.RadioButton765.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton765.Name = "RadioButton765"
        Me.RadioButton765.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton765.TabIndex = 1
        Me.RadioButton765.TabStop = True
        Me.RadioButton765.Tag = "詳細_通所型サービスA5_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton765.Text = "2.あり"
        Me.RadioButton765.UseVisualStyleBackColor = True
        '
        'RadioButton766
        '
        Me.RadioButton766.AutoSize = True
        Me.RadioButton766.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton766.Name = "RadioButton766"
        Me.RadioButton766.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton766.TabIndex = 0
        Me.RadioButton766.TabStop = True
        Me.RadioButton766.Tag = "詳細_通所型サービスA5_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton766.Text = "1.なし"
        Me.RadioButton766.UseVisualStyleBackColor = True
        '
        'Label475
        '
        Me.Label475.AutoSize = True
        Me.Label475.Location = New System.Drawing.Point(15, 40)
        Me.Label475.Name = "Label475"
        Me.Label475.Size = New System.Drawing.Size(161, 12)
        Me.Label475.TabIndex = 58
        Me.Label475.Text = "若年性認知症利用者受入体制"
        '
        'Panel247
        '
        Me.Panel247.Controls.Add(Me.RadioButton782)
        Me.Panel247.Controls.Add(Me.RadioButton783)
        Me.Panel247.Controls.Add(Me.RadioButton791)
        Me.Panel247.Controls.Add(Me.RadioButton792)
        Me.Panel247.Location = New System.Drawing.Point(179, 175)
        Me.Panel247.Name = "Panel247"
        Me.Panel247.Size = New System.Drawing.Size(373, 20)
        Me.Panel247.TabIndex = 8
        '
        'RadioButton782
        '
        Me.RadioButton782.AutoSize = True
        Me.RadioButton782.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton782.Name = "RadioButton782"
        Me.RadioButton782.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton782.TabIndex = 3
        Me.RadioButton782.TabStop = True
        Me.RadioButton782.Tag = "詳細_通所型サービスA5_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton782.Text = "4.加算Ⅰイ"
        Me.RadioButton782.UseVisualStyleBackColor = True
        '
        'RadioButton783
        '
        Me.RadioButton783.AutoSize = True
        Me.RadioButton783.Location = New System.Drawing.Point(274, 3)
        Me.RadioButton783.Name = "RadioButton783"
        Me.RadioButton783.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton783.TabIndex = 2
        Me.RadioButton783.TabStop = True
        Me.RadioButton783.Tag = "詳細_通所型サービスA5_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton783.Text = "3.加算Ⅱ"
        Me.RadioButton783.UseVisualStyleBackColor = True
        '
        'RadioButton791
        '
        Me.RadioButton791.AutoSize = True
        Me.RadioButton791.Location = New System.Drawing.Point(184, 3)
        Me.RadioButton791.Name = "RadioButton791"
        Me.RadioButton791.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton791.TabIndex = 1
        Me.RadioButton791.TabStop = True
        Me.RadioButton791.Tag = "詳細_通所型サービスA5_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton791.Text = "2.加算Ⅰロ"
        Me.RadioButton791.UseVisualStyleBackColor = True
        '
        'RadioButton792
        '
        Me.RadioButton792.AutoSize = True
        Me.RadioButton792.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton792.Name = "RadioButton792"
        Me.RadioButton792.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton792.TabIndex = 0
        Me.RadioButton792.TabStop = True
        Me.RadioButton792.Tag = "詳細_通所型サービスA5_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton792.Text = "1.なし"
        Me.RadioButton792.UseVisualStyleBackColor = True
        '
        'Label476
        '
        Me.Label476.AutoSize = True
        Me.Label476.Location = New System.Drawing.Point(15, 180)
        Me.Label476.Name = "Label476"
        Me.Label476.Size = New System.Drawing.Size(138, 12)
        Me.Label476.TabIndex = 56
        Me.Label476.Text = "サービス提供体制強化加算"
        '
        'Panel257
        '
        Me.Panel257.Controls.Add(Me.RadioButton793)
        Me.Panel257.Controls.Add(Me.RadioButton794)
        Me.Panel257.Controls.Add(Me.RadioButton795)
        Me.Panel257.Location = New System.Drawing.Point(179, 15)
        Me.Panel257.Name = "Panel257"
        Me.Panel257.Size = New System.Drawing.Size(297, 20)
        Me.Panel257.TabIndex = 0
        '
        'RadioButton793
        '
        Me.RadioButton793.AutoSize = True
        Me.RadioButton793.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton793.Name = "RadioButton793"
        Me.RadioButton793.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton793.TabIndex = 2
        Me.RadioButton793.TabStop = True
        Me.RadioButton793.Tag = "詳細_通所型サービスA5_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton793.Text = "3.介護職員"
        Me.RadioButton793.UseVisualStyleBackColor = True
        '
        'RadioButton794
        '
        Me.RadioButton794.AutoSize = True
        Me.RadioButton794.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton794.Name = "RadioButton794"
        Me.RadioButton794.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton794.TabIndex = 1
        Me.RadioButton794.TabStop = True
        Me.RadioButton794.Tag = "詳細_通所型サービスA5_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton794.Text = "2.看護職員"
        Me.RadioButton794.UseVisualStyleBackColor = True
        '
        'RadioButton795
        '
        Me.RadioButton795.AutoSize = True
        Me.RadioButton795.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton795.Name = "RadioButton795"
        Me.RadioButton795.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton795.TabIndex = 0
        Me.RadioButton795.TabStop = True
        Me.RadioButton795.Tag = "詳細_通所型サービスA5_職員欠員,varchar,50,1.なし"
        Me.RadioButton795.Text = "1.なし"
        Me.RadioButton795.UseVisualStyleBackColor = True
        '
        'Label477
        '
        Me.Label477.AutoSize = True
        Me.Label477.Location = New System.Drawing.Point(15, 20)
        Me.Label477.Name = "Label477"
        Me.Label477.Size = New System.Drawing.Size(148, 12)
        Me.Label477.TabIndex = 17
        Me.Label477.Text = "職員の欠員による減算の状況"
        '
        'Panel260
        '
        Me.Panel260.Controls.Add(Me.RadioButton796)
        Me.Panel260.Controls.Add(Me.RadioButton797)
        Me.Panel260.Location = New System.Drawing.Point(179, 75)
        Me.Panel260.Name = "Panel260"
        Me.Panel260.Size = New System.Drawing.Size(297, 20)
        Me.Panel260.TabIndex = 3
        '
        'RadioButton796
        '
        Me.RadioButton796.AutoSize = True
        Me.RadioButton796.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton796.Name = "RadioButton796"
        Me.RadioButton796.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton796.TabIndex = 1
        Me.RadioButton796.TabStop = True
        Me.RadioButton796.Tag = "詳細_通所型サービスA5_運動器機能,varchar,50,2.あり"
        Me.RadioButton796.Text = "2.あり"
        Me.RadioButton796.UseVisualStyleBackColor = True
        '
        'RadioButton797
        '
        Me.RadioButton797.AutoSize = True
        Me.RadioButton797.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton797.Name = "RadioButton797"
        Me.RadioButton797.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton797.TabIndex = 0
        Me.RadioButton797.TabStop = True
        Me.RadioButton797.Tag = "詳細_通所型サービスA5_運動器機能,varchar,50,1.なし"
        Me.RadioButton797.Text = "1.なし"
        Me.RadioButton797.UseVisualStyleBackColor = True
        '
        'Panel264
        '
        Me.Panel264.Controls.Add(Me.RadioButton798)
        Me.Panel264.Controls.Add(Me.RadioButton799)
        Me.Panel264.Location = New System.Drawing.Point(179, 155)
        Me.Panel264.Name = "Panel264"
        Me.Panel264.Size = New System.Drawing.Size(297, 20)
        Me.Panel264.TabIndex = 7
        '
        'RadioButton798
        '
        Me.RadioButton798.AutoSize = True
        Me.RadioButton798.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton798.Name = "RadioButton798"
        Me.RadioButton798.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton798.TabIndex = 1
        Me.RadioButton798.TabStop = True
        Me.RadioButton798.Tag = "詳細_通所型サービスA5_事業所評価,varchar,50,2.あり"
        Me.RadioButton798.Text = "2.あり"
        Me.RadioButton798.UseVisualStyleBackColor = True
        '
        'RadioButton799
        '
        Me.RadioButton799.AutoSize = True
        Me.RadioButton799.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton799.Name = "RadioButton799"
        Me.RadioButton799.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton799.TabIndex = 0
        Me.RadioButton799.TabStop = True
        Me.RadioButton799.Tag = "詳細_通所型サービスA5_事業所評価,varchar,50,1.なし"
        Me.RadioButton799.Text = "1.なし"
        Me.RadioButton799.UseVisualStyleBackColor = True
        '
        'Panel265
        '
        Me.Panel265.Controls.Add(Me.RadioButton800)
        Me.Panel265.Controls.Add(Me.RadioButton801)
        Me.Panel265.Location = New System.Drawing.Point(179, 115)
        Me.Panel265.Name = "Panel265"
        Me.Panel265.Size = New System.Drawing.Size(297, 20)
        Me.Panel265.TabIndex = 5
        '
        'RadioButton800
        '
        Me.RadioButton800.AutoSize = True
        Me.RadioButton800.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton800.Name = "RadioButton800"
        Me.RadioButton800.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton800.TabIndex = 1
        Me.RadioButton800.TabStop = True
        Me.RadioButton800.Tag = "詳細_通所型サービスA5_口腔機能,varchar,50,2.あり"
        Me.RadioButton800.Text = "2.あり"
        Me.RadioButton800.UseVisualStyleBackColor = True
        '
        'RadioButton801
        '
        Me.RadioButton801.AutoSize = True
        Me.RadioButton801.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton801.Name = "RadioButton801"
        Me.RadioButton801.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton801.TabIndex = 0
        Me.RadioButton801.TabStop = True
        Me.RadioButton801.Tag = "詳細_通所型サービスA5_口腔機能,varchar,50,1.なし"
        Me.RadioButton801.Text = "1.なし"
        Me.RadioButton801.UseVisualStyleBackColor = True
        '
        'Panel267
        '
        Me.Panel267.Controls.Add(Me.RadioButton802)
        Me.Panel267.Controls.Add(Me.RadioButton803)
        Me.Panel267.Location = New System.Drawing.Point(179, 95)
        Me.Panel267.Name = "Panel267"
        Me.Panel267.Size = New System.Drawing.Size(297, 20)
        Me.Panel267.TabIndex = 4
        '
        'RadioButton802
        '
        Me.RadioButton802.AutoSize = True
        Me.RadioButton802.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton802.Name = "RadioButton802"
        Me.RadioButton802.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton802.TabIndex = 1
        Me.RadioButton802.TabStop = True
        Me.RadioButton802.Tag = "詳細_通所型サービスA5_栄養改善体制,varchar,50,2.あり"
        Me.RadioButton802.Text = "2.あり"
        Me.RadioButton802.UseVisualStyleBackColor = True
        '
        'RadioButton803
        '
        Me.RadioButton803.AutoSize = True
        Me.RadioButton803.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton803.Name = "RadioButton803"
        Me.RadioButton803.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton803.TabIndex = 0
        Me.RadioButton803.TabStop = True
        Me.RadioButton803.Tag = "詳細_通所型サービスA5_栄養改善体制,varchar,50,1.なし"
        Me.RadioButton803.Text = "1.なし"
        Me.RadioButton803.UseVisualStyleBackColor = True
        '
        'Label478
        '
        Me.Label478.AutoSize = True
        Me.Label478.Location = New System.Drawing.Point(15, 80)
        Me.Label478.Name = "Label478"
        Me.Label478.Size = New System.Drawing.Size(113, 12)
        Me.Label478.TabIndex = 8
        Me.Label478.Text = "運動器機能向上体制"
        '
        'Label479
        '
        Me.Label479.AutoSize = True
        Me.Label479.Location = New System.Drawing.Point(15, 160)
        Me.Label479.Name = "Label479"
        Me.Label479.Size = New System.Drawing.Size(155, 12)
        Me.Label479.TabIndex = 5
        Me.Label479.Text = "事業所評価加算[申出]の有無"
        '
        'Label480
        '
        Me.Label480.AutoSize = True
        Me.Label480.Location = New System.Drawing.Point(15, 120)
        Me.Label480.Name = "Label480"
        Me.Label480.Size = New System.Drawing.Size(101, 12)
        Me.Label480.TabIndex = 4
        Me.Label480.Text = "口腔機能向上体制"
        '
        'Label481
        '
        Me.Label481.AutoSize = True
        Me.Label481.Location = New System.Drawing.Point(15, 100)
        Me.Label481.Name = "Label481"
        Me.Label481.Size = New System.Drawing.Size(77, 12)
        Me.Label481.TabIndex = 3
        Me.Label481.Text = "栄養改善体制"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(25, 330)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox14.TabIndex = 29
        Me.CheckBox14.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'grpA1訪問型サービスみなし
        '
        Me.grpA1訪問型サービスみなし.Controls.Add(Me.GroupBox106)
        Me.grpA1訪問型サービスみなし.Controls.Add(Me.GroupBox107)
        Me.grpA1訪問型サービスみなし.Location = New System.Drawing.Point(3, 1214)
        Me.grpA1訪問型サービスみなし.Name = "grpA1訪問型サービスみなし"
        Me.grpA1訪問型サービスみなし.Size = New System.Drawing.Size(915, 204)
        Me.grpA1訪問型サービスみなし.TabIndex = 136
        Me.grpA1訪問型サービスみなし.TabStop = False
        Me.grpA1訪問型サービスみなし.Text = "A1.訪問型サービス(みなし)"
        '
        'GroupBox106
        '
        Me.GroupBox106.Controls.Add(Me.Panel452)
        Me.GroupBox106.Controls.Add(Me.Label691)
        Me.GroupBox106.Controls.Add(Me.Panel201)
        Me.GroupBox106.Controls.Add(Me.Panel202)
        Me.GroupBox106.Controls.Add(Me.Label451)
        Me.GroupBox106.Controls.Add(Me.Label452)
        Me.GroupBox106.Controls.Add(Me.Panel214)
        Me.GroupBox106.Controls.Add(Me.Label453)
        Me.GroupBox106.Controls.Add(Me.Panel216)
        Me.GroupBox106.Controls.Add(Me.Label454)
        Me.GroupBox106.Controls.Add(Me.Panel217)
        Me.GroupBox106.Controls.Add(Me.Label455)
        Me.GroupBox106.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox106.Name = "GroupBox106"
        Me.GroupBox106.Size = New System.Drawing.Size(634, 156)
        Me.GroupBox106.TabIndex = 2
        Me.GroupBox106.TabStop = False
        Me.GroupBox106.Text = "その他該当する体制等"
        '
        'Panel452
        '
        Me.Panel452.Controls.Add(Me.RadioButton1145)
        Me.Panel452.Controls.Add(Me.RadioButton1146)
        Me.Panel452.Controls.Add(Me.RadioButton1147)
        Me.Panel452.Location = New System.Drawing.Point(178, 120)
        Me.Panel452.Name = "Panel452"
        Me.Panel452.Size = New System.Drawing.Size(297, 20)
        Me.Panel452.TabIndex = 42
        '
        'RadioButton1145
        '
        Me.RadioButton1145.AutoSize = True
        Me.RadioButton1145.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1145.Name = "RadioButton1145"
        Me.RadioButton1145.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1145.TabIndex = 10
        Me.RadioButton1145.TabStop = True
        Me.RadioButton1145.Tag = "詳細_訪問型サービスA1_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1145.Text = "2.加算Ⅰ"
        Me.RadioButton1145.UseVisualStyleBackColor = True
        '
        'RadioButton1146
        '
        Me.RadioButton1146.AutoSize = True
        Me.RadioButton1146.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1146.Name = "RadioButton1146"
        Me.RadioButton1146.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1146.TabIndex = 11
        Me.RadioButton1146.TabStop = True
        Me.RadioButton1146.Tag = "詳細_訪問型サービスA1_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1146.Text = "3.加算Ⅱ"
        Me.RadioButton1146.UseVisualStyleBackColor = True
        '
        'RadioButton1147
        '
        Me.RadioButton1147.AutoSize = True
        Me.RadioButton1147.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1147.Name = "RadioButton1147"
        Me.RadioButton1147.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1147.TabIndex = 5
        Me.RadioButton1147.TabStop = True
        Me.RadioButton1147.Tag = "詳細_訪問型サービスA1_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1147.Text = "1.なし"
        Me.RadioButton1147.UseVisualStyleBackColor = True
        '
        'Label691
        '
        Me.Label691.AutoSize = True
        Me.Label691.Location = New System.Drawing.Point(14, 120)
        Me.Label691.Name = "Label691"
        Me.Label691.Size = New System.Drawing.Size(161, 24)
        Me.Label691.TabIndex = 41
        Me.Label691.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel201
        '
        Me.Panel201.Controls.Add(Me.RadioButton805)
        Me.Panel201.Controls.Add(Me.RadioButton675)
        Me.Panel201.Controls.Add(Me.RadioButton676)
        Me.Panel201.Controls.Add(Me.RadioButton677)
        Me.Panel201.Controls.Add(Me.RadioButton678)
        Me.Panel201.Controls.Add(Me.RadioButton681)
        Me.Panel201.Location = New System.Drawing.Point(179, 95)
        Me.Panel201.Name = "Panel201"
        Me.Panel201.Size = New System.Drawing.Size(430, 20)
        Me.Panel201.TabIndex = 5
        '
        'RadioButton805
        '
        Me.RadioButton805.AutoSize = True
        Me.RadioButton805.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton805.Name = "RadioButton805"
        Me.RadioButton805.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton805.TabIndex = 10
        Me.RadioButton805.TabStop = True
        Me.RadioButton805.Tag = "詳細_訪問型サービスA1_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton805.Text = "6.加算Ⅰ"
        Me.RadioButton805.UseVisualStyleBackColor = True
        '
        'RadioButton675
        '
        Me.RadioButton675.AutoSize = True
        Me.RadioButton675.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton675.Name = "RadioButton675"
        Me.RadioButton675.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton675.TabIndex = 9
        Me.RadioButton675.TabStop = True
        Me.RadioButton675.Tag = "詳細_訪問型サービスA1_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton675.Text = "5.加算Ⅱ"
        Me.RadioButton675.UseVisualStyleBackColor = True
        '
        'RadioButton676
        '
        Me.RadioButton676.AutoSize = True
        Me.RadioButton676.Location = New System.Drawing.Point(356, 3)
        Me.RadioButton676.Name = "RadioButton676"
        Me.RadioButton676.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton676.TabIndex = 8
        Me.RadioButton676.TabStop = True
        Me.RadioButton676.Tag = "詳細_訪問型サービスA1_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton676.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton676.UseVisualStyleBackColor = True
        '
        'RadioButton677
        '
        Me.RadioButton677.AutoSize = True
        Me.RadioButton677.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton677.Name = "RadioButton677"
        Me.RadioButton677.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton677.TabIndex = 7
        Me.RadioButton677.TabStop = True
        Me.RadioButton677.Tag = "詳細_訪問型サービスA1_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton677.Text = "3.加算Ⅳ"
        Me.RadioButton677.UseVisualStyleBackColor = True
        '
        'RadioButton678
        '
        Me.RadioButton678.AutoSize = True
        Me.RadioButton678.Location = New System.Drawing.Point(208, 3)
        Me.RadioButton678.Name = "RadioButton678"
        Me.RadioButton678.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton678.TabIndex = 6
        Me.RadioButton678.TabStop = True
        Me.RadioButton678.Tag = "詳細_訪問型サービスA1_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton678.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton678.UseVisualStyleBackColor = True
        '
        'RadioButton681
        '
        Me.RadioButton681.AutoSize = True
        Me.RadioButton681.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton681.Name = "RadioButton681"
        Me.RadioButton681.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton681.TabIndex = 5
        Me.RadioButton681.TabStop = True
        Me.RadioButton681.Tag = "詳細_訪問型サービスA1_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton681.Text = "1.なし"
        Me.RadioButton681.UseVisualStyleBackColor = True
        '
        'Panel202
        '
        Me.Panel202.Controls.Add(Me.RadioButton682)
        Me.Panel202.Controls.Add(Me.RadioButton696)
        Me.Panel202.Location = New System.Drawing.Point(179, 75)
        Me.Panel202.Name = "Panel202"
        Me.Panel202.Size = New System.Drawing.Size(297, 20)
        Me.Panel202.TabIndex = 4
        '
        'RadioButton682
        '
        Me.RadioButton682.AutoSize = True
        Me.RadioButton682.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton682.Name = "RadioButton682"
        Me.RadioButton682.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton682.TabIndex = 1
        Me.RadioButton682.TabStop = True
        Me.RadioButton682.Tag = "詳細_訪問型サービスA1_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton682.Text = "2.該当"
        Me.RadioButton682.UseVisualStyleBackColor = True
        '
        'RadioButton696
        '
        Me.RadioButton696.AutoSize = True
        Me.RadioButton696.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton696.Name = "RadioButton696"
        Me.RadioButton696.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton696.TabIndex = 0
        Me.RadioButton696.TabStop = True
        Me.RadioButton696.Tag = "詳細_訪問型サービスA1_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton696.Text = "1.非該当"
        Me.RadioButton696.UseVisualStyleBackColor = True
        '
        'Label451
        '
        Me.Label451.AutoSize = True
        Me.Label451.Location = New System.Drawing.Point(15, 100)
        Me.Label451.Name = "Label451"
        Me.Label451.Size = New System.Drawing.Size(125, 12)
        Me.Label451.TabIndex = 37
        Me.Label451.Text = "介護職員処遇改善加算"
        '
        'Label452
        '
        Me.Label452.AutoSize = True
        Me.Label452.Location = New System.Drawing.Point(15, 80)
        Me.Label452.Name = "Label452"
        Me.Label452.Size = New System.Drawing.Size(121, 12)
        Me.Label452.TabIndex = 23
        Me.Label452.Text = "中山間地域加算(規模)"
        '
        'Panel214
        '
        Me.Panel214.Controls.Add(Me.RadioButton697)
        Me.Panel214.Controls.Add(Me.RadioButton698)
        Me.Panel214.Location = New System.Drawing.Point(179, 55)
        Me.Panel214.Name = "Panel214"
        Me.Panel214.Size = New System.Drawing.Size(297, 20)
        Me.Panel214.TabIndex = 2
        '
        'RadioButton697
        '
        Me.RadioButton697.AutoSize = True
        Me.RadioButton697.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton697.Name = "RadioButton697"
        Me.RadioButton697.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton697.TabIndex = 1
        Me.RadioButton697.TabStop = True
        Me.RadioButton697.Tag = "詳細_訪問型サービスA1_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton697.Text = "2.該当"
        Me.RadioButton697.UseVisualStyleBackColor = True
        '
        'RadioButton698
        '
        Me.RadioButton698.AutoSize = True
        Me.RadioButton698.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton698.Name = "RadioButton698"
        Me.RadioButton698.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton698.TabIndex = 0
        Me.RadioButton698.TabStop = True
        Me.RadioButton698.Tag = "詳細_訪問型サービスA1_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton698.Text = "1.非該当"
        Me.RadioButton698.UseVisualStyleBackColor = True
        '
        'Label453
        '
        Me.Label453.AutoSize = True
        Me.Label453.Location = New System.Drawing.Point(15, 20)
        Me.Label453.Name = "Label453"
        Me.Label453.Size = New System.Drawing.Size(160, 12)
        Me.Label453.TabIndex = 33
        Me.Label453.Text = "サービス提供責任者体制の減算"
        '
        'Panel216
        '
        Me.Panel216.Controls.Add(Me.RadioButton711)
        Me.Panel216.Controls.Add(Me.RadioButton712)
        Me.Panel216.Location = New System.Drawing.Point(179, 15)
        Me.Panel216.Name = "Panel216"
        Me.Panel216.Size = New System.Drawing.Size(297, 20)
        Me.Panel216.TabIndex = 0
        '
        'RadioButton711
        '
        Me.RadioButton711.AutoSize = True
        Me.RadioButton711.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton711.Name = "RadioButton711"
        Me.RadioButton711.Size = New System.Drawing.Size(181, 16)
        Me.RadioButton711.TabIndex = 4
        Me.RadioButton711.TabStop = True
        Me.RadioButton711.Tag = "詳細_訪問型サービスA1_サービス提供責任者体制,varchar,10,2.減算あり"
        Me.RadioButton711.Text = "2.あり　（平成31年3月末で廃止）"
        Me.RadioButton711.UseVisualStyleBackColor = True
        '
        'RadioButton712
        '
        Me.RadioButton712.AutoSize = True
        Me.RadioButton712.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton712.Name = "RadioButton712"
        Me.RadioButton712.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton712.TabIndex = 3
        Me.RadioButton712.TabStop = True
        Me.RadioButton712.Tag = "詳細_訪問型サービスA1_サービス提供責任者体制,varchar,10,1.減算なし"
        Me.RadioButton712.Text = "1.なし"
        Me.RadioButton712.UseVisualStyleBackColor = True
        '
        'Label454
        '
        Me.Label454.AutoSize = True
        Me.Label454.Location = New System.Drawing.Point(15, 60)
        Me.Label454.Name = "Label454"
        Me.Label454.Size = New System.Drawing.Size(121, 12)
        Me.Label454.TabIndex = 21
        Me.Label454.Text = "中山間地域加算(地域)"
        '
        'Panel217
        '
        Me.Panel217.Controls.Add(Me.RadioButton717)
        Me.Panel217.Controls.Add(Me.RadioButton718)
        Me.Panel217.Location = New System.Drawing.Point(179, 35)
        Me.Panel217.Name = "Panel217"
        Me.Panel217.Size = New System.Drawing.Size(297, 20)
        Me.Panel217.TabIndex = 1
        '
        'RadioButton717
        '
        Me.RadioButton717.AutoSize = True
        Me.RadioButton717.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton717.Name = "RadioButton717"
        Me.RadioButton717.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton717.TabIndex = 4
        Me.RadioButton717.TabStop = True
        Me.RadioButton717.Tag = "詳細_訪問型サービスA1_特別地域,varchar,10,2.あり"
        Me.RadioButton717.Text = "2.あり"
        Me.RadioButton717.UseVisualStyleBackColor = True
        '
        'RadioButton718
        '
        Me.RadioButton718.AutoSize = True
        Me.RadioButton718.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton718.Name = "RadioButton718"
        Me.RadioButton718.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton718.TabIndex = 3
        Me.RadioButton718.TabStop = True
        Me.RadioButton718.Tag = "詳細_訪問型サービスA1_特別地域,varchar,10,1.なし"
        Me.RadioButton718.Text = "1.なし"
        Me.RadioButton718.UseVisualStyleBackColor = True
        '
        'Label455
        '
        Me.Label455.AutoSize = True
        Me.Label455.Location = New System.Drawing.Point(15, 40)
        Me.Label455.Name = "Label455"
        Me.Label455.Size = New System.Drawing.Size(77, 12)
        Me.Label455.TabIndex = 8
        Me.Label455.Text = "特別地域加算"
        '
        'GroupBox107
        '
        Me.GroupBox107.Controls.Add(Me.Label456)
        Me.GroupBox107.Controls.Add(Me.Label457)
        Me.GroupBox107.Controls.Add(Me.TextBox34)
        Me.GroupBox107.Controls.Add(Me.Label458)
        Me.GroupBox107.Controls.Add(Me.ComboBox36)
        Me.GroupBox107.Controls.Add(Me.Label459)
        Me.GroupBox107.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox107.Name = "GroupBox107"
        Me.GroupBox107.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox107.TabIndex = 0
        Me.GroupBox107.TabStop = False
        Me.GroupBox107.Text = "割引率・適用条件"
        '
        'Label456
        '
        Me.Label456.AutoSize = True
        Me.Label456.Location = New System.Drawing.Point(20, 55)
        Me.Label456.Name = "Label456"
        Me.Label456.Size = New System.Drawing.Size(50, 12)
        Me.Label456.TabIndex = 17
        Me.Label456.Text = "（コメント）"
        '
        'Label457
        '
        Me.Label457.AutoSize = True
        Me.Label457.Location = New System.Drawing.Point(111, 20)
        Me.Label457.Name = "Label457"
        Me.Label457.Size = New System.Drawing.Size(11, 12)
        Me.Label457.TabIndex = 16
        Me.Label457.Text = "%"
        '
        'TextBox34
        '
        Me.TextBox34.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox34.Location = New System.Drawing.Point(75, 15)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(33, 19)
        Me.TextBox34.TabIndex = 0
        Me.TextBox34.Tag = "種類A1_割引_訪問型サービスみなし,varchar,10"
        Me.TextBox34.Text = "12.34"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label458
        '
        Me.Label458.AutoSize = True
        Me.Label458.Location = New System.Drawing.Point(16, 20)
        Me.Label458.Name = "Label458"
        Me.Label458.Size = New System.Drawing.Size(41, 12)
        Me.Label458.TabIndex = 13
        Me.Label458.Text = "割引率"
        '
        'ComboBox36
        '
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox36.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox36.TabIndex = 1
        Me.ComboBox36.Tag = "種類A1_コメント_訪問型サービスみなし,varchar,100"
        Me.ComboBox36.Text = "1.なし"
        '
        'Label459
        '
        Me.Label459.AutoSize = True
        Me.Label459.Location = New System.Drawing.Point(16, 40)
        Me.Label459.Name = "Label459"
        Me.Label459.Size = New System.Drawing.Size(53, 12)
        Me.Label459.TabIndex = 11
        Me.Label459.Text = "適用条件"
        '
        'grpA2訪問型サービス独自
        '
        Me.grpA2訪問型サービス独自.Controls.Add(Me.GroupBox116)
        Me.grpA2訪問型サービス独自.Controls.Add(Me.GroupBox113)
        Me.grpA2訪問型サービス独自.Location = New System.Drawing.Point(3, 1424)
        Me.grpA2訪問型サービス独自.Name = "grpA2訪問型サービス独自"
        Me.grpA2訪問型サービス独自.Size = New System.Drawing.Size(915, 204)
        Me.grpA2訪問型サービス独自.TabIndex = 140
        Me.grpA2訪問型サービス独自.TabStop = False
        Me.grpA2訪問型サービス独自.Text = "A2.訪問型サービス独自"
        '
        'GroupBox116
        '
        Me.GroupBox116.Controls.Add(Me.Panel453)
        Me.GroupBox116.Controls.Add(Me.Label692)
        Me.GroupBox116.Controls.Add(Me.Panel276)
        Me.GroupBox116.Controls.Add(Me.Panel281)
        Me.GroupBox116.Controls.Add(Me.Label500)
        Me.GroupBox116.Controls.Add(Me.Label501)
        Me.GroupBox116.Controls.Add(Me.Panel282)
        Me.GroupBox116.Controls.Add(Me.Label521)
        Me.GroupBox116.Controls.Add(Me.Panel305)
        Me.GroupBox116.Controls.Add(Me.Label522)
        Me.GroupBox116.Controls.Add(Me.Panel306)
        Me.GroupBox116.Controls.Add(Me.Label523)
        Me.GroupBox116.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox116.Name = "GroupBox116"
        Me.GroupBox116.Size = New System.Drawing.Size(634, 158)
        Me.GroupBox116.TabIndex = 1
        Me.GroupBox116.TabStop = False
        Me.GroupBox116.Text = "その他該当する体制等"
        '
        'Panel453
        '
        Me.Panel453.Controls.Add(Me.RadioButton1148)
        Me.Panel453.Controls.Add(Me.RadioButton1149)
        Me.Panel453.Controls.Add(Me.RadioButton1150)
        Me.Panel453.Location = New System.Drawing.Point(179, 120)
        Me.Panel453.Name = "Panel453"
        Me.Panel453.Size = New System.Drawing.Size(297, 20)
        Me.Panel453.TabIndex = 44
        '
        'RadioButton1148
        '
        Me.RadioButton1148.AutoSize = True
        Me.RadioButton1148.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1148.Name = "RadioButton1148"
        Me.RadioButton1148.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1148.TabIndex = 10
        Me.RadioButton1148.TabStop = True
        Me.RadioButton1148.Tag = "詳細_訪問型サービスA2_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1148.Text = "2.加算Ⅰ"
        Me.RadioButton1148.UseVisualStyleBackColor = True
        '
        'RadioButton1149
        '
        Me.RadioButton1149.AutoSize = True
        Me.RadioButton1149.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1149.Name = "RadioButton1149"
        Me.RadioButton1149.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1149.TabIndex = 11
        Me.RadioButton1149.TabStop = True
        Me.RadioButton1149.Tag = "詳細_訪問型サービスA2_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1149.Text = "3.加算Ⅱ"
        Me.RadioButton1149.UseVisualStyleBackColor = True
        '
        'RadioButton1150
        '
        Me.RadioButton1150.AutoSize = True
        Me.RadioButton1150.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1150.Name = "RadioButton1150"
        Me.RadioButton1150.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1150.TabIndex = 5
        Me.RadioButton1150.TabStop = True
        Me.RadioButton1150.Tag = "詳細_訪問型サービスA2_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1150.Text = "1.なし"
        Me.RadioButton1150.UseVisualStyleBackColor = True
        '
        'Label692
        '
        Me.Label692.AutoSize = True
        Me.Label692.Location = New System.Drawing.Point(15, 120)
        Me.Label692.Name = "Label692"
        Me.Label692.Size = New System.Drawing.Size(161, 24)
        Me.Label692.TabIndex = 43
        Me.Label692.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel276
        '
        Me.Panel276.Controls.Add(Me.RadioButton808)
        Me.Panel276.Controls.Add(Me.radio処遇A2_Ⅰ)
        Me.Panel276.Controls.Add(Me.radio処遇A2_Ⅳ)
        Me.Panel276.Controls.Add(Me.radio処遇A2_Ⅲ)
        Me.Panel276.Controls.Add(Me.radio処遇A2_Ⅱ)
        Me.Panel276.Controls.Add(Me.radio処遇A2_なし)
        Me.Panel276.Location = New System.Drawing.Point(179, 95)
        Me.Panel276.Name = "Panel276"
        Me.Panel276.Size = New System.Drawing.Size(430, 20)
        Me.Panel276.TabIndex = 4
        '
        'RadioButton808
        '
        Me.RadioButton808.AutoSize = True
        Me.RadioButton808.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton808.Name = "RadioButton808"
        Me.RadioButton808.Size = New System.Drawing.Size(65, 16)
        Me.RadioButton808.TabIndex = 10
        Me.RadioButton808.TabStop = True
        Me.RadioButton808.Tag = "詳細_訪問型サービスA2_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton808.Text = "6加算Ⅰ"
        Me.RadioButton808.UseVisualStyleBackColor = True
        '
        'radio処遇A2_Ⅰ
        '
        Me.radio処遇A2_Ⅰ.AutoSize = True
        Me.radio処遇A2_Ⅰ.Location = New System.Drawing.Point(134, 3)
        Me.radio処遇A2_Ⅰ.Name = "radio処遇A2_Ⅰ"
        Me.radio処遇A2_Ⅰ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇A2_Ⅰ.TabIndex = 9
        Me.radio処遇A2_Ⅰ.TabStop = True
        Me.radio処遇A2_Ⅰ.Tag = "詳細_訪問型サービスA2_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.radio処遇A2_Ⅰ.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.radio処遇A2_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio処遇A2_Ⅳ
        '
        Me.radio処遇A2_Ⅳ.AutoSize = True
        Me.radio処遇A2_Ⅳ.Location = New System.Drawing.Point(356, 3)
        Me.radio処遇A2_Ⅳ.Name = "radio処遇A2_Ⅳ"
        Me.radio処遇A2_Ⅳ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇A2_Ⅳ.TabIndex = 8
        Me.radio処遇A2_Ⅳ.TabStop = True
        Me.radio処遇A2_Ⅳ.Tag = "詳細_訪問型サービスA2_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.radio処遇A2_Ⅳ.Text = "4.加算Ⅴ"
        Me.radio処遇A2_Ⅳ.UseVisualStyleBackColor = True
        '
        'radio処遇A2_Ⅲ
        '
        Me.radio処遇A2_Ⅲ.AutoSize = True
        Me.radio処遇A2_Ⅲ.Location = New System.Drawing.Point(282, 3)
        Me.radio処遇A2_Ⅲ.Name = "radio処遇A2_Ⅲ"
        Me.radio処遇A2_Ⅲ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇A2_Ⅲ.TabIndex = 7
        Me.radio処遇A2_Ⅲ.TabStop = True
        Me.radio処遇A2_Ⅲ.Tag = "詳細_訪問型サービスA2_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.radio処遇A2_Ⅲ.Text = "3.加算Ⅳ"
        Me.radio処遇A2_Ⅲ.UseVisualStyleBackColor = True
        '
        'radio処遇A2_Ⅱ
        '
        Me.radio処遇A2_Ⅱ.AutoSize = True
        Me.radio処遇A2_Ⅱ.Location = New System.Drawing.Point(208, 3)
        Me.radio処遇A2_Ⅱ.Name = "radio処遇A2_Ⅱ"
        Me.radio処遇A2_Ⅱ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇A2_Ⅱ.TabIndex = 6
        Me.radio処遇A2_Ⅱ.TabStop = True
        Me.radio処遇A2_Ⅱ.Tag = "詳細_訪問型サービスA2_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.radio処遇A2_Ⅱ.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.radio処遇A2_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio処遇A2_なし
        '
        Me.radio処遇A2_なし.AutoSize = True
        Me.radio処遇A2_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio処遇A2_なし.Name = "radio処遇A2_なし"
        Me.radio処遇A2_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio処遇A2_なし.TabIndex = 5
        Me.radio処遇A2_なし.TabStop = True
        Me.radio処遇A2_なし.Tag = "詳細_訪問型サービスA2_介護職員処遇改善加算,varchar,10,1.なし"
        Me.radio処遇A2_なし.Text = "1.なし"
        Me.radio処遇A2_なし.UseVisualStyleBackColor = True
        '
        'Panel281
        '
        Me.Panel281.Controls.Add(Me.radio中山間規模A2_該当)
        Me.Panel281.Controls.Add(Me.radio中山間規模A2_非該当)
        Me.Panel281.Location = New System.Drawing.Point(179, 75)
        Me.Panel281.Name = "Panel281"
        Me.Panel281.Size = New System.Drawing.Size(297, 20)
        Me.Panel281.TabIndex = 3
        '
        'radio中山間規模A2_該当
        '
        Me.radio中山間規模A2_該当.AutoSize = True
        Me.radio中山間規模A2_該当.Location = New System.Drawing.Point(93, 3)
        Me.radio中山間規模A2_該当.Name = "radio中山間規模A2_該当"
        Me.radio中山間規模A2_該当.Size = New System.Drawing.Size(55, 16)
        Me.radio中山間規模A2_該当.TabIndex = 1
        Me.radio中山間規模A2_該当.TabStop = True
        Me.radio中山間規模A2_該当.Tag = "詳細_訪問型サービスA2_中山間地域加算_規模,varchar,10,2.該当"
        Me.radio中山間規模A2_該当.Text = "2.該当"
        Me.radio中山間規模A2_該当.UseVisualStyleBackColor = True
        '
        'radio中山間規模A2_非該当
        '
        Me.radio中山間規模A2_非該当.AutoSize = True
        Me.radio中山間規模A2_非該当.Location = New System.Drawing.Point(3, 3)
        Me.radio中山間規模A2_非該当.Name = "radio中山間規模A2_非該当"
        Me.radio中山間規模A2_非該当.Size = New System.Drawing.Size(67, 16)
        Me.radio中山間規模A2_非該当.TabIndex = 0
        Me.radio中山間規模A2_非該当.TabStop = True
        Me.radio中山間規模A2_非該当.Tag = "詳細_訪問型サービスA2_中山間地域加算_規模,varchar,10,1.非該当"
        Me.radio中山間規模A2_非該当.Text = "1.非該当"
        Me.radio中山間規模A2_非該当.UseVisualStyleBackColor = True
        '
        'Label500
        '
        Me.Label500.AutoSize = True
        Me.Label500.Location = New System.Drawing.Point(15, 100)
        Me.Label500.Name = "Label500"
        Me.Label500.Size = New System.Drawing.Size(125, 12)
        Me.Label500.TabIndex = 37
        Me.Label500.Text = "介護職員処遇改善加算"
        '
        'Label501
        '
        Me.Label501.AutoSize = True
        Me.Label501.Location = New System.Drawing.Point(15, 80)
        Me.Label501.Name = "Label501"
        Me.Label501.Size = New System.Drawing.Size(121, 12)
        Me.Label501.TabIndex = 23
        Me.Label501.Text = "中山間地域加算(規模)"
        '
        'Panel282
        '
        Me.Panel282.Controls.Add(Me.radio中山間地域A2_該当)
        Me.Panel282.Controls.Add(Me.radio中山間地域A2_非該当)
        Me.Panel282.Location = New System.Drawing.Point(179, 55)
        Me.Panel282.Name = "Panel282"
        Me.Panel282.Size = New System.Drawing.Size(297, 20)
        Me.Panel282.TabIndex = 2
        '
        'radio中山間地域A2_該当
        '
        Me.radio中山間地域A2_該当.AutoSize = True
        Me.radio中山間地域A2_該当.Location = New System.Drawing.Point(93, 3)
        Me.radio中山間地域A2_該当.Name = "radio中山間地域A2_該当"
        Me.radio中山間地域A2_該当.Size = New System.Drawing.Size(55, 16)
        Me.radio中山間地域A2_該当.TabIndex = 1
        Me.radio中山間地域A2_該当.TabStop = True
        Me.radio中山間地域A2_該当.Tag = "詳細_訪問型サービスA2_中山間地域加算_地域,varchar,10,2.該当"
        Me.radio中山間地域A2_該当.Text = "2.該当"
        Me.radio中山間地域A2_該当.UseVisualStyleBackColor = True
        '
        'radio中山間地域A2_非該当
        '
        Me.radio中山間地域A2_非該当.AutoSize = True
        Me.radio中山間地域A2_非該当.Location = New System.Drawing.Point(3, 3)
        Me.radio中山間地域A2_非該当.Name = "radio中山間地域A2_非該当"
        Me.radio中山間地域A2_非該当.Size = New System.Drawing.Size(67, 16)
        Me.radio中山間地域A2_非該当.TabIndex = 0
        Me.radio中山間地域A2_非該当.TabStop = True
        Me.radio中山間地域A2_非該当.Tag = "詳細_訪問型サービスA2_中山間地域加算_地域,varchar,10,1.非該当"
        Me.radio中山間地域A2_非該当.Text = "1.非該当"
        Me.radio中山間地域A2_非該当.UseVisualStyleBackColor = True
        '
        'Label521
        '
        Me.Label521.AutoSize = True
        Me.Label521.Location = New System.Drawing.Point(15, 20)
        Me.Label521.Name = "Label521"
        Me.Label521.Size = New System.Drawing.Size(160, 12)
        Me.Label521.TabIndex = 33
        Me.Label521.Text = "サービス提供責任者体制の減算"
        '
        'Panel305
        '
        Me.Panel305.Controls.Add(Me.radio提供責任者体制A2_あり)
        Me.Panel305.Controls.Add(Me.radio提供責任者体制A2_なし)
        Me.Panel305.Location = New System.Drawing.Point(179, 15)
        Me.Panel305.Name = "Panel305"
        Me.Panel305.Size = New System.Drawing.Size(297, 20)
        Me.Panel305.TabIndex = 0
        '
        'radio提供責任者体制A2_あり
        '
        Me.radio提供責任者体制A2_あり.AutoSize = True
        Me.radio提供責任者体制A2_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio提供責任者体制A2_あり.Name = "radio提供責任者体制A2_あり"
        Me.radio提供責任者体制A2_あり.Size = New System.Drawing.Size(181, 16)
        Me.radio提供責任者体制A2_あり.TabIndex = 4
        Me.radio提供責任者体制A2_あり.TabStop = True
        Me.radio提供責任者体制A2_あり.Tag = "詳細_訪問型サービスA2_サービス提供責任者体制,varchar,10,2.減算あり"
        Me.radio提供責任者体制A2_あり.Text = "2.あり　（平成31年3月末で廃止）"
        Me.radio提供責任者体制A2_あり.UseVisualStyleBackColor = True
        '
        'radio提供責任者体制A2_なし
        '
        Me.radio提供責任者体制A2_なし.AutoSize = True
        Me.radio提供責任者体制A2_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio提供責任者体制A2_なし.Name = "radio提供責任者体制A2_なし"
        Me.radio提供責任者体制A2_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio提供責任者体制A2_なし.TabIndex = 3
        Me.radio提供責任者体制A2_なし.TabStop = True
        Me.radio提供責任者体制A2_なし.Tag = "詳細_訪問型サービスA2_サービス提供責任者体制,varchar,10,1.減算なし"
        Me.radio提供責任者体制A2_なし.Text = "1.なし"
        Me.radio提供責任者体制A2_なし.UseVisualStyleBackColor = True
        '
        'Label522
        '
        Me.Label522.AutoSize = True
        Me.Label522.Location = New System.Drawing.Point(15, 60)
        Me.Label522.Name = "Label522"
        Me.Label522.Size = New System.Drawing.Size(121, 12)
        Me.Label522.TabIndex = 21
        Me.Label522.Text = "中山間地域加算(地域)"
        '
        'Panel306
        '
        Me.Panel306.Controls.Add(Me.radio特別地域加算A2_あり)
        Me.Panel306.Controls.Add(Me.radio特別地域加算A2_なし)
        Me.Panel306.Location = New System.Drawing.Point(179, 35)
        Me.Panel306.Name = "Panel306"
        Me.Panel306.Size = New System.Drawing.Size(297, 20)
        Me.Panel306.TabIndex = 1
        '
        'radio特別地域加算A2_あり
        '
        Me.radio特別地域加算A2_あり.AutoSize = True
        Me.radio特別地域加算A2_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio特別地域加算A2_あり.Name = "radio特別地域加算A2_あり"
        Me.radio特別地域加算A2_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio特別地域加算A2_あり.TabIndex = 4
        Me.radio特別地域加算A2_あり.TabStop = True
        Me.radio特別地域加算A2_あり.Tag = "詳細_訪問型サービスA2_特別地域,varchar,10,2.あり"
        Me.radio特別地域加算A2_あり.Text = "2.あり"
        Me.radio特別地域加算A2_あり.UseVisualStyleBackColor = True
        '
        'radio特別地域加算A2_なし
        '
        Me.radio特別地域加算A2_なし.AutoSize = True
        Me.radio特別地域加算A2_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio特別地域加算A2_なし.Name = "radio特別地域加算A2_なし"
        Me.radio特別地域加算A2_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio特別地域加算A2_なし.TabIndex = 3
        Me.radio特別地域加算A2_なし.TabStop = True
        Me.radio特別地域加算A2_なし.Tag = "詳細_訪問型サービスA2_特別地域,varchar,10,1.なし"
        Me.radio特別地域加算A2_なし.Text = "1.なし"
        Me.radio特別地域加算A2_なし.UseVisualStyleBackColor = True
        '
        'Label523
        '
        Me.Label523.AutoSize = True
        Me.Label523.Location = New System.Drawing.Point(15, 40)
        Me.Label523.Name = "Label523"
        Me.Label523.Size = New System.Drawing.Size(77, 12)
        Me.Label523.TabIndex = 8
        Me.Label523.Text = "特別地域加算"
        '
        'GroupBox113
        '
        Me.GroupBox113.Controls.Add(Me.Label524)
        Me.GroupBox113.Controls.Add(Me.Label525)
        Me.GroupBox113.Controls.Add(Me.txt割引率A2)
        Me.GroupBox113.Controls.Add(Me.Label526)
        Me.GroupBox113.Controls.Add(Me.cmbA2適用条件)
        Me.GroupBox113.Controls.Add(Me.Label527)
        Me.GroupBox113.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox113.Name = "GroupBox113"
        Me.GroupBox113.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox113.TabIndex = 0
        Me.GroupBox113.TabStop = False
        Me.GroupBox113.Text = "割引率・適用条件"
        '
        'Label524
        '
        Me.Label524.AutoSize = True
        Me.Label524.Location = New System.Drawing.Point(20, 55)
        Me.Label524.Name = "Label524"
        Me.Label524.Size = New System.Drawing.Size(50, 12)
        Me.Label524.TabIndex = 17
        Me.Label524.Text = "（コメント）"
        '
        'Label525
        '
        Me.Label525.AutoSize = True
        Me.Label525.Location = New System.Drawing.Point(111, 20)
        Me.Label525.Name = "Label525"
        Me.Label525.Size = New System.Drawing.Size(11, 12)
        Me.Label525.TabIndex = 16
        Me.Label525.Text = "%"
        '
        'txt割引率A2
        '
        Me.txt割引率A2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt割引率A2.Location = New System.Drawing.Point(75, 15)
        Me.txt割引率A2.Name = "txt割引率A2"
        Me.txt割引率A2.Size = New System.Drawing.Size(33, 19)
        Me.txt割引率A2.TabIndex = 0
    End Sub

End Class
