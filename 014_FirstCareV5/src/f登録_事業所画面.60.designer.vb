Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart33()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f登録_事業所画面))
        '
        'Panel297
        '
        Me.Panel297.Name = "Panel297"
        Me.Panel297.Size = New System.Drawing.Size(360, 20)
        Me.Panel297.TabIndex = 55
        '
        'RadioButton829
        '
        Me.RadioButton829.AutoSize = True
        Me.RadioButton829.Location = New System.Drawing.Point(275, 2)
        Me.RadioButton829.Name = "RadioButton829"
        Me.RadioButton829.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton829.TabIndex = 3
        Me.RadioButton829.TabStop = True
        Me.RadioButton829.Tag = "詳細_78_地域密着型通所介護_サービス提供体制強化加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton829.Text = "4.加算Ⅲ"
        Me.RadioButton829.UseVisualStyleBackColor = True
        '
        'RadioButton830
        '
        Me.RadioButton830.AutoSize = True
        Me.RadioButton830.Location = New System.Drawing.Point(210, 2)
        Me.RadioButton830.Name = "RadioButton830"
        Me.RadioButton830.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton830.TabIndex = 2
        Me.RadioButton830.TabStop = True
        Me.RadioButton830.Tag = "詳細_78_地域密着型通所介護_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton830.Text = "3.加算Ⅱ"
        Me.RadioButton830.UseVisualStyleBackColor = True
        '
        'RadioButton831
        '
        Me.RadioButton831.AutoSize = True
        Me.RadioButton831.Location = New System.Drawing.Point(130, 2)
        Me.RadioButton831.Name = "RadioButton831"
        Me.RadioButton831.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton831.TabIndex = 1
        Me.RadioButton831.TabStop = True
        Me.RadioButton831.Tag = "詳細_78_地域密着型通所介護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton831.Text = "2.加算Ⅰロ"
        Me.RadioButton831.UseVisualStyleBackColor = True
        '
        'RadioButton832
        '
        Me.RadioButton832.AutoSize = True
        Me.RadioButton832.Location = New System.Drawing.Point(52, 2)
        Me.RadioButton832.Name = "RadioButton832"
        Me.RadioButton832.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton832.TabIndex = 4
        Me.RadioButton832.TabStop = True
        Me.RadioButton832.Tag = "詳細_78_地域密着型通所介護_サービス提供体制強化加算,varchar,10,5.加算Ⅰイ"
        Me.RadioButton832.Text = "5.加算Ⅰイ"
        Me.RadioButton832.UseVisualStyleBackColor = True
        '
        'RadioButton833
        '
        Me.RadioButton833.AutoSize = True
        Me.RadioButton833.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton833.Name = "RadioButton833"
        Me.RadioButton833.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton833.TabIndex = 0
        Me.RadioButton833.TabStop = True
        Me.RadioButton833.Tag = "詳細_78_地域密着型通所介護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton833.Text = "1.なし"
        Me.RadioButton833.UseVisualStyleBackColor = True
        '
        'Label513
        '
        Me.Label513.AutoSize = True
        Me.Label513.Location = New System.Drawing.Point(15, 458)
        Me.Label513.Name = "Label513"
        Me.Label513.Size = New System.Drawing.Size(138, 12)
        Me.Label513.TabIndex = 54
        Me.Label513.Text = "サービス提供体制強化加算"
        '
        'Panel299
        '
        Me.Panel299.Controls.Add(Me.RadioButton838)
        Me.Panel299.Controls.Add(Me.RadioButton839)
        Me.Panel299.Controls.Add(Me.RadioButton840)
        Me.Panel299.Location = New System.Drawing.Point(179, 15)
        Me.Panel299.Name = "Panel299"
        Me.Panel299.Size = New System.Drawing.Size(271, 20)
        Me.Panel299.TabIndex = 0
        '
        'RadioButton838
        '
        Me.RadioButton838.AutoSize = True
        Me.RadioButton838.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton838.Name = "RadioButton838"
        Me.RadioButton838.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton838.TabIndex = 2
        Me.RadioButton838.TabStop = True
        Me.RadioButton838.Tag = "詳細_78_地域密着型通所介護_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton838.Text = "3.介護職員"
        Me.RadioButton838.UseVisualStyleBackColor = True
        '
        'RadioButton839
        '
        Me.RadioButton839.AutoSize = True
        Me.RadioButton839.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton839.Name = "RadioButton839"
        Me.RadioButton839.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton839.TabIndex = 1
        Me.RadioButton839.TabStop = True
        Me.RadioButton839.Tag = "詳細_78_地域密着型通所介護_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton839.Text = "2.看護職員"
        Me.RadioButton839.UseVisualStyleBackColor = True
        '
        'RadioButton840
        '
        Me.RadioButton840.AutoSize = True
        Me.RadioButton840.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton840.Name = "RadioButton840"
        Me.RadioButton840.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton840.TabIndex = 0
        Me.RadioButton840.TabStop = True
        Me.RadioButton840.Tag = "詳細_78_地域密着型通所介護_職員欠員,varchar,50,1.なし"
        Me.RadioButton840.Text = "1.なし"
        Me.RadioButton840.UseVisualStyleBackColor = True
        '
        'Label515
        '
        Me.Label515.AutoSize = True
        Me.Label515.Location = New System.Drawing.Point(15, 20)
        Me.Label515.Name = "Label515"
        Me.Label515.Size = New System.Drawing.Size(148, 12)
        Me.Label515.TabIndex = 17
        Me.Label515.Text = "職員の欠員による減算の状況"
        '
        'Panel300
        '
        Me.Panel300.Controls.Add(Me.RadioButton841)
        Me.Panel300.Controls.Add(Me.RadioButton842)
        Me.Panel300.Location = New System.Drawing.Point(179, 395)
        Me.Panel300.Name = "Panel300"
        Me.Panel300.Size = New System.Drawing.Size(271, 20)
        Me.Panel300.TabIndex = 7
        '
        'RadioButton841
        '
        Me.RadioButton841.AutoSize = True
        Me.RadioButton841.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton841.Name = "RadioButton841"
        Me.RadioButton841.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton841.TabIndex = 1
        Me.RadioButton841.TabStop = True
        Me.RadioButton841.Tag = "詳細_78_地域密着型通所介護_口腔機能,varchar,50,2.あり"
        Me.RadioButton841.Text = "2.あり"
        Me.RadioButton841.UseVisualStyleBackColor = True
        '
        'RadioButton842
        '
        Me.RadioButton842.AutoSize = True
        Me.RadioButton842.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton842.Name = "RadioButton842"
        Me.RadioButton842.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton842.TabIndex = 0
        Me.RadioButton842.TabStop = True
        Me.RadioButton842.Tag = "詳細_78_地域密着型通所介護_口腔機能,varchar,50,1.なし"
        Me.RadioButton842.Text = "1.なし"
        Me.RadioButton842.UseVisualStyleBackColor = True
        '
        'Panel301
        '
        Me.Panel301.Controls.Add(Me.RadioButton843)
        Me.Panel301.Controls.Add(Me.RadioButton844)
        Me.Panel301.Location = New System.Drawing.Point(179, 375)
        Me.Panel301.Name = "Panel301"
        Me.Panel301.Size = New System.Drawing.Size(271, 20)
        Me.Panel301.TabIndex = 6
        '
        'RadioButton843
        '
        Me.RadioButton843.AutoSize = True
        Me.RadioButton843.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton843.Name = "RadioButton843"
        Me.RadioButton843.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton843.TabIndex = 1
        Me.RadioButton843.TabStop = True
        Me.RadioButton843.Tag = "詳細_78_地域密着型通所介護_栄養マネジメント体制,varchar,50,2.あり"
        Me.RadioButton843.Text = "2.あり"
        Me.RadioButton843.UseVisualStyleBackColor = True
        '
        'RadioButton844
        '
        Me.RadioButton844.AutoSize = True
        Me.RadioButton844.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton844.Name = "RadioButton844"
        Me.RadioButton844.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton844.TabIndex = 0
        Me.RadioButton844.TabStop = True
        Me.RadioButton844.Tag = "詳細_78_地域密着型通所介護_栄養マネジメント体制,varchar,50,1.なし"
        Me.RadioButton844.Text = "1.なし"
        Me.RadioButton844.UseVisualStyleBackColor = True
        '
        'Label662
        '
        Me.Label662.AutoSize = True
        Me.Label662.Location = New System.Drawing.Point(15, 260)
        Me.Label662.Name = "Label662"
        Me.Label662.Size = New System.Drawing.Size(113, 12)
        Me.Label662.TabIndex = 145
        Me.Label662.Text = "個別機能訓練体制Ⅰ"
        '
        'Panel302
        '
        Me.Panel302.Controls.Add(Me.RadioButton845)
        Me.Panel302.Controls.Add(Me.RadioButton846)
        Me.Panel302.Location = New System.Drawing.Point(179, 355)
        Me.Panel302.Name = "Panel302"
        Me.Panel302.Size = New System.Drawing.Size(271, 20)
        Me.Panel302.TabIndex = 5
        '
        'RadioButton845
        '
        Me.RadioButton845.AutoSize = True
        Me.RadioButton845.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton845.Name = "RadioButton845"
        Me.RadioButton845.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton845.TabIndex = 1
        Me.RadioButton845.TabStop = True
        Me.RadioButton845.Tag = "詳細_78_地域密着型通所介護_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton845.Text = "2.あり"
        Me.RadioButton845.UseVisualStyleBackColor = True
        '
        'RadioButton846
        '
        Me.RadioButton846.AutoSize = True
        Me.RadioButton846.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton846.Name = "RadioButton846"
        Me.RadioButton846.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton846.TabIndex = 0
        Me.RadioButton846.TabStop = True
        Me.RadioButton846.Tag = "詳細_78_地域密着型通所介護_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton846.Text = "1.なし"
        Me.RadioButton846.UseVisualStyleBackColor = True
        '
        'Panel304
        '
        Me.Panel304.Controls.Add(Me.RadioButton849)
        Me.Panel304.Controls.Add(Me.RadioButton850)
        Me.Panel304.Location = New System.Drawing.Point(179, 35)
        Me.Panel304.Name = "Panel304"
        Me.Panel304.Size = New System.Drawing.Size(271, 20)
        Me.Panel304.TabIndex = 2
        '
        'RadioButton849
        '
        Me.RadioButton849.AutoSize = True
        Me.RadioButton849.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton849.Name = "RadioButton849"
        Me.RadioButton849.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton849.TabIndex = 1
        Me.RadioButton849.TabStop = True
        Me.RadioButton849.Tag = "詳細_78_地域密着型通所介護_時間延長,varchar,50,2.対応可"
        Me.RadioButton849.Text = "2.対応可"
        Me.RadioButton849.UseVisualStyleBackColor = True
        '
        'RadioButton850
        '
        Me.RadioButton850.AutoSize = True
        Me.RadioButton850.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton850.Name = "RadioButton850"
        Me.RadioButton850.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton850.TabIndex = 0
        Me.RadioButton850.TabStop = True
        Me.RadioButton850.Tag = "詳細_78_地域密着型通所介護_時間延長,varchar,50,1.対応不可"
        Me.RadioButton850.Text = "1.対応不可"
        Me.RadioButton850.UseVisualStyleBackColor = True
        '
        'Label516
        '
        Me.Label516.AutoSize = True
        Me.Label516.Location = New System.Drawing.Point(15, 398)
        Me.Label516.Name = "Label516"
        Me.Label516.Size = New System.Drawing.Size(101, 12)
        Me.Label516.TabIndex = 7
        Me.Label516.Text = "口腔機能向上体制"
        '
        'Label517
        '
        Me.Label517.AutoSize = True
        Me.Label517.Location = New System.Drawing.Point(15, 380)
        Me.Label517.Name = "Label517"
        Me.Label517.Size = New System.Drawing.Size(77, 12)
        Me.Label517.TabIndex = 6
        Me.Label517.Text = "栄養改善体制"
        '
        'Label518
        '
        Me.Label518.AutoSize = True
        Me.Label518.Location = New System.Drawing.Point(15, 360)
        Me.Label518.Name = "Label518"
        Me.Label518.Size = New System.Drawing.Size(161, 12)
        Me.Label518.TabIndex = 5
        Me.Label518.Text = "若年性認知症利用者受入加算"
        '
        'Label520
        '
        Me.Label520.AutoSize = True
        Me.Label520.Location = New System.Drawing.Point(15, 40)
        Me.Label520.Name = "Label520"
        Me.Label520.Size = New System.Drawing.Size(114, 12)
        Me.Label520.TabIndex = 3
        Me.Label520.Text = "時間延長サービス体制"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(268, 439)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox16.TabIndex = 13
        Me.CheckBox16.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'Panel298
        '
        Me.Panel298.Controls.Add(Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ)
        Me.Panel298.Controls.Add(Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ)
        Me.Panel298.Controls.Add(Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ)
        Me.Panel298.Controls.Add(Me.radio78_地域密着型通所介護_機能訓練体制_なし)
        Me.Panel298.Location = New System.Drawing.Point(35, 252)
        Me.Panel298.Name = "Panel298"
        Me.Panel298.Size = New System.Drawing.Size(288, 20)
        Me.Panel298.TabIndex = 3
        Me.Panel298.Visible = False
        '
        'radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ
        '
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.AutoSize = True
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.Location = New System.Drawing.Point(202, 2)
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.Name = "radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ"
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.Size = New System.Drawing.Size(87, 16)
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.TabIndex = 3
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.TabStop = True
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.Tag = "詳細_78_地域密着型通所介護_機能訓練体制,varchar,50,5.加算ⅠとⅡ"
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.Text = "5.加算ⅠとⅡ"
        Me.radio78_地域密着型通所介護_機能訓練体制_ⅠとⅡ.UseVisualStyleBackColor = True
        '
        'radio78_地域密着型通所介護_機能訓練体制_Ⅱ
        '
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.AutoSize = True
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.Location = New System.Drawing.Point(131, 2)
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.Name = "radio78_地域密着型通所介護_機能訓練体制_Ⅱ"
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.Size = New System.Drawing.Size(67, 16)
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.TabIndex = 2
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.TabStop = True
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.Tag = "詳細_78_地域密着型通所介護_機能訓練体制,varchar,50,4.加算Ⅱ"
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.Text = "4.加算Ⅱ"
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio78_地域密着型通所介護_機能訓練体制_Ⅰ
        '
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.AutoSize = True
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.Location = New System.Drawing.Point(60, 2)
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.Name = "radio78_地域密着型通所介護_機能訓練体制_Ⅰ"
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.Size = New System.Drawing.Size(67, 16)
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.TabIndex = 1
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.TabStop = True
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.Tag = "詳細_78_地域密着型通所介護_機能訓練体制,varchar,50,3.加算Ⅰ"
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.Text = "3.加算Ⅰ"
        Me.radio78_地域密着型通所介護_機能訓練体制_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio78_地域密着型通所介護_機能訓練体制_なし
        '
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.AutoSize = True
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.Location = New System.Drawing.Point(3, 2)
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.Name = "radio78_地域密着型通所介護_機能訓練体制_なし"
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.TabIndex = 0
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.TabStop = True
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.Tag = "詳細_78_地域密着型通所介護_機能訓練体制,varchar,50,1.なし"
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.Text = "1.なし"
        Me.radio78_地域密着型通所介護_機能訓練体制_なし.UseVisualStyleBackColor = True
        '
        'Label514
        '
        Me.Label514.AutoSize = True
        Me.Label514.Location = New System.Drawing.Point(14, 230)
        Me.Label514.Name = "Label514"
        Me.Label514.Size = New System.Drawing.Size(101, 12)
        Me.Label514.TabIndex = 53
        Me.Label514.Text = "個別機能訓練体制"
        Me.Label514.Visible = False
        '
        'panel地域区分ほか
        '
        Me.panel地域区分ほか.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.panel地域区分ほか.Controls.Add(Me.lbl地域区分)
        Me.panel地域区分ほか.Controls.Add(Me.lbl事業区分)
        Me.panel地域区分ほか.Controls.Add(Me.panel事業区分)
        Me.panel地域区分ほか.Controls.Add(Me.panel地域区分)
        Me.panel地域区分ほか.Controls.Add(Me.lbl生活保護法指定)
        Me.panel地域区分ほか.Controls.Add(Me.panel生活保護法指定)
        Me.panel地域区分ほか.Location = New System.Drawing.Point(7, 3)
        Me.panel地域区分ほか.Name = "panel地域区分ほか"
        Me.panel地域区分ほか.Size = New System.Drawing.Size(920, 22)
        Me.panel地域区分ほか.TabIndex = 65
        '
        'base非表示用
        '
        Me.base非表示用.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base非表示用.Location = New System.Drawing.Point(0, 0)
        Me.base非表示用.Name = "base非表示用"
        Me.base非表示用.Size = New System.Drawing.Size(928, 13771)
        Me.base非表示用.TabIndex = 43
        Me.base非表示用.TabStop = False
        '
        'Label551
        '
        Me.Label551.AutoSize = True
        Me.Label551.Location = New System.Drawing.Point(16, 17)
        Me.Label551.Name = "Label551"
        Me.Label551.Size = New System.Drawing.Size(113, 12)
        Me.Label551.TabIndex = 89
        Me.Label551.Text = "事業所所在地保険者"
        '
        'Label528
        '
        Me.Label528.AutoSize = True
        Me.Label528.Location = New System.Drawing.Point(16, 17)
        Me.Label528.Name = "Label528"
        Me.Label528.Size = New System.Drawing.Size(113, 12)
        Me.Label528.TabIndex = 89
        Me.Label528.Text = "事業所所在地保険者"
        '
        'Label490
        '
        Me.Label490.AutoSize = True
        Me.Label490.Location = New System.Drawing.Point(16, 17)
        Me.Label490.Name = "Label490"
        Me.Label490.Size = New System.Drawing.Size(113, 12)
        Me.Label490.TabIndex = 89
        Me.Label490.Text = "事業所所在地保険者"
        '
        'Label499
        '
        Me.Label499.AutoSize = True
        Me.Label499.Location = New System.Drawing.Point(16, 17)
        Me.Label499.Name = "Label499"
        Me.Label499.Size = New System.Drawing.Size(113, 12)
        Me.Label499.TabIndex = 89
        Me.Label499.Text = "事業所所在地保険者"
        '
        'Label491
        '
        Me.Label491.AutoSize = True
        Me.Label491.Location = New System.Drawing.Point(16, 17)
        Me.Label491.Name = "Label491"
        Me.Label491.Size = New System.Drawing.Size(113, 12)
        Me.Label491.TabIndex = 89
        Me.Label491.Text = "事業所所在地保険者"
        '
        'Label492
        '
        Me.Label492.AutoSize = True
        Me.Label492.Location = New System.Drawing.Point(16, 17)
        Me.Label492.Name = "Label492"
        Me.Label492.Size = New System.Drawing.Size(113, 12)
        Me.Label492.TabIndex = 89
        Me.Label492.Text = "事業所所在地保険者"
        '
        'Label358
        '
        Me.Label358.AutoSize = True
        Me.Label358.Location = New System.Drawing.Point(16, 23)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(113, 12)
        Me.Label358.TabIndex = 89
        Me.Label358.Text = "事業所所在地保険者"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(16, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(113, 12)
        Me.Label51.TabIndex = 89
        Me.Label51.Text = "事業所所在地保険者"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(16, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(113, 12)
        Me.Label44.TabIndex = 89
        Me.Label44.Text = "事業所所在地保険者"
        '
        'Label445
        '
        Me.Label445.AutoSize = True
        Me.Label445.Location = New System.Drawing.Point(16, 23)
        Me.Label445.Name = "Label445"
        Me.Label445.Size = New System.Drawing.Size(113, 12)
        Me.Label445.TabIndex = 89
        Me.Label445.Text = "事業所所在地保険者"
        '
        'Label446
        '
        Me.Label446.AutoSize = True
        Me.Label446.Location = New System.Drawing.Point(16, 17)
        Me.Label446.Name = "Label446"
        Me.Label446.Size = New System.Drawing.Size(113, 12)
        Me.Label446.TabIndex = 89
        Me.Label446.Text = "事業所所在地保険者"
        '
        'Label450
        '
        Me.Label450.AutoSize = True
        Me.Label450.Location = New System.Drawing.Point(16, 22)
        Me.Label450.Name = "Label450"
        Me.Label450.Size = New System.Drawing.Size(113, 12)
        Me.Label450.TabIndex = 89
        Me.Label450.Text = "事業所所在地保険者"
        '
        'Label449
        '
        Me.Label449.AutoSize = True
        Me.Label449.Location = New System.Drawing.Point(16, 17)
        Me.Label449.Name = "Label449"
        Me.Label449.Size = New System.Drawing.Size(113, 12)
        Me.Label449.TabIndex = 89
        Me.Label449.Text = "事業所所在地保険者"
        '
        'Label448
        '
        Me.Label448.AutoSize = True
        Me.Label448.Location = New System.Drawing.Point(16, 17)
        Me.Label448.Name = "Label448"
        Me.Label448.Size = New System.Drawing.Size(113, 12)
        Me.Label448.TabIndex = 89
        Me.Label448.Text = "事業所所在地保険者"
        '
        'Label447
        '
        Me.Label447.AutoSize = True
        Me.Label447.Location = New System.Drawing.Point(16, 21)
        Me.Label447.Name = "Label447"
        Me.Label447.Size = New System.Drawing.Size(113, 12)
        Me.Label447.TabIndex = 89
        Me.Label447.Text = "事業所所在地保険者"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(16, 21)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(113, 12)
        Me.Label275.TabIndex = 89
        Me.Label275.Text = "事業所所在地保険者"
        '
        'pic氏名
        '
        Me.pic氏名.Image = My.Resources.Resources.名前欄_8各種登録_長
        Me.pic氏名.Location = New System.Drawing.Point(63, 52)
        Me.pic氏名.Name = "pic氏名"
        Me.pic氏名.Size = New System.Drawing.Size(309, 35)
        Me.pic氏名.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic氏名.TabIndex = 157
        Me.pic氏名.TabStop = False
        '
        'lbl名称
        '
        Me.lbl名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称.Location = New System.Drawing.Point(74, 70)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(285, 16)
        Me.lbl名称.TabIndex = 159
        Me.lbl名称.Tag = ""
        '
        'lbl名称ふりがな
        '
        Me.lbl名称ふりがな.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称ふりがな.Location = New System.Drawing.Point(75, 58)
        Me.lbl名称ふりがな.Name = "lbl名称ふりがな"
        Me.lbl名称ふりがな.Size = New System.Drawing.Size(284, 12)
        Me.lbl名称ふりがな.TabIndex = 158
        Me.lbl名称ふりがな.Tag = ""
        '
        'アイコン自社
        '
        Me.アイコン自社.Image = My.Resources.Resources.アイコンG_サービス事業所_自社指定
        Me.アイコン自社.Location = New System.Drawing.Point(651, 50)
        Me.アイコン自社.Name = "アイコン自社"
        Me.アイコン自社.Size = New System.Drawing.Size(63, 22)
        Me.アイコン自社.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.アイコン自社.TabIndex = 160
        Me.アイコン自社.TabStop = False
        Me.アイコン自社.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(27, 319)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(951, 327)
        Me.TabControl1.TabIndex = 201
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.baseサービス種類別プロパティ)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(943, 301)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "施設区分・体制など"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Panel119)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(943, 301)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "保険外サービス"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel119
        '
        Me.Panel119.Controls.Add(Me.GroupBox23)
        Me.Panel119.Location = New System.Drawing.Point(-2, -2)
        Me.Panel119.Name = "Panel119"
        Me.Panel119.Size = New System.Drawing.Size(945, 301)
        Me.Panel119.TabIndex = 0
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label676)
        Me.GroupBox23.Controls.Add(Me.lbl保険外_表示件数)
        Me.GroupBox23.Controls.Add(Me.MyGradSelectList1)
        Me.GroupBox23.Controls.Add(Me.Label161)
        Me.GroupBox23.Controls.Add(Me.Label210)
        Me.GroupBox23.Controls.Add(Me.Label211)
        Me.GroupBox23.Controls.Add(Me.Label212)
        Me.GroupBox23.Controls.Add(Me.Label213)
        Me.GroupBox23.Controls.Add(Me.Label214)
        Me.GroupBox23.Controls.Add(Me.Label215)
        Me.GroupBox23.Controls.Add(Me.PictureBox5)
        Me.GroupBox23.Location = New System.Drawing.Point(29, 34)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(882, 232)
        Me.GroupBox23.TabIndex = 289
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "当該サービス提供者の登録済み保険外サービス"
        '
        'Label676
        '
        Me.Label676.Location = New System.Drawing.Point(4, 210)
        Me.Label676.Name = "Label676"
        Me.Label676.Size = New System.Drawing.Size(287, 16)
        Me.Label676.TabIndex = 290
        Me.Label676.Text = "※金額は1回あたりの金額（税込み価格）で表しています。"
        Me.Label676.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl保険外_表示件数
        '
        Me.lbl保険外_表示件数.Location = New System.Drawing.Point(749, 210)
        Me.lbl保険外_表示件数.Name = "lbl保険外_表示件数"
        Me.lbl保険外_表示件数.Size = New System.Drawing.Size(100, 16)
        Me.lbl保険外_表示件数.TabIndex = 275
        Me.lbl保険外_表示件数.Text = "表示件数：999 件"
        Me.lbl保険外_表示件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MyGradSelectList1
        '
        Me.MyGradSelectList1._MyIs有効_ホイール = False
        Me.MyGradSelectList1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.MyGradSelectList1._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.MyGradSelectList1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyGradSelectList1._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.MyGradSelectList1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.MyGradSelectList1._My無効_左上枠色 = System.Drawing.Color.White
        Me.MyGradSelectList1._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyGradSelectList1._My無効_表面色 = System.Drawing.Color.White
        Me.MyGradSelectList1._My行の高さ = 17
        Me.MyGradSelectList1._My行表示_無変化 = False
        Me.MyGradSelectList1._My行間 = 0
        Me.MyGradSelectList1._My行頭Index = -1
        Me.MyGradSelectList1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.MyGradSelectList1._My通常_左上枠色 = System.Drawing.Color.White
        Me.MyGradSelectList1._My通常_文字色 = System.Drawing.Color.Black
        Me.MyGradSelectList1._My通常_表面明色 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MyGradSelectList1._My通常_表面暗色 = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MyGradSelectList1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MyGradSelectList1._My選択中_左上枠色 = System.Drawing.Color.Black
        Me.MyGradSelectList1._My選択中_文字色 = System.Drawing.Color.White
        Me.MyGradSelectList1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MyGradSelectList1.ListIndex = -1
        Me.MyGradSelectList1.ListIndexWithNoEvent = -1
        Me.MyGradSelectList1.Location = New System.Drawing.Point(11, 39)
        Me.MyGradSelectList1.Name = "MyGradSelectList1"
        Me.MyGradSelectList1.Size = New System.Drawing.Size(856, 170)
        Me.MyGradSelectList1.TabIndex = 274
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(808, 60)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(41, 12)
        Me.Label161.TabIndex = 268
        Me.Label161.Text = "時間毎"
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label210.Location = New System.Drawing.Point(766, 24)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(77, 12)
        Me.Label210.TabIndex = 224
        Me.Label210.Text = "料金計算単位"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label211.Location = New System.Drawing.Point(410, 24)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(29, 12)
        Me.Label211.TabIndex = 223
        Me.Label211.Text = "分類"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label212.Location = New System.Drawing.Point(311, 24)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(29, 12)
        Me.Label212.TabIndex = 222
        Me.Label212.Text = "金額"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label213.Location = New System.Drawing.Point(499, 24)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(156, 12)
        Me.Label213.TabIndex = 221
        Me.Label213.Text = "介護保険サービス種類との関連"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label214.Location = New System.Drawing.Point(122, 24)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(102, 12)
        Me.Label214.TabIndex = 220
        Me.Label214.Text = "保険外サービス名称"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label215.Location = New System.Drawing.Point(16, 24)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(69, 12)
        Me.Label215.TabIndex = 219
        Me.Label215.Text = "サービスコード"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(12, 20)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(857, 19)
        Me.PictureBox5.TabIndex = 217
        Me.PictureBox5.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Panel68)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(943, 301)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "詳細情報"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel68
        '
        Me.Panel68.Controls.Add(Me.GroupBox30)
        Me.Panel68.Controls.Add(Me.TextBox7)
        Me.Panel68.Controls.Add(Me.GroupBox4)
        Me.Panel68.Controls.Add(Me.Label6)
        Me.Panel68.Controls.Add(Me.Label30)
        Me.Panel68.Controls.Add(Me.TextBox5)
        Me.Panel68.Controls.Add(Me.TextBox2)
        Me.Panel68.Controls.Add(Me.Label16)
        Me.Panel68.Controls.Add(Me.TextBox1)
        Me.Panel68.Controls.Add(Me.Label2)
        Me.Panel68.Location = New System.Drawing.Point(0, 0)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(943, 301)
        Me.Panel68.TabIndex = 160
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.MyHistoryCombo6)
        Me.GroupBox30.Controls.Add(Me.Label205)
        Me.GroupBox30.Controls.Add(Me.MyHistoryCombo5)
        Me.GroupBox30.Controls.Add(Me.Label204)
        Me.GroupBox30.Controls.Add(Me.MyHistoryCombo4)
        Me.GroupBox30.Controls.Add(Me.Label203)
        Me.GroupBox30.Controls.Add(Me.MyHistoryCombo3)
        Me.GroupBox30.Controls.Add(Me.Label112)
        Me.GroupBox30.Location = New System.Drawing.Point(29, 207)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(438, 78)
        Me.GroupBox30.TabIndex = 201
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "サービス提供地域"
        '
        'MyHistoryCombo6
        '
        Me.MyHistoryCombo6._MyMax漢字文字数 = 25
        Me.MyHistoryCombo6._Myかな漢字モード = True
        Me.MyHistoryCombo6._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo6._Myツールチップ = Nothing
        Me.MyHistoryCombo6._Myデータ取得または設定 = ""
        Me.MyHistoryCombo6._Myヒストリ項目名 = "事業所_サービス提供地域"
        Me.MyHistoryCombo6.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo6.Location = New System.Drawing.Point(272, 48)
        Me.MyHistoryCombo6.Name = "MyHistoryCombo6"
        Me.MyHistoryCombo6.Size = New System.Drawing.Size(143, 20)
        Me.MyHistoryCombo6.TabIndex = 7
        Me.MyHistoryCombo6.Tag = "サービス提供地域4,varchar,50"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(232, 51)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(41, 12)
        Me.Label205.TabIndex = 6
        Me.Label205.Text = "地域4："
        '
        'MyHistoryCombo5
        '
        Me.MyHistoryCombo5._MyMax漢字文字数 = 25
        Me.MyHistoryCombo5._Myかな漢字モード = True
        Me.MyHistoryCombo5._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo5._Myツールチップ = Nothing
        Me.MyHistoryCombo5._Myデータ取得または設定 = ""
        Me.MyHistoryCombo5._Myヒストリ項目名 = "事業所_サービス提供地域"
        Me.MyHistoryCombo5.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo5.Location = New System.Drawing.Point(58, 49)
        Me.MyHistoryCombo5.Name = "MyHistoryCombo5"
        Me.MyHistoryCombo5.Size = New System.Drawing.Size(143, 20)
        Me.MyHistoryCombo5.TabIndex = 5
        Me.MyHistoryCombo5.Tag = "サービス提供地域3,varchar,50"
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(18, 52)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(41, 12)
        Me.Label204.TabIndex = 4
        Me.Label204.Text = "地域3："
        '
        'MyHistoryCombo4
        '
        Me.MyHistoryCombo4._MyMax漢字文字数 = 25
        Me.MyHistoryCombo4._Myかな漢字モード = True
        Me.MyHistoryCombo4._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo4._Myツールチップ = Nothing
        Me.MyHistoryCombo4._Myデータ取得または設定 = ""
        Me.MyHistoryCombo4._Myヒストリ項目名 = "事業所_サービス提供地域"
        Me.MyHistoryCombo4.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo4.Location = New System.Drawing.Point(272, 22)
        Me.MyHistoryCombo4.Name = "MyHistoryCombo4"
        Me.MyHistoryCombo4.Size = New System.Drawing.Size(143, 20)
        Me.MyHistoryCombo4.TabIndex = 3
        Me.MyHistoryCombo4.Tag = "サービス提供地域2,varchar,50"
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(232, 25)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(41, 12)
        Me.Label203.TabIndex = 2
        Me.Label203.Text = "地域2："
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3._MyMax漢字文字数 = 25
        Me.MyHistoryCombo3._Myかな漢字モード = True
        Me.MyHistoryCombo3._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo3._Myツールチップ = Nothing
        Me.MyHistoryCombo3._Myデータ取得または設定 = ""
        Me.MyHistoryCombo3._Myヒストリ項目名 = "事業所_サービス提供地域"
        Me.MyHistoryCombo3.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(58, 22)
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(143, 20)
        Me.MyHistoryCombo3.TabIndex = 1
        Me.MyHistoryCombo3.Tag = "サービス提供地域1,varchar,50"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(18, 25)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(41, 12)
        Me.Label112.TabIndex = 0
        Me.Label112.Text = "地域1："
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Myサテライト情報GridView1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(943, 301)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "サテライト情報"
        '
        'Myサテライト情報GridView1
        '
        Me.Myサテライト情報GridView1.Location = New System.Drawing.Point(35, 21)
        Me.Myサテライト情報GridView1.Name = "Myサテライト情報GridView1"
        Me.Myサテライト情報GridView1.Size = New System.Drawing.Size(842, 162)
        Me.Myサテライト情報GridView1.TabIndex = 0
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox3.Location = New System.Drawing.Point(784, 45)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(149, 20)
        Me.TextBox3.TabIndex = 203
        Me.TextBox3.Tag = "無効理由,varchar,100"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(733, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 202
        Me.Label8.Text = "無効理由"
        '
        'f登録_事業所画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1135, 711)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.アイコン自社)
        Me.Controls.Add(Me.lbl名称ふりがな)
        Me.Controls.Add(Me.lbl名称)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl名称_見出し)
        Me.Controls.Add(Me.btn新規作成)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.pic氏名)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_事業所画面"
        Me.ShowInTaskbar = False
        Me.Text = "f登録_事業所画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.base対象サービス.ResumeLayout(False)
        Me.base対象サービス.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.baseサービス種類リスト, System.ComponentModel.ISupportInitialize).EndInit()
        Me.住所.ResumeLayout(False)
        Me.住所.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel地域区分.ResumeLayout(False)
        Me.panel事業区分.ResumeLayout(False)
        Me.panel事業区分.PerformLayout()
        Me.panel生活保護法指定.ResumeLayout(False)
        Me.panel生活保護法指定.PerformLayout()
        Me.baseサービス種類別プロパティ.ResumeLayout(False)
        Me.baseサービス種類別プロパティ.PerformLayout()
        Me.Tlpサービス種類プロパティ.ResumeLayout(False)
        Me.grp34_介護予防療養指導.ResumeLayout(False)
        Me.GroupBox97.ResumeLayout(False)
        Me.GroupBox97.PerformLayout()
        Me.Panel370.ResumeLayout(False)
        Me.Panel370.PerformLayout()
        Me.Panel371.ResumeLayout(False)
        Me.Panel371.PerformLayout()
        Me.Panel373.ResumeLayout(False)
        Me.Panel373.PerformLayout()
        Me.grp31_療養指導.ResumeLayout(False)
        Me.GroupBox112.ResumeLayout(False)
        Me.GroupBox112.PerformLayout()
        Me.Panel382.ResumeLayout(False)
        Me.Panel382.PerformLayout()
        Me.Panel383.ResumeLayout(False)
        Me.Panel383.PerformLayout()
        Me.Panel384.ResumeLayout(False)
        Me.Panel384.PerformLayout()
        Me.grp2B_予防短期介護医療院.ResumeLayout(False)
        Me.GroupBox99.ResumeLayout(False)
        Me.GroupBox99.PerformLayout()
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox103.PerformLayout()
        Me.GroupBox111.ResumeLayout(False)
        Me.GroupBox111.PerformLayout()
        Me.Panel451.ResumeLayout(False)
        Me.Panel451.PerformLayout()
        Me.Panel347.ResumeLayout(False)
        Me.Panel347.PerformLayout()
        Me.Panel328.ResumeLayout(False)
        Me.Panel328.PerformLayout()
        Me.Panel344.ResumeLayout(False)
        Me.Panel344.PerformLayout()
        Me.Panel332.ResumeLayout(False)
        Me.Panel332.PerformLayout()
        Me.Panel333.ResumeLayout(False)
        Me.Panel333.PerformLayout()
        Me.Panel334.ResumeLayout(False)
        Me.Panel334.PerformLayout()
        Me.Panel335.ResumeLayout(False)
        Me.Panel335.PerformLayout()
        Me.Panel336.ResumeLayout(False)
        Me.Panel336.PerformLayout()
        Me.Panel337.ResumeLayout(False)
        Me.Panel337.PerformLayout()
        Me.Panel338.ResumeLayout(False)
        Me.Panel338.PerformLayout()
        Me.Panel341.ResumeLayout(False)
        Me.Panel341.PerformLayout()
        Me.Panel342.ResumeLayout(False)
        Me.Panel342.PerformLayout()
        Me.Panel343.ResumeLayout(False)
        Me.Panel343.PerformLayout()
        Me.grp2A_短期介護医療院.ResumeLayout(False)
        Me.GroupBox94.ResumeLayout(False)
        Me.GroupBox94.PerformLayout()
        Me.GroupBox95.ResumeLayout(False)
        Me.GroupBox95.PerformLayout()
        Me.GroupBox96.ResumeLayout(False)
        Me.GroupBox96.PerformLayout()
        Me.Panel450.ResumeLayout(False)
        Me.Panel450.PerformLayout()
        Me.Panel346.ResumeLayout(False)
        Me.Panel346.PerformLayout()
        Me.Panel340.ResumeLayout(False)
        Me.Panel340.PerformLayout()
        Me.Panel345.ResumeLayout(False)
        Me.Panel345.PerformLayout()
        Me.Panel320.ResumeLayout(False)
        Me.Panel320.PerformLayout()
        Me.Panel321.ResumeLayout(False)
        Me.Panel321.PerformLayout()
        Me.Panel322.ResumeLayout(False)
        Me.Panel322.PerformLayout()
        Me.Panel323.ResumeLayout(False)
        Me.Panel323.PerformLayout()
        Me.Panel324.ResumeLayout(False)
        Me.Panel324.PerformLayout()
        Me.Panel325.ResumeLayout(False)
        Me.Panel325.PerformLayout()
        Me.Panel326.ResumeLayout(False)
        Me.Panel326.PerformLayout()
        Me.Panel327.ResumeLayout(False)
        Me.Panel327.PerformLayout()
        Me.Panel329.ResumeLayout(False)
        Me.Panel329.PerformLayout()
        Me.Panel330.ResumeLayout(False)
        Me.Panel330.PerformLayout()
        Me.Panel331.ResumeLayout(False)
        Me.Panel331.PerformLayout()
        Me.grp27_短期特定施設.ResumeLayout(False)
        Me.GroupBox64.ResumeLayout(False)
        Me.GroupBox64.PerformLayout()
        Me.GroupBox68.ResumeLayout(False)
        Me.GroupBox68.PerformLayout()
        Me.GroupBox72.ResumeLayout(False)
        Me.GroupBox72.PerformLayout()
        Me.Panel438.ResumeLayout(False)
        Me.Panel438.PerformLayout()
        Me.Panel379.ResumeLayout(False)
        Me.Panel379.PerformLayout()
        Me.Panel271.ResumeLayout(False)
        Me.Panel271.PerformLayout()
        Me.Panel229.ResumeLayout(False)
        Me.Panel229.PerformLayout()
        Me.Panel234.ResumeLayout(False)
        Me.Panel234.PerformLayout()
        Me.Panel235.ResumeLayout(False)
        Me.Panel235.PerformLayout()
        Me.grp79_短期看護小規模.ResumeLayout(False)
        Me.GroupBox98.ResumeLayout(False)
        Me.GroupBox98.PerformLayout()
        Me.Panel449.ResumeLayout(False)
        Me.Panel449.PerformLayout()
        Me.Panel78.ResumeLayout(False)
        Me.Panel78.PerformLayout()
        Me.Panel177.ResumeLayout(False)
        Me.Panel177.PerformLayout()
        Me.Panel197.ResumeLayout(False)
        Me.Panel197.PerformLayout()
        Me.GroupBox100.ResumeLayout(False)
        Me.GroupBox100.PerformLayout()
        Me.grp67_予防福祉用具.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.Panel158.ResumeLayout(False)
        Me.Panel158.PerformLayout()
        Me.Panel159.ResumeLayout(False)
        Me.Panel159.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.grp77_看護小規模多機能.ResumeLayout(False)
        Me.grp77_看護小規模多機能.PerformLayout()
        Me.GroupBox84.ResumeLayout(False)
        Me.GroupBox84.PerformLayout()
        Me.Panel448.ResumeLayout(False)
        Me.Panel448.PerformLayout()
        Me.Panel397.ResumeLayout(False)
        Me.Panel397.PerformLayout()
        Me.Panel396.ResumeLayout(False)
        Me.Panel396.PerformLayout()
        Me.Panel395.ResumeLayout(False)
        Me.Panel395.PerformLayout()
        Me.Panel295.ResumeLayout(False)
        Me.Panel295.PerformLayout()
        Me.Panel294.ResumeLayout(False)
        Me.Panel294.PerformLayout()
        Me.Panel293.ResumeLayout(False)
        Me.Panel293.PerformLayout()
        Me.Panel291.ResumeLayout(False)
        Me.Panel291.PerformLayout()
        Me.Panel232.ResumeLayout(False)
        Me.Panel232.PerformLayout()
        Me.Panel231.ResumeLayout(False)
        Me.Panel231.PerformLayout()
        Me.Panel236.ResumeLayout(False)
        Me.Panel236.PerformLayout()
        Me.Panel233.ResumeLayout(False)
        Me.Panel233.PerformLayout()
        Me.Panel238.ResumeLayout(False)
        Me.Panel238.PerformLayout()
        Me.GroupBox82.ResumeLayout(False)
        Me.GroupBox82.PerformLayout()
        Me.GroupBox83.ResumeLayout(False)
        Me.GroupBox83.PerformLayout()
        Me.grp76_定期巡回随時訪問介護看護.ResumeLayout(False)
        Me.GroupBox89.ResumeLayout(False)
        Me.GroupBox89.PerformLayout()
        Me.GroupBox86.ResumeLayout(False)
        Me.GroupBox86.PerformLayout()
        Me.GroupBox87.ResumeLayout(False)
        Me.GroupBox87.PerformLayout()
        Me.GroupBox88.ResumeLayout(False)
        Me.GroupBox88.PerformLayout()
        Me.Panel447.ResumeLayout(False)
        Me.Panel447.PerformLayout()
        Me.Panel280.ResumeLayout(False)
        Me.Panel280.PerformLayout()
        Me.Panel279.ResumeLayout(False)
        Me.Panel279.PerformLayout()
        Me.Panel240.ResumeLayout(False)
        Me.Panel240.PerformLayout()
        Me.Panel239.ResumeLayout(False)
        Me.Panel239.PerformLayout()
        Me.Panel244.ResumeLayout(False)
        Me.Panel244.PerformLayout()
        Me.Panel245.ResumeLayout(False)
        Me.Panel245.PerformLayout()
        Me.Panel248.ResumeLayout(False)
        Me.Panel248.PerformLayout()
        Me.Panel249.ResumeLayout(False)
        Me.Panel249.PerformLayout()
        Me.Panel250.ResumeLayout(False)
        Me.Panel250.PerformLayout()
        Me.grp66_予防通所リハ.ResumeLayout(False)
        Me.grp66_予防通所リハ.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox58.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.Panel114.ResumeLayout(False)
        Me.Panel114.PerformLayout()

    End Sub

End Class
