Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart18()
        '
        'RadioButton938
        '
        Me.RadioButton938.Tag = "詳細_介護予防訪問リハ_リハビリマネジメント加算,varchar,10,2.あり"
        Me.RadioButton938.Text = "2.あり"
        Me.RadioButton938.UseVisualStyleBackColor = True
        '
        'RadioButton939
        '
        Me.RadioButton939.AutoSize = True
        Me.RadioButton939.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton939.Name = "RadioButton939"
        Me.RadioButton939.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton939.TabIndex = 0
        Me.RadioButton939.TabStop = True
        Me.RadioButton939.Tag = "詳細_介護予防訪問リハ_リハビリマネジメント加算,varchar,10,1.なし"
        Me.RadioButton939.Text = "1.なし"
        Me.RadioButton939.UseVisualStyleBackColor = True
        '
        'Label612
        '
        Me.Label612.AutoSize = True
        Me.Label612.Location = New System.Drawing.Point(15, 80)
        Me.Label612.Name = "Label612"
        Me.Label612.Size = New System.Drawing.Size(159, 12)
        Me.Label612.TabIndex = 56
        Me.Label612.Text = "リハビリテーションマネジメント加算"
        '
        'Panel273
        '
        Me.Panel273.Controls.Add(Me.RadioButton709)
        Me.Panel273.Controls.Add(Me.RadioButton710)
        Me.Panel273.Location = New System.Drawing.Point(179, 135)
        Me.Panel273.Name = "Panel273"
        Me.Panel273.Size = New System.Drawing.Size(297, 20)
        Me.Panel273.TabIndex = 46
        '
        'RadioButton709
        '
        Me.RadioButton709.AutoSize = True
        Me.RadioButton709.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton709.Name = "RadioButton709"
        Me.RadioButton709.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton709.TabIndex = 1
        Me.RadioButton709.TabStop = True
        Me.RadioButton709.Tag = "詳細_介護予防訪問リハ_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton709.Text = "2.あり"
        Me.RadioButton709.UseVisualStyleBackColor = True
        '
        'RadioButton710
        '
        Me.RadioButton710.AutoSize = True
        Me.RadioButton710.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton710.Name = "RadioButton710"
        Me.RadioButton710.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton710.TabIndex = 0
        Me.RadioButton710.TabStop = True
        Me.RadioButton710.Tag = "詳細_介護予防訪問リハ_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton710.Text = "1.なし"
        Me.RadioButton710.UseVisualStyleBackColor = True
        '
        'Label422
        '
        Me.Label422.AutoSize = True
        Me.Label422.Location = New System.Drawing.Point(15, 140)
        Me.Label422.Name = "Label422"
        Me.Label422.Size = New System.Drawing.Size(138, 12)
        Me.Label422.TabIndex = 45
        Me.Label422.Text = "サービス提供体制強化加算"
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.RadioButton906)
        Me.GroupBox38.Controls.Add(Me.RadioButton242)
        Me.GroupBox38.Controls.Add(Me.RadioButton243)
        Me.GroupBox38.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(175, 93)
        Me.GroupBox38.TabIndex = 23
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "施設等の区分"
        '
        'RadioButton906
        '
        Me.RadioButton906.AutoSize = True
        Me.RadioButton906.Location = New System.Drawing.Point(16, 60)
        Me.RadioButton906.Name = "RadioButton906"
        Me.RadioButton906.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton906.TabIndex = 3
        Me.RadioButton906.TabStop = True
        Me.RadioButton906.Tag = "詳細_介護予防訪問リハ_施設区分,varchar,50,3.介護医療院"
        Me.RadioButton906.Text = "3.介護医療院"
        Me.RadioButton906.UseVisualStyleBackColor = True
        '
        'RadioButton242
        '
        Me.RadioButton242.AutoSize = True
        Me.RadioButton242.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton242.Name = "RadioButton242"
        Me.RadioButton242.Size = New System.Drawing.Size(127, 16)
        Me.RadioButton242.TabIndex = 1
        Me.RadioButton242.TabStop = True
        Me.RadioButton242.Tag = "詳細_介護予防訪問リハ_施設区分,varchar,50,2.介護老人保健施設"
        Me.RadioButton242.Text = "2.介護老人保健施設"
        Me.RadioButton242.UseVisualStyleBackColor = True
        '
        'RadioButton243
        '
        Me.RadioButton243.AutoSize = True
        Me.RadioButton243.Location = New System.Drawing.Point(16, 20)
        Me.RadioButton243.Name = "RadioButton243"
        Me.RadioButton243.Size = New System.Drawing.Size(113, 16)
        Me.RadioButton243.TabIndex = 0
        Me.RadioButton243.TabStop = True
        Me.RadioButton243.Tag = "詳細_介護予防訪問リハ_施設区分,varchar,50,1.病院又は診療所"
        Me.RadioButton243.Text = "1.病院又は診療所"
        Me.RadioButton243.UseVisualStyleBackColor = True
        '
        'grp68_短期小規模
        '
        Me.grp68_短期小規模.Controls.Add(Me.GroupBox101)
        Me.grp68_短期小規模.Controls.Add(Me.GroupBox102)
        Me.grp68_短期小規模.Location = New System.Drawing.Point(3, 10708)
        Me.grp68_短期小規模.Name = "grp68_短期小規模"
        Me.grp68_短期小規模.Size = New System.Drawing.Size(915, 150)
        Me.grp68_短期小規模.TabIndex = 131
        Me.grp68_短期小規模.TabStop = False
        Me.grp68_短期小規模.Text = "68.小規模多機能型居宅介護(短期利用)"
        '
        'GroupBox101
        '
        Me.GroupBox101.Controls.Add(Me.Panel442)
        Me.GroupBox101.Controls.Add(Me.Label699)
        Me.GroupBox101.Controls.Add(Me.Panel26)
        Me.GroupBox101.Controls.Add(Me.Label76)
        Me.GroupBox101.Controls.Add(Me.Panel31)
        Me.GroupBox101.Controls.Add(Me.Label85)
        Me.GroupBox101.Controls.Add(Me.Panel41)
        Me.GroupBox101.Controls.Add(Me.Label330)
        Me.GroupBox101.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Size = New System.Drawing.Size(634, 122)
        Me.GroupBox101.TabIndex = 21
        Me.GroupBox101.TabStop = False
        Me.GroupBox101.Text = "その他該当する体制等"
        '
        'Panel442
        '
        Me.Panel442.Controls.Add(Me.RadioButton1115)
        Me.Panel442.Controls.Add(Me.RadioButton1116)
        Me.Panel442.Controls.Add(Me.RadioButton1117)
        Me.Panel442.Location = New System.Drawing.Point(179, 80)
        Me.Panel442.Name = "Panel442"
        Me.Panel442.Size = New System.Drawing.Size(297, 20)
        Me.Panel442.TabIndex = 192
        '
        'RadioButton1115
        '
        Me.RadioButton1115.AutoSize = True
        Me.RadioButton1115.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton1115.Name = "RadioButton1115"
        Me.RadioButton1115.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1115.TabIndex = 10
        Me.RadioButton1115.TabStop = True
        Me.RadioButton1115.Tag = "詳細_短期小規模_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1115.Text = "2.加算Ⅰ"
        Me.RadioButton1115.UseVisualStyleBackColor = True
        '
        'RadioButton1116
        '
        Me.RadioButton1116.AutoSize = True
        Me.RadioButton1116.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton1116.Name = "RadioButton1116"
        Me.RadioButton1116.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1116.TabIndex = 11
        Me.RadioButton1116.TabStop = True
        Me.RadioButton1116.Tag = "詳細_短期小規模_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1116.Text = "3.加算Ⅱ"
        Me.RadioButton1116.UseVisualStyleBackColor = True
        '
        'RadioButton1117
        '
        Me.RadioButton1117.AutoSize = True
        Me.RadioButton1117.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1117.Name = "RadioButton1117"
        Me.RadioButton1117.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1117.TabIndex = 5
        Me.RadioButton1117.TabStop = True
        Me.RadioButton1117.Tag = "詳細_短期小規模_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1117.Text = "1.なし"
        Me.RadioButton1117.UseVisualStyleBackColor = True
        '
        'Label699
        '
        Me.Label699.AutoSize = True
        Me.Label699.Location = New System.Drawing.Point(15, 80)
        Me.Label699.Name = "Label699"
        Me.Label699.Size = New System.Drawing.Size(161, 24)
        Me.Label699.TabIndex = 191
        Me.Label699.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.RadioButton31)
        Me.Panel26.Controls.Add(Me.RadioButton32)
        Me.Panel26.Controls.Add(Me.RadioButton149)
        Me.Panel26.Location = New System.Drawing.Point(179, 15)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(297, 20)
        Me.Panel26.TabIndex = 101
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Location = New System.Drawing.Point(175, 3)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton31.TabIndex = 2
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Tag = "詳細_短期小規模_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton31.Text = "3.介護職員"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Location = New System.Drawing.Point(73, 3)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton32.TabIndex = 1
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Tag = "詳細_短期小規模_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton32.Text = "2.看護職員"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'RadioButton149
        '
        Me.RadioButton149.AutoSize = True
        Me.RadioButton149.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton149.Name = "RadioButton149"
        Me.RadioButton149.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton149.TabIndex = 0
        Me.RadioButton149.TabStop = True
        Me.RadioButton149.Tag = "詳細_短期小規模_職員欠員,varchar,50,1.なし"
        Me.RadioButton149.Text = "1.なし"
        Me.RadioButton149.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(15, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(148, 12)
        Me.Label76.TabIndex = 100
        Me.Label76.Text = "職員の欠員による減算の状況"
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.RadioButton864)
        Me.Panel31.Controls.Add(Me.RadioButton150)
        Me.Panel31.Controls.Add(Me.RadioButton153)
        Me.Panel31.Controls.Add(Me.RadioButton168)
        Me.Panel31.Controls.Add(Me.RadioButton408)
        Me.Panel31.Controls.Add(Me.RadioButton409)
        Me.Panel31.Location = New System.Drawing.Point(179, 55)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(446, 20)
        Me.Panel31.TabIndex = 93
        '
        'RadioButton864
        '
        Me.RadioButton864.AutoSize = True
        Me.RadioButton864.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton864.Name = "RadioButton864"
        Me.RadioButton864.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton864.TabIndex = 10
        Me.RadioButton864.TabStop = True
        Me.RadioButton864.Tag = "詳細_短期小規模_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton864.Text = "6.加算Ⅰ"
        Me.RadioButton864.UseVisualStyleBackColor = True
        '
        'RadioButton150
        '
        Me.RadioButton150.AutoSize = True
        Me.RadioButton150.Location = New System.Drawing.Point(136, 3)
        Me.RadioButton150.Name = "RadioButton150"
        Me.RadioButton150.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton150.TabIndex = 9
        Me.RadioButton150.TabStop = True
        Me.RadioButton150.Tag = "詳細_短期小規模_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton150.Text = "5.加算Ⅱ"
        Me.RadioButton150.UseVisualStyleBackColor = True
        '
        'RadioButton153
        '
        Me.RadioButton153.AutoSize = True
        Me.RadioButton153.Location = New System.Drawing.Point(373, 3)
        Me.RadioButton153.Name = "RadioButton153"
        Me.RadioButton153.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton153.TabIndex = 8
        Me.RadioButton153.TabStop = True
        Me.RadioButton153.Tag = "詳細_短期小規模_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton153.Text = "4.加算Ⅴ"
        Me.RadioButton153.UseVisualStyleBackColor = True
        '
        'RadioButton168
        '
        Me.RadioButton168.AutoSize = True
        Me.RadioButton168.Location = New System.Drawing.Point(294, 3)
        Me.RadioButton168.Name = "RadioButton168"
        Me.RadioButton168.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton168.TabIndex = 7
        Me.RadioButton168.TabStop = True
        Me.RadioButton168.Tag = "詳細_短期小規模_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton168.Text = "3.加算Ⅳ"
        Me.RadioButton168.UseVisualStyleBackColor = True
        '
        'RadioButton408
        '
        Me.RadioButton408.AutoSize = True
        Me.RadioButton408.Location = New System.Drawing.Point(215, 3)
        Me.RadioButton408.Name = "RadioButton408"
        Me.RadioButton408.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton408.TabIndex = 6
        Me.RadioButton408.TabStop = True
        Me.RadioButton408.Tag = "詳細_短期小規模_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton408.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton408.UseVisualStyleBackColor = True
        '
        'RadioButton409
        '
        Me.RadioButton409.AutoSize = True
        Me.RadioButton409.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton409.Name = "RadioButton409"
        Me.RadioButton409.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton409.TabIndex = 5
        Me.RadioButton409.TabStop = True
        Me.RadioButton409.Tag = "詳細_短期小規模_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton409.Text = "1.なし"
        Me.RadioButton409.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(15, 60)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(125, 12)
        Me.Label85.TabIndex = 92
        Me.Label85.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel41
        '
        Me.Panel41.Controls.Add(Me.RadioButton467)
        Me.Panel41.Controls.Add(Me.RadioButton518)
        Me.Panel41.Controls.Add(Me.RadioButton528)
        Me.Panel41.Controls.Add(Me.RadioButton529)
        Me.Panel41.Controls.Add(Me.RadioButton544)
        Me.Panel41.Location = New System.Drawing.Point(179, 35)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(446, 20)
        Me.Panel41.TabIndex = 89
        '
        'RadioButton467
        '
        Me.RadioButton467.AutoSize = True
        Me.RadioButton467.Location = New System.Drawing.Point(73, 2)
        Me.RadioButton467.Name = "RadioButton467"
        Me.RadioButton467.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton467.TabIndex = 4
        Me.RadioButton467.TabStop = True
        Me.RadioButton467.Tag = "詳細_短期小規模_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton467.Text = "5.加算Ⅰイ"
        Me.RadioButton467.UseVisualStyleBackColor = True
        '
        'RadioButton518
        '
        Me.RadioButton518.AutoSize = True
        Me.RadioButton518.Location = New System.Drawing.Point(373, 2)
        Me.RadioButton518.Name = "RadioButton518"
        Me.RadioButton518.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton518.TabIndex = 3
        Me.RadioButton518.TabStop = True
        Me.RadioButton518.Tag = "詳細_短期小規模_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton518.Text = "4.加算Ⅲ"
        Me.RadioButton518.UseVisualStyleBackColor = True
        '
        'RadioButton528
        '
        Me.RadioButton528.AutoSize = True
        Me.RadioButton528.Location = New System.Drawing.Point(277, 2)
        Me.RadioButton528.Name = "RadioButton528"
        Me.RadioButton528.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton528.TabIndex = 2
        Me.RadioButton528.TabStop = True
        Me.RadioButton528.Tag = "詳細_短期小規模_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton528.Text = "3.加算Ⅱ"
        Me.RadioButton528.UseVisualStyleBackColor = True
        '
        'RadioButton529
        '
        Me.RadioButton529.AutoSize = True
        Me.RadioButton529.Location = New System.Drawing.Point(175, 2)
        Me.RadioButton529.Name = "RadioButton529"
        Me.RadioButton529.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton529.TabIndex = 1
        Me.RadioButton529.TabStop = True
        Me.RadioButton529.Tag = "詳細_短期小規模_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton529.Text = "2.加算Ⅰロ"
        Me.RadioButton529.UseVisualStyleBackColor = True
        '
        'RadioButton544
        '
        Me.RadioButton544.AutoSize = True
        Me.RadioButton544.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton544.Name = "RadioButton544"
        Me.RadioButton544.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton544.TabIndex = 0
        Me.RadioButton544.TabStop = True
        Me.RadioButton544.Tag = "詳細_短期小規模_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton544.Text = "1.なし"
        Me.RadioButton544.UseVisualStyleBackColor = True
        '
        'Label330
        '
        Me.Label330.AutoSize = True
        Me.Label330.Location = New System.Drawing.Point(15, 40)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(138, 12)
        Me.Label330.TabIndex = 88
        Me.Label330.Text = "サービス提供体制強化加算"
        '
        'GroupBox102
        '
        Me.GroupBox102.Controls.Add(Me.Label331)
        Me.GroupBox102.Controls.Add(Me.Label332)
        Me.GroupBox102.Controls.Add(Me.TextBox32)
        Me.GroupBox102.Controls.Add(Me.Label344)
        Me.GroupBox102.Controls.Add(Me.ComboBox33)
        Me.GroupBox102.Controls.Add(Me.Label346)
        Me.GroupBox102.Location = New System.Drawing.Point(10, 282)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox102.TabIndex = 25
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "割引率・適用条件"
        '
        'Label331
        '
        Me.Label331.AutoSize = True
        Me.Label331.Location = New System.Drawing.Point(20, 55)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(50, 12)
        Me.Label331.TabIndex = 17
        Me.Label331.Text = "（コメント）"
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Location = New System.Drawing.Point(111, 20)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(11, 12)
        Me.Label332.TabIndex = 16
        Me.Label332.Text = "%"
        '
        'TextBox32
        '
        Me.TextBox32.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox32.Location = New System.Drawing.Point(75, 15)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(33, 19)
        Me.TextBox32.TabIndex = 15
        Me.TextBox32.Tag = ""
        Me.TextBox32.Text = "12.34"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.Location = New System.Drawing.Point(16, 20)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(41, 12)
        Me.Label344.TabIndex = 13
        Me.Label344.Text = "割引率"
        '
        'ComboBox33
        '
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox33.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox33.TabIndex = 12
        Me.ComboBox33.Tag = "種類77_コメント_複合型サービス,varchar,100"
        Me.ComboBox33.Text = "1.なし"
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.Location = New System.Drawing.Point(16, 40)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(53, 12)
        Me.Label346.TabIndex = 11
        Me.Label346.Text = "適用条件"
        '
        'grpA7_通所型サービス独自定率
        '
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.GroupBox90)
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.MyTime59)
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.Label558)
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.MyTime60)
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.Label559)
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.GroupBox91)
        Me.grpA7_通所型サービス独自定率.Controls.Add(Me.CheckBox17)
        Me.grpA7_通所型サービス独自定率.Location = New System.Drawing.Point(3, 4555)
        Me.grpA7_通所型サービス独自定率.Name = "grpA7_通所型サービス独自定率"
        Me.grpA7_通所型サービス独自定率.Size = New System.Drawing.Size(915, 201)
        Me.grpA7_通所型サービス独自定率.TabIndex = 142
        Me.grpA7_通所型サービス独自定率.TabStop = False
        Me.grpA7_通所型サービス独自定率.Text = "A7.通所型サービス独自／定率"
        '
        'GroupBox90
        '
        Me.GroupBox90.Controls.Add(Me.Panel318)
        Me.GroupBox90.Location = New System.Drawing.Point(174, 15)
        Me.GroupBox90.Name = "GroupBox90"
        Me.GroupBox90.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox90.TabIndex = 2
        Me.GroupBox90.TabStop = False
        Me.GroupBox90.Text = "提供時間"
        '
        'Panel318
        '
        Me.Panel318.Controls.Add(Me.Label552)
        Me.Panel318.Controls.Add(Me.MyTime53)
        Me.Panel318.Controls.Add(Me.MyTime54)
        Me.Panel318.Controls.Add(Me.Label553)
        Me.Panel318.Controls.Add(Me.Label554)
        Me.Panel318.Controls.Add(Me.MyTime55)
        Me.Panel318.Controls.Add(Me.MyTime56)
        Me.Panel318.Controls.Add(Me.Label555)
        Me.Panel318.Controls.Add(Me.Label556)
        Me.Panel318.Controls.Add(Me.MyTime57)
        Me.Panel318.Controls.Add(Me.MyTime58)
        Me.Panel318.Controls.Add(Me.Label557)
        Me.Panel318.Location = New System.Drawing.Point(4, 13)
        Me.Panel318.Name = "Panel318"
        Me.Panel318.Size = New System.Drawing.Size(160, 72)
        Me.Panel318.TabIndex = 2
        '
        'Label552
        '
        Me.Label552.AutoSize = True
        Me.Label552.Location = New System.Drawing.Point(8, 6)
        Me.Label552.Name = "Label552"
        Me.Label552.Size = New System.Drawing.Size(35, 12)
        Me.Label552.TabIndex = 123
        Me.Label552.Text = "単位1"
        '
        'MyTime53
        '
        Me.MyTime53.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime53.Location = New System.Drawing.Point(111, 48)
        Me.MyTime53.Name = "MyTime53"
        Me.MyTime53.Size = New System.Drawing.Size(38, 19)
        Me.MyTime53.TabIndex = 7
        Me.MyTime53.Tag = "詳細_通所型サービスA7_単位3_終了時間,datetime"
        '
        'MyTime54
        '
        Me.MyTime54.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime54.Location = New System.Drawing.Point(48, 3)
        Me.MyTime54.Name = "MyTime54"
        Me.MyTime54.Size = New System.Drawing.Size(38, 19)
        Me.MyTime54.TabIndex = 2
        Me.MyTime54.Tag = "詳細_通所型サービスA7_単位1_開始時間,datetime"
        '
        'Label553
        '
        Me.Label553.AutoSize = True
        Me.Label553.Location = New System.Drawing.Point(90, 52)
        Me.Label553.Name = "Label553"
        Me.Label553.Size = New System.Drawing.Size(17, 12)
        Me.Label553.TabIndex = 133
        Me.Label553.Text = "～"
        '
        'Label554
        '
        Me.Label554.AutoSize = True
        Me.Label554.Location = New System.Drawing.Point(90, 7)
        Me.Label554.Name = "Label554"
        Me.Label554.Size = New System.Drawing.Size(17, 12)
        Me.Label554.TabIndex = 125
        Me.Label554.Text = "～"
        '
        'MyTime55
        '
        Me.MyTime55.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime55.Location = New System.Drawing.Point(48, 48)
        Me.MyTime55.Name = "MyTime55"
        Me.MyTime55.Size = New System.Drawing.Size(38, 19)
        Me.MyTime55.TabIndex = 6
        Me.MyTime55.Tag = "詳細_通所型サービスA7_単位3_開始時間,datetime"
        '
        'MyTime56
        '
        Me.MyTime56.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime56.Location = New System.Drawing.Point(111, 3)
        Me.MyTime56.Name = "MyTime56"
        Me.MyTime56.Size = New System.Drawing.Size(38, 19)
        Me.MyTime56.TabIndex = 3
        Me.MyTime56.Tag = "詳細_通所型サービスA7_単位1_終了時間,datetime"
        '
        'Label555
        '
        Me.Label555.AutoSize = True
        Me.Label555.Location = New System.Drawing.Point(8, 51)
        Me.Label555.Name = "Label555"
        Me.Label555.Size = New System.Drawing.Size(35, 12)
        Me.Label555.TabIndex = 131
        Me.Label555.Text = "単位3"
        '
        'Label556
        '
        Me.Label556.AutoSize = True
        Me.Label556.Location = New System.Drawing.Point(8, 29)
        Me.Label556.Name = "Label556"
        Me.Label556.Size = New System.Drawing.Size(35, 12)
        Me.Label556.TabIndex = 127
        Me.Label556.Text = "単位2"
        '
        'MyTime57
        '
        Me.MyTime57.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime57.Location = New System.Drawing.Point(111, 26)
        Me.MyTime57.Name = "MyTime57"
        Me.MyTime57.Size = New System.Drawing.Size(38, 19)
        Me.MyTime57.TabIndex = 5
        Me.MyTime57.Tag = "詳細_通所型サービスA7_単位2_終了時間,datetime"
        '
        'MyTime58
        '
        Me.MyTime58.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime58.Location = New System.Drawing.Point(48, 26)
        Me.MyTime58.Name = "MyTime58"
        Me.MyTime58.Size = New System.Drawing.Size(38, 19)
        Me.MyTime58.TabIndex = 4
        Me.MyTime58.Tag = "詳細_通所型サービスA7_単位2_開始時間,datetime"
        '
        'Label557
        '
        Me.Label557.AutoSize = True
        Me.Label557.Location = New System.Drawing.Point(90, 30)
        Me.Label557.Name = "Label557"
        Me.Label557.Size = New System.Drawing.Size(17, 12)
        Me.Label557.TabIndex = 129
        Me.Label557.Text = "～"
        '
        'MyTime59
        '
        Me.MyTime59.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime59.Location = New System.Drawing.Point(112, 18)
        Me.MyTime59.Name = "MyTime59"
        Me.MyTime59.Size = New System.Drawing.Size(38, 19)
        Me.MyTime59.TabIndex = 1
        Me.MyTime59.Tag = "詳細_通所型サービスA7_終了時間,datetime"
        '
        'Label558
        '
        Me.Label558.AutoSize = True
        Me.Label558.Location = New System.Drawing.Point(91, 22)
        Me.Label558.Name = "Label558"
        Me.Label558.Size = New System.Drawing.Size(17, 12)
        Me.Label558.TabIndex = 27
        Me.Label558.Text = "～"
        '
        'MyTime60
        '
        Me.MyTime60.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime60.Location = New System.Drawing.Point(49, 18)
        Me.MyTime60.Name = "MyTime60"
        Me.MyTime60.Size = New System.Drawing.Size(38, 19)
        Me.MyTime60.TabIndex = 0
        Me.MyTime60.Tag = "詳細_通所型サービスA7_開始時間,datetime"
        '
        'Label559
        '
        Me.Label559.AutoSize = True
        Me.Label559.Location = New System.Drawing.Point(18, 22)
        Me.Label559.Name = "Label559"
        Me.Label559.Size = New System.Drawing.Size(29, 12)
        Me.Label559.TabIndex = 25
        Me.Label559.Text = "営業"
        '
        'GroupBox91
        '
        Me.GroupBox91.Controls.Add(Me.Label560)
        Me.GroupBox91.Controls.Add(Me.Label561)
        Me.GroupBox91.Controls.Add(Me.TextBox37)
        Me.GroupBox91.Controls.Add(Me.Label562)
        Me.GroupBox91.Controls.Add(Me.ComboBox23)
        Me.GroupBox91.Controls.Add(Me.Label563)
        Me.GroupBox91.Enabled = False
        Me.GroupBox91.Location = New System.Drawing.Point(17, 118)
        Me.GroupBox91.Name = "GroupBox91"
        Me.GroupBox91.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox91.TabIndex = 3
        Me.GroupBox91.TabStop = False
        Me.GroupBox91.Text = "割引率・適用条件"
        Me.GroupBox91.Visible = False
        '
        'Label560
        '
        Me.Label560.AutoSize = True
        Me.Label560.Location = New System.Drawing.Point(20, 55)
        Me.Label560.Name = "Label560"
        Me.Label560.Size = New System.Drawing.Size(50, 12)
        Me.Label560.TabIndex = 17
        Me.Label560.Text = "（コメント）"
        '
        'Label561
        '
        Me.Label561.AutoSize = True
        Me.Label561.Location = New System.Drawing.Point(111, 20)
        Me.Label561.Name = "Label561"
        Me.Label561.Size = New System.Drawing.Size(11, 12)
        Me.Label561.TabIndex = 16
        Me.Label561.Text = "%"
        '
        'TextBox37
        '
        Me.TextBox37.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox37.Location = New System.Drawing.Point(75, 15)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(33, 19)
        Me.TextBox37.TabIndex = 8
        Me.TextBox37.Tag = ""
        Me.TextBox37.Text = "12.34"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label562
        '
        Me.Label562.AutoSize = True
        Me.Label562.Location = New System.Drawing.Point(16, 20)
        Me.Label562.Name = "Label562"
        Me.Label562.Size = New System.Drawing.Size(41, 12)
        Me.Label562.TabIndex = 13
        Me.Label562.Text = "割引率"
        '
        'ComboBox23
        '
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox23.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox23.TabIndex = 9
        Me.ComboBox23.Tag = ""
        Me.ComboBox23.Text = "1.なし"
        '
        'Label563
        '
        Me.Label563.AutoSize = True
        Me.Label563.Location = New System.Drawing.Point(16, 40)
        Me.Label563.Name = "Label563"
        Me.Label563.Size = New System.Drawing.Size(53, 12)
        Me.Label563.TabIndex = 11
        Me.Label563.Text = "適用条件"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(25, 298)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox17.TabIndex = 29
        Me.CheckBox17.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'grp13_訪問看護
        '
        Me.grp13_訪問看護.Controls.Add(Me.grp訪問看護_医療保険)
        Me.grp13_訪問看護.Controls.Add(Me.GroupBox44)
        Me.grp13_訪問看護.Controls.Add(Me.GroupBox45)
        Me.grp13_訪問看護.Location = New System.Drawing.Point(3, 2048)
        Me.grp13_訪問看護.Name = "grp13_訪問看護"
        Me.grp13_訪問看護.Size = New System.Drawing.Size(915, 445)
        Me.grp13_訪問看護.TabIndex = 113
        Me.grp13_訪問看護.TabStop = False
        Me.grp13_訪問看護.Text = "13.訪問看護"
        '
        'grp訪問看護_医療保険
        '
        Me.grp訪問看護_医療保険.Controls.Add(Me.Panel242)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label390)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label389)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Panel241)
        Me.grp訪問看護_医療保険.Controls.Add(Me.btnクリア_医療保険)
        Me.grp訪問看護_医療保険.Controls.Add(Me.TextBox26)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label323)
        Me.grp訪問看護_医療保険.Controls.Add(Me.TextBox25)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label322)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Panel195)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label321)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Panel194)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label320)
        Me.grp訪問看護_医療保険.Controls.Add(Me.TextBox24)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label318)
        Me.grp訪問看護_医療保険.Controls.Add(Me.TextBox23)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Panel115)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label316)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Panel123)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label317)
        Me.grp訪問看護_医療保険.Controls.Add(Me.Label319)
        Me.grp訪問看護_医療保険.Location = New System.Drawing.Point(289, 214)
        Me.grp訪問看護_医療保険.Name = "grp訪問看護_医療保険"
        Me.grp訪問看護_医療保険.Size = New System.Drawing.Size(621, 218)
        Me.grp訪問看護_医療保険.TabIndex = 23
        Me.grp訪問看護_医療保険.TabStop = False
        Me.grp訪問看護_医療保険.Text = "医療保険のみ使用"
        '
        'Panel242
        '
        Me.Panel242.Controls.Add(Me.RadioButton628)
        Me.Panel242.Controls.Add(Me.RadioButton629)
        Me.Panel242.Location = New System.Drawing.Point(249, 157)
        Me.Panel242.Name = "Panel242"
        Me.Panel242.Size = New System.Drawing.Size(297, 20)
        Me.Panel242.TabIndex = 43
        '
        'RadioButton628
        '
        Me.RadioButton628.AutoSize = True
        Me.RadioButton628.Location = New System.Drawing.Point(74, 3)
        Me.RadioButton628.Name = "RadioButton628"
        Me.RadioButton628.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton628.TabIndex = 1
        Me.RadioButton628.TabStop = True
        Me.RadioButton628.Tag = "詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算,varchar,50,2.あり"
        Me.RadioButton628.Text = "2.あり"
        Me.RadioButton628.UseVisualStyleBackColor = True
        '
        'RadioButton629
        '
        Me.RadioButton629.AutoSize = True
        Me.RadioButton629.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton629.Name = "RadioButton629"
        Me.RadioButton629.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton629.TabIndex = 0
        Me.RadioButton629.TabStop = True
        Me.RadioButton629.Tag = "詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算,varchar,50,1.なし"
        Me.RadioButton629.Text = "1.なし"
        Me.RadioButton629.UseVisualStyleBackColor = True
        '
        'Label390
        '
        Me.Label390.AutoSize = True
        Me.Label390.Location = New System.Drawing.Point(15, 162)
        Me.Label390.Name = "Label390"
        Me.Label390.Size = New System.Drawing.Size(185, 12)
        Me.Label390.TabIndex = 42
        Me.Label390.Text = "精神科重症患者支援管理連携加算"
        '
        'Label389
        '
        Me.Label389.AutoSize = True
        Me.Label389.Location = New System.Drawing.Point(16, 142)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New System.Drawing.Size(65, 12)
        Me.Label389.TabIndex = 41
        Me.Label389.Text = "機能強化型"
        '
        'Panel241
        '
        Me.Panel241.Controls.Add(Me.RadioButton541)
        Me.Panel241.Controls.Add(Me.RadioButton621)
        Me.Panel241.Controls.Add(Me.RadioButton622)
        Me.Panel241.Controls.Add(Me.RadioButton623)
        Me.Panel241.Location = New System.Drawing.Point(249, 137)
        Me.Panel241.Name = "Panel241"
        Me.Panel241.Size = New System.Drawing.Size(367, 20)
        Me.Panel241.TabIndex = 40
        '
        'RadioButton541
        '
        Me.RadioButton541.AutoSize = True
        Me.RadioButton541.Location = New System.Drawing.Point(269, 3)
        Me.RadioButton541.Name = "RadioButton541"
        Me.RadioButton541.Size = New System.Drawing.Size(97, 16)
        Me.RadioButton541.TabIndex = 3
        Me.RadioButton541.TabStop = True
        Me.RadioButton541.Tag = "詳細_訪問看護_医療_機能強化型_区分,varchar,50,4.機能強化型3"
        Me.RadioButton541.Text = "4.機能強化型3"
        Me.RadioButton541.UseVisualStyleBackColor = True
        '
        'RadioButton621
        '
        Me.RadioButton621.AutoSize = True
        Me.RadioButton621.Location = New System.Drawing.Point(171, 3)
        Me.RadioButton621.Name = "RadioButton621"
        Me.RadioButton621.Size = New System.Drawing.Size(97, 16)
        Me.RadioButton621.TabIndex = 2
        Me.RadioButton621.TabStop = True
        Me.RadioButton621.Tag = "詳細_訪問看護_医療_機能強化型_区分,varchar,50,3.機能強化型2"
        Me.RadioButton621.Text = "3.機能強化型2"
        Me.RadioButton621.UseVisualStyleBackColor = True
        '
        'RadioButton622
        '
        Me.RadioButton622.AutoSize = True
        Me.RadioButton622.Location = New System.Drawing.Point(74, 3)
        Me.RadioButton622.Name = "RadioButton622"
        Me.RadioButton622.Size = New System.Drawing.Size(97, 16)
        Me.RadioButton622.TabIndex = 1
        Me.RadioButton622.TabStop = True
        Me.RadioButton622.Tag = "詳細_訪問看護_医療_機能強化型_区分,varchar,50,2.機能強化型1"
        Me.RadioButton622.Text = "2.機能強化型1"
        Me.RadioButton622.UseVisualStyleBackColor = True
        '
        'RadioButton623
        '
        Me.RadioButton623.AutoSize = True
        Me.RadioButton623.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton623.Name = "RadioButton623"
        Me.RadioButton623.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton623.TabIndex = 0
        Me.RadioButton623.TabStop = True
        Me.RadioButton623.Tag = "詳細_訪問看護_医療_機能強化型_区分,varchar,50,1.なし"
        Me.RadioButton623.Text = "1.なし"
        Me.RadioButton623.UseVisualStyleBackColor = True
        '
        'btnクリア_医療保険
        '
        Me.btnクリア_医療保険.Location = New System.Drawing.Point(564, 189)
        Me.btnクリア_医療保険.Name = "btnクリア_医療保険"
        Me.btnクリア_医療保険.Size = New System.Drawing.Size(46, 23)
        Me.btnクリア_医療保険.TabIndex = 39
        Me.btnクリア_医療保険.Text = "クリア"
        Me.btnクリア_医療保険.UseVisualStyleBackColor = True
        '
        'TextBox26
        '
        Me.TextBox26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox26.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox26.Location = New System.Drawing.Point(235, 11)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(66, 20)
        Me.TextBox26.TabIndex = 38
        Me.TextBox26.Tag = "詳細_訪問看護_医療_ステーションコード,varchar,7"
        '
        'Label323
        '
        Me.Label323.AutoSize = True
        Me.Label323.Location = New System.Drawing.Point(144, 16)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(85, 12)
        Me.Label323.TabIndex = 37
        Me.Label323.Text = "ステーションコード"
        '
        'TextBox25
        '
        Me.TextBox25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox25.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox25.Location = New System.Drawing.Point(98, 14)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(31, 20)
        Me.TextBox25.TabIndex = 36
        Me.TextBox25.Tag = "詳細_訪問看護_医療_都道府県番号,varchar,2"
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(15, 19)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(77, 12)
        Me.Label322.TabIndex = 35
        Me.Label322.Text = "都道府県番号"
        '
        'Panel195
        '
        Me.Panel195.Controls.Add(Me.RadioButton274)
        Me.Panel195.Controls.Add(Me.RadioButton456)
        Me.Panel195.Location = New System.Drawing.Point(249, 79)
        Me.Panel195.Name = "Panel195"
        Me.Panel195.Size = New System.Drawing.Size(297, 20)
        Me.Panel195.TabIndex = 34
        '
        'RadioButton274
        '
        Me.RadioButton274.AutoSize = True
        Me.RadioButton274.Location = New System.Drawing.Point(74, 3)
        Me.RadioButton274.Name = "RadioButton274"
        Me.RadioButton274.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton274.TabIndex = 5
        Me.RadioButton274.TabStop = True
        Me.RadioButton274.Tag = "詳細_訪問看護_医療_緊急時訪問看護加算,varchar,50,2.あり"
        Me.RadioButton274.Text = "2.あり"
        Me.RadioButton274.UseVisualStyleBackColor = True
        '
        'RadioButton456
        '
        Me.RadioButton456.AutoSize = True
        Me.RadioButton456.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton456.Name = "RadioButton456"
        Me.RadioButton456.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton456.TabIndex = 4
        Me.RadioButton456.TabStop = True
        Me.RadioButton456.Tag = "詳細_訪問看護_医療_緊急時訪問看護加算,varchar,50,1.なし"
        Me.RadioButton456.Text = "1.なし"
        Me.RadioButton456.UseVisualStyleBackColor = True
        '
        'Label321
        '
        Me.Label321.AutoSize = True
        Me.Label321.Location = New System.Drawing.Point(15, 84)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(101, 12)
        Me.Label321.TabIndex = 33
        Me.Label321.Text = "緊急訪問看護加算"
        '
        'Panel194
        '
        Me.Panel194.Controls.Add(Me.RadioButton212)
        Me.Panel194.Controls.Add(Me.RadioButton273)
        Me.Panel194.Location = New System.Drawing.Point(249, 59)
        Me.Panel194.Name = "Panel194"
        Me.Panel194.Size = New System.Drawing.Size(297, 20)
        Me.Panel194.TabIndex = 32
        '
        'RadioButton212
        '
        Me.RadioButton212.AutoSize = True
        Me.RadioButton212.Location = New System.Drawing.Point(74, 3)
        Me.RadioButton212.Name = "RadioButton212"
        Me.RadioButton212.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton212.TabIndex = 3
        Me.RadioButton212.TabStop = True
        Me.RadioButton212.Tag = "詳細_訪問看護_医療_特別地域,varchar,50,2.あり"
        Me.RadioButton212.Text = "2.あり"
        Me.RadioButton212.UseVisualStyleBackColor = True
        '
        'RadioButton273
        '
        Me.RadioButton273.AutoSize = True
        Me.RadioButton273.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton273.Name = "RadioButton273"
        Me.RadioButton273.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton273.TabIndex = 2
        Me.RadioButton273.TabStop = True
        Me.RadioButton273.Tag = "詳細_訪問看護_医療_特別地域,varchar,50,1.なし"
        Me.RadioButton273.Text = "1.なし"
        Me.RadioButton273.UseVisualStyleBackColor = True
        '
        'Label320
        '
        Me.Label320.AutoSize = True
        Me.Label320.Location = New System.Drawing.Point(15, 64)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(125, 12)
        Me.Label320.TabIndex = 31
        Me.Label320.Text = "特別地域訪問看護加算"
        '
        'TextBox24
        '
        Me.TextBox24.Enabled = False
        Me.TextBox24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox24.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox24.Location = New System.Drawing.Point(444, 34)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(130, 20)
        Me.TextBox24.TabIndex = 30
        Me.TextBox24.TabStop = False
        Me.TextBox24.Tag = "詳細_訪問看護_医療_管理者氏名,varchar,100"
        Me.TextBox24.Visible = False
        '
        'Label318
        '
        Me.Label318.AutoSize = True
        Me.Label318.Enabled = False
        Me.Label318.Location = New System.Drawing.Point(377, 39)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(65, 12)
        Me.Label318.TabIndex = 29
        Me.Label318.Text = "管理者氏名"
        Me.Label318.Visible = False
        '
        'TextBox23
        '
        Me.TextBox23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox23.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox23.Location = New System.Drawing.Point(86, 36)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(239, 20)
        Me.TextBox23.TabIndex = 24
        Me.TextBox23.Tag = "詳細_訪問看護_医療_事業者名,varchar,100"
        '
        'Panel115
        '
        Me.Panel115.Controls.Add(Me.RadioButton13)
        Me.Panel115.Controls.Add(Me.RadioButton14)
        Me.Panel115.Location = New System.Drawing.Point(249, 117)
        Me.Panel115.Name = "Panel115"
        Me.Panel115.Size = New System.Drawing.Size(297, 20)
        Me.Panel115.TabIndex = 28
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(74, 3)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton13.TabIndex = 1
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Tag = "詳細_訪問看護_医療_特別管理加算,varchar,50,2.あり"
        Me.RadioButton13.Text = "2.あり"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton14.TabIndex = 0
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Tag = "詳細_訪問看護_医療_特別管理加算,varchar,50,1.なし"
        Me.RadioButton14.Text = "1.なし"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.Location = New System.Drawing.Point(15, 122)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(77, 12)
        Me.Label316.TabIndex = 27
        Me.Label316.Text = "特別管理加算"
        '
        'Panel123
        '
        Me.Panel123.Controls.Add(Me.RadioButton15)
        Me.Panel123.Controls.Add(Me.RadioButton22)
        Me.Panel123.Location = New System.Drawing.Point(249, 97)
        Me.Panel123.Name = "Panel123"
        Me.Panel123.Size = New System.Drawing.Size(297, 20)
        Me.Panel123.TabIndex = 26
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(74, 3)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton15.TabIndex = 1
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Tag = "詳細_訪問看護_医療_24時間_対応連絡_体制加算,varchar,50,2.24時間対応"
        Me.RadioButton15.Text = "2.あり"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton22.TabIndex = 0
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Tag = "詳細_訪問看護_医療_24時間_対応連絡_体制加算,varchar,50,1.なし"
        Me.RadioButton22.Text = "1.なし"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'Label317
        '
        Me.Label317.AutoSize = True
        Me.Label317.Location = New System.Drawing.Point(15, 103)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(113, 12)
        Me.Label317.TabIndex = 25
        Me.Label317.Text = "24時間対応体制加算"
    End Sub

End Class
