Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'RadioButton911
        '
        Me.RadioButton911.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton911.Name = "RadioButton911"
        Me.RadioButton911.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton911.TabIndex = 6
        Me.RadioButton911.TabStop = True
        Me.RadioButton911.Tag = "詳細_介護予防短期介護医療院_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton911.Text = "2.加算Ⅲ"
        Me.RadioButton911.UseVisualStyleBackColor = True
        '
        'RadioButton912
        '
        Me.RadioButton912.AutoSize = True
        Me.RadioButton912.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton912.Name = "RadioButton912"
        Me.RadioButton912.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton912.TabIndex = 5
        Me.RadioButton912.TabStop = True
        Me.RadioButton912.Tag = "詳細_介護予防短期介護医療院_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton912.Text = "1.なし"
        Me.RadioButton912.UseVisualStyleBackColor = True
        '
        'Label588
        '
        Me.Label588.AutoSize = True
        Me.Label588.Location = New System.Drawing.Point(16, 300)
        Me.Label588.Name = "Label588"
        Me.Label588.Size = New System.Drawing.Size(125, 12)
        Me.Label588.TabIndex = 92
        Me.Label588.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel333
        '
        Me.Panel333.Controls.Add(Me.RadioButton913)
        Me.Panel333.Controls.Add(Me.RadioButton914)
        Me.Panel333.Location = New System.Drawing.Point(179, 135)
        Me.Panel333.Name = "Panel333"
        Me.Panel333.Size = New System.Drawing.Size(297, 20)
        Me.Panel333.TabIndex = 5
        '
        'RadioButton913
        '
        Me.RadioButton913.AutoSize = True
        Me.RadioButton913.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton913.Name = "RadioButton913"
        Me.RadioButton913.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton913.TabIndex = 1
        Me.RadioButton913.TabStop = True
        Me.RadioButton913.Tag = "詳細_介護予防短期介護医療院_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton913.Text = "2.あり"
        Me.RadioButton913.UseVisualStyleBackColor = True
        '
        'RadioButton914
        '
        Me.RadioButton914.AutoSize = True
        Me.RadioButton914.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton914.Name = "RadioButton914"
        Me.RadioButton914.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton914.TabIndex = 0
        Me.RadioButton914.TabStop = True
        Me.RadioButton914.Tag = "詳細_介護予防短期介護医療院_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton914.Text = "1.なし"
        Me.RadioButton914.UseVisualStyleBackColor = True
        '
        'Label589
        '
        Me.Label589.AutoSize = True
        Me.Label589.Location = New System.Drawing.Point(16, 140)
        Me.Label589.Name = "Label589"
        Me.Label589.Size = New System.Drawing.Size(161, 12)
        Me.Label589.TabIndex = 90
        Me.Label589.Text = "若年性認知症利用者受入加算"
        '
        'Panel334
        '
        Me.Panel334.Controls.Add(Me.RadioButton915)
        Me.Panel334.Controls.Add(Me.RadioButton916)
        Me.Panel334.Controls.Add(Me.RadioButton917)
        Me.Panel334.Controls.Add(Me.RadioButton918)
        Me.Panel334.Controls.Add(Me.RadioButton922)
        Me.Panel334.Location = New System.Drawing.Point(167, 275)
        Me.Panel334.Name = "Panel334"
        Me.Panel334.Size = New System.Drawing.Size(445, 20)
        Me.Panel334.TabIndex = 11
        '
        'RadioButton915
        '
        Me.RadioButton915.AutoSize = True
        Me.RadioButton915.Location = New System.Drawing.Point(70, 3)
        Me.RadioButton915.Name = "RadioButton915"
        Me.RadioButton915.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton915.TabIndex = 4
        Me.RadioButton915.TabStop = True
        Me.RadioButton915.Tag = "詳細_介護予防短期介護医療院_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton915.Text = "5.加算Ⅰイ"
        Me.RadioButton915.UseVisualStyleBackColor = True
        '
        'RadioButton916
        '
        Me.RadioButton916.AutoSize = True
        Me.RadioButton916.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton916.Name = "RadioButton916"
        Me.RadioButton916.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton916.TabIndex = 3
        Me.RadioButton916.TabStop = True
        Me.RadioButton916.Tag = "詳細_介護予防短期介護医療院_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton916.Text = "4.加算Ⅲ"
        Me.RadioButton916.UseVisualStyleBackColor = True
        '
        'RadioButton917
        '
        Me.RadioButton917.AutoSize = True
        Me.RadioButton917.Location = New System.Drawing.Point(265, 3)
        Me.RadioButton917.Name = "RadioButton917"
        Me.RadioButton917.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton917.TabIndex = 2
        Me.RadioButton917.TabStop = True
        Me.RadioButton917.Tag = "詳細_介護予防短期介護医療院_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton917.Text = "3.加算Ⅱ"
        Me.RadioButton917.UseVisualStyleBackColor = True
        '
        'RadioButton918
        '
        Me.RadioButton918.AutoSize = True
        Me.RadioButton918.Location = New System.Drawing.Point(169, 3)
        Me.RadioButton918.Name = "RadioButton918"
        Me.RadioButton918.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton918.TabIndex = 1
        Me.RadioButton918.TabStop = True
        Me.RadioButton918.Tag = "詳細_介護予防短期介護医療院_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton918.Text = "2.加算Ⅰロ"
        Me.RadioButton918.UseVisualStyleBackColor = True
        '
        'RadioButton922
        '
        Me.RadioButton922.AutoSize = True
        Me.RadioButton922.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton922.Name = "RadioButton922"
        Me.RadioButton922.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton922.TabIndex = 0
        Me.RadioButton922.TabStop = True
        Me.RadioButton922.Tag = "詳細_介護予防短期介護医療院_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton922.Text = "1.なし"
        Me.RadioButton922.UseVisualStyleBackColor = True
        '
        'Label590
        '
        Me.Label590.AutoSize = True
        Me.Label590.Location = New System.Drawing.Point(16, 280)
        Me.Label590.Name = "Label590"
        Me.Label590.Size = New System.Drawing.Size(138, 12)
        Me.Label590.TabIndex = 88
        Me.Label590.Text = "サービス提供体制強化加算"
        '
        'Panel335
        '
        Me.Panel335.Controls.Add(Me.radio介護予防短期介護医療院_リハビリ体制_7)
        Me.Panel335.Controls.Add(Me.radio介護予防短期介護医療院_リハビリ体制_5)
        Me.Panel335.Controls.Add(Me.radio介護予防短期介護医療院_リハビリ体制_6)
        Me.Panel335.Controls.Add(Me.radio介護予防短期介護医療院_リハビリ体制_4)
        Me.Panel335.Controls.Add(Me.radio介護予防短期介護医療院_リハビリ体制_3)
        Me.Panel335.Controls.Add(Me.radio介護予防短期介護医療院_リハビリ体制_2)
        Me.Panel335.Location = New System.Drawing.Point(167, 235)
        Me.Panel335.Name = "Panel335"
        Me.Panel335.Size = New System.Drawing.Size(444, 40)
        Me.Panel335.TabIndex = 12
        '
        'radio介護予防短期介護医療院_リハビリ体制_7
        '
        Me.radio介護予防短期介護医療院_リハビリ体制_7.AutoSize = True
        Me.radio介護予防短期介護医療院_リハビリ体制_7.Location = New System.Drawing.Point(328, 21)
        Me.radio介護予防短期介護医療院_リハビリ体制_7.Name = "radio介護予防短期介護医療院_リハビリ体制_7"
        Me.radio介護予防短期介護医療院_リハビリ体制_7.Size = New System.Drawing.Size(50, 16)
        Me.radio介護予防短期介護医療院_リハビリ体制_7.TabIndex = 7
        Me.radio介護予防短期介護医療院_リハビリ体制_7.TabStop = True
        Me.radio介護予防短期介護医療院_リハビリ体制_7.Tag = "詳細_介護予防短期介護医療院_リハビリ体制,varchar,50,7.なし"
        Me.radio介護予防短期介護医療院_リハビリ体制_7.Text = "7.なし"
        Me.radio介護予防短期介護医療院_リハビリ体制_7.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_リハビリ体制_5
        '
        Me.radio介護予防短期介護医療院_リハビリ体制_5.AutoSize = True
        Me.radio介護予防短期介護医療院_リハビリ体制_5.Location = New System.Drawing.Point(3, 20)
        Me.radio介護予防短期介護医療院_リハビリ体制_5.Name = "radio介護予防短期介護医療院_リハビリ体制_5"
        Me.radio介護予防短期介護医療院_リハビリ体制_5.Size = New System.Drawing.Size(115, 16)
        Me.radio介護予防短期介護医療院_リハビリ体制_5.TabIndex = 6
        Me.radio介護予防短期介護医療院_リハビリ体制_5.TabStop = True
        Me.radio介護予防短期介護医療院_リハビリ体制_5.Tag = "詳細_介護予防短期介護医療院_リハビリ体制,varchar,50,5.精神科作業療法"
        Me.radio介護予防短期介護医療院_リハビリ体制_5.Text = "5.精神科作業療法"
        Me.radio介護予防短期介護医療院_リハビリ体制_5.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_リハビリ体制_6
        '
        Me.radio介護予防短期介護医療院_リハビリ体制_6.AutoSize = True
        Me.radio介護予防短期介護医療院_リハビリ体制_6.Location = New System.Drawing.Point(183, 21)
        Me.radio介護予防短期介護医療院_リハビリ体制_6.Name = "radio介護予防短期介護医療院_リハビリ体制_6"
        Me.radio介護予防短期介護医療院_リハビリ体制_6.Size = New System.Drawing.Size(62, 16)
        Me.radio介護予防短期介護医療院_リハビリ体制_6.TabIndex = 6
        Me.radio介護予防短期介護医療院_リハビリ体制_6.TabStop = True
        Me.radio介護予防短期介護医療院_リハビリ体制_6.Tag = "詳細_介護予防短期介護医療院_リハビリ体制,varchar,50,6.その他"
        Me.radio介護予防短期介護医療院_リハビリ体制_6.Text = "6.その他"
        Me.radio介護予防短期介護医療院_リハビリ体制_6.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_リハビリ体制_4
        '
        Me.radio介護予防短期介護医療院_リハビリ体制_4.AutoSize = True
        Me.radio介護予防短期介護医療院_リハビリ体制_4.Location = New System.Drawing.Point(183, 3)
        Me.radio介護予防短期介護医療院_リハビリ体制_4.Name = "radio介護予防短期介護医療院_リハビリ体制_4"
        Me.radio介護予防短期介護医療院_リハビリ体制_4.Size = New System.Drawing.Size(103, 16)
        Me.radio介護予防短期介護医療院_リハビリ体制_4.TabIndex = 3
        Me.radio介護予防短期介護医療院_リハビリ体制_4.TabStop = True
        Me.radio介護予防短期介護医療院_リハビリ体制_4.Tag = "詳細_介護予防短期介護医療院_リハビリ体制,varchar,50,4.言語聴覚療法"
        Me.radio介護予防短期介護医療院_リハビリ体制_4.Text = "4.言語聴覚療法"
        Me.radio介護予防短期介護医療院_リハビリ体制_4.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_リハビリ体制_3
        '
        Me.radio介護予防短期介護医療院_リハビリ体制_3.AutoSize = True
        Me.radio介護予防短期介護医療院_リハビリ体制_3.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期介護医療院_リハビリ体制_3.Name = "radio介護予防短期介護医療院_リハビリ体制_3"
        Me.radio介護予防短期介護医療院_リハビリ体制_3.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_リハビリ体制_3.TabIndex = 2
        Me.radio介護予防短期介護医療院_リハビリ体制_3.TabStop = True
        Me.radio介護予防短期介護医療院_リハビリ体制_3.Tag = "詳細_介護予防短期介護医療院_リハビリ体制,varchar,50,3.作業療法"
        Me.radio介護予防短期介護医療院_リハビリ体制_3.Text = "3.作業療法"
        Me.radio介護予防短期介護医療院_リハビリ体制_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_リハビリ体制_2
        '
        Me.radio介護予防短期介護医療院_リハビリ体制_2.AutoSize = True
        Me.radio介護予防短期介護医療院_リハビリ体制_2.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_リハビリ体制_2.Name = "radio介護予防短期介護医療院_リハビリ体制_2"
        Me.radio介護予防短期介護医療院_リハビリ体制_2.Size = New System.Drawing.Size(91, 16)
        Me.radio介護予防短期介護医療院_リハビリ体制_2.TabIndex = 1
        Me.radio介護予防短期介護医療院_リハビリ体制_2.TabStop = True
        Me.radio介護予防短期介護医療院_リハビリ体制_2.Tag = "詳細_介護予防短期介護医療院_リハビリ体制,varchar,50,2.理学療法Ⅱ"
        Me.radio介護予防短期介護医療院_リハビリ体制_2.Text = "2.理学療法Ⅱ"
        Me.radio介護予防短期介護医療院_リハビリ体制_2.UseVisualStyleBackColor = True
        '
        'Panel336
        '
        Me.Panel336.Controls.Add(Me.radio介護予防短期介護医療院_減算_a正看)
        Me.Panel336.Controls.Add(Me.radio介護予防短期介護医療院_減算_3薬剤師)
        Me.Panel336.Controls.Add(Me.radio介護予防短期介護医療院_減算_5介護)
        Me.Panel336.Controls.Add(Me.radio介護予防短期介護医療院_減算_4看護)
        Me.Panel336.Controls.Add(Me.radio介護予防短期介護医療院_減算_2医師)
        Me.Panel336.Controls.Add(Me.radio介護予防短期介護医療院_減算_1なし)
        Me.Panel336.Location = New System.Drawing.Point(167, 35)
        Me.Panel336.Name = "Panel336"
        Me.Panel336.Size = New System.Drawing.Size(444, 40)
        Me.Panel336.TabIndex = 1
        '
        'radio介護予防短期介護医療院_減算_a正看
        '
        Me.radio介護予防短期介護医療院_減算_a正看.AutoSize = True
        Me.radio介護予防短期介護医療院_減算_a正看.Location = New System.Drawing.Point(3, 20)
        Me.radio介護予防短期介護医療院_減算_a正看.Name = "radio介護予防短期介護医療院_減算_a正看"
        Me.radio介護予防短期介護医療院_減算_a正看.Size = New System.Drawing.Size(121, 16)
        Me.radio介護予防短期介護医療院_減算_a正看.TabIndex = 5
        Me.radio介護予防短期介護医療院_減算_a正看.TabStop = True
        Me.radio介護予防短期介護医療院_減算_a正看.Tag = "詳細_介護予防短期介護医療院_職員欠員,varchar,50,a.正看比率20%未満"
        Me.radio介護予防短期介護医療院_減算_a正看.Text = "a.正看比率20%未満"
        Me.radio介護予防短期介護医療院_減算_a正看.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_減算_3薬剤師
        '
        Me.radio介護予防短期介護医療院_減算_3薬剤師.AutoSize = True
        Me.radio介護予防短期介護医療院_減算_3薬剤師.Location = New System.Drawing.Point(144, 3)
        Me.radio介護予防短期介護医療院_減算_3薬剤師.Name = "radio介護予防短期介護医療院_減算_3薬剤師"
        Me.radio介護予防短期介護医療院_減算_3薬剤師.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_減算_3薬剤師.TabIndex = 5
        Me.radio介護予防短期介護医療院_減算_3薬剤師.TabStop = True
        Me.radio介護予防短期介護医療院_減算_3薬剤師.Tag = "詳細_介護予防短期介護医療院_職員欠員,varchar,50,3.薬剤師"
        Me.radio介護予防短期介護医療院_減算_3薬剤師.Text = "3.薬剤師"
        Me.radio介護予防短期介護医療院_減算_3薬剤師.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_減算_5介護
        '
        Me.radio介護予防短期介護医療院_減算_5介護.AutoSize = True
        Me.radio介護予防短期介護医療院_減算_5介護.Location = New System.Drawing.Point(303, 3)
        Me.radio介護予防短期介護医療院_減算_5介護.Name = "radio介護予防短期介護医療院_減算_5介護"
        Me.radio介護予防短期介護医療院_減算_5介護.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_減算_5介護.TabIndex = 4
        Me.radio介護予防短期介護医療院_減算_5介護.TabStop = True
        Me.radio介護予防短期介護医療院_減算_5介護.Tag = "詳細_介護予防短期介護医療院_職員欠員,varchar,50,5.介護職員"
        Me.radio介護予防短期介護医療院_減算_5介護.Text = "5.介護職員"
        Me.radio介護予防短期介護医療院_減算_5介護.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_減算_4看護
        '
        Me.radio介護予防短期介護医療院_減算_4看護.AutoSize = True
        Me.radio介護予防短期介護医療院_減算_4看護.Location = New System.Drawing.Point(220, 3)
        Me.radio介護予防短期介護医療院_減算_4看護.Name = "radio介護予防短期介護医療院_減算_4看護"
        Me.radio介護予防短期介護医療院_減算_4看護.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_減算_4看護.TabIndex = 3
        Me.radio介護予防短期介護医療院_減算_4看護.TabStop = True
        Me.radio介護予防短期介護医療院_減算_4看護.Tag = "詳細_介護予防短期介護医療院_職員欠員,varchar,50,4.看護職員"
        Me.radio介護予防短期介護医療院_減算_4看護.Text = "4.看護職員"
        Me.radio介護予防短期介護医療院_減算_4看護.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_減算_2医師
        '
        Me.radio介護予防短期介護医療院_減算_2医師.AutoSize = True
        Me.radio介護予防短期介護医療院_減算_2医師.Location = New System.Drawing.Point(70, 3)
        Me.radio介護予防短期介護医療院_減算_2医師.Name = "radio介護予防短期介護医療院_減算_2医師"
        Me.radio介護予防短期介護医療院_減算_2医師.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期介護医療院_減算_2医師.TabIndex = 1
        Me.radio介護予防短期介護医療院_減算_2医師.TabStop = True
        Me.radio介護予防短期介護医療院_減算_2医師.Tag = "詳細_介護予防短期介護医療院_職員欠員,varchar,50,2.医師"
        Me.radio介護予防短期介護医療院_減算_2医師.Text = "2.医師"
        Me.radio介護予防短期介護医療院_減算_2医師.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_減算_1なし
        '
        Me.radio介護予防短期介護医療院_減算_1なし.AutoSize = True
        Me.radio介護予防短期介護医療院_減算_1なし.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_減算_1なし.Name = "radio介護予防短期介護医療院_減算_1なし"
        Me.radio介護予防短期介護医療院_減算_1なし.Size = New System.Drawing.Size(50, 16)
        Me.radio介護予防短期介護医療院_減算_1なし.TabIndex = 0
        Me.radio介護予防短期介護医療院_減算_1なし.TabStop = True
        Me.radio介護予防短期介護医療院_減算_1なし.Tag = "詳細_介護予防短期介護医療院_職員欠員,varchar,50,1.なし"
        Me.radio介護予防短期介護医療院_減算_1なし.Text = "1.なし"
        Me.radio介護予防短期介護医療院_減算_1なし.UseVisualStyleBackColor = True
        '
        'Panel337
        '
        Me.Panel337.Controls.Add(Me.radio介護予防短期介護医療院_療養環境廊下_2)
        Me.Panel337.Controls.Add(Me.radio介護予防短期介護医療院_療養環境廊下_1)
        Me.Panel337.Location = New System.Drawing.Point(167, 95)
        Me.Panel337.Name = "Panel337"
        Me.Panel337.Size = New System.Drawing.Size(444, 20)
        Me.Panel337.TabIndex = 3
        '
        'radio介護予防短期介護医療院_療養環境廊下_2
        '
        Me.radio介護予防短期介護医療院_療養環境廊下_2.AutoSize = True
        Me.radio介護予防短期介護医療院_療養環境廊下_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期介護医療院_療養環境廊下_2.Name = "radio介護予防短期介護医療院_療養環境廊下_2"
        Me.radio介護予防短期介護医療院_療養環境廊下_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_療養環境廊下_2.TabIndex = 1
        Me.radio介護予防短期介護医療院_療養環境廊下_2.TabStop = True
        Me.radio介護予防短期介護医療院_療養環境廊下_2.Tag = "詳細_介護予防短期介護医療院_療養環境廊下,varchar,50,2.減算型"
        Me.radio介護予防短期介護医療院_療養環境廊下_2.Text = "2.減算型"
        Me.radio介護予防短期介護医療院_療養環境廊下_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_療養環境廊下_1
        '
        Me.radio介護予防短期介護医療院_療養環境廊下_1.AutoSize = True
        Me.radio介護予防短期介護医療院_療養環境廊下_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_療養環境廊下_1.Name = "radio介護予防短期介護医療院_療養環境廊下_1"
        Me.radio介護予防短期介護医療院_療養環境廊下_1.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_療養環境廊下_1.TabIndex = 0
        Me.radio介護予防短期介護医療院_療養環境廊下_1.TabStop = True
        Me.radio介護予防短期介護医療院_療養環境廊下_1.Tag = "詳細_介護予防短期介護医療院_療養環境廊下,varchar,50,1.基準型"
        Me.radio介護予防短期介護医療院_療養環境廊下_1.Text = "1.基準型"
        Me.radio介護予防短期介護医療院_療養環境廊下_1.UseVisualStyleBackColor = True
        '
        'Label591
        '
        Me.Label591.AutoSize = True
        Me.Label591.Location = New System.Drawing.Point(16, 100)
        Me.Label591.Name = "Label591"
        Me.Label591.Size = New System.Drawing.Size(113, 12)
        Me.Label591.TabIndex = 22
        Me.Label591.Text = "療養環境基準（廊下）"
        '
        'Panel338
        '
        Me.Panel338.Controls.Add(Me.radio介護予防短期介護医療院_ユニットケア体制_2)
        Me.Panel338.Controls.Add(Me.radio介護予防短期介護医療院_ユニットケア体制_1)
        Me.Panel338.Location = New System.Drawing.Point(167, 75)
        Me.Panel338.Name = "Panel338"
        Me.Panel338.Size = New System.Drawing.Size(297, 20)
        Me.Panel338.TabIndex = 2
        '
        'radio介護予防短期介護医療院_ユニットケア体制_2
        '
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.AutoSize = True
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.Name = "radio介護予防短期介護医療院_ユニットケア体制_2"
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.TabIndex = 1
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.TabStop = True
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.Tag = "詳細_介護予防短期介護医療院_ユニットケア体制,varchar,50,2.対応可"
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.Text = "2.対応可"
        Me.radio介護予防短期介護医療院_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_ユニットケア体制_1
        '
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.AutoSize = True
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.Name = "radio介護予防短期介護医療院_ユニットケア体制_1"
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.TabIndex = 0
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.TabStop = True
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.Tag = "詳細_介護予防短期介護医療院_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio介護予防短期介護医療院_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Label592
        '
        Me.Label592.AutoSize = True
        Me.Label592.Location = New System.Drawing.Point(16, 80)
        Me.Label592.Name = "Label592"
        Me.Label592.Size = New System.Drawing.Size(81, 12)
        Me.Label592.TabIndex = 19
        Me.Label592.Text = "ユニットケア体制"
        '
        'Label593
        '
        Me.Label593.AutoSize = True
        Me.Label593.Location = New System.Drawing.Point(16, 240)
        Me.Label593.Name = "Label593"
        Me.Label593.Size = New System.Drawing.Size(129, 12)
        Me.Label593.TabIndex = 17
        Me.Label593.Text = "リハビリテーション提供体制"
        '
        'Panel341
        '
        Me.Panel341.Controls.Add(Me.RadioButton955)
        Me.Panel341.Controls.Add(Me.RadioButton956)
        Me.Panel341.Location = New System.Drawing.Point(167, 175)
        Me.Panel341.Name = "Panel341"
        Me.Panel341.Size = New System.Drawing.Size(297, 20)
        Me.Panel341.TabIndex = 7
        '
        'RadioButton955
        '
        Me.RadioButton955.AutoSize = True
        Me.RadioButton955.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton955.Name = "RadioButton955"
        Me.RadioButton955.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton955.TabIndex = 1
        Me.RadioButton955.TabStop = True
        Me.RadioButton955.Tag = "詳細_介護予防短期介護医療院_療養食加算,varchar,50,2.あり"
        Me.RadioButton955.Text = "2.あり"
        Me.RadioButton955.UseVisualStyleBackColor = True
        '
        'RadioButton956
        '
        Me.RadioButton956.AutoSize = True
        Me.RadioButton956.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton956.Name = "RadioButton956"
        Me.RadioButton956.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton956.TabIndex = 0
        Me.RadioButton956.TabStop = True
        Me.RadioButton956.Tag = "詳細_介護予防短期介護医療院_療養食加算,varchar,50,1.なし"
        Me.RadioButton956.Text = "1.なし"
        Me.RadioButton956.UseVisualStyleBackColor = True
        '
        'Panel342
        '
        Me.Panel342.Controls.Add(Me.RadioButton957)
        Me.Panel342.Controls.Add(Me.RadioButton958)
        Me.Panel342.Location = New System.Drawing.Point(167, 155)
        Me.Panel342.Name = "Panel342"
        Me.Panel342.Size = New System.Drawing.Size(297, 20)
        Me.Panel342.TabIndex = 6
        '
        'RadioButton957
        '
        Me.RadioButton957.AutoSize = True
        Me.RadioButton957.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton957.Name = "RadioButton957"
        Me.RadioButton957.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton957.TabIndex = 1
        Me.RadioButton957.TabStop = True
        Me.RadioButton957.Tag = "詳細_介護予防短期介護医療院_送迎体制,varchar,50,2.対応可"
        Me.RadioButton957.Text = "2.対応可"
        Me.RadioButton957.UseVisualStyleBackColor = True
        '
        'RadioButton958
        '
        Me.RadioButton958.AutoSize = True
        Me.RadioButton958.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton958.Name = "RadioButton958"
        Me.RadioButton958.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton958.TabIndex = 0
        Me.RadioButton958.TabStop = True
        Me.RadioButton958.Tag = "詳細_介護予防短期介護医療院_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton958.Text = "1.対応不可"
        Me.RadioButton958.UseVisualStyleBackColor = True
        '
        'Panel343
        '
        Me.Panel343.Controls.Add(Me.RadioButton960)
        Me.Panel343.Controls.Add(Me.RadioButton961)
        Me.Panel343.Controls.Add(Me.RadioButton959)
        Me.Panel343.Controls.Add(Me.RadioButton962)
        Me.Panel343.Controls.Add(Me.RadioButton963)
        Me.Panel343.Controls.Add(Me.radio介護予防短期介護医療院_夜間勤務条件_基準型)
        Me.Panel343.Location = New System.Drawing.Point(167, 15)
        Me.Panel343.Name = "Panel343"
        Me.Panel343.Size = New System.Drawing.Size(444, 20)
        Me.Panel343.TabIndex = 0
        '
        'RadioButton960
        '
        Me.RadioButton960.AutoSize = True
        Me.RadioButton960.Location = New System.Drawing.Point(375, 3)
        Me.RadioButton960.Name = "RadioButton960"
        Me.RadioButton960.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton960.TabIndex = 4
        Me.RadioButton960.Tag = "詳細_介護予防短期介護医療院_夜間勤務条件,varchar,25,6.減算型"
        Me.RadioButton960.Text = "6.減算型"
        Me.RadioButton960.UseVisualStyleBackColor = True
        '
        'RadioButton961
        '
        Me.RadioButton961.AutoSize = True
        Me.RadioButton961.Location = New System.Drawing.Point(298, 3)
        Me.RadioButton961.Name = "RadioButton961"
        Me.RadioButton961.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton961.TabIndex = 3
        Me.RadioButton961.Tag = "詳細_介護予防短期介護医療院_夜間勤務条件,varchar,25,5.加算型Ⅳ"
        Me.RadioButton961.Text = "5.加算型Ⅳ"
        Me.RadioButton961.UseVisualStyleBackColor = True
        '
        'RadioButton959
        '
        Me.RadioButton959.AutoSize = True
        Me.RadioButton959.Location = New System.Drawing.Point(220, 3)
        Me.RadioButton959.Name = "RadioButton959"
        Me.RadioButton959.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton959.TabIndex = 5
        Me.RadioButton959.Tag = "詳細_介護予防短期介護医療院_夜間勤務条件,varchar,25,7.加算型Ⅲ"
        Me.RadioButton959.Text = "7.加算型Ⅲ"
        Me.RadioButton959.UseVisualStyleBackColor = True
        '
        'RadioButton962
        '
        Me.RadioButton962.AutoSize = True
        Me.RadioButton962.Location = New System.Drawing.Point(144, 3)
        Me.RadioButton962.Name = "RadioButton962"
        Me.RadioButton962.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton962.TabIndex = 2
        Me.RadioButton962.Tag = "詳細_介護予防短期介護医療院_夜間勤務条件,varchar,25,3.加算型Ⅱ"
        Me.RadioButton962.Text = "3.加算型Ⅱ"
        Me.RadioButton962.UseVisualStyleBackColor = True
        '
        'RadioButton963
        '
        Me.RadioButton963.AutoSize = True
        Me.RadioButton963.Location = New System.Drawing.Point(70, 3)
        Me.RadioButton963.Name = "RadioButton963"
        Me.RadioButton963.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton963.TabIndex = 1
        Me.RadioButton963.Tag = "詳細_介護予防短期介護医療院_夜間勤務条件,varchar,25,2.加算型Ⅰ"
        Me.RadioButton963.Text = "2.加算型Ⅰ"
        Me.RadioButton963.UseVisualStyleBackColor = True
        '
        'radio介護予防短期介護医療院_夜間勤務条件_基準型
        '
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.AutoSize = True
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.Checked = True
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.Name = "radio介護予防短期介護医療院_夜間勤務条件_基準型"
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.TabIndex = 0
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.TabStop = True
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.Tag = "詳細_介護予防短期介護医療院_夜間勤務条件,varchar,25,1.基準型"
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.Text = "1.基準型"
        Me.radio介護予防短期介護医療院_夜間勤務条件_基準型.UseVisualStyleBackColor = True
        '
        'Label594
        '
        Me.Label594.AutoSize = True
        Me.Label594.Location = New System.Drawing.Point(16, 220)
        Me.Label594.Name = "Label594"
        Me.Label594.Size = New System.Drawing.Size(89, 12)
        Me.Label594.TabIndex = 8
        Me.Label594.Text = "特別診療費項目"
        '
        'Label596
        '
        Me.Label596.AutoSize = True
        Me.Label596.Location = New System.Drawing.Point(16, 180)
        Me.Label596.Name = "Label596"
        Me.Label596.Size = New System.Drawing.Size(65, 12)
        Me.Label596.TabIndex = 5
        Me.Label596.Text = "療養食加算"
        '
        'Label597
        '
        Me.Label597.AutoSize = True
        Me.Label597.Location = New System.Drawing.Point(16, 160)
        Me.Label597.Name = "Label597"
        Me.Label597.Size = New System.Drawing.Size(53, 12)
        Me.Label597.TabIndex = 4
        Me.Label597.Text = "送迎体制"
        '
        'Label598
        '
        Me.Label598.AutoSize = True
        Me.Label598.Location = New System.Drawing.Point(16, 40)
        Me.Label598.Name = "Label598"
        Me.Label598.Size = New System.Drawing.Size(148, 12)
        Me.Label598.TabIndex = 2
        Me.Label598.Text = "職員の欠員による減算の状況"
        '
        'Label599
        '
        Me.Label599.AutoSize = True
        Me.Label599.Location = New System.Drawing.Point(16, 20)
        Me.Label599.Name = "Label599"
        Me.Label599.Size = New System.Drawing.Size(101, 12)
        Me.Label599.TabIndex = 1
        Me.Label599.Text = "夜間勤務条件基準"
        '
        'grp2A_短期介護医療院
        '
        Me.grp2A_短期介護医療院.Controls.Add(Me.GroupBox94)
        Me.grp2A_短期介護医療院.Controls.Add(Me.GroupBox95)
        Me.grp2A_短期介護医療院.Controls.Add(Me.GroupBox96)
        Me.grp2A_短期介護医療院.Location = New System.Drawing.Point(3, 12632)
        Me.grp2A_短期介護医療院.Name = "grp2A_短期介護医療院"
        Me.grp2A_短期介護医療院.Size = New System.Drawing.Size(915, 419)
        Me.grp2A_短期介護医療院.TabIndex = 144
        Me.grp2A_短期介護医療院.TabStop = False
        Me.grp2A_短期介護医療院.Text = "2A.短期入所介護医療院"
        '
        'GroupBox94
        '
        Me.GroupBox94.Controls.Add(Me.radio短期介護医療院_人員区分_3)
        Me.GroupBox94.Controls.Add(Me.radio短期介護医療院_人員区分_2)
        Me.GroupBox94.Controls.Add(Me.radio短期介護医療院_人員区分_1)
        Me.GroupBox94.Location = New System.Drawing.Point(188, 19)
        Me.GroupBox94.Name = "GroupBox94"
        Me.GroupBox94.Size = New System.Drawing.Size(95, 146)
        Me.GroupBox94.TabIndex = 1
        Me.GroupBox94.TabStop = False
        Me.GroupBox94.Text = "人員配置区分"
        '
        'radio短期介護医療院_人員区分_3
        '
        Me.radio短期介護医療院_人員区分_3.AutoSize = True
        Me.radio短期介護医療院_人員区分_3.Location = New System.Drawing.Point(8, 58)
        Me.radio短期介護医療院_人員区分_3.Name = "radio短期介護医療院_人員区分_3"
        Me.radio短期介護医療院_人員区分_3.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_人員区分_3.TabIndex = 3
        Me.radio短期介護医療院_人員区分_3.TabStop = True
        Me.radio短期介護医療院_人員区分_3.Tag = ""
        Me.radio短期介護医療院_人員区分_3.Text = "3.Ⅰ型（Ⅲ）"
        Me.radio短期介護医療院_人員区分_3.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_人員区分_2
        '
        Me.radio短期介護医療院_人員区分_2.AutoSize = True
        Me.radio短期介護医療院_人員区分_2.Location = New System.Drawing.Point(8, 38)
        Me.radio短期介護医療院_人員区分_2.Name = "radio短期介護医療院_人員区分_2"
        Me.radio短期介護医療院_人員区分_2.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_人員区分_2.TabIndex = 2
        Me.radio短期介護医療院_人員区分_2.TabStop = True
        Me.radio短期介護医療院_人員区分_2.Tag = ""
        Me.radio短期介護医療院_人員区分_2.Text = "2.Ⅰ型（Ⅱ）"
        Me.radio短期介護医療院_人員区分_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_人員区分_1
        '
        Me.radio短期介護医療院_人員区分_1.AutoSize = True
        Me.radio短期介護医療院_人員区分_1.Location = New System.Drawing.Point(8, 18)
        Me.radio短期介護医療院_人員区分_1.Name = "radio短期介護医療院_人員区分_1"
        Me.radio短期介護医療院_人員区分_1.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_人員区分_1.TabIndex = 1
        Me.radio短期介護医療院_人員区分_1.TabStop = True
        Me.radio短期介護医療院_人員区分_1.Tag = ""
        Me.radio短期介護医療院_人員区分_1.Text = "1.Ⅰ型（Ⅰ）"
        Me.radio短期介護医療院_人員区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox95
        '
        Me.GroupBox95.Controls.Add(Me.radio短期介護医療院_施設区分_5)
        Me.GroupBox95.Controls.Add(Me.radio短期介護医療院_施設区分_4)
        Me.GroupBox95.Controls.Add(Me.radio短期介護医療院_施設区分_6)
        Me.GroupBox95.Controls.Add(Me.radio短期介護医療院_施設区分_3)
        Me.GroupBox95.Controls.Add(Me.radio短期介護医療院_施設区分_2)
        Me.GroupBox95.Controls.Add(Me.radio短期介護医療院_施設区分_1)
        Me.GroupBox95.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox95.Name = "GroupBox95"
        Me.GroupBox95.Size = New System.Drawing.Size(174, 146)
        Me.GroupBox95.TabIndex = 0
        Me.GroupBox95.TabStop = False
        Me.GroupBox95.Text = "施設等の区分"
        '
        'radio短期介護医療院_施設区分_5
        '
        Me.radio短期介護医療院_施設区分_5.AutoSize = True
        Me.radio短期介護医療院_施設区分_5.Location = New System.Drawing.Point(7, 100)
        Me.radio短期介護医療院_施設区分_5.Name = "radio短期介護医療院_施設区分_5"
        Me.radio短期介護医療院_施設区分_5.Size = New System.Drawing.Size(161, 16)
        Me.radio短期介護医療院_施設区分_5.TabIndex = 9
        Me.radio短期介護医療院_施設区分_5.TabStop = True
        Me.radio短期介護医療院_施設区分_5.Tag = "詳細_短期介護医療院_施設区分,varchar,30,5.ユニット型Ⅱ型介護医療院"
        Me.radio短期介護医療院_施設区分_5.Text = "5.ユニット型Ⅱ型介護医療院"
        Me.radio短期介護医療院_施設区分_5.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_施設区分_4
        '
        Me.radio短期介護医療院_施設区分_4.AutoSize = True
        Me.radio短期介護医療院_施設区分_4.Location = New System.Drawing.Point(7, 80)
        Me.radio短期介護医療院_施設区分_4.Name = "radio短期介護医療院_施設区分_4"
        Me.radio短期介護医療院_施設区分_4.Size = New System.Drawing.Size(161, 16)
        Me.radio短期介護医療院_施設区分_4.TabIndex = 7
        Me.radio短期介護医療院_施設区分_4.TabStop = True
        Me.radio短期介護医療院_施設区分_4.Tag = "詳細_短期介護医療院_施設区分,varchar,30,4.ユニット型Ⅰ型介護医療院"
        Me.radio短期介護医療院_施設区分_4.Text = "4.ユニット型Ⅰ型介護医療院"
        Me.radio短期介護医療院_施設区分_4.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_施設区分_6
        '
        Me.radio短期介護医療院_施設区分_6.AutoSize = True
        Me.radio短期介護医療院_施設区分_6.Location = New System.Drawing.Point(7, 120)
        Me.radio短期介護医療院_施設区分_6.Name = "radio短期介護医療院_施設区分_6"
        Me.radio短期介護医療院_施設区分_6.Size = New System.Drawing.Size(161, 16)
        Me.radio短期介護医療院_施設区分_6.TabIndex = 4
        Me.radio短期介護医療院_施設区分_6.TabStop = True
        Me.radio短期介護医療院_施設区分_6.Tag = "詳細_短期介護医療院_施設区分,varchar,30,6.ユニット型特別介護医療院"
        Me.radio短期介護医療院_施設区分_6.Text = "6.ユニット型特別介護医療院"
        Me.radio短期介護医療院_施設区分_6.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_施設区分_3
        '
        Me.radio短期介護医療院_施設区分_3.AutoSize = True
        Me.radio短期介護医療院_施設区分_3.Location = New System.Drawing.Point(7, 60)
        Me.radio短期介護医療院_施設区分_3.Name = "radio短期介護医療院_施設区分_3"
        Me.radio短期介護医療院_施設区分_3.Size = New System.Drawing.Size(115, 16)
        Me.radio短期介護医療院_施設区分_3.TabIndex = 2
        Me.radio短期介護医療院_施設区分_3.TabStop = True
        Me.radio短期介護医療院_施設区分_3.Tag = "詳細_短期介護医療院_施設区分,varchar,30,3.特別介護医療院"
        Me.radio短期介護医療院_施設区分_3.Text = "3.特別介護医療院"
        Me.radio短期介護医療院_施設区分_3.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_施設区分_2
        '
        Me.radio短期介護医療院_施設区分_2.AutoSize = True
        Me.radio短期介護医療院_施設区分_2.Location = New System.Drawing.Point(7, 40)
        Me.radio短期介護医療院_施設区分_2.Name = "radio短期介護医療院_施設区分_2"
        Me.radio短期介護医療院_施設区分_2.Size = New System.Drawing.Size(115, 16)
        Me.radio短期介護医療院_施設区分_2.TabIndex = 1
        Me.radio短期介護医療院_施設区分_2.TabStop = True
        Me.radio短期介護医療院_施設区分_2.Tag = "詳細_短期介護医療院_施設区分,varchar,30,2.Ⅱ型介護医療院"
        Me.radio短期介護医療院_施設区分_2.Text = "2.Ⅱ型介護医療院"
        Me.radio短期介護医療院_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_施設区分_1
        '
        Me.radio短期介護医療院_施設区分_1.AutoSize = True
        Me.radio短期介護医療院_施設区分_1.Location = New System.Drawing.Point(7, 20)
        Me.radio短期介護医療院_施設区分_1.Name = "radio短期介護医療院_施設区分_1"
        Me.radio短期介護医療院_施設区分_1.Size = New System.Drawing.Size(115, 16)
        Me.radio短期介護医療院_施設区分_1.TabIndex = 0
        Me.radio短期介護医療院_施設区分_1.TabStop = True
        Me.radio短期介護医療院_施設区分_1.Tag = "詳細_短期介護医療院_施設区分,varchar,30,1.Ⅰ型介護医療院"
        Me.radio短期介護医療院_施設区分_1.Text = "1.Ⅰ型介護医療院"
        Me.radio短期介護医療院_施設区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox96
        '
        Me.GroupBox96.Controls.Add(Me.Panel450)
        Me.GroupBox96.Controls.Add(Me.Label715)
        Me.GroupBox96.Controls.Add(Me.Panel346)
        Me.GroupBox96.Controls.Add(Me.Panel340)
        Me.GroupBox96.Controls.Add(Me.Label595)
        Me.GroupBox96.Controls.Add(Me.Label583)
        Me.GroupBox96.Controls.Add(Me.Panel345)
        Me.GroupBox96.Controls.Add(Me.Label601)
        Me.GroupBox96.Controls.Add(Me.Panel320)
        Me.GroupBox96.Controls.Add(Me.Label576)
        Me.GroupBox96.Controls.Add(Me.Panel321)
        Me.GroupBox96.Controls.Add(Me.Label577)
        Me.GroupBox96.Controls.Add(Me.Panel322)
        Me.GroupBox96.Controls.Add(Me.Label578)
        Me.GroupBox96.Controls.Add(Me.Panel323)
        Me.GroupBox96.Controls.Add(Me.Panel324)
        Me.GroupBox96.Controls.Add(Me.Panel325)
        Me.GroupBox96.Controls.Add(Me.Label579)
        Me.GroupBox96.Controls.Add(Me.Panel326)
        Me.GroupBox96.Controls.Add(Me.Label580)
        Me.GroupBox96.Controls.Add(Me.Label581)
        Me.GroupBox96.Controls.Add(Me.Panel327)
        Me.GroupBox96.Controls.Add(Me.Panel329)
        Me.GroupBox96.Controls.Add(Me.Panel330)
        Me.GroupBox96.Controls.Add(Me.Panel331)
        Me.GroupBox96.Controls.Add(Me.Label582)
        Me.GroupBox96.Controls.Add(Me.Label584)
        Me.GroupBox96.Controls.Add(Me.Label585)
        Me.GroupBox96.Controls.Add(Me.Label586)
        Me.GroupBox96.Controls.Add(Me.Label587)
        Me.GroupBox96.Location = New System.Drawing.Point(292, 19)
        Me.GroupBox96.Name = "GroupBox96"
        Me.GroupBox96.Size = New System.Drawing.Size(615, 391)
        Me.GroupBox96.TabIndex = 2
        Me.GroupBox96.TabStop = False
        Me.GroupBox96.Text = "その他該当する体制等"
        '
        'Panel450
        '
        Me.Panel450.Controls.Add(Me.RadioButton1139)
        Me.Panel450.Controls.Add(Me.RadioButton1140)
        Me.Panel450.Controls.Add(Me.RadioButton1141)
        Me.Panel450.Location = New System.Drawing.Point(180, 340)
        Me.Panel450.Name = "Panel450"
        Me.Panel450.Size = New System.Drawing.Size(297, 20)
        Me.Panel450.TabIndex = 216
        '
        'RadioButton1139
        '
        Me.RadioButton1139.AutoSize = True
        Me.RadioButton1139.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1139.Name = "RadioButton1139"
        Me.RadioButton1139.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1139.TabIndex = 10
        Me.RadioButton1139.TabStop = True
        Me.RadioButton1139.Tag = "詳細_短期介護医療院_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1139.Text = "2.加算Ⅰ"
        Me.RadioButton1139.UseVisualStyleBackColor = True
        '
        'RadioButton1140
        '
        Me.RadioButton1140.AutoSize = True
        Me.RadioButton1140.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1140.Name = "RadioButton1140"
        Me.RadioButton1140.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1140.TabIndex = 11
        Me.RadioButton1140.TabStop = True
        Me.RadioButton1140.Tag = "詳細_短期介護医療院_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1140.Text = "3.加算Ⅱ"
        Me.RadioButton1140.UseVisualStyleBackColor = True
        '
        'RadioButton1141
        '
        Me.RadioButton1141.AutoSize = True
        Me.RadioButton1141.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1141.Name = "RadioButton1141"
        Me.RadioButton1141.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1141.TabIndex = 5
        Me.RadioButton1141.TabStop = True
        Me.RadioButton1141.Tag = "詳細_短期介護医療院_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1141.Text = "1.なし"
        Me.RadioButton1141.UseVisualStyleBackColor = True
        '
        'Label715
        '
        Me.Label715.AutoSize = True
        Me.Label715.Location = New System.Drawing.Point(15, 340)
        Me.Label715.Name = "Label715"
        Me.Label715.Size = New System.Drawing.Size(161, 24)
        Me.Label715.TabIndex = 215
        Me.Label715.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel346
        '
        Me.Panel346.Controls.Add(Me.radio短期介護医療院_重度認知症疾患療養体制加算_3)
        Me.Panel346.Controls.Add(Me.radio短期介護医療院_重度認知症疾患療養体制加算_2)
        Me.Panel346.Controls.Add(Me.radio短期介護医療院_重度認知症疾患療養体制加算_1)
        Me.Panel346.Location = New System.Drawing.Point(179, 215)
        Me.Panel346.Name = "Panel346"
        Me.Panel346.Size = New System.Drawing.Size(402, 20)
        Me.Panel346.TabIndex = 9
        '
        'radio短期介護医療院_重度認知症疾患療養体制加算_3
        '
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.AutoSize = True
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.Location = New System.Drawing.Point(196, 3)
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.Name = "radio短期介護医療院_重度認知症疾患療養体制加算_3"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.TabIndex = 2
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.TabStop = True
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.Tag = "詳細_短期介護医療院_重度認知症疾患療養体制加算,varchar,50,3.加算Ⅱ"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.Text = "3.加算Ⅱ"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_3.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_重度認知症疾患療養体制加算_2
        '
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.AutoSize = True
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.Name = "radio短期介護医療院_重度認知症疾患療養体制加算_2"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.TabIndex = 1
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.TabStop = True
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.Tag = "詳細_短期介護医療院_重度認知症疾患療養体制加算,varchar,50,2.加算Ⅰ"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.Text = "2.加算Ⅰ"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_重度認知症疾患療養体制加算_1
        '
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.AutoSize = True
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.Name = "radio短期介護医療院_重度認知症疾患療養体制加算_1"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.Size = New System.Drawing.Size(50, 16)
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.TabIndex = 0
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.TabStop = True
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.Tag = "詳細_短期介護医療院_重度認知症疾患療養体制加算,varchar,50,1.なし"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.Text = "1.なし"
        Me.radio短期介護医療院_重度認知症疾患療養体制加算_1.UseVisualStyleBackColor = True
        '
        'Panel340
        '
        Me.Panel340.Controls.Add(Me.RadioButton876)
        Me.Panel340.Controls.Add(Me.RadioButton877)
        Me.Panel340.Controls.Add(Me.RadioButton878)
        Me.Panel340.Location = New System.Drawing.Point(167, 195)
        Me.Panel340.Name = "Panel340"
        Me.Panel340.Size = New System.Drawing.Size(297, 20)
        Me.Panel340.TabIndex = 8
        '
        'RadioButton876
        '
        Me.RadioButton876.AutoSize = True
        Me.RadioButton876.Location = New System.Drawing.Point(196, 3)
        Me.RadioButton876.Name = "RadioButton876"
        Me.RadioButton876.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton876.TabIndex = 2
        Me.RadioButton876.TabStop = True
        Me.RadioButton876.Tag = "詳細_短期介護医療院_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton876.Text = "3.加算Ⅱ"
        Me.RadioButton876.UseVisualStyleBackColor = True
        '
        'RadioButton877
        '
        Me.RadioButton877.AutoSize = True
        Me.RadioButton877.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton877.Name = "RadioButton877"
        Me.RadioButton877.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton877.TabIndex = 1
        Me.RadioButton877.TabStop = True
        Me.RadioButton877.Tag = "詳細_短期介護医療院_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton877.Text = "2.加算Ⅰ"
        Me.RadioButton877.UseVisualStyleBackColor = True
        '
        'RadioButton878
        '
        Me.RadioButton878.AutoSize = True
        Me.RadioButton878.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton878.Name = "RadioButton878"
        Me.RadioButton878.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton878.TabIndex = 0
        Me.RadioButton878.TabStop = True
        Me.RadioButton878.Tag = "詳細_短期介護医療院_認知症専門ケア加算,varchar,50,1.なし"
        Me.RadioButton878.Text = "1.なし"
        Me.RadioButton878.UseVisualStyleBackColor = True
        '
        'Label595
        '
        Me.Label595.AutoSize = True
        Me.Label595.Location = New System.Drawing.Point(15, 220)
        Me.Label595.Name = "Label595"
        Me.Label595.Size = New System.Drawing.Size(161, 12)
        Me.Label595.TabIndex = 98
        Me.Label595.Text = "重度認知症疾患療養体制加算"
        '
        'Label583
        '
        Me.Label583.AutoSize = True
        Me.Label583.Location = New System.Drawing.Point(15, 200)
        Me.Label583.Name = "Label583"
        Me.Label583.Size = New System.Drawing.Size(107, 12)
        Me.Label583.TabIndex = 97
        Me.Label583.Text = "認知症専門ケア加算"
        '
        'Panel345
        '
        Me.Panel345.Controls.Add(Me.radio短期介護医療院_療養環境療養室_2)
        Me.Panel345.Controls.Add(Me.radio短期介護医療院_療養環境療養室_1)
        Me.Panel345.Location = New System.Drawing.Point(167, 115)
        Me.Panel345.Name = "Panel345"
        Me.Panel345.Size = New System.Drawing.Size(297, 20)
        Me.Panel345.TabIndex = 4
        '
        'radio短期介護医療院_療養環境療養室_2
        '
        Me.radio短期介護医療院_療養環境療養室_2.AutoSize = True
        Me.radio短期介護医療院_療養環境療養室_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期介護医療院_療養環境療養室_2.Name = "radio短期介護医療院_療養環境療養室_2"
        Me.radio短期介護医療院_療養環境療養室_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_療養環境療養室_2.TabIndex = 1
        Me.radio短期介護医療院_療養環境療養室_2.TabStop = True
        Me.radio短期介護医療院_療養環境療養室_2.Tag = "詳細_短期介護医療院_療養環境療養室,varchar,50,2.減算型"
        Me.radio短期介護医療院_療養環境療養室_2.Text = "2.減算型"
        Me.radio短期介護医療院_療養環境療養室_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_療養環境療養室_1
        '
        Me.radio短期介護医療院_療養環境療養室_1.AutoSize = True
        Me.radio短期介護医療院_療養環境療養室_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_療養環境療養室_1.Name = "radio短期介護医療院_療養環境療養室_1"
        Me.radio短期介護医療院_療養環境療養室_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_療養環境療養室_1.TabIndex = 0
        Me.radio短期介護医療院_療養環境療養室_1.TabStop = True
        Me.radio短期介護医療院_療養環境療養室_1.Tag = "詳細_短期介護医療院_療養環境療養室,varchar,50,1.基準型"
        Me.radio短期介護医療院_療養環境療養室_1.Text = "1.基準型"
        Me.radio短期介護医療院_療養環境療養室_1.UseVisualStyleBackColor = True
        '
        'Label601
        '
        Me.Label601.AutoSize = True
        Me.Label601.Location = New System.Drawing.Point(15, 120)
        Me.Label601.Name = "Label601"
        Me.Label601.Size = New System.Drawing.Size(125, 12)
        Me.Label601.TabIndex = 95
        Me.Label601.Text = "療養環境基準（療養室）"
        '
        'Panel320
        '
        Me.Panel320.Controls.Add(Me.RadioButton888)
        Me.Panel320.Controls.Add(Me.RadioButton889)
        Me.Panel320.Controls.Add(Me.RadioButton890)
        Me.Panel320.Controls.Add(Me.RadioButton891)
        Me.Panel320.Controls.Add(Me.RadioButton892)
        Me.Panel320.Controls.Add(Me.RadioButton893)
        Me.Panel320.Location = New System.Drawing.Point(167, 315)
        Me.Panel320.Name = "Panel320"
        Me.Panel320.Size = New System.Drawing.Size(435, 20)
        Me.Panel320.TabIndex = 13
        '
        'RadioButton888
        '
        Me.RadioButton888.AutoSize = True
        Me.RadioButton888.Location = New System.Drawing.Point(59, 3)
        Me.RadioButton888.Name = "RadioButton888"
        Me.RadioButton888.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton888.TabIndex = 10
        Me.RadioButton888.TabStop = True
        Me.RadioButton888.Tag = "詳細_短期介護医療院_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton888.Text = "6.加算Ⅰ"
        Me.RadioButton888.UseVisualStyleBackColor = True
        '
        'RadioButton889
        '
        Me.RadioButton889.AutoSize = True
        Me.RadioButton889.Location = New System.Drawing.Point(132, 3)
        Me.RadioButton889.Name = "RadioButton889"
        Me.RadioButton889.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton889.TabIndex = 9
        Me.RadioButton889.TabStop = True
        Me.RadioButton889.Tag = "詳細_短期介護医療院_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton889.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton889.UseVisualStyleBackColor = True
        '
        'RadioButton890
        '
        Me.RadioButton890.AutoSize = True
        Me.RadioButton890.Location = New System.Drawing.Point(363, 3)
        Me.RadioButton890.Name = "RadioButton890"
        Me.RadioButton890.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton890.TabIndex = 8
        Me.RadioButton890.TabStop = True
        Me.RadioButton890.Tag = "詳細_短期介護医療院_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton890.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton890.UseVisualStyleBackColor = True
        '
        'RadioButton891
        '
        Me.RadioButton891.AutoSize = True
        Me.RadioButton891.Location = New System.Drawing.Point(286, 3)
        Me.RadioButton891.Name = "RadioButton891"
        Me.RadioButton891.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton891.TabIndex = 7
        Me.RadioButton891.TabStop = True
        Me.RadioButton891.Tag = "詳細_短期介護医療院_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton891.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton891.UseVisualStyleBackColor = True
        '
        'RadioButton892
        '
        Me.RadioButton892.AutoSize = True
        Me.RadioButton892.Location = New System.Drawing.Point(209, 3)
        Me.RadioButton892.Name = "RadioButton892"
        Me.RadioButton892.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton892.TabIndex = 6
        Me.RadioButton892.TabStop = True
        Me.RadioButton892.Tag = "詳細_短期介護医療院_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton892.Text = "2.加算Ⅲ"
        Me.RadioButton892.UseVisualStyleBackColor = True
        '
        'RadioButton893
        '
        Me.RadioButton893.AutoSize = True
        Me.RadioButton893.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton893.Name = "RadioButton893"
        Me.RadioButton893.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton893.TabIndex = 5
        Me.RadioButton893.TabStop = True
        Me.RadioButton893.Tag = "詳細_短期介護医療院_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton893.Text = "1.なし"
        Me.RadioButton893.UseVisualStyleBackColor = True

    End Sub

End Class
