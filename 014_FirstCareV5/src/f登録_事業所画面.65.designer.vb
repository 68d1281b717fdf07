Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart30()
        '
        'RadioButton240
        '
        Me.RadioButton240.Tag = "詳細_通所介護_栄養マネジメント体制,varchar,50,2.あり"
        Me.RadioButton240.Text = "2.あり"
        Me.RadioButton240.UseVisualStyleBackColor = True
        '
        'RadioButton245
        '
        Me.RadioButton245.AutoSize = True
        Me.RadioButton245.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton245.Name = "RadioButton245"
        Me.RadioButton245.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton245.TabIndex = 0
        Me.RadioButton245.TabStop = True
        Me.RadioButton245.Tag = "詳細_通所介護_栄養マネジメント体制,varchar,50,1.なし"
        Me.RadioButton245.Text = "1.なし"
        Me.RadioButton245.UseVisualStyleBackColor = True
        '
        'Panel71
        '
        Me.Panel71.Controls.Add(Me.RadioButton246)
        Me.Panel71.Controls.Add(Me.RadioButton247)
        Me.Panel71.Location = New System.Drawing.Point(180, 355)
        Me.Panel71.Name = "Panel71"
        Me.Panel71.Size = New System.Drawing.Size(271, 20)
        Me.Panel71.TabIndex = 5
        '
        'RadioButton246
        '
        Me.RadioButton246.AutoSize = True
        Me.RadioButton246.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton246.Name = "RadioButton246"
        Me.RadioButton246.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton246.TabIndex = 1
        Me.RadioButton246.TabStop = True
        Me.RadioButton246.Tag = "詳細_通所介護_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton246.Text = "2.あり"
        Me.RadioButton246.UseVisualStyleBackColor = True
        '
        'RadioButton247
        '
        Me.RadioButton247.AutoSize = True
        Me.RadioButton247.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton247.Name = "RadioButton247"
        Me.RadioButton247.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton247.TabIndex = 0
        Me.RadioButton247.TabStop = True
        Me.RadioButton247.Tag = "詳細_通所介護_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton247.Text = "1.なし"
        Me.RadioButton247.UseVisualStyleBackColor = True
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.RadioButton248)
        Me.Panel72.Controls.Add(Me.RadioButton249)
        Me.Panel72.Location = New System.Drawing.Point(180, 195)
        Me.Panel72.Name = "Panel72"
        Me.Panel72.Size = New System.Drawing.Size(271, 20)
        Me.Panel72.TabIndex = 4
        '
        'RadioButton248
        '
        Me.RadioButton248.AutoSize = True
        Me.RadioButton248.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton248.Name = "RadioButton248"
        Me.RadioButton248.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton248.TabIndex = 1
        Me.RadioButton248.TabStop = True
        Me.RadioButton248.Tag = "詳細_通所介護_入浴介助,varchar,50,2.あり"
        Me.RadioButton248.Text = "2.あり"
        Me.RadioButton248.UseVisualStyleBackColor = True
        '
        'RadioButton249
        '
        Me.RadioButton249.AutoSize = True
        Me.RadioButton249.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton249.Name = "RadioButton249"
        Me.RadioButton249.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton249.TabIndex = 0
        Me.RadioButton249.TabStop = True
        Me.RadioButton249.Tag = "詳細_通所介護_入浴介助,varchar,50,1.なし"
        Me.RadioButton249.Text = "1.なし"
        Me.RadioButton249.UseVisualStyleBackColor = True
        '
        'Panel73
        '
        Me.Panel73.Controls.Add(Me.RadioButton250)
        Me.Panel73.Controls.Add(Me.RadioButton251)
        Me.Panel73.Location = New System.Drawing.Point(180, 35)
        Me.Panel73.Name = "Panel73"
        Me.Panel73.Size = New System.Drawing.Size(271, 20)
        Me.Panel73.TabIndex = 1
        '
        'RadioButton250
        '
        Me.RadioButton250.AutoSize = True
        Me.RadioButton250.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton250.Name = "RadioButton250"
        Me.RadioButton250.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton250.TabIndex = 1
        Me.RadioButton250.TabStop = True
        Me.RadioButton250.Tag = "詳細_H15_通所介護_時間延長,varchar,50,2.対応可"
        Me.RadioButton250.Text = "2.対応可"
        Me.RadioButton250.UseVisualStyleBackColor = True
        '
        'RadioButton251
        '
        Me.RadioButton251.AutoSize = True
        Me.RadioButton251.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton251.Name = "RadioButton251"
        Me.RadioButton251.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton251.TabIndex = 0
        Me.RadioButton251.TabStop = True
        Me.RadioButton251.Tag = "詳細_H15_通所介護_時間延長,varchar,50,1.対応不可"
        Me.RadioButton251.Text = "1.対応不可"
        Me.RadioButton251.UseVisualStyleBackColor = True
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(14, 400)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(101, 12)
        Me.Label162.TabIndex = 7
        Me.Label162.Text = "口腔機能向上体制"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(14, 380)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(77, 12)
        Me.Label163.TabIndex = 6
        Me.Label163.Text = "栄養改善体制"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(14, 360)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(161, 12)
        Me.Label164.TabIndex = 5
        Me.Label164.Text = "若年性認知症利用者受入加算"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(14, 200)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(77, 12)
        Me.Label165.TabIndex = 4
        Me.Label165.Text = "入浴介助体制"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(14, 40)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(114, 12)
        Me.Label166.TabIndex = 3
        Me.Label166.Text = "時間延長サービス体制"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(268, 559)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox6.TabIndex = 13
        Me.CheckBox6.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Panel75
        '
        Me.Panel75.Controls.Add(Me.radio通所介護_機能訓練体制_ⅠとⅡ)
        Me.Panel75.Controls.Add(Me.radio通所介護_機能訓練体制_Ⅱ)
        Me.Panel75.Controls.Add(Me.radio通所介護_機能訓練体制_Ⅰ)
        Me.Panel75.Controls.Add(Me.radio通所介護_機能訓練体制_なし)
        Me.Panel75.Location = New System.Drawing.Point(121, 443)
        Me.Panel75.Name = "Panel75"
        Me.Panel75.Size = New System.Drawing.Size(288, 20)
        Me.Panel75.TabIndex = 3
        Me.Panel75.Visible = False
        '
        'radio通所介護_機能訓練体制_ⅠとⅡ
        '
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.AutoSize = True
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.Location = New System.Drawing.Point(202, 2)
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.Name = "radio通所介護_機能訓練体制_ⅠとⅡ"
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.Size = New System.Drawing.Size(87, 16)
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.TabIndex = 3
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.TabStop = True
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.Tag = "詳細_通所介護_機能訓練体制,varchar,50,5.加算ⅠとⅡ"
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.Text = "5.加算ⅠとⅡ"
        Me.radio通所介護_機能訓練体制_ⅠとⅡ.UseVisualStyleBackColor = True
        '
        'radio通所介護_機能訓練体制_Ⅱ
        '
        Me.radio通所介護_機能訓練体制_Ⅱ.AutoSize = True
        Me.radio通所介護_機能訓練体制_Ⅱ.Location = New System.Drawing.Point(131, 2)
        Me.radio通所介護_機能訓練体制_Ⅱ.Name = "radio通所介護_機能訓練体制_Ⅱ"
        Me.radio通所介護_機能訓練体制_Ⅱ.Size = New System.Drawing.Size(67, 16)
        Me.radio通所介護_機能訓練体制_Ⅱ.TabIndex = 2
        Me.radio通所介護_機能訓練体制_Ⅱ.TabStop = True
        Me.radio通所介護_機能訓練体制_Ⅱ.Tag = "詳細_通所介護_機能訓練体制,varchar,50,4.加算Ⅱ"
        Me.radio通所介護_機能訓練体制_Ⅱ.Text = "4.加算Ⅱ"
        Me.radio通所介護_機能訓練体制_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio通所介護_機能訓練体制_Ⅰ
        '
        Me.radio通所介護_機能訓練体制_Ⅰ.AutoSize = True
        Me.radio通所介護_機能訓練体制_Ⅰ.Location = New System.Drawing.Point(60, 2)
        Me.radio通所介護_機能訓練体制_Ⅰ.Name = "radio通所介護_機能訓練体制_Ⅰ"
        Me.radio通所介護_機能訓練体制_Ⅰ.Size = New System.Drawing.Size(67, 16)
        Me.radio通所介護_機能訓練体制_Ⅰ.TabIndex = 1
        Me.radio通所介護_機能訓練体制_Ⅰ.TabStop = True
        Me.radio通所介護_機能訓練体制_Ⅰ.Tag = "詳細_通所介護_機能訓練体制,varchar,50,3.加算Ⅰ"
        Me.radio通所介護_機能訓練体制_Ⅰ.Text = "3.加算Ⅰ"
        Me.radio通所介護_機能訓練体制_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio通所介護_機能訓練体制_なし
        '
        Me.radio通所介護_機能訓練体制_なし.AutoSize = True
        Me.radio通所介護_機能訓練体制_なし.Location = New System.Drawing.Point(3, 2)
        Me.radio通所介護_機能訓練体制_なし.Name = "radio通所介護_機能訓練体制_なし"
        Me.radio通所介護_機能訓練体制_なし.Size = New System.Drawing.Size(50, 16)
        Me.radio通所介護_機能訓練体制_なし.TabIndex = 0
        Me.radio通所介護_機能訓練体制_なし.TabStop = True
        Me.radio通所介護_機能訓練体制_なし.Tag = "詳細_通所介護_機能訓練体制,varchar,50,1.なし"
        Me.radio通所介護_機能訓練体制_なし.Text = "1.なし"
        Me.radio通所介護_機能訓練体制_なし.UseVisualStyleBackColor = True
        '
        'Label407
        '
        Me.Label407.AutoSize = True
        Me.Label407.Location = New System.Drawing.Point(13, 466)
        Me.Label407.Name = "Label407"
        Me.Label407.Size = New System.Drawing.Size(125, 12)
        Me.Label407.TabIndex = 64
        Me.Label407.Text = "個別送迎体制強化加算"
        Me.Label407.Visible = False
        '
        'Label408
        '
        Me.Label408.AutoSize = True
        Me.Label408.Location = New System.Drawing.Point(13, 486)
        Me.Label408.Name = "Label408"
        Me.Label408.Size = New System.Drawing.Size(125, 12)
        Me.Label408.TabIndex = 66
        Me.Label408.Text = "入浴介助体制強化加算"
        Me.Label408.Visible = False
        '
        'Panel258
        '
        Me.Panel258.Controls.Add(Me.RadioButton661)
        Me.Panel258.Controls.Add(Me.RadioButton662)
        Me.Panel258.Location = New System.Drawing.Point(142, 463)
        Me.Panel258.Name = "Panel258"
        Me.Panel258.Size = New System.Drawing.Size(271, 20)
        Me.Panel258.TabIndex = 65
        Me.Panel258.Visible = False
        '
        'RadioButton661
        '
        Me.RadioButton661.AutoSize = True
        Me.RadioButton661.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton661.Name = "RadioButton661"
        Me.RadioButton661.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton661.TabIndex = 1
        Me.RadioButton661.TabStop = True
        Me.RadioButton661.Tag = "詳細_通所介護_個別送迎体制強化加算,varchar,50,2.あり"
        Me.RadioButton661.Text = "2.あり"
        Me.RadioButton661.UseVisualStyleBackColor = True
        '
        'RadioButton662
        '
        Me.RadioButton662.AutoSize = True
        Me.RadioButton662.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton662.Name = "RadioButton662"
        Me.RadioButton662.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton662.TabIndex = 0
        Me.RadioButton662.TabStop = True
        Me.RadioButton662.Tag = "詳細_通所介護_個別送迎体制強化加算,varchar,50,1.なし"
        Me.RadioButton662.Text = "1.なし"
        Me.RadioButton662.UseVisualStyleBackColor = True
        '
        'Panel259
        '
        Me.Panel259.Controls.Add(Me.RadioButton663)
        Me.Panel259.Controls.Add(Me.RadioButton664)
        Me.Panel259.Location = New System.Drawing.Point(142, 483)
        Me.Panel259.Name = "Panel259"
        Me.Panel259.Size = New System.Drawing.Size(271, 20)
        Me.Panel259.TabIndex = 67
        Me.Panel259.Visible = False
        '
        'RadioButton663
        '
        Me.RadioButton663.AutoSize = True
        Me.RadioButton663.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton663.Name = "RadioButton663"
        Me.RadioButton663.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton663.TabIndex = 1
        Me.RadioButton663.TabStop = True
        Me.RadioButton663.Tag = "詳細_通所介護_入浴介助体制強化加算,varchar,50,2.あり"
        Me.RadioButton663.Text = "2.あり"
        Me.RadioButton663.UseVisualStyleBackColor = True
        '
        'RadioButton664
        '
        Me.RadioButton664.AutoSize = True
        Me.RadioButton664.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton664.Name = "RadioButton664"
        Me.RadioButton664.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton664.TabIndex = 0
        Me.RadioButton664.TabStop = True
        Me.RadioButton664.Tag = "詳細_通所介護_入浴介助体制強化加算,varchar,50,1.なし"
        Me.RadioButton664.Text = "1.なし"
        Me.RadioButton664.UseVisualStyleBackColor = True
        '
        'grpAF_介護予防ケアマネジメント
        '
        Me.grpAF_介護予防ケアマネジメント.Controls.Add(Me.grpケアプラン委託手数料_AF2019年9月まで)
        Me.grpAF_介護予防ケアマネジメント.Controls.Add(Me.grpケアプラン委託手数料_AF)
        Me.grpAF_介護予防ケアマネジメント.Location = New System.Drawing.Point(3, 463)
        Me.grpAF_介護予防ケアマネジメント.Name = "grpAF_介護予防ケアマネジメント"
        Me.grpAF_介護予防ケアマネジメント.Size = New System.Drawing.Size(915, 239)
        Me.grpAF_介護予防ケアマネジメント.TabIndex = 138
        Me.grpAF_介護予防ケアマネジメント.TabStop = False
        Me.grpAF_介護予防ケアマネジメント.Text = "AF.介護予防ケアマネジメント"
        '
        'grpケアプラン委託手数料_AF2019年9月まで
        '
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label694)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label696)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label698)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label700)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label702)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.MyNumeric9)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label704)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.MyNumeric10)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label706)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.MyNumeric11)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.Label708)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Controls.Add(Me.MyNumeric12)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Location = New System.Drawing.Point(224, 126)
        Me.grpケアプラン委託手数料_AF2019年9月まで.Name = "grpケアプラン委託手数料_AF2019年9月まで"
        Me.grpケアプラン委託手数料_AF2019年9月まで.Size = New System.Drawing.Size(546, 103)
        Me.grpケアプラン委託手数料_AF2019年9月まで.TabIndex = 70
        Me.grpケアプラン委託手数料_AF2019年9月まで.TabStop = False
        Me.grpケアプラン委託手数料_AF2019年9月まで.Text = "ケアプラン委託手数料 令和元年9月まで"
        '
        'Label694
        '
        Me.Label694.AutoSize = True
        Me.Label694.Location = New System.Drawing.Point(516, 85)
        Me.Label694.Name = "Label694"
        Me.Label694.Size = New System.Drawing.Size(17, 12)
        Me.Label694.TabIndex = 11
        Me.Label694.Text = "円"
        '
        'Label696
        '
        Me.Label696.AutoSize = True
        Me.Label696.Location = New System.Drawing.Point(516, 63)
        Me.Label696.Name = "Label696"
        Me.Label696.Size = New System.Drawing.Size(17, 12)
        Me.Label696.TabIndex = 10
        Me.Label696.Text = "円"
        '
        'Label698
        '
        Me.Label698.AutoSize = True
        Me.Label698.Location = New System.Drawing.Point(516, 41)
        Me.Label698.Name = "Label698"
        Me.Label698.Size = New System.Drawing.Size(17, 12)
        Me.Label698.TabIndex = 9
        Me.Label698.Text = "円"
        '
        'Label700
        '
        Me.Label700.AutoSize = True
        Me.Label700.Location = New System.Drawing.Point(516, 19)
        Me.Label700.Name = "Label700"
        Me.Label700.Size = New System.Drawing.Size(17, 12)
        Me.Label700.TabIndex = 8
        Me.Label700.Text = "円"
        '
        'Label702
        '
        Me.Label702.AutoSize = True
        Me.Label702.Location = New System.Drawing.Point(17, 82)
        Me.Label702.Name = "Label702"
        Me.Label702.Size = New System.Drawing.Size(449, 12)
        Me.Label702.TabIndex = 7
        Me.Label702.Text = "介護予防ケアマネジメント＋初回加算＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric9
        '
        Me.MyNumeric9._MyToolTip = ""
        Me.MyNumeric9.BackColor = System.Drawing.Color.White
        Me.MyNumeric9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric9.Isピリオドを許可する = False
        Me.MyNumeric9.Isマイナスを許可する = False
        Me.MyNumeric9.Location = New System.Drawing.Point(467, 81)
        Me.MyNumeric9.Name = "MyNumeric9"
        Me.MyNumeric9.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric9.TabIndex = 6
        Me.MyNumeric9.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算,int,5"
        '
        'Label704
        '
        Me.Label704.AutoSize = True
        Me.Label704.Location = New System.Drawing.Point(17, 62)
        Me.Label704.Name = "Label704"
        Me.Label704.Size = New System.Drawing.Size(389, 12)
        Me.Label704.TabIndex = 5
        Me.Label704.Text = "介護予防ケアマネジメント＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric10
        '
        Me.MyNumeric10._MyToolTip = ""
        Me.MyNumeric10.BackColor = System.Drawing.Color.White
        Me.MyNumeric10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric10.Isピリオドを許可する = False
        Me.MyNumeric10.Isマイナスを許可する = False
        Me.MyNumeric10.Location = New System.Drawing.Point(467, 59)
        Me.MyNumeric10.Name = "MyNumeric10"
        Me.MyNumeric10.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric10.TabIndex = 4
        Me.MyNumeric10.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算,int,5"
        '
        'Label706
        '
        Me.Label706.AutoSize = True
        Me.Label706.Location = New System.Drawing.Point(17, 42)
        Me.Label706.Name = "Label706"
        Me.Label706.Size = New System.Drawing.Size(185, 12)
        Me.Label706.TabIndex = 3
        Me.Label706.Text = "介護予防ケアマネジメント＋初回加算"
        '
        'MyNumeric11
        '
        Me.MyNumeric11._MyToolTip = ""
        Me.MyNumeric11.BackColor = System.Drawing.Color.White
        Me.MyNumeric11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric11.Isピリオドを許可する = False
        Me.MyNumeric11.Isマイナスを許可する = False
        Me.MyNumeric11.Location = New System.Drawing.Point(467, 37)
        Me.MyNumeric11.Name = "MyNumeric11"
        Me.MyNumeric11.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric11.TabIndex = 2
        Me.MyNumeric11.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算,int,5"
        '
        'Label708
        '
        Me.Label708.AutoSize = True
        Me.Label708.Location = New System.Drawing.Point(17, 22)
        Me.Label708.Name = "Label708"
        Me.Label708.Size = New System.Drawing.Size(158, 12)
        Me.Label708.TabIndex = 1
        Me.Label708.Text = "介護予防ケアマネジメント費のみ"
        '
        'MyNumeric12
        '
        Me.MyNumeric12._MyToolTip = ""
        Me.MyNumeric12.BackColor = System.Drawing.Color.White
        Me.MyNumeric12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric12.Isピリオドを許可する = False
        Me.MyNumeric12.Isマイナスを許可する = False
        Me.MyNumeric12.Location = New System.Drawing.Point(467, 15)
        Me.MyNumeric12.Name = "MyNumeric12"
        Me.MyNumeric12.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric12.TabIndex = 0
        Me.MyNumeric12.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費のみ,int,5"
        '
        'grpケアプラン委託手数料_AF
        '
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label482)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label483)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label484)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label485)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label486)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.MyNumeric5)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label487)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.MyNumeric6)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label488)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.MyNumeric7)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.Label489)
        Me.grpケアプラン委託手数料_AF.Controls.Add(Me.MyNumeric8)
        Me.grpケアプラン委託手数料_AF.Location = New System.Drawing.Point(224, 17)
        Me.grpケアプラン委託手数料_AF.Name = "grpケアプラン委託手数料_AF"
        Me.grpケアプラン委託手数料_AF.Size = New System.Drawing.Size(546, 103)
        Me.grpケアプラン委託手数料_AF.TabIndex = 69
        Me.grpケアプラン委託手数料_AF.TabStop = False
        Me.grpケアプラン委託手数料_AF.Text = "ケアプラン委託手数料 令和元年10月以降"
        '
        'Label482
        '
        Me.Label482.AutoSize = True
        Me.Label482.Location = New System.Drawing.Point(516, 85)
        Me.Label482.Name = "Label482"
        Me.Label482.Size = New System.Drawing.Size(17, 12)
        Me.Label482.TabIndex = 11
        Me.Label482.Text = "円"
        '
        'Label483
        '
        Me.Label483.AutoSize = True
        Me.Label483.Location = New System.Drawing.Point(516, 63)
        Me.Label483.Name = "Label483"
        Me.Label483.Size = New System.Drawing.Size(17, 12)
        Me.Label483.TabIndex = 10
        Me.Label483.Text = "円"
        '
        'Label484
        '
        Me.Label484.AutoSize = True
        Me.Label484.Location = New System.Drawing.Point(516, 41)
        Me.Label484.Name = "Label484"
        Me.Label484.Size = New System.Drawing.Size(17, 12)
        Me.Label484.TabIndex = 9
        Me.Label484.Text = "円"
        '
        'Label485
        '
        Me.Label485.AutoSize = True
        Me.Label485.Location = New System.Drawing.Point(516, 19)
        Me.Label485.Name = "Label485"
        Me.Label485.Size = New System.Drawing.Size(17, 12)
        Me.Label485.TabIndex = 8
        Me.Label485.Text = "円"
        '
        'Label486
        '
        Me.Label486.AutoSize = True
        Me.Label486.Location = New System.Drawing.Point(17, 82)
        Me.Label486.Name = "Label486"
        Me.Label486.Size = New System.Drawing.Size(449, 12)
        Me.Label486.TabIndex = 7
        Me.Label486.Text = "介護予防ケアマネジメント＋初回加算＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric5
        '
        Me.MyNumeric5._MyToolTip = ""
        Me.MyNumeric5.BackColor = System.Drawing.Color.White
        Me.MyNumeric5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric5.Isピリオドを許可する = False
        Me.MyNumeric5.Isマイナスを許可する = False
        Me.MyNumeric5.Location = New System.Drawing.Point(467, 81)
        Me.MyNumeric5.Name = "MyNumeric5"
        Me.MyNumeric5.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric5.TabIndex = 6
        Me.MyNumeric5.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算_201910,int,5"
        '
        'Label487
        '
        Me.Label487.AutoSize = True
        Me.Label487.Location = New System.Drawing.Point(17, 62)
        Me.Label487.Name = "Label487"
        Me.Label487.Size = New System.Drawing.Size(389, 12)
        Me.Label487.TabIndex = 5
        Me.Label487.Text = "介護予防ケアマネジメント＋介護予防小規模多機能型居宅介護事業連携加算"
        '
        'MyNumeric6
        '
        Me.MyNumeric6._MyToolTip = ""
        Me.MyNumeric6.BackColor = System.Drawing.Color.White
        Me.MyNumeric6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric6.Isピリオドを許可する = False
        Me.MyNumeric6.Isマイナスを許可する = False
        Me.MyNumeric6.Location = New System.Drawing.Point(467, 59)
        Me.MyNumeric6.Name = "MyNumeric6"
        Me.MyNumeric6.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric6.TabIndex = 4
        Me.MyNumeric6.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算_201910,int,5"
        '
        'Label488
        '
        Me.Label488.AutoSize = True
        Me.Label488.Location = New System.Drawing.Point(17, 42)
        Me.Label488.Name = "Label488"
        Me.Label488.Size = New System.Drawing.Size(185, 12)
        Me.Label488.TabIndex = 3
        Me.Label488.Text = "介護予防ケアマネジメント＋初回加算"
        '
        'MyNumeric7
        '
        Me.MyNumeric7._MyToolTip = ""
        Me.MyNumeric7.BackColor = System.Drawing.Color.White
        Me.MyNumeric7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric7.Isピリオドを許可する = False
        Me.MyNumeric7.Isマイナスを許可する = False
        Me.MyNumeric7.Location = New System.Drawing.Point(467, 37)
        Me.MyNumeric7.Name = "MyNumeric7"
        Me.MyNumeric7.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric7.TabIndex = 2
        Me.MyNumeric7.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算_201910,int,5"
        '
        'Label489
        '
        Me.Label489.AutoSize = True
        Me.Label489.Location = New System.Drawing.Point(17, 22)
        Me.Label489.Name = "Label489"
        Me.Label489.Size = New System.Drawing.Size(158, 12)
        Me.Label489.TabIndex = 1
        Me.Label489.Text = "介護予防ケアマネジメント費のみ"
        '
        'MyNumeric8
        '
        Me.MyNumeric8._MyToolTip = ""
        Me.MyNumeric8.BackColor = System.Drawing.Color.White
        Me.MyNumeric8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric8.Isピリオドを許可する = False
        Me.MyNumeric8.Isマイナスを許可する = False
        Me.MyNumeric8.Location = New System.Drawing.Point(467, 15)
        Me.MyNumeric8.Name = "MyNumeric8"
        Me.MyNumeric8.Size = New System.Drawing.Size(45, 19)
        Me.MyNumeric8.TabIndex = 0
        Me.MyNumeric8.Tag = "ケアプラン委託手数料_AF予防ケアマネジメント費のみ_201910,int,5"
        '
        'grpA5_通所型サービスみなし
        '
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.GroupBox108)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.MyTime43)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.Label466)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.MyTime44)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.Label467)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.GroupBox109)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.GroupBox110)
        Me.grpA5_通所型サービスみなし.Controls.Add(Me.CheckBox14)
        Me.grpA5_通所型サービスみなし.Location = New System.Drawing.Point(3, 3904)
        Me.grpA5_通所型サービスみなし.Name = "grpA5_通所型サービスみなし"
        Me.grpA5_通所型サービスみなし.Size = New System.Drawing.Size(915, 319)
        Me.grpA5_通所型サービスみなし.TabIndex = 137
        Me.grpA5_通所型サービスみなし.TabStop = False
        Me.grpA5_通所型サービスみなし.Text = "A5.通所型サービス(みなし)"
        '
        'GroupBox108
        '
        Me.GroupBox108.Controls.Add(Me.Panel218)
        Me.GroupBox108.Location = New System.Drawing.Point(174, 15)
        Me.GroupBox108.Name = "GroupBox108"
        Me.GroupBox108.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox108.TabIndex = 2
        Me.GroupBox108.TabStop = False
        Me.GroupBox108.Text = "提供時間"
        '
        'Panel218
        '
        Me.Panel218.Controls.Add(Me.Label460)
        Me.Panel218.Controls.Add(Me.MyTime37)
        Me.Panel218.Controls.Add(Me.MyTime38)
        Me.Panel218.Controls.Add(Me.Label461)
        Me.Panel218.Controls.Add(Me.Label462)
        Me.Panel218.Controls.Add(Me.MyTime39)
        Me.Panel218.Controls.Add(Me.MyTime40)
        Me.Panel218.Controls.Add(Me.Label463)
        Me.Panel218.Controls.Add(Me.Label464)
        Me.Panel218.Controls.Add(Me.MyTime41)
        Me.Panel218.Controls.Add(Me.MyTime42)
        Me.Panel218.Controls.Add(Me.Label465)
        Me.Panel218.Location = New System.Drawing.Point(4, 13)
        Me.Panel218.Name = "Panel218"
        Me.Panel218.Size = New System.Drawing.Size(160, 72)
        Me.Panel218.TabIndex = 3
        '
        'Label460
        '
        Me.Label460.AutoSize = True
        Me.Label460.Location = New System.Drawing.Point(8, 6)
        Me.Label460.Name = "Label460"
        Me.Label460.Size = New System.Drawing.Size(35, 12)
        Me.Label460.TabIndex = 123
        Me.Label460.Text = "単位1"
        '
        'MyTime37
        '
        Me.MyTime37.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime37.Location = New System.Drawing.Point(111, 48)
        Me.MyTime37.Name = "MyTime37"
        Me.MyTime37.Size = New System.Drawing.Size(38, 19)
        Me.MyTime37.TabIndex = 5
        Me.MyTime37.Tag = "詳細_通所型サービスA5_単位3_終了時間,datetime"
        '
        'MyTime38
        '
        Me.MyTime38.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime38.Location = New System.Drawing.Point(48, 3)
        Me.MyTime38.Name = "MyTime38"
        Me.MyTime38.Size = New System.Drawing.Size(38, 19)
        Me.MyTime38.TabIndex = 0
        Me.MyTime38.Tag = "詳細_通所型サービスA5_単位1_開始時間,datetime"
        '
        'Label461
        '
        Me.Label461.AutoSize = True
        Me.Label461.Location = New System.Drawing.Point(90, 52)
        Me.Label461.Name = "Label461"
        Me.Label461.Size = New System.Drawing.Size(17, 12)
        Me.Label461.TabIndex = 133
        Me.Label461.Text = "～"
        '
        'Label462
        '
        Me.Label462.AutoSize = True
        Me.Label462.Location = New System.Drawing.Point(90, 7)
        Me.Label462.Name = "Label462"
        Me.Label462.Size = New System.Drawing.Size(17, 12)
        Me.Label462.TabIndex = 125
        Me.Label462.Text = "～"
        '
        'MyTime39
        '
        Me.MyTime39.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime39.Location = New System.Drawing.Point(48, 48)
        Me.MyTime39.Name = "MyTime39"
        Me.MyTime39.Size = New System.Drawing.Size(38, 19)
        Me.MyTime39.TabIndex = 4
        Me.MyTime39.Tag = "詳細_通所型サービスA5_単位3_開始時間,datetime"
        '
        'MyTime40
        '
        Me.MyTime40.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime40.Location = New System.Drawing.Point(111, 3)
        Me.MyTime40.Name = "MyTime40"
        Me.MyTime40.Size = New System.Drawing.Size(38, 19)
        Me.MyTime40.TabIndex = 1
        Me.MyTime40.Tag = "詳細_通所型サービスA5_単位1_終了時間,datetime"
        '
        'Label463
        '
        Me.Label463.AutoSize = True
        Me.Label463.Location = New System.Drawing.Point(8, 51)
        Me.Label463.Name = "Label463"
        Me.Label463.Size = New System.Drawing.Size(35, 12)
        Me.Label463.TabIndex = 131
        Me.Label463.Text = "単位3"
        '
        'Label464
        '
        Me.Label464.AutoSize = True
        Me.Label464.Location = New System.Drawing.Point(8, 29)
        Me.Label464.Name = "Label464"
        Me.Label464.Size = New System.Drawing.Size(35, 12)
        Me.Label464.TabIndex = 127
        Me.Label464.Text = "単位2"
        '
        'MyTime41
        '
        Me.MyTime41.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime41.Location = New System.Drawing.Point(111, 26)
        Me.MyTime41.Name = "MyTime41"
        Me.MyTime41.Size = New System.Drawing.Size(38, 19)
        Me.MyTime41.TabIndex = 3
        Me.MyTime41.Tag = "詳細_通所型サービスA5_単位2_終了時間,datetime"
        '
        'MyTime42
        '
        Me.MyTime42.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime42.Location = New System.Drawing.Point(48, 26)
        Me.MyTime42.Name = "MyTime42"
        Me.MyTime42.Size = New System.Drawing.Size(38, 19)
        Me.MyTime42.TabIndex = 2
        Me.MyTime42.Tag = "詳細_通所型サービスA5_単位2_開始時間,datetime"
        '
        'Label465
        '
        Me.Label465.AutoSize = True
        Me.Label465.Location = New System.Drawing.Point(90, 30)
        Me.Label465.Name = "Label465"
        Me.Label465.Size = New System.Drawing.Size(17, 12)
        Me.Label465.TabIndex = 129
        Me.Label465.Text = "～"
        '
        'MyTime43
        '
        Me.MyTime43.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime43.Location = New System.Drawing.Point(112, 18)
        Me.MyTime43.Name = "MyTime43"
        Me.MyTime43.Size = New System.Drawing.Size(38, 19)
        Me.MyTime43.TabIndex = 1
        Me.MyTime43.Tag = "詳細_通所型サービスA5_終了時間,datetime"
        '
        'Label466
        '
        Me.Label466.AutoSize = True
        Me.Label466.Location = New System.Drawing.Point(91, 22)
        Me.Label466.Name = "Label466"
        Me.Label466.Size = New System.Drawing.Size(17, 12)
        Me.Label466.TabIndex = 27
        Me.Label466.Text = "～"
        '
        'MyTime44
        '
        Me.MyTime44.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime44.Location = New System.Drawing.Point(49, 18)
        Me.MyTime44.Name = "MyTime44"
        Me.MyTime44.Size = New System.Drawing.Size(38, 19)
        Me.MyTime44.TabIndex = 0
        Me.MyTime44.Tag = "詳細_通所型サービスA5_開始時間,datetime"
        '
        'Label467
        '
        Me.Label467.AutoSize = True
        Me.Label467.Location = New System.Drawing.Point(18, 22)
        Me.Label467.Name = "Label467"
        Me.Label467.Size = New System.Drawing.Size(29, 12)
        Me.Label467.TabIndex = 25
        Me.Label467.Text = "営業"
        '
        'GroupBox109
        '
        Me.GroupBox109.Controls.Add(Me.Label468)
        Me.GroupBox109.Controls.Add(Me.Label469)
        Me.GroupBox109.Controls.Add(Me.TextBox35)
        Me.GroupBox109.Controls.Add(Me.Label470)
        Me.GroupBox109.Controls.Add(Me.ComboBox37)
        Me.GroupBox109.Controls.Add(Me.Label471)
        Me.GroupBox109.Location = New System.Drawing.Point(17, 118)
        Me.GroupBox109.Name = "GroupBox109"
        Me.GroupBox109.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox109.TabIndex = 4
        Me.GroupBox109.TabStop = False
        Me.GroupBox109.Text = "割引率・適用条件"
        '
        'Label468
        '
        Me.Label468.AutoSize = True
        Me.Label468.Location = New System.Drawing.Point(20, 55)
        Me.Label468.Name = "Label468"
        Me.Label468.Size = New System.Drawing.Size(50, 12)
        Me.Label468.TabIndex = 17
        Me.Label468.Text = "（コメント）"
        '
        'Label469
        '
        Me.Label469.AutoSize = True
        Me.Label469.Location = New System.Drawing.Point(111, 20)
        Me.Label469.Name = "Label469"
        Me.Label469.Size = New System.Drawing.Size(11, 12)
        Me.Label469.TabIndex = 16
        Me.Label469.Text = "%"
        '
        'TextBox35
        '
        Me.TextBox35.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox35.Location = New System.Drawing.Point(75, 15)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(33, 19)
        Me.TextBox35.TabIndex = 0
        Me.TextBox35.Tag = "種類A5_割引_通所型サービスみなし,varchar,10"
        Me.TextBox35.Text = "12.34"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label470
        '
        Me.Label470.AutoSize = True
        Me.Label470.Location = New System.Drawing.Point(16, 20)
        Me.Label470.Name = "Label470"
        Me.Label470.Size = New System.Drawing.Size(41, 12)
        Me.Label470.TabIndex = 13
        Me.Label470.Text = "割引率"
        '
        'ComboBox37
        '
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox37.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox37.TabIndex = 1
        Me.ComboBox37.Tag = "種類A5_コメント_通所型サービスみなし,varchar,100"
        Me.ComboBox37.Text = "1.なし"
        '
        'Label471
        '
        Me.Label471.AutoSize = True
        Me.Label471.Location = New System.Drawing.Point(16, 40)
        Me.Label471.Name = "Label471"
        Me.Label471.Size = New System.Drawing.Size(53, 12)
        Me.Label471.TabIndex = 11
        Me.Label471.Text = "適用条件"
        '
        'GroupBox110
        '
        Me.GroupBox110.Controls.Add(Me.Panel425)
        Me.GroupBox110.Controls.Add(Me.Label677)
        Me.GroupBox110.Controls.Add(Me.Panel418)
        Me.GroupBox110.Controls.Add(Me.Label324)
        Me.GroupBox110.Controls.Add(Me.Panel222)
        Me.GroupBox110.Controls.Add(Me.Label472)
        Me.GroupBox110.Controls.Add(Me.Panel226)
        Me.GroupBox110.Controls.Add(Me.Label473)
        Me.GroupBox110.Controls.Add(Me.Panel228)
        Me.GroupBox110.Controls.Add(Me.Label474)
        Me.GroupBox110.Controls.Add(Me.Panel237)
        Me.GroupBox110.Controls.Add(Me.Label475)
        Me.GroupBox110.Controls.Add(Me.Panel247)
        Me.GroupBox110.Controls.Add(Me.Label476)
        Me.GroupBox110.Controls.Add(Me.Panel257)
        Me.GroupBox110.Controls.Add(Me.Label477)
        Me.GroupBox110.Controls.Add(Me.Panel260)
        Me.GroupBox110.Controls.Add(Me.Panel264)
        Me.GroupBox110.Controls.Add(Me.Panel265)
        Me.GroupBox110.Controls.Add(Me.Panel267)
        Me.GroupBox110.Controls.Add(Me.Label478)
        Me.GroupBox110.Controls.Add(Me.Label479)
        Me.GroupBox110.Controls.Add(Me.Label480)
        Me.GroupBox110.Controls.Add(Me.Label481)
        Me.GroupBox110.Location = New System.Drawing.Point(350, 15)
        Me.GroupBox110.Name = "GroupBox110"
        Me.GroupBox110.Size = New System.Drawing.Size(559, 288)
        Me.GroupBox110.TabIndex = 5
        Me.GroupBox110.TabStop = False
        Me.GroupBox110.Text = "その他該当する体制等"
        '
        'Panel425
        '
        Me.Panel425.Controls.Add(Me.RadioButton991)
        Me.Panel425.Controls.Add(Me.RadioButton992)
        Me.Panel425.Controls.Add(Me.RadioButton1013)
        Me.Panel425.Location = New System.Drawing.Point(180, 240)
        Me.Panel425.Name = "Panel425"
        Me.Panel425.Size = New System.Drawing.Size(297, 20)
        Me.Panel425.TabIndex = 71
        '
        'RadioButton991
        '
        Me.RadioButton991.AutoSize = True
        Me.RadioButton991.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton991.Name = "RadioButton991"
        Me.RadioButton991.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton991.TabIndex = 10
        Me.RadioButton991.TabStop = True
        Me.RadioButton991.Tag = "詳細_通所型サービスA5_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton991.Text = "2.加算Ⅰ"
        Me.RadioButton991.UseVisualStyleBackColor = True
        '
        'RadioButton992
        '
        Me.RadioButton992.AutoSize = True
        Me.RadioButton992.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton992.Name = "RadioButton992"
        Me.RadioButton992.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton992.TabIndex = 11
        Me.RadioButton992.TabStop = True
        Me.RadioButton992.Tag = "詳細_通所型サービスA5_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton992.Text = "3.加算Ⅱ"
        Me.RadioButton992.UseVisualStyleBackColor = True
        '
        'RadioButton1013
        '
        Me.RadioButton1013.AutoSize = True
        Me.RadioButton1013.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1013.Name = "RadioButton1013"
        Me.RadioButton1013.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1013.TabIndex = 5
        Me.RadioButton1013.TabStop = True
        Me.RadioButton1013.Tag = "詳細_通所型サービスA5_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1013.Text = "1.なし"
        Me.RadioButton1013.UseVisualStyleBackColor = True
        '
        'Label677
        '
        Me.Label677.AutoSize = True
        Me.Label677.Location = New System.Drawing.Point(15, 240)
        Me.Label677.Name = "Label677"
        Me.Label677.Size = New System.Drawing.Size(161, 24)
        Me.Label677.TabIndex = 70
        Me.Label677.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel418
        '
        Me.Panel418.Controls.Add(Me.RadioButton211)
        Me.Panel418.Controls.Add(Me.RadioButton492)
        Me.Panel418.Location = New System.Drawing.Point(179, 195)
        Me.Panel418.Name = "Panel418"
        Me.Panel418.Size = New System.Drawing.Size(373, 20)
        Me.Panel418.TabIndex = 9
        '
        'RadioButton211
        '
        Me.RadioButton211.AutoSize = True
        Me.RadioButton211.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton211.Name = "RadioButton211"
        Me.RadioButton211.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton211.TabIndex = 2
        Me.RadioButton211.TabStop = True
        Me.RadioButton211.Tag = "詳細_通所型サービスA5_生活機能向上連携加算,varchar,50,2.あり"
        Me.RadioButton211.Text = "2.あり"
        Me.RadioButton211.UseVisualStyleBackColor = True
        '
        'RadioButton492
        '
        Me.RadioButton492.AutoSize = True
        Me.RadioButton492.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton492.Name = "RadioButton492"
        Me.RadioButton492.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton492.TabIndex = 0
        Me.RadioButton492.TabStop = True
        Me.RadioButton492.Tag = "詳細_通所型サービスA5_生活機能向上連携加算,varchar,50,1.なし"
        Me.RadioButton492.Text = "1.なし"
        Me.RadioButton492.UseVisualStyleBackColor = True
        '
        'Label324
        '
        Me.Label324.AutoSize = True
        Me.Label324.Location = New System.Drawing.Point(15, 200)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(125, 12)
        Me.Label324.TabIndex = 67
        Me.Label324.Text = "生活機能向上連携加算"
        '
        'Panel222
        '
        Me.Panel222.Controls.Add(Me.RadioButton739)
        Me.Panel222.Controls.Add(Me.RadioButton740)
        Me.Panel222.Location = New System.Drawing.Point(179, 135)
        Me.Panel222.Name = "Panel222"
        Me.Panel222.Size = New System.Drawing.Size(297, 20)
        Me.Panel222.TabIndex = 6
        '
        'RadioButton739
        '
        Me.RadioButton739.AutoSize = True
        Me.RadioButton739.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton739.Name = "RadioButton739"
        Me.RadioButton739.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton739.TabIndex = 1
        Me.RadioButton739.TabStop = True
        Me.RadioButton739.Tag = "詳細_通所型サービスA5_選択的サービス複数実施加算,varchar,50,2.あり"
        Me.RadioButton739.Text = "2.あり"
        Me.RadioButton739.UseVisualStyleBackColor = True
        '
        'RadioButton740
        '
        Me.RadioButton740.AutoSize = True
        Me.RadioButton740.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton740.Name = "RadioButton740"
        Me.RadioButton740.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton740.TabIndex = 0
        Me.RadioButton740.TabStop = True
        Me.RadioButton740.Tag = "詳細_通所型サービスA5_選択的サービス複数実施加算,varchar,50,1.なし"
        Me.RadioButton740.Text = "1.なし"
        Me.RadioButton740.UseVisualStyleBackColor = True
        '
        'Label472
        '
        Me.Label472.AutoSize = True
        Me.Label472.Location = New System.Drawing.Point(15, 140)
        Me.Label472.Name = "Label472"
        Me.Label472.Size = New System.Drawing.Size(150, 12)
        Me.Label472.TabIndex = 66
        Me.Label472.Text = "選択的サービス複数実施加算"
        '
        'Panel226
        '
        Me.Panel226.Controls.Add(Me.RadioButton743)
        Me.Panel226.Controls.Add(Me.RadioButton744)
        Me.Panel226.Location = New System.Drawing.Point(179, 55)
        Me.Panel226.Name = "Panel226"
        Me.Panel226.Size = New System.Drawing.Size(297, 20)
        Me.Panel226.TabIndex = 2
        '
        'RadioButton743
        '
        Me.RadioButton743.AutoSize = True
        Me.RadioButton743.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton743.Name = "RadioButton743"
        Me.RadioButton743.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton743.TabIndex = 1
        Me.RadioButton743.TabStop = True
        Me.RadioButton743.Tag = "詳細_通所型サービスA5_生活機能向上グループ活動加算,varchar,50,2.あり"
        Me.RadioButton743.Text = "2.あり"
        Me.RadioButton743.UseVisualStyleBackColor = True
        '
        'RadioButton744
        '
        Me.RadioButton744.AutoSize = True
        Me.RadioButton744.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton744.Name = "RadioButton744"
        Me.RadioButton744.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton744.TabIndex = 0
        Me.RadioButton744.TabStop = True
        Me.RadioButton744.Tag = "詳細_通所型サービスA5_生活機能向上グループ活動加算,varchar,50,1.なし"
        Me.RadioButton744.Text = "1.なし"
        Me.RadioButton744.UseVisualStyleBackColor = True
        '
        'Label473
        '
        Me.Label473.AutoSize = True
        Me.Label473.Location = New System.Drawing.Point(15, 60)
        Me.Label473.Name = "Label473"
        Me.Label473.Size = New System.Drawing.Size(163, 12)
        Me.Label473.TabIndex = 62
        Me.Label473.Text = "生活機能向上グループ活動加算"
        '
        'Panel228
        '
        Me.Panel228.Controls.Add(Me.RadioButton812)
        Me.Panel228.Controls.Add(Me.RadioButton747)
        Me.Panel228.Controls.Add(Me.RadioButton748)
        Me.Panel228.Controls.Add(Me.RadioButton757)
        Me.Panel228.Controls.Add(Me.RadioButton758)
        Me.Panel228.Controls.Add(Me.RadioButton764)
        Me.Panel228.Location = New System.Drawing.Point(146, 215)
        Me.Panel228.Name = "Panel228"
        Me.Panel228.Size = New System.Drawing.Size(407, 20)
        Me.Panel228.TabIndex = 10
        '
        'RadioButton812
        '
        Me.RadioButton812.AutoSize = True
        Me.RadioButton812.Location = New System.Drawing.Point(53, 3)
        Me.RadioButton812.Name = "RadioButton812"
        Me.RadioButton812.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton812.TabIndex = 5
        Me.RadioButton812.TabStop = True
        Me.RadioButton812.Tag = "詳細_通所型サービスA5_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton812.Text = "6.加算Ⅰ"
        Me.RadioButton812.UseVisualStyleBackColor = True
        '
        'RadioButton747
        '
        Me.RadioButton747.AutoSize = True
        Me.RadioButton747.Location = New System.Drawing.Point(120, 3)
        Me.RadioButton747.Name = "RadioButton747"
        Me.RadioButton747.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton747.TabIndex = 1
        Me.RadioButton747.TabStop = True
        Me.RadioButton747.Tag = "詳細_通所型サービスA5_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton747.Text = "5.加算Ⅱ"
        Me.RadioButton747.UseVisualStyleBackColor = True
        '
        'RadioButton748
        '
        Me.RadioButton748.AutoSize = True
        Me.RadioButton748.Location = New System.Drawing.Point(333, 3)
        Me.RadioButton748.Name = "RadioButton748"
        Me.RadioButton748.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton748.TabIndex = 4
        Me.RadioButton748.TabStop = True
        Me.RadioButton748.Tag = "詳細_通所型サービスA5_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton748.Text = "4.加算Ⅴ"
        Me.RadioButton748.UseVisualStyleBackColor = True
        '
        'RadioButton757
        '
        Me.RadioButton757.AutoSize = True
        Me.RadioButton757.Location = New System.Drawing.Point(262, 3)
        Me.RadioButton757.Name = "RadioButton757"
        Me.RadioButton757.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton757.TabIndex = 3
        Me.RadioButton757.TabStop = True
        Me.RadioButton757.Tag = "詳細_通所型サービスA5_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton757.Text = "3.加算Ⅳ"
        Me.RadioButton757.UseVisualStyleBackColor = True
        '
        'RadioButton758
        '
        Me.RadioButton758.AutoSize = True
        Me.RadioButton758.Location = New System.Drawing.Point(191, 3)
        Me.RadioButton758.Name = "RadioButton758"
        Me.RadioButton758.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton758.TabIndex = 2
        Me.RadioButton758.TabStop = True
        Me.RadioButton758.Tag = "詳細_通所型サービスA5_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton758.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton758.UseVisualStyleBackColor = True
        '
        'RadioButton764
        '
        Me.RadioButton764.AutoSize = True
        Me.RadioButton764.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton764.Name = "RadioButton764"
        Me.RadioButton764.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton764.TabIndex = 0
        Me.RadioButton764.TabStop = True
        Me.RadioButton764.Tag = "詳細_通所型サービスA5_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton764.Text = "1.なし"
    End Sub
End Class
