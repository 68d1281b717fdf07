Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart24()
        '
        'RadioButton37
        '
        Me.RadioButton37.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton37.TabIndex = 6
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Tag = "詳細_介護予防短期医療_リハビリ体制,varchar,50,6.その他"
        Me.RadioButton37.Text = "6.その他"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton38.TabIndex = 3
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Tag = "詳細_介護予防短期医療_リハビリ体制,varchar,50,4.言語聴覚療法"
        Me.RadioButton38.Text = "4.言語聴覚療法"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton39.TabIndex = 2
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Tag = "詳細_介護予防短期医療_リハビリ体制,varchar,50,3.作業療法"
        Me.RadioButton39.Text = "3.作業療法"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton40.TabIndex = 1
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Tag = "詳細_介護予防短期医療_リハビリ体制,varchar,50,2.理学療法Ⅱ"
        Me.RadioButton40.Text = "2.理学療法Ⅱ"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_a正看)
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_c届無)
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_b届有)
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_4介護)
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_3看護)
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_2医師)
        Me.Panel7.Controls.Add(Me.radio介護予防短期医療_減算_1なし)
        Me.Panel7.Location = New System.Drawing.Point(175, 35)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(444, 38)
        Me.Panel7.TabIndex = 49
        '
        'radio介護予防短期医療_減算_a正看
        '
        Me.radio介護予防短期医療_減算_a正看.AutoSize = True
        Me.radio介護予防短期医療_減算_a正看.Location = New System.Drawing.Point(320, 3)
        Me.radio介護予防短期医療_減算_a正看.Name = "radio介護予防短期医療_減算_a正看"
        Me.radio介護予防短期医療_減算_a正看.Size = New System.Drawing.Size(121, 16)
        Me.radio介護予防短期医療_減算_a正看.TabIndex = 8
        Me.radio介護予防短期医療_減算_a正看.TabStop = True
        Me.radio介護予防短期医療_減算_a正看.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,a.正看比率20%未満"
        Me.radio介護予防短期医療_減算_a正看.Text = "a.正看比率20%未満"
        Me.radio介護予防短期医療_減算_a正看.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_減算_c届無
        '
        Me.radio介護予防短期医療_減算_c届無.AutoSize = True
        Me.radio介護予防短期医療_減算_c届無.Location = New System.Drawing.Point(203, 19)
        Me.radio介護予防短期医療_減算_c届無.Name = "radio介護予防短期医療_減算_c届無"
        Me.radio介護予防短期医療_減算_c届無.Size = New System.Drawing.Size(188, 16)
        Me.radio介護予防短期医療_減算_c届無.TabIndex = 7
        Me.radio介護予防短期医療_減算_c届無.TabStop = True
        Me.radio介護予防短期医療_減算_c届無.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,c.僻地計画届出なし医師60%未満"
        Me.radio介護予防短期医療_減算_c届無.Text = "c.僻地計画届出なし医師60%未満"
        Me.radio介護予防短期医療_減算_c届無.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_減算_b届有
        '
        Me.radio介護予防短期医療_減算_b届有.AutoSize = True
        Me.radio介護予防短期医療_減算_b届有.Location = New System.Drawing.Point(3, 19)
        Me.radio介護予防短期医療_減算_b届有.Name = "radio介護予防短期医療_減算_b届有"
        Me.radio介護予防短期医療_減算_b届有.Size = New System.Drawing.Size(187, 16)
        Me.radio介護予防短期医療_減算_b届有.TabIndex = 6
        Me.radio介護予防短期医療_減算_b届有.TabStop = True
        Me.radio介護予防短期医療_減算_b届有.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,b.僻地計画届出あり医師60%未満"
        Me.radio介護予防短期医療_減算_b届有.Text = "b.僻地計画届出あり医師60%未満"
        Me.radio介護予防短期医療_減算_b届有.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_減算_4介護
        '
        Me.radio介護予防短期医療_減算_4介護.AutoSize = True
        Me.radio介護予防短期医療_減算_4介護.Location = New System.Drawing.Point(235, 3)
        Me.radio介護予防短期医療_減算_4介護.Name = "radio介護予防短期医療_減算_4介護"
        Me.radio介護予防短期医療_減算_4介護.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期医療_減算_4介護.TabIndex = 3
        Me.radio介護予防短期医療_減算_4介護.TabStop = True
        Me.radio介護予防短期医療_減算_4介護.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,4.介護職員"
        Me.radio介護予防短期医療_減算_4介護.Text = "4.介護職員"
        Me.radio介護予防短期医療_減算_4介護.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_減算_3看護
        '
        Me.radio介護予防短期医療_減算_3看護.AutoSize = True
        Me.radio介護予防短期医療_減算_3看護.Location = New System.Drawing.Point(144, 3)
        Me.radio介護予防短期医療_減算_3看護.Name = "radio介護予防短期医療_減算_3看護"
        Me.radio介護予防短期医療_減算_3看護.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期医療_減算_3看護.TabIndex = 2
        Me.radio介護予防短期医療_減算_3看護.TabStop = True
        Me.radio介護予防短期医療_減算_3看護.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,3.看護職員"
        Me.radio介護予防短期医療_減算_3看護.Text = "3.看護職員"
        Me.radio介護予防短期医療_減算_3看護.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_減算_2医師
        '
        Me.radio介護予防短期医療_減算_2医師.AutoSize = True
        Me.radio介護予防短期医療_減算_2医師.Location = New System.Drawing.Point(70, 3)
        Me.radio介護予防短期医療_減算_2医師.Name = "radio介護予防短期医療_減算_2医師"
        Me.radio介護予防短期医療_減算_2医師.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_減算_2医師.TabIndex = 1
        Me.radio介護予防短期医療_減算_2医師.TabStop = True
        Me.radio介護予防短期医療_減算_2医師.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,2.医師"
        Me.radio介護予防短期医療_減算_2医師.Text = "2.医師"
        Me.radio介護予防短期医療_減算_2医師.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_減算_1なし
        '
        Me.radio介護予防短期医療_減算_1なし.AutoSize = True
        Me.radio介護予防短期医療_減算_1なし.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_減算_1なし.Name = "radio介護予防短期医療_減算_1なし"
        Me.radio介護予防短期医療_減算_1なし.Size = New System.Drawing.Size(50, 16)
        Me.radio介護予防短期医療_減算_1なし.TabIndex = 0
        Me.radio介護予防短期医療_減算_1なし.TabStop = True
        Me.radio介護予防短期医療_減算_1なし.Tag = "詳細_介護予防短期医療_職員欠員,varchar,50,1.なし"
        Me.radio介護予防短期医療_減算_1なし.Text = "1.なし"
        Me.radio介護予防短期医療_減算_1なし.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.radio介護予防短期医療_療養環境_3)
        Me.Panel8.Controls.Add(Me.radio介護予防短期医療_療養環境_2)
        Me.Panel8.Controls.Add(Me.radio介護予防短期医療_療養環境_1)
        Me.Panel8.Location = New System.Drawing.Point(175, 95)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(444, 20)
        Me.Panel8.TabIndex = 23
        '
        'radio介護予防短期医療_療養環境_3
        '
        Me.radio介護予防短期医療_療養環境_3.AutoSize = True
        Me.radio介護予防短期医療_療養環境_3.Location = New System.Drawing.Point(187, 3)
        Me.radio介護予防短期医療_療養環境_3.Name = "radio介護予防短期医療_療養環境_3"
        Me.radio介護予防短期医療_療養環境_3.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期医療_療養環境_3.TabIndex = 3
        Me.radio介護予防短期医療_療養環境_3.TabStop = True
        Me.radio介護予防短期医療_療養環境_3.Tag = "詳細_介護予防短期医療_療養環境,varchar,50,3.減算型Ⅱ"
        Me.radio介護予防短期医療_療養環境_3.Text = "3.減算型Ⅱ"
        Me.radio介護予防短期医療_療養環境_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_療養環境_2
        '
        Me.radio介護予防短期医療_療養環境_2.AutoSize = True
        Me.radio介護予防短期医療_療養環境_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期医療_療養環境_2.Name = "radio介護予防短期医療_療養環境_2"
        Me.radio介護予防短期医療_療養環境_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_療養環境_2.TabIndex = 1
        Me.radio介護予防短期医療_療養環境_2.TabStop = True
        Me.radio介護予防短期医療_療養環境_2.Tag = "詳細_介護予防短期医療_療養環境,varchar,50,2.減算型"
        Me.radio介護予防短期医療_療養環境_2.Text = "2.減算型"
        Me.radio介護予防短期医療_療養環境_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_療養環境_1
        '
        Me.radio介護予防短期医療_療養環境_1.AutoSize = True
        Me.radio介護予防短期医療_療養環境_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_療養環境_1.Name = "radio介護予防短期医療_療養環境_1"
        Me.radio介護予防短期医療_療養環境_1.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_療養環境_1.TabIndex = 0
        Me.radio介護予防短期医療_療養環境_1.TabStop = True
        Me.radio介護予防短期医療_療養環境_1.Tag = "詳細_介護予防短期医療_療養環境,varchar,50,1.基準型"
        Me.radio介護予防短期医療_療養環境_1.Text = "1.基準型"
        Me.radio介護予防短期医療_療養環境_1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 12)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "療養環境基準"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.radio介護予防短期医療_ユニットケア体制_2)
        Me.Panel9.Controls.Add(Me.radio介護予防短期医療_ユニットケア体制_1)
        Me.Panel9.Location = New System.Drawing.Point(175, 75)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(297, 20)
        Me.Panel9.TabIndex = 20
        '
        'radio介護予防短期医療_ユニットケア体制_2
        '
        Me.radio介護予防短期医療_ユニットケア体制_2.AutoSize = True
        Me.radio介護予防短期医療_ユニットケア体制_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期医療_ユニットケア体制_2.Name = "radio介護予防短期医療_ユニットケア体制_2"
        Me.radio介護予防短期医療_ユニットケア体制_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_ユニットケア体制_2.TabIndex = 1
        Me.radio介護予防短期医療_ユニットケア体制_2.TabStop = True
        Me.radio介護予防短期医療_ユニットケア体制_2.Tag = "詳細_介護予防短期医療_ユニットケア体制,varchar,50,2.対応可"
        Me.radio介護予防短期医療_ユニットケア体制_2.Text = "2.対応可"
        Me.radio介護予防短期医療_ユニットケア体制_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_ユニットケア体制_1
        '
        Me.radio介護予防短期医療_ユニットケア体制_1.AutoSize = True
        Me.radio介護予防短期医療_ユニットケア体制_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_ユニットケア体制_1.Name = "radio介護予防短期医療_ユニットケア体制_1"
        Me.radio介護予防短期医療_ユニットケア体制_1.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期医療_ユニットケア体制_1.TabIndex = 0
        Me.radio介護予防短期医療_ユニットケア体制_1.TabStop = True
        Me.radio介護予防短期医療_ユニットケア体制_1.Tag = "詳細_介護予防短期医療_ユニットケア体制,varchar,50,1.対応不可"
        Me.radio介護予防短期医療_ユニットケア体制_1.Text = "1.対応不可"
        Me.radio介護予防短期医療_ユニットケア体制_1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 12)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "ユニットケア体制"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 260)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(129, 12)
        Me.Label32.TabIndex = 17
        Me.Label32.Text = "リハビリテーション提供体制"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.RadioButton59)
        Me.Panel10.Controls.Add(Me.RadioButton55)
        Me.Panel10.Controls.Add(Me.RadioButton56)
        Me.Panel10.Location = New System.Drawing.Point(175, 235)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(382, 20)
        Me.Panel10.TabIndex = 16
        '
        'RadioButton59
        '
        Me.RadioButton59.AutoSize = True
        Me.RadioButton59.Location = New System.Drawing.Point(328, 3)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton59.TabIndex = 2
        Me.RadioButton59.TabStop = True
        Me.RadioButton59.Tag = "詳細_介護予防短期医療_特定診療費項目,varchar,50,3.なし"
        Me.RadioButton59.Text = "3.なし"
        Me.RadioButton59.UseVisualStyleBackColor = True
        '
        'RadioButton55
        '
        Me.RadioButton55.AutoSize = True
        Me.RadioButton55.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.Size = New System.Drawing.Size(103, 16)
        Me.RadioButton55.TabIndex = 1
        Me.RadioButton55.TabStop = True
        Me.RadioButton55.Tag = "詳細_介護予防短期医療_特定診療費項目,varchar,50,2.薬剤管理指導"
        Me.RadioButton55.Text = "2.薬剤管理指導"
        Me.RadioButton55.UseVisualStyleBackColor = True
        '
        'RadioButton56
        '
        Me.RadioButton56.AutoSize = True
        Me.RadioButton56.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.Size = New System.Drawing.Size(109, 16)
        Me.RadioButton56.TabIndex = 0
        Me.RadioButton56.TabStop = True
        Me.RadioButton56.Tag = "詳細_介護予防短期医療_特定診療費項目,varchar,50,1.重症...指導管理"
        Me.RadioButton56.Text = "1.重症...管理指導"
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.radio介護予防短期医療_医師の配置_2)
        Me.Panel11.Controls.Add(Me.radio介護予防短期医療_医師の配置_1)
        Me.Panel11.Location = New System.Drawing.Point(175, 115)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(297, 20)
        Me.Panel11.TabIndex = 15
        '
        'radio介護予防短期医療_医師の配置_2
        '
        Me.radio介護予防短期医療_医師の配置_2.AutoSize = True
        Me.radio介護予防短期医療_医師の配置_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期医療_医師の配置_2.Name = "radio介護予防短期医療_医師の配置_2"
        Me.radio介護予防短期医療_医師の配置_2.Size = New System.Drawing.Size(145, 16)
        Me.radio介護予防短期医療_医師の配置_2.TabIndex = 1
        Me.radio介護予防短期医療_医師の配置_2.TabStop = True
        Me.radio介護予防短期医療_医師の配置_2.Tag = "詳細_介護予防短期医療_医師の配置,varchar,50,2.医療法施行...49条適用"
        Me.radio介護予防短期医療_医師の配置_2.Text = "2.医療法施行...49条適用"
        Me.radio介護予防短期医療_医師の配置_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_医師の配置_1
        '
        Me.radio介護予防短期医療_医師の配置_1.AutoSize = True
        Me.radio介護予防短期医療_医師の配置_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_医師の配置_1.Name = "radio介護予防短期医療_医師の配置_1"
        Me.radio介護予防短期医療_医師の配置_1.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_医師の配置_1.TabIndex = 0
        Me.radio介護予防短期医療_医師の配置_1.TabStop = True
        Me.radio介護予防短期医療_医師の配置_1.Tag = "詳細_介護予防短期医療_医師の配置,varchar,50,1.基準"
        Me.radio介護予防短期医療_医師の配置_1.Text = "1.基準"
        Me.radio介護予防短期医療_医師の配置_1.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.RadioButton60)
        Me.Panel15.Controls.Add(Me.RadioButton61)
        Me.Panel15.Location = New System.Drawing.Point(175, 195)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(297, 20)
        Me.Panel15.TabIndex = 13
        '
        'RadioButton60
        '
        Me.RadioButton60.AutoSize = True
        Me.RadioButton60.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton60.TabIndex = 1
        Me.RadioButton60.TabStop = True
        Me.RadioButton60.Tag = "詳細_介護予防短期医療_療養食加算,varchar,50,2.あり"
        Me.RadioButton60.Text = "2.あり"
        Me.RadioButton60.UseVisualStyleBackColor = True
        '
        'RadioButton61
        '
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton61.TabIndex = 0
        Me.RadioButton61.TabStop = True
        Me.RadioButton61.Tag = "詳細_介護予防短期医療_療養食加算,varchar,50,1.なし"
        Me.RadioButton61.Text = "1.なし"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.RadioButton62)
        Me.Panel16.Controls.Add(Me.RadioButton63)
        Me.Panel16.Location = New System.Drawing.Point(175, 175)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(297, 20)
        Me.Panel16.TabIndex = 12
        '
        'RadioButton62
        '
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton62.TabIndex = 1
        Me.RadioButton62.TabStop = True
        Me.RadioButton62.Tag = "詳細_介護予防短期医療_送迎体制,varchar,50,2.対応可"
        Me.RadioButton62.Text = "2.対応可"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'RadioButton63
        '
        Me.RadioButton63.AutoSize = True
        Me.RadioButton63.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton63.TabIndex = 0
        Me.RadioButton63.TabStop = True
        Me.RadioButton63.Tag = "詳細_介護予防短期医療_送迎体制,varchar,50,1.対応不可"
        Me.RadioButton63.Text = "1.対応不可"
        Me.RadioButton63.UseVisualStyleBackColor = True
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.RadioButton64)
        Me.Panel24.Controls.Add(Me.RadioButton65)
        Me.Panel24.Controls.Add(Me.RadioButton396)
        Me.Panel24.Controls.Add(Me.RadioButton66)
        Me.Panel24.Controls.Add(Me.RadioButton101)
        Me.Panel24.Controls.Add(Me.radio介護予防短期医療_夜間勤務条件_基準型)
        Me.Panel24.Location = New System.Drawing.Point(175, 15)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(444, 20)
        Me.Panel24.TabIndex = 9
        '
        'RadioButton64
        '
        Me.RadioButton64.AutoSize = True
        Me.RadioButton64.Location = New System.Drawing.Point(375, 3)
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton64.TabIndex = 5
        Me.RadioButton64.Tag = "詳細_介護予防短期医療_夜間勤務条件,varchar,25,6.減算型"
        Me.RadioButton64.Text = "6.減算型"
        Me.RadioButton64.UseVisualStyleBackColor = True
        '
        'RadioButton65
        '
        Me.RadioButton65.AutoSize = True
        Me.RadioButton65.Location = New System.Drawing.Point(298, 3)
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton65.TabIndex = 4
        Me.RadioButton65.Tag = "詳細_介護予防短期医療_夜間勤務条件,varchar,25,5.加算型Ⅳ"
        Me.RadioButton65.Text = "5.加算型Ⅳ"
        Me.RadioButton65.UseVisualStyleBackColor = True
        '
        'RadioButton396
        '
        Me.RadioButton396.AutoSize = True
        Me.RadioButton396.Location = New System.Drawing.Point(220, 3)
        Me.RadioButton396.Name = "RadioButton396"
        Me.RadioButton396.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton396.TabIndex = 3
        Me.RadioButton396.Tag = "詳細_介護予防短期医療_夜間勤務条件,varchar,25,7.加算型Ⅲ"
        Me.RadioButton396.Text = "7.加算型Ⅲ"
        Me.RadioButton396.UseVisualStyleBackColor = True
        '
        'RadioButton66
        '
        Me.RadioButton66.AutoSize = True
        Me.RadioButton66.Location = New System.Drawing.Point(144, 3)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton66.TabIndex = 2
        Me.RadioButton66.Tag = "詳細_介護予防短期医療_夜間勤務条件,varchar,25,3.加算型Ⅱ"
        Me.RadioButton66.Text = "3.加算型Ⅱ"
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'RadioButton101
        '
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.Location = New System.Drawing.Point(70, 3)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton101.TabIndex = 1
        Me.RadioButton101.Tag = "詳細_介護予防短期医療_夜間勤務条件,varchar,25,2.加算型Ⅰ"
        Me.RadioButton101.Text = "2.加算型Ⅰ"
        Me.RadioButton101.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_夜間勤務条件_基準型
        '
        Me.radio介護予防短期医療_夜間勤務条件_基準型.AutoSize = True
        Me.radio介護予防短期医療_夜間勤務条件_基準型.Checked = True
        Me.radio介護予防短期医療_夜間勤務条件_基準型.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_夜間勤務条件_基準型.Name = "radio介護予防短期医療_夜間勤務条件_基準型"
        Me.radio介護予防短期医療_夜間勤務条件_基準型.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_夜間勤務条件_基準型.TabIndex = 0
        Me.radio介護予防短期医療_夜間勤務条件_基準型.TabStop = True
        Me.radio介護予防短期医療_夜間勤務条件_基準型.Tag = "詳細_介護予防短期医療_夜間勤務条件,varchar,25,1.基準型"
        Me.radio介護予防短期医療_夜間勤務条件_基準型.Text = "1.基準型"
        Me.radio介護予防短期医療_夜間勤務条件_基準型.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 240)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(89, 12)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "特定診療費項目"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(12, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(87, 12)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "医師の配置基準"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 200)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(65, 12)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "療養食加算"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(12, 180)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 12)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "送迎体制"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(12, 40)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(148, 12)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "職員の欠員による減算の状況"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(101, 12)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "夜間勤務条件基準"
        '
        'grp12_訪問入浴
        '
        Me.grp12_訪問入浴.Controls.Add(Me.GroupBox52)
        Me.grp12_訪問入浴.Controls.Add(Me.GroupBox53)
        Me.grp12_訪問入浴.Location = New System.Drawing.Point(3, 1634)
        Me.grp12_訪問入浴.Name = "grp12_訪問入浴"
        Me.grp12_訪問入浴.Size = New System.Drawing.Size(915, 197)
        Me.grp12_訪問入浴.TabIndex = 115
        Me.grp12_訪問入浴.TabStop = False
        Me.grp12_訪問入浴.Text = "12.訪問入浴介護"
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Label99)
        Me.GroupBox52.Controls.Add(Me.Label100)
        Me.GroupBox52.Controls.Add(Me.TextBox17)
        Me.GroupBox52.Controls.Add(Me.Label105)
        Me.GroupBox52.Controls.Add(Me.ComboBox6)
        Me.GroupBox52.Controls.Add(Me.Label106)
        Me.GroupBox52.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox52.TabIndex = 25
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "割引率・適用条件"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(20, 55)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(50, 12)
        Me.Label99.TabIndex = 17
        Me.Label99.Text = "（コメント）"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(111, 20)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(11, 12)
        Me.Label100.TabIndex = 16
        Me.Label100.Text = "%"
        '
        'TextBox17
        '
        Me.TextBox17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox17.Location = New System.Drawing.Point(75, 15)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(33, 19)
        Me.TextBox17.TabIndex = 2
        Me.TextBox17.Tag = "種類12_割引_訪問入浴,varchar,10"
        Me.TextBox17.Text = "12.34"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(16, 20)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(41, 12)
        Me.Label105.TabIndex = 13
        Me.Label105.Text = "割引率"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox6.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox6.TabIndex = 3
        Me.ComboBox6.Tag = "種類12_コメント_訪問入浴,varchar,100"
        Me.ComboBox6.Text = "1.なし"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(16, 40)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(53, 12)
        Me.Label106.TabIndex = 11
        Me.Label106.Text = "適用条件"
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.Panel421)
        Me.GroupBox53.Controls.Add(Me.Label245)
        Me.GroupBox53.Controls.Add(Me.Panel199)
        Me.GroupBox53.Controls.Add(Me.Label329)
        Me.GroupBox53.Controls.Add(Me.Panel127)
        Me.GroupBox53.Controls.Add(Me.Label223)
        Me.GroupBox53.Controls.Add(Me.Panel126)
        Me.GroupBox53.Controls.Add(Me.Label222)
        Me.GroupBox53.Controls.Add(Me.Panel125)
        Me.GroupBox53.Controls.Add(Me.Label221)
        Me.GroupBox53.Controls.Add(Me.Panel84)
        Me.GroupBox53.Controls.Add(Me.Label107)
        Me.GroupBox53.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(634, 167)
        Me.GroupBox53.TabIndex = 21
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "その他該当する体制等"
        '
        'Panel421
        '
        Me.Panel421.Controls.Add(Me.RadioButton347)
        Me.Panel421.Controls.Add(Me.RadioButton543)
        Me.Panel421.Controls.Add(Me.RadioButton572)
        Me.Panel421.Location = New System.Drawing.Point(179, 120)
        Me.Panel421.Name = "Panel421"
        Me.Panel421.Size = New System.Drawing.Size(297, 20)
        Me.Panel421.TabIndex = 40
        '
        'RadioButton347
        '
        Me.RadioButton347.AutoSize = True
        Me.RadioButton347.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton347.Name = "RadioButton347"
        Me.RadioButton347.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton347.TabIndex = 10
        Me.RadioButton347.TabStop = True
        Me.RadioButton347.Tag = "詳細_訪問入浴_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton347.Text = "2.加算Ⅰ"
        Me.RadioButton347.UseVisualStyleBackColor = True
        '
        'RadioButton543
        '
        Me.RadioButton543.AutoSize = True
        Me.RadioButton543.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton543.Name = "RadioButton543"
        Me.RadioButton543.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton543.TabIndex = 11
        Me.RadioButton543.TabStop = True
        Me.RadioButton543.Tag = "詳細_訪問入浴_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton543.Text = "3.加算Ⅱ"
        Me.RadioButton543.UseVisualStyleBackColor = True
        '
        'RadioButton572
        '
        Me.RadioButton572.AutoSize = True
        Me.RadioButton572.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton572.Name = "RadioButton572"
        Me.RadioButton572.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton572.TabIndex = 5
        Me.RadioButton572.TabStop = True
        Me.RadioButton572.Tag = "詳細_訪問入浴_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton572.Text = "1.なし"
        Me.RadioButton572.UseVisualStyleBackColor = True
        '
        'Label245
        '
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(15, 120)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(161, 24)
        Me.Label245.TabIndex = 39
        Me.Label245.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel199
        '
        Me.Panel199.Controls.Add(Me.RadioButton872)
        Me.Panel199.Controls.Add(Me.RadioButton642)
        Me.Panel199.Controls.Add(Me.RadioButton458)
        Me.Panel199.Controls.Add(Me.RadioButton459)
        Me.Panel199.Controls.Add(Me.RadioButton460)
        Me.Panel199.Controls.Add(Me.RadioButton461)
        Me.Panel199.Location = New System.Drawing.Point(179, 95)
        Me.Panel199.Name = "Panel199"
        Me.Panel199.Size = New System.Drawing.Size(432, 20)
        Me.Panel199.TabIndex = 34
        '
        'RadioButton872
        '
        Me.RadioButton872.AutoSize = True
        Me.RadioButton872.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton872.Name = "RadioButton872"
        Me.RadioButton872.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton872.TabIndex = 10
        Me.RadioButton872.TabStop = True
        Me.RadioButton872.Tag = "詳細_訪問入浴_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton872.Text = "6.加算Ⅰ"
        Me.RadioButton872.UseVisualStyleBackColor = True
        '
        'RadioButton642
        '
        Me.RadioButton642.AutoSize = True
        Me.RadioButton642.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton642.Name = "RadioButton642"
        Me.RadioButton642.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton642.TabIndex = 9
        Me.RadioButton642.TabStop = True
        Me.RadioButton642.Tag = "詳細_訪問入浴_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton642.Text = "5.加算Ⅱ"
        Me.RadioButton642.UseVisualStyleBackColor = True
        '
        'RadioButton458
        '
        Me.RadioButton458.AutoSize = True
        Me.RadioButton458.Location = New System.Drawing.Point(356, 3)
        Me.RadioButton458.Name = "RadioButton458"
        Me.RadioButton458.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton458.TabIndex = 8
        Me.RadioButton458.TabStop = True
        Me.RadioButton458.Tag = "詳細_訪問入浴_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton458.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton458.UseVisualStyleBackColor = True
        '
        'RadioButton459
        '
        Me.RadioButton459.AutoSize = True
        Me.RadioButton459.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton459.Name = "RadioButton459"
        Me.RadioButton459.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton459.TabIndex = 7
        Me.RadioButton459.TabStop = True
        Me.RadioButton459.Tag = "詳細_訪問入浴_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton459.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton459.UseVisualStyleBackColor = True
        '
        'RadioButton460
        '
        Me.RadioButton460.AutoSize = True
        Me.RadioButton460.Location = New System.Drawing.Point(208, 3)
        Me.RadioButton460.Name = "RadioButton460"
        Me.RadioButton460.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton460.TabIndex = 6
        Me.RadioButton460.TabStop = True
        Me.RadioButton460.Tag = "詳細_訪問入浴_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton460.Text = "2.加算Ⅲ"
        Me.RadioButton460.UseVisualStyleBackColor = True
        '
        'RadioButton461
        '
        Me.RadioButton461.AutoSize = True
        Me.RadioButton461.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton461.Name = "RadioButton461"
        Me.RadioButton461.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton461.TabIndex = 5
        Me.RadioButton461.TabStop = True
        Me.RadioButton461.Tag = "詳細_訪問入浴_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton461.Text = "1.なし"
        Me.RadioButton461.UseVisualStyleBackColor = True
        '
        'Label329
        '
        Me.Label329.AutoSize = True
        Me.Label329.Location = New System.Drawing.Point(15, 100)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(125, 12)
        Me.Label329.TabIndex = 33
        Me.Label329.Text = "介護職員処遇改善加算"
        '
        'Panel127
        '
        Me.Panel127.Controls.Add(Me.RadioButton643)
        Me.Panel127.Controls.Add(Me.RadioButton67)
        Me.Panel127.Controls.Add(Me.RadioButton68)
        Me.Panel127.Location = New System.Drawing.Point(179, 75)
        Me.Panel127.Name = "Panel127"
        Me.Panel127.Size = New System.Drawing.Size(297, 20)
        Me.Panel127.TabIndex = 22
        '
        'RadioButton643
        '
        Me.RadioButton643.AutoSize = True
        Me.RadioButton643.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton643.Name = "RadioButton643"
        Me.RadioButton643.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton643.TabIndex = 2
        Me.RadioButton643.TabStop = True
        Me.RadioButton643.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,3.加算Ⅰイ"
        Me.RadioButton643.Text = "3.加算Ⅰイ"
        Me.RadioButton643.UseVisualStyleBackColor = True
        '
        'RadioButton67
        '
        Me.RadioButton67.AutoSize = True
        Me.RadioButton67.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton67.TabIndex = 1
        Me.RadioButton67.TabStop = True
        Me.RadioButton67.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton67.Text = "2.加算Ⅰロ"
        Me.RadioButton67.UseVisualStyleBackColor = True
        '
        'RadioButton68
        '
        Me.RadioButton68.AutoSize = True
        Me.RadioButton68.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton68.TabIndex = 0
        Me.RadioButton68.TabStop = True
        Me.RadioButton68.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton68.Text = "1.なし"
        Me.RadioButton68.UseVisualStyleBackColor = True
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(15, 80)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(138, 12)
        Me.Label223.TabIndex = 21
        Me.Label223.Text = "サービス提供体制強化加算"
        '
        'Panel126
        '
        Me.Panel126.Controls.Add(Me.RadioButton48)
        Me.Panel126.Controls.Add(Me.RadioButton49)
        Me.Panel126.Location = New System.Drawing.Point(179, 55)
        Me.Panel126.Name = "Panel126"
        Me.Panel126.Size = New System.Drawing.Size(297, 20)
        Me.Panel126.TabIndex = 20
        '
        'RadioButton48
        '
        Me.RadioButton48.AutoSize = True
        Me.RadioButton48.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton48.TabIndex = 1
        Me.RadioButton48.TabStop = True
        Me.RadioButton48.Tag = "詳細_訪問入浴_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton48.Text = "2.該当"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'RadioButton49
        '
        Me.RadioButton49.AutoSize = True
        Me.RadioButton49.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton49.TabIndex = 0
        Me.RadioButton49.TabStop = True
        Me.RadioButton49.Tag = "詳細_訪問入浴_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton49.Text = "1.非該当"
        Me.RadioButton49.UseVisualStyleBackColor = True
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(15, 60)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(121, 12)
        Me.Label222.TabIndex = 19
        Me.Label222.Text = "中山間地域加算(規模)"
        '
        'Panel125
        '
        Me.Panel125.Controls.Add(Me.RadioButton46)
        Me.Panel125.Controls.Add(Me.RadioButton47)
        Me.Panel125.Location = New System.Drawing.Point(179, 35)
        Me.Panel125.Name = "Panel125"
        Me.Panel125.Size = New System.Drawing.Size(297, 20)
        Me.Panel125.TabIndex = 18
        '
        'RadioButton46
        '
        Me.RadioButton46.AutoSize = True
        Me.RadioButton46.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton46.TabIndex = 1
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.Tag = "詳細_訪問入浴_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton46.Text = "2.該当"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton47
        '
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton47.TabIndex = 0
        Me.RadioButton47.TabStop = True
        Me.RadioButton47.Tag = "詳細_訪問入浴_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton47.Text = "1.非該当"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(15, 40)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(121, 12)
        Me.Label221.TabIndex = 17
        Me.Label221.Text = "中山間地域加算(地域)"
        '
        'Panel84
        '
        Me.Panel84.Controls.Add(Me.RadioButton265)
        Me.Panel84.Controls.Add(Me.RadioButton266)
        Me.Panel84.Location = New System.Drawing.Point(179, 15)
        Me.Panel84.Name = "Panel84"
        Me.Panel84.Size = New System.Drawing.Size(297, 20)
        Me.Panel84.TabIndex = 16
        '
        'RadioButton265
        '
        Me.RadioButton265.AutoSize = True
        Me.RadioButton265.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton265.Name = "RadioButton265"
        Me.RadioButton265.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton265.TabIndex = 1
        Me.RadioButton265.TabStop = True
        Me.RadioButton265.Tag = "詳細_訪問入浴_特別地域,varchar,10,2.あり"
        Me.RadioButton265.Text = "2.あり"
        Me.RadioButton265.UseVisualStyleBackColor = True
        '
        'RadioButton266
        '
        Me.RadioButton266.AutoSize = True
        Me.RadioButton266.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton266.Name = "RadioButton266"
        Me.RadioButton266.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton266.TabIndex = 0
        Me.RadioButton266.TabStop = True
        Me.RadioButton266.Tag = "詳細_訪問入浴_特別地域,varchar,10,1.なし"
        Me.RadioButton266.Text = "1.なし"
        Me.RadioButton266.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(15, 20)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(77, 12)
        Me.Label107.TabIndex = 8
        Me.Label107.Text = "特別地域加算"
        '
        'grp61_予防訪問介護
        '
        Me.grp61_予防訪問介護.Controls.Add(Me.GroupBox26)
        Me.grp61_予防訪問介護.Controls.Add(Me.GroupBox55)
        Me.grp61_予防訪問介護.Location = New System.Drawing.Point(3, 1043)
        Me.grp61_予防訪問介護.Name = "grp61_予防訪問介護"
        Me.grp61_予防訪問介護.Size = New System.Drawing.Size(915, 165)
        Me.grp61_予防訪問介護.TabIndex = 111
        Me.grp61_予防訪問介護.TabStop = False
        Me.grp61_予防訪問介護.Text = "61.介護予防訪問介護"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Panel213)
        Me.GroupBox26.Controls.Add(Me.Panel135)
        Me.GroupBox26.Controls.Add(Me.Label343)
        Me.GroupBox26.Controls.Add(Me.Label231)
        Me.GroupBox26.Controls.Add(Me.Panel136)
        Me.GroupBox26.Controls.Add(Me.Label345)
        Me.GroupBox26.Controls.Add(Me.Panel215)
        Me.GroupBox26.Controls.Add(Me.Label232)
        Me.GroupBox26.Controls.Add(Me.Panel138)
        Me.GroupBox26.Controls.Add(Me.Label234)
        Me.GroupBox26.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(634, 127)
        Me.GroupBox26.TabIndex = 26
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "その他該当する体制等"
        '
        'Panel213
        '
        Me.Panel213.Controls.Add(Me.RadioButton807)
        Me.Panel213.Controls.Add(Me.RadioButton704)
        Me.Panel213.Controls.Add(Me.RadioButton514)
        Me.Panel213.Controls.Add(Me.RadioButton515)
        Me.Panel213.Controls.Add(Me.RadioButton516)
        Me.Panel213.Controls.Add(Me.RadioButton517)
        Me.Panel213.Location = New System.Drawing.Point(179, 95)
        Me.Panel213.Name = "Panel213"
        Me.Panel213.Size = New System.Drawing.Size(430, 20)
        Me.Panel213.TabIndex = 38
        '
        'RadioButton807
        '
        Me.RadioButton807.AutoSize = True
        Me.RadioButton807.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton807.Name = "RadioButton807"
        Me.RadioButton807.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton807.TabIndex = 10
        Me.RadioButton807.TabStop = True
        Me.RadioButton807.Tag = "詳細_介護予防訪問介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton807.Text = "6.加算Ⅰ"
        Me.RadioButton807.UseVisualStyleBackColor = True
        '
        'RadioButton704
        '
        Me.RadioButton704.AutoSize = True
        Me.RadioButton704.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton704.Name = "RadioButton704"
        Me.RadioButton704.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton704.TabIndex = 9
        Me.RadioButton704.TabStop = True
        Me.RadioButton704.Tag = "詳細_介護予防訪問介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton704.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton704.UseVisualStyleBackColor = True
        '
        'RadioButton514
        '
        Me.RadioButton514.AutoSize = True
        Me.RadioButton514.Location = New System.Drawing.Point(356, 3)
        Me.RadioButton514.Name = "RadioButton514"
        Me.RadioButton514.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton514.TabIndex = 8
        Me.RadioButton514.TabStop = True
        Me.RadioButton514.Tag = "詳細_介護予防訪問介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton514.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton514.UseVisualStyleBackColor = True
        '
        'RadioButton515
        '
        Me.RadioButton515.AutoSize = True
        Me.RadioButton515.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton515.Name = "RadioButton515"
        Me.RadioButton515.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton515.TabIndex = 7
        Me.RadioButton515.TabStop = True
        Me.RadioButton515.Tag = "詳細_介護予防訪問介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton515.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton515.UseVisualStyleBackColor = True
        '
        'RadioButton516
        '
        Me.RadioButton516.AutoSize = True
        Me.RadioButton516.Location = New System.Drawing.Point(208, 3)
        Me.RadioButton516.Name = "RadioButton516"
        Me.RadioButton516.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton516.TabIndex = 6
        Me.RadioButton516.TabStop = True
        Me.RadioButton516.Tag = "詳細_介護予防訪問介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton516.Text = "2.加算Ⅲ"
        Me.RadioButton516.UseVisualStyleBackColor = True
        '
        'RadioButton517
        '
        Me.RadioButton517.AutoSize = True
        Me.RadioButton517.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton517.Name = "RadioButton517"
        Me.RadioButton517.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton517.TabIndex = 5
        Me.RadioButton517.TabStop = True
        Me.RadioButton517.Tag = "詳細_介護予防訪問介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton517.Text = "1.なし"
        Me.RadioButton517.UseVisualStyleBackColor = True
        '
        'Panel135
        '
        Me.Panel135.Controls.Add(Me.RadioButton83)
        Me.Panel135.Controls.Add(Me.RadioButton84)
        Me.Panel135.Location = New System.Drawing.Point(179, 75)
        Me.Panel135.Name = "Panel135"
        Me.Panel135.Size = New System.Drawing.Size(297, 20)
        Me.Panel135.TabIndex = 24
        '
        'RadioButton83
        '
        Me.RadioButton83.AutoSize = True
        Me.RadioButton83.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton83.Name = "RadioButton83"
        Me.RadioButton83.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton83.TabIndex = 1
        Me.RadioButton83.TabStop = True
        Me.RadioButton83.Tag = "詳細_介護予防訪問介護_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton83.Text = "2.該当"
        Me.RadioButton83.UseVisualStyleBackColor = True
        '
        'RadioButton84
        '
        Me.RadioButton84.AutoSize = True
        Me.RadioButton84.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton84.Name = "RadioButton84"
        Me.RadioButton84.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton84.TabIndex = 0
        Me.RadioButton84.TabStop = True
        Me.RadioButton84.Tag = "詳細_介護予防訪問介護_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton84.Text = "1.非該当"
        Me.RadioButton84.UseVisualStyleBackColor = True
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.Location = New System.Drawing.Point(15, 100)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(125, 12)
        Me.Label343.TabIndex = 37
        Me.Label343.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(15, 80)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(121, 12)
        Me.Label231.TabIndex = 23
        Me.Label231.Text = "中山間地域加算(規模)"
        '
        'Panel136
        '
        Me.Panel136.Controls.Add(Me.RadioButton87)
        Me.Panel136.Controls.Add(Me.RadioButton88)
        Me.Panel136.Location = New System.Drawing.Point(179, 55)
        Me.Panel136.Name = "Panel136"
        Me.Panel136.Size = New System.Drawing.Size(297, 20)
        Me.Panel136.TabIndex = 22
        '
        'RadioButton87
        '
        Me.RadioButton87.AutoSize = True
        Me.RadioButton87.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton87.Name = "RadioButton87"
        Me.RadioButton87.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton87.TabIndex = 1
        Me.RadioButton87.TabStop = True
        Me.RadioButton87.Tag = "詳細_介護予防訪問介護_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton87.Text = "2.該当"
    End Sub

End Class
