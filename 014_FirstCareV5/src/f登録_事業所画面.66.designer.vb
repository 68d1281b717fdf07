Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart32()
        '
        'txt割引率A2
        '
        Me.txt割引率A2.Tag = "種類A2_割引_訪問型サービス独自,varchar,10"
        Me.txt割引率A2.Text = "12.34"
        Me.txt割引率A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label526
        '
        Me.Label526.AutoSize = True
        Me.Label526.Location = New System.Drawing.Point(16, 20)
        Me.Label526.Name = "Label526"
        Me.Label526.Size = New System.Drawing.Size(41, 12)
        Me.Label526.TabIndex = 13
        Me.Label526.Text = "割引率"
        '
        'cmbA2適用条件
        '
        Me.cmbA2適用条件.FormattingEnabled = True
        Me.cmbA2適用条件.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbA2適用条件.Location = New System.Drawing.Point(75, 35)
        Me.cmbA2適用条件.Name = "cmbA2適用条件"
        Me.cmbA2適用条件.Size = New System.Drawing.Size(161, 20)
        Me.cmbA2適用条件.TabIndex = 2
        Me.cmbA2適用条件.Tag = "種類A2_コメント_訪問型サービス独自,varchar,100"
        Me.cmbA2適用条件.Text = "1.なし"
        '
        'Label527
        '
        Me.Label527.AutoSize = True
        Me.Label527.Location = New System.Drawing.Point(16, 40)
        Me.Label527.Name = "Label527"
        Me.Label527.Size = New System.Drawing.Size(53, 12)
        Me.Label527.TabIndex = 11
        Me.Label527.Text = "適用条件"
        '
        'grp78_地域密着型通所介護
        '
        Me.grp78_地域密着型通所介護.Controls.Add(Me.GroupBox115)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.MyTime51)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.Label502)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.MyTime52)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.Label503)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.GroupBox117)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.GroupBox118)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.CheckBox16)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.Panel298)
        Me.grp78_地域密着型通所介護.Controls.Add(Me.Label514)
        Me.grp78_地域密着型通所介護.Location = New System.Drawing.Point(3, 5583)
        Me.grp78_地域密着型通所介護.Name = "grp78_地域密着型通所介護"
        Me.grp78_地域密着型通所介護.Size = New System.Drawing.Size(920, 578)
        Me.grp78_地域密着型通所介護.TabIndex = 141
        Me.grp78_地域密着型通所介護.TabStop = False
        Me.grp78_地域密着型通所介護.Text = "78.地域密着型通所介護"
        '
        'GroupBox115
        '
        Me.GroupBox115.Controls.Add(Me.Panel274)
        Me.GroupBox115.Location = New System.Drawing.Point(181, 17)
        Me.GroupBox115.Name = "GroupBox115"
        Me.GroupBox115.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox115.TabIndex = 140
        Me.GroupBox115.TabStop = False
        Me.GroupBox115.Text = "提供時間"
        '
        'Panel274
        '
        Me.Panel274.Controls.Add(Me.Label493)
        Me.Panel274.Controls.Add(Me.MyTime45)
        Me.Panel274.Controls.Add(Me.MyTime46)
        Me.Panel274.Controls.Add(Me.Label494)
        Me.Panel274.Controls.Add(Me.Label495)
        Me.Panel274.Controls.Add(Me.MyTime47)
        Me.Panel274.Controls.Add(Me.MyTime48)
        Me.Panel274.Controls.Add(Me.Label496)
        Me.Panel274.Controls.Add(Me.Label497)
        Me.Panel274.Controls.Add(Me.MyTime49)
        Me.Panel274.Controls.Add(Me.MyTime50)
        Me.Panel274.Controls.Add(Me.Label498)
        Me.Panel274.Location = New System.Drawing.Point(3, 14)
        Me.Panel274.Name = "Panel274"
        Me.Panel274.Size = New System.Drawing.Size(160, 72)
        Me.Panel274.TabIndex = 137
        '
        'Label493
        '
        Me.Label493.AutoSize = True
        Me.Label493.Location = New System.Drawing.Point(8, 6)
        Me.Label493.Name = "Label493"
        Me.Label493.Size = New System.Drawing.Size(35, 12)
        Me.Label493.TabIndex = 123
        Me.Label493.Text = "単位1"
        '
        'MyTime45
        '
        Me.MyTime45.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime45.Location = New System.Drawing.Point(111, 48)
        Me.MyTime45.Name = "MyTime45"
        Me.MyTime45.Size = New System.Drawing.Size(38, 19)
        Me.MyTime45.TabIndex = 134
        Me.MyTime45.Tag = "詳細_78_地域密着型通所介護_単位3_終了時間,datetime"
        '
        'MyTime46
        '
        Me.MyTime46.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime46.Location = New System.Drawing.Point(48, 3)
        Me.MyTime46.Name = "MyTime46"
        Me.MyTime46.Size = New System.Drawing.Size(38, 19)
        Me.MyTime46.TabIndex = 124
        Me.MyTime46.Tag = "詳細_78_地域密着型通所介護_単位1_開始時間,datetime"
        '
        'Label494
        '
        Me.Label494.AutoSize = True
        Me.Label494.Location = New System.Drawing.Point(90, 52)
        Me.Label494.Name = "Label494"
        Me.Label494.Size = New System.Drawing.Size(17, 12)
        Me.Label494.TabIndex = 133
        Me.Label494.Text = "～"
        '
        'Label495
        '
        Me.Label495.AutoSize = True
        Me.Label495.Location = New System.Drawing.Point(90, 7)
        Me.Label495.Name = "Label495"
        Me.Label495.Size = New System.Drawing.Size(17, 12)
        Me.Label495.TabIndex = 125
        Me.Label495.Text = "～"
        '
        'MyTime47
        '
        Me.MyTime47.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime47.Location = New System.Drawing.Point(48, 48)
        Me.MyTime47.Name = "MyTime47"
        Me.MyTime47.Size = New System.Drawing.Size(38, 19)
        Me.MyTime47.TabIndex = 132
        Me.MyTime47.Tag = "詳細_78_地域密着型通所介護_単位3_開始時間,datetime"
        '
        'MyTime48
        '
        Me.MyTime48.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime48.Location = New System.Drawing.Point(111, 3)
        Me.MyTime48.Name = "MyTime48"
        Me.MyTime48.Size = New System.Drawing.Size(38, 19)
        Me.MyTime48.TabIndex = 126
        Me.MyTime48.Tag = "詳細_78_地域密着型通所介護_単位1_終了時間,datetime"
        '
        'Label496
        '
        Me.Label496.AutoSize = True
        Me.Label496.Location = New System.Drawing.Point(8, 51)
        Me.Label496.Name = "Label496"
        Me.Label496.Size = New System.Drawing.Size(35, 12)
        Me.Label496.TabIndex = 131
        Me.Label496.Text = "単位3"
        '
        'Label497
        '
        Me.Label497.AutoSize = True
        Me.Label497.Location = New System.Drawing.Point(8, 29)
        Me.Label497.Name = "Label497"
        Me.Label497.Size = New System.Drawing.Size(35, 12)
        Me.Label497.TabIndex = 127
        Me.Label497.Text = "単位2"
        '
        'MyTime49
        '
        Me.MyTime49.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime49.Location = New System.Drawing.Point(111, 26)
        Me.MyTime49.Name = "MyTime49"
        Me.MyTime49.Size = New System.Drawing.Size(38, 19)
        Me.MyTime49.TabIndex = 130
        Me.MyTime49.Tag = "詳細_78_地域密着型通所介護_単位2_終了時間,datetime"
        '
        'MyTime50
        '
        Me.MyTime50.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime50.Location = New System.Drawing.Point(48, 26)
        Me.MyTime50.Name = "MyTime50"
        Me.MyTime50.Size = New System.Drawing.Size(38, 19)
        Me.MyTime50.TabIndex = 128
        Me.MyTime50.Tag = "詳細_78_地域密着型通所介護_単位2_開始時間,datetime"
        '
        'Label498
        '
        Me.Label498.AutoSize = True
        Me.Label498.Location = New System.Drawing.Point(90, 30)
        Me.Label498.Name = "Label498"
        Me.Label498.Size = New System.Drawing.Size(17, 12)
        Me.Label498.TabIndex = 129
        Me.Label498.Text = "～"
        '
        'chk詳細_地域密着型通所介護_施設区分_5療養通所介護
        '
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.AutoSize = True
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.Location = New System.Drawing.Point(20, 120)
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.Name = "chk詳細_地域密着型通所介護_施設区分_5療養通所介護"
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.Size = New System.Drawing.Size(132, 16)
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.TabIndex = 66
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.Tag = "詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護,varchar,1"
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.Text = "療養通所介護事業所"
        Me.chk詳細_地域密着型通所介護_施設区分_5療養通所介護.UseVisualStyleBackColor = True
        '
        'MyTime51
        '
        Me.MyTime51.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime51.Location = New System.Drawing.Point(110, 15)
        Me.MyTime51.Name = "MyTime51"
        Me.MyTime51.Size = New System.Drawing.Size(38, 19)
        Me.MyTime51.TabIndex = 12
        Me.MyTime51.Tag = "詳細_78_地域密着型通所介護_終了時間,datetime"
        '
        'Label502
        '
        Me.Label502.AutoSize = True
        Me.Label502.Location = New System.Drawing.Point(90, 19)
        Me.Label502.Name = "Label502"
        Me.Label502.Size = New System.Drawing.Size(17, 12)
        Me.Label502.TabIndex = 11
        Me.Label502.Text = "～"
        '
        'MyTime52
        '
        Me.MyTime52.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime52.Location = New System.Drawing.Point(48, 15)
        Me.MyTime52.Name = "MyTime52"
        Me.MyTime52.Size = New System.Drawing.Size(38, 19)
        Me.MyTime52.TabIndex = 10
        Me.MyTime52.Tag = "詳細_78_地域密着型通所介護_開始時間,datetime"
        '
        'Label503
        '
        Me.Label503.AutoSize = True
        Me.Label503.Location = New System.Drawing.Point(18, 19)
        Me.Label503.Name = "Label503"
        Me.Label503.Size = New System.Drawing.Size(29, 12)
        Me.Label503.TabIndex = 9
        Me.Label503.Text = "営業"
        '
        'GroupBox117
        '
        Me.GroupBox117.Controls.Add(Me.Label504)
        Me.GroupBox117.Controls.Add(Me.Label505)
        Me.GroupBox117.Controls.Add(Me.TextBox36)
        Me.GroupBox117.Controls.Add(Me.Label506)
        Me.GroupBox117.Controls.Add(Me.ComboBox38)
        Me.GroupBox117.Controls.Add(Me.Label507)
        Me.GroupBox117.Location = New System.Drawing.Point(12, 152)
        Me.GroupBox117.Name = "GroupBox117"
        Me.GroupBox117.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox117.TabIndex = 2
        Me.GroupBox117.TabStop = False
        Me.GroupBox117.Text = "割引率・適用条件"
        '
        'Label504
        '
        Me.Label504.AutoSize = True
        Me.Label504.Location = New System.Drawing.Point(20, 55)
        Me.Label504.Name = "Label504"
        Me.Label504.Size = New System.Drawing.Size(50, 12)
        Me.Label504.TabIndex = 17
        Me.Label504.Text = "（コメント）"
        '
        'Label505
        '
        Me.Label505.AutoSize = True
        Me.Label505.Location = New System.Drawing.Point(111, 20)
        Me.Label505.Name = "Label505"
        Me.Label505.Size = New System.Drawing.Size(11, 12)
        Me.Label505.TabIndex = 16
        Me.Label505.Text = "%"
        '
        'TextBox36
        '
        Me.TextBox36.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox36.Location = New System.Drawing.Point(75, 15)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(33, 19)
        Me.TextBox36.TabIndex = 15
        Me.TextBox36.Tag = "種類78_割引_地域密着型通所介護,varchar,10"
        Me.TextBox36.Text = "12.34"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label506
        '
        Me.Label506.AutoSize = True
        Me.Label506.Location = New System.Drawing.Point(16, 20)
        Me.Label506.Name = "Label506"
        Me.Label506.Size = New System.Drawing.Size(41, 12)
        Me.Label506.TabIndex = 13
        Me.Label506.Text = "割引率"
        '
        'ComboBox38
        '
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox38.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox38.TabIndex = 12
        Me.ComboBox38.Tag = "種類78_コメント_地域密着型通所介護,varchar,100"
        Me.ComboBox38.Text = "1.なし"
        '
        'Label507
        '
        Me.Label507.AutoSize = True
        Me.Label507.Location = New System.Drawing.Point(16, 40)
        Me.Label507.Name = "Label507"
        Me.Label507.Size = New System.Drawing.Size(53, 12)
        Me.Label507.TabIndex = 11
        Me.Label507.Text = "適用条件"
        '
        'GroupBox118
        '
        Me.GroupBox118.Controls.Add(Me.Panel429)
        Me.GroupBox118.Controls.Add(Me.Label681)
        Me.GroupBox118.Controls.Add(Me.Panel403)
        Me.GroupBox118.Controls.Add(Me.Panel398)
        Me.GroupBox118.Controls.Add(Me.Panel404)
        Me.GroupBox118.Controls.Add(Me.Label657)
        Me.GroupBox118.Controls.Add(Me.Label658)
        Me.GroupBox118.Controls.Add(Me.Panel283)
        Me.GroupBox118.Controls.Add(Me.Label653)
        Me.GroupBox118.Controls.Add(Me.Panel405)
        Me.GroupBox118.Controls.Add(Me.Label508)
        Me.GroupBox118.Controls.Add(Me.Panel399)
        Me.GroupBox118.Controls.Add(Me.Label659)
        Me.GroupBox118.Controls.Add(Me.Panel402)
        Me.GroupBox118.Controls.Add(Me.Panel287)
        Me.GroupBox118.Controls.Add(Me.Panel401)
        Me.GroupBox118.Controls.Add(Me.Panel406)
        Me.GroupBox118.Controls.Add(Me.Label654)
        Me.GroupBox118.Controls.Add(Me.Panel407)
        Me.GroupBox118.Controls.Add(Me.Label519)
        Me.GroupBox118.Controls.Add(Me.Panel303)
        Me.GroupBox118.Controls.Add(Me.Label509)
        Me.GroupBox118.Controls.Add(Me.Label510)
        Me.GroupBox118.Controls.Add(Me.Label660)
        Me.GroupBox118.Controls.Add(Me.Panel289)
        Me.GroupBox118.Controls.Add(Me.Panel400)
        Me.GroupBox118.Controls.Add(Me.Label661)
        Me.GroupBox118.Controls.Add(Me.Label655)
        Me.GroupBox118.Controls.Add(Me.Panel292)
        Me.GroupBox118.Controls.Add(Me.Panel296)
        Me.GroupBox118.Controls.Add(Me.Label656)
        Me.GroupBox118.Controls.Add(Me.Label511)
        Me.GroupBox118.Controls.Add(Me.Label512)
        Me.GroupBox118.Controls.Add(Me.Panel297)
        Me.GroupBox118.Controls.Add(Me.Label513)
        Me.GroupBox118.Controls.Add(Me.Panel299)
        Me.GroupBox118.Controls.Add(Me.Label515)
        Me.GroupBox118.Controls.Add(Me.Panel300)
        Me.GroupBox118.Controls.Add(Me.Panel301)
        Me.GroupBox118.Controls.Add(Me.Label662)
        Me.GroupBox118.Controls.Add(Me.Panel302)
        Me.GroupBox118.Controls.Add(Me.Panel304)
        Me.GroupBox118.Controls.Add(Me.Label516)
        Me.GroupBox118.Controls.Add(Me.Label517)
        Me.GroupBox118.Controls.Add(Me.Label518)
        Me.GroupBox118.Controls.Add(Me.Label520)
        Me.GroupBox118.Location = New System.Drawing.Point(367, 20)
        Me.GroupBox118.Name = "GroupBox118"
        Me.GroupBox118.Size = New System.Drawing.Size(542, 549)
        Me.GroupBox118.TabIndex = 1
        Me.GroupBox118.TabStop = False
        Me.GroupBox118.Text = "その他該当する体制等"
        '
        'Panel429
        '
        Me.Panel429.Controls.Add(Me.RadioButton1076)
        Me.Panel429.Controls.Add(Me.RadioButton1077)
        Me.Panel429.Controls.Add(Me.RadioButton1078)
        Me.Panel429.Location = New System.Drawing.Point(178, 500)
        Me.Panel429.Name = "Panel429"
        Me.Panel429.Size = New System.Drawing.Size(297, 20)
        Me.Panel429.TabIndex = 162
        '
        'RadioButton1076
        '
        Me.RadioButton1076.AutoSize = True
        Me.RadioButton1076.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1076.Name = "RadioButton1076"
        Me.RadioButton1076.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1076.TabIndex = 10
        Me.RadioButton1076.TabStop = True
        Me.RadioButton1076.Tag = "詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1076.Text = "2.加算Ⅰ"
        Me.RadioButton1076.UseVisualStyleBackColor = True
        '
        'RadioButton1077
        '
        Me.RadioButton1077.AutoSize = True
        Me.RadioButton1077.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1077.Name = "RadioButton1077"
        Me.RadioButton1077.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1077.TabIndex = 11
        Me.RadioButton1077.TabStop = True
        Me.RadioButton1077.Tag = "詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1077.Text = "3.加算Ⅱ"
        Me.RadioButton1077.UseVisualStyleBackColor = True
        '
        'RadioButton1078
        '
        Me.RadioButton1078.AutoSize = True
        Me.RadioButton1078.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1078.Name = "RadioButton1078"
        Me.RadioButton1078.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1078.TabIndex = 5
        Me.RadioButton1078.TabStop = True
        Me.RadioButton1078.Tag = "詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1078.Text = "1.なし"
        Me.RadioButton1078.UseVisualStyleBackColor = True
        '
        'Label681
        '
        Me.Label681.AutoSize = True
        Me.Label681.Location = New System.Drawing.Point(15, 500)
        Me.Label681.Name = "Label681"
        Me.Label681.Size = New System.Drawing.Size(161, 24)
        Me.Label681.TabIndex = 161
        Me.Label681.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel403
        '
        Me.Panel403.Controls.Add(Me.RadioButton1051)
        Me.Panel403.Controls.Add(Me.RadioButton1052)
        Me.Panel403.Location = New System.Drawing.Point(179, 175)
        Me.Panel403.Name = "Panel403"
        Me.Panel403.Size = New System.Drawing.Size(271, 20)
        Me.Panel403.TabIndex = 151
        '
        'RadioButton1051
        '
        Me.RadioButton1051.AutoSize = True
        Me.RadioButton1051.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1051.Name = "RadioButton1051"
        Me.RadioButton1051.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1051.TabIndex = 1
        Me.RadioButton1051.TabStop = True
        Me.RadioButton1051.Tag = "詳細_78_地域密着型通所介護_生活相談員配置等加算,varchar,50,2.あり"
        Me.RadioButton1051.Text = "2.あり"
        Me.RadioButton1051.UseVisualStyleBackColor = True
        '
        'RadioButton1052
        '
        Me.RadioButton1052.AutoSize = True
        Me.RadioButton1052.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1052.Name = "RadioButton1052"
        Me.RadioButton1052.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1052.TabIndex = 0
        Me.RadioButton1052.TabStop = True
        Me.RadioButton1052.Tag = "詳細_78_地域密着型通所介護_生活相談員配置等加算,varchar,50,1.なし"
        Me.RadioButton1052.Text = "1.なし"
        Me.RadioButton1052.UseVisualStyleBackColor = True
        '
        'Panel398
        '
        Me.Panel398.Controls.Add(Me.RadioButton1041)
        Me.Panel398.Controls.Add(Me.RadioButton1042)
        Me.Panel398.Location = New System.Drawing.Point(179, 315)
        Me.Panel398.Name = "Panel398"
        Me.Panel398.Size = New System.Drawing.Size(271, 20)
        Me.Panel398.TabIndex = 160
        '
        'RadioButton1041
        '
        Me.RadioButton1041.AutoSize = True
        Me.RadioButton1041.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1041.Name = "RadioButton1041"
        Me.RadioButton1041.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1041.TabIndex = 1
        Me.RadioButton1041.TabStop = True
        Me.RadioButton1041.Tag = "詳細_78_地域密着型通所介護_ADL維持等加算,varchar,50,2.あり"
        Me.RadioButton1041.Text = "2.あり"
        Me.RadioButton1041.UseVisualStyleBackColor = True
        '
        'RadioButton1042
        '
        Me.RadioButton1042.AutoSize = True
        Me.RadioButton1042.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1042.Name = "RadioButton1042"
        Me.RadioButton1042.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1042.TabIndex = 0
        Me.RadioButton1042.TabStop = True
        Me.RadioButton1042.Tag = "詳細_78_地域密着型通所介護_ADL維持等加算,varchar,50,1.なし"
        Me.RadioButton1042.Text = "1.なし"
        Me.RadioButton1042.UseVisualStyleBackColor = True
        '
        'Panel404
        '
        Me.Panel404.Controls.Add(Me.RadioButton1053)
        Me.Panel404.Controls.Add(Me.RadioButton1054)
        Me.Panel404.Location = New System.Drawing.Point(179, 150)
        Me.Panel404.Name = "Panel404"
        Me.Panel404.Size = New System.Drawing.Size(297, 20)
        Me.Panel404.TabIndex = 144
        '
        'RadioButton1053
        '
        Me.RadioButton1053.AutoSize = True
        Me.RadioButton1053.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1053.Name = "RadioButton1053"
        Me.RadioButton1053.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1053.TabIndex = 1
        Me.RadioButton1053.TabStop = True
        Me.RadioButton1053.Tag = "詳細_78_地域密着型通所介護_共生型サービス_デイ,varchar,10,2.あり"
        Me.RadioButton1053.Text = "2.あり"
        Me.RadioButton1053.UseVisualStyleBackColor = True
        '
        'RadioButton1054
        '
        Me.RadioButton1054.AutoSize = True
        Me.RadioButton1054.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1054.Name = "RadioButton1054"
        Me.RadioButton1054.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1054.TabIndex = 0
        Me.RadioButton1054.TabStop = True
        Me.RadioButton1054.Tag = "詳細_78_地域密着型通所介護_共生型サービス_デイ,varchar,10,1.なし"
        Me.RadioButton1054.Text = "1.なし"
        Me.RadioButton1054.UseVisualStyleBackColor = True
        '
        'Label657
        '
        Me.Label657.AutoSize = True
        Me.Label657.Location = New System.Drawing.Point(15, 180)
        Me.Label657.Name = "Label657"
        Me.Label657.Size = New System.Drawing.Size(125, 12)
        Me.Label657.TabIndex = 150
        Me.Label657.Text = "生活相談員配置等加算"
        '
        'Label658
        '
        Me.Label658.AutoSize = True
        Me.Label658.Location = New System.Drawing.Point(15, 150)
        Me.Label658.Name = "Label658"
        Me.Label658.Size = New System.Drawing.Size(161, 24)
        Me.Label658.TabIndex = 149
        Me.Label658.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　(放課後等デイサービス事業所)"
        '
        'Panel283
        '
        Me.Panel283.Controls.Add(Me.RadioButton816)
        Me.Panel283.Controls.Add(Me.RadioButton817)
        Me.Panel283.Location = New System.Drawing.Point(179, 435)
        Me.Panel283.Name = "Panel283"
        Me.Panel283.Size = New System.Drawing.Size(271, 20)
        Me.Panel283.TabIndex = 67
        '
        'RadioButton816
        '
        Me.RadioButton816.AutoSize = True
        Me.RadioButton816.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton816.Name = "RadioButton816"
        Me.RadioButton816.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton816.TabIndex = 1
        Me.RadioButton816.TabStop = True
        Me.RadioButton816.Tag = "詳細_78_地域密着型通所介護_入浴介助体制強化加算,varchar,50,2.あり"
        Me.RadioButton816.Text = "2.あり"
        Me.RadioButton816.UseVisualStyleBackColor = True
        '
        'RadioButton817
        '
        Me.RadioButton817.AutoSize = True
        Me.RadioButton817.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton817.Name = "RadioButton817"
        Me.RadioButton817.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton817.TabIndex = 0
        Me.RadioButton817.TabStop = True
        Me.RadioButton817.Tag = "詳細_78_地域密着型通所介護_入浴介助体制強化加算,varchar,50,1.なし"
        Me.RadioButton817.Text = "1.なし"
        Me.RadioButton817.UseVisualStyleBackColor = True
        '
        'Label653
        '
        Me.Label653.AutoSize = True
        Me.Label653.Location = New System.Drawing.Point(15, 320)
        Me.Label653.Name = "Label653"
        Me.Label653.Size = New System.Drawing.Size(87, 12)
        Me.Label653.TabIndex = 159
        Me.Label653.Text = "ADL維持等加算"
        '
        'Panel405
        '
        Me.Panel405.Controls.Add(Me.RadioButton1055)
        Me.Panel405.Controls.Add(Me.RadioButton1056)
        Me.Panel405.Location = New System.Drawing.Point(179, 120)
        Me.Panel405.Name = "Panel405"
        Me.Panel405.Size = New System.Drawing.Size(297, 20)
        Me.Panel405.TabIndex = 143
        '
        'RadioButton1055
        '
        Me.RadioButton1055.AutoSize = True
        Me.RadioButton1055.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1055.Name = "RadioButton1055"
        Me.RadioButton1055.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1055.TabIndex = 1
        Me.RadioButton1055.TabStop = True
        Me.RadioButton1055.Tag = "詳細_78_地域密着型通所介護_共生型サービス_児童,varchar,10,2.あり"
        Me.RadioButton1055.Text = "2.あり"
        Me.RadioButton1055.UseVisualStyleBackColor = True
        '
        'RadioButton1056
        '
        Me.RadioButton1056.AutoSize = True
        Me.RadioButton1056.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1056.Name = "RadioButton1056"
        Me.RadioButton1056.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1056.TabIndex = 0
        Me.RadioButton1056.TabStop = True
        Me.RadioButton1056.Tag = "詳細_78_地域密着型通所介護_共生型サービス_児童,varchar,10,1.なし"
        Me.RadioButton1056.Text = "1.なし"
        Me.RadioButton1056.UseVisualStyleBackColor = True
        '
        'Label508
        '
        Me.Label508.AutoSize = True
        Me.Label508.Location = New System.Drawing.Point(15, 438)
        Me.Label508.Name = "Label508"
        Me.Label508.Size = New System.Drawing.Size(125, 12)
        Me.Label508.TabIndex = 66
        Me.Label508.Text = "入浴介助体制強化加算"
        '
        'Panel399
        '
        Me.Panel399.Controls.Add(Me.RadioButton1043)
        Me.Panel399.Controls.Add(Me.RadioButton1044)
        Me.Panel399.Location = New System.Drawing.Point(179, 295)
        Me.Panel399.Name = "Panel399"
        Me.Panel399.Size = New System.Drawing.Size(271, 20)
        Me.Panel399.TabIndex = 158
        '
        'RadioButton1043
        '
        Me.RadioButton1043.AutoSize = True
        Me.RadioButton1043.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1043.Name = "RadioButton1043"
        Me.RadioButton1043.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1043.TabIndex = 1
        Me.RadioButton1043.TabStop = True
        Me.RadioButton1043.Tag = "詳細_78_地域密着型通所介護_ADL維持等加算申出,varchar,50,2.あり"
        Me.RadioButton1043.Text = "2.あり"
        Me.RadioButton1043.UseVisualStyleBackColor = True
        '
        'RadioButton1044
        '
        Me.RadioButton1044.AutoSize = True
        Me.RadioButton1044.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1044.Name = "RadioButton1044"
        Me.RadioButton1044.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1044.TabIndex = 0
        Me.RadioButton1044.TabStop = True
        Me.RadioButton1044.Tag = "詳細_78_地域密着型通所介護_ADL維持等加算申出,varchar,50,1.なし"
        Me.RadioButton1044.Text = "1.なし"
        Me.RadioButton1044.UseVisualStyleBackColor = True
        '
        'Label659
        '
        Me.Label659.AutoSize = True
        Me.Label659.Location = New System.Drawing.Point(15, 120)
        Me.Label659.Name = "Label659"
        Me.Label659.Size = New System.Drawing.Size(161, 24)
        Me.Label659.TabIndex = 148
        Me.Label659.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(児童発達支援事業所)"
        '
        'Panel402
        '
        Me.Panel402.Controls.Add(Me.RadioButton1049)
        Me.Panel402.Controls.Add(Me.RadioButton1050)
        Me.Panel402.Location = New System.Drawing.Point(179, 235)
        Me.Panel402.Name = "Panel402"
        Me.Panel402.Size = New System.Drawing.Size(271, 20)
        Me.Panel402.TabIndex = 153
        '
        'RadioButton1049
        '
        Me.RadioButton1049.AutoSize = True
        Me.RadioButton1049.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1049.Name = "RadioButton1049"
        Me.RadioButton1049.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1049.TabIndex = 1
        Me.RadioButton1049.TabStop = True
        Me.RadioButton1049.Tag = "詳細_78_地域密着型通所介護_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton1049.Text = "2.あり"
        Me.RadioButton1049.UseVisualStyleBackColor = True
        '
        'RadioButton1050
        '
        Me.RadioButton1050.AutoSize = True
        Me.RadioButton1050.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1050.Name = "RadioButton1050"
        Me.RadioButton1050.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1050.TabIndex = 0
        Me.RadioButton1050.TabStop = True
        Me.RadioButton1050.Tag = "詳細_78_地域密着型通所介護_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton1050.Text = "1.なし"
        Me.RadioButton1050.UseVisualStyleBackColor = True
        '
        'Panel287
        '
        Me.Panel287.Controls.Add(Me.RadioButton818)
        Me.Panel287.Controls.Add(Me.RadioButton819)
        Me.Panel287.Location = New System.Drawing.Point(179, 415)
        Me.Panel287.Name = "Panel287"
        Me.Panel287.Size = New System.Drawing.Size(271, 20)
        Me.Panel287.TabIndex = 65
        '
        'RadioButton818
        '
        Me.RadioButton818.AutoSize = True
        Me.RadioButton818.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton818.Name = "RadioButton818"
        Me.RadioButton818.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton818.TabIndex = 1
        Me.RadioButton818.TabStop = True
        Me.RadioButton818.Tag = "詳細_78_地域密着型通所介護_個別送迎体制強化加算,varchar,50,2.あり"
        Me.RadioButton818.Text = "2.あり"
        Me.RadioButton818.UseVisualStyleBackColor = True
        '
        'RadioButton819
        '
        Me.RadioButton819.AutoSize = True
        Me.RadioButton819.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton819.Name = "RadioButton819"
        Me.RadioButton819.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton819.TabIndex = 0
        Me.RadioButton819.TabStop = True
        Me.RadioButton819.Tag = "詳細_78_地域密着型通所介護_個別送迎体制強化加算,varchar,50,1.なし"
        Me.RadioButton819.Text = "1.なし"
        Me.RadioButton819.UseVisualStyleBackColor = True
        '
        'Panel401
        '
        Me.Panel401.Controls.Add(Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり)
        Me.Panel401.Controls.Add(Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし)
        Me.Panel401.Location = New System.Drawing.Point(179, 255)
        Me.Panel401.Name = "Panel401"
        Me.Panel401.Size = New System.Drawing.Size(271, 20)
        Me.Panel401.TabIndex = 154
        '
        'radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり
        '
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.AutoSize = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Name = "radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.TabIndex = 1
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.TabStop = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Tag = "詳細_78_地域密着型通所介護_個別機能訓練体制Ⅰ,varchar,50,2.あり"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.Text = "2.あり"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_あり.UseVisualStyleBackColor = True
        '
        'radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし
        '
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.AutoSize = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Name = "radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.TabIndex = 0
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.TabStop = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Tag = "詳細_78_地域密着型通所介護_個別機能訓練体制Ⅰ,varchar,50,1.なし"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.Text = "1.なし"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅰ_なし.UseVisualStyleBackColor = True
        '
        'Panel406
        '
        Me.Panel406.Controls.Add(Me.RadioButton1057)
        Me.Panel406.Controls.Add(Me.RadioButton1058)
        Me.Panel406.Location = New System.Drawing.Point(179, 90)
        Me.Panel406.Name = "Panel406"
        Me.Panel406.Size = New System.Drawing.Size(297, 20)
        Me.Panel406.TabIndex = 142
        '
        'RadioButton1057
        '
        Me.RadioButton1057.AutoSize = True
        Me.RadioButton1057.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1057.Name = "RadioButton1057"
        Me.RadioButton1057.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1057.TabIndex = 1
        Me.RadioButton1057.TabStop = True
        Me.RadioButton1057.Tag = "詳細_78_地域密着型通所介護_共生型サービス_自立,varchar,10,2.あり"
        Me.RadioButton1057.Text = "2.あり"
        Me.RadioButton1057.UseVisualStyleBackColor = True
        '
        'RadioButton1058
        '
        Me.RadioButton1058.AutoSize = True
        Me.RadioButton1058.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1058.Name = "RadioButton1058"
        Me.RadioButton1058.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1058.TabIndex = 0
        Me.RadioButton1058.TabStop = True
        Me.RadioButton1058.Tag = "詳細_78_地域密着型通所介護_共生型サービス_自立,varchar,10,1.なし"
        Me.RadioButton1058.Text = "1.なし"
        Me.RadioButton1058.UseVisualStyleBackColor = True
        '
        'Label654
        '
        Me.Label654.AutoSize = True
        Me.Label654.Location = New System.Drawing.Point(15, 300)
        Me.Label654.Name = "Label654"
        Me.Label654.Size = New System.Drawing.Size(157, 12)
        Me.Label654.TabIndex = 157
        Me.Label654.Text = "ADL維持等加算〔申出〕の有無"
        '
        'Panel407
        '
        Me.Panel407.Controls.Add(Me.RadioButton1059)
        Me.Panel407.Controls.Add(Me.RadioButton1060)
        Me.Panel407.Location = New System.Drawing.Point(179, 60)
        Me.Panel407.Name = "Panel407"
        Me.Panel407.Size = New System.Drawing.Size(297, 20)
        Me.Panel407.TabIndex = 141
        '
        'RadioButton1059
        '
        Me.RadioButton1059.AutoSize = True
        Me.RadioButton1059.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1059.Name = "RadioButton1059"
        Me.RadioButton1059.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1059.TabIndex = 1
        Me.RadioButton1059.TabStop = True
        Me.RadioButton1059.Tag = "詳細_78_地域密着型通所介護_共生型サービス_生活,varchar,10,2.あり"
        Me.RadioButton1059.Text = "2.あり"
        Me.RadioButton1059.UseVisualStyleBackColor = True
        '
        'RadioButton1060
        '
        Me.RadioButton1060.AutoSize = True
        Me.RadioButton1060.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1060.Name = "RadioButton1060"
        Me.RadioButton1060.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1060.TabIndex = 0
        Me.RadioButton1060.TabStop = True
        Me.RadioButton1060.Tag = "詳細_78_地域密着型通所介護_共生型サービス_生活,varchar,10,1.なし"
        Me.RadioButton1060.Text = "1.なし"
        Me.RadioButton1060.UseVisualStyleBackColor = True
        '
        'Label519
        '
        Me.Label519.AutoSize = True
        Me.Label519.Location = New System.Drawing.Point(15, 200)
        Me.Label519.Name = "Label519"
        Me.Label519.Size = New System.Drawing.Size(77, 12)
        Me.Label519.TabIndex = 4
        Me.Label519.Text = "入浴介助体制"
        '
        'Panel303
        '
        Me.Panel303.Controls.Add(Me.RadioButton847)
        Me.Panel303.Controls.Add(Me.RadioButton848)
        Me.Panel303.Location = New System.Drawing.Point(179, 195)
        Me.Panel303.Name = "Panel303"
        Me.Panel303.Size = New System.Drawing.Size(271, 20)
        Me.Panel303.TabIndex = 4
        '
        'RadioButton847
        '
        Me.RadioButton847.AutoSize = True
        Me.RadioButton847.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton847.Name = "RadioButton847"
        Me.RadioButton847.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton847.TabIndex = 1
        Me.RadioButton847.TabStop = True
        Me.RadioButton847.Tag = "詳細_78_地域密着型通所介護_入浴介助,varchar,50,2.あり"
        Me.RadioButton847.Text = "2.あり"
        Me.RadioButton847.UseVisualStyleBackColor = True
        '
        'RadioButton848
        '
        Me.RadioButton848.AutoSize = True
        Me.RadioButton848.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton848.Name = "RadioButton848"
        Me.RadioButton848.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton848.TabIndex = 0
        Me.RadioButton848.TabStop = True
        Me.RadioButton848.Tag = "詳細_78_地域密着型通所介護_入浴介助,varchar,50,1.なし"
        Me.RadioButton848.Text = "1.なし"
        Me.RadioButton848.UseVisualStyleBackColor = True
        '
        'Label509
        '
        Me.Label509.AutoSize = True
        Me.Label509.Location = New System.Drawing.Point(15, 418)
        Me.Label509.Name = "Label509"
        Me.Label509.Size = New System.Drawing.Size(125, 12)
        Me.Label509.TabIndex = 64
        Me.Label509.Text = "個別送迎体制強化加算"
        '
        'Label510
        '
        Me.Label510.AutoSize = True
        Me.Label510.Location = New System.Drawing.Point(15, 220)
        Me.Label510.Name = "Label510"
        Me.Label510.Size = New System.Drawing.Size(119, 12)
        Me.Label510.TabIndex = 60
        Me.Label510.Text = "中重度者ケア体制加算"
        '
        'Label660
        '
        Me.Label660.AutoSize = True
        Me.Label660.Location = New System.Drawing.Point(15, 90)
        Me.Label660.Name = "Label660"
        Me.Label660.Size = New System.Drawing.Size(137, 24)
        Me.Label660.TabIndex = 147
        Me.Label660.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(自立訓練事業所)"
        '
        'Panel289
        '
        Me.Panel289.Controls.Add(Me.RadioButton820)
        Me.Panel289.Controls.Add(Me.RadioButton821)
        Me.Panel289.Location = New System.Drawing.Point(179, 215)
        Me.Panel289.Name = "Panel289"
        Me.Panel289.Size = New System.Drawing.Size(271, 20)
        Me.Panel289.TabIndex = 61
        '
        'RadioButton820
        '
        Me.RadioButton820.AutoSize = True
        Me.RadioButton820.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton820.Name = "RadioButton820"
        Me.RadioButton820.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton820.TabIndex = 1
        Me.RadioButton820.TabStop = True
        Me.RadioButton820.Tag = "詳細_78_地域密着型通所介護_中重度者ケア体制加算,varchar,50,2.あり"
        Me.RadioButton820.Text = "2.あり"
        Me.RadioButton820.UseVisualStyleBackColor = True
        '
        'RadioButton821
        '
        Me.RadioButton821.AutoSize = True
        Me.RadioButton821.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton821.Name = "RadioButton821"
        Me.RadioButton821.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton821.TabIndex = 0
        Me.RadioButton821.TabStop = True
        Me.RadioButton821.Tag = "詳細_78_地域密着型通所介護_中重度者ケア体制加算,varchar,50,1.なし"
        Me.RadioButton821.Text = "1.なし"
        Me.RadioButton821.UseVisualStyleBackColor = True
        '
        'Panel400
        '
        Me.Panel400.Controls.Add(Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり)
        Me.Panel400.Controls.Add(Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし)
        Me.Panel400.Location = New System.Drawing.Point(179, 275)
        Me.Panel400.Name = "Panel400"
        Me.Panel400.Size = New System.Drawing.Size(271, 20)
        Me.Panel400.TabIndex = 156
        '
        'radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり
        '
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.AutoSize = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Location = New System.Drawing.Point(93, 3)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Name = "radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Size = New System.Drawing.Size(49, 16)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.TabIndex = 1
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.TabStop = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Tag = "詳細_78_地域密着型通所介護_個別機能訓練体制Ⅱ,varchar,50,2.あり"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.Text = "2.あり"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_あり.UseVisualStyleBackColor = True
        '
        'radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし
        '
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.AutoSize = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Location = New System.Drawing.Point(3, 3)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Name = "radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.TabIndex = 0
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.TabStop = True
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Tag = "詳細_78_地域密着型通所介護_個別機能訓練体制Ⅱ,varchar,50,1.なし"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.Text = "1.なし"
        Me.radio78_地域密着型通所介護_個別機能訓練体制Ⅱ_なし.UseVisualStyleBackColor = True
        '
        'Label661
        '
        Me.Label661.AutoSize = True
        Me.Label661.Location = New System.Drawing.Point(15, 60)
        Me.Label661.Name = "Label661"
        Me.Label661.Size = New System.Drawing.Size(137, 24)
        Me.Label661.TabIndex = 146
        Me.Label661.Text = "共生型サービスの提供" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　　(生活介護事業所)"
        '
        'Label655
        '
        Me.Label655.AutoSize = True
        Me.Label655.Location = New System.Drawing.Point(15, 280)
        Me.Label655.Name = "Label655"
        Me.Label655.Size = New System.Drawing.Size(113, 12)
        Me.Label655.TabIndex = 155
        Me.Label655.Text = "個別機能訓練体制Ⅱ"
        '
        'Panel292
        '
        Me.Panel292.Controls.Add(Me.RadioButton822)
        Me.Panel292.Controls.Add(Me.RadioButton823)
        Me.Panel292.Location = New System.Drawing.Point(179, 335)
        Me.Panel292.Name = "Panel292"
        Me.Panel292.Size = New System.Drawing.Size(271, 20)
        Me.Panel292.TabIndex = 59
        '
        'RadioButton822
        '
        Me.RadioButton822.AutoSize = True
        Me.RadioButton822.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton822.Name = "RadioButton822"
        Me.RadioButton822.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton822.TabIndex = 1
        Me.RadioButton822.TabStop = True
        Me.RadioButton822.Tag = "詳細_78_地域密着型通所介護_認知症加算,varchar,50,2.あり"
        Me.RadioButton822.Text = "2.あり"
        Me.RadioButton822.UseVisualStyleBackColor = True
        '
        'RadioButton823
        '
        Me.RadioButton823.AutoSize = True
        Me.RadioButton823.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton823.Name = "RadioButton823"
        Me.RadioButton823.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton823.TabIndex = 0
        Me.RadioButton823.TabStop = True
        Me.RadioButton823.Tag = "詳細_78_地域密着型通所介護_認知症加算,varchar,50,1.なし"
        Me.RadioButton823.Text = "1.なし"
        Me.RadioButton823.UseVisualStyleBackColor = True
        '
        'Panel296
        '
        Me.Panel296.Controls.Add(Me.RadioButton851)
        Me.Panel296.Controls.Add(Me.RadioButton824)
        Me.Panel296.Controls.Add(Me.RadioButton825)
        Me.Panel296.Controls.Add(Me.RadioButton826)
        Me.Panel296.Controls.Add(Me.RadioButton827)
        Me.Panel296.Controls.Add(Me.RadioButton828)
        Me.Panel296.Location = New System.Drawing.Point(139, 475)
        Me.Panel296.Name = "Panel296"
        Me.Panel296.Size = New System.Drawing.Size(399, 20)
        Me.Panel296.TabIndex = 57
        '
        'RadioButton851
        '
        Me.RadioButton851.AutoSize = True
        Me.RadioButton851.Location = New System.Drawing.Point(53, 3)
        Me.RadioButton851.Name = "RadioButton851"
        Me.RadioButton851.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton851.TabIndex = 10
        Me.RadioButton851.TabStop = True
        Me.RadioButton851.Tag = "詳細_78_地域密着型通所介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton851.Text = "6.加算Ⅰ"
        Me.RadioButton851.UseVisualStyleBackColor = True
        '
        'RadioButton824
        '
        Me.RadioButton824.AutoSize = True
        Me.RadioButton824.Location = New System.Drawing.Point(330, 3)
        Me.RadioButton824.Name = "RadioButton824"
        Me.RadioButton824.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton824.TabIndex = 8
        Me.RadioButton824.TabStop = True
        Me.RadioButton824.Tag = "詳細_78_地域密着型通所介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton824.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton824.UseVisualStyleBackColor = True
        '
        'RadioButton825
        '
        Me.RadioButton825.AutoSize = True
        Me.RadioButton825.Location = New System.Drawing.Point(262, 3)
        Me.RadioButton825.Name = "RadioButton825"
        Me.RadioButton825.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton825.TabIndex = 7
        Me.RadioButton825.TabStop = True
        Me.RadioButton825.Tag = "詳細_78_地域密着型通所介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton825.Text = "3.加算Ⅳ"
        Me.RadioButton825.UseVisualStyleBackColor = True
        '
        'RadioButton826
        '
        Me.RadioButton826.AutoSize = True
        Me.RadioButton826.Location = New System.Drawing.Point(191, 3)
        Me.RadioButton826.Name = "RadioButton826"
        Me.RadioButton826.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton826.TabIndex = 6
        Me.RadioButton826.TabStop = True
        Me.RadioButton826.Tag = "詳細_78_地域密着型通所介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton826.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton826.UseVisualStyleBackColor = True
        '
        'RadioButton827
        '
        Me.RadioButton827.AutoSize = True
        Me.RadioButton827.Location = New System.Drawing.Point(120, 3)
        Me.RadioButton827.Name = "RadioButton827"
        Me.RadioButton827.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton827.TabIndex = 9
        Me.RadioButton827.TabStop = True
        Me.RadioButton827.Tag = "詳細_78_地域密着型通所介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton827.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton827.UseVisualStyleBackColor = True
        '
        'RadioButton828
        '
        Me.RadioButton828.AutoSize = True
        Me.RadioButton828.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton828.Name = "RadioButton828"
        Me.RadioButton828.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton828.TabIndex = 5
        Me.RadioButton828.TabStop = True
        Me.RadioButton828.Tag = "詳細_78_地域密着型通所介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton828.Text = "1.なし"
        Me.RadioButton828.UseVisualStyleBackColor = True
        '
        'Label656
        '
        Me.Label656.AutoSize = True
        Me.Label656.Location = New System.Drawing.Point(15, 240)
        Me.Label656.Name = "Label656"
        Me.Label656.Size = New System.Drawing.Size(125, 12)
        Me.Label656.TabIndex = 152
        Me.Label656.Text = "生活機能向上連携加算"
        '
        'Label511
        '
        Me.Label511.AutoSize = True
        Me.Label511.Location = New System.Drawing.Point(15, 478)
        Me.Label511.Name = "Label511"
        Me.Label511.Size = New System.Drawing.Size(125, 12)
        Me.Label511.TabIndex = 56
        Me.Label511.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label512
        '
        Me.Label512.AutoSize = True
        Me.Label512.Location = New System.Drawing.Point(15, 340)
        Me.Label512.Name = "Label512"
        Me.Label512.Size = New System.Drawing.Size(65, 12)
        Me.Label512.TabIndex = 58
        Me.Label512.Text = "認知症加算"
        '
        'Panel297
        '
        Me.Panel297.Controls.Add(Me.RadioButton829)
        Me.Panel297.Controls.Add(Me.RadioButton830)
        Me.Panel297.Controls.Add(Me.RadioButton831)
        Me.Panel297.Controls.Add(Me.RadioButton832)
        Me.Panel297.Controls.Add(Me.RadioButton833)
        Me.Panel297.Location = New System.Drawing.Point(179, 455)
    End Sub

End Class
