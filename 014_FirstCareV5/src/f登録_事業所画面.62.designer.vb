Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 後続で変更する場合、このプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart23()
        '
        'RadioButton593
        '
        Me.RadioButton593.Tag = "詳細_短期地域密着型特定施設_夜間看護体制,varchar,50,1.対応不可"
        Me.RadioButton593.Text = "1.対応不可"
        Me.RadioButton593.UseVisualStyleBackColor = True
        '
        'Label367
        '
        Me.Label367.AutoSize = True
        Me.Label367.Location = New System.Drawing.Point(15, 40)
        Me.Label367.Name = "Label367"
        Me.Label367.Size = New System.Drawing.Size(77, 12)
        Me.Label367.TabIndex = 8
        Me.Label367.Text = "夜間看護体制"
        '
        'grp62_予防訪問入浴
        '
        Me.grp62_予防訪問入浴.Controls.Add(Me.GroupBox49)
        Me.grp62_予防訪問入浴.Controls.Add(Me.GroupBox50)
        Me.grp62_予防訪問入浴.Location = New System.Drawing.Point(3, 1837)
        Me.grp62_予防訪問入浴.Name = "grp62_予防訪問入浴"
        Me.grp62_予防訪問入浴.Size = New System.Drawing.Size(915, 205)
        Me.grp62_予防訪問入浴.TabIndex = 114
        Me.grp62_予防訪問入浴.TabStop = False
        Me.grp62_予防訪問入浴.Text = "62.介護予防訪問入浴介護"
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.Label101)
        Me.GroupBox49.Controls.Add(Me.Label102)
        Me.GroupBox49.Controls.Add(Me.TextBox18)
        Me.GroupBox49.Controls.Add(Me.Label103)
        Me.GroupBox49.Controls.Add(Me.ComboBox5)
        Me.GroupBox49.Controls.Add(Me.Label104)
        Me.GroupBox49.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox49.TabIndex = 25
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "割引率・適用条件"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(20, 55)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(50, 12)
        Me.Label101.TabIndex = 17
        Me.Label101.Text = "（コメント）"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(111, 20)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(11, 12)
        Me.Label102.TabIndex = 16
        Me.Label102.Text = "%"
        '
        'TextBox18
        '
        Me.TextBox18.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox18.Location = New System.Drawing.Point(75, 15)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(33, 19)
        Me.TextBox18.TabIndex = 15
        Me.TextBox18.Tag = "種類62_割引_介護予防訪問入浴,varchar,10"
        Me.TextBox18.Text = "12.34"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(16, 20)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(41, 12)
        Me.Label103.TabIndex = 13
        Me.Label103.Text = "割引率"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox5.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox5.TabIndex = 12
        Me.ComboBox5.Tag = "種類62_コメント_介護予防訪問入浴,varchar,100"
        Me.ComboBox5.Text = "1.なし"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(16, 40)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(53, 12)
        Me.Label104.TabIndex = 11
        Me.Label104.Text = "適用条件"
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.Panel422)
        Me.GroupBox50.Controls.Add(Me.Label674)
        Me.GroupBox50.Controls.Add(Me.Panel134)
        Me.GroupBox50.Controls.Add(Me.Label230)
        Me.GroupBox50.Controls.Add(Me.Panel128)
        Me.GroupBox50.Controls.Add(Me.Label224)
        Me.GroupBox50.Controls.Add(Me.Panel129)
        Me.GroupBox50.Controls.Add(Me.Label225)
        Me.GroupBox50.Controls.Add(Me.Panel130)
        Me.GroupBox50.Controls.Add(Me.Label226)
        Me.GroupBox50.Controls.Add(Me.Panel80)
        Me.GroupBox50.Controls.Add(Me.Label98)
        Me.GroupBox50.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(634, 169)
        Me.GroupBox50.TabIndex = 21
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "その他該当する体制等"
        '
        'Panel422
        '
        Me.Panel422.Controls.Add(Me.RadioButton835)
        Me.Panel422.Controls.Add(Me.RadioButton836)
        Me.Panel422.Controls.Add(Me.RadioButton837)
        Me.Panel422.Location = New System.Drawing.Point(179, 120)
        Me.Panel422.Name = "Panel422"
        Me.Panel422.Size = New System.Drawing.Size(297, 20)
        Me.Panel422.TabIndex = 44
        '
        'RadioButton835
        '
        Me.RadioButton835.AutoSize = True
        Me.RadioButton835.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton835.Name = "RadioButton835"
        Me.RadioButton835.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton835.TabIndex = 10
        Me.RadioButton835.TabStop = True
        Me.RadioButton835.Tag = "詳細_介護予防訪問入浴_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton835.Text = "2.加算Ⅰ"
        Me.RadioButton835.UseVisualStyleBackColor = True
        '
        'RadioButton836
        '
        Me.RadioButton836.AutoSize = True
        Me.RadioButton836.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton836.Name = "RadioButton836"
        Me.RadioButton836.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton836.TabIndex = 11
        Me.RadioButton836.TabStop = True
        Me.RadioButton836.Tag = "詳細_介護予防訪問入浴_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton836.Text = "3.加算Ⅱ"
        Me.RadioButton836.UseVisualStyleBackColor = True
        '
        'RadioButton837
        '
        Me.RadioButton837.AutoSize = True
        Me.RadioButton837.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton837.Name = "RadioButton837"
        Me.RadioButton837.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton837.TabIndex = 5
        Me.RadioButton837.TabStop = True
        Me.RadioButton837.Tag = "詳細_介護予防訪問入浴_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton837.Text = "1.なし"
        Me.RadioButton837.UseVisualStyleBackColor = True
        '
        'Label674
        '
        Me.Label674.AutoSize = True
        Me.Label674.Location = New System.Drawing.Point(15, 120)
        Me.Label674.Name = "Label674"
        Me.Label674.Size = New System.Drawing.Size(161, 24)
        Me.Label674.TabIndex = 43
        Me.Label674.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel134
        '
        Me.Panel134.Controls.Add(Me.RadioButton809)
        Me.Panel134.Controls.Add(Me.RadioButton706)
        Me.Panel134.Controls.Add(Me.RadioButton81)
        Me.Panel134.Controls.Add(Me.RadioButton82)
        Me.Panel134.Controls.Add(Me.RadioButton522)
        Me.Panel134.Controls.Add(Me.RadioButton523)
        Me.Panel134.Location = New System.Drawing.Point(179, 95)
        Me.Panel134.Name = "Panel134"
        Me.Panel134.Size = New System.Drawing.Size(430, 20)
        Me.Panel134.TabIndex = 42
        '
        'RadioButton809
        '
        Me.RadioButton809.AutoSize = True
        Me.RadioButton809.Location = New System.Drawing.Point(61, 3)
        Me.RadioButton809.Name = "RadioButton809"
        Me.RadioButton809.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton809.TabIndex = 10
        Me.RadioButton809.TabStop = True
        Me.RadioButton809.Tag = "詳細_介護予防訪問入浴_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton809.Text = "6.加算Ⅰ"
        Me.RadioButton809.UseVisualStyleBackColor = True
        '
        'RadioButton706
        '
        Me.RadioButton706.AutoSize = True
        Me.RadioButton706.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton706.Name = "RadioButton706"
        Me.RadioButton706.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton706.TabIndex = 9
        Me.RadioButton706.TabStop = True
        Me.RadioButton706.Tag = "詳細_介護予防訪問入浴_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton706.Text = "5.加算Ⅱ"
        Me.RadioButton706.UseVisualStyleBackColor = True
        '
        'RadioButton81
        '
        Me.RadioButton81.AutoSize = True
        Me.RadioButton81.Location = New System.Drawing.Point(356, 3)
        Me.RadioButton81.Name = "RadioButton81"
        Me.RadioButton81.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton81.TabIndex = 8
        Me.RadioButton81.TabStop = True
        Me.RadioButton81.Tag = "詳細_介護予防訪問入浴_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton81.Text = "4.加算Ⅴ"
        Me.RadioButton81.UseVisualStyleBackColor = True
        '
        'RadioButton82
        '
        Me.RadioButton82.AutoSize = True
        Me.RadioButton82.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton82.Name = "RadioButton82"
        Me.RadioButton82.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton82.TabIndex = 7
        Me.RadioButton82.TabStop = True
        Me.RadioButton82.Tag = "詳細_介護予防訪問入浴_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton82.Text = "3.加算Ⅳ"
        Me.RadioButton82.UseVisualStyleBackColor = True
        '
        'RadioButton522
        '
        Me.RadioButton522.AutoSize = True
        Me.RadioButton522.Location = New System.Drawing.Point(208, 3)
        Me.RadioButton522.Name = "RadioButton522"
        Me.RadioButton522.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton522.TabIndex = 6
        Me.RadioButton522.TabStop = True
        Me.RadioButton522.Tag = "詳細_介護予防訪問入浴_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton522.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton522.UseVisualStyleBackColor = True
        '
        'RadioButton523
        '
        Me.RadioButton523.AutoSize = True
        Me.RadioButton523.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton523.Name = "RadioButton523"
        Me.RadioButton523.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton523.TabIndex = 5
        Me.RadioButton523.TabStop = True
        Me.RadioButton523.Tag = "詳細_介護予防訪問入浴_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton523.Text = "1.なし"
        Me.RadioButton523.UseVisualStyleBackColor = True
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(15, 100)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(125, 12)
        Me.Label230.TabIndex = 41
        Me.Label230.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel128
        '
        Me.Panel128.Controls.Add(Me.RadioButton705)
        Me.Panel128.Controls.Add(Me.RadioButton69)
        Me.Panel128.Controls.Add(Me.RadioButton70)
        Me.Panel128.Location = New System.Drawing.Point(179, 75)
        Me.Panel128.Name = "Panel128"
        Me.Panel128.Size = New System.Drawing.Size(297, 20)
        Me.Panel128.TabIndex = 28
        '
        'RadioButton705
        '
        Me.RadioButton705.AutoSize = True
        Me.RadioButton705.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton705.Name = "RadioButton705"
        Me.RadioButton705.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton705.TabIndex = 2
        Me.RadioButton705.TabStop = True
        Me.RadioButton705.Tag = "詳細_介護予防訪問入浴_サービス提供体制強化加算,varchar,10,3.加算Ⅰイ"
        Me.RadioButton705.Text = "3.加算Ⅰイ"
        Me.RadioButton705.UseVisualStyleBackColor = True
        '
        'RadioButton69
        '
        Me.RadioButton69.AutoSize = True
        Me.RadioButton69.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton69.Name = "RadioButton69"
        Me.RadioButton69.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton69.TabIndex = 1
        Me.RadioButton69.TabStop = True
        Me.RadioButton69.Tag = "詳細_介護予防訪問入浴_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton69.Text = "2.加算Ⅰロ"
        Me.RadioButton69.UseVisualStyleBackColor = True
        '
        'RadioButton70
        '
        Me.RadioButton70.AutoSize = True
        Me.RadioButton70.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton70.TabIndex = 0
        Me.RadioButton70.TabStop = True
        Me.RadioButton70.Tag = "詳細_介護予防訪問入浴_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton70.Text = "1.なし"
        Me.RadioButton70.UseVisualStyleBackColor = True
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(15, 80)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(138, 12)
        Me.Label224.TabIndex = 27
        Me.Label224.Text = "サービス提供体制強化加算"
        '
        'Panel129
        '
        Me.Panel129.Controls.Add(Me.RadioButton71)
        Me.Panel129.Controls.Add(Me.RadioButton72)
        Me.Panel129.Location = New System.Drawing.Point(179, 55)
        Me.Panel129.Name = "Panel129"
        Me.Panel129.Size = New System.Drawing.Size(297, 20)
        Me.Panel129.TabIndex = 26
        '
        'RadioButton71
        '
        Me.RadioButton71.AutoSize = True
        Me.RadioButton71.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton71.TabIndex = 1
        Me.RadioButton71.TabStop = True
        Me.RadioButton71.Tag = "詳細_介護予防訪問入浴_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton71.Text = "2.該当"
        Me.RadioButton71.UseVisualStyleBackColor = True
        '
        'RadioButton72
        '
        Me.RadioButton72.AutoSize = True
        Me.RadioButton72.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton72.TabIndex = 0
        Me.RadioButton72.TabStop = True
        Me.RadioButton72.Tag = "詳細_介護予防訪問入浴_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton72.Text = "1.非該当"
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(15, 60)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(121, 12)
        Me.Label225.TabIndex = 25
        Me.Label225.Text = "中山間地域加算(規模)"
        '
        'Panel130
        '
        Me.Panel130.Controls.Add(Me.RadioButton73)
        Me.Panel130.Controls.Add(Me.RadioButton74)
        Me.Panel130.Location = New System.Drawing.Point(179, 35)
        Me.Panel130.Name = "Panel130"
        Me.Panel130.Size = New System.Drawing.Size(297, 20)
        Me.Panel130.TabIndex = 24
        '
        'RadioButton73
        '
        Me.RadioButton73.AutoSize = True
        Me.RadioButton73.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton73.Name = "RadioButton73"
        Me.RadioButton73.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton73.TabIndex = 1
        Me.RadioButton73.TabStop = True
        Me.RadioButton73.Tag = "詳細_介護予防訪問入浴_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton73.Text = "2.該当"
        Me.RadioButton73.UseVisualStyleBackColor = True
        '
        'RadioButton74
        '
        Me.RadioButton74.AutoSize = True
        Me.RadioButton74.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton74.Name = "RadioButton74"
        Me.RadioButton74.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton74.TabIndex = 0
        Me.RadioButton74.TabStop = True
        Me.RadioButton74.Tag = "詳細_介護予防訪問入浴_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton74.Text = "1.非該当"
        Me.RadioButton74.UseVisualStyleBackColor = True
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(15, 40)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(121, 12)
        Me.Label226.TabIndex = 23
        Me.Label226.Text = "中山間地域加算(地域)"
        '
        'Panel80
        '
        Me.Panel80.Controls.Add(Me.RadioButton267)
        Me.Panel80.Controls.Add(Me.RadioButton268)
        Me.Panel80.Location = New System.Drawing.Point(179, 15)
        Me.Panel80.Name = "Panel80"
        Me.Panel80.Size = New System.Drawing.Size(297, 20)
        Me.Panel80.TabIndex = 16
        '
        'RadioButton267
        '
        Me.RadioButton267.AutoSize = True
        Me.RadioButton267.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton267.Name = "RadioButton267"
        Me.RadioButton267.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton267.TabIndex = 1
        Me.RadioButton267.TabStop = True
        Me.RadioButton267.Tag = "詳細_介護予防訪問入浴_特別地域,varchar,10,2.あり"
        Me.RadioButton267.Text = "2.あり"
        Me.RadioButton267.UseVisualStyleBackColor = True
        '
        'RadioButton268
        '
        Me.RadioButton268.AutoSize = True
        Me.RadioButton268.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton268.Name = "RadioButton268"
        Me.RadioButton268.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton268.TabIndex = 0
        Me.RadioButton268.TabStop = True
        Me.RadioButton268.Tag = "詳細_介護予防訪問入浴_特別地域,varchar,10,1.なし"
        Me.RadioButton268.Text = "1.なし"
        Me.RadioButton268.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(15, 20)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(77, 12)
        Me.Label98.TabIndex = 8
        Me.Label98.Text = "特別地域加算"
        '
        'grp26_予防短期医療
        '
        Me.grp26_予防短期医療.Controls.Add(Me.GroupBox1)
        Me.grp26_予防短期医療.Controls.Add(Me.GroupBox2)
        Me.grp26_予防短期医療.Controls.Add(Me.GroupBox3)
        Me.grp26_予防短期医療.Location = New System.Drawing.Point(3, 9346)
        Me.grp26_予防短期医療.Name = "grp26_予防短期医療"
        Me.grp26_予防短期医療.Size = New System.Drawing.Size(915, 430)
        Me.grp26_予防短期医療.TabIndex = 100
        Me.grp26_予防短期医療.TabStop = False
        Me.grp26_予防短期医療.Text = "26.介護予防短期入所医療"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radio介護予防短期医療_人員区分_6)
        Me.GroupBox1.Controls.Add(Me.radio介護予防短期医療_人員区分_5)
        Me.GroupBox1.Controls.Add(Me.radio介護予防短期医療_人員区分_4)
        Me.GroupBox1.Controls.Add(Me.radio介護予防短期医療_人員区分_3)
        Me.GroupBox1.Controls.Add(Me.radio介護予防短期医療_人員区分_2)
        Me.GroupBox1.Controls.Add(Me.radio介護予防短期医療_人員区分_1)
        Me.GroupBox1.Location = New System.Drawing.Point(168, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(117, 146)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "人員配置区分"
        '
        'radio介護予防短期医療_人員区分_6
        '
        Me.radio介護予防短期医療_人員区分_6.AutoSize = True
        Me.radio介護予防短期医療_人員区分_6.Location = New System.Drawing.Point(8, 122)
        Me.radio介護予防短期医療_人員区分_6.Name = "radio介護予防短期医療_人員区分_6"
        Me.radio介護予防短期医療_人員区分_6.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_人員区分_6.TabIndex = 9
        Me.radio介護予防短期医療_人員区分_6.TabStop = True
        Me.radio介護予防短期医療_人員区分_6.Tag = ""
        Me.radio介護予防短期医療_人員区分_6.Text = "7.Ⅵ型"
        Me.radio介護予防短期医療_人員区分_6.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_人員区分_5
        '
        Me.radio介護予防短期医療_人員区分_5.AutoSize = True
        Me.radio介護予防短期医療_人員区分_5.Location = New System.Drawing.Point(8, 102)
        Me.radio介護予防短期医療_人員区分_5.Name = "radio介護予防短期医療_人員区分_5"
        Me.radio介護予防短期医療_人員区分_5.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_人員区分_5.TabIndex = 5
        Me.radio介護予防短期医療_人員区分_5.TabStop = True
        Me.radio介護予防短期医療_人員区分_5.Tag = ""
        Me.radio介護予防短期医療_人員区分_5.Text = "6.Ⅴ型"
        Me.radio介護予防短期医療_人員区分_5.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_人員区分_4
        '
        Me.radio介護予防短期医療_人員区分_4.AutoSize = True
        Me.radio介護予防短期医療_人員区分_4.Location = New System.Drawing.Point(8, 80)
        Me.radio介護予防短期医療_人員区分_4.Name = "radio介護予防短期医療_人員区分_4"
        Me.radio介護予防短期医療_人員区分_4.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_人員区分_4.TabIndex = 4
        Me.radio介護予防短期医療_人員区分_4.TabStop = True
        Me.radio介護予防短期医療_人員区分_4.Tag = ""
        Me.radio介護予防短期医療_人員区分_4.Text = "5.Ⅳ型"
        Me.radio介護予防短期医療_人員区分_4.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_人員区分_3
        '
        Me.radio介護予防短期医療_人員区分_3.AutoSize = True
        Me.radio介護予防短期医療_人員区分_3.Location = New System.Drawing.Point(8, 60)
        Me.radio介護予防短期医療_人員区分_3.Name = "radio介護予防短期医療_人員区分_3"
        Me.radio介護予防短期医療_人員区分_3.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_人員区分_3.TabIndex = 3
        Me.radio介護予防短期医療_人員区分_3.TabStop = True
        Me.radio介護予防短期医療_人員区分_3.Tag = ""
        Me.radio介護予防短期医療_人員区分_3.Text = "4.Ⅲ型"
        Me.radio介護予防短期医療_人員区分_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_人員区分_2
        '
        Me.radio介護予防短期医療_人員区分_2.AutoSize = True
        Me.radio介護予防短期医療_人員区分_2.Location = New System.Drawing.Point(8, 40)
        Me.radio介護予防短期医療_人員区分_2.Name = "radio介護予防短期医療_人員区分_2"
        Me.radio介護予防短期医療_人員区分_2.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_人員区分_2.TabIndex = 2
        Me.radio介護予防短期医療_人員区分_2.TabStop = True
        Me.radio介護予防短期医療_人員区分_2.Tag = ""
        Me.radio介護予防短期医療_人員区分_2.Text = "3.Ⅱ型"
        Me.radio介護予防短期医療_人員区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_人員区分_1
        '
        Me.radio介護予防短期医療_人員区分_1.AutoSize = True
        Me.radio介護予防短期医療_人員区分_1.Location = New System.Drawing.Point(8, 20)
        Me.radio介護予防短期医療_人員区分_1.Name = "radio介護予防短期医療_人員区分_1"
        Me.radio介護予防短期医療_人員区分_1.Size = New System.Drawing.Size(55, 16)
        Me.radio介護予防短期医療_人員区分_1.TabIndex = 1
        Me.radio介護予防短期医療_人員区分_1.TabStop = True
        Me.radio介護予防短期医療_人員区分_1.Tag = ""
        Me.radio介護予防短期医療_人員区分_1.Text = "2.Ⅰ型"
        Me.radio介護予防短期医療_人員区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_C)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_B)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_A)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_8)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_7)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_6)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_3)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_2)
        Me.GroupBox2.Controls.Add(Me.radio介護予防短期医療_施設区分_1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(158, 197)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "施設等の区分"
        '
        'radio介護予防短期医療_施設区分_C
        '
        Me.radio介護予防短期医療_施設区分_C.AutoSize = True
        Me.radio介護予防短期医療_施設区分_C.Location = New System.Drawing.Point(7, 64)
        Me.radio介護予防短期医療_施設区分_C.Name = "radio介護予防短期医療_施設区分_C"
        Me.radio介護予防短期医療_施設区分_C.Size = New System.Drawing.Size(139, 16)
        Me.radio介護予防短期医療_施設区分_C.TabIndex = 9
        Me.radio介護予防短期医療_施設区分_C.TabStop = True
        Me.radio介護予防短期医療_施設区分_C.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,C.ユニット型病院経過型"
        Me.radio介護予防短期医療_施設区分_C.Text = "C.ユニット型病院経過型"
        Me.radio介護予防短期医療_施設区分_C.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_B
        '
        Me.radio介護予防短期医療_施設区分_B.AutoSize = True
        Me.radio介護予防短期医療_施設区分_B.Location = New System.Drawing.Point(7, 169)
        Me.radio介護予防短期医療_施設区分_B.Name = "radio介護予防短期医療_施設区分_B"
        Me.radio介護予防短期医療_施設区分_B.Size = New System.Drawing.Size(105, 16)
        Me.radio介護予防短期医療_施設区分_B.TabIndex = 8
        Me.radio介護予防短期医療_施設区分_B.TabStop = True
        Me.radio介護予防短期医療_施設区分_B.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,B.認知症経過型"
        Me.radio介護予防短期医療_施設区分_B.Text = "B.認知症経過型"
        Me.radio介護予防短期医療_施設区分_B.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_A
        '
        Me.radio介護予防短期医療_施設区分_A.AutoSize = True
        Me.radio介護予防短期医療_施設区分_A.Location = New System.Drawing.Point(7, 47)
        Me.radio介護予防短期医療_施設区分_A.Name = "radio介護予防短期医療_施設区分_A"
        Me.radio介護予防短期医療_施設区分_A.Size = New System.Drawing.Size(93, 16)
        Me.radio介護予防短期医療_施設区分_A.TabIndex = 7
        Me.radio介護予防短期医療_施設区分_A.TabStop = True
        Me.radio介護予防短期医療_施設区分_A.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,A.病院経過型"
        Me.radio介護予防短期医療_施設区分_A.Text = "A.病院経過型"
        Me.radio介護予防短期医療_施設区分_A.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_8
        '
        Me.radio介護予防短期医療_施設区分_8.AutoSize = True
        Me.radio介護予防短期医療_施設区分_8.Location = New System.Drawing.Point(7, 154)
        Me.radio介護予防短期医療_施設区分_8.Name = "radio介護予防短期医療_施設区分_8"
        Me.radio介護予防短期医療_施設区分_8.Size = New System.Drawing.Size(149, 16)
        Me.radio介護予防短期医療_施設区分_8.TabIndex = 6
        Me.radio介護予防短期医療_施設区分_8.TabStop = True
        Me.radio介護予防短期医療_施設区分_8.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,8.ユニット型認知症疾患型"
        Me.radio介護予防短期医療_施設区分_8.Text = "8.ユニット型認知症疾患型"
        Me.radio介護予防短期医療_施設区分_8.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_7
        '
        Me.radio介護予防短期医療_施設区分_7.AutoSize = True
        Me.radio介護予防短期医療_施設区分_7.Location = New System.Drawing.Point(7, 109)
        Me.radio介護予防短期医療_施設区分_7.Name = "radio介護予防短期医療_施設区分_7"
        Me.radio介護予防短期医療_施設区分_7.Size = New System.Drawing.Size(125, 16)
        Me.radio介護予防短期医療_施設区分_7.TabIndex = 5
        Me.radio介護予防短期医療_施設区分_7.TabStop = True
        Me.radio介護予防短期医療_施設区分_7.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,7.ユニット型診療所型"
        Me.radio介護予防短期医療_施設区分_7.Text = "7.ユニット型診療所型"
        Me.radio介護予防短期医療_施設区分_7.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_6
        '
        Me.radio介護予防短期医療_施設区分_6.AutoSize = True
        Me.radio介護予防短期医療_施設区分_6.Location = New System.Drawing.Point(7, 32)
        Me.radio介護予防短期医療_施設区分_6.Name = "radio介護予防短期医療_施設区分_6"
        Me.radio介護予防短期医療_施設区分_6.Size = New System.Drawing.Size(137, 16)
        Me.radio介護予防短期医療_施設区分_6.TabIndex = 4
        Me.radio介護予防短期医療_施設区分_6.TabStop = True
        Me.radio介護予防短期医療_施設区分_6.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,6.ユニット型病院療養型"
        Me.radio介護予防短期医療_施設区分_6.Text = "6.ユニット型病院療養型"
        Me.radio介護予防短期医療_施設区分_6.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_3
        '
        Me.radio介護予防短期医療_施設区分_3.AutoSize = True
        Me.radio介護予防短期医療_施設区分_3.Location = New System.Drawing.Point(7, 139)
        Me.radio介護予防短期医療_施設区分_3.Name = "radio介護予防短期医療_施設区分_3"
        Me.radio介護予防短期医療_施設区分_3.Size = New System.Drawing.Size(103, 16)
        Me.radio介護予防短期医療_施設区分_3.TabIndex = 2
        Me.radio介護予防短期医療_施設区分_3.TabStop = True
        Me.radio介護予防短期医療_施設区分_3.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,3.認知症疾患型"
        Me.radio介護予防短期医療_施設区分_3.Text = "3.認知症疾患型"
        Me.radio介護予防短期医療_施設区分_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_2
        '
        Me.radio介護予防短期医療_施設区分_2.AutoSize = True
        Me.radio介護予防短期医療_施設区分_2.Location = New System.Drawing.Point(7, 94)
        Me.radio介護予防短期医療_施設区分_2.Name = "radio介護予防短期医療_施設区分_2"
        Me.radio介護予防短期医療_施設区分_2.Size = New System.Drawing.Size(79, 16)
        Me.radio介護予防短期医療_施設区分_2.TabIndex = 1
        Me.radio介護予防短期医療_施設区分_2.TabStop = True
        Me.radio介護予防短期医療_施設区分_2.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,2.診療所型"
        Me.radio介護予防短期医療_施設区分_2.Text = "2.診療所型"
        Me.radio介護予防短期医療_施設区分_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_施設区分_1
        '
        Me.radio介護予防短期医療_施設区分_1.AutoSize = True
        Me.radio介護予防短期医療_施設区分_1.Location = New System.Drawing.Point(7, 17)
        Me.radio介護予防短期医療_施設区分_1.Name = "radio介護予防短期医療_施設区分_1"
        Me.radio介護予防短期医療_施設区分_1.Size = New System.Drawing.Size(91, 16)
        Me.radio介護予防短期医療_施設区分_1.TabIndex = 0
        Me.radio介護予防短期医療_施設区分_1.TabStop = True
        Me.radio介護予防短期医療_施設区分_1.Tag = "詳細_介護予防短期医療_施設区分,varchar,30,1.病院療養型"
        Me.radio介護予防短期医療_施設区分_1.Text = "1.病院療養型"
        Me.radio介護予防短期医療_施設区分_1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel437)
        Me.GroupBox3.Controls.Add(Me.Label689)
        Me.GroupBox3.Controls.Add(Me.Panel415)
        Me.GroupBox3.Controls.Add(Me.Label670)
        Me.GroupBox3.Controls.Add(Me.Panel412)
        Me.GroupBox3.Controls.Add(Me.Label667)
        Me.GroupBox3.Controls.Add(Me.Panel210)
        Me.GroupBox3.Controls.Add(Me.Label340)
        Me.GroupBox3.Controls.Add(Me.Panel174)
        Me.GroupBox3.Controls.Add(Me.Label269)
        Me.GroupBox3.Controls.Add(Me.Panel173)
        Me.GroupBox3.Controls.Add(Me.Label268)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Panel7)
        Me.GroupBox3.Controls.Add(Me.Panel8)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Panel9)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Panel10)
        Me.GroupBox3.Controls.Add(Me.Panel11)
        Me.GroupBox3.Controls.Add(Me.Panel15)
        Me.GroupBox3.Controls.Add(Me.Panel16)
        Me.GroupBox3.Controls.Add(Me.Panel24)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Location = New System.Drawing.Point(289, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(619, 395)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "その他該当する体制等"
        '
        'Panel437
        '
        Me.Panel437.Controls.Add(Me.RadioButton1100)
        Me.Panel437.Controls.Add(Me.RadioButton1101)
        Me.Panel437.Controls.Add(Me.RadioButton1102)
        Me.Panel437.Location = New System.Drawing.Point(175, 340)
        Me.Panel437.Name = "Panel437"
        Me.Panel437.Size = New System.Drawing.Size(297, 20)
        Me.Panel437.TabIndex = 178
        '
        'RadioButton1100
        '
        Me.RadioButton1100.AutoSize = True
        Me.RadioButton1100.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1100.Name = "RadioButton1100"
        Me.RadioButton1100.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1100.TabIndex = 10
        Me.RadioButton1100.TabStop = True
        Me.RadioButton1100.Tag = "詳細_介護予防短期医療_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1100.Text = "2.加算Ⅰ"
        Me.RadioButton1100.UseVisualStyleBackColor = True
        '
        'RadioButton1101
        '
        Me.RadioButton1101.AutoSize = True
        Me.RadioButton1101.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1101.Name = "RadioButton1101"
        Me.RadioButton1101.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1101.TabIndex = 11
        Me.RadioButton1101.TabStop = True
        Me.RadioButton1101.Tag = "詳細_介護予防短期医療_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1101.Text = "3.加算Ⅱ"
        Me.RadioButton1101.UseVisualStyleBackColor = True
        '
        'RadioButton1102
        '
        Me.RadioButton1102.AutoSize = True
        Me.RadioButton1102.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1102.Name = "RadioButton1102"
        Me.RadioButton1102.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1102.TabIndex = 5
        Me.RadioButton1102.TabStop = True
        Me.RadioButton1102.Tag = "詳細_介護予防短期医療_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1102.Text = "1.なし"
        Me.RadioButton1102.UseVisualStyleBackColor = True
        '
        'Label689
        '
        Me.Label689.AutoSize = True
        Me.Label689.Location = New System.Drawing.Point(12, 340)
        Me.Label689.Name = "Label689"
        Me.Label689.Size = New System.Drawing.Size(161, 24)
        Me.Label689.TabIndex = 177
        Me.Label689.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel415
        '
        Me.Panel415.Controls.Add(Me.radio介護予防短期医療_食堂の有無_2)
        Me.Panel415.Controls.Add(Me.radio介護予防短期医療_食堂の有無_1)
        Me.Panel415.Location = New System.Drawing.Point(175, 135)
        Me.Panel415.Name = "Panel415"
        Me.Panel415.Size = New System.Drawing.Size(297, 20)
        Me.Panel415.TabIndex = 105
        '
        'radio介護予防短期医療_食堂の有無_2
        '
        Me.radio介護予防短期医療_食堂の有無_2.AutoSize = True
        Me.radio介護予防短期医療_食堂の有無_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期医療_食堂の有無_2.Name = "radio介護予防短期医療_食堂の有無_2"
        Me.radio介護予防短期医療_食堂の有無_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_食堂の有無_2.TabIndex = 1
        Me.radio介護予防短期医療_食堂の有無_2.TabStop = True
        Me.radio介護予防短期医療_食堂の有無_2.Tag = "詳細_介護予防短期医療_食堂の有無,varchar,50,2.減算型"
        Me.radio介護予防短期医療_食堂の有無_2.Text = "2.減算型"
        Me.radio介護予防短期医療_食堂の有無_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_食堂の有無_1
        '
        Me.radio介護予防短期医療_食堂の有無_1.AutoSize = True
        Me.radio介護予防短期医療_食堂の有無_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_食堂の有無_1.Name = "radio介護予防短期医療_食堂の有無_1"
        Me.radio介護予防短期医療_食堂の有無_1.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_食堂の有無_1.TabIndex = 0
        Me.radio介護予防短期医療_食堂の有無_1.TabStop = True
        Me.radio介護予防短期医療_食堂の有無_1.Tag = "詳細_介護予防短期医療_食堂の有無,varchar,50,1.基準型"
        Me.radio介護予防短期医療_食堂の有無_1.Text = "1.基準型"
        Me.radio介護予防短期医療_食堂の有無_1.UseVisualStyleBackColor = True
        '
        'Label670
        '
        Me.Label670.AutoSize = True
        Me.Label670.Location = New System.Drawing.Point(12, 140)
        Me.Label670.Name = "Label670"
        Me.Label670.Size = New System.Drawing.Size(63, 12)
        Me.Label670.TabIndex = 104
        Me.Label670.Text = "食堂の有無"
        '
        'Panel412
        '
        Me.Panel412.Controls.Add(Me.radio介護予防短期医療_認知症専門ケア加算_3)
        Me.Panel412.Controls.Add(Me.radio介護予防短期医療_認知症専門ケア加算_2)
        Me.Panel412.Controls.Add(Me.radio介護予防短期医療_認知症専門ケア加算_1)
        Me.Panel412.Location = New System.Drawing.Point(175, 215)
        Me.Panel412.Name = "Panel412"
        Me.Panel412.Size = New System.Drawing.Size(297, 20)
        Me.Panel412.TabIndex = 98
        '
        'radio介護予防短期医療_認知症専門ケア加算_3
        '
        Me.radio介護予防短期医療_認知症専門ケア加算_3.AutoSize = True
        Me.radio介護予防短期医療_認知症専門ケア加算_3.Location = New System.Drawing.Point(183, 3)
        Me.radio介護予防短期医療_認知症専門ケア加算_3.Name = "radio介護予防短期医療_認知症専門ケア加算_3"
        Me.radio介護予防短期医療_認知症専門ケア加算_3.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_認知症専門ケア加算_3.TabIndex = 2
        Me.radio介護予防短期医療_認知症専門ケア加算_3.TabStop = True
        Me.radio介護予防短期医療_認知症専門ケア加算_3.Tag = "詳細_介護予防短期医療_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.radio介護予防短期医療_認知症専門ケア加算_3.Text = "3.加算Ⅱ"
        Me.radio介護予防短期医療_認知症専門ケア加算_3.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_認知症専門ケア加算_2
        '
        Me.radio介護予防短期医療_認知症専門ケア加算_2.AutoSize = True
        Me.radio介護予防短期医療_認知症専門ケア加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio介護予防短期医療_認知症専門ケア加算_2.Name = "radio介護予防短期医療_認知症専門ケア加算_2"
        Me.radio介護予防短期医療_認知症専門ケア加算_2.Size = New System.Drawing.Size(67, 16)
        Me.radio介護予防短期医療_認知症専門ケア加算_2.TabIndex = 1
        Me.radio介護予防短期医療_認知症専門ケア加算_2.TabStop = True
        Me.radio介護予防短期医療_認知症専門ケア加算_2.Tag = "詳細_介護予防短期医療_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.radio介護予防短期医療_認知症専門ケア加算_2.Text = "2.加算Ⅰ"
        Me.radio介護予防短期医療_認知症専門ケア加算_2.UseVisualStyleBackColor = True
        '
        'radio介護予防短期医療_認知症専門ケア加算_1
        '
        Me.radio介護予防短期医療_認知症専門ケア加算_1.AutoSize = True
        Me.radio介護予防短期医療_認知症専門ケア加算_1.Location = New System.Drawing.Point(3, 3)
        Me.radio介護予防短期医療_認知症専門ケア加算_1.Name = "radio介護予防短期医療_認知症専門ケア加算_1"
        Me.radio介護予防短期医療_認知症専門ケア加算_1.Size = New System.Drawing.Size(50, 16)
        Me.radio介護予防短期医療_認知症専門ケア加算_1.TabIndex = 0
        Me.radio介護予防短期医療_認知症専門ケア加算_1.TabStop = True
        Me.radio介護予防短期医療_認知症専門ケア加算_1.Tag = "詳細_介護予防短期医療_認知症専門ケア加算,varchar,50,1.なし"
        Me.radio介護予防短期医療_認知症専門ケア加算_1.Text = "1.なし"
        Me.radio介護予防短期医療_認知症専門ケア加算_1.UseVisualStyleBackColor = True
        '
        'Label667
        '
        Me.Label667.AutoSize = True
        Me.Label667.Location = New System.Drawing.Point(12, 220)
        Me.Label667.Name = "Label667"
        Me.Label667.Size = New System.Drawing.Size(107, 12)
        Me.Label667.TabIndex = 99
        Me.Label667.Text = "認知症専門ケア加算"
        '
        'Panel210
        '
        Me.Panel210.Controls.Add(Me.RadioButton859)
        Me.Panel210.Controls.Add(Me.RadioButton730)
        Me.Panel210.Controls.Add(Me.RadioButton498)
        Me.Panel210.Controls.Add(Me.RadioButton499)
        Me.Panel210.Controls.Add(Me.RadioButton500)
        Me.Panel210.Controls.Add(Me.RadioButton501)
        Me.Panel210.Location = New System.Drawing.Point(175, 315)
        Me.Panel210.Name = "Panel210"
        Me.Panel210.Size = New System.Drawing.Size(436, 20)
        Me.Panel210.TabIndex = 93
        '
        'RadioButton859
        '
        Me.RadioButton859.AutoSize = True
        Me.RadioButton859.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton859.Name = "RadioButton859"
        Me.RadioButton859.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton859.TabIndex = 10
        Me.RadioButton859.TabStop = True
        Me.RadioButton859.Tag = "詳細_介護予防短期医療_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton859.Text = "6.加算Ⅰ"
        Me.RadioButton859.UseVisualStyleBackColor = True
        '
        'RadioButton730
        '
        Me.RadioButton730.AutoSize = True
        Me.RadioButton730.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton730.Name = "RadioButton730"
        Me.RadioButton730.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton730.TabIndex = 9
        Me.RadioButton730.TabStop = True
        Me.RadioButton730.Tag = "詳細_介護予防短期医療_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton730.Text = "5.加算Ⅱ"
        Me.RadioButton730.UseVisualStyleBackColor = True
        '
        'RadioButton498
        '
        Me.RadioButton498.AutoSize = True
        Me.RadioButton498.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton498.Name = "RadioButton498"
        Me.RadioButton498.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton498.TabIndex = 8
        Me.RadioButton498.TabStop = True
        Me.RadioButton498.Tag = "詳細_介護予防短期医療_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton498.Text = "4.加算Ⅴ"
        Me.RadioButton498.UseVisualStyleBackColor = True
        '
        'RadioButton499
        '
        Me.RadioButton499.AutoSize = True
        Me.RadioButton499.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton499.Name = "RadioButton499"
        Me.RadioButton499.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton499.TabIndex = 7
        Me.RadioButton499.TabStop = True
        Me.RadioButton499.Tag = "詳細_介護予防短期医療_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton499.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton499.UseVisualStyleBackColor = True
        '
        'RadioButton500
        '
        Me.RadioButton500.AutoSize = True
        Me.RadioButton500.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton500.Name = "RadioButton500"
        Me.RadioButton500.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton500.TabIndex = 6
        Me.RadioButton500.TabStop = True
        Me.RadioButton500.Tag = "詳細_介護予防短期医療_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton500.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton500.UseVisualStyleBackColor = True
        '
        'RadioButton501
        '
        Me.RadioButton501.AutoSize = True
        Me.RadioButton501.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton501.Name = "RadioButton501"
        Me.RadioButton501.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton501.TabIndex = 5
        Me.RadioButton501.TabStop = True
        Me.RadioButton501.Tag = "詳細_介護予防短期医療_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton501.Text = "1.なし"
        Me.RadioButton501.UseVisualStyleBackColor = True
        '
        'Label340
        '
        Me.Label340.AutoSize = True
        Me.Label340.Location = New System.Drawing.Point(12, 320)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(125, 12)
        Me.Label340.TabIndex = 92
        Me.Label340.Text = "介護職員処遇改善加算"
        '
        'Panel174
        '
        Me.Panel174.Controls.Add(Me.RadioButton401)
        Me.Panel174.Controls.Add(Me.RadioButton402)
        Me.Panel174.Location = New System.Drawing.Point(175, 155)
        Me.Panel174.Name = "Panel174"
        Me.Panel174.Size = New System.Drawing.Size(297, 20)
        Me.Panel174.TabIndex = 91
        '
        'RadioButton401
        '
        Me.RadioButton401.AutoSize = True
        Me.RadioButton401.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton401.Name = "RadioButton401"
        Me.RadioButton401.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton401.TabIndex = 1
        Me.RadioButton401.TabStop = True
        Me.RadioButton401.Tag = "詳細_介護予防短期医療_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton401.Text = "2.あり"
        Me.RadioButton401.UseVisualStyleBackColor = True
        '
        'RadioButton402
        '
        Me.RadioButton402.AutoSize = True
        Me.RadioButton402.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton402.Name = "RadioButton402"
        Me.RadioButton402.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton402.TabIndex = 0
        Me.RadioButton402.TabStop = True
        Me.RadioButton402.Tag = "詳細_介護予防短期医療_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton402.Text = "1.なし"
        Me.RadioButton402.UseVisualStyleBackColor = True
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(12, 160)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(161, 12)
        Me.Label269.TabIndex = 90
        Me.Label269.Text = "若年性認知症利用者受入加算"
        '
        'Panel173
        '
        Me.Panel173.Controls.Add(Me.RadioButton729)
        Me.Panel173.Controls.Add(Me.RadioButton397)
        Me.Panel173.Controls.Add(Me.RadioButton398)
        Me.Panel173.Controls.Add(Me.RadioButton399)
        Me.Panel173.Controls.Add(Me.RadioButton400)
        Me.Panel173.Location = New System.Drawing.Point(175, 295)
        Me.Panel173.Name = "Panel173"
        Me.Panel173.Size = New System.Drawing.Size(443, 20)
        Me.Panel173.TabIndex = 89
        '
        'RadioButton729
        '
        Me.RadioButton729.AutoSize = True
        Me.RadioButton729.Location = New System.Drawing.Point(94, 3)
        Me.RadioButton729.Name = "RadioButton729"
        Me.RadioButton729.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton729.TabIndex = 4
        Me.RadioButton729.TabStop = True
        Me.RadioButton729.Tag = "詳細_介護予防短期医療_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton729.Text = "5.加算Ⅰイ"
        Me.RadioButton729.UseVisualStyleBackColor = True
        '
        'RadioButton397
        '
        Me.RadioButton397.AutoSize = True
        Me.RadioButton397.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton397.Name = "RadioButton397"
        Me.RadioButton397.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton397.TabIndex = 3
        Me.RadioButton397.TabStop = True
        Me.RadioButton397.Tag = "詳細_介護予防短期医療_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton397.Text = "4.加算Ⅲ"
        Me.RadioButton397.UseVisualStyleBackColor = True
        '
        'RadioButton398
        '
        Me.RadioButton398.AutoSize = True
        Me.RadioButton398.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton398.Name = "RadioButton398"
        Me.RadioButton398.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton398.TabIndex = 2
        Me.RadioButton398.TabStop = True
        Me.RadioButton398.Tag = "詳細_介護予防短期医療_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton398.Text = "3.加算Ⅱ"
        Me.RadioButton398.UseVisualStyleBackColor = True
        '
        'RadioButton399
        '
        Me.RadioButton399.AutoSize = True
        Me.RadioButton399.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton399.Name = "RadioButton399"
        Me.RadioButton399.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton399.TabIndex = 1
        Me.RadioButton399.TabStop = True
        Me.RadioButton399.Tag = "詳細_介護予防短期医療_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton399.Text = "2.加算Ⅰロ"
        Me.RadioButton399.UseVisualStyleBackColor = True
        '
        'RadioButton400
        '
        Me.RadioButton400.AutoSize = True
        Me.RadioButton400.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton400.Name = "RadioButton400"
        Me.RadioButton400.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton400.TabIndex = 0
        Me.RadioButton400.TabStop = True
        Me.RadioButton400.Tag = "詳細_介護予防短期医療_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton400.Text = "1.なし"
        Me.RadioButton400.UseVisualStyleBackColor = True
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(12, 300)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(138, 12)
        Me.Label268.TabIndex = 88
        Me.Label268.Text = "サービス提供体制強化加算"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton190)
        Me.Panel2.Controls.Add(Me.RadioButton36)
        Me.Panel2.Controls.Add(Me.RadioButton37)
        Me.Panel2.Controls.Add(Me.RadioButton38)
        Me.Panel2.Controls.Add(Me.RadioButton39)
        Me.Panel2.Controls.Add(Me.RadioButton40)
        Me.Panel2.Location = New System.Drawing.Point(175, 255)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(444, 40)
        Me.Panel2.TabIndex = 50
        '
        'RadioButton190
        '
        Me.RadioButton190.AutoSize = True
        Me.RadioButton190.Location = New System.Drawing.Point(328, 21)
        Me.RadioButton190.Name = "RadioButton190"
        Me.RadioButton190.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton190.TabIndex = 7
        Me.RadioButton190.TabStop = True
        Me.RadioButton190.Tag = "詳細_介護予防短期医療_リハビリ体制,varchar,50,7.なし"
        Me.RadioButton190.Text = "7.なし"
        Me.RadioButton190.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(115, 16)
        Me.RadioButton36.TabIndex = 6
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Tag = "詳細_介護予防短期医療_リハビリ体制,varchar,50,5.精神科作業療法"
        Me.RadioButton36.Text = "5.精神科作業療法"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(183, 21)
        Me.RadioButton37.Name = "RadioButton37"
    End Sub
End Class
