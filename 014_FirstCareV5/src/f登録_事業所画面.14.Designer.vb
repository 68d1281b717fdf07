Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        '
        'Label193
        '
        Me.Label193.Size = New System.Drawing.Size(17, 12)
        Me.Label193.TabIndex = 25
        Me.Label193.Text = "～"
        '
        'MyTime4
        '
        Me.MyTime4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime4.Location = New System.Drawing.Point(43, 15)
        Me.MyTime4.Name = "MyTime4"
        Me.MyTime4.Size = New System.Drawing.Size(38, 19)
        Me.MyTime4.TabIndex = 24
        Me.MyTime4.Tag = "詳細_通所リハ_開始時間,datetime"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(12, 19)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(29, 12)
        Me.Label194.TabIndex = 23
        Me.Label194.Text = "営業"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Panel430)
        Me.GroupBox31.Controls.Add(Me.Label682)
        Me.GroupBox31.Controls.Add(Me.Panel369)
        Me.GroupBox31.Controls.Add(Me.Label625)
        Me.GroupBox31.Controls.Add(Me.Panel268)
        Me.GroupBox31.Controls.Add(Me.Label417)
        Me.GroupBox31.Controls.Add(Me.Panel266)
        Me.GroupBox31.Controls.Add(Me.Label415)
        Me.GroupBox31.Controls.Add(Me.Panel263)
        Me.GroupBox31.Controls.Add(Me.Label412)
        Me.GroupBox31.Controls.Add(Me.Panel262)
        Me.GroupBox31.Controls.Add(Me.Label411)
        Me.GroupBox31.Controls.Add(Me.Panel261)
        Me.GroupBox31.Controls.Add(Me.Label410)
        Me.GroupBox31.Controls.Add(Me.Panel204)
        Me.GroupBox31.Controls.Add(Me.Label334)
        Me.GroupBox31.Controls.Add(Me.Panel153)
        Me.GroupBox31.Controls.Add(Me.Label248)
        Me.GroupBox31.Controls.Add(Me.Panel152)
        Me.GroupBox31.Controls.Add(Me.Label82)
        Me.GroupBox31.Controls.Add(Me.Panel58)
        Me.GroupBox31.Controls.Add(Me.Label81)
        Me.GroupBox31.Controls.Add(Me.Panel60)
        Me.GroupBox31.Controls.Add(Me.Panel61)
        Me.GroupBox31.Controls.Add(Me.Panel62)
        Me.GroupBox31.Controls.Add(Me.Panel63)
        Me.GroupBox31.Controls.Add(Me.Panel64)
        Me.GroupBox31.Controls.Add(Me.Label87)
        Me.GroupBox31.Controls.Add(Me.Label91)
        Me.GroupBox31.Controls.Add(Me.Label92)
        Me.GroupBox31.Controls.Add(Me.Label93)
        Me.GroupBox31.Controls.Add(Me.Label94)
        Me.GroupBox31.Location = New System.Drawing.Point(367, 20)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(542, 397)
        Me.GroupBox31.TabIndex = 21
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "その他該当する体制等"
        '
        'Panel430
        '
        Me.Panel430.Controls.Add(Me.RadioButton1079)
        Me.Panel430.Controls.Add(Me.RadioButton1080)
        Me.Panel430.Controls.Add(Me.RadioButton1081)
        Me.Panel430.Location = New System.Drawing.Point(178, 340)
        Me.Panel430.Name = "Panel430"
        Me.Panel430.Size = New System.Drawing.Size(297, 20)
        Me.Panel430.TabIndex = 164
        '
        'RadioButton1079
        '
        Me.RadioButton1079.AutoSize = True
        Me.RadioButton1079.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1079.Name = "RadioButton1079"
        Me.RadioButton1079.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1079.TabIndex = 10
        Me.RadioButton1079.TabStop = True
        Me.RadioButton1079.Tag = "詳細_通所リハ_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1079.Text = "2.加算Ⅰ"
        Me.RadioButton1079.UseVisualStyleBackColor = True
        '
        'RadioButton1080
        '
        Me.RadioButton1080.AutoSize = True
        Me.RadioButton1080.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1080.Name = "RadioButton1080"
        Me.RadioButton1080.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1080.TabIndex = 11
        Me.RadioButton1080.TabStop = True
        Me.RadioButton1080.Tag = "詳細_通所リハ_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1080.Text = "3.加算Ⅱ"
        Me.RadioButton1080.UseVisualStyleBackColor = True
        '
        'RadioButton1081
        '
        Me.RadioButton1081.AutoSize = True
        Me.RadioButton1081.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1081.Name = "RadioButton1081"
        Me.RadioButton1081.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1081.TabIndex = 5
        Me.RadioButton1081.TabStop = True
        Me.RadioButton1081.Tag = "詳細_通所リハ_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1081.Text = "1.なし"
        Me.RadioButton1081.UseVisualStyleBackColor = True
        '
        'Label682
        '
        Me.Label682.AutoSize = True
        Me.Label682.Location = New System.Drawing.Point(15, 340)
        Me.Label682.Name = "Label682"
        Me.Label682.Size = New System.Drawing.Size(161, 24)
        Me.Label682.TabIndex = 163
        Me.Label682.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel369
        '
        Me.Panel369.Controls.Add(Me.RadioButton974)
        Me.Panel369.Controls.Add(Me.RadioButton979)
        Me.Panel369.Location = New System.Drawing.Point(178, 75)
        Me.Panel369.Name = "Panel369"
        Me.Panel369.Size = New System.Drawing.Size(297, 20)
        Me.Panel369.TabIndex = 79
        '
        'RadioButton974
        '
        Me.RadioButton974.AutoSize = True
        Me.RadioButton974.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton974.Name = "RadioButton974"
        Me.RadioButton974.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton974.TabIndex = 1
        Me.RadioButton974.TabStop = True
        Me.RadioButton974.Tag = "詳細_通所リハ_リハ提供体制加算,varchar,50,2.あり"
        Me.RadioButton974.Text = "2.あり"
        Me.RadioButton974.UseVisualStyleBackColor = True
        '
        'RadioButton979
        '
        Me.RadioButton979.AutoSize = True
        Me.RadioButton979.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton979.Name = "RadioButton979"
        Me.RadioButton979.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton979.TabIndex = 0
        Me.RadioButton979.TabStop = True
        Me.RadioButton979.Tag = "詳細_通所リハ_リハ提供体制加算,varchar,50,1.なし"
        Me.RadioButton979.Text = "1.なし"
        Me.RadioButton979.UseVisualStyleBackColor = True
        '
        'Label625
        '
        Me.Label625.AutoSize = True
        Me.Label625.Location = New System.Drawing.Point(15, 80)
        Me.Label625.Name = "Label625"
        Me.Label625.Size = New System.Drawing.Size(153, 12)
        Me.Label625.TabIndex = 78
        Me.Label625.Text = "リハビリテーション提供体制加算"
        '
        'Panel268
        '
        Me.Panel268.Controls.Add(Me.RadioButton683)
        Me.Panel268.Controls.Add(Me.RadioButton684)
        Me.Panel268.Location = New System.Drawing.Point(178, 275)
        Me.Panel268.Name = "Panel268"
        Me.Panel268.Size = New System.Drawing.Size(297, 20)
        Me.Panel268.TabIndex = 77
        '
        'RadioButton683
        '
        Me.RadioButton683.AutoSize = True
        Me.RadioButton683.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton683.Name = "RadioButton683"
        Me.RadioButton683.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton683.TabIndex = 1
        Me.RadioButton683.TabStop = True
        Me.RadioButton683.Tag = "詳細_通所リハ_社会参加支援加算,varchar,50,2.あり"
        Me.RadioButton683.Text = "2.あり"
        Me.RadioButton683.UseVisualStyleBackColor = True
        '
        'RadioButton684
        '
        Me.RadioButton684.AutoSize = True
        Me.RadioButton684.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton684.Name = "RadioButton684"
        Me.RadioButton684.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton684.TabIndex = 0
        Me.RadioButton684.TabStop = True
        Me.RadioButton684.Tag = "詳細_通所リハ_社会参加支援加算,varchar,50,1.なし"
        Me.RadioButton684.Text = "1.なし"
        Me.RadioButton684.UseVisualStyleBackColor = True
        '
        'Label417
        '
        Me.Label417.AutoSize = True
        Me.Label417.Location = New System.Drawing.Point(15, 280)
        Me.Label417.Name = "Label417"
        Me.Label417.Size = New System.Drawing.Size(101, 12)
        Me.Label417.TabIndex = 76
        Me.Label417.Text = "社会参加支援加算"
        '
        'Panel266
        '
        Me.Panel266.Controls.Add(Me.RadioButton679)
        Me.Panel266.Controls.Add(Me.RadioButton680)
        Me.Panel266.Location = New System.Drawing.Point(178, 255)
        Me.Panel266.Name = "Panel266"
        Me.Panel266.Size = New System.Drawing.Size(297, 20)
        Me.Panel266.TabIndex = 73
        '
        'RadioButton679
        '
        Me.RadioButton679.AutoSize = True
        Me.RadioButton679.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton679.Name = "RadioButton679"
        Me.RadioButton679.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton679.TabIndex = 1
        Me.RadioButton679.TabStop = True
        Me.RadioButton679.Tag = "詳細_通所リハ_中重度者ケア体制加算,varchar,50,2.あり"
        Me.RadioButton679.Text = "2.あり"
        Me.RadioButton679.UseVisualStyleBackColor = True
        '
        'RadioButton680
        '
        Me.RadioButton680.AutoSize = True
        Me.RadioButton680.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton680.Name = "RadioButton680"
        Me.RadioButton680.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton680.TabIndex = 0
        Me.RadioButton680.TabStop = True
        Me.RadioButton680.Tag = "詳細_通所リハ_中重度者ケア体制加算,varchar,50,1.なし"
        Me.RadioButton680.Text = "1.なし"
        Me.RadioButton680.UseVisualStyleBackColor = True
        '
        'Label415
        '
        Me.Label415.AutoSize = True
        Me.Label415.Location = New System.Drawing.Point(15, 260)
        Me.Label415.Name = "Label415"
        Me.Label415.Size = New System.Drawing.Size(119, 12)
        Me.Label415.TabIndex = 72
        Me.Label415.Text = "中重度者ケア体制加算"
        '
        'Panel263
        '
        Me.Panel263.Controls.Add(Me.RadioButton673)
        Me.Panel263.Controls.Add(Me.RadioButton674)
        Me.Panel263.Location = New System.Drawing.Point(239, 175)
        Me.Panel263.Name = "Panel263"
        Me.Panel263.Size = New System.Drawing.Size(229, 20)
        Me.Panel263.TabIndex = 67
        '
        'RadioButton673
        '
        Me.RadioButton673.AutoSize = True
        Me.RadioButton673.Location = New System.Drawing.Point(78, 3)
        Me.RadioButton673.Name = "RadioButton673"
        Me.RadioButton673.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton673.TabIndex = 1
        Me.RadioButton673.TabStop = True
        Me.RadioButton673.Tag = "詳細_通所リハ_生活行為向上リハビリ実施加算,varchar,50,2.あり"
        Me.RadioButton673.Text = "2.あり"
        Me.RadioButton673.UseVisualStyleBackColor = True
        '
        'RadioButton674
        '
        Me.RadioButton674.AutoSize = True
        Me.RadioButton674.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton674.Name = "RadioButton674"
        Me.RadioButton674.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton674.TabIndex = 0
        Me.RadioButton674.TabStop = True
        Me.RadioButton674.Tag = "詳細_通所リハ_生活行為向上リハビリ実施加算,varchar,50,1.なし"
        Me.RadioButton674.Text = "1.なし"
        Me.RadioButton674.UseVisualStyleBackColor = True
        '
        'Label412
        '
        Me.Label412.AutoSize = True
        Me.Label412.Location = New System.Drawing.Point(15, 180)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(201, 12)
        Me.Label412.TabIndex = 66
        Me.Label412.Text = "生活行為向上リハビリテーション実施加算"
        '
        'Panel262
        '
        Me.Panel262.Controls.Add(Me.RadioButton671)
        Me.Panel262.Controls.Add(Me.RadioButton672)
        Me.Panel262.Location = New System.Drawing.Point(239, 135)
        Me.Panel262.Name = "Panel262"
        Me.Panel262.Size = New System.Drawing.Size(226, 20)
        Me.Panel262.TabIndex = 65
        '
        'RadioButton671
        '
        Me.RadioButton671.AutoSize = True
        Me.RadioButton671.Location = New System.Drawing.Point(78, 3)
        Me.RadioButton671.Name = "RadioButton671"
        Me.RadioButton671.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton671.TabIndex = 1
        Me.RadioButton671.TabStop = True
        Me.RadioButton671.Tag = "詳細_通所リハ_短期集中個別リハビリ実施加算,varchar,50,2.あり"
        Me.RadioButton671.Text = "2.あり"
        Me.RadioButton671.UseVisualStyleBackColor = True
        '
        'RadioButton672
        '
        Me.RadioButton672.AutoSize = True
        Me.RadioButton672.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton672.Name = "RadioButton672"
        Me.RadioButton672.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton672.TabIndex = 0
        Me.RadioButton672.TabStop = True
        Me.RadioButton672.Tag = "詳細_通所リハ_短期集中個別リハビリ実施加算,varchar,50,1.なし"
        Me.RadioButton672.Text = "1.なし"
        Me.RadioButton672.UseVisualStyleBackColor = True
        '
        'Label411
        '
        Me.Label411.AutoSize = True
        Me.Label411.Location = New System.Drawing.Point(15, 140)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New System.Drawing.Size(201, 12)
        Me.Label411.TabIndex = 64
        Me.Label411.Text = "短期集中個別リハビリテーション実施加算"
        '
        'Panel261
        '
        Me.Panel261.Controls.Add(Me.RadioButton981)
        Me.Panel261.Controls.Add(Me.RadioButton980)
        Me.Panel261.Controls.Add(Me.RadioButton419)
        Me.Panel261.Controls.Add(Me.RadioButton669)
        Me.Panel261.Controls.Add(Me.RadioButton670)
        Me.Panel261.Location = New System.Drawing.Point(178, 115)
        Me.Panel261.Name = "Panel261"
        Me.Panel261.Size = New System.Drawing.Size(353, 20)
        Me.Panel261.TabIndex = 63
        '
        'RadioButton981
        '
        Me.RadioButton981.AutoSize = True
        Me.RadioButton981.Location = New System.Drawing.Point(284, 3)
        Me.RadioButton981.Name = "RadioButton981"
        Me.RadioButton981.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton981.TabIndex = 4
        Me.RadioButton981.TabStop = True
        Me.RadioButton981.Tag = "詳細_通所リハ_リハビリマネジメント加算,varchar,50,5.加算Ⅳ"
        Me.RadioButton981.Text = "5.加算Ⅳ"
        Me.RadioButton981.UseVisualStyleBackColor = True
        '
        'RadioButton980
        '
        Me.RadioButton980.AutoSize = True
        Me.RadioButton980.Location = New System.Drawing.Point(212, 3)
        Me.RadioButton980.Name = "RadioButton980"
        Me.RadioButton980.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton980.TabIndex = 3
        Me.RadioButton980.TabStop = True
        Me.RadioButton980.Tag = "詳細_通所リハ_リハビリマネジメント加算,varchar,50,4.加算Ⅲ"
        Me.RadioButton980.Text = "4.加算Ⅲ"
        Me.RadioButton980.UseVisualStyleBackColor = True
        '
        'RadioButton419
        '
        Me.RadioButton419.AutoSize = True
        Me.RadioButton419.Location = New System.Drawing.Point(139, 3)
        Me.RadioButton419.Name = "RadioButton419"
        Me.RadioButton419.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton419.TabIndex = 2
        Me.RadioButton419.TabStop = True
        Me.RadioButton419.Tag = "詳細_通所リハ_リハビリマネジメント加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton419.Text = "3.加算Ⅱ"
        Me.RadioButton419.UseVisualStyleBackColor = True
        '
        'RadioButton669
        '
        Me.RadioButton669.AutoSize = True
        Me.RadioButton669.Location = New System.Drawing.Point(64, 3)
        Me.RadioButton669.Name = "RadioButton669"
        Me.RadioButton669.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton669.TabIndex = 1
        Me.RadioButton669.TabStop = True
        Me.RadioButton669.Tag = "詳細_通所リハ_リハビリマネジメント加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton669.Text = "2.加算Ⅰ"
        Me.RadioButton669.UseVisualStyleBackColor = True
        '
        'RadioButton670
        '
        Me.RadioButton670.AutoSize = True
        Me.RadioButton670.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton670.Name = "RadioButton670"
        Me.RadioButton670.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton670.TabIndex = 0
        Me.RadioButton670.TabStop = True
        Me.RadioButton670.Tag = "詳細_通所リハ_リハビリマネジメント加算,varchar,50,1.なし"
        Me.RadioButton670.Text = "1.なし"
        Me.RadioButton670.UseVisualStyleBackColor = True
        '
        'Label410
        '
        Me.Label410.AutoSize = True
        Me.Label410.Location = New System.Drawing.Point(15, 120)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(159, 12)
        Me.Label410.TabIndex = 62
        Me.Label410.Text = "リハビリテーションマネジメント加算"
        '
        'Panel204
        '
        Me.Panel204.Controls.Add(Me.RadioButton852)
        Me.Panel204.Controls.Add(Me.RadioButton473)
        Me.Panel204.Controls.Add(Me.RadioButton474)
        Me.Panel204.Controls.Add(Me.RadioButton685)
        Me.Panel204.Controls.Add(Me.RadioButton472)
        Me.Panel204.Controls.Add(Me.RadioButton475)
        Me.Panel204.Location = New System.Drawing.Point(139, 315)
        Me.Panel204.Name = "Panel204"
        Me.Panel204.Size = New System.Drawing.Size(399, 20)
        Me.Panel204.TabIndex = 59
        '
        'RadioButton852
        '
        Me.RadioButton852.AutoSize = True
        Me.RadioButton852.Location = New System.Drawing.Point(51, 3)
        Me.RadioButton852.Name = "RadioButton852"
        Me.RadioButton852.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton852.TabIndex = 10
        Me.RadioButton852.TabStop = True
        Me.RadioButton852.Tag = "詳細_通所リハ_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton852.Text = "6.加算Ⅰ"
        Me.RadioButton852.UseVisualStyleBackColor = True
        '
        'RadioButton473
        '
        Me.RadioButton473.AutoSize = True
        Me.RadioButton473.Location = New System.Drawing.Point(262, 3)
        Me.RadioButton473.Name = "RadioButton473"
        Me.RadioButton473.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton473.TabIndex = 7
        Me.RadioButton473.TabStop = True
        Me.RadioButton473.Tag = "詳細_通所リハ_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton473.Text = "3.加算Ⅳ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton473.UseVisualStyleBackColor = True
        '
        'RadioButton474
        '
        Me.RadioButton474.AutoSize = True
        Me.RadioButton474.Location = New System.Drawing.Point(188, 3)
        Me.RadioButton474.Name = "RadioButton474"
        Me.RadioButton474.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton474.TabIndex = 6
        Me.RadioButton474.TabStop = True
        Me.RadioButton474.Tag = "詳細_通所リハ_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton474.Text = "2.加算Ⅲ"
        Me.RadioButton474.UseVisualStyleBackColor = True
        '
        'RadioButton685
        '
        Me.RadioButton685.AutoSize = True
        Me.RadioButton685.Location = New System.Drawing.Point(118, 3)
        Me.RadioButton685.Name = "RadioButton685"
        Me.RadioButton685.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton685.TabIndex = 9
        Me.RadioButton685.TabStop = True
        Me.RadioButton685.Tag = "詳細_通所リハ_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton685.Text = "5.加算Ⅱ"
        Me.RadioButton685.UseVisualStyleBackColor = True
        '
        'RadioButton472
        '
        Me.RadioButton472.AutoSize = True
        Me.RadioButton472.Location = New System.Drawing.Point(330, 3)
        Me.RadioButton472.Name = "RadioButton472"
        Me.RadioButton472.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton472.TabIndex = 8
        Me.RadioButton472.TabStop = True
        Me.RadioButton472.Tag = "詳細_通所リハ_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton472.Text = "4.加算Ⅴ"
        Me.RadioButton472.UseVisualStyleBackColor = True
        '
        'RadioButton475
        '
        Me.RadioButton475.AutoSize = True
        Me.RadioButton475.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton475.Name = "RadioButton475"
        Me.RadioButton475.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton475.TabIndex = 5
        Me.RadioButton475.TabStop = True
        Me.RadioButton475.Tag = "詳細_通所リハ_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton475.Text = "1.なし"
        Me.RadioButton475.UseVisualStyleBackColor = True
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Location = New System.Drawing.Point(15, 320)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(125, 12)
        Me.Label334.TabIndex = 58
        Me.Label334.Text = "介護職員処遇改善加算"
        '
        'Panel153
        '
        Me.Panel153.Controls.Add(Me.RadioButton686)
        Me.Panel153.Controls.Add(Me.RadioButton345)
        Me.Panel153.Controls.Add(Me.RadioButton343)
        Me.Panel153.Controls.Add(Me.RadioButton344)
        Me.Panel153.Location = New System.Drawing.Point(178, 295)
        Me.Panel153.Name = "Panel153"
        Me.Panel153.Size = New System.Drawing.Size(297, 20)
        Me.Panel153.TabIndex = 57
        '
        'RadioButton686
        '
        Me.RadioButton686.AutoSize = True
        Me.RadioButton686.Location = New System.Drawing.Point(58, 3)
        Me.RadioButton686.Name = "RadioButton686"
        Me.RadioButton686.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton686.TabIndex = 3
        Me.RadioButton686.TabStop = True
        Me.RadioButton686.Tag = "詳細_通所リハ_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton686.Text = "4.加算Ⅰイ"
        Me.RadioButton686.UseVisualStyleBackColor = True
        '
        'RadioButton345
        '
        Me.RadioButton345.AutoSize = True
        Me.RadioButton345.Location = New System.Drawing.Point(223, 3)
        Me.RadioButton345.Name = "RadioButton345"
        Me.RadioButton345.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton345.TabIndex = 2
        Me.RadioButton345.TabStop = True
        Me.RadioButton345.Tag = "詳細_通所リハ_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton345.Text = "3.加算Ⅱ"
        Me.RadioButton345.UseVisualStyleBackColor = True
        '
        'RadioButton343
        '
        Me.RadioButton343.AutoSize = True
        Me.RadioButton343.Location = New System.Drawing.Point(140, 3)
        Me.RadioButton343.Name = "RadioButton343"
        Me.RadioButton343.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton343.TabIndex = 1
        Me.RadioButton343.TabStop = True
        Me.RadioButton343.Tag = "詳細_通所リハ_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton343.Text = "2.加算Ⅰロ"
        Me.RadioButton343.UseVisualStyleBackColor = True
        '
        'RadioButton344
        '
        Me.RadioButton344.AutoSize = True
        Me.RadioButton344.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton344.Name = "RadioButton344"
        Me.RadioButton344.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton344.TabIndex = 0
        Me.RadioButton344.TabStop = True
        Me.RadioButton344.Tag = "詳細_通所リハ_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton344.Text = "1.なし"
        Me.RadioButton344.UseVisualStyleBackColor = True
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(15, 300)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(138, 12)
        Me.Label248.TabIndex = 56
        Me.Label248.Text = "サービス提供体制強化加算"
        '
        'Panel152
        '
        Me.Panel152.Controls.Add(Me.RadioButton420)
        Me.Panel152.Controls.Add(Me.RadioButton341)
        Me.Panel152.Controls.Add(Me.RadioButton342)
        Me.Panel152.Location = New System.Drawing.Point(239, 155)
        Me.Panel152.Name = "Panel152"
        Me.Panel152.Size = New System.Drawing.Size(276, 20)
        Me.Panel152.TabIndex = 52
        '
        'RadioButton420
        '
        Me.RadioButton420.AutoSize = True
        Me.RadioButton420.Location = New System.Drawing.Point(162, 3)
        Me.RadioButton420.Name = "RadioButton420"
        Me.RadioButton420.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton420.TabIndex = 2
        Me.RadioButton420.TabStop = True
        Me.RadioButton420.Tag = "詳細_通所リハ_認知症短期集中リハビリテーション加算,varchar,50,3.加算Ⅱ"
        Me.RadioButton420.Text = "3.加算Ⅱ"
        Me.RadioButton420.UseVisualStyleBackColor = True
        '
        'RadioButton341
        '
        Me.RadioButton341.AutoSize = True
        Me.RadioButton341.Location = New System.Drawing.Point(78, 3)
        Me.RadioButton341.Name = "RadioButton341"
        Me.RadioButton341.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton341.TabIndex = 1
        Me.RadioButton341.TabStop = True
        Me.RadioButton341.Tag = "詳細_通所リハ_認知症短期集中リハビリテーション加算,varchar,50,2.加算Ⅰ"
        Me.RadioButton341.Text = "2.加算Ⅰ"
        Me.RadioButton341.UseVisualStyleBackColor = True
        '
        'RadioButton342
        '
        Me.RadioButton342.AutoSize = True
        Me.RadioButton342.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton342.Name = "RadioButton342"
        Me.RadioButton342.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton342.TabIndex = 0
        Me.RadioButton342.TabStop = True
        Me.RadioButton342.Tag = "詳細_通所リハ_認知症短期集中リハビリテーション加算,varchar,50,1.なし"
        Me.RadioButton342.Text = "1.なし"
        Me.RadioButton342.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(15, 160)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(213, 12)
        Me.Label82.TabIndex = 51
        Me.Label82.Text = "認知症短期集中リハビリテーション実施加算"
        '
        'Panel58
        '
        Me.Panel58.Controls.Add(Me.RadioButton204)
        Me.Panel58.Controls.Add(Me.RadioButton205)
        Me.Panel58.Controls.Add(Me.RadioButton206)
        Me.Panel58.Controls.Add(Me.RadioButton207)
        Me.Panel58.Controls.Add(Me.RadioButton208)
        Me.Panel58.Controls.Add(Me.RadioButton209)
        Me.Panel58.Controls.Add(Me.RadioButton210)
        Me.Panel58.Location = New System.Drawing.Point(178, 16)
        Me.Panel58.Name = "Panel58"
        Me.Panel58.Size = New System.Drawing.Size(353, 40)
        Me.Panel58.TabIndex = 50
        '
        'RadioButton204
        '
        Me.RadioButton204.AutoSize = True
        Me.RadioButton204.Location = New System.Drawing.Point(183, 20)
        Me.RadioButton204.Name = "RadioButton204"
        Me.RadioButton204.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton204.TabIndex = 8
        Me.RadioButton204.TabStop = True
        Me.RadioButton204.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,7.言語聴覚士"
        Me.RadioButton204.Text = "7.言語聴覚士"
        Me.RadioButton204.UseVisualStyleBackColor = True
        '
        'RadioButton205
        '
        Me.RadioButton205.AutoSize = True
        Me.RadioButton205.Location = New System.Drawing.Point(93, 21)
        Me.RadioButton205.Name = "RadioButton205"
        Me.RadioButton205.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton205.TabIndex = 7
        Me.RadioButton205.TabStop = True
        Me.RadioButton205.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,6.作業療法士"
        Me.RadioButton205.Text = "6.作業療法士"
        Me.RadioButton205.UseVisualStyleBackColor = True
        '
        'RadioButton206
        '
        Me.RadioButton206.AutoSize = True
        Me.RadioButton206.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton206.Name = "RadioButton206"
        Me.RadioButton206.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton206.TabIndex = 6
        Me.RadioButton206.TabStop = True
        Me.RadioButton206.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,5.理学療法士"
        Me.RadioButton206.Text = "5.理学療法士"
        Me.RadioButton206.UseVisualStyleBackColor = True
        '
        'RadioButton207
        '
        Me.RadioButton207.AutoSize = True
        Me.RadioButton207.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton207.Name = "RadioButton207"
        Me.RadioButton207.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton207.TabIndex = 3
        Me.RadioButton207.TabStop = True
        Me.RadioButton207.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,4.介護職員"
        Me.RadioButton207.Text = "4.介護職員"
        Me.RadioButton207.UseVisualStyleBackColor = True
        '
        'RadioButton208
        '
        Me.RadioButton208.AutoSize = True
        Me.RadioButton208.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton208.Name = "RadioButton208"
        Me.RadioButton208.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton208.TabIndex = 2
        Me.RadioButton208.TabStop = True
        Me.RadioButton208.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,3.看護職員"
        Me.RadioButton208.Text = "3.看護職員"
        Me.RadioButton208.UseVisualStyleBackColor = True
        '
        'RadioButton209
        '
        Me.RadioButton209.AutoSize = True
        Me.RadioButton209.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton209.Name = "RadioButton209"
        Me.RadioButton209.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton209.TabIndex = 1
        Me.RadioButton209.TabStop = True
        Me.RadioButton209.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,2.医師"
        Me.RadioButton209.Text = "2.医師"
        Me.RadioButton209.UseVisualStyleBackColor = True
        '
        'RadioButton210
        '
        Me.RadioButton210.AutoSize = True
        Me.RadioButton210.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton210.Name = "RadioButton210"
        Me.RadioButton210.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton210.TabIndex = 0
        Me.RadioButton210.TabStop = True
        Me.RadioButton210.Tag = "詳細_H15_通所リハ_職員欠員,varchar,50,1.なし"
        Me.RadioButton210.Text = "1.なし"
        Me.RadioButton210.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(15, 20)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(148, 12)
        Me.Label81.TabIndex = 17
        Me.Label81.Text = "職員の欠員による減算の状況"
        '
        'Panel60
        '
        Me.Panel60.Controls.Add(Me.RadioButton213)
        Me.Panel60.Controls.Add(Me.RadioButton214)
        Me.Panel60.Location = New System.Drawing.Point(178, 235)
        Me.Panel60.Name = "Panel60"
        Me.Panel60.Size = New System.Drawing.Size(297, 20)
        Me.Panel60.TabIndex = 15
        '
        'RadioButton213
        '
        Me.RadioButton213.AutoSize = True
        Me.RadioButton213.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton213.Name = "RadioButton213"
        Me.RadioButton213.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton213.TabIndex = 1
        Me.RadioButton213.TabStop = True
        Me.RadioButton213.Tag = "詳細_通所リハ_口腔機能,varchar,50,2.あり"
        Me.RadioButton213.Text = "2.あり"
        Me.RadioButton213.UseVisualStyleBackColor = True
        '
        'RadioButton214
        '
        Me.RadioButton214.AutoSize = True
        Me.RadioButton214.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton214.Name = "RadioButton214"
        Me.RadioButton214.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton214.TabIndex = 0
        Me.RadioButton214.TabStop = True
        Me.RadioButton214.Tag = "詳細_通所リハ_口腔機能,varchar,50,1.なし"
        Me.RadioButton214.Text = "1.なし"
        Me.RadioButton214.UseVisualStyleBackColor = True
        '
        'Panel61
        '
        Me.Panel61.Controls.Add(Me.RadioButton215)
        Me.Panel61.Controls.Add(Me.RadioButton216)
        Me.Panel61.Location = New System.Drawing.Point(178, 215)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(297, 20)
        Me.Panel61.TabIndex = 14
        '
        'RadioButton215
        '
        Me.RadioButton215.AutoSize = True
        Me.RadioButton215.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton215.Name = "RadioButton215"
        Me.RadioButton215.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton215.TabIndex = 1
        Me.RadioButton215.TabStop = True
        Me.RadioButton215.Tag = "詳細_通所リハ_栄養マネジメント体制,varchar,50,2.あり"
        Me.RadioButton215.Text = "2.あり"
        Me.RadioButton215.UseVisualStyleBackColor = True
        '
        'RadioButton216
        '
        Me.RadioButton216.AutoSize = True
        Me.RadioButton216.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton216.Name = "RadioButton216"
        Me.RadioButton216.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton216.TabIndex = 0
        Me.RadioButton216.TabStop = True
        Me.RadioButton216.Tag = "詳細_通所リハ_栄養マネジメント体制,varchar,50,1.なし"
        Me.RadioButton216.Text = "1.なし"
        Me.RadioButton216.UseVisualStyleBackColor = True
        '
        'Panel62
        '
        Me.Panel62.Controls.Add(Me.RadioButton217)
        Me.Panel62.Controls.Add(Me.RadioButton218)
        Me.Panel62.Location = New System.Drawing.Point(178, 195)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(297, 20)
        Me.Panel62.TabIndex = 13
        '
        'RadioButton217
        '
        Me.RadioButton217.AutoSize = True
        Me.RadioButton217.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton217.Name = "RadioButton217"
        Me.RadioButton217.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton217.TabIndex = 1
        Me.RadioButton217.TabStop = True
        Me.RadioButton217.Tag = "詳細_通所リハ_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton217.Text = "2.あり"
        Me.RadioButton217.UseVisualStyleBackColor = True
        '
        'RadioButton218
        '
        Me.RadioButton218.AutoSize = True
        Me.RadioButton218.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton218.Name = "RadioButton218"
        Me.RadioButton218.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton218.TabIndex = 0
        Me.RadioButton218.TabStop = True
        Me.RadioButton218.Tag = "詳細_通所リハ_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton218.Text = "1.なし"
        Me.RadioButton218.UseVisualStyleBackColor = True
        '
        'Panel63
        '
        Me.Panel63.Controls.Add(Me.RadioButton219)
        Me.Panel63.Controls.Add(Me.RadioButton220)
        Me.Panel63.Location = New System.Drawing.Point(178, 95)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(297, 20)
        Me.Panel63.TabIndex = 12
        '
        'RadioButton219
        '
        Me.RadioButton219.AutoSize = True
        Me.RadioButton219.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton219.Name = "RadioButton219"
        Me.RadioButton219.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton219.TabIndex = 1
        Me.RadioButton219.TabStop = True
        Me.RadioButton219.Tag = "詳細_通所リハ_入浴介助,varchar,50,2.あり"
        Me.RadioButton219.Text = "2.あり"
        Me.RadioButton219.UseVisualStyleBackColor = True
        '
        'RadioButton220
        '
        Me.RadioButton220.AutoSize = True
        Me.RadioButton220.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton220.Name = "RadioButton220"
        Me.RadioButton220.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton220.TabIndex = 0
        Me.RadioButton220.TabStop = True
        Me.RadioButton220.Tag = "詳細_通所リハ_入浴介助,varchar,50,1.なし"
        Me.RadioButton220.Text = "1.なし"
        Me.RadioButton220.UseVisualStyleBackColor = True
        '
        'Panel64
        '
        Me.Panel64.Controls.Add(Me.RadioButton221)
        Me.Panel64.Controls.Add(Me.RadioButton222)
        Me.Panel64.Location = New System.Drawing.Point(178, 55)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(297, 20)
        Me.Panel64.TabIndex = 11
        '
        'RadioButton221
        '
        Me.RadioButton221.AutoSize = True
        Me.RadioButton221.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton221.Name = "RadioButton221"
        Me.RadioButton221.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton221.TabIndex = 1
        Me.RadioButton221.TabStop = True
        Me.RadioButton221.Tag = "詳細_通所リハ_時間延長,varchar,50,2.対応可"
        Me.RadioButton221.Text = "2.対応可"
        Me.RadioButton221.UseVisualStyleBackColor = True
        '
        'RadioButton222
        '
        Me.RadioButton222.AutoSize = True
        Me.RadioButton222.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton222.Name = "RadioButton222"
        Me.RadioButton222.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton222.TabIndex = 0
        Me.RadioButton222.TabStop = True
        Me.RadioButton222.Tag = "詳細_通所リハ_時間延長,varchar,50,1.対応不可"
        Me.RadioButton222.Text = "1.対応不可"
        Me.RadioButton222.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(15, 240)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(101, 12)
        Me.Label87.TabIndex = 7
        Me.Label87.Text = "口腔機能向上体制"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(15, 220)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(77, 12)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "栄養改善体制"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(15, 200)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(161, 12)
        Me.Label92.TabIndex = 5
        Me.Label92.Text = "若年性認知症利用者受入加算"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(15, 100)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(77, 12)
        Me.Label93.TabIndex = 4
        Me.Label93.Text = "入浴介助体制"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(15, 60)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(114, 12)
        Me.Label94.TabIndex = 3
        Me.Label94.Text = "時間延長サービス体制"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(6, 265)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox5.TabIndex = 27
        Me.CheckBox5.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'grp17_福祉用具
        '
        Me.grp17_福祉用具.Controls.Add(Me.GroupBox25)
        Me.grp17_福祉用具.Location = New System.Drawing.Point(3, 6956)
        Me.grp17_福祉用具.Name = "grp17_福祉用具"
        Me.grp17_福祉用具.Size = New System.Drawing.Size(915, 111)
        Me.grp17_福祉用具.TabIndex = 98
        Me.grp17_福祉用具.TabStop = False
        Me.grp17_福祉用具.Text = "17.福祉用具貸与"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Panel156)
        Me.GroupBox25.Controls.Add(Me.Label251)
        Me.GroupBox25.Controls.Add(Me.Panel157)
        Me.GroupBox25.Controls.Add(Me.Label252)
        Me.GroupBox25.Controls.Add(Me.Panel56)
        Me.GroupBox25.Controls.Add(Me.Label67)
        Me.GroupBox25.Location = New System.Drawing.Point(275, 20)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(634, 81)
        Me.GroupBox25.TabIndex = 21
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "その他該当する体制等"
        '
        'Panel156
        '
        Me.Panel156.Controls.Add(Me.RadioButton354)
        Me.Panel156.Controls.Add(Me.RadioButton355)
        Me.Panel156.Location = New System.Drawing.Point(167, 56)
        Me.Panel156.Name = "Panel156"
        Me.Panel156.Size = New System.Drawing.Size(297, 20)
        Me.Panel156.TabIndex = 24
        '
        'RadioButton354
        '
        Me.RadioButton354.AutoSize = True
        Me.RadioButton354.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton354.Name = "RadioButton354"
        Me.RadioButton354.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton354.TabIndex = 1
        Me.RadioButton354.TabStop = True
        Me.RadioButton354.Tag = "詳細_福祉用具_中山間地域加算_規模,varchar,10,2.該当"
        Me.RadioButton354.Text = "2.該当"
        Me.RadioButton354.UseVisualStyleBackColor = True
        '
        'RadioButton355
        '
        Me.RadioButton355.AutoSize = True
        Me.RadioButton355.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton355.Name = "RadioButton355"
        Me.RadioButton355.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton355.TabIndex = 0
        Me.RadioButton355.TabStop = True
        Me.RadioButton355.Tag = "詳細_福祉用具_中山間地域加算_規模,varchar,10,1.非該当"
        Me.RadioButton355.Text = "1.非該当"
        Me.RadioButton355.UseVisualStyleBackColor = True
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(16, 61)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(121, 12)
        Me.Label251.TabIndex = 23
        Me.Label251.Text = "中山間地域加算(規模)"
        '
        'Panel157
        '
        Me.Panel157.Controls.Add(Me.RadioButton356)
        Me.Panel157.Controls.Add(Me.RadioButton357)
        Me.Panel157.Location = New System.Drawing.Point(167, 36)
        Me.Panel157.Name = "Panel157"
        Me.Panel157.Size = New System.Drawing.Size(297, 20)
        Me.Panel157.TabIndex = 22
        '
        'RadioButton356
        '
        Me.RadioButton356.AutoSize = True
        Me.RadioButton356.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton356.Name = "RadioButton356"
        Me.RadioButton356.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton356.TabIndex = 1
        Me.RadioButton356.TabStop = True
        Me.RadioButton356.Tag = "詳細_福祉用具_中山間地域加算_地域,varchar,10,2.該当"
        Me.RadioButton356.Text = "2.該当"
        Me.RadioButton356.UseVisualStyleBackColor = True
        '
        'RadioButton357
        '
        Me.RadioButton357.AutoSize = True
        Me.RadioButton357.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton357.Name = "RadioButton357"
        Me.RadioButton357.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton357.TabIndex = 0
        Me.RadioButton357.TabStop = True
        Me.RadioButton357.Tag = "詳細_福祉用具_中山間地域加算_地域,varchar,10,1.非該当"
        Me.RadioButton357.Text = "1.非該当"
        Me.RadioButton357.UseVisualStyleBackColor = True
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(16, 41)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(121, 12)
        Me.Label252.TabIndex = 21
        Me.Label252.Text = "中山間地域加算(地域)"
        '
        'Panel56
        '
        Me.Panel56.Controls.Add(Me.RadioButton195)
        Me.Panel56.Controls.Add(Me.RadioButton196)
        Me.Panel56.Location = New System.Drawing.Point(167, 16)
        Me.Panel56.Name = "Panel56"
        Me.Panel56.Size = New System.Drawing.Size(297, 20)
        Me.Panel56.TabIndex = 9
        '
        'RadioButton195
        '
        Me.RadioButton195.AutoSize = True
        Me.RadioButton195.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton195.Name = "RadioButton195"
        Me.RadioButton195.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton195.TabIndex = 1
        Me.RadioButton195.TabStop = True
        Me.RadioButton195.Tag = "詳細_福祉用具_特別地域,varchar,10,2.あり"
        Me.RadioButton195.Text = "2.あり"
        Me.RadioButton195.UseVisualStyleBackColor = True
        '
        'RadioButton196
        '
        Me.RadioButton196.AutoSize = True
        Me.RadioButton196.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton196.Name = "RadioButton196"
        Me.RadioButton196.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton196.TabIndex = 0
        Me.RadioButton196.TabStop = True
        Me.RadioButton196.Tag = "詳細_福祉用具_特別地域,varchar,10,1.なし"
        Me.RadioButton196.Text = "1.なし"
        Me.RadioButton196.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(16, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(77, 12)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "特別地域加算"
        '
        'grp23_短期医療
        '
        Me.grp23_短期医療.Controls.Add(Me.GroupBox8)
        Me.grp23_短期医療.Controls.Add(Me.GroupBox9)
        Me.grp23_短期医療.Controls.Add(Me.GroupBox10)
        Me.grp23_短期医療.Location = New System.Drawing.Point(3, 8926)
        Me.grp23_短期医療.Name = "grp23_短期医療"
        Me.grp23_短期医療.Size = New System.Drawing.Size(915, 414)
        Me.grp23_短期医療.TabIndex = 97
        Me.grp23_短期医療.TabStop = False
        Me.grp23_短期医療.Text = "23.短期入所医療"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.radio短期医療_人員区分_6)
        Me.GroupBox8.Controls.Add(Me.radio短期医療_人員区分_5)
        Me.GroupBox8.Controls.Add(Me.radio短期医療_人員区分_4)
        Me.GroupBox8.Controls.Add(Me.radio短期医療_人員区分_3)
        Me.GroupBox8.Controls.Add(Me.radio短期医療_人員区分_2)
        Me.GroupBox8.Controls.Add(Me.radio短期医療_人員区分_1)
        Me.GroupBox8.Location = New System.Drawing.Point(168, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(117, 146)
        Me.GroupBox8.TabIndex = 41
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "人員配置区分"
        '
        'radio短期医療_人員区分_6
        '
        Me.radio短期医療_人員区分_6.AutoSize = True
        Me.radio短期医療_人員区分_6.Location = New System.Drawing.Point(8, 121)
        Me.radio短期医療_人員区分_6.Name = "radio短期医療_人員区分_6"
        Me.radio短期医療_人員区分_6.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_人員区分_6.TabIndex = 8
        Me.radio短期医療_人員区分_6.TabStop = True
        Me.radio短期医療_人員区分_6.Tag = ""
        Me.radio短期医療_人員区分_6.Text = "7.Ⅵ型"
        Me.radio短期医療_人員区分_6.UseVisualStyleBackColor = True
        '
        'radio短期医療_人員区分_5
        '
        Me.radio短期医療_人員区分_5.AutoSize = True
        Me.radio短期医療_人員区分_5.Location = New System.Drawing.Point(8, 100)
        Me.radio短期医療_人員区分_5.Name = "radio短期医療_人員区分_5"
        Me.radio短期医療_人員区分_5.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_人員区分_5.TabIndex = 7
        Me.radio短期医療_人員区分_5.TabStop = True
        Me.radio短期医療_人員区分_5.Tag = ""
        Me.radio短期医療_人員区分_5.Text = "6.Ⅴ型"
        Me.radio短期医療_人員区分_5.UseVisualStyleBackColor = True
        '
        'radio短期医療_人員区分_4
        '
        Me.radio短期医療_人員区分_4.AutoSize = True
        Me.radio短期医療_人員区分_4.Location = New System.Drawing.Point(8, 78)
        Me.radio短期医療_人員区分_4.Name = "radio短期医療_人員区分_4"
        Me.radio短期医療_人員区分_4.Size = New System.Drawing.Size(55, 16)
        Me.radio短期医療_人員区分_4.TabIndex = 6
    End Sub
End Class
