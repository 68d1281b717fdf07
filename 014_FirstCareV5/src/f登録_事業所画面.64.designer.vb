Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    '次のサブルーチンは Windows フォーム デザイナーで必要です。
    'サブルーチンの変更には Windows フォーム デザイナーを使用してください。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart28()
        '
        'RadioButton76
        '
        Me.RadioButton76.Text = "1.非該当"
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(14, 210)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(121, 12)
        Me.Label227.TabIndex = 23
        Me.Label227.Text = "中山間地域加算(規模)"
        '
        'Panel132
        '
        Me.Panel132.Controls.Add(Me.RadioButton77)
        Me.Panel132.Controls.Add(Me.RadioButton78)
        Me.Panel132.Location = New System.Drawing.Point(179, 185)
        Me.Panel132.Name = "Panel132"
        Me.Panel132.Size = New System.Drawing.Size(297, 20)
        Me.Panel132.TabIndex = 22
        '
        'RadioButton77
        '
        Me.RadioButton77.AutoSize = True
        Me.RadioButton77.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton77.TabIndex = 1
        Me.RadioButton77.TabStop = True
        Me.RadioButton77.Tag = "詳細_訪問介護_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton77.Text = "2.該当"
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'RadioButton78
        '
        Me.RadioButton78.AutoSize = True
        Me.RadioButton78.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton78.Name = "RadioButton78"
        Me.RadioButton78.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton78.TabIndex = 0
        Me.RadioButton78.TabStop = True
        Me.RadioButton78.Tag = "詳細_訪問介護_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton78.Text = "1.非該当"
        Me.RadioButton78.UseVisualStyleBackColor = True
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(14, 190)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(121, 12)
        Me.Label228.TabIndex = 21
        Me.Label228.Text = "中山間地域加算(地域)"
        '
        'Panel87
        '
        Me.Panel87.Controls.Add(Me.RadioButton644)
        Me.Panel87.Controls.Add(Me.RadioButton285)
        Me.Panel87.Controls.Add(Me.RadioButton286)
        Me.Panel87.Controls.Add(Me.RadioButton287)
        Me.Panel87.Controls.Add(Me.RadioButton288)
        Me.Panel87.Location = New System.Drawing.Point(179, 85)
        Me.Panel87.Name = "Panel87"
        Me.Panel87.Size = New System.Drawing.Size(430, 20)
        Me.Panel87.TabIndex = 18
        '
        'RadioButton644
        '
        Me.RadioButton644.AutoSize = True
        Me.RadioButton644.Location = New System.Drawing.Point(361, 2)
        Me.RadioButton644.Name = "RadioButton644"
        Me.RadioButton644.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton644.TabIndex = 9
        Me.RadioButton644.TabStop = True
        Me.RadioButton644.Tag = "詳細_訪問介護_事業所加算,varchar,10,5.加算Ⅳ"
        Me.RadioButton644.Text = "5.加算Ⅳ"
        Me.RadioButton644.UseVisualStyleBackColor = True
        '
        'RadioButton285
        '
        Me.RadioButton285.AutoSize = True
        Me.RadioButton285.Location = New System.Drawing.Point(272, 2)
        Me.RadioButton285.Name = "RadioButton285"
        Me.RadioButton285.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton285.TabIndex = 8
        Me.RadioButton285.TabStop = True
        Me.RadioButton285.Tag = "詳細_訪問介護_事業所加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton285.Text = "4.加算Ⅲ"
        Me.RadioButton285.UseVisualStyleBackColor = True
        '
        'RadioButton286
        '
        Me.RadioButton286.AutoSize = True
        Me.RadioButton286.Location = New System.Drawing.Point(182, 2)
        Me.RadioButton286.Name = "RadioButton286"
        Me.RadioButton286.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton286.TabIndex = 7
        Me.RadioButton286.TabStop = True
        Me.RadioButton286.Tag = "詳細_訪問介護_事業所加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton286.Text = "3.加算Ⅱ"
        Me.RadioButton286.UseVisualStyleBackColor = True
        '
        'RadioButton287
        '
        Me.RadioButton287.AutoSize = True
        Me.RadioButton287.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton287.Name = "RadioButton287"
        Me.RadioButton287.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton287.TabIndex = 6
        Me.RadioButton287.TabStop = True
        Me.RadioButton287.Tag = "詳細_訪問介護_事業所加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton287.Text = "2.加算Ⅰ"
        Me.RadioButton287.UseVisualStyleBackColor = True
        '
        'RadioButton288
        '
        Me.RadioButton288.AutoSize = True
        Me.RadioButton288.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton288.Name = "RadioButton288"
        Me.RadioButton288.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton288.TabIndex = 5
        Me.RadioButton288.TabStop = True
        Me.RadioButton288.Tag = "詳細_訪問介護_事業所加算,varchar,10,1.なし"
        Me.RadioButton288.Text = "1.なし"
        Me.RadioButton288.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(14, 90)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(89, 12)
        Me.Label118.TabIndex = 17
        Me.Label118.Text = "特定事業所加算"
        '
        'Panel88
        '
        Me.Panel88.Controls.Add(Me.RadioButton289)
        Me.Panel88.Controls.Add(Me.RadioButton290)
        Me.Panel88.Location = New System.Drawing.Point(179, 165)
        Me.Panel88.Name = "Panel88"
        Me.Panel88.Size = New System.Drawing.Size(297, 20)
        Me.Panel88.TabIndex = 16
        '
        'RadioButton289
        '
        Me.RadioButton289.AutoSize = True
        Me.RadioButton289.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton289.Name = "RadioButton289"
        Me.RadioButton289.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton289.TabIndex = 4
        Me.RadioButton289.TabStop = True
        Me.RadioButton289.Tag = "詳細_訪問介護_特別地域,varchar,10,2.あり"
        Me.RadioButton289.Text = "2.あり"
        Me.RadioButton289.UseVisualStyleBackColor = True
        '
        'RadioButton290
        '
        Me.RadioButton290.AutoSize = True
        Me.RadioButton290.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton290.Name = "RadioButton290"
        Me.RadioButton290.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton290.TabIndex = 3
        Me.RadioButton290.TabStop = True
        Me.RadioButton290.Tag = "詳細_訪問介護_特別地域,varchar,10,1.なし"
        Me.RadioButton290.Text = "1.なし"
        Me.RadioButton290.UseVisualStyleBackColor = True
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(14, 170)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(77, 12)
        Me.Label119.TabIndex = 8
        Me.Label119.Text = "特別地域加算"
        '
        'Label328
        '
        Me.Label328.AutoSize = True
        Me.Label328.Location = New System.Drawing.Point(14, 230)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(125, 12)
        Me.Label328.TabIndex = 31
        Me.Label328.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'grp43_居宅介護支援
        '
        Me.grp43_居宅介護支援.Controls.Add(Me.GroupBox14)
        Me.grp43_居宅介護支援.Location = New System.Drawing.Point(3, 3)
        Me.grp43_居宅介護支援.Name = "grp43_居宅介護支援"
        Me.grp43_居宅介護支援.Size = New System.Drawing.Size(915, 201)
        Me.grp43_居宅介護支援.TabIndex = 122
        Me.grp43_居宅介護支援.TabStop = False
        Me.grp43_居宅介護支援.Text = "43.居宅介護支援"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Panel339)
        Me.GroupBox14.Controls.Add(Me.Label602)
        Me.GroupBox14.Controls.Add(Me.Panel381)
        Me.GroupBox14.Controls.Add(Me.Label636)
        Me.GroupBox14.Controls.Add(Me.Panel243)
        Me.GroupBox14.Controls.Add(Me.Label398)
        Me.GroupBox14.Controls.Add(Me.Panel183)
        Me.GroupBox14.Controls.Add(Me.Label278)
        Me.GroupBox14.Controls.Add(Me.Panel124)
        Me.GroupBox14.Controls.Add(Me.Label220)
        Me.GroupBox14.Controls.Add(Me.Panel106)
        Me.GroupBox14.Controls.Add(Me.Label176)
        Me.GroupBox14.Controls.Add(Me.Panel107)
        Me.GroupBox14.Controls.Add(Me.Label177)
        Me.GroupBox14.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(634, 168)
        Me.GroupBox14.TabIndex = 21
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "その他該当する体制等"
        '
        'Panel339
        '
        Me.Panel339.Controls.Add(Me.RadioButton231)
        Me.Panel339.Controls.Add(Me.RadioButton232)
        Me.Panel339.Location = New System.Drawing.Point(167, 115)
        Me.Panel339.Name = "Panel339"
        Me.Panel339.Size = New System.Drawing.Size(297, 20)
        Me.Panel339.TabIndex = 30
        '
        'RadioButton231
        '
        Me.RadioButton231.AutoSize = True
        Me.RadioButton231.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton231.Name = "RadioButton231"
        Me.RadioButton231.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton231.TabIndex = 1
        Me.RadioButton231.TabStop = True
        Me.RadioButton231.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ,varchar,10,2.あり"
        Me.RadioButton231.Text = "2.あり"
        Me.RadioButton231.UseVisualStyleBackColor = True
        '
        'RadioButton232
        '
        Me.RadioButton232.AutoSize = True
        Me.RadioButton232.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton232.Name = "RadioButton232"
        Me.RadioButton232.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton232.TabIndex = 0
        Me.RadioButton232.TabStop = True
        Me.RadioButton232.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ,varchar,10,1.なし"
        Me.RadioButton232.Text = "1.なし"
        Me.RadioButton232.UseVisualStyleBackColor = True
        '
        'Label602
        '
        Me.Label602.AutoSize = True
        Me.Label602.Location = New System.Drawing.Point(15, 120)
        Me.Label602.Name = "Label602"
        Me.Label602.Size = New System.Drawing.Size(101, 12)
        Me.Label602.TabIndex = 29
        Me.Label602.Text = "特定事業所加算Ⅳ"
        '
        'Panel381
        '
        Me.Panel381.Controls.Add(Me.RadioButton1005)
        Me.Panel381.Controls.Add(Me.RadioButton1006)
        Me.Panel381.Location = New System.Drawing.Point(167, 135)
        Me.Panel381.Name = "Panel381"
        Me.Panel381.Size = New System.Drawing.Size(297, 20)
        Me.Panel381.TabIndex = 28
        '
        'RadioButton1005
        '
        Me.RadioButton1005.AutoSize = True
        Me.RadioButton1005.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1005.Name = "RadioButton1005"
        Me.RadioButton1005.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1005.TabIndex = 1
        Me.RadioButton1005.TabStop = True
        Me.RadioButton1005.Tag = "詳細_ｻｰﾋﾞｽ計画_ターミナルケアマネジメント加算,varchar,10,2.あり"
        Me.RadioButton1005.Text = "2.あり"
        Me.RadioButton1005.UseVisualStyleBackColor = True
        '
        'RadioButton1006
        '
        Me.RadioButton1006.AutoSize = True
        Me.RadioButton1006.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1006.Name = "RadioButton1006"
        Me.RadioButton1006.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1006.TabIndex = 0
        Me.RadioButton1006.TabStop = True
        Me.RadioButton1006.Tag = "詳細_ｻｰﾋﾞｽ計画_ターミナルケアマネジメント加算,varchar,10,1.なし"
        Me.RadioButton1006.Text = "1.なし"
        Me.RadioButton1006.UseVisualStyleBackColor = True
        '
        'Label636
        '
        Me.Label636.AutoSize = True
        Me.Label636.Location = New System.Drawing.Point(15, 140)
        Me.Label636.Name = "Label636"
        Me.Label636.Size = New System.Drawing.Size(146, 12)
        Me.Label636.TabIndex = 27
        Me.Label636.Text = "ターミナルケアマネジメント加算"
        '
        'Panel243
        '
        Me.Panel243.Controls.Add(Me.RadioButton638)
        Me.Panel243.Controls.Add(Me.RadioButton639)
        Me.Panel243.Location = New System.Drawing.Point(167, 75)
        Me.Panel243.Name = "Panel243"
        Me.Panel243.Size = New System.Drawing.Size(297, 20)
        Me.Panel243.TabIndex = 24
        '
        'RadioButton638
        '
        Me.RadioButton638.AutoSize = True
        Me.RadioButton638.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton638.Name = "RadioButton638"
        Me.RadioButton638.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton638.TabIndex = 1
        Me.RadioButton638.TabStop = True
        Me.RadioButton638.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算,varchar,10,2.あり"
        Me.RadioButton638.Text = "2.あり"
        Me.RadioButton638.UseVisualStyleBackColor = True
        '
        'RadioButton639
        '
        Me.RadioButton639.AutoSize = True
        Me.RadioButton639.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton639.Name = "RadioButton639"
        Me.RadioButton639.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton639.TabIndex = 0
        Me.RadioButton639.TabStop = True
        Me.RadioButton639.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算,varchar,10,1.なし"
        Me.RadioButton639.Text = "1.なし"
        Me.RadioButton639.UseVisualStyleBackColor = True
        '
        'Label398
        '
        Me.Label398.AutoSize = True
        Me.Label398.Location = New System.Drawing.Point(15, 80)
        Me.Label398.Name = "Label398"
        Me.Label398.Size = New System.Drawing.Size(113, 12)
        Me.Label398.TabIndex = 23
        Me.Label398.Text = "特定事業所集中減算"
        '
        'Panel183
        '
        Me.Panel183.Controls.Add(Me.RadioButton426)
        Me.Panel183.Controls.Add(Me.RadioButton427)
        Me.Panel183.Location = New System.Drawing.Point(167, 55)
        Me.Panel183.Name = "Panel183"
        Me.Panel183.Size = New System.Drawing.Size(297, 20)
        Me.Panel183.TabIndex = 22
        '
        'RadioButton426
        '
        Me.RadioButton426.AutoSize = True
        Me.RadioButton426.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton426.Name = "RadioButton426"
        Me.RadioButton426.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton426.TabIndex = 1
        Me.RadioButton426.TabStop = True
        Me.RadioButton426.Tag = "詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton426.Text = "2.該当"
        Me.RadioButton426.UseVisualStyleBackColor = True
        '
        'RadioButton427
        '
        Me.RadioButton427.AutoSize = True
        Me.RadioButton427.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton427.Name = "RadioButton427"
        Me.RadioButton427.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton427.TabIndex = 0
        Me.RadioButton427.TabStop = True
        Me.RadioButton427.Tag = "詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton427.Text = "1.非該当"
        Me.RadioButton427.UseVisualStyleBackColor = True
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(15, 60)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(121, 12)
        Me.Label278.TabIndex = 21
        Me.Label278.Text = "中山間地域加算(規模)"
        '
        'Panel124
        '
        Me.Panel124.Controls.Add(Me.RadioButton44)
        Me.Panel124.Controls.Add(Me.RadioButton45)
        Me.Panel124.Location = New System.Drawing.Point(167, 35)
        Me.Panel124.Name = "Panel124"
        Me.Panel124.Size = New System.Drawing.Size(297, 20)
        Me.Panel124.TabIndex = 20
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton44.TabIndex = 1
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Tag = "詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton44.Text = "2.該当"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'RadioButton45
        '
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton45.TabIndex = 0
        Me.RadioButton45.TabStop = True
        Me.RadioButton45.Tag = "詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton45.Text = "1.非該当"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(15, 40)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(121, 12)
        Me.Label220.TabIndex = 19
        Me.Label220.Text = "中山間地域加算(地域)"
        '
        'Panel106
        '
        Me.Panel106.Controls.Add(Me.RadioButton640)
        Me.Panel106.Controls.Add(Me.RadioButton425)
        Me.Panel106.Controls.Add(Me.RadioButton331)
        Me.Panel106.Controls.Add(Me.RadioButton332)
        Me.Panel106.Location = New System.Drawing.Point(167, 95)
        Me.Panel106.Name = "Panel106"
        Me.Panel106.Size = New System.Drawing.Size(364, 20)
        Me.Panel106.TabIndex = 18
        '
        'RadioButton640
        '
        Me.RadioButton640.AutoSize = True
        Me.RadioButton640.Location = New System.Drawing.Point(286, 3)
        Me.RadioButton640.Name = "RadioButton640"
        Me.RadioButton640.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton640.TabIndex = 3
        Me.RadioButton640.TabStop = True
        Me.RadioButton640.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton640.Text = "4.加算Ⅲ"
        Me.RadioButton640.UseVisualStyleBackColor = True
        '
        'RadioButton425
        '
        Me.RadioButton425.AutoSize = True
        Me.RadioButton425.Location = New System.Drawing.Point(188, 3)
        Me.RadioButton425.Name = "RadioButton425"
        Me.RadioButton425.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton425.TabIndex = 2
        Me.RadioButton425.TabStop = True
        Me.RadioButton425.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton425.Text = "3.加算Ⅱ"
        Me.RadioButton425.UseVisualStyleBackColor = True
        '
        'RadioButton331
        '
        Me.RadioButton331.AutoSize = True
        Me.RadioButton331.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton331.Name = "RadioButton331"
        Me.RadioButton331.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton331.TabIndex = 1
        Me.RadioButton331.TabStop = True
        Me.RadioButton331.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton331.Text = "2.加算Ⅰ"
        Me.RadioButton331.UseVisualStyleBackColor = True
        '
        'RadioButton332
        '
        Me.RadioButton332.AutoSize = True
        Me.RadioButton332.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton332.Name = "RadioButton332"
        Me.RadioButton332.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton332.TabIndex = 0
        Me.RadioButton332.TabStop = True
        Me.RadioButton332.Tag = "詳細_ｻｰﾋﾞｽ計画_特定事業所加算,varchar,10,1.なし"
        Me.RadioButton332.Text = "1.なし"
        Me.RadioButton332.UseVisualStyleBackColor = True
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(15, 100)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(89, 12)
        Me.Label176.TabIndex = 17
        Me.Label176.Text = "特定事業所加算"
        '
        'Panel107
        '
        Me.Panel107.Controls.Add(Me.RadioButton333)
        Me.Panel107.Controls.Add(Me.RadioButton334)
        Me.Panel107.Location = New System.Drawing.Point(167, 15)
        Me.Panel107.Name = "Panel107"
        Me.Panel107.Size = New System.Drawing.Size(297, 20)
        Me.Panel107.TabIndex = 16
        '
        'RadioButton333
        '
        Me.RadioButton333.AutoSize = True
        Me.RadioButton333.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton333.Name = "RadioButton333"
        Me.RadioButton333.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton333.TabIndex = 1
        Me.RadioButton333.TabStop = True
        Me.RadioButton333.Tag = "詳細_ｻｰﾋﾞｽ計画_特別地域,varchar,10,2.あり"
        Me.RadioButton333.Text = "2.あり"
        Me.RadioButton333.UseVisualStyleBackColor = True
        '
        'RadioButton334
        '
        Me.RadioButton334.AutoSize = True
        Me.RadioButton334.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton334.Name = "RadioButton334"
        Me.RadioButton334.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton334.TabIndex = 0
        Me.RadioButton334.TabStop = True
        Me.RadioButton334.Tag = "詳細_ｻｰﾋﾞｽ計画_特別地域,varchar,10,1.なし"
        Me.RadioButton334.Text = "1.なし"
        Me.RadioButton334.UseVisualStyleBackColor = True
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(15, 20)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(77, 12)
        Me.Label177.TabIndex = 8
        Me.Label177.Text = "特別地域加算"
        '
        'grp46_予防居宅介護支援
        '
        Me.grp46_予防居宅介護支援.Controls.Add(Me.grpケアプラン委託手数料2019年9月まで)
        Me.grp46_予防居宅介護支援.Controls.Add(Me.grpケアプラン委託手数料)
        Me.grp46_予防居宅介護支援.Controls.Add(Me.chk予防支援_委託先)
        Me.grp46_予防居宅介護支援.Location = New System.Drawing.Point(3, 210)
        Me.grp46_予防居宅介護支援.Name = "grp46_予防居宅介護支援"
        Me.grp46_予防居宅介護支援.Size = New System.Drawing.Size(915, 247)
        Me.grp46_予防居宅介護支援.TabIndex = 126
        Me.grp46_予防居宅介護支援.TabStop = False
        Me.grp46_予防居宅介護支援.Text = "46.介護予防居宅介護支援"
        '
        'grpケアプラン委託手数料2019年9月まで
        '
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label710)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label712)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label714)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label716)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label718)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.MyNumeric13)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label719)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.MyNumeric14)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label720)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.MyNumeric15)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.Label721)
        Me.grpケアプラン委託手数料2019年9月まで.Controls.Add(Me.MyNumeric16)
        Me.grpケアプラン委託手数料2019年9月まで.Location = New System.Drawing.Point(224, 127)
        Me.grpケアプラン委託手数料2019年9月まで.Name = "grpケアプラン委託手数料2019年9月まで"
        Me.grpケアプラン委託手数料2019年9月まで.Size = New System.Drawing.Size(492, 103)
        Me.grpケアプラン委託手数料2019年9月まで.TabIndex = 70
        Me.grpケアプラン委託手数料2019年9月まで.TabStop = False
        Me.grpケアプラン委託手数料2019年9月まで.Text = "ケアプラン委託手数料 令和元年9月まで"
        '
        'Label710
        '
        Me.Label710.AutoSize = True
        Me.Label710.Location = New System.Drawing.Point(469, 85)
        Me.Label710.Name = "Label710"
        Me.Label710.Size = New System.Drawing.Size(17, 12)
        Me.Label710.TabIndex = 11
        Me.Label710.Text = "円"
        '
        'Label712
        '
        Me.Label712.AutoSize = True
        Me.Label712.Location = New System.Drawing.Point(469, 63)
        Me.Label712.Name = "Label712"
        Me.Label712.Size = New System.Drawing.Size(17, 12)
        Me.Label712.TabIndex = 10
        Me.Label712.Text = "円"
        '
        'Label714
        '
        Me.Label714.AutoSize = True
        Me.Label714.Location = New System.Drawing.Point(469, 41)
        Me.Label714.Name = "Label714"
        Me.Label714.Size = New System.Drawing.Size(17, 12)
        Me.Label714.TabIndex = 9
        Me.Label714.Text = "円"
        '
        'Label716
        '
        Me.Label716.AutoSize = True
        Me.Label716.Location = New System.Drawing.Point(469, 19)
        Me.Label716.Name = "Label716"
        Me.Label716.Size = New System.Drawing.Size(17, 12)
        Me.Label716.TabIndex = 8
        Me.Label716.Text = "円"
        '
        'Label718
        '
        Me.Label718.AutoSize = True
        Me.Label718.Location = New System.Drawing.Point(17, 82)
        Me.Label718.Name = "Label718"
        Me.Label718.Size = New System.Drawing.Size(401, 12)
        Me.Label718.TabIndex = 7
        Me.Label718.Text = "介護予防支援＋初回加算＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric13
        '
        Me.MyNumeric13._MyToolTip = ""
        Me.MyNumeric13.BackColor = System.Drawing.Color.White
        Me.MyNumeric13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric13.Isピリオドを許可する = False
        Me.MyNumeric13.Isマイナスを許可する = False
        Me.MyNumeric13.Location = New System.Drawing.Point(420, 81)
        Me.MyNumeric13.Name = "MyNumeric13"
        Me.MyNumeric13.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric13.TabIndex = 6
        Me.MyNumeric13.Tag = "ケアプラン委託手数料_予防支援費と初回加算と連携加算,int,5"
        '
        'Label719
        '
        Me.Label719.AutoSize = True
        Me.Label719.Location = New System.Drawing.Point(17, 62)
        Me.Label719.Name = "Label719"
        Me.Label719.Size = New System.Drawing.Size(341, 12)
        Me.Label719.TabIndex = 5
        Me.Label719.Text = "介護予防支援＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric14
        '
        Me.MyNumeric14._MyToolTip = ""
        Me.MyNumeric14.BackColor = System.Drawing.Color.White
        Me.MyNumeric14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric14.Isピリオドを許可する = False
        Me.MyNumeric14.Isマイナスを許可する = False
        Me.MyNumeric14.Location = New System.Drawing.Point(420, 59)
        Me.MyNumeric14.Name = "MyNumeric14"
        Me.MyNumeric14.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric14.TabIndex = 4
        Me.MyNumeric14.Tag = "ケアプラン委託手数料_予防支援費と連携加算,int,5"
        '
        'Label720
        '
        Me.Label720.AutoSize = True
        Me.Label720.Location = New System.Drawing.Point(17, 42)
        Me.Label720.Name = "Label720"
        Me.Label720.Size = New System.Drawing.Size(137, 12)
        Me.Label720.TabIndex = 3
        Me.Label720.Text = "介護予防支援＋初回加算"
        '
        'MyNumeric15
        '
        Me.MyNumeric15._MyToolTip = ""
        Me.MyNumeric15.BackColor = System.Drawing.Color.White
        Me.MyNumeric15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric15.Isピリオドを許可する = False
        Me.MyNumeric15.Isマイナスを許可する = False
        Me.MyNumeric15.Location = New System.Drawing.Point(420, 37)
        Me.MyNumeric15.Name = "MyNumeric15"
        Me.MyNumeric15.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric15.TabIndex = 2
        Me.MyNumeric15.Tag = "ケアプラン委託手数料_予防支援費と初回加算,int,5"
        '
        'Label721
        '
        Me.Label721.AutoSize = True
        Me.Label721.Location = New System.Drawing.Point(17, 22)
        Me.Label721.Name = "Label721"
        Me.Label721.Size = New System.Drawing.Size(110, 12)
        Me.Label721.TabIndex = 1
        Me.Label721.Text = "介護予防支援費のみ"
        '
        'MyNumeric16
        '
        Me.MyNumeric16._MyToolTip = ""
        Me.MyNumeric16.BackColor = System.Drawing.Color.White
        Me.MyNumeric16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric16.Isピリオドを許可する = False
        Me.MyNumeric16.Isマイナスを許可する = False
        Me.MyNumeric16.Location = New System.Drawing.Point(420, 15)
        Me.MyNumeric16.Name = "MyNumeric16"
        Me.MyNumeric16.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric16.TabIndex = 0
        Me.MyNumeric16.Tag = "ケアプラン委託手数料_予防支援費のみ,int,5"
        '
        'grpケアプラン委託手数料
        '
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label438)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label441)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label436)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label432)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label423)
        Me.grpケアプラン委託手数料.Controls.Add(Me.MyNumeric3)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label425)
        Me.grpケアプラン委託手数料.Controls.Add(Me.MyNumeric4)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label430)
        Me.grpケアプラン委託手数料.Controls.Add(Me.MyNumeric2)
        Me.grpケアプラン委託手数料.Controls.Add(Me.Label431)
        Me.grpケアプラン委託手数料.Controls.Add(Me.MyNumeric1)
        Me.grpケアプラン委託手数料.Location = New System.Drawing.Point(224, 17)
        Me.grpケアプラン委託手数料.Name = "grpケアプラン委託手数料"
        Me.grpケアプラン委託手数料.Size = New System.Drawing.Size(492, 103)
        Me.grpケアプラン委託手数料.TabIndex = 69
        Me.grpケアプラン委託手数料.TabStop = False
        Me.grpケアプラン委託手数料.Text = "ケアプラン委託手数料 令和元年10月以降"
        '
        'Label438
        '
        Me.Label438.AutoSize = True
        Me.Label438.Location = New System.Drawing.Point(469, 85)
        Me.Label438.Name = "Label438"
        Me.Label438.Size = New System.Drawing.Size(17, 12)
        Me.Label438.TabIndex = 11
        Me.Label438.Text = "円"
        '
        'Label441
        '
        Me.Label441.AutoSize = True
        Me.Label441.Location = New System.Drawing.Point(469, 63)
        Me.Label441.Name = "Label441"
        Me.Label441.Size = New System.Drawing.Size(17, 12)
        Me.Label441.TabIndex = 10
        Me.Label441.Text = "円"
        '
        'Label436
        '
        Me.Label436.AutoSize = True
        Me.Label436.Location = New System.Drawing.Point(469, 41)
        Me.Label436.Name = "Label436"
        Me.Label436.Size = New System.Drawing.Size(17, 12)
        Me.Label436.TabIndex = 9
        Me.Label436.Text = "円"
        '
        'Label432
        '
        Me.Label432.AutoSize = True
        Me.Label432.Location = New System.Drawing.Point(469, 19)
        Me.Label432.Name = "Label432"
        Me.Label432.Size = New System.Drawing.Size(17, 12)
        Me.Label432.TabIndex = 8
        Me.Label432.Text = "円"
        '
        'Label423
        '
        Me.Label423.AutoSize = True
        Me.Label423.Location = New System.Drawing.Point(17, 82)
        Me.Label423.Name = "Label423"
        Me.Label423.Size = New System.Drawing.Size(401, 12)
        Me.Label423.TabIndex = 7
        Me.Label423.Text = "介護予防支援＋初回加算＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric3
        '
        Me.MyNumeric3._MyToolTip = ""
        Me.MyNumeric3.BackColor = System.Drawing.Color.White
        Me.MyNumeric3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric3.Isピリオドを許可する = False
        Me.MyNumeric3.Isマイナスを許可する = False
        Me.MyNumeric3.Location = New System.Drawing.Point(420, 81)
        Me.MyNumeric3.Name = "MyNumeric3"
        Me.MyNumeric3.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric3.TabIndex = 6
        Me.MyNumeric3.Tag = "ケアプラン委託手数料_予防支援費と初回加算と連携加算_201910,int,5"
        '
        'Label425
        '
        Me.Label425.AutoSize = True
        Me.Label425.Location = New System.Drawing.Point(17, 62)
        Me.Label425.Name = "Label425"
        Me.Label425.Size = New System.Drawing.Size(341, 12)
        Me.Label425.TabIndex = 5
        Me.Label425.Text = "介護予防支援＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric4
        '
        Me.MyNumeric4._MyToolTip = ""
        Me.MyNumeric4.BackColor = System.Drawing.Color.White
        Me.MyNumeric4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric4.Isピリオドを許可する = False
        Me.MyNumeric4.Isマイナスを許可する = False
        Me.MyNumeric4.Location = New System.Drawing.Point(420, 59)
        Me.MyNumeric4.Name = "MyNumeric4"
        Me.MyNumeric4.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric4.TabIndex = 4
        Me.MyNumeric4.Tag = "ケアプラン委託手数料_予防支援費と連携加算_201910,int,5"
        '
        'Label430
        '
        Me.Label430.AutoSize = True
        Me.Label430.Location = New System.Drawing.Point(17, 42)
        Me.Label430.Name = "Label430"
        Me.Label430.Size = New System.Drawing.Size(137, 12)
        Me.Label430.TabIndex = 3
        Me.Label430.Text = "介護予防支援＋初回加算"
        '
        'MyNumeric2
        '
        Me.MyNumeric2._MyToolTip = ""
        Me.MyNumeric2.BackColor = System.Drawing.Color.White
        Me.MyNumeric2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric2.Isピリオドを許可する = False
        Me.MyNumeric2.Isマイナスを許可する = False
        Me.MyNumeric2.Location = New System.Drawing.Point(420, 37)
        Me.MyNumeric2.Name = "MyNumeric2"
        Me.MyNumeric2.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric2.TabIndex = 2
        Me.MyNumeric2.Tag = "ケアプラン委託手数料_予防支援費と初回加算_201910,int,5"
        '
        'Label431
        '
        Me.Label431.AutoSize = True
        Me.Label431.Location = New System.Drawing.Point(17, 22)
        Me.Label431.Name = "Label431"
        Me.Label431.Size = New System.Drawing.Size(110, 12)
        Me.Label431.TabIndex = 1
        Me.Label431.Text = "介護予防支援費のみ"
        '
        'MyNumeric1
        '
        Me.MyNumeric1._MyToolTip = ""
        Me.MyNumeric1.BackColor = System.Drawing.Color.White
        Me.MyNumeric1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric1.Isピリオドを許可する = False
        Me.MyNumeric1.Isマイナスを許可する = False
        Me.MyNumeric1.Location = New System.Drawing.Point(420, 15)
        Me.MyNumeric1.Name = "MyNumeric1"
        Me.MyNumeric1.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric1.TabIndex = 0
        Me.MyNumeric1.Tag = "ケアプラン委託手数料_予防支援費のみ_201910,int,5"
        '
        'chk予防支援_委託先
        '
        Me.chk予防支援_委託先.AutoSize = True
        Me.chk予防支援_委託先.Location = New System.Drawing.Point(25, 26)
        Me.chk予防支援_委託先.Name = "chk予防支援_委託先"
        Me.chk予防支援_委託先.Size = New System.Drawing.Size(173, 16)
        Me.chk予防支援_委託先.TabIndex = 67
        Me.chk予防支援_委託先.Tag = "詳細_介護予防居宅介護支援_委託先,varchar,1"
        Me.chk予防支援_委託先.Text = "包括支援センターからの委託先"
        Me.chk予防支援_委託先.UseVisualStyleBackColor = True
        '
        'grp15_通所介護
        '
        Me.grp15_通所介護.BackColor = System.Drawing.SystemColors.Control
        Me.grp15_通所介護.Controls.Add(Me.base通所介護_施設区分)
        Me.grp15_通所介護.Controls.Add(Me.base通所介護_施設区分履歴情報)
        Me.grp15_通所介護.Controls.Add(Me.GroupBox48)
        Me.grp15_通所介護.Controls.Add(Me.Label621)
        Me.grp15_通所介護.Controls.Add(Me.chk詳細_通所介護_施設区分_5療養通所介護)
        Me.grp15_通所介護.Controls.Add(Me.MyTime2)
        Me.grp15_通所介護.Controls.Add(Me.Label192)
        Me.grp15_通所介護.Controls.Add(Me.MyTime1)
        Me.grp15_通所介護.Controls.Add(Me.Label191)
        Me.grp15_通所介護.Controls.Add(Me.base通所介護_割引)
        Me.grp15_通所介護.Controls.Add(Me.GroupBox33)
        Me.grp15_通所介護.Controls.Add(Me.CheckBox6)
        Me.grp15_通所介護.Controls.Add(Me.Panel75)
        Me.grp15_通所介護.Controls.Add(Me.Label407)
        Me.grp15_通所介護.Controls.Add(Me.Label408)
        Me.grp15_通所介護.Controls.Add(Me.Panel258)
        Me.grp15_通所介護.Controls.Add(Me.Panel259)
        Me.grp15_通所介護.Location = New System.Drawing.Point(3, 3105)
        Me.grp15_通所介護.Name = "grp15_通所介護"
        Me.grp15_通所介護.Size = New System.Drawing.Size(920, 528)
        Me.grp15_通所介護.TabIndex = 119
        Me.grp15_通所介護.TabStop = False
        Me.grp15_通所介護.Text = "15.通所介護"
        '
        'base通所介護_施設区分
        '
        Me.base通所介護_施設区分.Controls.Add(Me.btn通所介護_施設区分履歴)
        Me.base通所介護_施設区分.Controls.Add(Me.panel平成32年度_通所施設区分)
        Me.base通所介護_施設区分.Controls.Add(Me.lbl通所介護_2020年度)
        Me.base通所介護_施設区分.Controls.Add(Me.panel平成31年度_通所施設区分)
        Me.base通所介護_施設区分.Controls.Add(Me.Label208)
        Me.base通所介護_施設区分.Controls.Add(Me.panel平成30年度_通所施設区分)
        Me.base通所介護_施設区分.Controls.Add(Me.Label209)
        Me.base通所介護_施設区分.ForeColor = System.Drawing.Color.Black
        Me.base通所介護_施設区分.Location = New System.Drawing.Point(12, 122)
        Me.base通所介護_施設区分.Name = "base通所介護_施設区分"
        Me.base通所介護_施設区分.Size = New System.Drawing.Size(354, 126)
        Me.base通所介護_施設区分.TabIndex = 60
        Me.base通所介護_施設区分.TabStop = False
        Me.base通所介護_施設区分.Text = "施設等の区分（年度別）"
        '
        'btn通所介護_施設区分履歴
        '
        Me.btn通所介護_施設区分履歴.Location = New System.Drawing.Point(205, 92)
        Me.btn通所介護_施設区分履歴.Name = "btn通所介護_施設区分履歴"
        Me.btn通所介護_施設区分履歴.Size = New System.Drawing.Size(142, 21)
        Me.btn通所介護_施設区分履歴.TabIndex = 9
        Me.btn通所介護_施設区分履歴.TabStop = False
        Me.btn通所介護_施設区分履歴.Text = "年度内で区分を変更する"
        Me.btn通所介護_施設区分履歴.UseVisualStyleBackColor = True
        '
        'panel平成32年度_通所施設区分
        '
        Me.panel平成32年度_通所施設区分.Controls.Add(Me.radio26_通所施設区分_大規模Ⅱ)
        Me.panel平成32年度_通所施設区分.Controls.Add(Me.radio26_通所施設区分_大規模Ⅰ)
        Me.panel平成32年度_通所施設区分.Controls.Add(Me.radio26_通所施設区分_通常規模)
        Me.panel平成32年度_通所施設区分.Controls.Add(Me.radio26_通所施設区分_小規模)
        Me.panel平成32年度_通所施設区分.Location = New System.Drawing.Point(92, 64)
        Me.panel平成32年度_通所施設区分.Name = "panel平成32年度_通所施設区分"
        Me.panel平成32年度_通所施設区分.Size = New System.Drawing.Size(253, 20)
        Me.panel平成32年度_通所施設区分.TabIndex = 6
        '
        'radio26_通所施設区分_大規模Ⅱ
        '
        Me.radio26_通所施設区分_大規模Ⅱ.AutoSize = True
        Me.radio26_通所施設区分_大規模Ⅱ.ForeColor = System.Drawing.Color.Black
        Me.radio26_通所施設区分_大規模Ⅱ.Location = New System.Drawing.Point(169, 3)
        Me.radio26_通所施設区分_大規模Ⅱ.Name = "radio26_通所施設区分_大規模Ⅱ"
        Me.radio26_通所施設区分_大規模Ⅱ.Size = New System.Drawing.Size(79, 16)
        Me.radio26_通所施設区分_大規模Ⅱ.TabIndex = 4
        Me.radio26_通所施設区分_大規模Ⅱ.TabStop = True
        Me.radio26_通所施設区分_大規模Ⅱ.Tag = "詳細_通所介護_平成32年度_施設区分,varchar,50,7.大規模型事業所（Ⅱ）"
        Me.radio26_通所施設区分_大規模Ⅱ.Text = "大規模(Ⅱ)"
        Me.radio26_通所施設区分_大規模Ⅱ.UseVisualStyleBackColor = True
        '
        'radio26_通所施設区分_大規模Ⅰ
        '
        Me.radio26_通所施設区分_大規模Ⅰ.AutoSize = True
        Me.radio26_通所施設区分_大規模Ⅰ.ForeColor = System.Drawing.Color.Black
        Me.radio26_通所施設区分_大規模Ⅰ.Location = New System.Drawing.Point(85, 3)
        Me.radio26_通所施設区分_大規模Ⅰ.Name = "radio26_通所施設区分_大規模Ⅰ"
        Me.radio26_通所施設区分_大規模Ⅰ.Size = New System.Drawing.Size(79, 16)
        Me.radio26_通所施設区分_大規模Ⅰ.TabIndex = 2
        Me.radio26_通所施設区分_大規模Ⅰ.TabStop = True
        Me.radio26_通所施設区分_大規模Ⅰ.Tag = "詳細_通所介護_平成32年度_施設区分,varchar,50,6.大規模型事業所（Ⅰ）"
        Me.radio26_通所施設区分_大規模Ⅰ.Text = "大規模(Ⅰ)"
        Me.radio26_通所施設区分_大規模Ⅰ.UseVisualStyleBackColor = True
        '
        'radio26_通所施設区分_通常規模
        '
        Me.radio26_通所施設区分_通常規模.AutoSize = True
        Me.radio26_通所施設区分_通常規模.ForeColor = System.Drawing.Color.Black
        Me.radio26_通所施設区分_通常規模.Location = New System.Drawing.Point(6, 3)
        Me.radio26_通所施設区分_通常規模.Name = "radio26_通所施設区分_通常規模"
        Me.radio26_通所施設区分_通常規模.Size = New System.Drawing.Size(71, 16)
        Me.radio26_通所施設区分_通常規模.TabIndex = 1
        Me.radio26_通所施設区分_通常規模.TabStop = True
        Me.radio26_通所施設区分_通常規模.Tag = "詳細_通所介護_平成32年度_施設区分,varchar,50,4.通常規模型事業所"
        Me.radio26_通所施設区分_通常規模.Text = "通常規模"
        Me.radio26_通所施設区分_通常規模.UseVisualStyleBackColor = True
        '
        'radio26_通所施設区分_小規模
        '
        Me.radio26_通所施設区分_小規模.AutoSize = True
        Me.radio26_通所施設区分_小規模.ForeColor = System.Drawing.Color.Black
        Me.radio26_通所施設区分_小規模.Location = New System.Drawing.Point(7, 3)
        Me.radio26_通所施設区分_小規模.Name = "radio26_通所施設区分_小規模"
        Me.radio26_通所施設区分_小規模.Size = New System.Drawing.Size(59, 16)
        Me.radio26_通所施設区分_小規模.TabIndex = 0
        Me.radio26_通所施設区分_小規模.TabStop = True
        Me.radio26_通所施設区分_小規模.Tag = "詳細_通所介護_平成32年度_施設区分,varchar,50,3.小規模型事業所"
        Me.radio26_通所施設区分_小規模.Text = "小規模"
        Me.radio26_通所施設区分_小規模.UseVisualStyleBackColor = True
        Me.radio26_通所施設区分_小規模.Visible = False
        '
        'lbl通所介護_2020年度
        '
        Me.lbl通所介護_2020年度.AutoSize = True
        Me.lbl通所介護_2020年度.ForeColor = System.Drawing.Color.Black
        Me.lbl通所介護_2020年度.Location = New System.Drawing.Point(20, 69)
        Me.lbl通所介護_2020年度.Name = "lbl通所介護_2020年度"
        Me.lbl通所介護_2020年度.Size = New System.Drawing.Size(65, 12)
        Me.lbl通所介護_2020年度.TabIndex = 5
        Me.lbl通所介護_2020年度.Text = "平成32年度"
        '
        'panel平成31年度_通所施設区分
        '
        Me.panel平成31年度_通所施設区分.Controls.Add(Me.radio25_通所施設区分_大規模Ⅱ)
        Me.panel平成31年度_通所施設区分.Controls.Add(Me.radio25_通所施設区分_大規模Ⅰ)
        Me.panel平成31年度_通所施設区分.Controls.Add(Me.radio25_通所施設区分_通常規模)
        Me.panel平成31年度_通所施設区分.Controls.Add(Me.radio25_通所施設区分_小規模)
        Me.panel平成31年度_通所施設区分.Location = New System.Drawing.Point(92, 42)
        Me.panel平成31年度_通所施設区分.Name = "panel平成31年度_通所施設区分"
        Me.panel平成31年度_通所施設区分.Size = New System.Drawing.Size(253, 20)
        Me.panel平成31年度_通所施設区分.TabIndex = 4
        '
        'radio25_通所施設区分_大規模Ⅱ
        '
        Me.radio25_通所施設区分_大規模Ⅱ.AutoSize = True
        Me.radio25_通所施設区分_大規模Ⅱ.ForeColor = System.Drawing.Color.Black
        Me.radio25_通所施設区分_大規模Ⅱ.Location = New System.Drawing.Point(169, 3)
        Me.radio25_通所施設区分_大規模Ⅱ.Name = "radio25_通所施設区分_大規模Ⅱ"
        Me.radio25_通所施設区分_大規模Ⅱ.Size = New System.Drawing.Size(79, 16)
        Me.radio25_通所施設区分_大規模Ⅱ.TabIndex = 4
        Me.radio25_通所施設区分_大規模Ⅱ.TabStop = True
        Me.radio25_通所施設区分_大規模Ⅱ.Tag = "詳細_通所介護_平成31年度_施設区分,varchar,50,7.大規模型事業所（Ⅱ）"
        Me.radio25_通所施設区分_大規模Ⅱ.Text = "大規模(Ⅱ)"
        Me.radio25_通所施設区分_大規模Ⅱ.UseVisualStyleBackColor = True
        '
        'radio25_通所施設区分_大規模Ⅰ
        '
        Me.radio25_通所施設区分_大規模Ⅰ.AutoSize = True
        Me.radio25_通所施設区分_大規模Ⅰ.ForeColor = System.Drawing.Color.Black
        Me.radio25_通所施設区分_大規模Ⅰ.Location = New System.Drawing.Point(85, 3)
        Me.radio25_通所施設区分_大規模Ⅰ.Name = "radio25_通所施設区分_大規模Ⅰ"
        Me.radio25_通所施設区分_大規模Ⅰ.Size = New System.Drawing.Size(79, 16)
        Me.radio25_通所施設区分_大規模Ⅰ.TabIndex = 2
        Me.radio25_通所施設区分_大規模Ⅰ.TabStop = True
        Me.radio25_通所施設区分_大規模Ⅰ.Tag = "詳細_通所介護_平成31年度_施設区分,varchar,50,6.大規模型事業所（Ⅰ）"
        Me.radio25_通所施設区分_大規模Ⅰ.Text = "大規模(Ⅰ)"
        Me.radio25_通所施設区分_大規模Ⅰ.UseVisualStyleBackColor = True
        '
        'radio25_通所施設区分_通常規模
        '
        Me.radio25_通所施設区分_通常規模.AutoSize = True
        Me.radio25_通所施設区分_通常規模.ForeColor = System.Drawing.Color.Black
        Me.radio25_通所施設区分_通常規模.Location = New System.Drawing.Point(6, 3)
        Me.radio25_通所施設区分_通常規模.Name = "radio25_通所施設区分_通常規模"
        Me.radio25_通所施設区分_通常規模.Size = New System.Drawing.Size(71, 16)
        Me.radio25_通所施設区分_通常規模.TabIndex = 1
        Me.radio25_通所施設区分_通常規模.TabStop = True
        Me.radio25_通所施設区分_通常規模.Tag = "詳細_通所介護_平成31年度_施設区分,varchar,50,4.通常規模型事業所"
        Me.radio25_通所施設区分_通常規模.Text = "通常規模"
        Me.radio25_通所施設区分_通常規模.UseVisualStyleBackColor = True
        '
        'radio25_通所施設区分_小規模
        '
        Me.radio25_通所施設区分_小規模.AutoSize = True
        Me.radio25_通所施設区分_小規模.ForeColor = System.Drawing.Color.Black
        Me.radio25_通所施設区分_小規模.Location = New System.Drawing.Point(7, 3)
        Me.radio25_通所施設区分_小規模.Name = "radio25_通所施設区分_小規模"
        Me.radio25_通所施設区分_小規模.Size = New System.Drawing.Size(59, 16)
        Me.radio25_通所施設区分_小規模.TabIndex = 0
        Me.radio25_通所施設区分_小規模.TabStop = True
        Me.radio25_通所施設区分_小規模.Tag = "詳細_通所介護_平成31年度_施設区分,varchar,50,3.小規模型事業所"
        Me.radio25_通所施設区分_小規模.Text = "小規模"
        Me.radio25_通所施設区分_小規模.UseVisualStyleBackColor = True
        Me.radio25_通所施設区分_小規模.Visible = False
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.ForeColor = System.Drawing.Color.Black
        Me.Label208.Location = New System.Drawing.Point(20, 47)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(65, 12)
        Me.Label208.TabIndex = 3
        Me.Label208.Text = "平成31年度"
        '
        'panel平成30年度_通所施設区分
        '
        Me.panel平成30年度_通所施設区分.Controls.Add(Me.radio24_通所施設区分_大規模Ⅱ)
        Me.panel平成30年度_通所施設区分.Controls.Add(Me.radio24_通所施設区分_大規模Ⅰ)
        Me.panel平成30年度_通所施設区分.Controls.Add(Me.radio24_通所施設区分_通常規模)
        Me.panel平成30年度_通所施設区分.Controls.Add(Me.radio24_通所施設区分_小規模)
        Me.panel平成30年度_通所施設区分.Location = New System.Drawing.Point(92, 20)
        Me.panel平成30年度_通所施設区分.Name = "panel平成30年度_通所施設区分"
        Me.panel平成30年度_通所施設区分.Size = New System.Drawing.Size(253, 20)
        Me.panel平成30年度_通所施設区分.TabIndex = 1
        '
        'radio24_通所施設区分_大規模Ⅱ
        '
        Me.radio24_通所施設区分_大規模Ⅱ.AutoSize = True
        Me.radio24_通所施設区分_大規模Ⅱ.ForeColor = System.Drawing.Color.Black
        Me.radio24_通所施設区分_大規模Ⅱ.Location = New System.Drawing.Point(169, 3)
        Me.radio24_通所施設区分_大規模Ⅱ.Name = "radio24_通所施設区分_大規模Ⅱ"
        Me.radio24_通所施設区分_大規模Ⅱ.Size = New System.Drawing.Size(79, 16)
        Me.radio24_通所施設区分_大規模Ⅱ.TabIndex = 3
        Me.radio24_通所施設区分_大規模Ⅱ.TabStop = True
        Me.radio24_通所施設区分_大規模Ⅱ.Tag = "詳細_通所介護_平成30年度_施設区分,varchar,50,7.大規模型事業所（Ⅱ）"
        Me.radio24_通所施設区分_大規模Ⅱ.Text = "大規模(Ⅱ)"
        Me.radio24_通所施設区分_大規模Ⅱ.UseVisualStyleBackColor = True
        '
        'radio24_通所施設区分_大規模Ⅰ
        '
        Me.radio24_通所施設区分_大規模Ⅰ.AutoSize = True
        Me.radio24_通所施設区分_大規模Ⅰ.ForeColor = System.Drawing.Color.Black
        Me.radio24_通所施設区分_大規模Ⅰ.Location = New System.Drawing.Point(85, 3)
        Me.radio24_通所施設区分_大規模Ⅰ.Name = "radio24_通所施設区分_大規模Ⅰ"
        Me.radio24_通所施設区分_大規模Ⅰ.Size = New System.Drawing.Size(79, 16)
        Me.radio24_通所施設区分_大規模Ⅰ.TabIndex = 2
        Me.radio24_通所施設区分_大規模Ⅰ.TabStop = True
        Me.radio24_通所施設区分_大規模Ⅰ.Tag = "詳細_通所介護_平成30年度_施設区分,varchar,50,6.大規模型事業所（Ⅰ）"
        Me.radio24_通所施設区分_大規模Ⅰ.Text = "大規模(Ⅰ)"
        Me.radio24_通所施設区分_大規模Ⅰ.UseVisualStyleBackColor = True
        '
        'radio24_通所施設区分_通常規模
        '
        Me.radio24_通所施設区分_通常規模.AutoSize = True
        Me.radio24_通所施設区分_通常規模.ForeColor = System.Drawing.Color.Black
        Me.radio24_通所施設区分_通常規模.Location = New System.Drawing.Point(6, 3)
        Me.radio24_通所施設区分_通常規模.Name = "radio24_通所施設区分_通常規模"
        Me.radio24_通所施設区分_通常規模.Size = New System.Drawing.Size(71, 16)
        Me.radio24_通所施設区分_通常規模.TabIndex = 1
        Me.radio24_通所施設区分_通常規模.TabStop = True
        Me.radio24_通所施設区分_通常規模.Tag = "詳細_通所介護_平成30年度_施設区分,varchar,50,4.通常規模型事業所"
        Me.radio24_通所施設区分_通常規模.Text = "通常規模"
        Me.radio24_通所施設区分_通常規模.UseVisualStyleBackColor = True
        '
        'radio24_通所施設区分_小規模
        '
        Me.radio24_通所施設区分_小規模.AutoSize = True
        Me.radio24_通所施設区分_小規模.ForeColor = System.Drawing.Color.Black
        Me.radio24_通所施設区分_小規模.Location = New System.Drawing.Point(7, 3)
        Me.radio24_通所施設区分_小規模.Name = "radio24_通所施設区分_小規模"
        Me.radio24_通所施設区分_小規模.Size = New System.Drawing.Size(59, 16)
        Me.radio24_通所施設区分_小規模.TabIndex = 0
        Me.radio24_通所施設区分_小規模.TabStop = True
        Me.radio24_通所施設区分_小規模.Tag = "詳細_通所介護_平成30年度_施設区分,varchar,50,3.小規模型事業所"
        Me.radio24_通所施設区分_小規模.Text = "小規模"
        Me.radio24_通所施設区分_小規模.UseVisualStyleBackColor = True
        Me.radio24_通所施設区分_小規模.Visible = False
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.ForeColor = System.Drawing.Color.Black
        Me.Label209.Location = New System.Drawing.Point(20, 25)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(65, 12)
        Me.Label209.TabIndex = 0
        Me.Label209.Text = "平成30年度"
        '
        'base通所介護_施設区分履歴情報
        '
        Me.base通所介護_施設区分履歴情報.Controls.Add(Me.btn通所介護_施設区分履歴_追加)
        Me.base通所介護_施設区分履歴情報.Controls.Add(Me.btn通所介護_施設区分)
        Me.base通所介護_施設区分履歴情報.Controls.Add(Me.My通所介護_施設区分履歴情報GridView1)
        Me.base通所介護_施設区分履歴情報.ForeColor = System.Drawing.Color.Black
        Me.base通所介護_施設区分履歴情報.Location = New System.Drawing.Point(12, 122)
        Me.base通所介護_施設区分履歴情報.Name = "base通所介護_施設区分履歴情報"
        Me.base通所介護_施設区分履歴情報.Size = New System.Drawing.Size(354, 173)
        Me.base通所介護_施設区分履歴情報.TabIndex = 144
        Me.base通所介護_施設区分履歴情報.TabStop = False
        Me.base通所介護_施設区分履歴情報.Text = "施設等の区分（適用開始日別）"
        '
        'btn通所介護_施設区分履歴_追加
        '
        Me.btn通所介護_施設区分履歴_追加.Location = New System.Drawing.Point(18, 19)
        Me.btn通所介護_施設区分履歴_追加.Name = "btn通所介護_施設区分履歴_追加"
    End Sub
End Class
