Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        '
        'RadioButton604
        '
        Me.RadioButton604.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton604.TabIndex = 7
        Me.RadioButton604.TabStop = True
        Me.RadioButton604.Tag = "詳細_複合型サービス_特別管理体制,varchar,50,2.対応可"
        Me.RadioButton604.Text = "2.対応可"
        Me.RadioButton604.UseVisualStyleBackColor = True
        '
        'RadioButton605
        '
        Me.RadioButton605.AutoSize = True
        Me.RadioButton605.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton605.Name = "RadioButton605"
        Me.RadioButton605.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton605.TabIndex = 6
        Me.RadioButton605.TabStop = True
        Me.RadioButton605.Tag = "詳細_複合型サービス_特別管理体制,varchar,50,1.対応不可"
        Me.RadioButton605.Text = "1.対応不可"
        Me.RadioButton605.UseVisualStyleBackColor = True
        '
        'Panel233
        '
        Me.Panel233.Controls.Add(Me.RadioButton607)
        Me.Panel233.Controls.Add(Me.RadioButton600)
        Me.Panel233.Controls.Add(Me.RadioButton601)
        Me.Panel233.Controls.Add(Me.RadioButton602)
        Me.Panel233.Controls.Add(Me.RadioButton603)
        Me.Panel233.Location = New System.Drawing.Point(179, 215)
        Me.Panel233.Name = "Panel233"
        Me.Panel233.Size = New System.Drawing.Size(436, 20)
        Me.Panel233.TabIndex = 89
        '
        'RadioButton607
        '
        Me.RadioButton607.AutoSize = True
        Me.RadioButton607.Location = New System.Drawing.Point(73, 2)
        Me.RadioButton607.Name = "RadioButton607"
        Me.RadioButton607.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton607.TabIndex = 4
        Me.RadioButton607.TabStop = True
        Me.RadioButton607.Tag = "詳細_複合型サービス_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton607.Text = "5.加算Ⅰイ"
        Me.RadioButton607.UseVisualStyleBackColor = True
        '
        'RadioButton600
        '
        Me.RadioButton600.AutoSize = True
        Me.RadioButton600.Location = New System.Drawing.Point(362, 2)
        Me.RadioButton600.Name = "RadioButton600"
        Me.RadioButton600.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton600.TabIndex = 3
        Me.RadioButton600.TabStop = True
        Me.RadioButton600.Tag = "詳細_複合型サービス_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton600.Text = "4.加算Ⅲ"
        Me.RadioButton600.UseVisualStyleBackColor = True
        '
        'RadioButton601
        '
        Me.RadioButton601.AutoSize = True
        Me.RadioButton601.Location = New System.Drawing.Point(277, 2)
        Me.RadioButton601.Name = "RadioButton601"
        Me.RadioButton601.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton601.TabIndex = 2
        Me.RadioButton601.TabStop = True
        Me.RadioButton601.Tag = "詳細_複合型サービス_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton601.Text = "3.加算Ⅱ"
        Me.RadioButton601.UseVisualStyleBackColor = True
        '
        'RadioButton602
        '
        Me.RadioButton602.AutoSize = True
        Me.RadioButton602.Location = New System.Drawing.Point(175, 2)
        Me.RadioButton602.Name = "RadioButton602"
        Me.RadioButton602.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton602.TabIndex = 1
        Me.RadioButton602.TabStop = True
        Me.RadioButton602.Tag = "詳細_複合型サービス_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton602.Text = "2.加算Ⅰロ"
        Me.RadioButton602.UseVisualStyleBackColor = True
        '
        'RadioButton603
        '
        Me.RadioButton603.AutoSize = True
        Me.RadioButton603.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton603.Name = "RadioButton603"
        Me.RadioButton603.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton603.TabIndex = 0
        Me.RadioButton603.TabStop = True
        Me.RadioButton603.Tag = "詳細_複合型サービス_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton603.Text = "1.なし"
        Me.RadioButton603.UseVisualStyleBackColor = True
        '
        'Label378
        '
        Me.Label378.AutoSize = True
        Me.Label378.Location = New System.Drawing.Point(15, 220)
        Me.Label378.Name = "Label378"
        Me.Label378.Size = New System.Drawing.Size(138, 12)
        Me.Label378.TabIndex = 88
        Me.Label378.Text = "サービス提供体制強化加算"
        '
        'Panel238
        '
        Me.Panel238.Controls.Add(Me.RadioButton606)
        Me.Panel238.Controls.Add(Me.RadioButton610)
        Me.Panel238.Location = New System.Drawing.Point(179, 95)
        Me.Panel238.Name = "Panel238"
        Me.Panel238.Size = New System.Drawing.Size(297, 20)
        Me.Panel238.TabIndex = 97
        '
        'RadioButton606
        '
        Me.RadioButton606.AutoSize = True
        Me.RadioButton606.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton606.Name = "RadioButton606"
        Me.RadioButton606.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton606.TabIndex = 5
        Me.RadioButton606.TabStop = True
        Me.RadioButton606.Tag = "詳細_複合型サービス_緊急時訪問看護加算,varchar,50,2.あり"
        Me.RadioButton606.Text = "2.あり"
        Me.RadioButton606.UseVisualStyleBackColor = True
        '
        'RadioButton610
        '
        Me.RadioButton610.AutoSize = True
        Me.RadioButton610.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton610.Name = "RadioButton610"
        Me.RadioButton610.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton610.TabIndex = 4
        Me.RadioButton610.TabStop = True
        Me.RadioButton610.Tag = "詳細_複合型サービス_緊急時訪問看護加算,varchar,50,1.なし"
        Me.RadioButton610.Text = "1.なし"
        Me.RadioButton610.UseVisualStyleBackColor = True
        '
        'Label377
        '
        Me.Label377.AutoSize = True
        Me.Label377.Location = New System.Drawing.Point(15, 140)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New System.Drawing.Size(92, 12)
        Me.Label377.TabIndex = 96
        Me.Label377.Text = "ターミナルケア体制"
        '
        'Label379
        '
        Me.Label379.AutoSize = True
        Me.Label379.Location = New System.Drawing.Point(15, 120)
        Me.Label379.Name = "Label379"
        Me.Label379.Size = New System.Drawing.Size(77, 12)
        Me.Label379.TabIndex = 95
        Me.Label379.Text = "特別管理体制"
        '
        'Label381
        '
        Me.Label381.AutoSize = True
        Me.Label381.Location = New System.Drawing.Point(15, 100)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(113, 12)
        Me.Label381.TabIndex = 94
        Me.Label381.Text = "緊急時訪問看護加算"
        '
        'MyDate3
        '
        Me.MyDate3._MyIsReadOnly = False
        Me.MyDate3._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate3._MyIsボタン表示 = True
        Me.MyDate3._My日付 = New Date(CType(0, Long))
        Me.MyDate3.BackColor = System.Drawing.Color.White
        Me.MyDate3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate3.Location = New System.Drawing.Point(89, 23)
        Me.MyDate3.Name = "MyDate3"
        Me.MyDate3.NotChanging = False
        Me.MyDate3.Size = New System.Drawing.Size(126, 19)
        Me.MyDate3.TabIndex = 90
        Me.MyDate3.Tag = "詳細_複合型サービス_事業開始日,datetime"
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Location = New System.Drawing.Point(18, 27)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(65, 12)
        Me.Label370.TabIndex = 89
        Me.Label370.Text = "事業開始日"
        '
        'GroupBox82
        '
        Me.GroupBox82.Controls.Add(Me.Label371)
        Me.GroupBox82.Controls.Add(Me.ComboBox19)
        Me.GroupBox82.Location = New System.Drawing.Point(9, 60)
        Me.GroupBox82.Name = "GroupBox82"
        Me.GroupBox82.Size = New System.Drawing.Size(259, 50)
        Me.GroupBox82.TabIndex = 26
        Me.GroupBox82.TabStop = False
        Me.GroupBox82.Text = "独自報酬基準"
        '
        'Label371
        '
        Me.Label371.AutoSize = True
        Me.Label371.Location = New System.Drawing.Point(16, 23)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(89, 12)
        Me.Label371.TabIndex = 89
        Me.Label371.Text = "市町村独自加算"
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(111, 19)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox19.TabIndex = 56
        Me.ComboBox19.Tag = "詳細_複合型サービス_市町村独自加算,varchar,50"
        '
        'GroupBox83
        '
        Me.GroupBox83.Controls.Add(Me.Label372)
        Me.GroupBox83.Controls.Add(Me.Label373)
        Me.GroupBox83.Controls.Add(Me.TextBox29)
        Me.GroupBox83.Controls.Add(Me.Label374)
        Me.GroupBox83.Controls.Add(Me.ComboBox20)
        Me.GroupBox83.Controls.Add(Me.Label375)
        Me.GroupBox83.Location = New System.Drawing.Point(9, 135)
        Me.GroupBox83.Name = "GroupBox83"
        Me.GroupBox83.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox83.TabIndex = 25
        Me.GroupBox83.TabStop = False
        Me.GroupBox83.Text = "割引率・適用条件"
        '
        'Label372
        '
        Me.Label372.AutoSize = True
        Me.Label372.Location = New System.Drawing.Point(20, 55)
        Me.Label372.Name = "Label372"
        Me.Label372.Size = New System.Drawing.Size(50, 12)
        Me.Label372.TabIndex = 17
        Me.Label372.Text = "（コメント）"
        '
        'Label373
        '
        Me.Label373.AutoSize = True
        Me.Label373.Location = New System.Drawing.Point(111, 20)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(11, 12)
        Me.Label373.TabIndex = 16
        Me.Label373.Text = "%"
        '
        'TextBox29
        '
        Me.TextBox29.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox29.Location = New System.Drawing.Point(75, 15)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(33, 19)
        Me.TextBox29.TabIndex = 15
        Me.TextBox29.Tag = "種類77_割引_複合型サービス,varchar,10"
        Me.TextBox29.Text = "12.34"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label374
        '
        Me.Label374.AutoSize = True
        Me.Label374.Location = New System.Drawing.Point(16, 20)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(41, 12)
        Me.Label374.TabIndex = 13
        Me.Label374.Text = "割引率"
        '
        'ComboBox20
        '
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox20.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox20.TabIndex = 12
        Me.ComboBox20.Tag = "種類77_コメント_複合型サービス,varchar,100"
        Me.ComboBox20.Text = "1.なし"
        '
        'Label375
        '
        Me.Label375.AutoSize = True
        Me.Label375.Location = New System.Drawing.Point(16, 40)
        Me.Label375.Name = "Label375"
        Me.Label375.Size = New System.Drawing.Size(53, 12)
        Me.Label375.TabIndex = 11
        Me.Label375.Text = "適用条件"
        '
        'grp76_定期巡回随時訪問介護看護
        '
        Me.grp76_定期巡回随時訪問介護看護.Controls.Add(Me.GroupBox89)
        Me.grp76_定期巡回随時訪問介護看護.Controls.Add(Me.GroupBox86)
        Me.grp76_定期巡回随時訪問介護看護.Controls.Add(Me.GroupBox87)
        Me.grp76_定期巡回随時訪問介護看護.Controls.Add(Me.GroupBox88)
        Me.grp76_定期巡回随時訪問介護看護.Location = New System.Drawing.Point(3, 11744)
        Me.grp76_定期巡回随時訪問介護看護.Name = "grp76_定期巡回随時訪問介護看護"
        Me.grp76_定期巡回随時訪問介護看護.Size = New System.Drawing.Size(915, 369)
        Me.grp76_定期巡回随時訪問介護看護.TabIndex = 129
        Me.grp76_定期巡回随時訪問介護看護.TabStop = False
        Me.grp76_定期巡回随時訪問介護看護.Text = "76.定期巡回・随時対応型訪問介護看護"
        '
        'GroupBox89
        '
        Me.GroupBox89.Controls.Add(Me.Label384)
        Me.GroupBox89.Controls.Add(Me.Label385)
        Me.GroupBox89.Controls.Add(Me.TextBox30)
        Me.GroupBox89.Controls.Add(Me.Label386)
        Me.GroupBox89.Controls.Add(Me.ComboBox22)
        Me.GroupBox89.Controls.Add(Me.Label387)
        Me.GroupBox89.Location = New System.Drawing.Point(8, 289)
        Me.GroupBox89.Name = "GroupBox89"
        Me.GroupBox89.Size = New System.Drawing.Size(256, 73)
        Me.GroupBox89.TabIndex = 28
        Me.GroupBox89.TabStop = False
        Me.GroupBox89.Text = "割引率・適用条件"
        '
        'Label384
        '
        Me.Label384.AutoSize = True
        Me.Label384.Location = New System.Drawing.Point(20, 55)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(50, 12)
        Me.Label384.TabIndex = 17
        Me.Label384.Text = "（コメント）"
        '
        'Label385
        '
        Me.Label385.AutoSize = True
        Me.Label385.Location = New System.Drawing.Point(111, 20)
        Me.Label385.Name = "Label385"
        Me.Label385.Size = New System.Drawing.Size(11, 12)
        Me.Label385.TabIndex = 16
        Me.Label385.Text = "%"
        '
        'TextBox30
        '
        Me.TextBox30.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox30.Location = New System.Drawing.Point(75, 15)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(33, 19)
        Me.TextBox30.TabIndex = 15
        Me.TextBox30.Tag = "種類76_割引_定期巡回随時訪問介護看護,varchar,10"
        Me.TextBox30.Text = "12.34"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label386
        '
        Me.Label386.AutoSize = True
        Me.Label386.Location = New System.Drawing.Point(16, 20)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(41, 12)
        Me.Label386.TabIndex = 13
        Me.Label386.Text = "割引率"
        '
        'ComboBox22
        '
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox22.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox22.TabIndex = 12
        Me.ComboBox22.Tag = "種類76_コメント_定期巡回随時訪問介護看護,varchar,100"
        Me.ComboBox22.Text = "1.なし"
        '
        'Label387
        '
        Me.Label387.AutoSize = True
        Me.Label387.Location = New System.Drawing.Point(16, 40)
        Me.Label387.Name = "Label387"
        Me.Label387.Size = New System.Drawing.Size(53, 12)
        Me.Label387.TabIndex = 11
        Me.Label387.Text = "適用条件"
        '
        'GroupBox86
        '
        Me.GroupBox86.Controls.Add(Me.Label382)
        Me.GroupBox86.Controls.Add(Me.ComboBox21)
        Me.GroupBox86.Location = New System.Drawing.Point(7, 105)
        Me.GroupBox86.Name = "GroupBox86"
        Me.GroupBox86.Size = New System.Drawing.Size(257, 47)
        Me.GroupBox86.TabIndex = 27
        Me.GroupBox86.TabStop = False
        Me.GroupBox86.Text = "独自報酬基準"
        '
        'Label382
        '
        Me.Label382.AutoSize = True
        Me.Label382.Location = New System.Drawing.Point(16, 22)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(89, 12)
        Me.Label382.TabIndex = 89
        Me.Label382.Text = "市町村独自加算"
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(111, 18)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox21.TabIndex = 56
        Me.ComboBox21.Tag = "詳細_定期巡回随時訪問介護看護_市町村独自加算,varchar,50"
        '
        'GroupBox87
        '
        Me.GroupBox87.Controls.Add(Me.RadioButton619)
        Me.GroupBox87.Controls.Add(Me.RadioButton620)
        Me.GroupBox87.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox87.Name = "GroupBox87"
        Me.GroupBox87.Size = New System.Drawing.Size(111, 69)
        Me.GroupBox87.TabIndex = 22
        Me.GroupBox87.TabStop = False
        Me.GroupBox87.Text = "施設等の区分"
        '
        'RadioButton619
        '
        Me.RadioButton619.AutoSize = True
        Me.RadioButton619.Location = New System.Drawing.Point(14, 21)
        Me.RadioButton619.Name = "RadioButton619"
        Me.RadioButton619.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton619.TabIndex = 2
        Me.RadioButton619.TabStop = True
        Me.RadioButton619.Tag = "詳細_定期巡回随時訪問介護看護_施設区分,varchar,50,1.一体型"
        Me.RadioButton619.Text = "1.一体型"
        Me.RadioButton619.UseVisualStyleBackColor = True
        '
        'RadioButton620
        '
        Me.RadioButton620.AutoSize = True
        Me.RadioButton620.Location = New System.Drawing.Point(14, 42)
        Me.RadioButton620.Name = "RadioButton620"
        Me.RadioButton620.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton620.TabIndex = 1
        Me.RadioButton620.TabStop = True
        Me.RadioButton620.Tag = "詳細_定期巡回随時訪問介護看護_施設区分,varchar,50,2.連携型"
        Me.RadioButton620.Text = "2.連携型"
        Me.RadioButton620.UseVisualStyleBackColor = True
        '
        'GroupBox88
        '
        Me.GroupBox88.Controls.Add(Me.Panel447)
        Me.GroupBox88.Controls.Add(Me.Label709)
        Me.GroupBox88.Controls.Add(Me.Panel280)
        Me.GroupBox88.Controls.Add(Me.Label429)
        Me.GroupBox88.Controls.Add(Me.Panel279)
        Me.GroupBox88.Controls.Add(Me.Label428)
        Me.GroupBox88.Controls.Add(Me.Panel240)
        Me.GroupBox88.Controls.Add(Me.Panel239)
        Me.GroupBox88.Controls.Add(Me.Label383)
        Me.GroupBox88.Controls.Add(Me.Panel244)
        Me.GroupBox88.Controls.Add(Me.Label391)
        Me.GroupBox88.Controls.Add(Me.Panel245)
        Me.GroupBox88.Controls.Add(Me.Label392)
        Me.GroupBox88.Controls.Add(Me.Label393)
        Me.GroupBox88.Controls.Add(Me.Panel248)
        Me.GroupBox88.Controls.Add(Me.Panel249)
        Me.GroupBox88.Controls.Add(Me.Panel250)
        Me.GroupBox88.Controls.Add(Me.Label395)
        Me.GroupBox88.Controls.Add(Me.Label396)
        Me.GroupBox88.Controls.Add(Me.Label397)
        Me.GroupBox88.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox88.Name = "GroupBox88"
        Me.GroupBox88.Size = New System.Drawing.Size(634, 259)
        Me.GroupBox88.TabIndex = 21
        Me.GroupBox88.TabStop = False
        Me.GroupBox88.Text = "その他該当する体制等"
        '
        'Panel447
        '
        Me.Panel447.Controls.Add(Me.RadioButton1130)
        Me.Panel447.Controls.Add(Me.RadioButton1131)
        Me.Panel447.Controls.Add(Me.RadioButton1132)
        Me.Panel447.Location = New System.Drawing.Point(179, 200)
        Me.Panel447.Name = "Panel447"
        Me.Panel447.Size = New System.Drawing.Size(297, 20)
        Me.Panel447.TabIndex = 207
        '
        'RadioButton1130
        '
        Me.RadioButton1130.AutoSize = True
        Me.RadioButton1130.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1130.Name = "RadioButton1130"
        Me.RadioButton1130.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1130.TabIndex = 10
        Me.RadioButton1130.TabStop = True
        Me.RadioButton1130.Tag = "詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1130.Text = "2.加算Ⅰ"
        Me.RadioButton1130.UseVisualStyleBackColor = True
        '
        'RadioButton1131
        '
        Me.RadioButton1131.AutoSize = True
        Me.RadioButton1131.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1131.Name = "RadioButton1131"
        Me.RadioButton1131.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1131.TabIndex = 11
        Me.RadioButton1131.TabStop = True
        Me.RadioButton1131.Tag = "詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1131.Text = "3.加算Ⅱ"
        Me.RadioButton1131.UseVisualStyleBackColor = True
        '
        'RadioButton1132
        '
        Me.RadioButton1132.AutoSize = True
        Me.RadioButton1132.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1132.Name = "RadioButton1132"
        Me.RadioButton1132.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1132.TabIndex = 5
        Me.RadioButton1132.TabStop = True
        Me.RadioButton1132.Tag = "詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1132.Text = "1.なし"
        Me.RadioButton1132.UseVisualStyleBackColor = True
        '
        'Label709
        '
        Me.Label709.AutoSize = True
        Me.Label709.Location = New System.Drawing.Point(15, 200)
        Me.Label709.Name = "Label709"
        Me.Label709.Size = New System.Drawing.Size(161, 24)
        Me.Label709.TabIndex = 206
        Me.Label709.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel280
        '
        Me.Panel280.Controls.Add(Me.RadioButton733)
        Me.Panel280.Controls.Add(Me.RadioButton734)
        Me.Panel280.Location = New System.Drawing.Point(179, 135)
        Me.Panel280.Name = "Panel280"
        Me.Panel280.Size = New System.Drawing.Size(297, 20)
        Me.Panel280.TabIndex = 64
        '
        'RadioButton733
        '
        Me.RadioButton733.AutoSize = True
        Me.RadioButton733.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton733.Name = "RadioButton733"
        Me.RadioButton733.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton733.TabIndex = 3
        Me.RadioButton733.TabStop = True
        Me.RadioButton733.Tag = "詳細_定期巡回随時訪問介護看護_総合マネジメント体制強化加算,varchar,50,2.あり"
        Me.RadioButton733.Text = "2.あり"
        Me.RadioButton733.UseVisualStyleBackColor = True
        '
        'RadioButton734
        '
        Me.RadioButton734.AutoSize = True
        Me.RadioButton734.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton734.Name = "RadioButton734"
        Me.RadioButton734.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton734.TabIndex = 2
        Me.RadioButton734.TabStop = True
        Me.RadioButton734.Tag = "詳細_定期巡回随時訪問介護看護_総合マネジメント体制強化加算,varchar,50,1.なし"
        Me.RadioButton734.Text = "1.なし"
        Me.RadioButton734.UseVisualStyleBackColor = True
        '
        'Label429
        '
        Me.Label429.AutoSize = True
        Me.Label429.Location = New System.Drawing.Point(15, 140)
        Me.Label429.Name = "Label429"
        Me.Label429.Size = New System.Drawing.Size(155, 12)
        Me.Label429.TabIndex = 63
        Me.Label429.Text = "総合マネジメント体制強化加算"
        '
        'Panel279
        '
        Me.Panel279.Controls.Add(Me.RadioButton731)
        Me.Panel279.Controls.Add(Me.RadioButton732)
        Me.Panel279.Location = New System.Drawing.Point(179, 15)
        Me.Panel279.Name = "Panel279"
        Me.Panel279.Size = New System.Drawing.Size(297, 20)
        Me.Panel279.TabIndex = 62
        '
        'RadioButton731
        '
        Me.RadioButton731.AutoSize = True
        Me.RadioButton731.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton731.Name = "RadioButton731"
        Me.RadioButton731.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton731.TabIndex = 3
        Me.RadioButton731.TabStop = True
        Me.RadioButton731.Tag = "詳細_定期巡回随時訪問介護看護_特別地域,varchar,50,2.あり"
        Me.RadioButton731.Text = "2.あり"
        Me.RadioButton731.UseVisualStyleBackColor = True
        '
        'RadioButton732
        '
        Me.RadioButton732.AutoSize = True
        Me.RadioButton732.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton732.Name = "RadioButton732"
        Me.RadioButton732.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton732.TabIndex = 2
        Me.RadioButton732.TabStop = True
        Me.RadioButton732.Tag = "詳細_定期巡回随時訪問介護看護_特別地域,varchar,50,1.なし"
        Me.RadioButton732.Text = "1.なし"
        Me.RadioButton732.UseVisualStyleBackColor = True
        '
        'Label428
        '
        Me.Label428.AutoSize = True
        Me.Label428.Location = New System.Drawing.Point(15, 20)
        Me.Label428.Name = "Label428"
        Me.Label428.Size = New System.Drawing.Size(77, 12)
        Me.Label428.TabIndex = 61
        Me.Label428.Text = "特別地域加算"
        '
        'Panel240
        '
        Me.Panel240.Controls.Add(Me.RadioButton735)
        Me.Panel240.Controls.Add(Me.RadioButton615)
        Me.Panel240.Controls.Add(Me.RadioButton616)
        Me.Panel240.Controls.Add(Me.RadioButton617)
        Me.Panel240.Controls.Add(Me.RadioButton618)
        Me.Panel240.Location = New System.Drawing.Point(179, 155)
        Me.Panel240.Name = "Panel240"
        Me.Panel240.Size = New System.Drawing.Size(391, 20)
        Me.Panel240.TabIndex = 60
        '
        'RadioButton735
        '
        Me.RadioButton735.AutoSize = True
        Me.RadioButton735.Location = New System.Drawing.Point(66, 3)
        Me.RadioButton735.Name = "RadioButton735"
        Me.RadioButton735.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton735.TabIndex = 4
        Me.RadioButton735.TabStop = True
        Me.RadioButton735.Tag = "詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton735.Text = "5.加算Ⅰイ"
        Me.RadioButton735.UseVisualStyleBackColor = True
        '
        'RadioButton615
        '
        Me.RadioButton615.AutoSize = True
        Me.RadioButton615.Location = New System.Drawing.Point(300, 3)
        Me.RadioButton615.Name = "RadioButton615"
        Me.RadioButton615.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton615.TabIndex = 3
        Me.RadioButton615.TabStop = True
        Me.RadioButton615.Tag = "詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton615.Text = "4.加算Ⅲ"
        Me.RadioButton615.UseVisualStyleBackColor = True
        '
        'RadioButton616
        '
        Me.RadioButton616.AutoSize = True
        Me.RadioButton616.Location = New System.Drawing.Point(231, 3)
        Me.RadioButton616.Name = "RadioButton616"
        Me.RadioButton616.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton616.TabIndex = 2
        Me.RadioButton616.TabStop = True
        Me.RadioButton616.Tag = "詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton616.Text = "3.加算Ⅱ"
        Me.RadioButton616.UseVisualStyleBackColor = True
        '
        'RadioButton617
        '
        Me.RadioButton617.AutoSize = True
        Me.RadioButton617.Location = New System.Drawing.Point(147, 3)
        Me.RadioButton617.Name = "RadioButton617"
        Me.RadioButton617.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton617.TabIndex = 1
        Me.RadioButton617.TabStop = True
        Me.RadioButton617.Tag = "詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton617.Text = "2.加算Ⅰロ"
        Me.RadioButton617.UseVisualStyleBackColor = True
        '
        'RadioButton618
        '
        Me.RadioButton618.AutoSize = True
        Me.RadioButton618.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton618.Name = "RadioButton618"
        Me.RadioButton618.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton618.TabIndex = 0
        Me.RadioButton618.TabStop = True
        Me.RadioButton618.Tag = "詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton618.Text = "1.なし"
        Me.RadioButton618.UseVisualStyleBackColor = True
        '
        'Panel239
        '
        Me.Panel239.Controls.Add(Me.RadioButton869)
        Me.Panel239.Controls.Add(Me.RadioButton736)
        Me.Panel239.Controls.Add(Me.RadioButton611)
        Me.Panel239.Controls.Add(Me.RadioButton612)
        Me.Panel239.Controls.Add(Me.RadioButton613)
        Me.Panel239.Controls.Add(Me.RadioButton614)
        Me.Panel239.Location = New System.Drawing.Point(179, 175)
        Me.Panel239.Name = "Panel239"
        Me.Panel239.Size = New System.Drawing.Size(430, 20)
        Me.Panel239.TabIndex = 59
        '
        'RadioButton869
        '
        Me.RadioButton869.AutoSize = True
        Me.RadioButton869.Location = New System.Drawing.Point(60, 3)
        Me.RadioButton869.Name = "RadioButton869"
        Me.RadioButton869.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton869.TabIndex = 10
        Me.RadioButton869.TabStop = True
        Me.RadioButton869.Tag = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton869.Text = "6.加算Ⅰ"
        Me.RadioButton869.UseVisualStyleBackColor = True
        '
        'RadioButton736
        '
        Me.RadioButton736.AutoSize = True
        Me.RadioButton736.Location = New System.Drawing.Point(134, 3)
        Me.RadioButton736.Name = "RadioButton736"
        Me.RadioButton736.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton736.TabIndex = 9
        Me.RadioButton736.TabStop = True
        Me.RadioButton736.Tag = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton736.Text = "5.加算Ⅱ"
        Me.RadioButton736.UseVisualStyleBackColor = True
        '
        'RadioButton611
        '
        Me.RadioButton611.AutoSize = True
        Me.RadioButton611.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton611.Name = "RadioButton611"
        Me.RadioButton611.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton611.TabIndex = 8
        Me.RadioButton611.TabStop = True
        Me.RadioButton611.Tag = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton611.Text = "4.加算Ⅴ"
        Me.RadioButton611.UseVisualStyleBackColor = True
        '
        'RadioButton612
        '
        Me.RadioButton612.AutoSize = True
        Me.RadioButton612.Location = New System.Drawing.Point(290, 3)
        Me.RadioButton612.Name = "RadioButton612"
        Me.RadioButton612.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton612.TabIndex = 7
        Me.RadioButton612.TabStop = True
        Me.RadioButton612.Tag = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton612.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton612.UseVisualStyleBackColor = True
        '
        'RadioButton613
        '
        Me.RadioButton613.AutoSize = True
        Me.RadioButton613.Location = New System.Drawing.Point(212, 3)
        Me.RadioButton613.Name = "RadioButton613"
        Me.RadioButton613.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton613.TabIndex = 6
        Me.RadioButton613.TabStop = True
        Me.RadioButton613.Tag = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton613.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton613.UseVisualStyleBackColor = True
        '
        'RadioButton614
        '
        Me.RadioButton614.AutoSize = True
        Me.RadioButton614.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton614.Name = "RadioButton614"
        Me.RadioButton614.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton614.TabIndex = 5
        Me.RadioButton614.TabStop = True
        Me.RadioButton614.Tag = "詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton614.Text = "1.なし"
        Me.RadioButton614.UseVisualStyleBackColor = True
        '
        'Label383
        '
        Me.Label383.AutoSize = True
        Me.Label383.Location = New System.Drawing.Point(15, 180)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(125, 12)
        Me.Label383.TabIndex = 58
        Me.Label383.Text = "介護職員処遇改善加算"
        '
        'Panel244
        '
        Me.Panel244.Controls.Add(Me.RadioButton624)
        Me.Panel244.Controls.Add(Me.RadioButton625)
        Me.Panel244.Location = New System.Drawing.Point(179, 55)
        Me.Panel244.Name = "Panel244"
        Me.Panel244.Size = New System.Drawing.Size(297, 20)
        Me.Panel244.TabIndex = 28
        '
        'RadioButton624
        '
        Me.RadioButton624.AutoSize = True
        Me.RadioButton624.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton624.Name = "RadioButton624"
        Me.RadioButton624.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton624.TabIndex = 1
        Me.RadioButton624.TabStop = True
        Me.RadioButton624.Tag = "詳細_定期巡回随時訪問介護看護_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton624.Text = "2.該当"
        Me.RadioButton624.UseVisualStyleBackColor = True
        '
        'RadioButton625
        '
        Me.RadioButton625.AutoSize = True
        Me.RadioButton625.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton625.Name = "RadioButton625"
        Me.RadioButton625.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton625.TabIndex = 0
        Me.RadioButton625.TabStop = True
        Me.RadioButton625.Tag = "詳細_定期巡回随時訪問介護看護_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton625.Text = "1.非該当"
        Me.RadioButton625.UseVisualStyleBackColor = True
        '
        'Label391
        '
        Me.Label391.AutoSize = True
        Me.Label391.Location = New System.Drawing.Point(15, 60)
        Me.Label391.Name = "Label391"
        Me.Label391.Size = New System.Drawing.Size(121, 12)
        Me.Label391.TabIndex = 27
        Me.Label391.Text = "中山間地域加算(規模)"
        '
        'Panel245
        '
        Me.Panel245.Controls.Add(Me.RadioButton626)
        Me.Panel245.Controls.Add(Me.RadioButton627)
        Me.Panel245.Location = New System.Drawing.Point(179, 35)
        Me.Panel245.Name = "Panel245"
        Me.Panel245.Size = New System.Drawing.Size(297, 20)
        Me.Panel245.TabIndex = 26
        '
        'RadioButton626
        '
        Me.RadioButton626.AutoSize = True
        Me.RadioButton626.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton626.Name = "RadioButton626"
        Me.RadioButton626.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton626.TabIndex = 1
        Me.RadioButton626.TabStop = True
        Me.RadioButton626.Tag = "詳細_定期巡回随時訪問介護看護_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton626.Text = "2.該当"
        Me.RadioButton626.UseVisualStyleBackColor = True
        '
        'RadioButton627
        '
        Me.RadioButton627.AutoSize = True
        Me.RadioButton627.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton627.Name = "RadioButton627"
        Me.RadioButton627.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton627.TabIndex = 0
        Me.RadioButton627.TabStop = True
        Me.RadioButton627.Tag = "詳細_定期巡回随時訪問介護看護_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton627.Text = "1.非該当"
        Me.RadioButton627.UseVisualStyleBackColor = True
        '
        'Label392
        '
        Me.Label392.AutoSize = True
        Me.Label392.Location = New System.Drawing.Point(15, 40)
        Me.Label392.Name = "Label392"
        Me.Label392.Size = New System.Drawing.Size(121, 12)
        Me.Label392.TabIndex = 25
        Me.Label392.Text = "中山間地域加算(地域)"
        '
        'Label393
        '
        Me.Label393.AutoSize = True
        Me.Label393.Location = New System.Drawing.Point(15, 160)
        Me.Label393.Name = "Label393"
        Me.Label393.Size = New System.Drawing.Size(138, 12)
        Me.Label393.TabIndex = 23
        Me.Label393.Text = "サービス提供体制強化加算"
        '
        'Panel248
        '
        Me.Panel248.Controls.Add(Me.RadioButton632)
        Me.Panel248.Controls.Add(Me.RadioButton633)
        Me.Panel248.Location = New System.Drawing.Point(179, 115)
        Me.Panel248.Name = "Panel248"
        Me.Panel248.Size = New System.Drawing.Size(297, 20)
        Me.Panel248.TabIndex = 13
        '
        'RadioButton632
        '
        Me.RadioButton632.AutoSize = True
        Me.RadioButton632.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton632.Name = "RadioButton632"
        Me.RadioButton632.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton632.TabIndex = 9
        Me.RadioButton632.TabStop = True
        Me.RadioButton632.Tag = "詳細_定期巡回随時訪問介護看護_ターミナルケア体制,varchar,50,2.あり"
        Me.RadioButton632.Text = "2.あり"
        Me.RadioButton632.UseVisualStyleBackColor = True
        '
        'RadioButton633
        '
        Me.RadioButton633.AutoSize = True
        Me.RadioButton633.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton633.Name = "RadioButton633"
        Me.RadioButton633.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton633.TabIndex = 8
        Me.RadioButton633.TabStop = True
        Me.RadioButton633.Tag = "詳細_定期巡回随時訪問介護看護_ターミナルケア体制,varchar,50,1.なし"
        Me.RadioButton633.Text = "1.なし"
        Me.RadioButton633.UseVisualStyleBackColor = True
        '
        'Panel249
        '
        Me.Panel249.Controls.Add(Me.RadioButton634)
        Me.Panel249.Controls.Add(Me.RadioButton635)
        Me.Panel249.Location = New System.Drawing.Point(179, 95)
        Me.Panel249.Name = "Panel249"
        Me.Panel249.Size = New System.Drawing.Size(297, 20)
        Me.Panel249.TabIndex = 12
        '
        'RadioButton634
        '
        Me.RadioButton634.AutoSize = True
        Me.RadioButton634.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton634.Name = "RadioButton634"
        Me.RadioButton634.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton634.TabIndex = 7
        Me.RadioButton634.TabStop = True
        Me.RadioButton634.Tag = "詳細_定期巡回随時訪問介護看護_特別管理体制,varchar,50,2.対応可"
        Me.RadioButton634.Text = "2.対応可"
        Me.RadioButton634.UseVisualStyleBackColor = True
        '
        'RadioButton635
        '
        Me.RadioButton635.AutoSize = True
        Me.RadioButton635.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton635.Name = "RadioButton635"
        Me.RadioButton635.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton635.TabIndex = 6
        Me.RadioButton635.TabStop = True
        Me.RadioButton635.Tag = "詳細_定期巡回随時訪問介護看護_特別管理体制,varchar,50,1.対応不可"
        Me.RadioButton635.Text = "1.対応不可"
        Me.RadioButton635.UseVisualStyleBackColor = True
        '
        'Panel250
        '
        Me.Panel250.Controls.Add(Me.RadioButton636)
        Me.Panel250.Controls.Add(Me.RadioButton637)
        Me.Panel250.Location = New System.Drawing.Point(179, 75)
        Me.Panel250.Name = "Panel250"
        Me.Panel250.Size = New System.Drawing.Size(297, 20)
        Me.Panel250.TabIndex = 11
        '
        'RadioButton636
        '
        Me.RadioButton636.AutoSize = True
        Me.RadioButton636.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton636.Name = "RadioButton636"
        Me.RadioButton636.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton636.TabIndex = 5
        Me.RadioButton636.TabStop = True
        Me.RadioButton636.Tag = "詳細_定期巡回随時訪問介護看護_緊急時訪問看護加算,varchar,50,2.あり"
        Me.RadioButton636.Text = "2.あり"
        Me.RadioButton636.UseVisualStyleBackColor = True
        '
        'RadioButton637
        '
        Me.RadioButton637.AutoSize = True
        Me.RadioButton637.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton637.Name = "RadioButton637"
        Me.RadioButton637.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton637.TabIndex = 4
        Me.RadioButton637.TabStop = True
        Me.RadioButton637.Tag = "詳細_定期巡回随時訪問介護看護_緊急時訪問看護加算,varchar,50,1.なし"
        Me.RadioButton637.Text = "1.なし"
        Me.RadioButton637.UseVisualStyleBackColor = True
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(15, 120)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(92, 12)
        Me.Label395.TabIndex = 5
        Me.Label395.Text = "ターミナルケア体制"
        '
        'Label396
        '
        Me.Label396.AutoSize = True
        Me.Label396.Location = New System.Drawing.Point(15, 100)
        Me.Label396.Name = "Label396"
        Me.Label396.Size = New System.Drawing.Size(77, 12)
        Me.Label396.TabIndex = 4
        Me.Label396.Text = "特別管理体制"
        '
        'Label397
        '
        Me.Label397.AutoSize = True
        Me.Label397.Location = New System.Drawing.Point(15, 80)
        Me.Label397.Name = "Label397"
        Me.Label397.Size = New System.Drawing.Size(113, 12)
        Me.Label397.TabIndex = 3
        Me.Label397.Text = "緊急時訪問看護加算"
        '
        'grp66_予防通所リハ
        '
        Me.grp66_予防通所リハ.Controls.Add(Me.GroupBox58)
        Me.grp66_予防通所リハ.Controls.Add(Me.GroupBox40)
        Me.grp66_予防通所リハ.Controls.Add(Me.MyTime11)
        Me.grp66_予防通所リハ.Controls.Add(Me.Label201)
        Me.grp66_予防通所リハ.Controls.Add(Me.MyTime12)
        Me.grp66_予防通所リハ.Controls.Add(Me.Label202)
        Me.grp66_予防通所リハ.Controls.Add(Me.GroupBox29)
        Me.grp66_予防通所リハ.Controls.Add(Me.CheckBox8)
        Me.grp66_予防通所リハ.Location = New System.Drawing.Point(3, 6597)
        Me.grp66_予防通所リハ.Name = "grp66_予防通所リハ"
        Me.grp66_予防通所リハ.Size = New System.Drawing.Size(915, 353)
        Me.grp66_予防通所リハ.TabIndex = 120
        Me.grp66_予防通所リハ.TabStop = False
        Me.grp66_予防通所リハ.Text = "66.介護予防通所リハビリテーション"
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.RadioButton1003)
        Me.GroupBox58.Controls.Add(Me.RadioButton106)
        Me.GroupBox58.Controls.Add(Me.RadioButton107)
        Me.GroupBox58.Location = New System.Drawing.Point(20, 125)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(195, 81)
        Me.GroupBox58.TabIndex = 141
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "施設等の区分"
        '
        'RadioButton1003
        '
        Me.RadioButton1003.AutoSize = True
        Me.RadioButton1003.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1003.Location = New System.Drawing.Point(15, 57)
        Me.RadioButton1003.Name = "RadioButton1003"
        Me.RadioButton1003.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton1003.TabIndex = 10
        Me.RadioButton1003.TabStop = True
        Me.RadioButton1003.Tag = "詳細_介護予防通所リハ_施設区分_病院または老健,varchar,50,3.介護医療院"
        Me.RadioButton1003.Text = "3.介護医療院"
        Me.RadioButton1003.UseVisualStyleBackColor = True
        '
        'RadioButton106
        '
        Me.RadioButton106.AutoSize = True
        Me.RadioButton106.Location = New System.Drawing.Point(15, 17)
        Me.RadioButton106.Name = "RadioButton106"
        Me.RadioButton106.Size = New System.Drawing.Size(119, 16)
        Me.RadioButton106.TabIndex = 4
        Me.RadioButton106.TabStop = True
        Me.RadioButton106.Tag = "詳細_介護予防通所リハ_施設区分_病院または老健,varchar,50,1.病院または診療所"
        Me.RadioButton106.Text = "1.病院または診療所"
        Me.RadioButton106.UseVisualStyleBackColor = True
        '
        'RadioButton107
        '
        Me.RadioButton107.AutoSize = True
        Me.RadioButton107.Location = New System.Drawing.Point(15, 37)
        Me.RadioButton107.Name = "RadioButton107"
        Me.RadioButton107.Size = New System.Drawing.Size(127, 16)
        Me.RadioButton107.TabIndex = 0
        Me.RadioButton107.TabStop = True
        Me.RadioButton107.Tag = "詳細_介護予防通所リハ_施設区分_病院または老健,varchar,50,2.介護老人保健施設"
        Me.RadioButton107.Text = "2.介護老人保健施設"
        Me.RadioButton107.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Panel114)
        Me.GroupBox40.Location = New System.Drawing.Point(160, 20)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox40.TabIndex = 140
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "提供時間"
        '
        'Panel114
        '
        Me.Panel114.Controls.Add(Me.Label310)
        Me.Panel114.Controls.Add(Me.MyTime25)
        Me.Panel114.Controls.Add(Me.MyTime26)
        Me.Panel114.Controls.Add(Me.Label311)
        Me.Panel114.Controls.Add(Me.Label312)
        Me.Panel114.Controls.Add(Me.MyTime27)
        Me.Panel114.Controls.Add(Me.MyTime28)
        Me.Panel114.Controls.Add(Me.Label313)
        Me.Panel114.Controls.Add(Me.Label314)
        Me.Panel114.Controls.Add(Me.MyTime29)
        Me.Panel114.Controls.Add(Me.MyTime30)
        Me.Panel114.Controls.Add(Me.Label315)
        Me.Panel114.Location = New System.Drawing.Point(4, 14)
        Me.Panel114.Name = "Panel114"
        Me.Panel114.Size = New System.Drawing.Size(160, 72)
        Me.Panel114.TabIndex = 138
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Location = New System.Drawing.Point(8, 6)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(35, 12)
        Me.Label310.TabIndex = 123
        Me.Label310.Text = "単位1"
        '
        'MyTime25
        '
        Me.MyTime25.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime25.Location = New System.Drawing.Point(111, 48)
        Me.MyTime25.Name = "MyTime25"
        Me.MyTime25.Size = New System.Drawing.Size(38, 19)
        Me.MyTime25.TabIndex = 134
        Me.MyTime25.Tag = "詳細_介護予防通所リハ_単位3_終了時間,datetime"
        '
        'MyTime26
        '
        Me.MyTime26.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime26.Location = New System.Drawing.Point(48, 3)
        Me.MyTime26.Name = "MyTime26"
        Me.MyTime26.Size = New System.Drawing.Size(38, 19)
        Me.MyTime26.TabIndex = 124
        Me.MyTime26.Tag = "詳細_介護予防通所リハ_単位1_開始時間,datetime"
        '
        'Label311
        '
        Me.Label311.AutoSize = True
        Me.Label311.Location = New System.Drawing.Point(90, 52)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(17, 12)
        Me.Label311.TabIndex = 133
        Me.Label311.Text = "～"
        '
        'Label312
        '
        Me.Label312.AutoSize = True
        Me.Label312.Location = New System.Drawing.Point(90, 7)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(17, 12)
        Me.Label312.TabIndex = 125
        Me.Label312.Text = "～"
        '
        'MyTime27
        '
        Me.MyTime27.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime27.Location = New System.Drawing.Point(48, 48)
        Me.MyTime27.Name = "MyTime27"
        Me.MyTime27.Size = New System.Drawing.Size(38, 19)
        Me.MyTime27.TabIndex = 132
        Me.MyTime27.Tag = "詳細_介護予防通所リハ_単位3_開始時間,datetime"
        '
        'MyTime28
        '
        Me.MyTime28.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime28.Location = New System.Drawing.Point(111, 3)
        Me.MyTime28.Name = "MyTime28"
        Me.MyTime28.Size = New System.Drawing.Size(38, 19)
        Me.MyTime28.TabIndex = 126
        Me.MyTime28.Tag = "詳細_介護予防通所リハ_単位1_終了時間,datetime"
        '
        'Label313
        '
        Me.Label313.AutoSize = True
        Me.Label313.Location = New System.Drawing.Point(8, 51)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(35, 12)
        Me.Label313.TabIndex = 131
        Me.Label313.Text = "単位3"
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.Location = New System.Drawing.Point(8, 29)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(35, 12)
        Me.Label314.TabIndex = 127
        Me.Label314.Text = "単位2"
        '
        'MyTime29
        '
        Me.MyTime29.ImeMode = System.Windows.Forms.ImeMode.Disable
    End Sub

End Class
