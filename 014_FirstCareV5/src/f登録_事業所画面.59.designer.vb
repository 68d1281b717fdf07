Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart19()
        '
        'Label319
        '
        Me.Label319.AutoSize = True
        Me.Label319.Location = New System.Drawing.Point(15, 41)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(65, 12)
        Me.Label319.TabIndex = 8
        Me.Label319.Text = "事業者氏名"
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.Label388)
        Me.GroupBox44.Controls.Add(Me.CheckBox13)
        Me.GroupBox44.Controls.Add(Me.radio13_訪問看護_施設区分_病院)
        Me.GroupBox44.Controls.Add(Me.radio13_訪問看護_施設区分_ステーション)
        Me.GroupBox44.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(265, 115)
        Me.GroupBox44.TabIndex = 22
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "施設等の区分"
        '
        'Label388
        '
        Me.Label388.AutoSize = True
        Me.Label388.Location = New System.Drawing.Point(33, 90)
        Me.Label388.Name = "Label388"
        Me.Label388.Size = New System.Drawing.Size(92, 12)
        Me.Label388.TabIndex = 210
        Me.Label388.Text = "事業所と連携する"
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(17, 73)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(239, 17)
        Me.CheckBox13.TabIndex = 209
        Me.CheckBox13.Tag = "詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携,varchar,1"
        Me.CheckBox13.Text = "定期巡回・随時対応型訪問介護看護"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'radio13_訪問看護_施設区分_病院
        '
        Me.radio13_訪問看護_施設区分_病院.AutoSize = True
        Me.radio13_訪問看護_施設区分_病院.Location = New System.Drawing.Point(16, 40)
        Me.radio13_訪問看護_施設区分_病院.Name = "radio13_訪問看護_施設区分_病院"
        Me.radio13_訪問看護_施設区分_病院.Size = New System.Drawing.Size(113, 16)
        Me.radio13_訪問看護_施設区分_病院.TabIndex = 1
        Me.radio13_訪問看護_施設区分_病院.TabStop = True
        Me.radio13_訪問看護_施設区分_病院.Tag = "詳細_訪問看護_施設区分,varchar,50,2.病院又は診療所"
        Me.radio13_訪問看護_施設区分_病院.Text = "2.病院又は診療所"
        Me.radio13_訪問看護_施設区分_病院.UseVisualStyleBackColor = True
        '
        'radio13_訪問看護_施設区分_ステーション
        '
        Me.radio13_訪問看護_施設区分_ステーション.AutoSize = True
        Me.radio13_訪問看護_施設区分_ステーション.Location = New System.Drawing.Point(16, 20)
        Me.radio13_訪問看護_施設区分_ステーション.Name = "radio13_訪問看護_施設区分_ステーション"
        Me.radio13_訪問看護_施設区分_ステーション.Size = New System.Drawing.Size(132, 16)
        Me.radio13_訪問看護_施設区分_ステーション.TabIndex = 0
        Me.radio13_訪問看護_施設区分_ステーション.TabStop = True
        Me.radio13_訪問看護_施設区分_ステーション.Tag = "詳細_訪問看護_施設区分,varchar,50,1.訪問看護ステーション"
        Me.radio13_訪問看護_施設区分_ステーション.Text = "1.訪問看護ステーション"
        Me.radio13_訪問看護_施設区分_ステーション.UseVisualStyleBackColor = True
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.Panel246)
        Me.GroupBox45.Controls.Add(Me.Label399)
        Me.GroupBox45.Controls.Add(Me.Panel251)
        Me.GroupBox45.Controls.Add(Me.Label400)
        Me.GroupBox45.Controls.Add(Me.Panel139)
        Me.GroupBox45.Controls.Add(Me.Label235)
        Me.GroupBox45.Controls.Add(Me.Panel140)
        Me.GroupBox45.Controls.Add(Me.Label236)
        Me.GroupBox45.Controls.Add(Me.Panel137)
        Me.GroupBox45.Controls.Add(Me.Label233)
        Me.GroupBox45.Controls.Add(Me.Panel76)
        Me.GroupBox45.Controls.Add(Me.Panel79)
        Me.GroupBox45.Controls.Add(Me.Panel83)
        Me.GroupBox45.Controls.Add(Me.Label83)
        Me.GroupBox45.Controls.Add(Me.Label86)
        Me.GroupBox45.Controls.Add(Me.Label90)
        Me.GroupBox45.Location = New System.Drawing.Point(288, 20)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(621, 184)
        Me.GroupBox45.TabIndex = 21
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "その他該当する体制等"
        '
        'Panel246
        '
        Me.Panel246.Controls.Add(Me.RadioButton645)
        Me.Panel246.Controls.Add(Me.RadioButton646)
        Me.Panel246.Location = New System.Drawing.Point(179, 153)
        Me.Panel246.Name = "Panel246"
        Me.Panel246.Size = New System.Drawing.Size(297, 20)
        Me.Panel246.TabIndex = 42
        '
        'RadioButton645
        '
        Me.RadioButton645.AutoSize = True
        Me.RadioButton645.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton645.Name = "RadioButton645"
        Me.RadioButton645.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton645.TabIndex = 1
        Me.RadioButton645.TabStop = True
        Me.RadioButton645.Tag = "詳細_訪問看護_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton645.Text = "2.あり"
        Me.RadioButton645.UseVisualStyleBackColor = True
        '
        'RadioButton646
        '
        Me.RadioButton646.AutoSize = True
        Me.RadioButton646.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton646.Name = "RadioButton646"
        Me.RadioButton646.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton646.TabIndex = 0
        Me.RadioButton646.TabStop = True
        Me.RadioButton646.Tag = "詳細_訪問看護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton646.Text = "1.なし"
        Me.RadioButton646.UseVisualStyleBackColor = True
        '
        'Label399
        '
        Me.Label399.AutoSize = True
        Me.Label399.Location = New System.Drawing.Point(15, 158)
        Me.Label399.Name = "Label399"
        Me.Label399.Size = New System.Drawing.Size(138, 12)
        Me.Label399.TabIndex = 41
        Me.Label399.Text = "サービス提供体制強化加算"
        '
        'Panel251
        '
        Me.Panel251.Controls.Add(Me.RadioButton647)
        Me.Panel251.Controls.Add(Me.RadioButton648)
        Me.Panel251.Location = New System.Drawing.Point(179, 115)
        Me.Panel251.Name = "Panel251"
        Me.Panel251.Size = New System.Drawing.Size(297, 20)
        Me.Panel251.TabIndex = 40
        '
        'RadioButton647
        '
        Me.RadioButton647.AutoSize = True
        Me.RadioButton647.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton647.Name = "RadioButton647"
        Me.RadioButton647.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton647.TabIndex = 9
        Me.RadioButton647.TabStop = True
        Me.RadioButton647.Tag = "詳細_訪問看護_ターミナルケア体制,varchar,50,2.あり"
        Me.RadioButton647.Text = "2.あり"
        Me.RadioButton647.UseVisualStyleBackColor = True
        '
        'RadioButton648
        '
        Me.RadioButton648.AutoSize = True
        Me.RadioButton648.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton648.Name = "RadioButton648"
        Me.RadioButton648.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton648.TabIndex = 8
        Me.RadioButton648.TabStop = True
        Me.RadioButton648.Tag = "詳細_訪問看護_ターミナルケア体制,varchar,50,1.なし"
        Me.RadioButton648.Text = "1.なし"
        Me.RadioButton648.UseVisualStyleBackColor = True
        '
        'Label400
        '
        Me.Label400.AutoSize = True
        Me.Label400.Location = New System.Drawing.Point(15, 120)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(92, 12)
        Me.Label400.TabIndex = 39
        Me.Label400.Text = "ターミナルケア体制"
        '
        'Panel139
        '
        Me.Panel139.Controls.Add(Me.RadioButton105)
        Me.Panel139.Controls.Add(Me.RadioButton108)
        Me.Panel139.Location = New System.Drawing.Point(179, 55)
        Me.Panel139.Name = "Panel139"
        Me.Panel139.Size = New System.Drawing.Size(297, 20)
        Me.Panel139.TabIndex = 28
        '
        'RadioButton105
        '
        Me.RadioButton105.AutoSize = True
        Me.RadioButton105.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton105.Name = "RadioButton105"
        Me.RadioButton105.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton105.TabIndex = 1
        Me.RadioButton105.TabStop = True
        Me.RadioButton105.Tag = "詳細_訪問看護_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton105.Text = "2.該当"
        Me.RadioButton105.UseVisualStyleBackColor = True
        '
        'RadioButton108
        '
        Me.RadioButton108.AutoSize = True
        Me.RadioButton108.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton108.Name = "RadioButton108"
        Me.RadioButton108.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton108.TabIndex = 0
        Me.RadioButton108.TabStop = True
        Me.RadioButton108.Tag = "詳細_訪問看護_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton108.Text = "1.非該当"
        Me.RadioButton108.UseVisualStyleBackColor = True
        '
        'Label235
        '
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(15, 60)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(121, 12)
        Me.Label235.TabIndex = 27
        Me.Label235.Text = "中山間地域加算(規模)"
        '
        'Panel140
        '
        Me.Panel140.Controls.Add(Me.RadioButton113)
        Me.Panel140.Controls.Add(Me.RadioButton114)
        Me.Panel140.Location = New System.Drawing.Point(179, 35)
        Me.Panel140.Name = "Panel140"
        Me.Panel140.Size = New System.Drawing.Size(297, 20)
        Me.Panel140.TabIndex = 26
        '
        'RadioButton113
        '
        Me.RadioButton113.AutoSize = True
        Me.RadioButton113.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton113.Name = "RadioButton113"
        Me.RadioButton113.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton113.TabIndex = 1
        Me.RadioButton113.TabStop = True
        Me.RadioButton113.Tag = "詳細_訪問看護_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton113.Text = "2.該当"
        Me.RadioButton113.UseVisualStyleBackColor = True
        '
        'RadioButton114
        '
        Me.RadioButton114.AutoSize = True
        Me.RadioButton114.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton114.Name = "RadioButton114"
        Me.RadioButton114.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton114.TabIndex = 0
        Me.RadioButton114.TabStop = True
        Me.RadioButton114.Tag = "詳細_訪問看護_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton114.Text = "1.非該当"
        Me.RadioButton114.UseVisualStyleBackColor = True
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(15, 40)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(121, 12)
        Me.Label236.TabIndex = 25
        Me.Label236.Text = "中山間地域加算(地域)"
        '
        'Panel137
        '
        Me.Panel137.Controls.Add(Me.RadioButton883)
        Me.Panel137.Controls.Add(Me.RadioButton103)
        Me.Panel137.Controls.Add(Me.RadioButton104)
        Me.Panel137.Location = New System.Drawing.Point(179, 134)
        Me.Panel137.Name = "Panel137"
        Me.Panel137.Size = New System.Drawing.Size(297, 20)
        Me.Panel137.TabIndex = 24
        '
        'RadioButton883
        '
        Me.RadioButton883.AutoSize = True
        Me.RadioButton883.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton883.Name = "RadioButton883"
        Me.RadioButton883.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton883.TabIndex = 2
        Me.RadioButton883.TabStop = True
        Me.RadioButton883.Tag = "詳細_訪問看護_看護体制強化加算,varchar,10,2.加算Ⅱ"
        Me.RadioButton883.Text = "2.加算Ⅱ"
        Me.RadioButton883.UseVisualStyleBackColor = True
        '
        'RadioButton103
        '
        Me.RadioButton103.AutoSize = True
        Me.RadioButton103.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton103.Name = "RadioButton103"
        Me.RadioButton103.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton103.TabIndex = 1
        Me.RadioButton103.TabStop = True
        Me.RadioButton103.Tag = "詳細_訪問看護_看護体制強化加算,varchar,10,3.加算Ⅰ"
        Me.RadioButton103.Text = "3.加算Ⅰ"
        Me.RadioButton103.UseVisualStyleBackColor = True
        '
        'RadioButton104
        '
        Me.RadioButton104.AutoSize = True
        Me.RadioButton104.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton104.Name = "RadioButton104"
        Me.RadioButton104.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton104.TabIndex = 0
        Me.RadioButton104.TabStop = True
        Me.RadioButton104.Tag = "詳細_訪問看護_看護体制強化加算,varchar,10,1.なし"
        Me.RadioButton104.Text = "1.なし"
        Me.RadioButton104.UseVisualStyleBackColor = True
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(15, 139)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(101, 12)
        Me.Label233.TabIndex = 23
        Me.Label233.Text = "看護体制強化加算"
        '
        'Panel76
        '
        Me.Panel76.Controls.Add(Me.RadioButton255)
        Me.Panel76.Controls.Add(Me.RadioButton256)
        Me.Panel76.Location = New System.Drawing.Point(179, 15)
        Me.Panel76.Name = "Panel76"
        Me.Panel76.Size = New System.Drawing.Size(297, 20)
        Me.Panel76.TabIndex = 16
        '
        'RadioButton255
        '
        Me.RadioButton255.AutoSize = True
        Me.RadioButton255.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton255.Name = "RadioButton255"
        Me.RadioButton255.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton255.TabIndex = 3
        Me.RadioButton255.TabStop = True
        Me.RadioButton255.Tag = "詳細_訪問看護_特別地域,varchar,50,2.あり"
        Me.RadioButton255.Text = "2.あり"
        Me.RadioButton255.UseVisualStyleBackColor = True
        '
        'RadioButton256
        '
        Me.RadioButton256.AutoSize = True
        Me.RadioButton256.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton256.Name = "RadioButton256"
        Me.RadioButton256.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton256.TabIndex = 2
        Me.RadioButton256.TabStop = True
        Me.RadioButton256.Tag = "詳細_訪問看護_特別地域,varchar,50,1.なし"
        Me.RadioButton256.Text = "1.なし"
        Me.RadioButton256.UseVisualStyleBackColor = True
        '
        'Panel79
        '
        Me.Panel79.Controls.Add(Me.RadioButton259)
        Me.Panel79.Controls.Add(Me.RadioButton260)
        Me.Panel79.Location = New System.Drawing.Point(179, 95)
        Me.Panel79.Name = "Panel79"
        Me.Panel79.Size = New System.Drawing.Size(297, 20)
        Me.Panel79.TabIndex = 12
        '
        'RadioButton259
        '
        Me.RadioButton259.AutoSize = True
        Me.RadioButton259.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton259.Name = "RadioButton259"
        Me.RadioButton259.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton259.TabIndex = 7
        Me.RadioButton259.TabStop = True
        Me.RadioButton259.Tag = "詳細_訪問看護_特別管理体制,varchar,50,2.対応可"
        Me.RadioButton259.Text = "2.対応可"
        Me.RadioButton259.UseVisualStyleBackColor = True
        '
        'RadioButton260
        '
        Me.RadioButton260.AutoSize = True
        Me.RadioButton260.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton260.Name = "RadioButton260"
        Me.RadioButton260.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton260.TabIndex = 6
        Me.RadioButton260.TabStop = True
        Me.RadioButton260.Tag = "詳細_訪問看護_特別管理体制,varchar,50,1.対応不可"
        Me.RadioButton260.Text = "1.対応不可"
        Me.RadioButton260.UseVisualStyleBackColor = True
        '
        'Panel83
        '
        Me.Panel83.Controls.Add(Me.RadioButton263)
        Me.Panel83.Controls.Add(Me.RadioButton264)
        Me.Panel83.Location = New System.Drawing.Point(179, 75)
        Me.Panel83.Name = "Panel83"
        Me.Panel83.Size = New System.Drawing.Size(297, 20)
        Me.Panel83.TabIndex = 11
        '
        'RadioButton263
        '
        Me.RadioButton263.AutoSize = True
        Me.RadioButton263.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton263.Name = "RadioButton263"
        Me.RadioButton263.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton263.TabIndex = 5
        Me.RadioButton263.TabStop = True
        Me.RadioButton263.Tag = "詳細_訪問看護_緊急時訪問看護加算,varchar,50,2.あり"
        Me.RadioButton263.Text = "2.あり"
        Me.RadioButton263.UseVisualStyleBackColor = True
        '
        'RadioButton264
        '
        Me.RadioButton264.AutoSize = True
        Me.RadioButton264.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton264.Name = "RadioButton264"
        Me.RadioButton264.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton264.TabIndex = 4
        Me.RadioButton264.TabStop = True
        Me.RadioButton264.Tag = "詳細_訪問看護_緊急時訪問看護加算,varchar,50,1.なし"
        Me.RadioButton264.Text = "1.なし"
        Me.RadioButton264.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(15, 20)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(77, 12)
        Me.Label83.TabIndex = 8
        Me.Label83.Text = "特別地域加算"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(15, 100)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(77, 12)
        Me.Label86.TabIndex = 4
        Me.Label86.Text = "特別管理体制"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(15, 80)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(113, 12)
        Me.Label90.TabIndex = 3
        Me.Label90.Text = "緊急時訪問看護加算"
        '
        'grp14_訪問リハ
        '
        Me.grp14_訪問リハ.Controls.Add(Me.GroupBox27)
        Me.grp14_訪問リハ.Controls.Add(Me.GroupBox39)
        Me.grp14_訪問リハ.Location = New System.Drawing.Point(3, 2694)
        Me.grp14_訪問リハ.Name = "grp14_訪問リハ"
        Me.grp14_訪問リハ.Size = New System.Drawing.Size(915, 198)
        Me.grp14_訪問リハ.TabIndex = 117
        Me.grp14_訪問リハ.TabStop = False
        Me.grp14_訪問リハ.Text = "14.訪問リハビリテーション"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Panel350)
        Me.GroupBox27.Controls.Add(Me.Label606)
        Me.GroupBox27.Controls.Add(Me.Panel351)
        Me.GroupBox27.Controls.Add(Me.Label607)
        Me.GroupBox27.Controls.Add(Me.Panel352)
        Me.GroupBox27.Controls.Add(Me.Label608)
        Me.GroupBox27.Controls.Add(Me.Panel254)
        Me.GroupBox27.Controls.Add(Me.Label403)
        Me.GroupBox27.Controls.Add(Me.Panel253)
        Me.GroupBox27.Controls.Add(Me.Label402)
        Me.GroupBox27.Controls.Add(Me.Panel252)
        Me.GroupBox27.Controls.Add(Me.Label401)
        Me.GroupBox27.Controls.Add(Me.Panel145)
        Me.GroupBox27.Controls.Add(Me.Label241)
        Me.GroupBox27.Location = New System.Drawing.Point(275, 18)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(634, 168)
        Me.GroupBox27.TabIndex = 27
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "その他該当する体制等"
        '
        'Panel350
        '
        Me.Panel350.Controls.Add(Me.RadioButton887)
        Me.Panel350.Controls.Add(Me.RadioButton901)
        Me.Panel350.Location = New System.Drawing.Point(179, 55)
        Me.Panel350.Name = "Panel350"
        Me.Panel350.Size = New System.Drawing.Size(297, 20)
        Me.Panel350.TabIndex = 2
        '
        'RadioButton887
        '
        Me.RadioButton887.AutoSize = True
        Me.RadioButton887.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton887.Name = "RadioButton887"
        Me.RadioButton887.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton887.TabIndex = 1
        Me.RadioButton887.TabStop = True
        Me.RadioButton887.Tag = "詳細_訪問リハ_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton887.Text = "2.該当"
        Me.RadioButton887.UseVisualStyleBackColor = True
        '
        'RadioButton901
        '
        Me.RadioButton901.AutoSize = True
        Me.RadioButton901.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton901.Name = "RadioButton901"
        Me.RadioButton901.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton901.TabIndex = 0
        Me.RadioButton901.TabStop = True
        Me.RadioButton901.Tag = "詳細_訪問リハ_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton901.Text = "1.非該当"
        Me.RadioButton901.UseVisualStyleBackColor = True
        '
        'Label606
        '
        Me.Label606.AutoSize = True
        Me.Label606.Location = New System.Drawing.Point(15, 60)
        Me.Label606.Name = "Label606"
        Me.Label606.Size = New System.Drawing.Size(121, 12)
        Me.Label606.TabIndex = 51
        Me.Label606.Text = "中山間地域加算(規模)"
        '
        'Panel351
        '
        Me.Panel351.Controls.Add(Me.RadioButton902)
        Me.Panel351.Controls.Add(Me.RadioButton903)
        Me.Panel351.Location = New System.Drawing.Point(179, 35)
        Me.Panel351.Name = "Panel351"
        Me.Panel351.Size = New System.Drawing.Size(297, 20)
        Me.Panel351.TabIndex = 1
        '
        'RadioButton902
        '
        Me.RadioButton902.AutoSize = True
        Me.RadioButton902.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton902.Name = "RadioButton902"
        Me.RadioButton902.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton902.TabIndex = 1
        Me.RadioButton902.TabStop = True
        Me.RadioButton902.Tag = "詳細_訪問リハ_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton902.Text = "2.該当"
        Me.RadioButton902.UseVisualStyleBackColor = True
        '
        'RadioButton903
        '
        Me.RadioButton903.AutoSize = True
        Me.RadioButton903.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton903.Name = "RadioButton903"
        Me.RadioButton903.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton903.TabIndex = 0
        Me.RadioButton903.TabStop = True
        Me.RadioButton903.Tag = "詳細_訪問リハ_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton903.Text = "1.非該当"
        Me.RadioButton903.UseVisualStyleBackColor = True
        '
        'Label607
        '
        Me.Label607.AutoSize = True
        Me.Label607.Location = New System.Drawing.Point(15, 40)
        Me.Label607.Name = "Label607"
        Me.Label607.Size = New System.Drawing.Size(121, 12)
        Me.Label607.TabIndex = 49
        Me.Label607.Text = "中山間地域加算(地域)"
        '
        'Panel352
        '
        Me.Panel352.Controls.Add(Me.RadioButton904)
        Me.Panel352.Controls.Add(Me.RadioButton905)
        Me.Panel352.Location = New System.Drawing.Point(179, 15)
        Me.Panel352.Name = "Panel352"
        Me.Panel352.Size = New System.Drawing.Size(297, 20)
        Me.Panel352.TabIndex = 0
        '
        'RadioButton904
        '
        Me.RadioButton904.AutoSize = True
        Me.RadioButton904.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton904.Name = "RadioButton904"
        Me.RadioButton904.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton904.TabIndex = 1
        Me.RadioButton904.TabStop = True
        Me.RadioButton904.Tag = "詳細_訪問リハ_特別地域,varchar,10,2.あり"
        Me.RadioButton904.Text = "2.あり"
        Me.RadioButton904.UseVisualStyleBackColor = True
        '
        'RadioButton905
        '
        Me.RadioButton905.AutoSize = True
        Me.RadioButton905.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton905.Name = "RadioButton905"
        Me.RadioButton905.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton905.TabIndex = 0
        Me.RadioButton905.TabStop = True
        Me.RadioButton905.Tag = "詳細_訪問リハ_特別地域,varchar,10,1.なし"
        Me.RadioButton905.Text = "1.なし"
        Me.RadioButton905.UseVisualStyleBackColor = True
        '
        'Label608
        '
        Me.Label608.AutoSize = True
        Me.Label608.Location = New System.Drawing.Point(15, 20)
        Me.Label608.Name = "Label608"
        Me.Label608.Size = New System.Drawing.Size(77, 12)
        Me.Label608.TabIndex = 47
        Me.Label608.Text = "特別地域加算"
        '
        'Panel254
        '
        Me.Panel254.Controls.Add(Me.RadioButton653)
        Me.Panel254.Controls.Add(Me.RadioButton654)
        Me.Panel254.Location = New System.Drawing.Point(179, 135)
        Me.Panel254.Name = "Panel254"
        Me.Panel254.Size = New System.Drawing.Size(297, 20)
        Me.Panel254.TabIndex = 6
        '
        'RadioButton653
        '
        Me.RadioButton653.AutoSize = True
        Me.RadioButton653.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton653.Name = "RadioButton653"
        Me.RadioButton653.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton653.TabIndex = 1
        Me.RadioButton653.TabStop = True
        Me.RadioButton653.Tag = "詳細_訪問リハ_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton653.Text = "2.あり"
        Me.RadioButton653.UseVisualStyleBackColor = True
        '
        'RadioButton654
        '
        Me.RadioButton654.AutoSize = True
        Me.RadioButton654.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton654.Name = "RadioButton654"
        Me.RadioButton654.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton654.TabIndex = 0
        Me.RadioButton654.TabStop = True
        Me.RadioButton654.Tag = "詳細_訪問リハ_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton654.Text = "1.なし"
        Me.RadioButton654.UseVisualStyleBackColor = True
        '
        'Label403
        '
        Me.Label403.AutoSize = True
        Me.Label403.Location = New System.Drawing.Point(15, 140)
        Me.Label403.Name = "Label403"
        Me.Label403.Size = New System.Drawing.Size(138, 12)
        Me.Label403.TabIndex = 45
        Me.Label403.Text = "サービス提供体制強化加算"
        '
        'Panel253
        '
        Me.Panel253.Controls.Add(Me.RadioButton651)
        Me.Panel253.Controls.Add(Me.RadioButton652)
        Me.Panel253.Location = New System.Drawing.Point(179, 115)
        Me.Panel253.Name = "Panel253"
        Me.Panel253.Size = New System.Drawing.Size(297, 20)
        Me.Panel253.TabIndex = 5
        '
        'RadioButton651
        '
        Me.RadioButton651.AutoSize = True
        Me.RadioButton651.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton651.Name = "RadioButton651"
        Me.RadioButton651.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton651.TabIndex = 1
        Me.RadioButton651.TabStop = True
        Me.RadioButton651.Tag = "詳細_訪問リハ_社会参加支援加算,varchar,10,2.あり"
        Me.RadioButton651.Text = "2.あり"
        Me.RadioButton651.UseVisualStyleBackColor = True
        '
        'RadioButton652
        '
        Me.RadioButton652.AutoSize = True
        Me.RadioButton652.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton652.Name = "RadioButton652"
        Me.RadioButton652.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton652.TabIndex = 0
        Me.RadioButton652.TabStop = True
        Me.RadioButton652.Tag = "詳細_訪問リハ_社会参加支援加算,varchar,10,1.なし"
        Me.RadioButton652.Text = "1.なし"
        Me.RadioButton652.UseVisualStyleBackColor = True
        '
        'Label402
        '
        Me.Label402.AutoSize = True
        Me.Label402.Location = New System.Drawing.Point(15, 120)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(101, 12)
        Me.Label402.TabIndex = 43
        Me.Label402.Text = "社会参加支援加算"
        '
        'Panel252
        '
        Me.Panel252.Controls.Add(Me.RadioButton886)
        Me.Panel252.Controls.Add(Me.RadioButton885)
        Me.Panel252.Controls.Add(Me.RadioButton120)
        Me.Panel252.Controls.Add(Me.RadioButton649)
        Me.Panel252.Controls.Add(Me.RadioButton650)
        Me.Panel252.Location = New System.Drawing.Point(179, 95)
        Me.Panel252.Name = "Panel252"
        Me.Panel252.Size = New System.Drawing.Size(430, 20)
        Me.Panel252.TabIndex = 4
        '
        'RadioButton886
        '
        Me.RadioButton886.AutoSize = True
        Me.RadioButton886.Location = New System.Drawing.Point(361, 2)
        Me.RadioButton886.Name = "RadioButton886"
        Me.RadioButton886.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton886.TabIndex = 4
        Me.RadioButton886.TabStop = True
        Me.RadioButton886.Tag = "詳細_訪問リハ_リハビリマネジメント加算,varchar,10,5.加算Ⅳ"
        Me.RadioButton886.Text = "5.加算Ⅳ"
        Me.RadioButton886.UseVisualStyleBackColor = True
        '
        'RadioButton885
        '
        Me.RadioButton885.AutoSize = True
        Me.RadioButton885.Location = New System.Drawing.Point(272, 2)
        Me.RadioButton885.Name = "RadioButton885"
        Me.RadioButton885.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton885.TabIndex = 3
        Me.RadioButton885.TabStop = True
        Me.RadioButton885.Tag = "詳細_訪問リハ_リハビリマネジメント加算,varchar,10,4.加算Ⅲ"
        Me.RadioButton885.Text = "4.加算Ⅲ"
        Me.RadioButton885.UseVisualStyleBackColor = True
        '
        'RadioButton120
        '
        Me.RadioButton120.AutoSize = True
        Me.RadioButton120.Location = New System.Drawing.Point(182, 2)
        Me.RadioButton120.Name = "RadioButton120"
        Me.RadioButton120.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton120.TabIndex = 2
        Me.RadioButton120.TabStop = True
        Me.RadioButton120.Tag = "詳細_訪問リハ_リハビリマネジメント加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton120.Text = "3.加算Ⅱ"
        Me.RadioButton120.UseVisualStyleBackColor = True
        '
        'RadioButton649
        '
        Me.RadioButton649.AutoSize = True
        Me.RadioButton649.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton649.Name = "RadioButton649"
        Me.RadioButton649.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton649.TabIndex = 1
        Me.RadioButton649.TabStop = True
        Me.RadioButton649.Tag = "詳細_訪問リハ_リハビリマネジメント加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton649.Text = "2.加算Ⅰ"
        Me.RadioButton649.UseVisualStyleBackColor = True
        '
        'RadioButton650
        '
        Me.RadioButton650.AutoSize = True
        Me.RadioButton650.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton650.Name = "RadioButton650"
        Me.RadioButton650.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton650.TabIndex = 0
        Me.RadioButton650.TabStop = True
        Me.RadioButton650.Tag = "詳細_訪問リハ_リハビリマネジメント加算,varchar,10,1.なし"
        Me.RadioButton650.Text = "1.なし"
        Me.RadioButton650.UseVisualStyleBackColor = True
        '
        'Label401
        '
        Me.Label401.AutoSize = True
        Me.Label401.Location = New System.Drawing.Point(15, 100)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(159, 12)
        Me.Label401.TabIndex = 41
        Me.Label401.Text = "リハビリテーションマネジメント加算"
        '
        'Panel145
        '
        Me.Panel145.Controls.Add(Me.RadioButton154)
        Me.Panel145.Controls.Add(Me.RadioButton155)
        Me.Panel145.Location = New System.Drawing.Point(179, 75)
        Me.Panel145.Name = "Panel145"
        Me.Panel145.Size = New System.Drawing.Size(297, 20)
        Me.Panel145.TabIndex = 3
        '
        'RadioButton154
        '
        Me.RadioButton154.AutoSize = True
        Me.RadioButton154.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton154.Name = "RadioButton154"
        Me.RadioButton154.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton154.TabIndex = 1
        Me.RadioButton154.TabStop = True
        Me.RadioButton154.Tag = "詳細_訪問リハ_短期集中個別リハビリ実施加算,varchar,10,2.あり"
        Me.RadioButton154.Text = "2.あり"
        Me.RadioButton154.UseVisualStyleBackColor = True
        '
        'RadioButton155
        '
        Me.RadioButton155.AutoSize = True
        Me.RadioButton155.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton155.Name = "RadioButton155"
        Me.RadioButton155.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton155.TabIndex = 0
        Me.RadioButton155.TabStop = True
        Me.RadioButton155.Tag = "詳細_訪問リハ_短期集中個別リハビリ実施加算,varchar,10,1.なし"
        Me.RadioButton155.Text = "1.なし"
        Me.RadioButton155.UseVisualStyleBackColor = True
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(15, 80)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(164, 12)
        Me.Label241.TabIndex = 21
        Me.Label241.Text = "短期集中ﾘﾊﾋﾞﾘﾃｰｼｮﾝ実施加算"
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.RadioButton884)
        Me.GroupBox39.Controls.Add(Me.RadioButton224)
        Me.GroupBox39.Controls.Add(Me.RadioButton225)
        Me.GroupBox39.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(175, 93)
        Me.GroupBox39.TabIndex = 23
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "施設等の区分"
        '
        'RadioButton884
        '
        Me.RadioButton884.AutoSize = True
        Me.RadioButton884.Location = New System.Drawing.Point(16, 60)
        Me.RadioButton884.Name = "RadioButton884"
        Me.RadioButton884.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton884.TabIndex = 2
        Me.RadioButton884.TabStop = True
        Me.RadioButton884.Tag = "詳細_H15_訪問リハ_施設区分,varchar,50,3.介護医療院"
        Me.RadioButton884.Text = "3.介護医療院"
        Me.RadioButton884.UseVisualStyleBackColor = True
        '
        'RadioButton224
        '
        Me.RadioButton224.AutoSize = True
        Me.RadioButton224.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton224.Name = "RadioButton224"
        Me.RadioButton224.Size = New System.Drawing.Size(127, 16)
        Me.RadioButton224.TabIndex = 1
        Me.RadioButton224.TabStop = True
        Me.RadioButton224.Tag = "詳細_H15_訪問リハ_施設区分,varchar,50,2.介護老人保健施設"
        Me.RadioButton224.Text = "2.介護老人保健施設"
        Me.RadioButton224.UseVisualStyleBackColor = True
        '
        'RadioButton225
        '
        Me.RadioButton225.AutoSize = True
        Me.RadioButton225.Location = New System.Drawing.Point(16, 20)
        Me.RadioButton225.Name = "RadioButton225"
        Me.RadioButton225.Size = New System.Drawing.Size(113, 16)
        Me.RadioButton225.TabIndex = 0
        Me.RadioButton225.TabStop = True
        Me.RadioButton225.Tag = "詳細_H15_訪問リハ_施設区分,varchar,50,1.病院又は診療所"
        Me.RadioButton225.Text = "1.病院又は診療所"
        Me.RadioButton225.UseVisualStyleBackColor = True
        '
        'grp38_短期痴呆共同
        '
        Me.grp38_短期痴呆共同.Controls.Add(Me.GroupBox56)
        Me.grp38_短期痴呆共同.Controls.Add(Me.GroupBox5)
        Me.grp38_短期痴呆共同.Controls.Add(Me.GroupBox6)
        Me.grp38_短期痴呆共同.Location = New System.Drawing.Point(3, 10241)
        Me.grp38_短期痴呆共同.Name = "grp38_短期痴呆共同"
        Me.grp38_短期痴呆共同.Size = New System.Drawing.Size(915, 232)
        Me.grp38_短期痴呆共同.TabIndex = 123
        Me.grp38_短期痴呆共同.TabStop = False
        Me.grp38_短期痴呆共同.Text = "38.認知症対応型共同生活介護（短期利用型）"
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.RadioButton508)
        Me.GroupBox56.Controls.Add(Me.RadioButton509)
        Me.GroupBox56.Location = New System.Drawing.Point(5, 20)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(110, 61)
        Me.GroupBox56.TabIndex = 41
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "施設等の区分"
        '
        'RadioButton508
        '
        Me.RadioButton508.AutoSize = True
        Me.RadioButton508.Location = New System.Drawing.Point(15, 17)
        Me.RadioButton508.Name = "RadioButton508"
        Me.RadioButton508.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton508.TabIndex = 4
        Me.RadioButton508.TabStop = True
        Me.RadioButton508.Tag = "詳細_短期痴呆共同_施設区分,varchar,50,1.Ⅰ型"
        Me.RadioButton508.Text = "1.Ⅰ型"
        Me.RadioButton508.UseVisualStyleBackColor = True
        '
        'RadioButton509
        '
        Me.RadioButton509.AutoSize = True
        Me.RadioButton509.Location = New System.Drawing.Point(15, 37)
        Me.RadioButton509.Name = "RadioButton509"
        Me.RadioButton509.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton509.TabIndex = 0
        Me.RadioButton509.TabStop = True
        Me.RadioButton509.Tag = "詳細_短期痴呆共同_施設区分,varchar,50,2.Ⅱ型"
        Me.RadioButton509.Text = "2.Ⅱ型"
        Me.RadioButton509.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label178)
        Me.GroupBox5.Controls.Add(Me.Label179)
        Me.GroupBox5.Controls.Add(Me.TextBox21)
        Me.GroupBox5.Controls.Add(Me.Label180)
        Me.GroupBox5.Controls.Add(Me.ComboBox14)
        Me.GroupBox5.Controls.Add(Me.Label181)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 103)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(253, 85)
        Me.GroupBox5.TabIndex = 24
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "割引率・適用条件"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(20, 55)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(50, 12)
        Me.Label178.TabIndex = 17
        Me.Label178.Text = "（コメント）"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(111, 20)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(11, 12)
        Me.Label179.TabIndex = 16
        Me.Label179.Text = "%"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(75, 15)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(33, 19)
        Me.TextBox21.TabIndex = 15
        Me.TextBox21.Tag = "種類38_割引_短期痴呆共同,varchar,10"
        Me.TextBox21.Text = "12.34"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(16, 20)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(41, 12)
        Me.Label180.TabIndex = 13
        Me.Label180.Text = "割引率"
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox14.TabIndex = 12
        Me.ComboBox14.Tag = "種類38_コメント_短期痴呆共同,varchar,100"
        Me.ComboBox14.Text = "1.なし"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(16, 40)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(53, 12)
        Me.Label181.TabIndex = 11
        Me.Label181.Text = "適用条件"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel440)
        Me.GroupBox6.Controls.Add(Me.Label695)
        Me.GroupBox6.Controls.Add(Me.Panel211)
        Me.GroupBox6.Controls.Add(Me.Label341)
        Me.GroupBox6.Controls.Add(Me.Panel178)
        Me.GroupBox6.Controls.Add(Me.Label273)
        Me.GroupBox6.Controls.Add(Me.Panel176)
        Me.GroupBox6.Controls.Add(Me.Label271)
        Me.GroupBox6.Controls.Add(Me.Panel175)
        Me.GroupBox6.Controls.Add(Me.Label270)
        Me.GroupBox6.Controls.Add(Me.Panel108)
        Me.GroupBox6.Controls.Add(Me.Label182)
        Me.GroupBox6.Controls.Add(Me.Panel109)
        Me.GroupBox6.Controls.Add(Me.Panel110)
        Me.GroupBox6.Controls.Add(Me.Label183)
        Me.GroupBox6.Controls.Add(Me.Label184)
        Me.GroupBox6.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(634, 208)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "その他該当する体制等"
        '
        'Panel440
        '
        Me.Panel440.Controls.Add(Me.RadioButton1109)
        Me.Panel440.Controls.Add(Me.RadioButton1110)
        Me.Panel440.Controls.Add(Me.RadioButton1111)
        Me.Panel440.Location = New System.Drawing.Point(179, 160)
        Me.Panel440.Name = "Panel440"
        Me.Panel440.Size = New System.Drawing.Size(297, 20)
        Me.Panel440.TabIndex = 186
        '
        'RadioButton1109
        '
        Me.RadioButton1109.AutoSize = True
        Me.RadioButton1109.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1109.Name = "RadioButton1109"
        Me.RadioButton1109.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1109.TabIndex = 10
        Me.RadioButton1109.TabStop = True
        Me.RadioButton1109.Tag = "詳細_短期痴呆共同_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1109.Text = "2.加算Ⅰ"
        Me.RadioButton1109.UseVisualStyleBackColor = True
        '
        'RadioButton1110
        '
        Me.RadioButton1110.AutoSize = True
        Me.RadioButton1110.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1110.Name = "RadioButton1110"
        Me.RadioButton1110.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1110.TabIndex = 11
        Me.RadioButton1110.TabStop = True
        Me.RadioButton1110.Tag = "詳細_短期痴呆共同_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1110.Text = "3.加算Ⅱ"
        Me.RadioButton1110.UseVisualStyleBackColor = True
        '
        'RadioButton1111
        '
        Me.RadioButton1111.AutoSize = True
        Me.RadioButton1111.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1111.Name = "RadioButton1111"
        Me.RadioButton1111.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1111.TabIndex = 5
        Me.RadioButton1111.TabStop = True
        Me.RadioButton1111.Tag = "詳細_短期痴呆共同_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1111.Text = "1.なし"
        Me.RadioButton1111.UseVisualStyleBackColor = True
        '
        'Label695
        '
        Me.Label695.AutoSize = True
        Me.Label695.Location = New System.Drawing.Point(15, 160)
        Me.Label695.Name = "Label695"
        Me.Label695.Size = New System.Drawing.Size(161, 24)
        Me.Label695.TabIndex = 185
        Me.Label695.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel211
        '
        Me.Panel211.Controls.Add(Me.RadioButton862)
        Me.Panel211.Controls.Add(Me.RadioButton774)
        Me.Panel211.Controls.Add(Me.RadioButton502)
        Me.Panel211.Controls.Add(Me.RadioButton503)
        Me.Panel211.Controls.Add(Me.RadioButton504)
        Me.Panel211.Controls.Add(Me.RadioButton505)
        Me.Panel211.Location = New System.Drawing.Point(179, 135)
        Me.Panel211.Name = "Panel211"
        Me.Panel211.Size = New System.Drawing.Size(451, 20)
        Me.Panel211.TabIndex = 95
        '
        'RadioButton862
        '
        Me.RadioButton862.AutoSize = True
        Me.RadioButton862.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton862.Name = "RadioButton862"
        Me.RadioButton862.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton862.TabIndex = 10
        Me.RadioButton862.TabStop = True
        Me.RadioButton862.Tag = "詳細_短期痴呆共同_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton862.Text = "6.加算Ⅰ"
        Me.RadioButton862.UseVisualStyleBackColor = True
        '
        'RadioButton774
        '
        Me.RadioButton774.AutoSize = True
        Me.RadioButton774.Location = New System.Drawing.Point(130, 3)
        Me.RadioButton774.Name = "RadioButton774"
        Me.RadioButton774.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton774.TabIndex = 9
        Me.RadioButton774.TabStop = True
        Me.RadioButton774.Tag = "詳細_短期痴呆共同_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton774.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton774.UseVisualStyleBackColor = True
        '
        'RadioButton502
        '
        Me.RadioButton502.AutoSize = True
        Me.RadioButton502.Location = New System.Drawing.Point(358, 3)
        Me.RadioButton502.Name = "RadioButton502"
        Me.RadioButton502.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton502.TabIndex = 8
        Me.RadioButton502.TabStop = True
        Me.RadioButton502.Tag = "詳細_短期痴呆共同_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton502.Text = "4.加算Ⅴ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton502.UseVisualStyleBackColor = True
        '
        'RadioButton503
        '
        Me.RadioButton503.AutoSize = True
        Me.RadioButton503.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton503.Name = "RadioButton503"
        Me.RadioButton503.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton503.TabIndex = 7
        Me.RadioButton503.TabStop = True
        Me.RadioButton503.Tag = "詳細_短期痴呆共同_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton503.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton503.UseVisualStyleBackColor = True
        '
        'RadioButton504
        '
        Me.RadioButton504.AutoSize = True
        Me.RadioButton504.Location = New System.Drawing.Point(206, 3)
        Me.RadioButton504.Name = "RadioButton504"
        Me.RadioButton504.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton504.TabIndex = 6
        Me.RadioButton504.TabStop = True
        Me.RadioButton504.Tag = "詳細_短期痴呆共同_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton504.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton504.UseVisualStyleBackColor = True
        '
        'RadioButton505
        '
        Me.RadioButton505.AutoSize = True
        Me.RadioButton505.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton505.Name = "RadioButton505"
        Me.RadioButton505.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton505.TabIndex = 5
        Me.RadioButton505.TabStop = True
        Me.RadioButton505.Tag = "詳細_短期痴呆共同_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton505.Text = "1.なし"
        Me.RadioButton505.UseVisualStyleBackColor = True
        '
        'Label341
        '
        Me.Label341.AutoSize = True
        Me.Label341.Location = New System.Drawing.Point(15, 140)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(125, 12)
        Me.Label341.TabIndex = 94
        Me.Label341.Text = "介護職員処遇改善加算"
        '
        'Panel178
        '
        Me.Panel178.Controls.Add(Me.RadioButton773)
        Me.Panel178.Controls.Add(Me.RadioButton410)
        Me.Panel178.Controls.Add(Me.RadioButton411)
        Me.Panel178.Controls.Add(Me.RadioButton412)
        Me.Panel178.Controls.Add(Me.RadioButton413)
        Me.Panel178.Location = New System.Drawing.Point(179, 115)
        Me.Panel178.Name = "Panel178"
        Me.Panel178.Size = New System.Drawing.Size(451, 20)
        Me.Panel178.TabIndex = 93
    End Sub

End Class
