Partial Public Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        '
        'MyTime29
        '
        Me.MyTime29.Location = New System.Drawing.Point(111, 26)
        Me.MyTime29.Name = "MyTime29"
        Me.MyTime29.Size = New System.Drawing.Size(38, 19)
        Me.MyTime29.TabIndex = 130
        Me.MyTime29.Tag = "詳細_介護予防通所リハ_単位2_終了時間,datetime"
        '
        'MyTime30
        '
        Me.MyTime30.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime30.Location = New System.Drawing.Point(48, 26)
        Me.MyTime30.Name = "MyTime30"
        Me.MyTime30.Size = New System.Drawing.Size(38, 19)
        Me.MyTime30.TabIndex = 128
        Me.MyTime30.Tag = "詳細_介護予防通所リハ_単位2_開始時間,datetime"
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.Location = New System.Drawing.Point(90, 30)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(17, 12)
        Me.Label315.TabIndex = 129
        Me.Label315.Text = "～"
        '
        'MyTime11
        '
        Me.MyTime11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime11.Location = New System.Drawing.Point(113, 27)
        Me.MyTime11.Name = "MyTime11"
        Me.MyTime11.Size = New System.Drawing.Size(38, 19)
        Me.MyTime11.TabIndex = 32
        Me.MyTime11.Tag = "詳細_介護予防通所リハ_終了時間,datetime"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(92, 31)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(17, 12)
        Me.Label201.TabIndex = 31
        Me.Label201.Text = "～"
        '
        'MyTime12
        '
        Me.MyTime12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime12.Location = New System.Drawing.Point(50, 27)
        Me.MyTime12.Name = "MyTime12"
        Me.MyTime12.Size = New System.Drawing.Size(38, 19)
        Me.MyTime12.TabIndex = 30
        Me.MyTime12.Tag = "詳細_介護予防通所リハ_開始時間,datetime"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(19, 31)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(29, 12)
        Me.Label202.TabIndex = 29
        Me.Label202.Text = "営業"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Panel431)
        Me.GroupBox29.Controls.Add(Me.Label683)
        Me.GroupBox29.Controls.Add(Me.Panel385)
        Me.GroupBox29.Controls.Add(Me.Label640)
        Me.GroupBox29.Controls.Add(Me.Panel380)
        Me.GroupBox29.Controls.Add(Me.Label635)
        Me.GroupBox29.Controls.Add(Me.Panel277)
        Me.GroupBox29.Controls.Add(Me.Label426)
        Me.GroupBox29.Controls.Add(Me.Panel221)
        Me.GroupBox29.Controls.Add(Me.Label351)
        Me.GroupBox29.Controls.Add(Me.Panel154)
        Me.GroupBox29.Controls.Add(Me.Label249)
        Me.GroupBox29.Controls.Add(Me.Panel54)
        Me.GroupBox29.Controls.Add(Me.Label95)
        Me.GroupBox29.Controls.Add(Me.Panel155)
        Me.GroupBox29.Controls.Add(Me.Label250)
        Me.GroupBox29.Controls.Add(Me.Panel55)
        Me.GroupBox29.Controls.Add(Me.Panel57)
        Me.GroupBox29.Controls.Add(Me.Panel65)
        Me.GroupBox29.Controls.Add(Me.Panel66)
        Me.GroupBox29.Controls.Add(Me.Label96)
        Me.GroupBox29.Controls.Add(Me.Label97)
        Me.GroupBox29.Controls.Add(Me.Label153)
        Me.GroupBox29.Controls.Add(Me.Label154)
        Me.GroupBox29.Location = New System.Drawing.Point(333, 20)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(576, 320)
        Me.GroupBox29.TabIndex = 21
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "その他該当する体制等"
        '
        'Panel431
        '
        Me.Panel431.Controls.Add(Me.RadioButton1082)
        Me.Panel431.Controls.Add(Me.RadioButton1083)
        Me.Panel431.Controls.Add(Me.RadioButton1084)
        Me.Panel431.Location = New System.Drawing.Point(180, 260)
        Me.Panel431.Name = "Panel431"
        Me.Panel431.Size = New System.Drawing.Size(297, 20)
        Me.Panel431.TabIndex = 166
        '
        'RadioButton1082
        '
        Me.RadioButton1082.AutoSize = True
        Me.RadioButton1082.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1082.Name = "RadioButton1082"
        Me.RadioButton1082.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1082.TabIndex = 10
        Me.RadioButton1082.TabStop = True
        Me.RadioButton1082.Tag = "詳細_介護予防通所リハ_介護職員等特定処遇改善加算,varchar,10,2.加算Ⅰ"
        Me.RadioButton1082.Text = "2.加算Ⅰ"
        Me.RadioButton1082.UseVisualStyleBackColor = True
        '
        'RadioButton1083
        '
        Me.RadioButton1083.AutoSize = True
        Me.RadioButton1083.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton1083.Name = "RadioButton1083"
        Me.RadioButton1083.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton1083.TabIndex = 11
        Me.RadioButton1083.TabStop = True
        Me.RadioButton1083.Tag = "詳細_介護予防通所リハ_介護職員等特定処遇改善加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton1083.Text = "3.加算Ⅱ"
        Me.RadioButton1083.UseVisualStyleBackColor = True
        '
        'RadioButton1084
        '
        Me.RadioButton1084.AutoSize = True
        Me.RadioButton1084.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1084.Name = "RadioButton1084"
        Me.RadioButton1084.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1084.TabIndex = 5
        Me.RadioButton1084.TabStop = True
        Me.RadioButton1084.Tag = "詳細_介護予防通所リハ_介護職員等特定処遇改善加算,varchar,10,1.なし"
        Me.RadioButton1084.Text = "1.なし"
        Me.RadioButton1084.UseVisualStyleBackColor = True
        '
        'Label683
        '
        Me.Label683.AutoSize = True
        Me.Label683.Location = New System.Drawing.Point(15, 260)
        Me.Label683.Name = "Label683"
        Me.Label683.Size = New System.Drawing.Size(161, 24)
        Me.Label683.TabIndex = 165
        Me.Label683.Text = "介護職員等特定処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（令和元年10月開始）"
        '
        'Panel385
        '
        Me.Panel385.Controls.Add(Me.RadioButton1015)
        Me.Panel385.Controls.Add(Me.RadioButton1019)
        Me.Panel385.Location = New System.Drawing.Point(179, 55)
        Me.Panel385.Name = "Panel385"
        Me.Panel385.Size = New System.Drawing.Size(353, 20)
        Me.Panel385.TabIndex = 71
        '
        'RadioButton1015
        '
        Me.RadioButton1015.AutoSize = True
        Me.RadioButton1015.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton1015.Name = "RadioButton1015"
        Me.RadioButton1015.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1015.TabIndex = 2
        Me.RadioButton1015.TabStop = True
        Me.RadioButton1015.Tag = "詳細_介護予防通所リハ_リハビリマネジメント加算,varchar,50,2.あり"
        Me.RadioButton1015.Text = "2.あり"
        Me.RadioButton1015.UseVisualStyleBackColor = True
        '
        'RadioButton1019
        '
        Me.RadioButton1019.AutoSize = True
        Me.RadioButton1019.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1019.Name = "RadioButton1019"
        Me.RadioButton1019.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1019.TabIndex = 0
        Me.RadioButton1019.TabStop = True
        Me.RadioButton1019.Tag = "詳細_介護予防通所リハ_リハビリマネジメント加算,varchar,50,1.なし"
        Me.RadioButton1019.Text = "1.なし"
        Me.RadioButton1019.UseVisualStyleBackColor = True
        '
        'Label640
        '
        Me.Label640.AutoSize = True
        Me.Label640.Location = New System.Drawing.Point(15, 60)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(159, 12)
        Me.Label640.TabIndex = 70
        Me.Label640.Text = "リハビリテーションマネジメント加算"
        '
        'Panel380
        '
        Me.Panel380.Controls.Add(Me.RadioButton1004)
        Me.Panel380.Controls.Add(Me.RadioButton1014)
        Me.Panel380.Location = New System.Drawing.Point(219, 75)
        Me.Panel380.Name = "Panel380"
        Me.Panel380.Size = New System.Drawing.Size(229, 20)
        Me.Panel380.TabIndex = 69
        '
        'RadioButton1004
        '
        Me.RadioButton1004.AutoSize = True
        Me.RadioButton1004.Location = New System.Drawing.Point(78, 3)
        Me.RadioButton1004.Name = "RadioButton1004"
        Me.RadioButton1004.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton1004.TabIndex = 1
        Me.RadioButton1004.TabStop = True
        Me.RadioButton1004.Tag = "詳細_介護予防通所リハ_生活行為向上リハビリ実施加算,varchar,50,2.あり"
        Me.RadioButton1004.Text = "2.あり"
        Me.RadioButton1004.UseVisualStyleBackColor = True
        '
        'RadioButton1014
        '
        Me.RadioButton1014.AutoSize = True
        Me.RadioButton1014.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1014.Name = "RadioButton1014"
        Me.RadioButton1014.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton1014.TabIndex = 0
        Me.RadioButton1014.TabStop = True
        Me.RadioButton1014.Tag = "詳細_介護予防通所リハ_生活行為向上リハビリ実施加算,varchar,50,1.なし"
        Me.RadioButton1014.Text = "1.なし"
        Me.RadioButton1014.UseVisualStyleBackColor = True
        '
        'Label635
        '
        Me.Label635.AutoSize = True
        Me.Label635.Location = New System.Drawing.Point(15, 80)
        Me.Label635.Name = "Label635"
        Me.Label635.Size = New System.Drawing.Size(201, 12)
        Me.Label635.TabIndex = 68
        Me.Label635.Text = "生活行為向上リハビリテーション実施加算"
        '
        'Panel277
        '
        Me.Panel277.Controls.Add(Me.RadioButton719)
        Me.Panel277.Controls.Add(Me.RadioButton720)
        Me.Panel277.Location = New System.Drawing.Point(179, 175)
        Me.Panel277.Name = "Panel277"
        Me.Panel277.Size = New System.Drawing.Size(297, 20)
        Me.Panel277.TabIndex = 67
        '
        'RadioButton719
        '
        Me.RadioButton719.AutoSize = True
        Me.RadioButton719.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton719.Name = "RadioButton719"
        Me.RadioButton719.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton719.TabIndex = 1
        Me.RadioButton719.TabStop = True
        Me.RadioButton719.Tag = "詳細_介護予防通所リハ_選択的サービス複数実施加算,varchar,50,2.あり"
        Me.RadioButton719.Text = "2.あり"
        Me.RadioButton719.UseVisualStyleBackColor = True
        '
        'RadioButton720
        '
        Me.RadioButton720.AutoSize = True
        Me.RadioButton720.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton720.Name = "RadioButton720"
        Me.RadioButton720.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton720.TabIndex = 0
        Me.RadioButton720.TabStop = True
        Me.RadioButton720.Tag = "詳細_介護予防通所リハ_選択的サービス複数実施加算,varchar,50,1.なし"
        Me.RadioButton720.Text = "1.なし"
        Me.RadioButton720.UseVisualStyleBackColor = True
        '
        'Label426
        '
        Me.Label426.AutoSize = True
        Me.Label426.Location = New System.Drawing.Point(15, 180)
        Me.Label426.Name = "Label426"
        Me.Label426.Size = New System.Drawing.Size(150, 12)
        Me.Label426.TabIndex = 66
        Me.Label426.Text = "選択的サービス複数実施加算"
        '
        'Panel221
        '
        Me.Panel221.Controls.Add(Me.RadioButton853)
        Me.Panel221.Controls.Add(Me.RadioButton722)
        Me.Panel221.Controls.Add(Me.RadioButton536)
        Me.Panel221.Controls.Add(Me.RadioButton537)
        Me.Panel221.Controls.Add(Me.RadioButton538)
        Me.Panel221.Controls.Add(Me.RadioButton539)
        Me.Panel221.Location = New System.Drawing.Point(159, 235)
        Me.Panel221.Name = "Panel221"
        Me.Panel221.Size = New System.Drawing.Size(406, 20)
        Me.Panel221.TabIndex = 63
        '
        'RadioButton853
        '
        Me.RadioButton853.AutoSize = True
        Me.RadioButton853.Location = New System.Drawing.Point(55, 3)
        Me.RadioButton853.Name = "RadioButton853"
        Me.RadioButton853.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton853.TabIndex = 10
        Me.RadioButton853.TabStop = True
        Me.RadioButton853.Tag = "詳細_介護予防通所リハ_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton853.Text = "6.加算Ⅰ"
        Me.RadioButton853.UseVisualStyleBackColor = True
        '
        'RadioButton722
        '
        Me.RadioButton722.AutoSize = True
        Me.RadioButton722.Location = New System.Drawing.Point(122, 3)
        Me.RadioButton722.Name = "RadioButton722"
        Me.RadioButton722.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton722.TabIndex = 9
        Me.RadioButton722.TabStop = True
        Me.RadioButton722.Tag = "詳細_介護予防通所リハ_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton722.Text = "5.加算Ⅱ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton722.UseVisualStyleBackColor = True
        '
        'RadioButton536
        '
        Me.RadioButton536.AutoSize = True
        Me.RadioButton536.Location = New System.Drawing.Point(335, 3)
        Me.RadioButton536.Name = "RadioButton536"
        Me.RadioButton536.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton536.TabIndex = 8
        Me.RadioButton536.TabStop = True
        Me.RadioButton536.Tag = "詳細_介護予防通所リハ_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton536.Text = "4.加算Ⅴ"
        Me.RadioButton536.UseVisualStyleBackColor = True
        '
        'RadioButton537
        '
        Me.RadioButton537.AutoSize = True
        Me.RadioButton537.Location = New System.Drawing.Point(264, 3)
        Me.RadioButton537.Name = "RadioButton537"
        Me.RadioButton537.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton537.TabIndex = 7
        Me.RadioButton537.TabStop = True
        Me.RadioButton537.Tag = "詳細_介護予防通所リハ_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton537.Text = "3.加算Ⅳ"
        Me.RadioButton537.UseVisualStyleBackColor = True
        '
        'RadioButton538
        '
        Me.RadioButton538.AutoSize = True
        Me.RadioButton538.Location = New System.Drawing.Point(193, 3)
        Me.RadioButton538.Name = "RadioButton538"
        Me.RadioButton538.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton538.TabIndex = 6
        Me.RadioButton538.TabStop = True
        Me.RadioButton538.Tag = "詳細_介護予防通所リハ_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton538.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton538.UseVisualStyleBackColor = True
        '
        'RadioButton539
        '
        Me.RadioButton539.AutoSize = True
        Me.RadioButton539.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton539.Name = "RadioButton539"
        Me.RadioButton539.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton539.TabIndex = 5
        Me.RadioButton539.TabStop = True
        Me.RadioButton539.Tag = "詳細_介護予防通所リハ_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton539.Text = "1.なし"
        Me.RadioButton539.UseVisualStyleBackColor = True
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.Location = New System.Drawing.Point(15, 241)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(125, 12)
        Me.Label351.TabIndex = 62
        Me.Label351.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel154
        '
        Me.Panel154.Controls.Add(Me.RadioButton721)
        Me.Panel154.Controls.Add(Me.RadioButton349)
        Me.Panel154.Controls.Add(Me.RadioButton350)
        Me.Panel154.Controls.Add(Me.RadioButton351)
        Me.Panel154.Location = New System.Drawing.Point(179, 215)
        Me.Panel154.Name = "Panel154"
        Me.Panel154.Size = New System.Drawing.Size(358, 20)
        Me.Panel154.TabIndex = 61
        '
        'RadioButton721
        '
        Me.RadioButton721.AutoSize = True
        Me.RadioButton721.Location = New System.Drawing.Point(93, 2)
        Me.RadioButton721.Name = "RadioButton721"
        Me.RadioButton721.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton721.TabIndex = 3
        Me.RadioButton721.TabStop = True
        Me.RadioButton721.Tag = "詳細_介護予防通所リハ_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton721.Text = "4.加算Ⅰイ"
        Me.RadioButton721.UseVisualStyleBackColor = True
        '
        'RadioButton349
        '
        Me.RadioButton349.AutoSize = True
        Me.RadioButton349.Location = New System.Drawing.Point(273, 2)
        Me.RadioButton349.Name = "RadioButton349"
        Me.RadioButton349.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton349.TabIndex = 2
        Me.RadioButton349.TabStop = True
        Me.RadioButton349.Tag = "詳細_介護予防通所リハ_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton349.Text = "3.加算Ⅱ"
        Me.RadioButton349.UseVisualStyleBackColor = True
        '
        'RadioButton350
        '
        Me.RadioButton350.AutoSize = True
        Me.RadioButton350.Location = New System.Drawing.Point(183, 2)
        Me.RadioButton350.Name = "RadioButton350"
        Me.RadioButton350.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton350.TabIndex = 1
        Me.RadioButton350.TabStop = True
        Me.RadioButton350.Tag = "詳細_介護予防通所リハ_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton350.Text = "2.加算Ⅰロ"
        Me.RadioButton350.UseVisualStyleBackColor = True
        '
        'RadioButton351
        '
        Me.RadioButton351.AutoSize = True
        Me.RadioButton351.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton351.Name = "RadioButton351"
        Me.RadioButton351.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton351.TabIndex = 0
        Me.RadioButton351.TabStop = True
        Me.RadioButton351.Tag = "詳細_介護予防通所リハ_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton351.Text = "1.なし"
        Me.RadioButton351.UseVisualStyleBackColor = True
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(15, 220)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(138, 12)
        Me.Label249.TabIndex = 60
        Me.Label249.Text = "サービス提供体制強化加算"
        '
        'Panel54
        '
        Me.Panel54.Controls.Add(Me.RadioButton201)
        Me.Panel54.Controls.Add(Me.RadioButton187)
        Me.Panel54.Controls.Add(Me.RadioButton188)
        Me.Panel54.Controls.Add(Me.RadioButton189)
        Me.Panel54.Controls.Add(Me.RadioButton191)
        Me.Panel54.Controls.Add(Me.RadioButton199)
        Me.Panel54.Controls.Add(Me.RadioButton200)
        Me.Panel54.Location = New System.Drawing.Point(179, 16)
        Me.Panel54.Name = "Panel54"
        Me.Panel54.Size = New System.Drawing.Size(367, 40)
        Me.Panel54.TabIndex = 50
        '
        'RadioButton201
        '
        Me.RadioButton201.AutoSize = True
        Me.RadioButton201.Location = New System.Drawing.Point(183, 20)
        Me.RadioButton201.Name = "RadioButton201"
        Me.RadioButton201.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton201.TabIndex = 8
        Me.RadioButton201.TabStop = True
        Me.RadioButton201.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,7.言語聴覚士"
        Me.RadioButton201.Text = "7.言語聴覚士"
        Me.RadioButton201.UseVisualStyleBackColor = True
        '
        'RadioButton187
        '
        Me.RadioButton187.AutoSize = True
        Me.RadioButton187.Location = New System.Drawing.Point(93, 21)
        Me.RadioButton187.Name = "RadioButton187"
        Me.RadioButton187.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton187.TabIndex = 7
        Me.RadioButton187.TabStop = True
        Me.RadioButton187.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,6.作業療法士"
        Me.RadioButton187.Text = "6.作業療法士"
        Me.RadioButton187.UseVisualStyleBackColor = True
        '
        'RadioButton188
        '
        Me.RadioButton188.AutoSize = True
        Me.RadioButton188.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton188.Name = "RadioButton188"
        Me.RadioButton188.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton188.TabIndex = 6
        Me.RadioButton188.TabStop = True
        Me.RadioButton188.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,5.理学療法士"
        Me.RadioButton188.Text = "5.理学療法士"
        Me.RadioButton188.UseVisualStyleBackColor = True
        '
        'RadioButton189
        '
        Me.RadioButton189.AutoSize = True
        Me.RadioButton189.Location = New System.Drawing.Point(273, 3)
        Me.RadioButton189.Name = "RadioButton189"
        Me.RadioButton189.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton189.TabIndex = 3
        Me.RadioButton189.TabStop = True
        Me.RadioButton189.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,4.介護職員"
        Me.RadioButton189.Text = "4.介護職員"
        Me.RadioButton189.UseVisualStyleBackColor = True
        '
        'RadioButton191
        '
        Me.RadioButton191.AutoSize = True
        Me.RadioButton191.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton191.Name = "RadioButton191"
        Me.RadioButton191.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton191.TabIndex = 2
        Me.RadioButton191.TabStop = True
        Me.RadioButton191.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,3.看護職員"
        Me.RadioButton191.Text = "3.看護職員"
        Me.RadioButton191.UseVisualStyleBackColor = True
        '
        'RadioButton199
        '
        Me.RadioButton199.AutoSize = True
        Me.RadioButton199.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton199.Name = "RadioButton199"
        Me.RadioButton199.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton199.TabIndex = 1
        Me.RadioButton199.TabStop = True
        Me.RadioButton199.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,2.医師"
        Me.RadioButton199.Text = "2.医師"
        Me.RadioButton199.UseVisualStyleBackColor = True
        '
        'RadioButton200
        '
        Me.RadioButton200.AutoSize = True
        Me.RadioButton200.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton200.Name = "RadioButton200"
        Me.RadioButton200.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton200.TabIndex = 0
        Me.RadioButton200.TabStop = True
        Me.RadioButton200.Tag = "詳細_介護予防通所リハ_職員欠員,varchar,50,1.なし"
        Me.RadioButton200.Text = "1.なし"
        Me.RadioButton200.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(15, 20)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(148, 12)
        Me.Label95.TabIndex = 17
        Me.Label95.Text = "職員の欠員による減算の状況"
        '
        'Panel155
        '
        Me.Panel155.Controls.Add(Me.RadioButton352)
        Me.Panel155.Controls.Add(Me.RadioButton353)
        Me.Panel155.Location = New System.Drawing.Point(179, 95)
        Me.Panel155.Name = "Panel155"
        Me.Panel155.Size = New System.Drawing.Size(297, 20)
        Me.Panel155.TabIndex = 59
        '
        'RadioButton352
        '
        Me.RadioButton352.AutoSize = True
        Me.RadioButton352.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton352.Name = "RadioButton352"
        Me.RadioButton352.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton352.TabIndex = 1
        Me.RadioButton352.TabStop = True
        Me.RadioButton352.Tag = "詳細_介護予防通所リハ_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton352.Text = "2.あり"
        Me.RadioButton352.UseVisualStyleBackColor = True
        '
        'RadioButton353
        '
        Me.RadioButton353.AutoSize = True
        Me.RadioButton353.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton353.Name = "RadioButton353"
        Me.RadioButton353.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton353.TabIndex = 0
        Me.RadioButton353.TabStop = True
        Me.RadioButton353.Tag = "詳細_介護予防通所リハ_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton353.Text = "1.なし"
        Me.RadioButton353.UseVisualStyleBackColor = True
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(15, 100)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(161, 12)
        Me.Label250.TabIndex = 58
        Me.Label250.Text = "若年性認知症利用者受入加算"
        '
        'Panel55
        '
        Me.Panel55.Controls.Add(Me.RadioButton192)
        Me.Panel55.Controls.Add(Me.RadioButton193)
        Me.Panel55.Location = New System.Drawing.Point(179, 115)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(297, 20)
        Me.Panel55.TabIndex = 16
        '
        'RadioButton192
        '
        Me.RadioButton192.AutoSize = True
        Me.RadioButton192.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton192.Name = "RadioButton192"
        Me.RadioButton192.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton192.TabIndex = 1
        Me.RadioButton192.TabStop = True
        Me.RadioButton192.Tag = "詳細_介護予防通所リハ_運動器機能,varchar,50,2.あり"
        Me.RadioButton192.Text = "2.あり"
        Me.RadioButton192.UseVisualStyleBackColor = True
        '
        'RadioButton193
        '
        Me.RadioButton193.AutoSize = True
        Me.RadioButton193.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton193.Name = "RadioButton193"
        Me.RadioButton193.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton193.TabIndex = 0
        Me.RadioButton193.TabStop = True
        Me.RadioButton193.Tag = "詳細_介護予防通所リハ_運動器機能,varchar,50,1.なし"
        Me.RadioButton193.Text = "1.なし"
        Me.RadioButton193.UseVisualStyleBackColor = True
        '
        'Panel57
        '
        Me.Panel57.Controls.Add(Me.RadioButton194)
        Me.Panel57.Controls.Add(Me.RadioButton197)
        Me.Panel57.Location = New System.Drawing.Point(179, 195)
        Me.Panel57.Name = "Panel57"
        Me.Panel57.Size = New System.Drawing.Size(297, 20)
        Me.Panel57.TabIndex = 13
        '
        'RadioButton194
        '
        Me.RadioButton194.AutoSize = True
        Me.RadioButton194.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton194.Name = "RadioButton194"
        Me.RadioButton194.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton194.TabIndex = 1
        Me.RadioButton194.TabStop = True
        Me.RadioButton194.Tag = "詳細_介護予防通所リハ_事業所評価,varchar,50,2.あり"
        Me.RadioButton194.Text = "2.あり"
        Me.RadioButton194.UseVisualStyleBackColor = True
        '
        'RadioButton197
        '
        Me.RadioButton197.AutoSize = True
        Me.RadioButton197.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton197.Name = "RadioButton197"
        Me.RadioButton197.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton197.TabIndex = 0
        Me.RadioButton197.TabStop = True
        Me.RadioButton197.Tag = "詳細_介護予防通所リハ_事業所評価,varchar,50,1.なし"
        Me.RadioButton197.Text = "1.なし"
        Me.RadioButton197.UseVisualStyleBackColor = True
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.RadioButton198)
        Me.Panel65.Controls.Add(Me.RadioButton223)
        Me.Panel65.Location = New System.Drawing.Point(179, 155)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(297, 20)
        Me.Panel65.TabIndex = 12
        '
        'RadioButton198
        '
        Me.RadioButton198.AutoSize = True
        Me.RadioButton198.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton198.Name = "RadioButton198"
        Me.RadioButton198.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton198.TabIndex = 1
        Me.RadioButton198.TabStop = True
        Me.RadioButton198.Tag = "詳細_介護予防通所リハ_口腔機能,varchar,50,2.あり"
        Me.RadioButton198.Text = "2.あり"
        Me.RadioButton198.UseVisualStyleBackColor = True
        '
        'RadioButton223
        '
        Me.RadioButton223.AutoSize = True
        Me.RadioButton223.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton223.Name = "RadioButton223"
        Me.RadioButton223.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton223.TabIndex = 0
        Me.RadioButton223.TabStop = True
        Me.RadioButton223.Tag = "詳細_介護予防通所リハ_口腔機能,varchar,50,1.なし"
        Me.RadioButton223.Text = "1.なし"
        Me.RadioButton223.UseVisualStyleBackColor = True
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.RadioButton226)
        Me.Panel66.Controls.Add(Me.RadioButton227)
        Me.Panel66.Location = New System.Drawing.Point(179, 135)
        Me.Panel66.Name = "Panel66"
        Me.Panel66.Size = New System.Drawing.Size(297, 20)
        Me.Panel66.TabIndex = 11
        '
        'RadioButton226
        '
        Me.RadioButton226.AutoSize = True
        Me.RadioButton226.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton226.Name = "RadioButton226"
        Me.RadioButton226.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton226.TabIndex = 1
        Me.RadioButton226.TabStop = True
        Me.RadioButton226.Tag = "詳細_介護予防通所リハ_栄養改善体制,varchar,50,2.あり"
        Me.RadioButton226.Text = "2.あり"
        Me.RadioButton226.UseVisualStyleBackColor = True
        '
        'RadioButton227
        '
        Me.RadioButton227.AutoSize = True
        Me.RadioButton227.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton227.Name = "RadioButton227"
        Me.RadioButton227.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton227.TabIndex = 0
        Me.RadioButton227.TabStop = True
        Me.RadioButton227.Tag = "詳細_介護予防通所リハ_栄養改善体制,varchar,50,1.なし"
        Me.RadioButton227.Text = "1.なし"
        Me.RadioButton227.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(15, 120)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(113, 12)
        Me.Label96.TabIndex = 8
        Me.Label96.Text = "運動器機能向上体制"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(15, 200)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(155, 12)
        Me.Label97.TabIndex = 5
        Me.Label97.Text = "事業所評価加算[申出]の有無"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(15, 160)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(101, 12)
        Me.Label153.TabIndex = 4
        Me.Label153.Text = "口腔機能向上体制"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(15, 140)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(77, 12)
        Me.Label154.TabIndex = 3
        Me.Label154.Text = "栄養改善体制"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(27, 293)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox8.TabIndex = 33
        Me.CheckBox8.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'grp16_通所リハ
        '
        Me.grp16_通所リハ.Controls.Add(Me.GroupBox51)
        Me.grp16_通所リハ.Controls.Add(Me.GroupBox32)
        Me.grp16_通所リハ.Controls.Add(Me.MyTime3)
        Me.grp16_通所リハ.Controls.Add(Me.Label193)
        Me.grp16_通所リハ.Controls.Add(Me.MyTime4)
        Me.grp16_通所リハ.Controls.Add(Me.Label194)
        Me.grp16_通所リハ.Controls.Add(Me.GroupBox31)
        Me.grp16_通所リハ.Controls.Add(Me.CheckBox5)
        Me.grp16_通所リハ.Location = New System.Drawing.Point(3, 6167)
        Me.grp16_通所リハ.Name = "grp16_通所リハ"
        Me.grp16_通所リハ.Size = New System.Drawing.Size(920, 424)
        Me.grp16_通所リハ.TabIndex = 121
        Me.grp16_通所リハ.TabStop = False
        Me.grp16_通所リハ.Text = "16.通所リハビリテーション"
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.Panel85)
        Me.GroupBox51.Location = New System.Drawing.Point(166, 13)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox51.TabIndex = 140
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "提供時間"
        '
        'Panel85
        '
        Me.Panel85.Controls.Add(Me.Label298)
        Me.Panel85.Controls.Add(Me.MyTime17)
        Me.Panel85.Controls.Add(Me.MyTime13)
        Me.Panel85.Controls.Add(Me.Label299)
        Me.Panel85.Controls.Add(Me.Label300)
        Me.Panel85.Controls.Add(Me.MyTime18)
        Me.Panel85.Controls.Add(Me.MyTime14)
        Me.Panel85.Controls.Add(Me.Label301)
        Me.Panel85.Controls.Add(Me.Label302)
        Me.Panel85.Controls.Add(Me.MyTime15)
        Me.Panel85.Controls.Add(Me.MyTime16)
        Me.Panel85.Controls.Add(Me.Label303)
        Me.Panel85.Location = New System.Drawing.Point(5, 12)
        Me.Panel85.Name = "Panel85"
        Me.Panel85.Size = New System.Drawing.Size(160, 72)
        Me.Panel85.TabIndex = 136
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Location = New System.Drawing.Point(8, 6)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(35, 12)
        Me.Label298.TabIndex = 123
        Me.Label298.Text = "単位1"
        '
        'MyTime17
        '
        Me.MyTime17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime17.Location = New System.Drawing.Point(111, 48)
        Me.MyTime17.Name = "MyTime17"
        Me.MyTime17.Size = New System.Drawing.Size(38, 19)
        Me.MyTime17.TabIndex = 134
        Me.MyTime17.Tag = "詳細_通所リハ_単位3_終了時間,datetime"
        '
        'MyTime13
        '
        Me.MyTime13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime13.Location = New System.Drawing.Point(48, 3)
        Me.MyTime13.Name = "MyTime13"
        Me.MyTime13.Size = New System.Drawing.Size(38, 19)
        Me.MyTime13.TabIndex = 124
        Me.MyTime13.Tag = "詳細_通所リハ_単位1_開始時間,datetime"
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Location = New System.Drawing.Point(90, 52)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(17, 12)
        Me.Label299.TabIndex = 133
        Me.Label299.Text = "～"
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Location = New System.Drawing.Point(90, 7)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(17, 12)
        Me.Label300.TabIndex = 125
        Me.Label300.Text = "～"
        '
        'MyTime18
        '
        Me.MyTime18.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime18.Location = New System.Drawing.Point(48, 48)
        Me.MyTime18.Name = "MyTime18"
        Me.MyTime18.Size = New System.Drawing.Size(38, 19)
        Me.MyTime18.TabIndex = 132
        Me.MyTime18.Tag = "詳細_通所リハ_単位3_開始時間,datetime"
        '
        'MyTime14
        '
        Me.MyTime14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime14.Location = New System.Drawing.Point(111, 3)
        Me.MyTime14.Name = "MyTime14"
        Me.MyTime14.Size = New System.Drawing.Size(38, 19)
        Me.MyTime14.TabIndex = 126
        Me.MyTime14.Tag = "詳細_通所リハ_単位1_終了時間,datetime"
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Location = New System.Drawing.Point(8, 51)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(35, 12)
        Me.Label301.TabIndex = 131
        Me.Label301.Text = "単位3"
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(8, 29)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(35, 12)
        Me.Label302.TabIndex = 127
        Me.Label302.Text = "単位2"
        '
        'MyTime15
        '
        Me.MyTime15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime15.Location = New System.Drawing.Point(111, 26)
        Me.MyTime15.Name = "MyTime15"
        Me.MyTime15.Size = New System.Drawing.Size(38, 19)
        Me.MyTime15.TabIndex = 130
        Me.MyTime15.Tag = "詳細_通所リハ_単位2_終了時間,datetime"
        '
        'MyTime16
        '
        Me.MyTime16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime16.Location = New System.Drawing.Point(48, 26)
        Me.MyTime16.Name = "MyTime16"
        Me.MyTime16.Size = New System.Drawing.Size(38, 19)
        Me.MyTime16.TabIndex = 128
        Me.MyTime16.Tag = "詳細_通所リハ_単位2_開始時間,datetime"
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Location = New System.Drawing.Point(90, 30)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(17, 12)
        Me.Label303.TabIndex = 129
        Me.Label303.Text = "～"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.RadioButton973)
        Me.GroupBox32.Controls.Add(Me.RadioButton89)
        Me.GroupBox32.Controls.Add(Me.RadioButton90)
        Me.GroupBox32.Controls.Add(Me.Panel149)
        Me.GroupBox32.Controls.Add(Me.lbl通所リハ_2020年度)
        Me.GroupBox32.Controls.Add(Me.Panel150)
        Me.GroupBox32.Controls.Add(Me.Label246)
        Me.GroupBox32.Controls.Add(Me.Panel151)
        Me.GroupBox32.Controls.Add(Me.Label247)
        Me.GroupBox32.ForeColor = System.Drawing.Color.Black
        Me.GroupBox32.Location = New System.Drawing.Point(14, 111)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(343, 144)
        Me.GroupBox32.TabIndex = 122
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "施設等の区分（年度別）"
        '
        'RadioButton973
        '
        Me.RadioButton973.AutoSize = True
        Me.RadioButton973.ForeColor = System.Drawing.Color.Black
        Me.RadioButton973.Location = New System.Drawing.Point(13, 53)
        Me.RadioButton973.Name = "RadioButton973"
        Me.RadioButton973.Size = New System.Drawing.Size(91, 16)
        Me.RadioButton973.TabIndex = 9
        Me.RadioButton973.TabStop = True
        Me.RadioButton973.Tag = "詳細_通所リハ_施設区分_病院または老健,varchar,50,3.介護医療院"
        Me.RadioButton973.Text = "3.介護医療院"
        Me.RadioButton973.UseVisualStyleBackColor = True
        '
        'RadioButton89
        '
        Me.RadioButton89.AutoSize = True
        Me.RadioButton89.ForeColor = System.Drawing.Color.Black
        Me.RadioButton89.Location = New System.Drawing.Point(13, 35)
        Me.RadioButton89.Name = "RadioButton89"
        Me.RadioButton89.Size = New System.Drawing.Size(127, 16)
        Me.RadioButton89.TabIndex = 8
        Me.RadioButton89.TabStop = True
        Me.RadioButton89.Tag = "詳細_通所リハ_施設区分_病院または老健,varchar,50,2.介護老人保健施設"
        Me.RadioButton89.Text = "2.介護老人保健施設"
        Me.RadioButton89.UseVisualStyleBackColor = True
        '
        'RadioButton90
        '
        Me.RadioButton90.AutoSize = True
        Me.RadioButton90.ForeColor = System.Drawing.Color.Black
        Me.RadioButton90.Location = New System.Drawing.Point(13, 17)
        Me.RadioButton90.Name = "RadioButton90"
        Me.RadioButton90.Size = New System.Drawing.Size(119, 16)
        Me.RadioButton90.TabIndex = 7
        Me.RadioButton90.TabStop = True
        Me.RadioButton90.Tag = "詳細_通所リハ_施設区分_病院または老健,varchar,50,1.病院または診療所"
        Me.RadioButton90.Text = "1.病院または診療所"
        Me.RadioButton90.UseVisualStyleBackColor = True
        '
        'Panel149
        '
        Me.Panel149.Controls.Add(Me.RadioButton230)
        Me.Panel149.Controls.Add(Me.RadioButton236)
        Me.Panel149.Controls.Add(Me.RadioButton237)
        Me.Panel149.Location = New System.Drawing.Point(82, 118)
        Me.Panel149.Name = "Panel149"
        Me.Panel149.Size = New System.Drawing.Size(251, 20)
        Me.Panel149.TabIndex = 6
        '
        'RadioButton230
        '
        Me.RadioButton230.AutoSize = True
        Me.RadioButton230.ForeColor = System.Drawing.Color.Black
        Me.RadioButton230.Location = New System.Drawing.Point(167, 3)
        Me.RadioButton230.Name = "RadioButton230"
        Me.RadioButton230.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton230.TabIndex = 4
        Me.RadioButton230.TabStop = True
        Me.RadioButton230.Tag = "詳細_通所リハ_平成32年度_施設区分,varchar,50,6.大規模の事業所（Ⅱ）"
        Me.RadioButton230.Text = "大規模(Ⅱ)"
        Me.RadioButton230.UseVisualStyleBackColor = True
        '
        'RadioButton236
        '
        Me.RadioButton236.AutoSize = True
        Me.RadioButton236.ForeColor = System.Drawing.Color.Black
        Me.RadioButton236.Location = New System.Drawing.Point(83, 3)
        Me.RadioButton236.Name = "RadioButton236"
        Me.RadioButton236.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton236.TabIndex = 2
        Me.RadioButton236.TabStop = True
        Me.RadioButton236.Tag = "詳細_通所リハ_平成32年度_施設区分,varchar,50,5.大規模の事業所（Ⅰ）"
        Me.RadioButton236.Text = "大規模(Ⅰ)"
        Me.RadioButton236.UseVisualStyleBackColor = True
        '
        'RadioButton237
        '
        Me.RadioButton237.AutoSize = True
        Me.RadioButton237.ForeColor = System.Drawing.Color.Black
        Me.RadioButton237.Location = New System.Drawing.Point(4, 3)
        Me.RadioButton237.Name = "RadioButton237"
        Me.RadioButton237.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton237.TabIndex = 1
        Me.RadioButton237.TabStop = True
        Me.RadioButton237.Tag = "詳細_通所リハ_平成32年度_施設区分,varchar,50,4.通常規模の事業所"
        Me.RadioButton237.Text = "通常規模"
        Me.RadioButton237.UseVisualStyleBackColor = True
        '
        'lbl通所リハ_2020年度
        '
        Me.lbl通所リハ_2020年度.AutoSize = True
        Me.lbl通所リハ_2020年度.ForeColor = System.Drawing.Color.Black
        Me.lbl通所リハ_2020年度.Location = New System.Drawing.Point(10, 123)
        Me.lbl通所リハ_2020年度.Name = "lbl通所リハ_2020年度"
        Me.lbl通所リハ_2020年度.Size = New System.Drawing.Size(65, 12)
        Me.lbl通所リハ_2020年度.TabIndex = 5
        Me.lbl通所リハ_2020年度.Text = "平成32年度"
        '
        'Panel150
        '
        Me.Panel150.Controls.Add(Me.RadioButton335)
        Me.Panel150.Controls.Add(Me.RadioButton336)
        Me.Panel150.Controls.Add(Me.RadioButton337)
        Me.Panel150.Location = New System.Drawing.Point(82, 96)
        Me.Panel150.Name = "Panel150"
        Me.Panel150.Size = New System.Drawing.Size(251, 20)
        Me.Panel150.TabIndex = 4
        '
        'RadioButton335
        '
        Me.RadioButton335.AutoSize = True
        Me.RadioButton335.ForeColor = System.Drawing.Color.Black
        Me.RadioButton335.Location = New System.Drawing.Point(167, 3)
        Me.RadioButton335.Name = "RadioButton335"
        Me.RadioButton335.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton335.TabIndex = 4
        Me.RadioButton335.TabStop = True
        Me.RadioButton335.Tag = "詳細_通所リハ_平成31年度_施設区分,varchar,50,6.大規模の事業所（Ⅱ）"
        Me.RadioButton335.Text = "大規模(Ⅱ)"
        Me.RadioButton335.UseVisualStyleBackColor = True
        '
        'RadioButton336
        '
        Me.RadioButton336.AutoSize = True
        Me.RadioButton336.ForeColor = System.Drawing.Color.Black
        Me.RadioButton336.Location = New System.Drawing.Point(83, 3)
        Me.RadioButton336.Name = "RadioButton336"
        Me.RadioButton336.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton336.TabIndex = 2
        Me.RadioButton336.TabStop = True
        Me.RadioButton336.Tag = "詳細_通所リハ_平成31年度_施設区分,varchar,50,5.大規模の事業所（Ⅰ）"
        Me.RadioButton336.Text = "大規模(Ⅰ)"
        Me.RadioButton336.UseVisualStyleBackColor = True
        '
        'RadioButton337
        '
        Me.RadioButton337.AutoSize = True
        Me.RadioButton337.ForeColor = System.Drawing.Color.Black
        Me.RadioButton337.Location = New System.Drawing.Point(4, 3)
        Me.RadioButton337.Name = "RadioButton337"
        Me.RadioButton337.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton337.TabIndex = 1
        Me.RadioButton337.TabStop = True
        Me.RadioButton337.Tag = "詳細_通所リハ_平成31年度_施設区分,varchar,50,4.通常規模の事業所"
        Me.RadioButton337.Text = "通常規模"
        Me.RadioButton337.UseVisualStyleBackColor = True
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.ForeColor = System.Drawing.Color.Black
        Me.Label246.Location = New System.Drawing.Point(10, 101)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(65, 12)
        Me.Label246.TabIndex = 3
        Me.Label246.Text = "平成31年度"
        '
        'Panel151
        '
        Me.Panel151.Controls.Add(Me.RadioButton338)
        Me.Panel151.Controls.Add(Me.RadioButton339)
        Me.Panel151.Controls.Add(Me.RadioButton340)
        Me.Panel151.Location = New System.Drawing.Point(82, 74)
        Me.Panel151.Name = "Panel151"
        Me.Panel151.Size = New System.Drawing.Size(251, 20)
        Me.Panel151.TabIndex = 1
        '
        'RadioButton338
        '
        Me.RadioButton338.AutoSize = True
        Me.RadioButton338.ForeColor = System.Drawing.Color.Black
        Me.RadioButton338.Location = New System.Drawing.Point(167, 3)
        Me.RadioButton338.Name = "RadioButton338"
        Me.RadioButton338.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton338.TabIndex = 3
        Me.RadioButton338.TabStop = True
        Me.RadioButton338.Tag = "詳細_通所リハ_平成30年度_施設区分,varchar,50,6.大規模の事業所（Ⅱ）"
        Me.RadioButton338.Text = "大規模(Ⅱ)"
        Me.RadioButton338.UseVisualStyleBackColor = True
        '
        'RadioButton339
        '
        Me.RadioButton339.AutoSize = True
        Me.RadioButton339.ForeColor = System.Drawing.Color.Black
        Me.RadioButton339.Location = New System.Drawing.Point(83, 3)
        Me.RadioButton339.Name = "RadioButton339"
        Me.RadioButton339.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton339.TabIndex = 2
        Me.RadioButton339.TabStop = True
        Me.RadioButton339.Tag = "詳細_通所リハ_平成30年度_施設区分,varchar,50,5.大規模の事業所（Ⅰ）"
        Me.RadioButton339.Text = "大規模(Ⅰ)"
        Me.RadioButton339.UseVisualStyleBackColor = True
        '
        'RadioButton340
        '
        Me.RadioButton340.AutoSize = True
        Me.RadioButton340.ForeColor = System.Drawing.Color.Black
        Me.RadioButton340.Location = New System.Drawing.Point(4, 3)
        Me.RadioButton340.Name = "RadioButton340"
        Me.RadioButton340.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton340.TabIndex = 1
        Me.RadioButton340.TabStop = True
        Me.RadioButton340.Tag = "詳細_通所リハ_平成30年度_施設区分,varchar,50,4.通常規模の事業所"
        Me.RadioButton340.Text = "通常規模"
        Me.RadioButton340.UseVisualStyleBackColor = True
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.ForeColor = System.Drawing.Color.Black
        Me.Label247.Location = New System.Drawing.Point(10, 79)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(65, 12)
        Me.Label247.TabIndex = 0
        Me.Label247.Text = "平成30年度"
        '
        'MyTime3
        '
        Me.MyTime3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime3.Location = New System.Drawing.Point(106, 15)
        Me.MyTime3.Name = "MyTime3"
        Me.MyTime3.Size = New System.Drawing.Size(38, 19)
        Me.MyTime3.TabIndex = 26
        Me.MyTime3.Tag = "詳細_通所リハ_終了時間,datetime"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(85, 19)
        Me.Label193.Name = "Label193"

    End Sub

End Class
