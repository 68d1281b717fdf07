Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart20()
        '
        'RadioButton773
        '
        Me.RadioButton773.AutoSize = True
        Me.RadioButton773.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton773.Name = "RadioButton773"
        Me.RadioButton773.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton773.TabIndex = 4
        Me.RadioButton773.TabStop = True
        Me.RadioButton773.Tag = "詳細_短期痴呆共同_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton773.Text = "5.加算Ⅰイ"
        Me.RadioButton773.UseVisualStyleBackColor = True
        '
        'RadioButton410
        '
        Me.RadioButton410.AutoSize = True
        Me.RadioButton410.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton410.Name = "RadioButton410"
        Me.RadioButton410.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton410.TabIndex = 3
        Me.RadioButton410.TabStop = True
        Me.RadioButton410.Tag = "詳細_短期痴呆共同_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton410.Text = "4.加算Ⅲ"
        Me.RadioButton410.UseVisualStyleBackColor = True
        '
        'RadioButton411
        '
        Me.RadioButton411.AutoSize = True
        Me.RadioButton411.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton411.Name = "RadioButton411"
        Me.RadioButton411.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton411.TabIndex = 2
        Me.RadioButton411.TabStop = True
        Me.RadioButton411.Tag = "詳細_短期痴呆共同_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton411.Text = "3.加算Ⅱ"
        Me.RadioButton411.UseVisualStyleBackColor = True
        '
        'RadioButton412
        '
        Me.RadioButton412.AutoSize = True
        Me.RadioButton412.Location = New System.Drawing.Point(182, 3)
        Me.RadioButton412.Name = "RadioButton412"
        Me.RadioButton412.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton412.TabIndex = 1
        Me.RadioButton412.TabStop = True
        Me.RadioButton412.Tag = "詳細_短期痴呆共同_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton412.Text = "2.加算Ⅰロ"
        Me.RadioButton412.UseVisualStyleBackColor = True
        '
        'RadioButton413
        '
        Me.RadioButton413.AutoSize = True
        Me.RadioButton413.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton413.Name = "RadioButton413"
        Me.RadioButton413.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton413.TabIndex = 0
        Me.RadioButton413.TabStop = True
        Me.RadioButton413.Tag = "詳細_短期痴呆共同_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton413.Text = "1.なし"
        Me.RadioButton413.UseVisualStyleBackColor = True
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(15, 120)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(138, 12)
        Me.Label273.TabIndex = 92
        Me.Label273.Text = "サービス提供体制強化加算"
        '
        'Panel176
        '
        Me.Panel176.Controls.Add(Me.RadioButton772)
        Me.Panel176.Controls.Add(Me.RadioButton405)
        Me.Panel176.Controls.Add(Me.RadioButton406)
        Me.Panel176.Location = New System.Drawing.Point(179, 55)
        Me.Panel176.Name = "Panel176"
        Me.Panel176.Size = New System.Drawing.Size(297, 20)
        Me.Panel176.TabIndex = 89
        '
        'RadioButton772
        '
        Me.RadioButton772.AutoSize = True
        Me.RadioButton772.Location = New System.Drawing.Point(182, 3)
        Me.RadioButton772.Name = "RadioButton772"
        Me.RadioButton772.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton772.TabIndex = 2
        Me.RadioButton772.TabStop = True
        Me.RadioButton772.Tag = "詳細_短期痴呆共同_夜間支援体制加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton772.Text = "3.加算Ⅱ"
        Me.RadioButton772.UseVisualStyleBackColor = True
        '
        'RadioButton405
        '
        Me.RadioButton405.AutoSize = True
        Me.RadioButton405.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton405.Name = "RadioButton405"
        Me.RadioButton405.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton405.TabIndex = 1
        Me.RadioButton405.TabStop = True
        Me.RadioButton405.Tag = "詳細_短期痴呆共同_夜間支援体制加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton405.Text = "2.加算Ⅰ"
        Me.RadioButton405.UseVisualStyleBackColor = True
        '
        'RadioButton406
        '
        Me.RadioButton406.AutoSize = True
        Me.RadioButton406.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton406.Name = "RadioButton406"
        Me.RadioButton406.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton406.TabIndex = 0
        Me.RadioButton406.TabStop = True
        Me.RadioButton406.Tag = "詳細_短期痴呆共同_夜間支援体制加算,varchar,50,1.なし"
        Me.RadioButton406.Text = "1.なし"
        Me.RadioButton406.UseVisualStyleBackColor = True
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(15, 60)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(101, 12)
        Me.Label271.TabIndex = 88
        Me.Label271.Text = "夜間支援体制加算"
        '
        'Panel175
        '
        Me.Panel175.Controls.Add(Me.RadioButton403)
        Me.Panel175.Controls.Add(Me.RadioButton404)
        Me.Panel175.Location = New System.Drawing.Point(179, 75)
        Me.Panel175.Name = "Panel175"
        Me.Panel175.Size = New System.Drawing.Size(297, 20)
        Me.Panel175.TabIndex = 87
        '
        'RadioButton403
        '
        Me.RadioButton403.AutoSize = True
        Me.RadioButton403.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton403.Name = "RadioButton403"
        Me.RadioButton403.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton403.TabIndex = 1
        Me.RadioButton403.TabStop = True
        Me.RadioButton403.Tag = "詳細_短期痴呆共同_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton403.Text = "2.あり"
        Me.RadioButton403.UseVisualStyleBackColor = True
        '
        'RadioButton404
        '
        Me.RadioButton404.AutoSize = True
        Me.RadioButton404.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton404.Name = "RadioButton404"
        Me.RadioButton404.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton404.TabIndex = 0
        Me.RadioButton404.TabStop = True
        Me.RadioButton404.Tag = "詳細_短期痴呆共同_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton404.Text = "1.なし"
        Me.RadioButton404.UseVisualStyleBackColor = True
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(15, 80)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(161, 12)
        Me.Label270.TabIndex = 86
        Me.Label270.Text = "若年性認知症利用者受入加算"
        '
        'Panel108
        '
        Me.Panel108.Controls.Add(Me.RadioButton3)
        Me.Panel108.Controls.Add(Me.RadioButton4)
        Me.Panel108.Location = New System.Drawing.Point(179, 35)
        Me.Panel108.Name = "Panel108"
        Me.Panel108.Size = New System.Drawing.Size(297, 20)
        Me.Panel108.TabIndex = 52
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "詳細_短期痴呆共同_職員欠員,varchar,50,2.介護従業者"
        Me.RadioButton3.Text = "2.介護従業者"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "詳細_短期痴呆共同_職員欠員,varchar,50,1.なし"
        Me.RadioButton4.Text = "1.なし"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(15, 40)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(148, 12)
        Me.Label182.TabIndex = 17
        Me.Label182.Text = "職員の欠員による減算の状況"
        '
        'Panel109
        '
        Me.Panel109.Controls.Add(Me.RadioButton5)
        Me.Panel109.Controls.Add(Me.RadioButton6)
        Me.Panel109.Location = New System.Drawing.Point(179, 15)
        Me.Panel109.Name = "Panel109"
        Me.Panel109.Size = New System.Drawing.Size(297, 20)
        Me.Panel109.TabIndex = 16
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton5.TabIndex = 1
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "詳細_短期痴呆共同_夜間勤務条件,varchar,50,6.減算型"
        Me.RadioButton5.Text = "6.減算型"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Tag = "詳細_短期痴呆共同_夜間勤務条件,varchar,50,1.基準型"
        Me.RadioButton6.Text = "1.基準型"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Panel110
        '
        Me.Panel110.Controls.Add(Me.RadioButton935)
        Me.Panel110.Controls.Add(Me.RadioButton364)
        Me.Panel110.Controls.Add(Me.RadioButton7)
        Me.Panel110.Controls.Add(Me.RadioButton8)
        Me.Panel110.Location = New System.Drawing.Point(179, 95)
        Me.Panel110.Name = "Panel110"
        Me.Panel110.Size = New System.Drawing.Size(451, 20)
        Me.Panel110.TabIndex = 11
        '
        'RadioButton935
        '
        Me.RadioButton935.AutoSize = True
        Me.RadioButton935.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton935.Name = "RadioButton935"
        Me.RadioButton935.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton935.TabIndex = 4
        Me.RadioButton935.TabStop = True
        Me.RadioButton935.Tag = "詳細_短期痴呆共同_医療連携体制,varchar,10,4.加算Ⅲ"
        Me.RadioButton935.Text = "4.加算Ⅲ"
        Me.RadioButton935.UseVisualStyleBackColor = True
        '
        'RadioButton364
        '
        Me.RadioButton364.AutoSize = True
        Me.RadioButton364.Location = New System.Drawing.Point(182, 3)
        Me.RadioButton364.Name = "RadioButton364"
        Me.RadioButton364.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton364.TabIndex = 3
        Me.RadioButton364.TabStop = True
        Me.RadioButton364.Tag = "詳細_短期痴呆共同_医療連携体制,varchar,50,3.加算Ⅱ"
        Me.RadioButton364.Text = "3.加算Ⅱ"
        Me.RadioButton364.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Tag = "詳細_短期痴呆共同_医療連携体制,varchar,50,2.加算Ⅰ"
        Me.RadioButton7.Text = "2.加算Ⅰ"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Tag = "詳細_短期痴呆共同_医療連携体制,varchar,50,1.なし"
        Me.RadioButton8.Text = "1.なし"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(15, 20)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(101, 12)
        Me.Label183.TabIndex = 8
        Me.Label183.Text = "夜間勤務条件基準"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(15, 100)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(77, 12)
        Me.Label184.TabIndex = 3
        Me.Label184.Text = "医療連携体制"
        '
        'grpA6_通所型サービス独自
        '
        Me.grpA6_通所型サービス独自.Controls.Add(Me.GroupBox119)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.MyTime終了時刻A6)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.Label535)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.MyTime開始時刻A6)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.Label536)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.GroupBox120)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.GroupBox121)
        Me.grpA6_通所型サービス独自.Controls.Add(Me.CheckBox15)
        Me.grpA6_通所型サービス独自.Location = New System.Drawing.Point(3, 4229)
        Me.grpA6_通所型サービス独自.Name = "grpA6_通所型サービス独自"
        Me.grpA6_通所型サービス独自.Size = New System.Drawing.Size(915, 320)
        Me.grpA6_通所型サービス独自.TabIndex = 141
        Me.grpA6_通所型サービス独自.TabStop = False
        Me.grpA6_通所型サービス独自.Text = "A6.通所型サービス独自"
        '
        'GroupBox119
        '
        Me.GroupBox119.Controls.Add(Me.Panel307)
        Me.GroupBox119.Location = New System.Drawing.Point(174, 15)
        Me.GroupBox119.Name = "GroupBox119"
        Me.GroupBox119.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox119.TabIndex = 2
        Me.GroupBox119.TabStop = False
        Me.GroupBox119.Text = "提供時間"
        '
        'Panel307
        '
        Me.Panel307.Controls.Add(Me.Label529)
        Me.Panel307.Controls.Add(Me.MyTime単位3_終了時刻A6)
        Me.Panel307.Controls.Add(Me.MyTime単位1_開始時刻A6)
        Me.Panel307.Controls.Add(Me.Label530)
        Me.Panel307.Controls.Add(Me.Label531)
        Me.Panel307.Controls.Add(Me.MyTime単位3_開始時刻A6)
        Me.Panel307.Controls.Add(Me.MyTime単位1_終了時刻A6)
        Me.Panel307.Controls.Add(Me.Label532)
        Me.Panel307.Controls.Add(Me.Label533)
        Me.Panel307.Controls.Add(Me.MyTime単位2_終了時刻A6)
        Me.Panel307.Controls.Add(Me.MyTime単位2_開始時刻A6)
        Me.Panel307.Controls.Add(Me.Label534)
        Me.Panel307.Location = New System.Drawing.Point(4, 13)
        Me.Panel307.Name = "Panel307"
        Me.Panel307.Size = New System.Drawing.Size(160, 72)
        Me.Panel307.TabIndex = 2
        '
        'Label529
        '
        Me.Label529.AutoSize = True
        Me.Label529.Location = New System.Drawing.Point(8, 6)
        Me.Label529.Name = "Label529"
        Me.Label529.Size = New System.Drawing.Size(35, 12)
        Me.Label529.TabIndex = 123
        Me.Label529.Text = "単位1"
        '
        'MyTime単位3_終了時刻A6
        '
        Me.MyTime単位3_終了時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime単位3_終了時刻A6.Location = New System.Drawing.Point(111, 48)
        Me.MyTime単位3_終了時刻A6.Name = "MyTime単位3_終了時刻A6"
        Me.MyTime単位3_終了時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime単位3_終了時刻A6.TabIndex = 7
        Me.MyTime単位3_終了時刻A6.Tag = "詳細_通所型サービスA6_単位3_終了時間,datetime"
        '
        'MyTime単位1_開始時刻A6
        '
        Me.MyTime単位1_開始時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime単位1_開始時刻A6.Location = New System.Drawing.Point(48, 3)
        Me.MyTime単位1_開始時刻A6.Name = "MyTime単位1_開始時刻A6"
        Me.MyTime単位1_開始時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime単位1_開始時刻A6.TabIndex = 2
        Me.MyTime単位1_開始時刻A6.Tag = "詳細_通所型サービスA6_単位1_開始時間,datetime"
        '
        'Label530
        '
        Me.Label530.AutoSize = True
        Me.Label530.Location = New System.Drawing.Point(90, 52)
        Me.Label530.Name = "Label530"
        Me.Label530.Size = New System.Drawing.Size(17, 12)
        Me.Label530.TabIndex = 133
        Me.Label530.Text = "～"
        '
        'Label531
        '
        Me.Label531.AutoSize = True
        Me.Label531.Location = New System.Drawing.Point(90, 7)
        Me.Label531.Name = "Label531"
        Me.Label531.Size = New System.Drawing.Size(17, 12)
        Me.Label531.TabIndex = 125
        Me.Label531.Text = "～"
        '
        'MyTime単位3_開始時刻A6
        '
        Me.MyTime単位3_開始時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime単位3_開始時刻A6.Location = New System.Drawing.Point(48, 48)
        Me.MyTime単位3_開始時刻A6.Name = "MyTime単位3_開始時刻A6"
        Me.MyTime単位3_開始時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime単位3_開始時刻A6.TabIndex = 6
        Me.MyTime単位3_開始時刻A6.Tag = "詳細_通所型サービスA6_単位3_開始時間,datetime"
        '
        'MyTime単位1_終了時刻A6
        '
        Me.MyTime単位1_終了時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime単位1_終了時刻A6.Location = New System.Drawing.Point(111, 3)
        Me.MyTime単位1_終了時刻A6.Name = "MyTime単位1_終了時刻A6"
        Me.MyTime単位1_終了時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime単位1_終了時刻A6.TabIndex = 3
        Me.MyTime単位1_終了時刻A6.Tag = "詳細_通所型サービスA6_単位1_終了時間,datetime"
        '
        'Label532
        '
        Me.Label532.AutoSize = True
        Me.Label532.Location = New System.Drawing.Point(8, 51)
        Me.Label532.Name = "Label532"
        Me.Label532.Size = New System.Drawing.Size(35, 12)
        Me.Label532.TabIndex = 131
        Me.Label532.Text = "単位3"
        '
        'Label533
        '
        Me.Label533.AutoSize = True
        Me.Label533.Location = New System.Drawing.Point(8, 29)
        Me.Label533.Name = "Label533"
        Me.Label533.Size = New System.Drawing.Size(35, 12)
        Me.Label533.TabIndex = 127
        Me.Label533.Text = "単位2"
        '
        'MyTime単位2_終了時刻A6
        '
        Me.MyTime単位2_終了時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime単位2_終了時刻A6.Location = New System.Drawing.Point(111, 26)
        Me.MyTime単位2_終了時刻A6.Name = "MyTime単位2_終了時刻A6"
        Me.MyTime単位2_終了時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime単位2_終了時刻A6.TabIndex = 5
        Me.MyTime単位2_終了時刻A6.Tag = "詳細_通所型サービスA6_単位2_終了時間,datetime"
        '
        'MyTime単位2_開始時刻A6
        '
        Me.MyTime単位2_開始時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime単位2_開始時刻A6.Location = New System.Drawing.Point(48, 26)
        Me.MyTime単位2_開始時刻A6.Name = "MyTime単位2_開始時刻A6"
        Me.MyTime単位2_開始時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime単位2_開始時刻A6.TabIndex = 4
        Me.MyTime単位2_開始時刻A6.Tag = "詳細_通所型サービスA6_単位2_開始時間,datetime"
        '
        'Label534
        '
        Me.Label534.AutoSize = True
        Me.Label534.Location = New System.Drawing.Point(90, 30)
        Me.Label534.Name = "Label534"
        Me.Label534.Size = New System.Drawing.Size(17, 12)
        Me.Label534.TabIndex = 129
        Me.Label534.Text = "～"
        '
        'MyTime終了時刻A6
        '
        Me.MyTime終了時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime終了時刻A6.Location = New System.Drawing.Point(112, 18)
        Me.MyTime終了時刻A6.Name = "MyTime終了時刻A6"
        Me.MyTime終了時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime終了時刻A6.TabIndex = 1
        Me.MyTime終了時刻A6.Tag = "詳細_通所型サービスA6_終了時間,datetime"
        '
        'Label535
        '
        Me.Label535.AutoSize = True
        Me.Label535.Location = New System.Drawing.Point(91, 22)
        Me.Label535.Name = "Label535"
        Me.Label535.Size = New System.Drawing.Size(17, 12)
        Me.Label535.TabIndex = 27
        Me.Label535.Text = "～"
        '
        'MyTime開始時刻A6
        '
        Me.MyTime開始時刻A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime開始時刻A6.Location = New System.Drawing.Point(49, 18)
        Me.MyTime開始時刻A6.Name = "MyTime開始時刻A6"
        Me.MyTime開始時刻A6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime開始時刻A6.TabIndex = 0
        Me.MyTime開始時刻A6.Tag = "詳細_通所型サービスA6_開始時間,datetime"
        '
        'Label536
        '
        Me.Label536.AutoSize = True
        Me.Label536.Location = New System.Drawing.Point(18, 22)
        Me.Label536.Name = "Label536"
        Me.Label536.Size = New System.Drawing.Size(29, 12)
        Me.Label536.TabIndex = 25
        Me.Label536.Text = "営業"
        '
        'GroupBox120
        '
        Me.GroupBox120.Controls.Add(Me.Label537)
        Me.GroupBox120.Controls.Add(Me.Label538)
        Me.GroupBox120.Controls.Add(Me.txt割引率A6)
        Me.GroupBox120.Controls.Add(Me.Label539)
        Me.GroupBox120.Controls.Add(Me.cmbA6適用条件)
        Me.GroupBox120.Controls.Add(Me.Label540)
        Me.GroupBox120.Location = New System.Drawing.Point(17, 118)
        Me.GroupBox120.Name = "GroupBox120"
        Me.GroupBox120.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox120.TabIndex = 3
        Me.GroupBox120.TabStop = False
        Me.GroupBox120.Text = "割引率・適用条件"
        '
        'Label537
        '
        Me.Label537.AutoSize = True
        Me.Label537.Location = New System.Drawing.Point(20, 55)
        Me.Label537.Name = "Label537"
        Me.Label537.Size = New System.Drawing.Size(50, 12)
        Me.Label537.TabIndex = 17
        Me.Label537.Text = "（コメント）"
        '
        'Label538
        '
        Me.Label538.AutoSize = True
        Me.Label538.Location = New System.Drawing.Point(111, 20)
        Me.Label538.Name = "Label538"
        Me.Label538.Size = New System.Drawing.Size(11, 12)
        Me.Label538.TabIndex = 16
        Me.Label538.Text = "%"
        '
        'txt割引率A6
        '
        Me.txt割引率A6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt割引率A6.Location = New System.Drawing.Point(75, 15)
        Me.txt割引率A6.Name = "txt割引率A6"
        Me.txt割引率A6.Size = New System.Drawing.Size(33, 19)
        Me.txt割引率A6.TabIndex = 8
        Me.txt割引率A6.Tag = "種類A6_割引_通所型サービス独自,varchar,10"
        Me.txt割引率A6.Text = "12.34"
        Me.txt割引率A6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label539
        '
        Me.Label539.AutoSize = True
        Me.Label539.Location = New System.Drawing.Point(16, 20)
        Me.Label539.Name = "Label539"
        Me.Label539.Size = New System.Drawing.Size(41, 12)
        Me.Label539.TabIndex = 13
        Me.Label539.Text = "割引率"
        '
        'cmbA6適用条件
        '
        Me.cmbA6適用条件.FormattingEnabled = True
        Me.cmbA6適用条件.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbA6適用条件.Location = New System.Drawing.Point(75, 35)
        Me.cmbA6適用条件.Name = "cmbA6適用条件"
        Me.cmbA6適用条件.Size = New System.Drawing.Size(161, 20)
        Me.cmbA6適用条件.TabIndex = 9
        Me.cmbA6適用条件.Tag = "種類A6_コメント_通所型サービス独自,varchar,100"
        Me.cmbA6適用条件.Text = "1.なし"
        '
        'Label540
        '
        Me.Label540.AutoSize = True
        Me.Label540.Location = New System.Drawing.Point(16, 40)
        Me.Label540.Name = "Label540"
        Me.Label540.Size = New System.Drawing.Size(53, 12)
        Me.Label540.TabIndex = 11
        Me.Label540.Text = "適用条件"
        '
        'GroupBox121
        '
        Me.GroupBox121.Controls.Add(Me.Panel426)
        Me.GroupBox121.Controls.Add(Me.Label678)
        Me.GroupBox121.Controls.Add(Me.Panel419)
        Me.GroupBox121.Controls.Add(Me.Label673)
        Me.GroupBox121.Controls.Add(Me.Panel308)
        Me.GroupBox121.Controls.Add(Me.Label541)
        Me.GroupBox121.Controls.Add(Me.Panel309)
        Me.GroupBox121.Controls.Add(Me.Label542)
        Me.GroupBox121.Controls.Add(Me.Panel310)
        Me.GroupBox121.Controls.Add(Me.Label543)
        Me.GroupBox121.Controls.Add(Me.Panel311)
        Me.GroupBox121.Controls.Add(Me.Label544)
        Me.GroupBox121.Controls.Add(Me.Panel312)
        Me.GroupBox121.Controls.Add(Me.Label545)
        Me.GroupBox121.Controls.Add(Me.Panel313)
        Me.GroupBox121.Controls.Add(Me.Label546)
        Me.GroupBox121.Controls.Add(Me.Panel314)
        Me.GroupBox121.Controls.Add(Me.Panel315)
        Me.GroupBox121.Controls.Add(Me.Panel316)
        Me.GroupBox121.Controls.Add(Me.Panel317)
        Me.GroupBox121.Controls.Add(Me.Label547)
        Me.GroupBox121.Controls.Add(Me.Label548)
        Me.GroupBox121.Controls.Add(Me.Label549)
        Me.GroupBox121.Controls.Add(Me.Label550)
        Me.GroupBox121.Location = New System.Drawing.Point(350, 15)
        Me.GroupBox121.Name = "GroupBox121"
        Me.GroupBox121.Size = New System.Drawing.Size(559, 288)
        Me.GroupBox121.TabIndex = 4
        Me.GroupBox121.TabStop = False
        Me.GroupBox121.Text = "その他該当する体制等"
        '
        'Panel426
        '
        Me.Panel426.Controls.Add(Me.RadioButton1045)
        Me.Panel426.Controls.Add(Me.RadioButton1046)
        Me.Panel426.Controls.Add(Me.RadioButton1047)
        Me.Panel426.Location = New System.Drawing.Point(180, 240)
        Me.Panel426.Name = "Panel426"
        Me.Panel426.Size = New System.Drawing.Size(297, 20)
        Me.Panel426.TabIndex = 73
        '
        'RadioButton1045
        '
        Me.RadioButton1045.AutoSize = True
        Me.RadioButton1045.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1045.Name = "RadioButton1045"
        Me.RadioButton1045.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1045.TabIndex = 10
        Me.RadioButton1045.TabStop = True
        Me.RadioButton1045.Tag = "詳細_通所型サービスA6_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1045.Text = "2.加算Ⅰ"
        Me.RadioButton1045.UseVisualStyleBackColor = True
        '
        'RadioButton1046
        '
        Me.RadioButton1046.AutoSize = True
        Me.RadioButton1046.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1046.Name = "RadioButton1046"
        Me.RadioButton1046.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1046.TabIndex = 11
        Me.RadioButton1046.TabStop = True
        Me.RadioButton1046.Tag = "詳細_通所型サービスA6_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1046.Text = "3.加算Ⅱ"
        Me.RadioButton1046.UseVisualStyleBackColor = True
        '
        'RadioButton1047
        '
        Me.RadioButton1047.AutoSize = True
        Me.RadioButton1047.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1047.Name = "RadioButton1047"
        Me.RadioButton1047.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1047.TabIndex = 5
        Me.RadioButton1047.TabStop = True
        Me.RadioButton1047.Tag = "詳細_通所型サービスA6_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1047.Text = "1.なし"
        Me.RadioButton1047.UseVisualStyleBackColor = True
        '
        'Label678
        '
        Me.Label678.AutoSize = True
        Me.Label678.Location = New System.Drawing.Point(15, 240)
        Me.Label678.Name = "Label678"
        Me.Label678.Size = New System.Drawing.Size(161, 24)
        Me.Label678.TabIndex = 72
        Me.Label678.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel419
        '
        Me.Panel419.Controls.Add(Me.RadioButton362)
        Me.Panel419.Controls.Add(Me.RadioButton363)
        Me.Panel419.Location = New System.Drawing.Point(179, 195)
        Me.Panel419.Name = "Panel419"
        Me.Panel419.Size = New System.Drawing.Size(373, 20)
        Me.Panel419.TabIndex = 20
        '
        'RadioButton362
        '
        Me.RadioButton362.AutoSize = True
        Me.RadioButton362.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton362.Name = "RadioButton362"
        Me.RadioButton362.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton362.TabIndex = 2
        Me.RadioButton362.TabStop = True
        Me.RadioButton362.Tag = "詳細_通所型サービスA6_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton362.Text = "2.あり"
        Me.RadioButton362.UseVisualStyleBackColor = True
        '
        'RadioButton363
        '
        Me.RadioButton363.AutoSize = True
        Me.RadioButton363.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton363.Name = "RadioButton363"
        Me.RadioButton363.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton363.TabIndex = 0
        Me.RadioButton363.TabStop = True
        Me.RadioButton363.Tag = "詳細_通所型サービスA6_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton363.Text = "1.なし"
        Me.RadioButton363.UseVisualStyleBackColor = True
        '
        'Label673
        '
        Me.Label673.AutoSize = True
        Me.Label673.Location = New System.Drawing.Point(15, 200)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(125, 12)
        Me.Label673.TabIndex = 69
        Me.Label673.Text = "生活機能向上連携加算"
        '
        'Panel308
        '
        Me.Panel308.Controls.Add(Me.radio選択的サービスA6_あり)
        Me.Panel308.Controls.Add(Me.radio選択的サービスA6_なし)
        Me.Panel308.Location = New System.Drawing.Point(179, 135)
        Me.Panel308.Name = "Panel308"
        Me.Panel308.Size = New System.Drawing.Size(297, 20)
        Me.Panel308.TabIndex = 17
        '
        'radio選択的サービスA6_あり
        '
        Me.radio選択的サービスA6_あり.AutoSize = True
        Me.radio選択的サービスA6_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio選択的サービスA6_あり.Name = "radio選択的サービスA6_あり"
        Me.radio選択的サービスA6_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio選択的サービスA6_あり.TabIndex = 1
        Me.radio選択的サービスA6_あり.TabStop = True
        Me.radio選択的サービスA6_あり.Tag = "詳細_通所型サービスA6_選択的サービス複数実施加算,varchar,50,2.あり"
        Me.radio選択的サービスA6_あり.Text = "2.あり"
        Me.radio選択的サービスA6_あり.UseVisualStyleBackColor = True
        '
        'radio選択的サービスA6_なし
        '
        Me.radio選択的サービスA6_なし.AutoSize = True
        Me.radio選択的サービスA6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio選択的サービスA6_なし.Name = "radio選択的サービスA6_なし"
        Me.radio選択的サービスA6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio選択的サービスA6_なし.TabIndex = 0
        Me.radio選択的サービスA6_なし.TabStop = True
        Me.radio選択的サービスA6_なし.Tag = "詳細_通所型サービスA6_選択的サービス複数実施加算,varchar,50,1.なし"
        Me.radio選択的サービスA6_なし.Text = "1.なし"
        Me.radio選択的サービスA6_なし.UseVisualStyleBackColor = True
        '
        'Label541
        '
        Me.Label541.AutoSize = True
        Me.Label541.Location = New System.Drawing.Point(15, 140)
        Me.Label541.Name = "Label541"
        Me.Label541.Size = New System.Drawing.Size(150, 12)
        Me.Label541.TabIndex = 66
        Me.Label541.Text = "選択的サービス複数実施加算"
        '
        'Panel309
        '
        Me.Panel309.Controls.Add(Me.RadioButton806)
        Me.Panel309.Controls.Add(Me.radio生活機能向上A6_なし)
        Me.Panel309.Location = New System.Drawing.Point(179, 55)
        Me.Panel309.Name = "Panel309"
        Me.Panel309.Size = New System.Drawing.Size(297, 20)
        Me.Panel309.TabIndex = 13
        '
        'RadioButton806
        '
        Me.RadioButton806.AutoSize = True
        Me.RadioButton806.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton806.Name = "RadioButton806"
        Me.RadioButton806.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton806.TabIndex = 1
        Me.RadioButton806.TabStop = True
        Me.RadioButton806.Tag = "詳細_通所型サービスA6_生活機能向上グループ活動加算,varchar,50,2.あり"
        Me.RadioButton806.Text = "2.あり"
        Me.RadioButton806.UseVisualStyleBackColor = True
        '
        'radio生活機能向上A6_なし
        '
        Me.radio生活機能向上A6_なし.AutoSize = True
        Me.radio生活機能向上A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio生活機能向上A6_なし.Name = "radio生活機能向上A6_なし"
        Me.radio生活機能向上A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio生活機能向上A6_なし.TabIndex = 0
        Me.radio生活機能向上A6_なし.TabStop = True
        Me.radio生活機能向上A6_なし.Tag = "詳細_通所型サービスA6_生活機能向上グループ活動加算,varchar,50,1.なし"
        Me.radio生活機能向上A6_なし.Text = "1.なし"
        Me.radio生活機能向上A6_なし.UseVisualStyleBackColor = True
        '
        'Label542
        '
        Me.Label542.AutoSize = True
        Me.Label542.Location = New System.Drawing.Point(15, 60)
        Me.Label542.Name = "Label542"
        Me.Label542.Size = New System.Drawing.Size(163, 12)
        Me.Label542.TabIndex = 62
        Me.Label542.Text = "生活機能向上グループ活動加算"
        '
        'Panel310
        '
        Me.Panel310.Controls.Add(Me.RadioButton813)
        Me.Panel310.Controls.Add(Me.radio処遇改善A6_Ⅰ)
        Me.Panel310.Controls.Add(Me.radio処遇改善A6_Ⅳ)
        Me.Panel310.Controls.Add(Me.radio処遇改善A6_Ⅲ)
        Me.Panel310.Controls.Add(Me.radio処遇改善A6_Ⅱ)
        Me.Panel310.Controls.Add(Me.radio処遇改善A6_なし)
        Me.Panel310.Location = New System.Drawing.Point(142, 215)
        Me.Panel310.Name = "Panel310"
        Me.Panel310.Size = New System.Drawing.Size(408, 20)
        Me.Panel310.TabIndex = 21
        '
        'RadioButton813
        '
        Me.RadioButton813.AutoSize = True
        Me.RadioButton813.Location = New System.Drawing.Point(53, 3)
        Me.RadioButton813.Name = "RadioButton813"
        Me.RadioButton813.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton813.TabIndex = 5
        Me.RadioButton813.TabStop = True
        Me.RadioButton813.Tag = "詳細_通所型サービスA6_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton813.Text = "6.加算Ⅰ"
        Me.RadioButton813.UseVisualStyleBackColor = True
        '
        'radio処遇改善A6_Ⅰ
        '
        Me.radio処遇改善A6_Ⅰ.AutoSize = True
        Me.radio処遇改善A6_Ⅰ.Location = New System.Drawing.Point(120, 3)
        Me.radio処遇改善A6_Ⅰ.Name = "radio処遇改善A6_Ⅰ"
        Me.radio処遇改善A6_Ⅰ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇改善A6_Ⅰ.TabIndex = 1
        Me.radio処遇改善A6_Ⅰ.TabStop = True
        Me.radio処遇改善A6_Ⅰ.Tag = "詳細_通所型サービスA6_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.radio処遇改善A6_Ⅰ.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.radio処遇改善A6_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio処遇改善A6_Ⅳ
        '
        Me.radio処遇改善A6_Ⅳ.AutoSize = True
        Me.radio処遇改善A6_Ⅳ.Location = New System.Drawing.Point(333, 3)
        Me.radio処遇改善A6_Ⅳ.Name = "radio処遇改善A6_Ⅳ"
        Me.radio処遇改善A6_Ⅳ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇改善A6_Ⅳ.TabIndex = 4
        Me.radio処遇改善A6_Ⅳ.TabStop = True
        Me.radio処遇改善A6_Ⅳ.Tag = "詳細_通所型サービスA6_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.radio処遇改善A6_Ⅳ.Text = "4.加算Ⅴ"
        Me.radio処遇改善A6_Ⅳ.UseVisualStyleBackColor = True
        '
        'radio処遇改善A6_Ⅲ
        '
        Me.radio処遇改善A6_Ⅲ.AutoSize = True
        Me.radio処遇改善A6_Ⅲ.Location = New System.Drawing.Point(262, 3)
        Me.radio処遇改善A6_Ⅲ.Name = "radio処遇改善A6_Ⅲ"
        Me.radio処遇改善A6_Ⅲ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇改善A6_Ⅲ.TabIndex = 3
        Me.radio処遇改善A6_Ⅲ.TabStop = True
        Me.radio処遇改善A6_Ⅲ.Tag = "詳細_通所型サービスA6_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.radio処遇改善A6_Ⅲ.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.radio処遇改善A6_Ⅲ.UseVisualStyleBackColor = True
        '
        'radio処遇改善A6_Ⅱ
        '
        Me.radio処遇改善A6_Ⅱ.AutoSize = True
        Me.radio処遇改善A6_Ⅱ.Location = New System.Drawing.Point(191, 3)
        Me.radio処遇改善A6_Ⅱ.Name = "radio処遇改善A6_Ⅱ"
        Me.radio処遇改善A6_Ⅱ.Size = New System.Drawing.Size(67, 16)
        Me.radio処遇改善A6_Ⅱ.TabIndex = 2
        Me.radio処遇改善A6_Ⅱ.TabStop = True
        Me.radio処遇改善A6_Ⅱ.Tag = "詳細_通所型サービスA6_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.radio処遇改善A6_Ⅱ.Text = "2.加算Ⅲ"
        Me.radio処遇改善A6_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio処遇改善A6_なし
        '
        Me.radio処遇改善A6_なし.AutoSize = True
        Me.radio処遇改善A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio処遇改善A6_なし.Name = "radio処遇改善A6_なし"
        Me.radio処遇改善A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio処遇改善A6_なし.TabIndex = 0
        Me.radio処遇改善A6_なし.TabStop = True
        Me.radio処遇改善A6_なし.Tag = "詳細_通所型サービスA6_介護職員処遇改善加算,varchar,10,1.なし"
        Me.radio処遇改善A6_なし.Text = "1.なし"
        Me.radio処遇改善A6_なし.UseVisualStyleBackColor = True
        '
        'Label543
        '
        Me.Label543.AutoSize = True
        Me.Label543.Location = New System.Drawing.Point(15, 220)
        Me.Label543.Name = "Label543"
        Me.Label543.Size = New System.Drawing.Size(125, 12)
        Me.Label543.TabIndex = 60
        Me.Label543.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel311
        '
        Me.Panel311.Controls.Add(Me.radio若年性認知症受入体制A6_あり)
        Me.Panel311.Controls.Add(Me.radio若年性認知症受入体制A6_なし)
        Me.Panel311.Location = New System.Drawing.Point(179, 35)
        Me.Panel311.Name = "Panel311"
        Me.Panel311.Size = New System.Drawing.Size(297, 20)
        Me.Panel311.TabIndex = 12
        '
        'radio若年性認知症受入体制A6_あり
        '
        Me.radio若年性認知症受入体制A6_あり.AutoSize = True
        Me.radio若年性認知症受入体制A6_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio若年性認知症受入体制A6_あり.Name = "radio若年性認知症受入体制A6_あり"
        Me.radio若年性認知症受入体制A6_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio若年性認知症受入体制A6_あり.TabIndex = 1
        Me.radio若年性認知症受入体制A6_あり.TabStop = True
        Me.radio若年性認知症受入体制A6_あり.Tag = "詳細_通所型サービスA6_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.radio若年性認知症受入体制A6_あり.Text = "2.あり"
        Me.radio若年性認知症受入体制A6_あり.UseVisualStyleBackColor = True
        '
        'radio若年性認知症受入体制A6_なし
        '
        Me.radio若年性認知症受入体制A6_なし.AutoSize = True
        Me.radio若年性認知症受入体制A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio若年性認知症受入体制A6_なし.Name = "radio若年性認知症受入体制A6_なし"
        Me.radio若年性認知症受入体制A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio若年性認知症受入体制A6_なし.TabIndex = 0
        Me.radio若年性認知症受入体制A6_なし.TabStop = True
        Me.radio若年性認知症受入体制A6_なし.Tag = "詳細_通所型サービスA6_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.radio若年性認知症受入体制A6_なし.Text = "1.なし"
        Me.radio若年性認知症受入体制A6_なし.UseVisualStyleBackColor = True
        '
        'Label544
        '
        Me.Label544.AutoSize = True
        Me.Label544.Location = New System.Drawing.Point(15, 40)
        Me.Label544.Name = "Label544"
        Me.Label544.Size = New System.Drawing.Size(161, 12)
        Me.Label544.TabIndex = 58
        Me.Label544.Text = "若年性認知症利用者受入体制"
        '
        'Panel312
        '
        Me.Panel312.Controls.Add(Me.radio提供サービスA6_Ⅰイ)
        Me.Panel312.Controls.Add(Me.radio提供サービスA6_Ⅱ)
        Me.Panel312.Controls.Add(Me.radio提供サービスA6_Ⅰロ)
        Me.Panel312.Controls.Add(Me.radio提供サービスA6_なし)
        Me.Panel312.Location = New System.Drawing.Point(179, 175)
        Me.Panel312.Name = "Panel312"
        Me.Panel312.Size = New System.Drawing.Size(373, 20)
        Me.Panel312.TabIndex = 19
        '
        'radio提供サービスA6_Ⅰイ
        '
        Me.radio提供サービスA6_Ⅰイ.AutoSize = True
        Me.radio提供サービスA6_Ⅰイ.Location = New System.Drawing.Point(93, 3)
        Me.radio提供サービスA6_Ⅰイ.Name = "radio提供サービスA6_Ⅰイ"
        Me.radio提供サービスA6_Ⅰイ.Size = New System.Drawing.Size(76, 16)
        Me.radio提供サービスA6_Ⅰイ.TabIndex = 3
        Me.radio提供サービスA6_Ⅰイ.TabStop = True
        Me.radio提供サービスA6_Ⅰイ.Tag = "詳細_通所型サービスA6_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.radio提供サービスA6_Ⅰイ.Text = "4.加算Ⅰイ"
        Me.radio提供サービスA6_Ⅰイ.UseVisualStyleBackColor = True
        '
        'radio提供サービスA6_Ⅱ
        '
        Me.radio提供サービスA6_Ⅱ.AutoSize = True
        Me.radio提供サービスA6_Ⅱ.Location = New System.Drawing.Point(274, 3)
        Me.radio提供サービスA6_Ⅱ.Name = "radio提供サービスA6_Ⅱ"
        Me.radio提供サービスA6_Ⅱ.Size = New System.Drawing.Size(67, 16)
        Me.radio提供サービスA6_Ⅱ.TabIndex = 2
        Me.radio提供サービスA6_Ⅱ.TabStop = True
        Me.radio提供サービスA6_Ⅱ.Tag = "詳細_通所型サービスA6_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.radio提供サービスA6_Ⅱ.Text = "3.加算Ⅱ"
        Me.radio提供サービスA6_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio提供サービスA6_Ⅰロ
        '
        Me.radio提供サービスA6_Ⅰロ.AutoSize = True
        Me.radio提供サービスA6_Ⅰロ.Location = New System.Drawing.Point(184, 3)
        Me.radio提供サービスA6_Ⅰロ.Name = "radio提供サービスA6_Ⅰロ"
        Me.radio提供サービスA6_Ⅰロ.Size = New System.Drawing.Size(76, 16)
        Me.radio提供サービスA6_Ⅰロ.TabIndex = 1
        Me.radio提供サービスA6_Ⅰロ.TabStop = True
        Me.radio提供サービスA6_Ⅰロ.Tag = "詳細_通所型サービスA6_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.radio提供サービスA6_Ⅰロ.Text = "2.加算Ⅰロ"
        Me.radio提供サービスA6_Ⅰロ.UseVisualStyleBackColor = True
        '
        'radio提供サービスA6_なし
        '
        Me.radio提供サービスA6_なし.AutoSize = True
        Me.radio提供サービスA6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio提供サービスA6_なし.Name = "radio提供サービスA6_なし"
        Me.radio提供サービスA6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio提供サービスA6_なし.TabIndex = 0
        Me.radio提供サービスA6_なし.TabStop = True
        Me.radio提供サービスA6_なし.Tag = "詳細_通所型サービスA6_サービス提供体制強化加算,varchar,10,1.なし"
        Me.radio提供サービスA6_なし.Text = "1.なし"
        Me.radio提供サービスA6_なし.UseVisualStyleBackColor = True
        '
        'Label545
        '
        Me.Label545.AutoSize = True
        Me.Label545.Location = New System.Drawing.Point(15, 180)
        Me.Label545.Name = "Label545"
        Me.Label545.Size = New System.Drawing.Size(138, 12)
        Me.Label545.TabIndex = 56
        Me.Label545.Text = "サービス提供体制強化加算"
        '
        'Panel313
        '
        Me.Panel313.Controls.Add(Me.radio欠員A6_介護職員)
        Me.Panel313.Controls.Add(Me.radio欠員A6_看護職員)
        Me.Panel313.Controls.Add(Me.radio欠員A6_なし)
        Me.Panel313.Location = New System.Drawing.Point(179, 15)
        Me.Panel313.Name = "Panel313"
        Me.Panel313.Size = New System.Drawing.Size(297, 20)
        Me.Panel313.TabIndex = 11
        '
        'radio欠員A6_介護職員
        '
        Me.radio欠員A6_介護職員.AutoSize = True
        Me.radio欠員A6_介護職員.Location = New System.Drawing.Point(183, 3)
        Me.radio欠員A6_介護職員.Name = "radio欠員A6_介護職員"
        Me.radio欠員A6_介護職員.Size = New System.Drawing.Size(79, 16)
        Me.radio欠員A6_介護職員.TabIndex = 2
        Me.radio欠員A6_介護職員.TabStop = True
        Me.radio欠員A6_介護職員.Tag = "詳細_通所型サービスA6_職員欠員,varchar,50,3.介護職員"
        Me.radio欠員A6_介護職員.Text = "3.介護職員"
        Me.radio欠員A6_介護職員.UseVisualStyleBackColor = True
        '
        'radio欠員A6_看護職員
        '
        Me.radio欠員A6_看護職員.AutoSize = True
        Me.radio欠員A6_看護職員.Location = New System.Drawing.Point(93, 3)
        Me.radio欠員A6_看護職員.Name = "radio欠員A6_看護職員"
        Me.radio欠員A6_看護職員.Size = New System.Drawing.Size(79, 16)
        Me.radio欠員A6_看護職員.TabIndex = 1
        Me.radio欠員A6_看護職員.TabStop = True
        Me.radio欠員A6_看護職員.Tag = "詳細_通所型サービスA6_職員欠員,varchar,50,2.看護職員"
        Me.radio欠員A6_看護職員.Text = "2.看護職員"
        Me.radio欠員A6_看護職員.UseVisualStyleBackColor = True
        '
        'radio欠員A6_なし
        '
        Me.radio欠員A6_なし.AutoSize = True
        Me.radio欠員A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio欠員A6_なし.Name = "radio欠員A6_なし"
        Me.radio欠員A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio欠員A6_なし.TabIndex = 0
        Me.radio欠員A6_なし.TabStop = True
        Me.radio欠員A6_なし.Tag = "詳細_通所型サービスA6_職員欠員,varchar,50,1.なし"
        Me.radio欠員A6_なし.Text = "1.なし"
        Me.radio欠員A6_なし.UseVisualStyleBackColor = True
        '
        'Label546
        '
        Me.Label546.AutoSize = True
        Me.Label546.Location = New System.Drawing.Point(15, 20)
        Me.Label546.Name = "Label546"
        Me.Label546.Size = New System.Drawing.Size(148, 12)
        Me.Label546.TabIndex = 17
        Me.Label546.Text = "職員の欠員による減算の状況"
        '
        'Panel314
        '
        Me.Panel314.Controls.Add(Me.radio運動機能A6_あり)
        Me.Panel314.Controls.Add(Me.radio運動機能A6_なし)
        Me.Panel314.Location = New System.Drawing.Point(179, 75)
        Me.Panel314.Name = "Panel314"
        Me.Panel314.Size = New System.Drawing.Size(297, 20)
        Me.Panel314.TabIndex = 14
        '
        'radio運動機能A6_あり
        '
        Me.radio運動機能A6_あり.AutoSize = True
        Me.radio運動機能A6_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio運動機能A6_あり.Name = "radio運動機能A6_あり"
        Me.radio運動機能A6_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio運動機能A6_あり.TabIndex = 1
        Me.radio運動機能A6_あり.TabStop = True
        Me.radio運動機能A6_あり.Tag = "詳細_通所型サービスA6_運動器機能,varchar,50,2.あり"
        Me.radio運動機能A6_あり.Text = "2.あり"
        Me.radio運動機能A6_あり.UseVisualStyleBackColor = True
        '
        'radio運動機能A6_なし
        '
        Me.radio運動機能A6_なし.AutoSize = True
        Me.radio運動機能A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio運動機能A6_なし.Name = "radio運動機能A6_なし"
        Me.radio運動機能A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio運動機能A6_なし.TabIndex = 0
        Me.radio運動機能A6_なし.TabStop = True
        Me.radio運動機能A6_なし.Tag = "詳細_通所型サービスA6_運動器機能,varchar,50,1.なし"
        Me.radio運動機能A6_なし.Text = "1.なし"
        Me.radio運動機能A6_なし.UseVisualStyleBackColor = True
        '
        'Panel315
        '
        Me.Panel315.Controls.Add(Me.radio事業所評価サービスA6_あり)
        Me.Panel315.Controls.Add(Me.radio事業所評価サービスA6_なし)
        Me.Panel315.Location = New System.Drawing.Point(179, 155)
        Me.Panel315.Name = "Panel315"
        Me.Panel315.Size = New System.Drawing.Size(297, 20)
        Me.Panel315.TabIndex = 18
        '
        'radio事業所評価サービスA6_あり
        '
        Me.radio事業所評価サービスA6_あり.AutoSize = True
        Me.radio事業所評価サービスA6_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio事業所評価サービスA6_あり.Name = "radio事業所評価サービスA6_あり"
        Me.radio事業所評価サービスA6_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio事業所評価サービスA6_あり.TabIndex = 1
        Me.radio事業所評価サービスA6_あり.TabStop = True
        Me.radio事業所評価サービスA6_あり.Tag = "詳細_通所型サービスA6_事業所評価,varchar,50,2.あり"
        Me.radio事業所評価サービスA6_あり.Text = "2.あり"
        Me.radio事業所評価サービスA6_あり.UseVisualStyleBackColor = True
        '
        'radio事業所評価サービスA6_なし
        '
        Me.radio事業所評価サービスA6_なし.AutoSize = True
        Me.radio事業所評価サービスA6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio事業所評価サービスA6_なし.Name = "radio事業所評価サービスA6_なし"
        Me.radio事業所評価サービスA6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio事業所評価サービスA6_なし.TabIndex = 0
        Me.radio事業所評価サービスA6_なし.TabStop = True
        Me.radio事業所評価サービスA6_なし.Tag = "詳細_通所型サービスA6_事業所評価,varchar,50,1.なし"
        Me.radio事業所評価サービスA6_なし.Text = "1.なし"
        Me.radio事業所評価サービスA6_なし.UseVisualStyleBackColor = True
        '
        'Panel316
        '
        Me.Panel316.Controls.Add(Me.radio口腔機能A6_あり)
        Me.Panel316.Controls.Add(Me.radio口腔機能A6_なし)
        Me.Panel316.Location = New System.Drawing.Point(179, 115)
        Me.Panel316.Name = "Panel316"
        Me.Panel316.Size = New System.Drawing.Size(297, 20)
        Me.Panel316.TabIndex = 16
        '
        'radio口腔機能A6_あり
        '
        Me.radio口腔機能A6_あり.AutoSize = True
        Me.radio口腔機能A6_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio口腔機能A6_あり.Name = "radio口腔機能A6_あり"
        Me.radio口腔機能A6_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio口腔機能A6_あり.TabIndex = 1
        Me.radio口腔機能A6_あり.TabStop = True
        Me.radio口腔機能A6_あり.Tag = "詳細_通所型サービスA6_口腔機能,varchar,50,2.あり"
        Me.radio口腔機能A6_あり.Text = "2.あり"
        Me.radio口腔機能A6_あり.UseVisualStyleBackColor = True
        '
        'radio口腔機能A6_なし
        '
        Me.radio口腔機能A6_なし.AutoSize = True
        Me.radio口腔機能A6_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio口腔機能A6_なし.Name = "radio口腔機能A6_なし"
        Me.radio口腔機能A6_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio口腔機能A6_なし.TabIndex = 0
        Me.radio口腔機能A6_なし.TabStop = True
        Me.radio口腔機能A6_なし.Tag = "詳細_通所型サービスA6_口腔機能,varchar,50,1.なし"
        Me.radio口腔機能A6_なし.Text = "1.なし"
        Me.radio口腔機能A6_なし.UseVisualStyleBackColor = True
        '
        'Panel317
        '
        Me.Panel317.Controls.Add(Me.radio栄養改善A6_あり)
        Me.Panel317.Controls.Add(Me.radio栄養改善A6_なし)
        Me.Panel317.Location = New System.Drawing.Point(179, 95)
        Me.Panel317.Name = "Panel317"
    End Sub

End Class
