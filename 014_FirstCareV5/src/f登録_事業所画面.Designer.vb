Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart27()
        '
        'RadioButton689
        '
        Me.RadioButton689.UseVisualStyleBackColor = True
        '
        'RadioButton690
        '
        Me.RadioButton690.AutoSize = True
        Me.RadioButton690.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton690.Name = "RadioButton690"
        Me.RadioButton690.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton690.TabIndex = 0
        Me.RadioButton690.TabStop = True
        Me.RadioButton690.Tag = "詳細_短期生活_医療連携強化加算,varchar,50,1.なし"
        Me.RadioButton690.Text = "1.なし"
        Me.RadioButton690.UseVisualStyleBackColor = True
        '
        'Label419
        '
        Me.Label419.AutoSize = True
        Me.Label419.Location = New System.Drawing.Point(15, 230)
        Me.Label419.Name = "Label419"
        Me.Label419.Size = New System.Drawing.Size(101, 12)
        Me.Label419.TabIndex = 69
        Me.Label419.Text = "医療連携強化加算"
        '
        'Panel269
        '
        Me.Panel269.Controls.Add(Me.RadioButton687)
        Me.Panel269.Controls.Add(Me.RadioButton688)
        Me.Panel269.Location = New System.Drawing.Point(178, 165)
        Me.Panel269.Name = "Panel269"
        Me.Panel269.Size = New System.Drawing.Size(297, 20)
        Me.Panel269.TabIndex = 68
        '
        'RadioButton687
        '
        Me.RadioButton687.AutoSize = True
        Me.RadioButton687.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton687.Name = "RadioButton687"
        Me.RadioButton687.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton687.TabIndex = 1
        Me.RadioButton687.TabStop = True
        Me.RadioButton687.Tag = "詳細_短期生活_個別機能訓練体制,varchar,50,2.あり"
        Me.RadioButton687.Text = "2.あり"
        Me.RadioButton687.UseVisualStyleBackColor = True
        '
        'RadioButton688
        '
        Me.RadioButton688.AutoSize = True
        Me.RadioButton688.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton688.Name = "RadioButton688"
        Me.RadioButton688.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton688.TabIndex = 0
        Me.RadioButton688.TabStop = True
        Me.RadioButton688.Tag = "詳細_短期生活_個別機能訓練体制,varchar,50,1.なし"
        Me.RadioButton688.Text = "1.なし"
        Me.RadioButton688.UseVisualStyleBackColor = True
        '
        'Label418
        '
        Me.Label418.AutoSize = True
        Me.Label418.Location = New System.Drawing.Point(15, 170)
        Me.Label418.Name = "Label418"
        Me.Label418.Size = New System.Drawing.Size(101, 12)
        Me.Label418.TabIndex = 67
        Me.Label418.Text = "個別機能訓練体制"
        '
        'Panel205
        '
        Me.Panel205.Controls.Add(Me.RadioButton854)
        Me.Panel205.Controls.Add(Me.RadioButton692)
        Me.Panel205.Controls.Add(Me.RadioButton476)
        Me.Panel205.Controls.Add(Me.RadioButton477)
        Me.Panel205.Controls.Add(Me.RadioButton478)
        Me.Panel205.Controls.Add(Me.RadioButton479)
        Me.Panel205.Location = New System.Drawing.Point(178, 385)
        Me.Panel205.Name = "Panel205"
        Me.Panel205.Size = New System.Drawing.Size(439, 20)
        Me.Panel205.TabIndex = 66
        '
        'RadioButton854
        '
        Me.RadioButton854.AutoSize = True
        Me.RadioButton854.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton854.Name = "RadioButton854"
        Me.RadioButton854.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton854.TabIndex = 10
        Me.RadioButton854.TabStop = True
        Me.RadioButton854.Tag = "詳細_短期生活_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton854.Text = "6.加算Ⅰ"
        Me.RadioButton854.UseVisualStyleBackColor = True
        '
        'RadioButton692
        '
        Me.RadioButton692.AutoSize = True
        Me.RadioButton692.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton692.Name = "RadioButton692"
        Me.RadioButton692.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton692.TabIndex = 9
        Me.RadioButton692.TabStop = True
        Me.RadioButton692.Tag = "詳細_短期生活_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton692.Text = "5.加算Ⅱ"
        Me.RadioButton692.UseVisualStyleBackColor = True
        '
        'RadioButton476
        '
        Me.RadioButton476.AutoSize = True
        Me.RadioButton476.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton476.Name = "RadioButton476"
        Me.RadioButton476.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton476.TabIndex = 8
        Me.RadioButton476.TabStop = True
        Me.RadioButton476.Tag = "詳細_短期生活_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton476.Text = "4.加算Ⅴ"
        Me.RadioButton476.UseVisualStyleBackColor = True
        '
        'RadioButton477
        '
        Me.RadioButton477.AutoSize = True
        Me.RadioButton477.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton477.Name = "RadioButton477"
        Me.RadioButton477.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton477.TabIndex = 7
        Me.RadioButton477.TabStop = True
        Me.RadioButton477.Tag = "詳細_短期生活_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton477.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton477.UseVisualStyleBackColor = True
        '
        'RadioButton478
        '
        Me.RadioButton478.AutoSize = True
        Me.RadioButton478.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton478.Name = "RadioButton478"
        Me.RadioButton478.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton478.TabIndex = 6
        Me.RadioButton478.TabStop = True
        Me.RadioButton478.Tag = "詳細_短期生活_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton478.Text = "2.加算Ⅲ"
        Me.RadioButton478.UseVisualStyleBackColor = True
        '
        'RadioButton479
        '
        Me.RadioButton479.AutoSize = True
        Me.RadioButton479.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton479.Name = "RadioButton479"
        Me.RadioButton479.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton479.TabIndex = 5
        Me.RadioButton479.TabStop = True
        Me.RadioButton479.Tag = "詳細_短期生活_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton479.Text = "1.なし"
        Me.RadioButton479.UseVisualStyleBackColor = True
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Location = New System.Drawing.Point(15, 390)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(125, 12)
        Me.Label335.TabIndex = 65
        Me.Label335.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel46
        '
        Me.Panel46.Controls.Add(Me.RadioButton169)
        Me.Panel46.Controls.Add(Me.RadioButton179)
        Me.Panel46.Location = New System.Drawing.Point(178, 325)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(297, 20)
        Me.Panel46.TabIndex = 64
        '
        'RadioButton169
        '
        Me.RadioButton169.AutoSize = True
        Me.RadioButton169.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton169.Name = "RadioButton169"
        Me.RadioButton169.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton169.TabIndex = 1
        Me.RadioButton169.TabStop = True
        Me.RadioButton169.Tag = "詳細_短期生活_療養食加算,varchar,50,2.あり"
        Me.RadioButton169.Text = "2.あり"
        Me.RadioButton169.UseVisualStyleBackColor = True
        '
        'RadioButton179
        '
        Me.RadioButton179.AutoSize = True
        Me.RadioButton179.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton179.Name = "RadioButton179"
        Me.RadioButton179.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton179.TabIndex = 0
        Me.RadioButton179.TabStop = True
        Me.RadioButton179.Tag = "詳細_短期生活_療養食加算,varchar,50,1.なし"
        Me.RadioButton179.Text = "1.なし"
        Me.RadioButton179.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(15, 330)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(65, 12)
        Me.Label77.TabIndex = 63
        Me.Label77.Text = "療養食加算"
        '
        'Panel162
        '
        Me.Panel162.Controls.Add(Me.RadioButton368)
        Me.Panel162.Controls.Add(Me.RadioButton369)
        Me.Panel162.Location = New System.Drawing.Point(178, 285)
        Me.Panel162.Name = "Panel162"
        Me.Panel162.Size = New System.Drawing.Size(297, 20)
        Me.Panel162.TabIndex = 61
        '
        'RadioButton368
        '
        Me.RadioButton368.AutoSize = True
        Me.RadioButton368.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton368.Name = "RadioButton368"
        Me.RadioButton368.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton368.TabIndex = 1
        Me.RadioButton368.TabStop = True
        Me.RadioButton368.Tag = "詳細_短期生活_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton368.Text = "2.あり"
        Me.RadioButton368.UseVisualStyleBackColor = True
        '
        'RadioButton369
        '
        Me.RadioButton369.AutoSize = True
        Me.RadioButton369.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton369.Name = "RadioButton369"
        Me.RadioButton369.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton369.TabIndex = 0
        Me.RadioButton369.TabStop = True
        Me.RadioButton369.Tag = "詳細_短期生活_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton369.Text = "1.なし"
        Me.RadioButton369.UseVisualStyleBackColor = True
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(15, 290)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(161, 12)
        Me.Label257.TabIndex = 60
        Me.Label257.Text = "若年性認知症利用者受入加算"
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.RadioButton691)
        Me.Panel40.Controls.Add(Me.RadioButton367)
        Me.Panel40.Controls.Add(Me.RadioButton151)
        Me.Panel40.Controls.Add(Me.RadioButton152)
        Me.Panel40.Controls.Add(Me.RadioButton366)
        Me.Panel40.Location = New System.Drawing.Point(178, 365)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(436, 20)
        Me.Panel40.TabIndex = 59
        '
        'RadioButton691
        '
        Me.RadioButton691.AutoSize = True
        Me.RadioButton691.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton691.Name = "RadioButton691"
        Me.RadioButton691.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton691.TabIndex = 4
        Me.RadioButton691.TabStop = True
        Me.RadioButton691.Tag = "詳細_短期生活_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton691.Text = "5.加算Ⅰイ"
        Me.RadioButton691.UseVisualStyleBackColor = True
        '
        'RadioButton367
        '
        Me.RadioButton367.AutoSize = True
        Me.RadioButton367.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton367.Name = "RadioButton367"
        Me.RadioButton367.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton367.TabIndex = 3
        Me.RadioButton367.TabStop = True
        Me.RadioButton367.Tag = "詳細_短期生活_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton367.Text = "4.加算Ⅲ"
        Me.RadioButton367.UseVisualStyleBackColor = True
        '
        'RadioButton151
        '
        Me.RadioButton151.AutoSize = True
        Me.RadioButton151.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton151.Name = "RadioButton151"
        Me.RadioButton151.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton151.TabIndex = 2
        Me.RadioButton151.TabStop = True
        Me.RadioButton151.Tag = "詳細_短期生活_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton151.Text = "3.加算Ⅱ"
        Me.RadioButton151.UseVisualStyleBackColor = True
        '
        'RadioButton152
        '
        Me.RadioButton152.AutoSize = True
        Me.RadioButton152.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton152.Name = "RadioButton152"
        Me.RadioButton152.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton152.TabIndex = 1
        Me.RadioButton152.TabStop = True
        Me.RadioButton152.Tag = "詳細_短期生活_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton152.Text = "2.加算Ⅰロ"
        Me.RadioButton152.UseVisualStyleBackColor = True
        '
        'RadioButton366
        '
        Me.RadioButton366.AutoSize = True
        Me.RadioButton366.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton366.Name = "RadioButton366"
        Me.RadioButton366.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton366.TabIndex = 0
        Me.RadioButton366.TabStop = True
        Me.RadioButton366.Tag = "詳細_短期生活_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton366.Text = "1.なし"
        Me.RadioButton366.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(15, 370)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(138, 12)
        Me.Label75.TabIndex = 58
        Me.Label75.Text = "サービス提供体制強化加算"
        '
        'Panel161
        '
        Me.Panel161.Controls.Add(Me.RadioButton1000)
        Me.Panel161.Controls.Add(Me.RadioButton999)
        Me.Panel161.Controls.Add(Me.RadioButton365)
        Me.Panel161.Location = New System.Drawing.Point(178, 245)
        Me.Panel161.Name = "Panel161"
        Me.Panel161.Size = New System.Drawing.Size(436, 20)
        Me.Panel161.TabIndex = 54
        '
        'RadioButton1000
        '
        Me.RadioButton1000.AutoSize = True
        Me.RadioButton1000.Location = New System.Drawing.Point(232, 3)
        Me.RadioButton1000.Name = "RadioButton1000"
        Me.RadioButton1000.Size = New System.Drawing.Size(109, 16)
        Me.RadioButton1000.TabIndex = 2
        Me.RadioButton1000.TabStop = True
        Me.RadioButton1000.Tag = "詳細_短期生活_夜勤職員配置加算,varchar,10,3.加算Ⅲ・加算Ⅳ"
        Me.RadioButton1000.Text = "3.加算Ⅲ・加算Ⅳ"
        Me.RadioButton1000.UseVisualStyleBackColor = True
        '
        'RadioButton999
        '
        Me.RadioButton999.AutoSize = True
        Me.RadioButton999.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton999.Name = "RadioButton999"
        Me.RadioButton999.Size = New System.Drawing.Size(109, 16)
        Me.RadioButton999.TabIndex = 1
        Me.RadioButton999.TabStop = True
        Me.RadioButton999.Tag = "詳細_短期生活_夜勤職員配置加算,varchar,10,2.加算Ⅰ・加算Ⅱ"
        Me.RadioButton999.Text = "2.加算Ⅰ・加算Ⅱ"
        Me.RadioButton999.UseVisualStyleBackColor = True
        '
        'RadioButton365
        '
        Me.RadioButton365.AutoSize = True
        Me.RadioButton365.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton365.Name = "RadioButton365"
        Me.RadioButton365.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton365.TabIndex = 0
        Me.RadioButton365.TabStop = True
        Me.RadioButton365.Tag = "詳細_短期生活_夜勤職員配置加算,varchar,50,1.なし"
        Me.RadioButton365.Text = "1.なし"
        Me.RadioButton365.UseVisualStyleBackColor = True
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(15, 250)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(101, 12)
        Me.Label256.TabIndex = 53
        Me.Label256.Text = "夜勤職員配置加算"
        '
        'Panel160
        '
        Me.Panel160.Controls.Add(Me.radio短期生活_看護加算_4)
        Me.Panel160.Controls.Add(Me.radio短期生活_看護加算_2)
        Me.Panel160.Controls.Add(Me.radio短期生活_看護加算_なし_2)
        Me.Panel160.Location = New System.Drawing.Point(178, 205)
        Me.Panel160.Name = "Panel160"
        Me.Panel160.Size = New System.Drawing.Size(297, 20)
        Me.Panel160.TabIndex = 52
        '
        'radio短期生活_看護加算_4
        '
        Me.radio短期生活_看護加算_4.AutoSize = True
        Me.radio短期生活_看護加算_4.Location = New System.Drawing.Point(183, 3)
        Me.radio短期生活_看護加算_4.Name = "radio短期生活_看護加算_4"
        Me.radio短期生活_看護加算_4.Size = New System.Drawing.Size(67, 16)
        Me.radio短期生活_看護加算_4.TabIndex = 2
        Me.radio短期生活_看護加算_4.TabStop = True
        Me.radio短期生活_看護加算_4.Tag = "詳細_短期生活_看護体制加算Ⅱ又はⅣ,varchar,50,3.加算Ⅳ"
        Me.radio短期生活_看護加算_4.Text = "3.加算Ⅳ"
        Me.radio短期生活_看護加算_4.UseVisualStyleBackColor = True
        '
        'radio短期生活_看護加算_2
        '
        Me.radio短期生活_看護加算_2.AutoSize = True
        Me.radio短期生活_看護加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期生活_看護加算_2.Name = "radio短期生活_看護加算_2"
        Me.radio短期生活_看護加算_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期生活_看護加算_2.TabIndex = 1
        Me.radio短期生活_看護加算_2.TabStop = True
        Me.radio短期生活_看護加算_2.Tag = "詳細_短期生活_看護体制加算Ⅱ又はⅣ,varchar,50,2.加算Ⅱ"
        Me.radio短期生活_看護加算_2.Text = "2.加算Ⅱ"
        Me.radio短期生活_看護加算_2.UseVisualStyleBackColor = True
        '
        'radio短期生活_看護加算_なし_2
        '
        Me.radio短期生活_看護加算_なし_2.AutoSize = True
        Me.radio短期生活_看護加算_なし_2.Location = New System.Drawing.Point(3, 3)
        Me.radio短期生活_看護加算_なし_2.Name = "radio短期生活_看護加算_なし_2"
        Me.radio短期生活_看護加算_なし_2.Size = New System.Drawing.Size(50, 16)
        Me.radio短期生活_看護加算_なし_2.TabIndex = 0
        Me.radio短期生活_看護加算_なし_2.TabStop = True
        Me.radio短期生活_看護加算_なし_2.Tag = "詳細_短期生活_看護体制加算Ⅱ又はⅣ,varchar,50,1.なし"
        Me.radio短期生活_看護加算_なし_2.Text = "1.なし"
        Me.radio短期生活_看護加算_なし_2.UseVisualStyleBackColor = True
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(15, 210)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(123, 12)
        Me.Label255.TabIndex = 51
        Me.Label255.Text = "看護体制加算Ⅱ又はⅣ"
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.RadioButton157)
        Me.Panel42.Controls.Add(Me.RadioButton158)
        Me.Panel42.Controls.Add(Me.RadioButton159)
        Me.Panel42.Location = New System.Drawing.Point(178, 35)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(297, 20)
        Me.Panel42.TabIndex = 50
        '
        'RadioButton157
        '
        Me.RadioButton157.AutoSize = True
        Me.RadioButton157.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton157.Name = "RadioButton157"
        Me.RadioButton157.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton157.TabIndex = 2
        Me.RadioButton157.TabStop = True
        Me.RadioButton157.Tag = "詳細_H15_短期生活_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton157.Text = "3.介護職員"
        Me.RadioButton157.UseVisualStyleBackColor = True
        '
        'RadioButton158
        '
        Me.RadioButton158.AutoSize = True
        Me.RadioButton158.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton158.Name = "RadioButton158"
        Me.RadioButton158.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton158.TabIndex = 1
        Me.RadioButton158.TabStop = True
        Me.RadioButton158.Tag = "詳細_H15_短期生活_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton158.Text = "2.看護職員"
        Me.RadioButton158.UseVisualStyleBackColor = True
        '
        'RadioButton159
        '
        Me.RadioButton159.AutoSize = True
        Me.RadioButton159.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton159.Name = "RadioButton159"
        Me.RadioButton159.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton159.TabIndex = 0
        Me.RadioButton159.TabStop = True
        Me.RadioButton159.Tag = "詳細_H15_短期生活_職員欠員,varchar,50,1.なし"
        Me.RadioButton159.Text = "1.なし"
        Me.RadioButton159.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(15, 40)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(148, 12)
        Me.Label73.TabIndex = 17
        Me.Label73.Text = "職員の欠員による減算の状況"
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.radio短期生活_ユニットケア体制_2)
        Me.Panel39.Controls.Add(Me.radio短期生活_ユニットケア体制_1)
        Me.Panel39.Location = New System.Drawing.Point(178, 55)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(297, 20)
        Me.Panel39.TabIndex = 16
        '
        'radio短期生活_ユニットケア体制_2
        '
        Me.radio短期生活_ユニットケア体制_2.AutoSize = True
        Me.radio短期生活_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期生活_ユニットケア体制_2.Name = "radio短期生活_ユニットケア体制_2"
        Me.radio短期生活_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期生活_ユニットケア体制_2.TabIndex = 1
        Me.radio短期生活_ユニットケア体制_2.TabStop = True
        Me.radio短期生活_ユニットケア体制_2.Tag = "詳細_短期生活_ユニットケア体制,varchar,50,2.対応可"
        Me.radio短期生活_ユニットケア体制_2.Text = "2.対応可"
        Me.radio短期生活_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio短期生活_ユニットケア体制_1
        '
        Me.radio短期生活_ユニットケア体制_1.AutoSize = True
        Me.radio短期生活_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期生活_ユニットケア体制_1.Name = "radio短期生活_ユニットケア体制_1"
        Me.radio短期生活_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio短期生活_ユニットケア体制_1.TabIndex = 0
        Me.radio短期生活_ユニットケア体制_1.TabStop = True
        Me.radio短期生活_ユニットケア体制_1.Tag = "詳細_短期生活_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio短期生活_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio短期生活_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Panel51
        '
        Me.Panel51.Controls.Add(Me.RadioButton181)
        Me.Panel51.Controls.Add(Me.RadioButton182)
        Me.Panel51.Location = New System.Drawing.Point(178, 305)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(297, 20)
        Me.Panel51.TabIndex = 12
        '
        'RadioButton181
        '
        Me.RadioButton181.AutoSize = True
        Me.RadioButton181.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton181.Name = "RadioButton181"
        Me.RadioButton181.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton181.TabIndex = 1
        Me.RadioButton181.TabStop = True
        Me.RadioButton181.Tag = "詳細_短期生活_送迎体制,varchar,50,2.対応可"
        Me.RadioButton181.Text = "2.対応可"
        Me.RadioButton181.UseVisualStyleBackColor = True
        '
        'RadioButton182
        '
        Me.RadioButton182.AutoSize = True
        Me.RadioButton182.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton182.Name = "RadioButton182"
        Me.RadioButton182.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton182.TabIndex = 0
        Me.RadioButton182.TabStop = True
        Me.RadioButton182.Tag = "詳細_短期生活_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton182.Text = "1.対応不可"
        Me.RadioButton182.UseVisualStyleBackColor = True
        '
        'Panel52
        '
        Me.Panel52.Controls.Add(Me.RadioButton183)
        Me.Panel52.Controls.Add(Me.RadioButton184)
        Me.Panel52.Location = New System.Drawing.Point(178, 145)
        Me.Panel52.Name = "Panel52"
        Me.Panel52.Size = New System.Drawing.Size(297, 20)
        Me.Panel52.TabIndex = 11
        '
        'RadioButton183
        '
        Me.RadioButton183.AutoSize = True
        Me.RadioButton183.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton183.Name = "RadioButton183"
        Me.RadioButton183.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton183.TabIndex = 1
        Me.RadioButton183.TabStop = True
        Me.RadioButton183.Tag = "詳細_短期生活_機能訓練体制,varchar,50,2.あり"
        Me.RadioButton183.Text = "2.あり"
        Me.RadioButton183.UseVisualStyleBackColor = True
        '
        'RadioButton184
        '
        Me.RadioButton184.AutoSize = True
        Me.RadioButton184.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton184.Name = "RadioButton184"
        Me.RadioButton184.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton184.TabIndex = 0
        Me.RadioButton184.TabStop = True
        Me.RadioButton184.Tag = "詳細_短期生活_機能訓練体制,varchar,50,1.なし"
        Me.RadioButton184.Text = "1.なし"
        Me.RadioButton184.UseVisualStyleBackColor = True
        '
        'Panel53
        '
        Me.Panel53.Controls.Add(Me.RadioButton185)
        Me.Panel53.Controls.Add(Me.RadioButton186)
        Me.Panel53.Location = New System.Drawing.Point(178, 15)
        Me.Panel53.Name = "Panel53"
        Me.Panel53.Size = New System.Drawing.Size(297, 20)
        Me.Panel53.TabIndex = 9
        '
        'RadioButton185
        '
        Me.RadioButton185.AutoSize = True
        Me.RadioButton185.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton185.Name = "RadioButton185"
        Me.RadioButton185.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton185.TabIndex = 1
        Me.RadioButton185.TabStop = True
        Me.RadioButton185.Tag = "詳細_短期生活_夜間勤務条件,varchar,50,6.減算型"
        Me.RadioButton185.Text = "6.減算型"
        Me.RadioButton185.UseVisualStyleBackColor = True
        '
        'RadioButton186
        '
        Me.RadioButton186.AutoSize = True
        Me.RadioButton186.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton186.Name = "RadioButton186"
        Me.RadioButton186.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton186.TabIndex = 0
        Me.RadioButton186.TabStop = True
        Me.RadioButton186.Tag = "詳細_短期生活_夜間勤務条件,varchar,50,1.基準型"
        Me.RadioButton186.Text = "1.基準型"
        Me.RadioButton186.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(15, 60)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(81, 12)
        Me.Label74.TabIndex = 8
        Me.Label74.Text = "ユニットケア体制"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(15, 310)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(53, 12)
        Me.Label78.TabIndex = 4
        Me.Label78.Text = "送迎体制"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(15, 150)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(101, 12)
        Me.Label79.TabIndex = 3
        Me.Label79.Text = "機能訓練指導体制"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(15, 20)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(101, 12)
        Me.Label80.TabIndex = 1
        Me.Label80.Text = "夜間勤務条件基準"
        '
        'grp11_訪問介護
        '
        Me.grp11_訪問介護.Controls.Add(Me.GroupBox59)
        Me.grp11_訪問介護.Controls.Add(Me.GroupBox60)
        Me.grp11_訪問介護.Controls.Add(Me.GroupBox61)
        Me.grp11_訪問介護.Location = New System.Drawing.Point(3, 708)
        Me.grp11_訪問介護.Name = "grp11_訪問介護"
        Me.grp11_訪問介護.Size = New System.Drawing.Size(915, 329)
        Me.grp11_訪問介護.TabIndex = 110
        Me.grp11_訪問介護.TabStop = False
        Me.grp11_訪問介護.Text = "11.訪問介護"
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.CheckBox3)
        Me.GroupBox59.Controls.Add(Me.CheckBox2)
        Me.GroupBox59.Controls.Add(Me.CheckBox4)
        Me.GroupBox59.Location = New System.Drawing.Point(4, 20)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(175, 81)
        Me.GroupBox59.TabIndex = 26
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "施設等の区分"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(16, 59)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(104, 16)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Tag = "詳細_H15_訪問介護_通院等乗降介助,varchar,1"
        Me.CheckBox3.Text = "3.通院乗降介助"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(16, 38)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(80, 16)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Tag = "詳細_H15_訪問介護_生活援助,varchar,1"
        Me.CheckBox2.Text = "2.生活援助"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(16, 18)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(80, 16)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Tag = "詳細_H15_訪問介護_身体介護,varchar,1"
        Me.CheckBox4.Text = "1.身体介護"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.Label114)
        Me.GroupBox60.Controls.Add(Me.Label115)
        Me.GroupBox60.Controls.Add(Me.TextBox15)
        Me.GroupBox60.Controls.Add(Me.Label116)
        Me.GroupBox60.Controls.Add(Me.ComboBox8)
        Me.GroupBox60.Controls.Add(Me.Label117)
        Me.GroupBox60.Location = New System.Drawing.Point(4, 109)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox60.TabIndex = 25
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "割引率・適用条件"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(20, 55)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(50, 12)
        Me.Label114.TabIndex = 17
        Me.Label114.Text = "（コメント）"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(111, 20)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(11, 12)
        Me.Label115.TabIndex = 16
        Me.Label115.Text = "%"
        '
        'TextBox15
        '
        Me.TextBox15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox15.Location = New System.Drawing.Point(75, 15)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(33, 19)
        Me.TextBox15.TabIndex = 9
        Me.TextBox15.Tag = "種類11_割引_訪問介護,varchar,10"
        Me.TextBox15.Text = "12.34"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(16, 20)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(41, 12)
        Me.Label116.TabIndex = 13
        Me.Label116.Text = "割引率"
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox8.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox8.TabIndex = 10
        Me.ComboBox8.Tag = "種類11_コメント_訪問介護,varchar,100"
        Me.ComboBox8.Text = "1.なし"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(16, 40)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(53, 12)
        Me.Label117.TabIndex = 11
        Me.Label117.Text = "適用条件"
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.Panel420)
        Me.GroupBox61.Controls.Add(Me.Label207)
        Me.GroupBox61.Controls.Add(Me.Panel349)
        Me.GroupBox61.Controls.Add(Me.Panel348)
        Me.GroupBox61.Controls.Add(Me.Label605)
        Me.GroupBox61.Controls.Add(Me.Label604)
        Me.GroupBox61.Controls.Add(Me.Panel198)
        Me.GroupBox61.Controls.Add(Me.Panel196)
        Me.GroupBox61.Controls.Add(Me.Label326)
        Me.GroupBox61.Controls.Add(Me.Panel133)
        Me.GroupBox61.Controls.Add(Me.Label229)
        Me.GroupBox61.Controls.Add(Me.Panel131)
        Me.GroupBox61.Controls.Add(Me.Label227)
        Me.GroupBox61.Controls.Add(Me.Panel132)
        Me.GroupBox61.Controls.Add(Me.Label228)
        Me.GroupBox61.Controls.Add(Me.Panel87)
        Me.GroupBox61.Controls.Add(Me.Label118)
        Me.GroupBox61.Controls.Add(Me.Panel88)
        Me.GroupBox61.Controls.Add(Me.Label119)
        Me.GroupBox61.Controls.Add(Me.Label328)
        Me.GroupBox61.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(638, 303)
        Me.GroupBox61.TabIndex = 21
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "その他該当する体制等"
        '
        'Panel420
        '
        Me.Panel420.Controls.Add(Me.RadioButton493)
        Me.Panel420.Controls.Add(Me.RadioButton573)
        Me.Panel420.Controls.Add(Me.RadioButton834)
        Me.Panel420.Location = New System.Drawing.Point(179, 250)
        Me.Panel420.Name = "Panel420"
        Me.Panel420.Size = New System.Drawing.Size(297, 20)
        Me.Panel420.TabIndex = 38
        '
        'RadioButton493
        '
        Me.RadioButton493.AutoSize = True
        Me.RadioButton493.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton493.Name = "RadioButton493"
        Me.RadioButton493.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton493.TabIndex = 10
        Me.RadioButton493.TabStop = True
        Me.RadioButton493.Tag = "詳細_訪問介護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton493.Text = "2.加算Ⅰ"
        Me.RadioButton493.UseVisualStyleBackColor = True
        '
        'RadioButton573
        '
        Me.RadioButton573.AutoSize = True
        Me.RadioButton573.Location = New System.Drawing.Point(182, 3)
        Me.RadioButton573.Name = "RadioButton573"
        Me.RadioButton573.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton573.TabIndex = 11
        Me.RadioButton573.TabStop = True
        Me.RadioButton573.Tag = "詳細_訪問介護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton573.Text = "3.加算Ⅱ"
        Me.RadioButton573.UseVisualStyleBackColor = True
        '
        'RadioButton834
        '
        Me.RadioButton834.AutoSize = True
        Me.RadioButton834.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton834.Name = "RadioButton834"
        Me.RadioButton834.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton834.TabIndex = 5
        Me.RadioButton834.TabStop = True
        Me.RadioButton834.Tag = "詳細_訪問介護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton834.Text = "1.なし"
        Me.RadioButton834.UseVisualStyleBackColor = True
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(14, 250)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(161, 24)
        Me.Label207.TabIndex = 37
        Me.Label207.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel349
        '
        Me.Panel349.Controls.Add(Me.RadioButton881)
        Me.Panel349.Controls.Add(Me.RadioButton882)
        Me.Panel349.Location = New System.Drawing.Point(179, 142)
        Me.Panel349.Name = "Panel349"
        Me.Panel349.Size = New System.Drawing.Size(297, 20)
        Me.Panel349.TabIndex = 36
        '
        'RadioButton881
        '
        Me.RadioButton881.AutoSize = True
        Me.RadioButton881.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton881.Name = "RadioButton881"
        Me.RadioButton881.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton881.TabIndex = 1
        Me.RadioButton881.TabStop = True
        Me.RadioButton881.Tag = "詳細_訪問介護_共生型サービス_重度訪問,varchar,10,2.あり"
        Me.RadioButton881.Text = "2.あり"
        Me.RadioButton881.UseVisualStyleBackColor = True
        '
        'RadioButton882
        '
        Me.RadioButton882.AutoSize = True
        Me.RadioButton882.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton882.Name = "RadioButton882"
        Me.RadioButton882.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton882.TabIndex = 0
        Me.RadioButton882.TabStop = True
        Me.RadioButton882.Tag = "詳細_訪問介護_共生型サービス_重度訪問,varchar,10,1.なし"
        Me.RadioButton882.Text = "1.なし"
        Me.RadioButton882.UseVisualStyleBackColor = True
        '
        'Panel348
        '
        Me.Panel348.Controls.Add(Me.RadioButton879)
        Me.Panel348.Controls.Add(Me.RadioButton880)
        Me.Panel348.Location = New System.Drawing.Point(179, 112)
        Me.Panel348.Name = "Panel348"
        Me.Panel348.Size = New System.Drawing.Size(297, 20)
        Me.Panel348.TabIndex = 35
        '
        'RadioButton879
        '
        Me.RadioButton879.AutoSize = True
        Me.RadioButton879.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton879.Name = "RadioButton879"
        Me.RadioButton879.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton879.TabIndex = 1
        Me.RadioButton879.TabStop = True
        Me.RadioButton879.Tag = "詳細_訪問介護_共生型サービス_居宅,varchar,10,2.あり"
        Me.RadioButton879.Text = "2.あり"
        Me.RadioButton879.UseVisualStyleBackColor = True
        '
        'RadioButton880
        '
        Me.RadioButton880.AutoSize = True
        Me.RadioButton880.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton880.Name = "RadioButton880"
        Me.RadioButton880.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton880.TabIndex = 0
        Me.RadioButton880.TabStop = True
        Me.RadioButton880.Tag = "詳細_訪問介護_共生型サービス_居宅,varchar,10,1.なし"
        Me.RadioButton880.Text = "1.なし"
        Me.RadioButton880.UseVisualStyleBackColor = True
        '
        'Label605
        '
        Me.Label605.AutoSize = True
        Me.Label605.Location = New System.Drawing.Point(14, 140)
        Me.Label605.Name = "Label605"
        Me.Label605.Size = New System.Drawing.Size(161, 24)
        Me.Label605.TabIndex = 34
        Me.Label605.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(重度訪問介護事業所)"
        '
        'Label604
        '
        Me.Label604.AutoSize = True
        Me.Label604.Location = New System.Drawing.Point(14, 110)
        Me.Label604.Name = "Label604"
        Me.Label604.Size = New System.Drawing.Size(137, 24)
        Me.Label604.TabIndex = 33
        Me.Label604.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(居宅介護事業所)"
        '
        'Panel198
        '
        Me.Panel198.Controls.Add(Me.RadioButton804)
        Me.Panel198.Controls.Add(Me.RadioButton790)
        Me.Panel198.Controls.Add(Me.RadioButton33)
        Me.Panel198.Controls.Add(Me.RadioButton241)
        Me.Panel198.Controls.Add(Me.RadioButton254)
        Me.Panel198.Controls.Add(Me.RadioButton457)
        Me.Panel198.Location = New System.Drawing.Point(179, 225)
        Me.Panel198.Name = "Panel198"
        Me.Panel198.Size = New System.Drawing.Size(424, 20)
        Me.Panel198.TabIndex = 32
        '
        'RadioButton804
        '
        Me.RadioButton804.AutoSize = True
        Me.RadioButton804.Location = New System.Drawing.Point(356, 3)
        Me.RadioButton804.Name = "RadioButton804"
        Me.RadioButton804.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton804.TabIndex = 11
        Me.RadioButton804.TabStop = True
        Me.RadioButton804.Tag = "詳細_訪問介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton804.Text = "4.加算Ⅴ"
        Me.RadioButton804.UseVisualStyleBackColor = True
        '
        'RadioButton790
        '
        Me.RadioButton790.AutoSize = True
        Me.RadioButton790.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton790.Name = "RadioButton790"
        Me.RadioButton790.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton790.TabIndex = 10
        Me.RadioButton790.TabStop = True
        Me.RadioButton790.Tag = "詳細_訪問介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton790.Text = "6.加算Ⅰ"
        Me.RadioButton790.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton33.TabIndex = 8
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Tag = "詳細_訪問介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton33.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton241
        '
        Me.RadioButton241.AutoSize = True
        Me.RadioButton241.Location = New System.Drawing.Point(208, 3)
        Me.RadioButton241.Name = "RadioButton241"
        Me.RadioButton241.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton241.TabIndex = 7
        Me.RadioButton241.TabStop = True
        Me.RadioButton241.Tag = "詳細_訪問介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton241.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton241.UseVisualStyleBackColor = True
        '
        'RadioButton254
        '
        Me.RadioButton254.AutoSize = True
        Me.RadioButton254.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton254.Name = "RadioButton254"
        Me.RadioButton254.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton254.TabIndex = 6
        Me.RadioButton254.TabStop = True
        Me.RadioButton254.Tag = "詳細_訪問介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton254.Text = "5.加算Ⅱ"
        Me.RadioButton254.UseVisualStyleBackColor = True
        '
        'RadioButton457
        '
        Me.RadioButton457.AutoSize = True
        Me.RadioButton457.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton457.Name = "RadioButton457"
        Me.RadioButton457.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton457.TabIndex = 5
        Me.RadioButton457.TabStop = True
        Me.RadioButton457.Tag = "詳細_訪問介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton457.Text = "1.なし"
        Me.RadioButton457.UseVisualStyleBackColor = True
        '
        'Panel196
        '
        Me.Panel196.Controls.Add(Me.RadioButton29)
        Me.Panel196.Controls.Add(Me.RadioButton30)
        Me.Panel196.Location = New System.Drawing.Point(179, 65)
        Me.Panel196.Name = "Panel196"
        Me.Panel196.Size = New System.Drawing.Size(321, 20)
        Me.Panel196.TabIndex = 28
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(181, 16)
        Me.RadioButton29.TabIndex = 4
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Tag = "詳細_訪問介護_サービス提供責任者体制,varchar,10,2.減算あり"
        Me.RadioButton29.Text = "2.あり　（平成31年3月末で廃止）"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton30.TabIndex = 3
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Tag = "詳細_訪問介護_サービス提供責任者体制,varchar,10,1.減算なし"
        Me.RadioButton30.Text = "1.なし"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.Location = New System.Drawing.Point(14, 70)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(160, 12)
        Me.Label326.TabIndex = 27
        Me.Label326.Text = "サービス提供責任者体制の減算"
        '
        'Panel133
        '
        Me.Panel133.Controls.Add(Me.RadioButton641)
        Me.Panel133.Controls.Add(Me.RadioButton79)
        Me.Panel133.Controls.Add(Me.RadioButton80)
        Me.Panel133.Location = New System.Drawing.Point(242, 14)
        Me.Panel133.Name = "Panel133"
        Me.Panel133.Size = New System.Drawing.Size(245, 53)
        Me.Panel133.TabIndex = 26
        '
        'RadioButton641
        '
        Me.RadioButton641.AutoSize = True
        Me.RadioButton641.Location = New System.Drawing.Point(3, 35)
        Me.RadioButton641.Name = "RadioButton641"
        Me.RadioButton641.Size = New System.Drawing.Size(166, 16)
        Me.RadioButton641.TabIndex = 5
        Me.RadioButton641.TabStop = True
        Me.RadioButton641.Tag = "詳細_訪問介護_日中の身体介護20分未満体制,varchar,10,3.定期巡回の整備計画がある"
        Me.RadioButton641.Text = "3.定期巡回の整備計画がある"
        Me.RadioButton641.UseVisualStyleBackColor = True
        '
        'RadioButton79
        '
        Me.RadioButton79.AutoSize = True
        Me.RadioButton79.Location = New System.Drawing.Point(3, 19)
        Me.RadioButton79.Name = "RadioButton79"
        Me.RadioButton79.Size = New System.Drawing.Size(172, 16)
        Me.RadioButton79.TabIndex = 4
        Me.RadioButton79.TabStop = True
        Me.RadioButton79.Tag = "詳細_訪問介護_日中の身体介護20分未満体制,varchar,10,2.あり"
        Me.RadioButton79.Text = "2.定期巡回の指定を受けている"
        Me.RadioButton79.UseVisualStyleBackColor = True
        '
        'RadioButton80
        '
        Me.RadioButton80.AutoSize = True
        Me.RadioButton80.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton80.Name = "RadioButton80"
        Me.RadioButton80.Size = New System.Drawing.Size(183, 16)
        Me.RadioButton80.TabIndex = 3
        Me.RadioButton80.TabStop = True
        Me.RadioButton80.Tag = "詳細_訪問介護_日中の身体介護20分未満体制,varchar,10,1.なし"
        Me.RadioButton80.Text = "1.定期巡回の指定を受けていない"
        Me.RadioButton80.UseVisualStyleBackColor = True
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(14, 19)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(208, 12)
        Me.Label229.TabIndex = 25
        Me.Label229.Text = "定期巡回・随時対応サービスに関する状況"
        '
        'Panel131
        '
        Me.Panel131.Controls.Add(Me.RadioButton75)
        Me.Panel131.Controls.Add(Me.RadioButton76)
        Me.Panel131.Location = New System.Drawing.Point(179, 205)
        Me.Panel131.Name = "Panel131"
        Me.Panel131.Size = New System.Drawing.Size(297, 20)
        Me.Panel131.TabIndex = 24
        '
        'RadioButton75
        '
        Me.RadioButton75.AutoSize = True
        Me.RadioButton75.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton75.Name = "RadioButton75"
        Me.RadioButton75.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton75.TabIndex = 1
        Me.RadioButton75.TabStop = True
        Me.RadioButton75.Tag = "詳細_訪問介護_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton75.Text = "2.該当"
        Me.RadioButton75.UseVisualStyleBackColor = True
        '
        'RadioButton76
        '
        Me.RadioButton76.AutoSize = True
        Me.RadioButton76.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton76.TabIndex = 0
        Me.RadioButton76.TabStop = True
        Me.RadioButton76.Tag = "詳細_訪問介護_中山間地域加算_規模,varchar,10,1.非該当"
    End Sub

End Class
