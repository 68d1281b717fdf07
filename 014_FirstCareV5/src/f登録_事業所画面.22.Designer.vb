Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart21()
        Me.Panel317.Size = New System.Drawing.Size(297, 20)
        Me.Panel317.TabIndex = 15
        '
        'radio栄養改善A6_あり
        '
        Me.radio栄養改善A6_あり.AutoSize = True
        Me.radio栄養改善A6_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio栄養改善A6_あり.Name = "radio栄養改善A6_あり"
        Me.radio栄養改善A6_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio栄養改善A6_あり.TabIndex = 1
        Me.radio栄養改善A6_あり.TabStop = True
        Me.radio栄養改善A6_あり.Tag = "詳細_通所型サービスA6_栄養改善体制,varchar,50,2.あり"
        Me.radio栄養改善A6_あり.Text = "2.あり"
        Me.radio栄養改善A6_あり.UseVisualStyleBackColor = True
        '
        'radio栄養改善A6_なし
        '
        Me.radio栄養改善A6_なし.AutoSize = True
        Me.radio栄養改善A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio栄養改善A6_なし.Name = "radio栄養改善A6_なし"
        Me.radio栄養改善A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio栄養改善A6_なし.TabIndex = 0
        Me.radio栄養改善A6_なし.TabStop = True
        Me.radio栄養改善A6_なし.Tag = "詳細_通所型サービスA6_栄養改善体制,varchar,50,1.なし"
        Me.radio栄養改善A6_なし.Text = "1.なし"
        Me.radio栄養改善A6_なし.UseVisualStyleBackColor = True
        '
        'Label547
        '
        Me.Label547.AutoSize = True
        Me.Label547.Location = New System.Drawing.Point(15, 80)
        Me.Label547.Name = "Label547"
        Me.Label547.Size = New System.Drawing.Size(113, 12)
        Me.Label547.TabIndex = 8
        Me.Label547.Text = "運動器機能向上体制"
        '
        'Label548
        '
        Me.Label548.AutoSize = True
        Me.Label548.Location = New System.Drawing.Point(15, 160)
        Me.Label548.Name = "Label548"
        Me.Label548.Size = New System.Drawing.Size(155, 12)
        Me.Label548.TabIndex = 5
        Me.Label548.Text = "事業所評価加算[申出]の有無"
        '
        'Label549
        '
        Me.Label549.AutoSize = True
        Me.Label549.Location = New System.Drawing.Point(15, 120)
        Me.Label549.Name = "Label549"
        Me.Label549.Size = New System.Drawing.Size(101, 12)
        Me.Label549.TabIndex = 4
        Me.Label549.Text = "口腔機能向上体制"
        '
        'Label550
        '
        Me.Label550.AutoSize = True
        Me.Label550.Location = New System.Drawing.Point(15, 100)
        Me.Label550.Name = "Label550"
        Me.Label550.Size = New System.Drawing.Size(77, 12)
        Me.Label550.TabIndex = 3
        Me.Label550.Text = "栄養改善体制"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(25, 328)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox15.TabIndex = 29
        Me.CheckBox15.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'grp39_介護予防短期痴呆共同
        '
        Me.grp39_介護予防短期痴呆共同.Controls.Add(Me.GroupBox57)
        Me.grp39_介護予防短期痴呆共同.Controls.Add(Me.GroupBox18)
        Me.grp39_介護予防短期痴呆共同.Controls.Add(Me.GroupBox22)
        Me.grp39_介護予防短期痴呆共同.Location = New System.Drawing.Point(3, 10479)
        Me.grp39_介護予防短期痴呆共同.Name = "grp39_介護予防短期痴呆共同"
        Me.grp39_介護予防短期痴呆共同.Size = New System.Drawing.Size(915, 223)
        Me.grp39_介護予防短期痴呆共同.TabIndex = 124
        Me.grp39_介護予防短期痴呆共同.TabStop = False
        Me.grp39_介護予防短期痴呆共同.Text = "39.介護予防認知症対応型共同生活介護（短期利用型）"
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.RadioButton506)
        Me.GroupBox57.Controls.Add(Me.RadioButton507)
        Me.GroupBox57.Location = New System.Drawing.Point(11, 20)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(110, 61)
        Me.GroupBox57.TabIndex = 96
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "施設等の区分"
        '
        'RadioButton506
        '
        Me.RadioButton506.AutoSize = True
        Me.RadioButton506.Location = New System.Drawing.Point(15, 17)
        Me.RadioButton506.Name = "RadioButton506"
        Me.RadioButton506.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton506.TabIndex = 4
        Me.RadioButton506.TabStop = True
        Me.RadioButton506.Tag = "詳細_介護予防短期痴呆共同_施設区分,varchar,50,1.Ⅰ型"
        Me.RadioButton506.Text = "1.Ⅰ型"
        Me.RadioButton506.UseVisualStyleBackColor = True
        '
        'RadioButton507
        '
        Me.RadioButton507.AutoSize = True
        Me.RadioButton507.Location = New System.Drawing.Point(15, 37)
        Me.RadioButton507.Name = "RadioButton507"
        Me.RadioButton507.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton507.TabIndex = 0
        Me.RadioButton507.TabStop = True
        Me.RadioButton507.Tag = "詳細_介護予防短期痴呆共同_施設区分,varchar,50,2.Ⅱ型"
        Me.RadioButton507.Text = "2.Ⅱ型"
        Me.RadioButton507.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label185)
        Me.GroupBox18.Controls.Add(Me.Label186)
        Me.GroupBox18.Controls.Add(Me.TextBox22)
        Me.GroupBox18.Controls.Add(Me.Label187)
        Me.GroupBox18.Controls.Add(Me.ComboBox15)
        Me.GroupBox18.Controls.Add(Me.Label188)
        Me.GroupBox18.Location = New System.Drawing.Point(9, 92)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox18.TabIndex = 24
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "割引率・適用条件"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(20, 55)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(50, 12)
        Me.Label185.TabIndex = 17
        Me.Label185.Text = "（コメント）"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(111, 20)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(11, 12)
        Me.Label186.TabIndex = 16
        Me.Label186.Text = "%"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(75, 15)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(33, 19)
        Me.TextBox22.TabIndex = 15
        Me.TextBox22.Tag = "種類39_割引_介護予防短期痴呆共同,varchar,10"
        Me.TextBox22.Text = "12.34"
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(16, 20)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(41, 12)
        Me.Label187.TabIndex = 13
        Me.Label187.Text = "割引率"
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox15.TabIndex = 12
        Me.ComboBox15.Tag = "種類39_コメント_介護予防短期痴呆共同"
        Me.ComboBox15.Text = "1.なし"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(16, 40)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(53, 12)
        Me.Label188.TabIndex = 11
        Me.Label188.Text = "適用条件"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Panel441)
        Me.GroupBox22.Controls.Add(Me.Label697)
        Me.GroupBox22.Controls.Add(Me.Panel179)
        Me.GroupBox22.Controls.Add(Me.Panel212)
        Me.GroupBox22.Controls.Add(Me.Label274)
        Me.GroupBox22.Controls.Add(Me.Label342)
        Me.GroupBox22.Controls.Add(Me.Panel181)
        Me.GroupBox22.Controls.Add(Me.Label276)
        Me.GroupBox22.Controls.Add(Me.Panel182)
        Me.GroupBox22.Controls.Add(Me.Label277)
        Me.GroupBox22.Controls.Add(Me.Panel111)
        Me.GroupBox22.Controls.Add(Me.Label189)
        Me.GroupBox22.Controls.Add(Me.Panel112)
        Me.GroupBox22.Controls.Add(Me.Label190)
        Me.GroupBox22.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(634, 191)
        Me.GroupBox22.TabIndex = 21
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "その他該当する体制等"
        '
        'Panel441
        '
        Me.Panel441.Controls.Add(Me.RadioButton1112)
        Me.Panel441.Controls.Add(Me.RadioButton1113)
        Me.Panel441.Controls.Add(Me.RadioButton1114)
        Me.Panel441.Location = New System.Drawing.Point(179, 140)
        Me.Panel441.Name = "Panel441"
        Me.Panel441.Size = New System.Drawing.Size(297, 20)
        Me.Panel441.TabIndex = 189
        '
        'RadioButton1112
        '
        Me.RadioButton1112.AutoSize = True
        Me.RadioButton1112.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1112.Name = "RadioButton1112"
        Me.RadioButton1112.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1112.TabIndex = 10
        Me.RadioButton1112.TabStop = True
        Me.RadioButton1112.Tag = "詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1112.Text = "2.加算Ⅰ"
        Me.RadioButton1112.UseVisualStyleBackColor = True
        '
        'RadioButton1113
        '
        Me.RadioButton1113.AutoSize = True
        Me.RadioButton1113.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1113.Name = "RadioButton1113"
        Me.RadioButton1113.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1113.TabIndex = 11
        Me.RadioButton1113.TabStop = True
        Me.RadioButton1113.Tag = "詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1113.Text = "3.加算Ⅱ"
        Me.RadioButton1113.UseVisualStyleBackColor = True
        '
        'RadioButton1114
        '
        Me.RadioButton1114.AutoSize = True
        Me.RadioButton1114.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1114.Name = "RadioButton1114"
        Me.RadioButton1114.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1114.TabIndex = 5
        Me.RadioButton1114.TabStop = True
        Me.RadioButton1114.Tag = "詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1114.Text = "1.なし"
        Me.RadioButton1114.UseVisualStyleBackColor = True
        '
        'Label697
        '
        Me.Label697.AutoSize = True
        Me.Label697.Location = New System.Drawing.Point(15, 140)
        Me.Label697.Name = "Label697"
        Me.Label697.Size = New System.Drawing.Size(161, 24)
        Me.Label697.TabIndex = 188
        Me.Label697.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel179
        '
        Me.Panel179.Controls.Add(Me.RadioButton776)
        Me.Panel179.Controls.Add(Me.RadioButton414)
        Me.Panel179.Controls.Add(Me.RadioButton415)
        Me.Panel179.Controls.Add(Me.RadioButton416)
        Me.Panel179.Controls.Add(Me.RadioButton417)
        Me.Panel179.Location = New System.Drawing.Point(179, 95)
        Me.Panel179.Name = "Panel179"
        Me.Panel179.Size = New System.Drawing.Size(449, 20)
        Me.Panel179.TabIndex = 101
        '
        'RadioButton776
        '
        Me.RadioButton776.AutoSize = True
        Me.RadioButton776.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton776.Name = "RadioButton776"
        Me.RadioButton776.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton776.TabIndex = 4
        Me.RadioButton776.TabStop = True
        Me.RadioButton776.Tag = "詳細_介護予防短期痴呆共同_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton776.Text = "5.加算Ⅰイ"
        Me.RadioButton776.UseVisualStyleBackColor = True
        '
        'RadioButton414
        '
        Me.RadioButton414.AutoSize = True
        Me.RadioButton414.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton414.Name = "RadioButton414"
        Me.RadioButton414.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton414.TabIndex = 3
        Me.RadioButton414.TabStop = True
        Me.RadioButton414.Tag = "詳細_介護予防短期痴呆共同_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton414.Text = "4.加算Ⅲ"
        Me.RadioButton414.UseVisualStyleBackColor = True
        '
        'RadioButton415
        '
        Me.RadioButton415.AutoSize = True
        Me.RadioButton415.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton415.Name = "RadioButton415"
        Me.RadioButton415.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton415.TabIndex = 2
        Me.RadioButton415.TabStop = True
        Me.RadioButton415.Tag = "詳細_介護予防短期痴呆共同_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton415.Text = "3.加算Ⅱ"
        Me.RadioButton415.UseVisualStyleBackColor = True
        '
        'RadioButton416
        '
        Me.RadioButton416.AutoSize = True
        Me.RadioButton416.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton416.Name = "RadioButton416"
        Me.RadioButton416.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton416.TabIndex = 1
        Me.RadioButton416.TabStop = True
        Me.RadioButton416.Tag = "詳細_介護予防短期痴呆共同_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton416.Text = "2.加算Ⅰロ"
        Me.RadioButton416.UseVisualStyleBackColor = True
        '
        'RadioButton417
        '
        Me.RadioButton417.AutoSize = True
        Me.RadioButton417.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton417.Name = "RadioButton417"
        Me.RadioButton417.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton417.TabIndex = 0
        Me.RadioButton417.TabStop = True
        Me.RadioButton417.Tag = "詳細_介護予防短期痴呆共同_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton417.Text = "1.なし"
        Me.RadioButton417.UseVisualStyleBackColor = True
        '
        'Panel212
        '
        Me.Panel212.Controls.Add(Me.RadioButton863)
        Me.Panel212.Controls.Add(Me.RadioButton777)
        Me.Panel212.Controls.Add(Me.RadioButton510)
        Me.Panel212.Controls.Add(Me.RadioButton511)
        Me.Panel212.Controls.Add(Me.RadioButton512)
        Me.Panel212.Controls.Add(Me.RadioButton513)
        Me.Panel212.Location = New System.Drawing.Point(179, 115)
        Me.Panel212.Name = "Panel212"
        Me.Panel212.Size = New System.Drawing.Size(450, 20)
        Me.Panel212.TabIndex = 98
        '
        'RadioButton863
        '
        Me.RadioButton863.AutoSize = True
        Me.RadioButton863.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton863.Name = "RadioButton863"
        Me.RadioButton863.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton863.TabIndex = 10
        Me.RadioButton863.TabStop = True
        Me.RadioButton863.Tag = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton863.Text = "6.加算Ⅰ"
        Me.RadioButton863.UseVisualStyleBackColor = True
        '
        'RadioButton777
        '
        Me.RadioButton777.AutoSize = True
        Me.RadioButton777.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton777.Name = "RadioButton777"
        Me.RadioButton777.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton777.TabIndex = 9
        Me.RadioButton777.TabStop = True
        Me.RadioButton777.Tag = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton777.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton777.UseVisualStyleBackColor = True
        '
        'RadioButton510
        '
        Me.RadioButton510.AutoSize = True
        Me.RadioButton510.Location = New System.Drawing.Point(362, 3)
        Me.RadioButton510.Name = "RadioButton510"
        Me.RadioButton510.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton510.TabIndex = 8
        Me.RadioButton510.TabStop = True
        Me.RadioButton510.Tag = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton510.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton510.UseVisualStyleBackColor = True
        '
        'RadioButton511
        '
        Me.RadioButton511.AutoSize = True
        Me.RadioButton511.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton511.Name = "RadioButton511"
        Me.RadioButton511.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton511.TabIndex = 7
        Me.RadioButton511.TabStop = True
        Me.RadioButton511.Tag = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton511.Text = "3.加算Ⅳ"
        Me.RadioButton511.UseVisualStyleBackColor = True
        '
        'RadioButton512
        '
        Me.RadioButton512.AutoSize = True
        Me.RadioButton512.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton512.Name = "RadioButton512"
        Me.RadioButton512.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton512.TabIndex = 6
        Me.RadioButton512.TabStop = True
        Me.RadioButton512.Tag = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton512.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton512.UseVisualStyleBackColor = True
        '
        'RadioButton513
        '
        Me.RadioButton513.AutoSize = True
        Me.RadioButton513.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton513.Name = "RadioButton513"
        Me.RadioButton513.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton513.TabIndex = 5
        Me.RadioButton513.TabStop = True
        Me.RadioButton513.Tag = "詳細_介護予防短期痴呆共同_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton513.Text = "1.なし"
        Me.RadioButton513.UseVisualStyleBackColor = True
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(15, 100)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(138, 12)
        Me.Label274.TabIndex = 100
        Me.Label274.Text = "サービス提供体制強化加算"
        '
        'Label342
        '
        Me.Label342.AutoSize = True
        Me.Label342.Location = New System.Drawing.Point(15, 120)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(125, 12)
        Me.Label342.TabIndex = 97
        Me.Label342.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel181
        '
        Me.Panel181.Controls.Add(Me.RadioButton775)
        Me.Panel181.Controls.Add(Me.RadioButton421)
        Me.Panel181.Controls.Add(Me.RadioButton422)
        Me.Panel181.Location = New System.Drawing.Point(179, 55)
        Me.Panel181.Name = "Panel181"
        Me.Panel181.Size = New System.Drawing.Size(297, 20)
        Me.Panel181.TabIndex = 97
        '
        'RadioButton775
        '
        Me.RadioButton775.AutoSize = True
        Me.RadioButton775.Location = New System.Drawing.Point(183, 2)
        Me.RadioButton775.Name = "RadioButton775"
        Me.RadioButton775.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton775.TabIndex = 2
        Me.RadioButton775.TabStop = True
        Me.RadioButton775.Tag = "詳細_介護予防短期痴呆共同_夜間支援体制加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton775.Text = "3.加算Ⅱ"
        Me.RadioButton775.UseVisualStyleBackColor = True
        '
        'RadioButton421
        '
        Me.RadioButton421.AutoSize = True
        Me.RadioButton421.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton421.Name = "RadioButton421"
        Me.RadioButton421.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton421.TabIndex = 1
        Me.RadioButton421.TabStop = True
        Me.RadioButton421.Tag = "詳細_介護予防短期痴呆共同_夜間支援体制加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton421.Text = "2.加算Ⅰ"
        Me.RadioButton421.UseVisualStyleBackColor = True
        '
        'RadioButton422
        '
        Me.RadioButton422.AutoSize = True
        Me.RadioButton422.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton422.Name = "RadioButton422"
        Me.RadioButton422.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton422.TabIndex = 0
        Me.RadioButton422.TabStop = True
        Me.RadioButton422.Tag = "詳細_介護予防短期痴呆共同_夜間支援体制加算,varchar,50,1.なし"
        Me.RadioButton422.Text = "1.なし"
        Me.RadioButton422.UseVisualStyleBackColor = True
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(15, 60)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(101, 12)
        Me.Label276.TabIndex = 96
        Me.Label276.Text = "夜間支援体制加算"
        '
        'Panel182
        '
        Me.Panel182.Controls.Add(Me.RadioButton423)
        Me.Panel182.Controls.Add(Me.RadioButton424)
        Me.Panel182.Location = New System.Drawing.Point(179, 75)
        Me.Panel182.Name = "Panel182"
        Me.Panel182.Size = New System.Drawing.Size(297, 20)
        Me.Panel182.TabIndex = 95
        '
        'RadioButton423
        '
        Me.RadioButton423.AutoSize = True
        Me.RadioButton423.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton423.Name = "RadioButton423"
        Me.RadioButton423.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton423.TabIndex = 1
        Me.RadioButton423.TabStop = True
        Me.RadioButton423.Tag = "詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton423.Text = "2.あり"
        Me.RadioButton423.UseVisualStyleBackColor = True
        '
        'RadioButton424
        '
        Me.RadioButton424.AutoSize = True
        Me.RadioButton424.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton424.Name = "RadioButton424"
        Me.RadioButton424.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton424.TabIndex = 0
        Me.RadioButton424.TabStop = True
        Me.RadioButton424.Tag = "詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton424.Text = "1.なし"
        Me.RadioButton424.UseVisualStyleBackColor = True
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(15, 80)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(161, 12)
        Me.Label277.TabIndex = 94
        Me.Label277.Text = "若年性認知症利用者受入加算"
        '
        'Panel111
        '
        Me.Panel111.Controls.Add(Me.RadioButton9)
        Me.Panel111.Controls.Add(Me.RadioButton10)
        Me.Panel111.Location = New System.Drawing.Point(179, 35)
        Me.Panel111.Name = "Panel111"
        Me.Panel111.Size = New System.Drawing.Size(297, 20)
        Me.Panel111.TabIndex = 51
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton9.TabIndex = 1
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "詳細_介護予防短期痴呆共同_職員欠員,varchar,50,2.介護従業者"
        Me.RadioButton9.Text = "2.介護従業者"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton10.TabIndex = 0
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Tag = "詳細_介護予防短期痴呆共同_職員欠員,varchar,50,1.なし"
        Me.RadioButton10.Text = "1.なし"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(15, 40)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(148, 12)
        Me.Label189.TabIndex = 17
        Me.Label189.Text = "職員の欠員による減算の状況"
        '
        'Panel112
        '
        Me.Panel112.Controls.Add(Me.RadioButton11)
        Me.Panel112.Controls.Add(Me.RadioButton12)
        Me.Panel112.Location = New System.Drawing.Point(179, 15)
        Me.Panel112.Name = "Panel112"
        Me.Panel112.Size = New System.Drawing.Size(297, 20)
        Me.Panel112.TabIndex = 16
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Tag = "詳細_介護予防短期痴呆共同_夜間勤務条件,varchar,50,6.減算型"
        Me.RadioButton11.Text = "6.減算型"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Tag = "詳細_介護予防短期痴呆共同_夜間勤務条件,varchar,50,1.基準型"
        Me.RadioButton12.Text = "1.基準型"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(15, 20)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(101, 12)
        Me.Label190.TabIndex = 8
        Me.Label190.Text = "夜間勤務条件基準"
        '
        'grp22_短期老健
        '
        Me.grp22_短期老健.Controls.Add(Me.GroupBox11)
        Me.grp22_短期老健.Controls.Add(Me.GroupBox85)
        Me.grp22_短期老健.Controls.Add(Me.GroupBox7)
        Me.grp22_短期老健.Location = New System.Drawing.Point(3, 8064)
        Me.grp22_短期老健.Name = "grp22_短期老健"
        Me.grp22_短期老健.Size = New System.Drawing.Size(915, 430)
        Me.grp22_短期老健.TabIndex = 102
        Me.grp22_短期老健.TabStop = False
        Me.grp22_短期老健.Text = "22.短期入所老健"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Panel434)
        Me.GroupBox11.Controls.Add(Me.Label686)
        Me.GroupBox11.Controls.Add(Me.Panel416)
        Me.GroupBox11.Controls.Add(Me.Label671)
        Me.GroupBox11.Controls.Add(Me.Panel411)
        Me.GroupBox11.Controls.Add(Me.Label666)
        Me.GroupBox11.Controls.Add(Me.Panel410)
        Me.GroupBox11.Controls.Add(Me.Label665)
        Me.GroupBox11.Controls.Add(Me.Panel206)
        Me.GroupBox11.Controls.Add(Me.Label336)
        Me.GroupBox11.Controls.Add(Me.Panel167)
        Me.GroupBox11.Controls.Add(Me.Label262)
        Me.GroupBox11.Controls.Add(Me.Panel166)
        Me.GroupBox11.Controls.Add(Me.Label261)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.Panel165)
        Me.GroupBox11.Controls.Add(Me.Panel32)
        Me.GroupBox11.Controls.Add(Me.Label260)
        Me.GroupBox11.Controls.Add(Me.Panel12)
        Me.GroupBox11.Controls.Add(Me.Label12)
        Me.GroupBox11.Controls.Add(Me.Panel13)
        Me.GroupBox11.Controls.Add(Me.Label15)
        Me.GroupBox11.Controls.Add(Me.Panel25)
        Me.GroupBox11.Controls.Add(Me.Panel28)
        Me.GroupBox11.Controls.Add(Me.Panel3)
        Me.GroupBox11.Controls.Add(Me.Panel30)
        Me.GroupBox11.Controls.Add(Me.Label9)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.Panel37)
        Me.GroupBox11.Controls.Add(Me.Panel38)
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Controls.Add(Me.Label57)
        Me.GroupBox11.Location = New System.Drawing.Point(275, 19)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(634, 402)
        Me.GroupBox11.TabIndex = 39
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "その他該当する体制等"
        '
        'Panel434
        '
        Me.Panel434.Controls.Add(Me.RadioButton1091)
        Me.Panel434.Controls.Add(Me.RadioButton1092)
        Me.Panel434.Controls.Add(Me.RadioButton1093)
        Me.Panel434.Location = New System.Drawing.Point(196, 360)
        Me.Panel434.Name = "Panel434"
        Me.Panel434.Size = New System.Drawing.Size(297, 20)
        Me.Panel434.TabIndex = 172
        '
        'RadioButton1091
        '
        Me.RadioButton1091.AutoSize = True
        Me.RadioButton1091.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1091.Name = "RadioButton1091"
        Me.RadioButton1091.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1091.TabIndex = 10
        Me.RadioButton1091.TabStop = True
        Me.RadioButton1091.Tag = "詳細_短期老健_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1091.Text = "2.加算Ⅰ"
        Me.RadioButton1091.UseVisualStyleBackColor = True
        '
        'RadioButton1092
        '
        Me.RadioButton1092.AutoSize = True
        Me.RadioButton1092.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1092.Name = "RadioButton1092"
        Me.RadioButton1092.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1092.TabIndex = 11
        Me.RadioButton1092.TabStop = True
        Me.RadioButton1092.Tag = "詳細_短期老健_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1092.Text = "3.加算Ⅱ"
        Me.RadioButton1092.UseVisualStyleBackColor = True
        '
        'RadioButton1093
        '
        Me.RadioButton1093.AutoSize = True
        Me.RadioButton1093.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1093.Name = "RadioButton1093"
        Me.RadioButton1093.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1093.TabIndex = 5
        Me.RadioButton1093.TabStop = True
        Me.RadioButton1093.Tag = "詳細_短期老健_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1093.Text = "1.なし"
        Me.RadioButton1093.UseVisualStyleBackColor = True
        '
        'Label686
        '
        Me.Label686.AutoSize = True
        Me.Label686.Location = New System.Drawing.Point(15, 360)
        Me.Label686.Name = "Label686"
        Me.Label686.Size = New System.Drawing.Size(161, 24)
        Me.Label686.TabIndex = 171
        Me.Label686.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel416
        '
        Me.Panel416.Controls.Add(Me.RadioButton1070)
        Me.Panel416.Controls.Add(Me.RadioButton1071)
        Me.Panel416.Location = New System.Drawing.Point(196, 255)
        Me.Panel416.Name = "Panel416"
        Me.Panel416.Size = New System.Drawing.Size(297, 20)
        Me.Panel416.TabIndex = 91
        '
        'RadioButton1070
        '
        Me.RadioButton1070.AutoSize = True
        Me.RadioButton1070.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1070.Name = "RadioButton1070"
        Me.RadioButton1070.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1070.TabIndex = 1
        Me.RadioButton1070.TabStop = True
        Me.RadioButton1070.Tag = "詳細_短期老健_療養体制維持特別加算Ⅱ,varchar,50,2.あり"
        Me.RadioButton1070.Text = "2.あり"
        Me.RadioButton1070.UseVisualStyleBackColor = True
        '
        'RadioButton1071
        '
        Me.RadioButton1071.AutoSize = True
        Me.RadioButton1071.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1071.Name = "RadioButton1071"
        Me.RadioButton1071.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1071.TabIndex = 0
        Me.RadioButton1071.TabStop = True
        Me.RadioButton1071.Tag = "詳細_短期老健_療養体制維持特別加算Ⅱ,varchar,50,1.なし"
        Me.RadioButton1071.Text = "1.なし"
        Me.RadioButton1071.UseVisualStyleBackColor = True
        '
        'Label671
        '
        Me.Label671.AutoSize = True
        Me.Label671.Location = New System.Drawing.Point(15, 260)
        Me.Label671.Name = "Label671"
        Me.Label671.Size = New System.Drawing.Size(137, 12)
        Me.Label671.TabIndex = 90
        Me.Label671.Text = "療養体制維持特別加算Ⅱ"
        '
        'Panel411
        '
        Me.Panel411.Controls.Add(Me.radio短期老健_在宅復帰在宅療養支援機能加算_3)
        Me.Panel411.Controls.Add(Me.radio短期老健_在宅復帰在宅療養支援機能加算_2)
        Me.Panel411.Controls.Add(Me.radio短期老健_在宅復帰在宅療養支援機能加算_1)
        Me.Panel411.Location = New System.Drawing.Point(196, 175)
        Me.Panel411.Name = "Panel411"
        Me.Panel411.Size = New System.Drawing.Size(297, 20)
        Me.Panel411.TabIndex = 89
        '
        'radio短期老健_在宅復帰在宅療養支援機能加算_3
        '
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.AutoSize = True
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.Location = New System.Drawing.Point(183, 3)
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.Name = "radio短期老健_在宅復帰在宅療養支援機能加算_3"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.Size = New System.Drawing.Size(67, 16)
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.TabIndex = 2
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.TabStop = True
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.Tag = "詳細_短期老健_在宅復帰・在宅療養支援機能加算,varchar,50,3.加算Ⅱ"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.Text = "3.加算Ⅱ"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_3.UseVisualStyleBackColor = True
        '
        'radio短期老健_在宅復帰在宅療養支援機能加算_2
        '
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.AutoSize = True
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.Location = New System.Drawing.Point(93, 3)
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.Name = "radio短期老健_在宅復帰在宅療養支援機能加算_2"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.Size = New System.Drawing.Size(67, 16)
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.TabIndex = 1
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.TabStop = True
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.Tag = "詳細_短期老健_在宅復帰・在宅療養支援機能加算,varchar,50,2.加算Ⅰ"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.Text = "2.加算Ⅰ"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_2.UseVisualStyleBackColor = True
        '
        'radio短期老健_在宅復帰在宅療養支援機能加算_1
        '
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.AutoSize = True
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.Location = New System.Drawing.Point(3, 3)
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.Name = "radio短期老健_在宅復帰在宅療養支援機能加算_1"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.Size = New System.Drawing.Size(50, 16)
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.TabIndex = 0
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.TabStop = True
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.Tag = "詳細_短期老健_在宅復帰・在宅療養支援機能加算,varchar,50,1.なし"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.Text = "1.なし"
        Me.radio短期老健_在宅復帰在宅療養支援機能加算_1.UseVisualStyleBackColor = True
        '
        'Label666
        '
        Me.Label666.AutoSize = True
        Me.Label666.Location = New System.Drawing.Point(15, 180)
        Me.Label666.Name = "Label666"
        Me.Label666.Size = New System.Drawing.Size(179, 12)
        Me.Label666.TabIndex = 88
        Me.Label666.Text = "在宅復帰・在宅療養支援機能加算"
        '
        'Panel410
        '
        Me.Panel410.Controls.Add(Me.RadioButton1063)
        Me.Panel410.Controls.Add(Me.RadioButton1064)
        Me.Panel410.Controls.Add(Me.RadioButton1065)
        Me.Panel410.Location = New System.Drawing.Point(196, 295)
        Me.Panel410.Name = "Panel410"
        Me.Panel410.Size = New System.Drawing.Size(297, 20)
        Me.Panel410.TabIndex = 87
        '
        'RadioButton1063
        '
        Me.RadioButton1063.AutoSize = True
        Me.RadioButton1063.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1063.Name = "RadioButton1063"
        Me.RadioButton1063.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1063.TabIndex = 3
        Me.RadioButton1063.TabStop = True
        Me.RadioButton1063.Tag = "詳細_短期老健_認知症専門ケア加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton1063.Text = "3.加算Ⅱ"
        Me.RadioButton1063.UseVisualStyleBackColor = True
        '
        'RadioButton1064
        '
        Me.RadioButton1064.AutoSize = True
        Me.RadioButton1064.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1064.Name = "RadioButton1064"
        Me.RadioButton1064.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1064.TabIndex = 1
        Me.RadioButton1064.TabStop = True
        Me.RadioButton1064.Tag = "詳細_短期老健_認知症専門ケア加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton1064.Text = "2.加算Ⅰ"
        Me.RadioButton1064.UseVisualStyleBackColor = True
        '
        'RadioButton1065
        '
        Me.RadioButton1065.AutoSize = True
        Me.RadioButton1065.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1065.Name = "RadioButton1065"
        Me.RadioButton1065.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1065.TabIndex = 0
        Me.RadioButton1065.TabStop = True
        Me.RadioButton1065.Tag = "詳細_短期老健_認知症専門ケア加算,varchar,50,1.なし"
        Me.RadioButton1065.Text = "1.なし"
        Me.RadioButton1065.UseVisualStyleBackColor = True
        '
        'Label665
        '
        Me.Label665.AutoSize = True
        Me.Label665.Location = New System.Drawing.Point(15, 300)
        Me.Label665.Name = "Label665"
        Me.Label665.Size = New System.Drawing.Size(107, 12)
        Me.Label665.TabIndex = 86
        Me.Label665.Text = "認知症専門ケア加算"
        '
        'Panel206
        '
        Me.Panel206.Controls.Add(Me.RadioButton856)
        Me.Panel206.Controls.Add(Me.RadioButton112)
        Me.Panel206.Controls.Add(Me.RadioButton480)
        Me.Panel206.Controls.Add(Me.RadioButton481)
        Me.Panel206.Controls.Add(Me.RadioButton482)
        Me.Panel206.Controls.Add(Me.RadioButton483)
        Me.Panel206.Location = New System.Drawing.Point(196, 335)
        Me.Panel206.Name = "Panel206"
        Me.Panel206.Size = New System.Drawing.Size(435, 20)
        Me.Panel206.TabIndex = 79
        '
        'RadioButton856
        '
        Me.RadioButton856.AutoSize = True
        Me.RadioButton856.Location = New System.Drawing.Point(59, 3)
        Me.RadioButton856.Name = "RadioButton856"
        Me.RadioButton856.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton856.TabIndex = 10
        Me.RadioButton856.TabStop = True
        Me.RadioButton856.Tag = "詳細_短期老健_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton856.Text = "6.加算Ⅰ"
        Me.RadioButton856.UseVisualStyleBackColor = True
        '
        'RadioButton112
        '
        Me.RadioButton112.AutoSize = True
        Me.RadioButton112.Location = New System.Drawing.Point(132, 3)
        Me.RadioButton112.Name = "RadioButton112"
        Me.RadioButton112.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton112.TabIndex = 9
        Me.RadioButton112.TabStop = True
        Me.RadioButton112.Tag = "詳細_短期老健_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton112.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton112.UseVisualStyleBackColor = True
        '
        'RadioButton480
        '
        Me.RadioButton480.AutoSize = True
        Me.RadioButton480.Location = New System.Drawing.Point(363, 3)
        Me.RadioButton480.Name = "RadioButton480"
        Me.RadioButton480.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton480.TabIndex = 8
        Me.RadioButton480.TabStop = True
        Me.RadioButton480.Tag = "詳細_短期老健_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton480.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton480.UseVisualStyleBackColor = True
        '
        'RadioButton481
        '
        Me.RadioButton481.AutoSize = True
        Me.RadioButton481.Location = New System.Drawing.Point(286, 3)
        Me.RadioButton481.Name = "RadioButton481"
        Me.RadioButton481.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton481.TabIndex = 7
        Me.RadioButton481.TabStop = True
        Me.RadioButton481.Tag = "詳細_短期老健_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton481.Text = "3.加算Ⅳ"
        Me.RadioButton481.UseVisualStyleBackColor = True
        '
        'RadioButton482
        '
        Me.RadioButton482.AutoSize = True
        Me.RadioButton482.Location = New System.Drawing.Point(209, 3)
        Me.RadioButton482.Name = "RadioButton482"
        Me.RadioButton482.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton482.TabIndex = 6
        Me.RadioButton482.TabStop = True
        Me.RadioButton482.Tag = "詳細_短期老健_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton482.Text = "2.加算Ⅲ"
        Me.RadioButton482.UseVisualStyleBackColor = True
        '
        'RadioButton483
        '
        Me.RadioButton483.AutoSize = True
        Me.RadioButton483.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton483.Name = "RadioButton483"
        Me.RadioButton483.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton483.TabIndex = 5
        Me.RadioButton483.TabStop = True
        Me.RadioButton483.Tag = "詳細_短期老健_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton483.Text = "1.なし"
        Me.RadioButton483.UseVisualStyleBackColor = True
        '
        'Label336
        '
        Me.Label336.AutoSize = True
        Me.Label336.Location = New System.Drawing.Point(15, 340)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(125, 12)
        Me.Label336.TabIndex = 78
        Me.Label336.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel167
        '
        Me.Panel167.Controls.Add(Me.RadioButton111)
        Me.Panel167.Controls.Add(Me.RadioButton378)
        Me.Panel167.Controls.Add(Me.RadioButton379)
        Me.Panel167.Controls.Add(Me.RadioButton380)
        Me.Panel167.Controls.Add(Me.RadioButton381)
        Me.Panel167.Location = New System.Drawing.Point(196, 315)
        Me.Panel167.Name = "Panel167"
        Me.Panel167.Size = New System.Drawing.Size(435, 20)
        Me.Panel167.TabIndex = 77
        '
        'RadioButton111
        '
        Me.RadioButton111.AutoSize = True
        Me.RadioButton111.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton111.Name = "RadioButton111"
        Me.RadioButton111.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton111.TabIndex = 4
        Me.RadioButton111.TabStop = True
        Me.RadioButton111.Tag = "詳細_短期老健_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton111.Text = "5.加算Ⅰイ"
        Me.RadioButton111.UseVisualStyleBackColor = True
        '
        'RadioButton378
        '
        Me.RadioButton378.AutoSize = True
        Me.RadioButton378.Location = New System.Drawing.Point(363, 3)
        Me.RadioButton378.Name = "RadioButton378"
        Me.RadioButton378.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton378.TabIndex = 3
        Me.RadioButton378.TabStop = True
        Me.RadioButton378.Tag = "詳細_短期老健_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton378.Text = "4.加算Ⅲ"
        Me.RadioButton378.UseVisualStyleBackColor = True
        '
        'RadioButton379
        '
        Me.RadioButton379.AutoSize = True
        Me.RadioButton379.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton379.Name = "RadioButton379"
        Me.RadioButton379.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton379.TabIndex = 2
        Me.RadioButton379.TabStop = True
        Me.RadioButton379.Tag = "詳細_短期老健_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton379.Text = "3.加算Ⅱ"
        Me.RadioButton379.UseVisualStyleBackColor = True
        '
        'RadioButton380
        '
        Me.RadioButton380.AutoSize = True
        Me.RadioButton380.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton380.Name = "RadioButton380"
        Me.RadioButton380.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton380.TabIndex = 1
        Me.RadioButton380.TabStop = True
        Me.RadioButton380.Tag = "詳細_短期老健_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton380.Text = "2.加算Ⅰロ"
        Me.RadioButton380.UseVisualStyleBackColor = True
        '
        'RadioButton381
        '
        Me.RadioButton381.AutoSize = True
        Me.RadioButton381.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton381.Name = "RadioButton381"
        Me.RadioButton381.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton381.TabIndex = 0
        Me.RadioButton381.TabStop = True
        Me.RadioButton381.Tag = "詳細_短期老健_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton381.Text = "1.なし"
        Me.RadioButton381.UseVisualStyleBackColor = True
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(15, 320)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(138, 12)
        Me.Label262.TabIndex = 76
        Me.Label262.Text = "サービス提供体制強化加算"
        '
        'Panel166
        '
        Me.Panel166.Controls.Add(Me.RadioButton115)
        Me.Panel166.Controls.Add(Me.RadioButton377)
        Me.Panel166.Location = New System.Drawing.Point(196, 155)
        Me.Panel166.Name = "Panel166"
        Me.Panel166.Size = New System.Drawing.Size(297, 20)
        Me.Panel166.TabIndex = 75
        '
        'RadioButton115
        '
        Me.RadioButton115.AutoSize = True
        Me.RadioButton115.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton115.Name = "RadioButton115"
        Me.RadioButton115.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton115.TabIndex = 1
        Me.RadioButton115.TabStop = True
        Me.RadioButton115.Tag = "詳細_短期老健_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton115.Text = "2.あり"
        Me.RadioButton115.UseVisualStyleBackColor = True
        '
        'RadioButton377
        '
        Me.RadioButton377.AutoSize = True
        Me.RadioButton377.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton377.Name = "RadioButton377"
        Me.RadioButton377.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton377.TabIndex = 0
        Me.RadioButton377.TabStop = True
        Me.RadioButton377.Tag = "詳細_短期老健_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton377.Text = "1.なし"
        Me.RadioButton377.UseVisualStyleBackColor = True
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(15, 160)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(161, 12)
        Me.Label261.TabIndex = 74
        Me.Label261.Text = "若年性認知症利用者受入加算"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(15, 200)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(53, 12)
        Me.Label55.TabIndex = 50
        Me.Label55.Text = "送迎体制"
        '
        'Panel165
        '
        Me.Panel165.Controls.Add(Me.RadioButton375)
        Me.Panel165.Controls.Add(Me.RadioButton376)
        Me.Panel165.Location = New System.Drawing.Point(196, 95)
        Me.Panel165.Name = "Panel165"
        Me.Panel165.Size = New System.Drawing.Size(297, 20)
        Me.Panel165.TabIndex = 56
        '
        'RadioButton375
        '
        Me.RadioButton375.AutoSize = True
        Me.RadioButton375.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton375.Name = "RadioButton375"
        Me.RadioButton375.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton375.TabIndex = 1
        Me.RadioButton375.TabStop = True
        Me.RadioButton375.Tag = "詳細_短期老健_夜勤職員配置加算,varchar,50,2.あり"
        Me.RadioButton375.Text = "2.あり"
        Me.RadioButton375.UseVisualStyleBackColor = True
        '
        'RadioButton376
        '
        Me.RadioButton376.AutoSize = True
        Me.RadioButton376.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton376.Name = "RadioButton376"
        Me.RadioButton376.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton376.TabIndex = 0
        Me.RadioButton376.TabStop = True
        Me.RadioButton376.Tag = "詳細_短期老健_夜勤職員配置加算,varchar,50,1.なし"
        Me.RadioButton376.Text = "1.なし"
    End Sub


End Class
