Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()

        '
        'Label576
        '
        Me.Label576.AutoSize = True
        Me.Label576.Location = New System.Drawing.Point(15, 320)
        Me.Label576.Name = "Label576"
        Me.Label576.Size = New System.Drawing.Size(125, 12)
        Me.Label576.TabIndex = 88
        Me.Label576.Text = "介護職員処遇改善加算"
        '
        'Panel321
        '
        Me.Panel321.Controls.Add(Me.RadioButton894)
        Me.Panel321.Controls.Add(Me.RadioButton895)
        Me.Panel321.Controls.Add(Me.RadioButton896)
        Me.Panel321.Controls.Add(Me.RadioButton897)
        Me.Panel321.Controls.Add(Me.RadioButton898)
        Me.Panel321.Location = New System.Drawing.Point(167, 295)
        Me.Panel321.Name = "Panel321"
        Me.Panel321.Size = New System.Drawing.Size(435, 20)
        Me.Panel321.TabIndex = 11
        '
        'RadioButton894
        '
        Me.RadioButton894.AutoSize = True
        Me.RadioButton894.Location = New System.Drawing.Point(70, 3)
        Me.RadioButton894.Name = "RadioButton894"
        Me.RadioButton894.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton894.TabIndex = 4
        Me.RadioButton894.TabStop = True
        Me.RadioButton894.Tag = "詳細_短期介護医療院_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton894.Text = "5.加算Ⅰイ"
        Me.RadioButton894.UseVisualStyleBackColor = True
        '
        'RadioButton895
        '
        Me.RadioButton895.AutoSize = True
        Me.RadioButton895.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton895.Name = "RadioButton895"
        Me.RadioButton895.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton895.TabIndex = 3
        Me.RadioButton895.TabStop = True
        Me.RadioButton895.Tag = "詳細_短期介護医療院_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton895.Text = "4.加算Ⅲ"
        Me.RadioButton895.UseVisualStyleBackColor = True
        '
        'RadioButton896
        '
        Me.RadioButton896.AutoSize = True
        Me.RadioButton896.Location = New System.Drawing.Point(265, 3)
        Me.RadioButton896.Name = "RadioButton896"
        Me.RadioButton896.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton896.TabIndex = 2
        Me.RadioButton896.TabStop = True
        Me.RadioButton896.Tag = "詳細_短期介護医療院_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton896.Text = "3.加算Ⅱ"
        Me.RadioButton896.UseVisualStyleBackColor = True
        '
        'RadioButton897
        '
        Me.RadioButton897.AutoSize = True
        Me.RadioButton897.Location = New System.Drawing.Point(169, 3)
        Me.RadioButton897.Name = "RadioButton897"
        Me.RadioButton897.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton897.TabIndex = 1
        Me.RadioButton897.TabStop = True
        Me.RadioButton897.Tag = "詳細_短期介護医療院_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton897.Text = "2.加算Ⅰロ"
        Me.RadioButton897.UseVisualStyleBackColor = True
        '
        'RadioButton898
        '
        Me.RadioButton898.AutoSize = True
        Me.RadioButton898.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton898.Name = "RadioButton898"
        Me.RadioButton898.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton898.TabIndex = 0
        Me.RadioButton898.TabStop = True
        Me.RadioButton898.Tag = "詳細_短期介護医療院_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton898.Text = "1.なし"
        Me.RadioButton898.UseVisualStyleBackColor = True
        '
        'Label577
        '
        Me.Label577.AutoSize = True
        Me.Label577.Location = New System.Drawing.Point(15, 300)
        Me.Label577.Name = "Label577"
        Me.Label577.Size = New System.Drawing.Size(138, 12)
        Me.Label577.TabIndex = 86
        Me.Label577.Text = "サービス提供体制強化加算"
        '
        'Panel322
        '
        Me.Panel322.Controls.Add(Me.RadioButton899)
        Me.Panel322.Controls.Add(Me.RadioButton900)
        Me.Panel322.Location = New System.Drawing.Point(179, 135)
        Me.Panel322.Name = "Panel322"
        Me.Panel322.Size = New System.Drawing.Size(297, 20)
        Me.Panel322.TabIndex = 5
        '
        'RadioButton899
        '
        Me.RadioButton899.AutoSize = True
        Me.RadioButton899.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton899.Name = "RadioButton899"
        Me.RadioButton899.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton899.TabIndex = 1
        Me.RadioButton899.TabStop = True
        Me.RadioButton899.Tag = "詳細_短期介護医療院_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton899.Text = "2.あり"
        Me.RadioButton899.UseVisualStyleBackColor = True
        '
        'RadioButton900
        '
        Me.RadioButton900.AutoSize = True
        Me.RadioButton900.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton900.Name = "RadioButton900"
        Me.RadioButton900.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton900.TabIndex = 0
        Me.RadioButton900.TabStop = True
        Me.RadioButton900.Tag = "詳細_短期介護医療院_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton900.Text = "1.なし"
        Me.RadioButton900.UseVisualStyleBackColor = True
        '
        'Label578
        '
        Me.Label578.AutoSize = True
        Me.Label578.Location = New System.Drawing.Point(15, 140)
        Me.Label578.Name = "Label578"
        Me.Label578.Size = New System.Drawing.Size(161, 12)
        Me.Label578.TabIndex = 84
        Me.Label578.Text = "若年性認知症利用者受入加算"
        '
        'Panel323
        '
        Me.Panel323.Controls.Add(Me.radio短期介護医療院_リハビリ体制_7)
        Me.Panel323.Controls.Add(Me.radio短期介護医療院_リハビリ体制_5)
        Me.Panel323.Controls.Add(Me.radio短期介護医療院_リハビリ体制_6)
        Me.Panel323.Controls.Add(Me.radio短期介護医療院_リハビリ体制_4)
        Me.Panel323.Controls.Add(Me.radio短期介護医療院_リハビリ体制_3)
        Me.Panel323.Controls.Add(Me.radio短期介護医療院_リハビリ体制_2)
        Me.Panel323.Location = New System.Drawing.Point(167, 255)
        Me.Panel323.Name = "Panel323"
        Me.Panel323.Size = New System.Drawing.Size(435, 40)
        Me.Panel323.TabIndex = 12
        '
        'radio短期介護医療院_リハビリ体制_7
        '
        Me.radio短期介護医療院_リハビリ体制_7.AutoSize = True
        Me.radio短期介護医療院_リハビリ体制_7.Location = New System.Drawing.Point(306, 21)
        Me.radio短期介護医療院_リハビリ体制_7.Name = "radio短期介護医療院_リハビリ体制_7"
        Me.radio短期介護医療院_リハビリ体制_7.Size = New System.Drawing.Size(50, 16)
        Me.radio短期介護医療院_リハビリ体制_7.TabIndex = 7
        Me.radio短期介護医療院_リハビリ体制_7.TabStop = True
        Me.radio短期介護医療院_リハビリ体制_7.Tag = "詳細_短期介護医療院_リハビリ体制,varchar,50,7.なし"
        Me.radio短期介護医療院_リハビリ体制_7.Text = "7.なし"
        Me.radio短期介護医療院_リハビリ体制_7.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_リハビリ体制_5
        '
        Me.radio短期介護医療院_リハビリ体制_5.AutoSize = True
        Me.radio短期介護医療院_リハビリ体制_5.Location = New System.Drawing.Point(3, 20)
        Me.radio短期介護医療院_リハビリ体制_5.Name = "radio短期介護医療院_リハビリ体制_5"
        Me.radio短期介護医療院_リハビリ体制_5.Size = New System.Drawing.Size(115, 16)
        Me.radio短期介護医療院_リハビリ体制_5.TabIndex = 5
        Me.radio短期介護医療院_リハビリ体制_5.TabStop = True
        Me.radio短期介護医療院_リハビリ体制_5.Tag = "詳細_短期介護医療院_リハビリ体制,varchar,50,5.精神科作業療法"
        Me.radio短期介護医療院_リハビリ体制_5.Text = "5.精神科作業療法"
        Me.radio短期介護医療院_リハビリ体制_5.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_リハビリ体制_6
        '
        Me.radio短期介護医療院_リハビリ体制_6.AutoSize = True
        Me.radio短期介護医療院_リハビリ体制_6.Location = New System.Drawing.Point(190, 21)
        Me.radio短期介護医療院_リハビリ体制_6.Name = "radio短期介護医療院_リハビリ体制_6"
        Me.radio短期介護医療院_リハビリ体制_6.Size = New System.Drawing.Size(62, 16)
        Me.radio短期介護医療院_リハビリ体制_6.TabIndex = 6
        Me.radio短期介護医療院_リハビリ体制_6.TabStop = True
        Me.radio短期介護医療院_リハビリ体制_6.Tag = "詳細_短期介護医療院_リハビリ体制,varchar,50,6.その他"
        Me.radio短期介護医療院_リハビリ体制_6.Text = "6.その他"
        Me.radio短期介護医療院_リハビリ体制_6.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_リハビリ体制_4
        '
        Me.radio短期介護医療院_リハビリ体制_4.AutoSize = True
        Me.radio短期介護医療院_リハビリ体制_4.Location = New System.Drawing.Point(190, 3)
        Me.radio短期介護医療院_リハビリ体制_4.Name = "radio短期介護医療院_リハビリ体制_4"
        Me.radio短期介護医療院_リハビリ体制_4.Size = New System.Drawing.Size(103, 16)
        Me.radio短期介護医療院_リハビリ体制_4.TabIndex = 3
        Me.radio短期介護医療院_リハビリ体制_4.TabStop = True
        Me.radio短期介護医療院_リハビリ体制_4.Tag = "詳細_短期介護医療院_リハビリ体制,varchar,50,4.言語聴覚療法"
        Me.radio短期介護医療院_リハビリ体制_4.Text = "4.言語聴覚療法"
        Me.radio短期介護医療院_リハビリ体制_4.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_リハビリ体制_3
        '
        Me.radio短期介護医療院_リハビリ体制_3.AutoSize = True
        Me.radio短期介護医療院_リハビリ体制_3.Location = New System.Drawing.Point(100, 3)
        Me.radio短期介護医療院_リハビリ体制_3.Name = "radio短期介護医療院_リハビリ体制_3"
        Me.radio短期介護医療院_リハビリ体制_3.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_リハビリ体制_3.TabIndex = 2
        Me.radio短期介護医療院_リハビリ体制_3.TabStop = True
        Me.radio短期介護医療院_リハビリ体制_3.Tag = "詳細_短期介護医療院_リハビリ体制,varchar,50,3.作業療法"
        Me.radio短期介護医療院_リハビリ体制_3.Text = "3.作業療法"
        Me.radio短期介護医療院_リハビリ体制_3.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_リハビリ体制_2
        '
        Me.radio短期介護医療院_リハビリ体制_2.AutoSize = True
        Me.radio短期介護医療院_リハビリ体制_2.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_リハビリ体制_2.Name = "radio短期介護医療院_リハビリ体制_2"
        Me.radio短期介護医療院_リハビリ体制_2.Size = New System.Drawing.Size(91, 16)
        Me.radio短期介護医療院_リハビリ体制_2.TabIndex = 1
        Me.radio短期介護医療院_リハビリ体制_2.TabStop = True
        Me.radio短期介護医療院_リハビリ体制_2.Tag = "詳細_短期介護医療院_リハビリ体制,varchar,50,2.理学療法Ⅰ"
        Me.radio短期介護医療院_リハビリ体制_2.Text = "2.理学療法Ⅰ"
        Me.radio短期介護医療院_リハビリ体制_2.UseVisualStyleBackColor = True
        '
        'Panel324
        '
        Me.Panel324.Controls.Add(Me.radio短期介護医療院_減算_a正看)
        Me.Panel324.Controls.Add(Me.radio短期介護医療院_減算_3薬剤師)
        Me.Panel324.Controls.Add(Me.radio短期介護医療院_減算_5介護)
        Me.Panel324.Controls.Add(Me.radio短期介護医療院_減算_4看護)
        Me.Panel324.Controls.Add(Me.radio短期介護医療院_減算_2医師)
        Me.Panel324.Controls.Add(Me.radio短期介護医療院_減算_1なし)
        Me.Panel324.Location = New System.Drawing.Point(167, 35)
        Me.Panel324.Name = "Panel324"
        Me.Panel324.Size = New System.Drawing.Size(444, 40)
        Me.Panel324.TabIndex = 1
        '
        'radio短期介護医療院_減算_a正看
        '
        Me.radio短期介護医療院_減算_a正看.AutoSize = True
        Me.radio短期介護医療院_減算_a正看.Location = New System.Drawing.Point(3, 20)
        Me.radio短期介護医療院_減算_a正看.Name = "radio短期介護医療院_減算_a正看"
        Me.radio短期介護医療院_減算_a正看.Size = New System.Drawing.Size(121, 16)
        Me.radio短期介護医療院_減算_a正看.TabIndex = 5
        Me.radio短期介護医療院_減算_a正看.TabStop = True
        Me.radio短期介護医療院_減算_a正看.Tag = "詳細_短期介護医療院_職員欠員,varchar,50,a.正看比率20%未満"
        Me.radio短期介護医療院_減算_a正看.Text = "a.正看比率20%未満"
        Me.radio短期介護医療院_減算_a正看.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_減算_3薬剤師
        '
        Me.radio短期介護医療院_減算_3薬剤師.AutoSize = True
        Me.radio短期介護医療院_減算_3薬剤師.Location = New System.Drawing.Point(144, 3)
        Me.radio短期介護医療院_減算_3薬剤師.Name = "radio短期介護医療院_減算_3薬剤師"
        Me.radio短期介護医療院_減算_3薬剤師.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_減算_3薬剤師.TabIndex = 2
        Me.radio短期介護医療院_減算_3薬剤師.TabStop = True
        Me.radio短期介護医療院_減算_3薬剤師.Tag = "詳細_短期介護医療院_職員欠員,varchar,50,3.薬剤師"
        Me.radio短期介護医療院_減算_3薬剤師.Text = "3.薬剤師"
        Me.radio短期介護医療院_減算_3薬剤師.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_減算_5介護
        '
        Me.radio短期介護医療院_減算_5介護.AutoSize = True
        Me.radio短期介護医療院_減算_5介護.Location = New System.Drawing.Point(303, 3)
        Me.radio短期介護医療院_減算_5介護.Name = "radio短期介護医療院_減算_5介護"
        Me.radio短期介護医療院_減算_5介護.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_減算_5介護.TabIndex = 4
        Me.radio短期介護医療院_減算_5介護.TabStop = True
        Me.radio短期介護医療院_減算_5介護.Tag = "詳細_短期介護医療院_職員欠員,varchar,50,5.介護職員"
        Me.radio短期介護医療院_減算_5介護.Text = "5.介護職員"
        Me.radio短期介護医療院_減算_5介護.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_減算_4看護
        '
        Me.radio短期介護医療院_減算_4看護.AutoSize = True
        Me.radio短期介護医療院_減算_4看護.Location = New System.Drawing.Point(220, 3)
        Me.radio短期介護医療院_減算_4看護.Name = "radio短期介護医療院_減算_4看護"
        Me.radio短期介護医療院_減算_4看護.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_減算_4看護.TabIndex = 3
        Me.radio短期介護医療院_減算_4看護.TabStop = True
        Me.radio短期介護医療院_減算_4看護.Tag = "詳細_短期介護医療院_職員欠員,varchar,50,4.看護職員"
        Me.radio短期介護医療院_減算_4看護.Text = "4.看護職員"
        Me.radio短期介護医療院_減算_4看護.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_減算_2医師
        '
        Me.radio短期介護医療院_減算_2医師.AutoSize = True
        Me.radio短期介護医療院_減算_2医師.Location = New System.Drawing.Point(70, 3)
        Me.radio短期介護医療院_減算_2医師.Name = "radio短期介護医療院_減算_2医師"
        Me.radio短期介護医療院_減算_2医師.Size = New System.Drawing.Size(55, 16)
        Me.radio短期介護医療院_減算_2医師.TabIndex = 1
        Me.radio短期介護医療院_減算_2医師.TabStop = True
        Me.radio短期介護医療院_減算_2医師.Tag = "詳細_短期介護医療院_職員欠員,varchar,50,2.医師"
        Me.radio短期介護医療院_減算_2医師.Text = "2.医師"
        Me.radio短期介護医療院_減算_2医師.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_減算_1なし
        '
        Me.radio短期介護医療院_減算_1なし.AutoSize = True
        Me.radio短期介護医療院_減算_1なし.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_減算_1なし.Name = "radio短期介護医療院_減算_1なし"
        Me.radio短期介護医療院_減算_1なし.Size = New System.Drawing.Size(50, 16)
        Me.radio短期介護医療院_減算_1なし.TabIndex = 0
        Me.radio短期介護医療院_減算_1なし.TabStop = True
        Me.radio短期介護医療院_減算_1なし.Tag = "詳細_短期介護医療院_職員欠員,varchar,50,1.なし"
        Me.radio短期介護医療院_減算_1なし.Text = "1.なし"
        Me.radio短期介護医療院_減算_1なし.UseVisualStyleBackColor = True
        '
        'Panel325
        '
        Me.Panel325.Controls.Add(Me.radio短期介護医療院_療養環境廊下_2)
        Me.Panel325.Controls.Add(Me.radio短期介護医療院_療養環境廊下_1)
        Me.Panel325.Location = New System.Drawing.Point(167, 95)
        Me.Panel325.Name = "Panel325"
        Me.Panel325.Size = New System.Drawing.Size(297, 20)
        Me.Panel325.TabIndex = 3
        '
        'radio短期介護医療院_療養環境廊下_2
        '
        Me.radio短期介護医療院_療養環境廊下_2.AutoSize = True
        Me.radio短期介護医療院_療養環境廊下_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期介護医療院_療養環境廊下_2.Name = "radio短期介護医療院_療養環境廊下_2"
        Me.radio短期介護医療院_療養環境廊下_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_療養環境廊下_2.TabIndex = 1
        Me.radio短期介護医療院_療養環境廊下_2.TabStop = True
        Me.radio短期介護医療院_療養環境廊下_2.Tag = "詳細_短期介護医療院_療養環境廊下,varchar,50,2.減算型"
        Me.radio短期介護医療院_療養環境廊下_2.Text = "2.減算型"
        Me.radio短期介護医療院_療養環境廊下_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_療養環境廊下_1
        '
        Me.radio短期介護医療院_療養環境廊下_1.AutoSize = True
        Me.radio短期介護医療院_療養環境廊下_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_療養環境廊下_1.Name = "radio短期介護医療院_療養環境廊下_1"
        Me.radio短期介護医療院_療養環境廊下_1.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_療養環境廊下_1.TabIndex = 0
        Me.radio短期介護医療院_療養環境廊下_1.TabStop = True
        Me.radio短期介護医療院_療養環境廊下_1.Tag = "詳細_短期介護医療院_療養環境廊下,varchar,50,1.基準型"
        Me.radio短期介護医療院_療養環境廊下_1.Text = "1.基準型"
        Me.radio短期介護医療院_療養環境廊下_1.UseVisualStyleBackColor = True
        '
        'Label579
        '
        Me.Label579.AutoSize = True
        Me.Label579.Location = New System.Drawing.Point(15, 100)
        Me.Label579.Name = "Label579"
        Me.Label579.Size = New System.Drawing.Size(113, 12)
        Me.Label579.TabIndex = 22
        Me.Label579.Text = "療養環境基準（廊下）"
        '
        'Panel326
        '
        Me.Panel326.Controls.Add(Me.radio短期介護医療院_ユニットケア体制_2)
        Me.Panel326.Controls.Add(Me.radio短期介護医療院_ユニットケア体制_1)
        Me.Panel326.Location = New System.Drawing.Point(167, 75)
        Me.Panel326.Name = "Panel326"
        Me.Panel326.Size = New System.Drawing.Size(297, 20)
        Me.Panel326.TabIndex = 2
        '
        'radio短期介護医療院_ユニットケア体制_2
        '
        Me.radio短期介護医療院_ユニットケア体制_2.AutoSize = True
        Me.radio短期介護医療院_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期介護医療院_ユニットケア体制_2.Name = "radio短期介護医療院_ユニットケア体制_2"
        Me.radio短期介護医療院_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_ユニットケア体制_2.TabIndex = 1
        Me.radio短期介護医療院_ユニットケア体制_2.TabStop = True
        Me.radio短期介護医療院_ユニットケア体制_2.Tag = "詳細_短期介護医療院_ユニットケア体制,varchar,50,2.対応可"
        Me.radio短期介護医療院_ユニットケア体制_2.Text = "2.対応可"
        Me.radio短期介護医療院_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_ユニットケア体制_1
        '
        Me.radio短期介護医療院_ユニットケア体制_1.AutoSize = True
        Me.radio短期介護医療院_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_ユニットケア体制_1.Name = "radio短期介護医療院_ユニットケア体制_1"
        Me.radio短期介護医療院_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio短期介護医療院_ユニットケア体制_1.TabIndex = 0
        Me.radio短期介護医療院_ユニットケア体制_1.TabStop = True
        Me.radio短期介護医療院_ユニットケア体制_1.Tag = "詳細_短期介護医療院_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio短期介護医療院_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio短期介護医療院_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Label580
        '
        Me.Label580.AutoSize = True
        Me.Label580.Location = New System.Drawing.Point(15, 80)
        Me.Label580.Name = "Label580"
        Me.Label580.Size = New System.Drawing.Size(81, 12)
        Me.Label580.TabIndex = 19
        Me.Label580.Text = "ユニットケア体制"
        '
        'Label581
        '
        Me.Label581.AutoSize = True
        Me.Label581.Location = New System.Drawing.Point(15, 260)
        Me.Label581.Name = "Label581"
        Me.Label581.Size = New System.Drawing.Size(129, 12)
        Me.Label581.TabIndex = 17
        Me.Label581.Text = "リハビリテーション提供体制"
        '
        'Panel327
        '
        Me.Panel327.Controls.Add(Me.radio短期介護医療院_特定診療_4)
        Me.Panel327.Controls.Add(Me.radio短期介護医療院_特定診療_3)
        Me.Panel327.Controls.Add(Me.radio短期介護医療院_特定診療_2)
        Me.Panel327.Controls.Add(Me.radio短期介護医療院_特定診療_1)
        Me.Panel327.Location = New System.Drawing.Point(153, 235)
        Me.Panel327.Name = "Panel327"
        Me.Panel327.Size = New System.Drawing.Size(460, 20)
        Me.Panel327.TabIndex = 10
        '
        'radio短期介護医療院_特定診療_4
        '
        Me.radio短期介護医療院_特定診療_4.AutoSize = True
        Me.radio短期介護医療院_特定診療_4.Location = New System.Drawing.Point(409, 3)
        Me.radio短期介護医療院_特定診療_4.Name = "radio短期介護医療院_特定診療_4"
        Me.radio短期介護医療院_特定診療_4.Size = New System.Drawing.Size(50, 16)
        Me.radio短期介護医療院_特定診療_4.TabIndex = 3
        Me.radio短期介護医療院_特定診療_4.TabStop = True
        Me.radio短期介護医療院_特定診療_4.Tag = "詳細_短期介護医療院_特定診療,varchar,50,4.なし"
        Me.radio短期介護医療院_特定診療_4.Text = "4.なし"
        Me.radio短期介護医療院_特定診療_4.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_特定診療_3
        '
        Me.radio短期介護医療院_特定診療_3.AutoSize = True
        Me.radio短期介護医療院_特定診療_3.Location = New System.Drawing.Point(255, 3)
        Me.radio短期介護医療院_特定診療_3.Name = "radio短期介護医療院_特定診療_3"
        Me.radio短期介護医療院_特定診療_3.Size = New System.Drawing.Size(155, 16)
        Me.radio短期介護医療院_特定診療_3.TabIndex = 2
        Me.radio短期介護医療院_特定診療_3.TabStop = True
        Me.radio短期介護医療院_特定診療_3.Tag = "詳細_短期介護医療院_特定診療,varchar,50,3.集団コミュニケーション療法"
        Me.radio短期介護医療院_特定診療_3.Text = "3.集団コミュニケーション療法"
        Me.radio短期介護医療院_特定診療_3.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_特定診療_2
        '
        Me.radio短期介護医療院_特定診療_2.AutoSize = True
        Me.radio短期介護医療院_特定診療_2.Location = New System.Drawing.Point(153, 3)
        Me.radio短期介護医療院_特定診療_2.Name = "radio短期介護医療院_特定診療_2"
        Me.radio短期介護医療院_特定診療_2.Size = New System.Drawing.Size(103, 16)
        Me.radio短期介護医療院_特定診療_2.TabIndex = 1
        Me.radio短期介護医療院_特定診療_2.TabStop = True
        Me.radio短期介護医療院_特定診療_2.Tag = "詳細_短期介護医療院_特定診療,varchar,50,2.薬剤管理指導"
        Me.radio短期介護医療院_特定診療_2.Text = "2.薬剤管理指導"
        Me.radio短期介護医療院_特定診療_2.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_特定診療_1
        '
        Me.radio短期介護医療院_特定診療_1.AutoSize = True
        Me.radio短期介護医療院_特定診療_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_特定診療_1.Name = "radio短期介護医療院_特定診療_1"
        Me.radio短期介護医療院_特定診療_1.Size = New System.Drawing.Size(151, 16)
        Me.radio短期介護医療院_特定診療_1.TabIndex = 0
        Me.radio短期介護医療院_特定診療_1.TabStop = True
        Me.radio短期介護医療院_特定診療_1.Tag = "詳細_短期介護医療院_特定診療,varchar,50,1.重症皮膚潰瘍管理指導"
        Me.radio短期介護医療院_特定診療_1.Text = "1.重症皮膚潰瘍管理指導"
        Me.radio短期介護医療院_特定診療_1.UseVisualStyleBackColor = True
        '
        'Panel329
        '
        Me.Panel329.Controls.Add(Me.RadioButton924)
        Me.Panel329.Controls.Add(Me.RadioButton925)
        Me.Panel329.Location = New System.Drawing.Point(167, 175)
        Me.Panel329.Name = "Panel329"
        Me.Panel329.Size = New System.Drawing.Size(297, 20)
        Me.Panel329.TabIndex = 7
        '
        'RadioButton924
        '
        Me.RadioButton924.AutoSize = True
        Me.RadioButton924.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton924.Name = "RadioButton924"
        Me.RadioButton924.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton924.TabIndex = 1
        Me.RadioButton924.TabStop = True
        Me.RadioButton924.Tag = "詳細_短期介護医療院_療養食加算,varchar,50,2.あり"
        Me.RadioButton924.Text = "2.あり"
        Me.RadioButton924.UseVisualStyleBackColor = True
        '
        'RadioButton925
        '
        Me.RadioButton925.AutoSize = True
        Me.RadioButton925.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton925.Name = "RadioButton925"
        Me.RadioButton925.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton925.TabIndex = 0
        Me.RadioButton925.TabStop = True
        Me.RadioButton925.Tag = "詳細_短期介護医療院_療養食加算,varchar,50,1.なし"
        Me.RadioButton925.Text = "1.なし"
        Me.RadioButton925.UseVisualStyleBackColor = True
        '
        'Panel330
        '
        Me.Panel330.Controls.Add(Me.RadioButton926)
        Me.Panel330.Controls.Add(Me.RadioButton927)
        Me.Panel330.Location = New System.Drawing.Point(167, 155)
        Me.Panel330.Name = "Panel330"
        Me.Panel330.Size = New System.Drawing.Size(297, 20)
        Me.Panel330.TabIndex = 6
        '
        'RadioButton926
        '
        Me.RadioButton926.AutoSize = True
        Me.RadioButton926.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton926.Name = "RadioButton926"
        Me.RadioButton926.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton926.TabIndex = 1
        Me.RadioButton926.TabStop = True
        Me.RadioButton926.Tag = "詳細_短期介護医療院_送迎体制,varchar,50,2.対応可"
        Me.RadioButton926.Text = "2.対応可"
        Me.RadioButton926.UseVisualStyleBackColor = True
        '
        'RadioButton927
        '
        Me.RadioButton927.AutoSize = True
        Me.RadioButton927.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton927.Name = "RadioButton927"
        Me.RadioButton927.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton927.TabIndex = 0
        Me.RadioButton927.TabStop = True
        Me.RadioButton927.Tag = "詳細_短期介護医療院_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton927.Text = "1.対応不可"
        Me.RadioButton927.UseVisualStyleBackColor = True
        '
        'Panel331
        '
        Me.Panel331.Controls.Add(Me.RadioButton929)
        Me.Panel331.Controls.Add(Me.RadioButton930)
        Me.Panel331.Controls.Add(Me.RadioButton928)
        Me.Panel331.Controls.Add(Me.RadioButton931)
        Me.Panel331.Controls.Add(Me.RadioButton932)
        Me.Panel331.Controls.Add(Me.radio短期介護医療院_夜間勤務条件_基準型)
        Me.Panel331.Location = New System.Drawing.Point(167, 15)
        Me.Panel331.Name = "Panel331"
        Me.Panel331.Size = New System.Drawing.Size(444, 20)
        Me.Panel331.TabIndex = 0
        '
        'RadioButton929
        '
        Me.RadioButton929.AutoSize = True
        Me.RadioButton929.Location = New System.Drawing.Point(375, 3)
        Me.RadioButton929.Name = "RadioButton929"
        Me.RadioButton929.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton929.TabIndex = 6
        Me.RadioButton929.Tag = "詳細_短期介護医療院_夜間勤務条件,varchar,25,6.減算型"
        Me.RadioButton929.Text = "6.減算型"
        Me.RadioButton929.UseVisualStyleBackColor = True
        '
        'RadioButton930
        '
        Me.RadioButton930.AutoSize = True
        Me.RadioButton930.Location = New System.Drawing.Point(298, 3)
        Me.RadioButton930.Name = "RadioButton930"
        Me.RadioButton930.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton930.TabIndex = 5
        Me.RadioButton930.Tag = "詳細_短期介護医療院_夜間勤務条件,varchar,25,5.加算型Ⅳ"
        Me.RadioButton930.Text = "5.加算型Ⅳ"
        Me.RadioButton930.UseVisualStyleBackColor = True
        '
        'RadioButton928
        '
        Me.RadioButton928.AutoSize = True
        Me.RadioButton928.Location = New System.Drawing.Point(220, 3)
        Me.RadioButton928.Name = "RadioButton928"
        Me.RadioButton928.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton928.TabIndex = 4
        Me.RadioButton928.Tag = "詳細_短期介護医療院_夜間勤務条件,varchar,25,7.加算型Ⅲ"
        Me.RadioButton928.Text = "7.加算型Ⅲ"
        Me.RadioButton928.UseVisualStyleBackColor = True
        '
        'RadioButton931
        '
        Me.RadioButton931.AutoSize = True
        Me.RadioButton931.Location = New System.Drawing.Point(144, 3)
        Me.RadioButton931.Name = "RadioButton931"
        Me.RadioButton931.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton931.TabIndex = 2
        Me.RadioButton931.Tag = "詳細_短期介護医療院_夜間勤務条件,varchar,25,3.加算型Ⅱ"
        Me.RadioButton931.Text = "3.加算型Ⅱ"
        Me.RadioButton931.UseVisualStyleBackColor = True
        '
        'RadioButton932
        '
        Me.RadioButton932.AutoSize = True
        Me.RadioButton932.Location = New System.Drawing.Point(70, 3)
        Me.RadioButton932.Name = "RadioButton932"
        Me.RadioButton932.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton932.TabIndex = 1
        Me.RadioButton932.Tag = "詳細_短期介護医療院_夜間勤務条件,varchar,25,2.加算型Ⅰ"
        Me.RadioButton932.Text = "2.加算型Ⅰ"
        Me.RadioButton932.UseVisualStyleBackColor = True
        '
        'radio短期介護医療院_夜間勤務条件_基準型
        '
        Me.radio短期介護医療院_夜間勤務条件_基準型.AutoSize = True
        Me.radio短期介護医療院_夜間勤務条件_基準型.Checked = True
        Me.radio短期介護医療院_夜間勤務条件_基準型.Location = New System.Drawing.Point(3, 3)
        Me.radio短期介護医療院_夜間勤務条件_基準型.Name = "radio短期介護医療院_夜間勤務条件_基準型"
        Me.radio短期介護医療院_夜間勤務条件_基準型.Size = New System.Drawing.Size(67, 16)
        Me.radio短期介護医療院_夜間勤務条件_基準型.TabIndex = 0
        Me.radio短期介護医療院_夜間勤務条件_基準型.TabStop = True
        Me.radio短期介護医療院_夜間勤務条件_基準型.Tag = "詳細_短期介護医療院_夜間勤務条件,varchar,25,1.基準型"
        Me.radio短期介護医療院_夜間勤務条件_基準型.Text = "1.基準型"
        Me.radio短期介護医療院_夜間勤務条件_基準型.UseVisualStyleBackColor = True
        '
        'Label582
        '
        Me.Label582.AutoSize = True
        Me.Label582.Location = New System.Drawing.Point(15, 240)
        Me.Label582.Name = "Label582"
        Me.Label582.Size = New System.Drawing.Size(89, 12)
        Me.Label582.TabIndex = 8
        Me.Label582.Text = "特別診療費項目"
        '
        'Label584
        '
        Me.Label584.AutoSize = True
        Me.Label584.Location = New System.Drawing.Point(15, 180)
        Me.Label584.Name = "Label584"
        Me.Label584.Size = New System.Drawing.Size(65, 12)
        Me.Label584.TabIndex = 5
        Me.Label584.Text = "療養食加算"
        '
        'Label585
        '
        Me.Label585.AutoSize = True
        Me.Label585.Location = New System.Drawing.Point(15, 160)
        Me.Label585.Name = "Label585"
        Me.Label585.Size = New System.Drawing.Size(53, 12)
        Me.Label585.TabIndex = 4
        Me.Label585.Text = "送迎体制"
        '
        'Label586
        '
        Me.Label586.AutoSize = True
        Me.Label586.Location = New System.Drawing.Point(15, 40)
        Me.Label586.Name = "Label586"
        Me.Label586.Size = New System.Drawing.Size(148, 12)
        Me.Label586.TabIndex = 2
        Me.Label586.Text = "職員の欠員による減算の状況"
        '
        'Label587
        '
        Me.Label587.AutoSize = True
        Me.Label587.Location = New System.Drawing.Point(15, 20)
        Me.Label587.Name = "Label587"
        Me.Label587.Size = New System.Drawing.Size(101, 12)
        Me.Label587.TabIndex = 1
        Me.Label587.Text = "夜間勤務条件基準"
        '
        'grp27_短期特定施設
        '
        Me.grp27_短期特定施設.Controls.Add(Me.GroupBox64)
        Me.grp27_短期特定施設.Controls.Add(Me.GroupBox68)
        Me.grp27_短期特定施設.Controls.Add(Me.GroupBox72)
        Me.grp27_短期特定施設.Location = New System.Drawing.Point(3, 9782)
        Me.grp27_短期特定施設.Name = "grp27_短期特定施設"
        Me.grp27_短期特定施設.Size = New System.Drawing.Size(915, 225)
        Me.grp27_短期特定施設.TabIndex = 125
        Me.grp27_短期特定施設.TabStop = False
        Me.grp27_短期特定施設.Text = "27.特定施設（短期利用型）"
        '
        'GroupBox64
        '
        Me.GroupBox64.Controls.Add(Me.RadioButton590)
        Me.GroupBox64.Controls.Add(Me.RadioButton589)
        Me.GroupBox64.Controls.Add(Me.RadioButton566)
        Me.GroupBox64.Controls.Add(Me.RadioButton567)
        Me.GroupBox64.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(224, 101)
        Me.GroupBox64.TabIndex = 41
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "施設等の区分"
        '
        'RadioButton590
        '
        Me.RadioButton590.AutoSize = True
        Me.RadioButton590.Location = New System.Drawing.Point(15, 77)
        Me.RadioButton590.Name = "RadioButton590"
        Me.RadioButton590.Size = New System.Drawing.Size(157, 16)
        Me.RadioButton590.TabIndex = 6
        Me.RadioButton590.TabStop = True
        Me.RadioButton590.Tag = "詳細_短期特定施設_施設区分,varchar,50,6.軽費老人ホーム（混合型）"
        Me.RadioButton590.Text = "6.軽費老人ホーム（混合型）"
        Me.RadioButton590.UseVisualStyleBackColor = True
        '
        'RadioButton589
        '
        Me.RadioButton589.AutoSize = True
        Me.RadioButton589.Location = New System.Drawing.Point(15, 57)
        Me.RadioButton589.Name = "RadioButton589"
        Me.RadioButton589.Size = New System.Drawing.Size(157, 16)
        Me.RadioButton589.TabIndex = 5
        Me.RadioButton589.TabStop = True
        Me.RadioButton589.Tag = "詳細_短期特定施設_施設区分,varchar,50,5.有料老人ホーム（混合型）"
        Me.RadioButton589.Text = "5.有料老人ホーム（混合型）"
        Me.RadioButton589.UseVisualStyleBackColor = True
        '
        'RadioButton566
        '
        Me.RadioButton566.AutoSize = True
        Me.RadioButton566.Location = New System.Drawing.Point(15, 17)
        Me.RadioButton566.Name = "RadioButton566"
        Me.RadioButton566.Size = New System.Drawing.Size(181, 16)
        Me.RadioButton566.TabIndex = 4
        Me.RadioButton566.TabStop = True
        Me.RadioButton566.Tag = "詳細_短期特定施設_施設区分,varchar,50,1.有料老人ホーム（介護専用型）"
        Me.RadioButton566.Text = "1.有料老人ホーム（介護専用型）"
        Me.RadioButton566.UseVisualStyleBackColor = True
        '
        'RadioButton567
        '
        Me.RadioButton567.AutoSize = True
        Me.RadioButton567.Location = New System.Drawing.Point(15, 37)
        Me.RadioButton567.Name = "RadioButton567"
        Me.RadioButton567.Size = New System.Drawing.Size(181, 16)
        Me.RadioButton567.TabIndex = 0
        Me.RadioButton567.TabStop = True
        Me.RadioButton567.Tag = "詳細_短期特定施設_施設区分,varchar,50,2.軽費老人ホーム（介護専用型）"
        Me.RadioButton567.Text = "2.軽費老人ホーム（介護専用型）"
        Me.RadioButton567.UseVisualStyleBackColor = True
        '
        'GroupBox68
        '
        Me.GroupBox68.Controls.Add(Me.Label359)
        Me.GroupBox68.Controls.Add(Me.Label360)
        Me.GroupBox68.Controls.Add(Me.TextBox27)
        Me.GroupBox68.Controls.Add(Me.Label361)
        Me.GroupBox68.Controls.Add(Me.ComboBox17)
        Me.GroupBox68.Controls.Add(Me.Label362)
        Me.GroupBox68.Location = New System.Drawing.Point(5, 130)
        Me.GroupBox68.Name = "GroupBox68"
        Me.GroupBox68.Size = New System.Drawing.Size(253, 79)
        Me.GroupBox68.TabIndex = 24
        Me.GroupBox68.TabStop = False
        Me.GroupBox68.Text = "割引率・適用条件"
        '
        'Label359
        '
        Me.Label359.AutoSize = True
        Me.Label359.Location = New System.Drawing.Point(20, 55)
        Me.Label359.Name = "Label359"
        Me.Label359.Size = New System.Drawing.Size(50, 12)
        Me.Label359.TabIndex = 17
        Me.Label359.Text = "（コメント）"
        '
        'Label360
        '
        Me.Label360.AutoSize = True
        Me.Label360.Location = New System.Drawing.Point(111, 20)
        Me.Label360.Name = "Label360"
        Me.Label360.Size = New System.Drawing.Size(11, 12)
        Me.Label360.TabIndex = 16
        Me.Label360.Text = "%"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(75, 15)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(33, 19)
        Me.TextBox27.TabIndex = 15
        Me.TextBox27.Tag = "種類27_割引_短期特定施設,varchar,10"
        Me.TextBox27.Text = "12.34"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label361
        '
        Me.Label361.AutoSize = True
        Me.Label361.Location = New System.Drawing.Point(16, 20)
        Me.Label361.Name = "Label361"
        Me.Label361.Size = New System.Drawing.Size(41, 12)
        Me.Label361.TabIndex = 13
        Me.Label361.Text = "割引率"
        '
        'ComboBox17
        '
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox17.TabIndex = 12
        Me.ComboBox17.Tag = "種類27_コメント_短期特定施設,varchar,100"
        Me.ComboBox17.Text = "1.なし"
        '
        'Label362
        '
        Me.Label362.AutoSize = True
        Me.Label362.Location = New System.Drawing.Point(16, 40)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(53, 12)
        Me.Label362.TabIndex = 11
        Me.Label362.Text = "適用条件"
        '
        'GroupBox72
        '
        Me.GroupBox72.Controls.Add(Me.Panel438)
        Me.GroupBox72.Controls.Add(Me.Label690)
        Me.GroupBox72.Controls.Add(Me.Panel379)
        Me.GroupBox72.Controls.Add(Me.Label634)
        Me.GroupBox72.Controls.Add(Me.Panel271)
        Me.GroupBox72.Controls.Add(Me.Label420)
        Me.GroupBox72.Controls.Add(Me.Panel229)
        Me.GroupBox72.Controls.Add(Me.Label363)
        Me.GroupBox72.Controls.Add(Me.Panel234)
        Me.GroupBox72.Controls.Add(Me.Label368)
        Me.GroupBox72.Controls.Add(Me.Panel235)
        Me.GroupBox72.Controls.Add(Me.Label369)
        Me.GroupBox72.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Size = New System.Drawing.Size(634, 177)
        Me.GroupBox72.TabIndex = 21
        Me.GroupBox72.TabStop = False
        Me.GroupBox72.Text = "その他該当する体制等"
        '
        'Panel438
        '
        Me.Panel438.Controls.Add(Me.RadioButton1103)
        Me.Panel438.Controls.Add(Me.RadioButton1104)
        Me.Panel438.Controls.Add(Me.RadioButton1105)
        Me.Panel438.Location = New System.Drawing.Point(179, 120)
        Me.Panel438.Name = "Panel438"
        Me.Panel438.Size = New System.Drawing.Size(297, 20)
        Me.Panel438.TabIndex = 180
        '
        'RadioButton1103
        '
        Me.RadioButton1103.AutoSize = True
        Me.RadioButton1103.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1103.Name = "RadioButton1103"
        Me.RadioButton1103.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1103.TabIndex = 10
        Me.RadioButton1103.TabStop = True
        Me.RadioButton1103.Tag = "詳細_短期特定施設_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1103.Text = "2.加算Ⅰ"
        Me.RadioButton1103.UseVisualStyleBackColor = True
        '
        'RadioButton1104
        '
        Me.RadioButton1104.AutoSize = True
        Me.RadioButton1104.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1104.Name = "RadioButton1104"
        Me.RadioButton1104.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1104.TabIndex = 11
        Me.RadioButton1104.TabStop = True
        Me.RadioButton1104.Tag = "詳細_短期特定施設_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1104.Text = "3.加算Ⅱ"
        Me.RadioButton1104.UseVisualStyleBackColor = True
        '
        'RadioButton1105
        '
        Me.RadioButton1105.AutoSize = True
        Me.RadioButton1105.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1105.Name = "RadioButton1105"
        Me.RadioButton1105.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1105.TabIndex = 5
        Me.RadioButton1105.TabStop = True
        Me.RadioButton1105.Tag = "詳細_短期特定施設_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1105.Text = "1.なし"
        Me.RadioButton1105.UseVisualStyleBackColor = True
        '
        'Label690
        '
        Me.Label690.AutoSize = True
        Me.Label690.Location = New System.Drawing.Point(16, 120)
        Me.Label690.Name = "Label690"
        Me.Label690.Size = New System.Drawing.Size(161, 24)
        Me.Label690.TabIndex = 179
        Me.Label690.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel379
        '
        Me.Panel379.Controls.Add(Me.RadioButton1001)
        Me.Panel379.Controls.Add(Me.RadioButton1002)
        Me.Panel379.Location = New System.Drawing.Point(179, 55)
        Me.Panel379.Name = "Panel379"
        Me.Panel379.Size = New System.Drawing.Size(297, 20)
        Me.Panel379.TabIndex = 101
        '
        'RadioButton1001
        '
        Me.RadioButton1001.AutoSize = True
        Me.RadioButton1001.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1001.Name = "RadioButton1001"
        Me.RadioButton1001.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1001.TabIndex = 1
        Me.RadioButton1001.TabStop = True
        Me.RadioButton1001.Tag = "詳細_短期特定施設_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton1001.Text = "2.あり"
        Me.RadioButton1001.UseVisualStyleBackColor = True
        '
        'RadioButton1002
        '
        Me.RadioButton1002.AutoSize = True
        Me.RadioButton1002.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1002.Name = "RadioButton1002"
        Me.RadioButton1002.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1002.TabIndex = 0
        Me.RadioButton1002.TabStop = True
        Me.RadioButton1002.Tag = "詳細_短期特定施設_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton1002.Text = "1.なし"
        Me.RadioButton1002.UseVisualStyleBackColor = True
        '
        'Label634
        '
        Me.Label634.AutoSize = True
        Me.Label634.Location = New System.Drawing.Point(16, 60)
        Me.Label634.Name = "Label634"
        Me.Label634.Size = New System.Drawing.Size(161, 12)
        Me.Label634.TabIndex = 100
        Me.Label634.Text = "若年性認知症入居者受入加算"
        '
        'Panel271
        '
        Me.Panel271.Controls.Add(Me.RadioButton695)
        Me.Panel271.Controls.Add(Me.RadioButton699)
        Me.Panel271.Controls.Add(Me.RadioButton700)
        Me.Panel271.Controls.Add(Me.RadioButton701)
        Me.Panel271.Controls.Add(Me.RadioButton702)
        Me.Panel271.Location = New System.Drawing.Point(179, 75)
        Me.Panel271.Name = "Panel271"
        Me.Panel271.Size = New System.Drawing.Size(444, 20)
        Me.Panel271.TabIndex = 99
        '
        'RadioButton695
        '
        Me.RadioButton695.AutoSize = True
        Me.RadioButton695.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton695.Name = "RadioButton695"
        Me.RadioButton695.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton695.TabIndex = 9
        Me.RadioButton695.TabStop = True
        Me.RadioButton695.Tag = "詳細_短期特定施設_サービス提供体制強化加算,varchar,10,2.加算Ⅰイ"
        Me.RadioButton695.Text = "2.加算Ⅰイ"
        Me.RadioButton695.UseVisualStyleBackColor = True
        '
        'RadioButton699
        '
        Me.RadioButton699.AutoSize = True
        Me.RadioButton699.Location = New System.Drawing.Point(363, 3)
        Me.RadioButton699.Name = "RadioButton699"
        Me.RadioButton699.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton699.TabIndex = 8
        Me.RadioButton699.TabStop = True
        Me.RadioButton699.Tag = "詳細_短期特定施設_サービス提供体制強化加算,varchar,10,5.加算Ⅲ"
        Me.RadioButton699.Text = "5.加算Ⅲ"
        Me.RadioButton699.UseVisualStyleBackColor = True
        '
        'RadioButton700
        '
        Me.RadioButton700.AutoSize = True
        Me.RadioButton700.Location = New System.Drawing.Point(274, 3)
        Me.RadioButton700.Name = "RadioButton700"
        Me.RadioButton700.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton700.TabIndex = 7
        Me.RadioButton700.TabStop = True
        Me.RadioButton700.Tag = "詳細_短期特定施設_サービス提供体制強化加算,varchar,10,4.加算Ⅱ"
        Me.RadioButton700.Text = "4.加算Ⅱ"
        Me.RadioButton700.UseVisualStyleBackColor = True
        '
        'RadioButton701
        '
        Me.RadioButton701.AutoSize = True
        Me.RadioButton701.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton701.Name = "RadioButton701"
        Me.RadioButton701.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton701.TabIndex = 6
        Me.RadioButton701.TabStop = True
        Me.RadioButton701.Tag = "詳細_短期特定施設_サービス提供体制強化加算,varchar,10,3.加算Ⅰロ"
        Me.RadioButton701.Text = "3.加算Ⅰロ"
        Me.RadioButton701.UseVisualStyleBackColor = True
        '
        'RadioButton702
        '
        Me.RadioButton702.AutoSize = True
        Me.RadioButton702.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton702.Name = "RadioButton702"
        Me.RadioButton702.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton702.TabIndex = 5
        Me.RadioButton702.TabStop = True
        Me.RadioButton702.Tag = "詳細_短期特定施設_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton702.Text = "1.なし"
        Me.RadioButton702.UseVisualStyleBackColor = True
        '
        'Label420
        '
        Me.Label420.AutoSize = True
        Me.Label420.Location = New System.Drawing.Point(16, 80)
        Me.Label420.Name = "Label420"
        Me.Label420.Size = New System.Drawing.Size(138, 12)
        Me.Label420.TabIndex = 98
        Me.Label420.Text = "サービス提供体制強化加算"
        '
        'Panel229
        '
        Me.Panel229.Controls.Add(Me.RadioButton860)
        Me.Panel229.Controls.Add(Me.RadioButton703)
        Me.Panel229.Controls.Add(Me.RadioButton568)
        Me.Panel229.Controls.Add(Me.RadioButton569)
        Me.Panel229.Controls.Add(Me.RadioButton570)
        Me.Panel229.Controls.Add(Me.RadioButton571)
        Me.Panel229.Location = New System.Drawing.Point(179, 95)
        Me.Panel229.Name = "Panel229"
        Me.Panel229.Size = New System.Drawing.Size(445, 20)
        Me.Panel229.TabIndex = 95
        '
        'RadioButton860
        '
        Me.RadioButton860.AutoSize = True
        Me.RadioButton860.Location = New System.Drawing.Point(60, 3)
        Me.RadioButton860.Name = "RadioButton860"
        Me.RadioButton860.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton860.TabIndex = 10
        Me.RadioButton860.TabStop = True
        Me.RadioButton860.Tag = "詳細_短期特定施設_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton860.Text = "6.加算Ⅰ"
        Me.RadioButton860.UseVisualStyleBackColor = True
        '
        'RadioButton703
        '
        Me.RadioButton703.AutoSize = True
        Me.RadioButton703.Location = New System.Drawing.Point(133, 3)
        Me.RadioButton703.Name = "RadioButton703"
        Me.RadioButton703.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton703.TabIndex = 9
        Me.RadioButton703.TabStop = True
        Me.RadioButton703.Tag = "詳細_短期特定施設_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton703.Text = "5.加算Ⅱ"
        Me.RadioButton703.UseVisualStyleBackColor = True
        '
        'RadioButton568
        '
        Me.RadioButton568.AutoSize = True
        Me.RadioButton568.Location = New System.Drawing.Point(364, 3)
        Me.RadioButton568.Name = "RadioButton568"
        Me.RadioButton568.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton568.TabIndex = 8
        Me.RadioButton568.TabStop = True
        Me.RadioButton568.Tag = "詳細_短期特定施設_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton568.Text = "4.加算Ⅴ"
        Me.RadioButton568.UseVisualStyleBackColor = True
        '
        'RadioButton569
        '
        Me.RadioButton569.AutoSize = True
        Me.RadioButton569.Location = New System.Drawing.Point(287, 3)
        Me.RadioButton569.Name = "RadioButton569"
        Me.RadioButton569.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton569.TabIndex = 7
        Me.RadioButton569.TabStop = True
        Me.RadioButton569.Tag = "詳細_短期特定施設_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton569.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton569.UseVisualStyleBackColor = True
        '
        'RadioButton570
        '
        Me.RadioButton570.AutoSize = True
        Me.RadioButton570.Location = New System.Drawing.Point(210, 3)
        Me.RadioButton570.Name = "RadioButton570"
        Me.RadioButton570.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton570.TabIndex = 6
        Me.RadioButton570.TabStop = True
        Me.RadioButton570.Tag = "詳細_短期特定施設_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton570.Text = "2.加算Ⅲ"
        Me.RadioButton570.UseVisualStyleBackColor = True
        '
        'RadioButton571
        '
        Me.RadioButton571.AutoSize = True
        Me.RadioButton571.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton571.Name = "RadioButton571"
        Me.RadioButton571.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton571.TabIndex = 5
        Me.RadioButton571.TabStop = True
        Me.RadioButton571.Tag = "詳細_短期特定施設_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton571.Text = "1.なし"
        Me.RadioButton571.UseVisualStyleBackColor = True
        '
        'Label363
        '
        Me.Label363.AutoSize = True
        Me.Label363.Location = New System.Drawing.Point(16, 100)
        Me.Label363.Name = "Label363"
        Me.Label363.Size = New System.Drawing.Size(125, 12)
        Me.Label363.TabIndex = 94
        Me.Label363.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel234
        '
        Me.Panel234.Controls.Add(Me.RadioButton591)
        Me.Panel234.Controls.Add(Me.RadioButton583)
        Me.Panel234.Controls.Add(Me.RadioButton584)
        Me.Panel234.Location = New System.Drawing.Point(179, 15)
        Me.Panel234.Name = "Panel234"
        Me.Panel234.Size = New System.Drawing.Size(297, 20)
        Me.Panel234.TabIndex = 52
        '
        'RadioButton591
        '
        Me.RadioButton591.AutoSize = True
        Me.RadioButton591.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton591.Name = "RadioButton591"
        Me.RadioButton591.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton591.TabIndex = 2
        Me.RadioButton591.TabStop = True
        Me.RadioButton591.Tag = "詳細_短期特定施設_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton591.Text = "3.介護職員"
        Me.RadioButton591.UseVisualStyleBackColor = True
        '
        'RadioButton583
        '
        Me.RadioButton583.AutoSize = True
        Me.RadioButton583.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton583.Name = "RadioButton583"
        Me.RadioButton583.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton583.TabIndex = 1
        Me.RadioButton583.TabStop = True
        Me.RadioButton583.Tag = "詳細_短期特定施設_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton583.Text = "2.看護職員"
        Me.RadioButton583.UseVisualStyleBackColor = True
        '
        'RadioButton584
        '
        Me.RadioButton584.AutoSize = True
        Me.RadioButton584.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton584.Name = "RadioButton584"
        Me.RadioButton584.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton584.TabIndex = 0
        Me.RadioButton584.Tag = "詳細_短期特定施設_職員欠員,varchar,50,1.なし"
        Me.RadioButton584.Text = "1.なし"
        Me.RadioButton584.UseVisualStyleBackColor = True
        '
        'Label368
        '
        Me.Label368.AutoSize = True
    End Sub


End Class
