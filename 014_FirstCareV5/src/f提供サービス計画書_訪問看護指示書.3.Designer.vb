Partial Class f提供サービス計画書_訪問看護指示書
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'Panel1
        '
        Me.Panel1.Size = New System.Drawing.Size(100, 19)
        Me.Panel1.TabIndex = 11
        '
        'rdo胃瘻_経管栄養
        '
        Me.rdo胃瘻_経管栄養.AutoSize = True
        Me.rdo胃瘻_経管栄養.Location = New System.Drawing.Point(49, 2)
        Me.rdo胃瘻_経管栄養.Name = "rdo胃瘻_経管栄養"
        Me.rdo胃瘻_経管栄養.Size = New System.Drawing.Size(47, 16)
        Me.rdo胃瘻_経管栄養.TabIndex = 1
        Me.rdo胃瘻_経管栄養.TabStop = True
        Me.rdo胃瘻_経管栄養.Tag = "経管栄養_種類,varchar,8,胃瘻"
        Me.rdo胃瘻_経管栄養.Text = "胃瘻"
        Me.rdo胃瘻_経管栄養.UseVisualStyleBackColor = True
        '
        'rdo経鼻_経管栄養
        '
        Me.rdo経鼻_経管栄養.AutoSize = True
        Me.rdo経鼻_経管栄養.Location = New System.Drawing.Point(4, 2)
        Me.rdo経鼻_経管栄養.Name = "rdo経鼻_経管栄養"
        Me.rdo経鼻_経管栄養.Size = New System.Drawing.Size(47, 16)
        Me.rdo経鼻_経管栄養.TabIndex = 0
        Me.rdo経鼻_経管栄養.TabStop = True
        Me.rdo経鼻_経管栄養.Tag = "経管栄養_種類,varchar,8,経鼻"
        Me.rdo経鼻_経管栄養.Text = "経鼻"
        Me.rdo経鼻_経管栄養.UseVisualStyleBackColor = True
        '
        'txtその他_医療機器
        '
        Me.txtその他_医療機器.Location = New System.Drawing.Point(88, 216)
        Me.txtその他_医療機器.MaxLength = 15
        Me.txtその他_医療機器.Name = "txtその他_医療機器"
        Me.txtその他_医療機器.Size = New System.Drawing.Size(186, 19)
        Me.txtその他_医療機器.TabIndex = 26
        Me.txtその他_医療機器.Tag = "その他_内容,varchar,30"
        '
        'txtドレーン_部位
        '
        Me.txtドレーン_部位.Location = New System.Drawing.Point(174, 102)
        Me.txtドレーン_部位.MaxLength = 15
        Me.txtドレーン_部位.Name = "txtドレーン_部位"
        Me.txtドレーン_部位.Size = New System.Drawing.Size(128, 19)
        Me.txtドレーン_部位.TabIndex = 15
        Me.txtドレーン_部位.Tag = "ドレーン_部位,varchar,20"
        '
        'txt器官カニューレ_サイズ
        '
        Me.txt器官カニューレ_サイズ.Location = New System.Drawing.Point(173, 172)
        Me.txt器官カニューレ_サイズ.MaxLength = 10
        Me.txt器官カニューレ_サイズ.Name = "txt器官カニューレ_サイズ"
        Me.txt器官カニューレ_サイズ.Size = New System.Drawing.Size(76, 19)
        Me.txt器官カニューレ_サイズ.TabIndex = 22
        Me.txt器官カニューレ_サイズ.Tag = "気管カニューレ_サイズ,varchar,10"
        '
        'txt人工呼吸器_設定
        '
        Me.txt人工呼吸器_設定.Location = New System.Drawing.Point(273, 150)
        Me.txt人工呼吸器_設定.MaxLength = 30
        Me.txt人工呼吸器_設定.Name = "txt人工呼吸器_設定"
        Me.txt人工呼吸器_設定.Size = New System.Drawing.Size(149, 19)
        Me.txt人工呼吸器_設定.TabIndex = 20
        Me.txt人工呼吸器_設定.Tag = "人工呼吸器_設定,varchar,24"
        '
        'txt経管栄養_サイズ
        '
        Me.txt経管栄養_サイズ.Location = New System.Drawing.Point(244, 80)
        Me.txt経管栄養_サイズ.MaxLength = 10
        Me.txt経管栄養_サイズ.Name = "txt経管栄養_サイズ"
        Me.txt経管栄養_サイズ.Size = New System.Drawing.Size(76, 19)
        Me.txt経管栄養_サイズ.TabIndex = 12
        Me.txt経管栄養_サイズ.Tag = "経管栄養_サイズ,varchar,10"
        '
        'chkその他_医療機器
        '
        Me.chkその他_医療機器.AutoSize = True
        Me.chkその他_医療機器.Location = New System.Drawing.Point(8, 219)
        Me.chkその他_医療機器.Name = "chkその他_医療機器"
        Me.chkその他_医療機器.Size = New System.Drawing.Size(282, 16)
        Me.chkその他_医療機器.TabIndex = 25
        Me.chkその他_医療機器.Tag = "その他,varchar,8,2.あり"
        Me.chkその他_医療機器.Text = "13.その他(　　　　　　　　　　　　　　　　)"
        Me.chkその他_医療機器.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(278, 197)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(90, 16)
        Me.CheckBox13.TabIndex = 24
        Me.CheckBox13.Tag = "人工膀胱,varchar,8,2.あり"
        Me.CheckBox13.Text = "12.人工膀胱"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(8, 197)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(90, 16)
        Me.CheckBox12.TabIndex = 23
        Me.CheckBox12.Tag = "人工肛門,varchar,8,2.あり"
        Me.CheckBox12.Text = "11.人工肛門"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'chk器官カニューレ
        '
        Me.chk器官カニューレ.AutoSize = True
        Me.chk器官カニューレ.Location = New System.Drawing.Point(8, 175)
        Me.chk器官カニューレ.Name = "chk器官カニューレ"
        Me.chk器官カニューレ.Size = New System.Drawing.Size(258, 16)
        Me.chk器官カニューレ.TabIndex = 21
        Me.chk器官カニューレ.Tag = "気管カニューレ,varchar,8,2.あり"
        Me.chk器官カニューレ.Text = "10.気管カニューレ(サイズ　　　　　　　)"
        Me.chk器官カニューレ.UseVisualStyleBackColor = True
        '
        'chk人工呼吸器
        '
        Me.chk人工呼吸器.AutoSize = True
        Me.chk人工呼吸器.Location = New System.Drawing.Point(8, 153)
        Me.chk人工呼吸器.Name = "chk人工呼吸器"
        Me.chk人工呼吸器.Size = New System.Drawing.Size(426, 16)
        Me.chk人工呼吸器.TabIndex = 18
        Me.chk人工呼吸器.Tag = "人工呼吸器,varchar,8,2.あり"
        Me.chk人工呼吸器.Text = "９.人工呼吸器(　　　　　　　     　：設定　　　　　　　　 　      )"
        Me.chk人工呼吸器.UseVisualStyleBackColor = True
        '
        'chk留置カテーテル
        '
        Me.chk留置カテーテル.AutoSize = True
        Me.chk留置カテーテル.Location = New System.Drawing.Point(8, 105)
        Me.chk留置カテーテル.Name = "chk留置カテーテル"
        Me.chk留置カテーテル.Size = New System.Drawing.Size(168, 16)
        Me.chk留置カテーテル.TabIndex = 14
        Me.chk留置カテーテル.Tag = "留置カテーテル,varchar,8,2.あり"
        Me.chk留置カテーテル.Text = "８.留置カテーテル(部位："
        Me.chk留置カテーテル.UseVisualStyleBackColor = True
        '
        'chk経管栄養
        '
        Me.chk経管栄養.AutoSize = True
        Me.chk経管栄養.Location = New System.Drawing.Point(8, 83)
        Me.chk経管栄養.Name = "chk経管栄養"
        Me.chk経管栄養.Size = New System.Drawing.Size(426, 16)
        Me.chk経管栄養.TabIndex = 10
        Me.chk経管栄養.Tag = "経管栄養,varchar,8,2.あり"
        Me.chk経管栄養.Text = "７.経管栄養(　　 　　　 　　：サイズ 　　　　　　、 　日に１回交換)"
        Me.chk経管栄養.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(278, 61)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(102, 16)
        Me.CheckBox6.TabIndex = 9
        Me.CheckBox6.Tag = "輸液ポンプ,varchar,8,2.あり"
        Me.CheckBox6.Text = "６.輸液ポンプ"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(8, 61)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(114, 16)
        Me.CheckBox5.TabIndex = 8
        Me.CheckBox5.Tag = "中心静脈栄養,varchar,8,2.あり"
        Me.CheckBox5.Text = "５.中心静脈栄養"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(278, 39)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(78, 16)
        Me.CheckBox4.TabIndex = 7
        Me.CheckBox4.Tag = "吸引器,varchar,8,2.あり"
        Me.CheckBox4.Text = "４.吸引器"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(207, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "ℓ/min)"
        '
        'chk酸素療法
        '
        Me.chk酸素療法.AutoSize = True
        Me.chk酸素療法.Location = New System.Drawing.Point(8, 39)
        Me.chk酸素療法.Name = "chk酸素療法"
        Me.chk酸素療法.Size = New System.Drawing.Size(96, 16)
        Me.chk酸素療法.TabIndex = 2
        Me.chk酸素療法.Tag = "酸素療法,varchar,8,2.あり"
        Me.chk酸素療法.Text = "３.酸素療法("
        Me.chk酸素療法.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(278, 19)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(126, 16)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Tag = "透析液供給装置,varchar,8,2.あり"
        Me.CheckBox2.Text = "２.透析液供給装置"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(138, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Tag = "自動腹膜灌流装置,varchar,8,2.あり"
        Me.CheckBox1.Text = "１.自動腹膜灌流装置"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'grp6認知障害の状況_指示書
        '
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton28)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton27)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton25)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton26)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton24)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton23)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton22)
        Me.grp6認知障害の状況_指示書.Controls.Add(Me.RadioButton21)
        Me.grp6認知障害の状況_指示書.Location = New System.Drawing.Point(8, 437)
        Me.grp6認知障害の状況_指示書.Name = "grp6認知障害の状況_指示書"
        Me.grp6認知障害の状況_指示書.Size = New System.Drawing.Size(441, 57)
        Me.grp6認知障害の状況_指示書.TabIndex = 3
        Me.grp6認知障害の状況_指示書.TabStop = False
        Me.grp6認知障害の状況_指示書.Text = "６．認知症の状況"
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(329, 35)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton28.TabIndex = 7
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Tag = "認知障害の状況,varchar,8,M"
        Me.RadioButton28.Text = "Ｍ"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(278, 35)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton27.TabIndex = 6
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Tag = "認知障害の状況,varchar,8,Ⅳ"
        Me.RadioButton27.Text = "Ⅳ"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(227, 35)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton25.TabIndex = 5
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Tag = "認知障害の状況,varchar,8,Ⅲb"
        Me.RadioButton25.Text = "Ⅲｂ"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(176, 35)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton26.TabIndex = 4
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.Tag = "認知障害の状況,varchar,8,Ⅲa"
        Me.RadioButton26.Text = "Ⅲａ"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(125, 35)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton24.TabIndex = 3
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Tag = "認知障害の状況,varchar,8,Ⅱb"
        Me.RadioButton24.Text = "Ⅱｂ"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(72, 35)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton23.TabIndex = 2
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Tag = "認知障害の状況,varchar,8,Ⅱa"
        Me.RadioButton23.Text = "Ⅱａ"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(19, 35)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton22.TabIndex = 1
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Tag = "認知障害の状況,varchar,8,Ⅰ"
        Me.RadioButton22.Text = "Ⅰ"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(19, 18)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton21.TabIndex = 0
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Tag = "認知障害の状況,varchar,8,自立"
        Me.RadioButton21.Text = "自立"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'grp3病状治療状態
        '
        Me.grp3病状治療状態.Controls.Add(Me.Ttxt3病状治療状態)
        Me.grp3病状治療状態.Location = New System.Drawing.Point(8, 18)
        Me.grp3病状治療状態.Name = "grp3病状治療状態"
        Me.grp3病状治療状態.Size = New System.Drawing.Size(441, 104)
        Me.grp3病状治療状態.TabIndex = 0
        Me.grp3病状治療状態.TabStop = False
        Me.grp3病状治療状態.Text = "３．病状・治療状態"
        '
        'Ttxt3病状治療状態
        '
        Me.Ttxt3病状治療状態._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt3病状治療状態._hasMaxHeight = False
        Me.Ttxt3病状治療状態._MyText = ""
        Me.Ttxt3病状治療状態._ReadOnly = False
        Me.Ttxt3病状治療状態.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt3病状治療状態.MaxLength = 1500
        Me.Ttxt3病状治療状態.Name = "Ttxt3病状治療状態"
        Me.Ttxt3病状治療状態.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt3病状治療状態.Size = New System.Drawing.Size(427, 72)
        Me.Ttxt3病状治療状態.TabIndex = 0
        Me.Ttxt3病状治療状態.Tag = "病状・治療状態,varchar,1500"
        Me.Ttxt3病状治療状態.入力行数 = 2
        Me.Ttxt3病状治療状態.行数 = 5
        '
        'grp5寝たきり度_指示書
        '
        Me.grp5寝たきり度_指示書.Controls.Add(Me.rdo正常_寝たきり度_指示書)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton5)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton6)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.rdoJ1_寝たきり度_指示書)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton9)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton10)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton11)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton12)
        Me.grp5寝たきり度_指示書.Controls.Add(Me.RadioButton43)
        Me.grp5寝たきり度_指示書.Location = New System.Drawing.Point(8, 374)
        Me.grp5寝たきり度_指示書.Name = "grp5寝たきり度_指示書"
        Me.grp5寝たきり度_指示書.Size = New System.Drawing.Size(441, 57)
        Me.grp5寝たきり度_指示書.TabIndex = 2
        Me.grp5寝たきり度_指示書.TabStop = False
        Me.grp5寝たきり度_指示書.Text = "５．寝たきり度"
        '
        'rdo正常_寝たきり度_指示書
        '
        Me.rdo正常_寝たきり度_指示書.AutoSize = True
        Me.rdo正常_寝たきり度_指示書.Location = New System.Drawing.Point(19, 18)
        Me.rdo正常_寝たきり度_指示書.Name = "rdo正常_寝たきり度_指示書"
        Me.rdo正常_寝たきり度_指示書.Size = New System.Drawing.Size(47, 16)
        Me.rdo正常_寝たきり度_指示書.TabIndex = 0
        Me.rdo正常_寝たきり度_指示書.TabStop = True
        Me.rdo正常_寝たきり度_指示書.Tag = "寝たきり度,varchar,8,自立"
        Me.rdo正常_寝たきり度_指示書.Text = "自立"
        Me.rdo正常_寝たきり度_指示書.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(72, 37)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "寝たきり度,varchar,8,J2"
        Me.RadioButton5.Text = "Ｊ２"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(380, 37)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton6.TabIndex = 8
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Tag = "寝たきり度,varchar,8,C2"
        Me.RadioButton6.Text = "Ｃ２"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'rdoJ1_寝たきり度_指示書
        '
        Me.rdoJ1_寝たきり度_指示書.AutoSize = True
        Me.rdoJ1_寝たきり度_指示書.Location = New System.Drawing.Point(19, 37)
        Me.rdoJ1_寝たきり度_指示書.Name = "rdoJ1_寝たきり度_指示書"
        Me.rdoJ1_寝たきり度_指示書.Size = New System.Drawing.Size(47, 16)
        Me.rdoJ1_寝たきり度_指示書.TabIndex = 1
        Me.rdoJ1_寝たきり度_指示書.TabStop = True
        Me.rdoJ1_寝たきり度_指示書.Tag = "寝たきり度,varchar,8,J1"
        Me.rdoJ1_寝たきり度_指示書.Text = "Ｊ１"
        Me.rdoJ1_寝たきり度_指示書.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(125, 37)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton9.TabIndex = 3
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "寝たきり度,varchar,8,A1"
        Me.RadioButton9.Text = "Ａ１"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(176, 37)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton10.TabIndex = 4
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Tag = "寝たきり度,varchar,8,A2"
        Me.RadioButton10.Text = "Ａ２"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(329, 37)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton11.TabIndex = 7
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Tag = "寝たきり度,varchar,8,C1"
        Me.RadioButton11.Text = "Ｃ１"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(278, 37)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton12.TabIndex = 6
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Tag = "寝たきり度,varchar,8,B2"
        Me.RadioButton12.Text = "Ｂ２"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Location = New System.Drawing.Point(227, 37)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton43.TabIndex = 5
        Me.RadioButton43.TabStop = True
        Me.RadioButton43.Tag = "寝たきり度,varchar,8,B1"
        Me.RadioButton43.Text = "Ｂ１"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.TOP画面
        Me.My利用者パネル1._Myケアマネージャ = ""
        Me.My利用者パネル1._My他支援事業所_担当者名 = Nothing
        Me.My利用者パネル1._My他支援事業所名 = Nothing
        Me.My利用者パネル1._My他支援事業所番号 = Nothing
        Me.My利用者パネル1._My利用者連絡先ツールチップ情報 = ""
        Me.My利用者パネル1._My包括支援センター名 = Nothing
        Me.My利用者パネル1._My性別 = ""
        Me.My利用者パネル1._My氏名_名 = ""
        Me.My利用者パネル1._My氏名_名_カナ = ""
        Me.My利用者パネル1._My氏名_姓 = ""
        Me.My利用者パネル1._My氏名_姓_カナ = ""
        Me.My利用者パネル1._My生年月日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(CType(0, Long))
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 10
        Me.My利用者パネル1.TabStop = False
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日._MyIsReadOnly = False
        Me.DateS計画変更日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.DateS計画変更日._MyIsボタン表示 = True
        Me.DateS計画変更日._My日付 = New Date(CType(0, Long))
        Me.DateS計画変更日.BackColor = System.Drawing.Color.White
        Me.DateS計画変更日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DateS計画変更日.Location = New System.Drawing.Point(18, 19)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.NotChanging = False
        Me.DateS計画変更日.Size = New System.Drawing.Size(125, 19)
        Me.DateS計画変更日.TabIndex = 0
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'f提供サービス計画書_訪問看護指示書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(2273, 667)
        Me.Controls.Add(Me.chk定期巡回)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問看護1)
        Me.Controls.Add(Me.lbl区分)
        Me.Controls.Add(Me.pnl区分選択)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法)
        Me.Controls.Add(Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法)
        Me.Controls.Add(Me.pnl精神訪問看護指示書)
        Me.Controls.Add(Me.pnl特別訪問看護指示書)
        Me.Controls.Add(Me.pnl訪問看護指示書)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkドレーン)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmb指示書リスト)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_訪問看護指示書"
        Me.ShowInTaskbar = False
        Me.Text = "f提供サービス計画書_訪問看護指示書画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.ResumeLayout(False)
        Me.grp保険区分.ResumeLayout(False)
        Me.grp保険区分.PerformLayout()
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.ResumeLayout(False)
        Me.pnl区分選択.ResumeLayout(False)
        Me.pnl精神訪問看護指示書.ResumeLayout(False)
        Me.grp精神_主治医との情報交換の手段.ResumeLayout(False)
        Me.grp施設名.ResumeLayout(False)
        Me.grp精神10_不在時の対応法.ResumeLayout(False)
        Me.grp精神9_緊急時の連絡先.ResumeLayout(False)
        Me.grp精神_現在の状況.ResumeLayout(False)
        Me.grp精神_訪問に関する条件.ResumeLayout(False)
        Me.grp精神_複数名訪問の必要な理由.ResumeLayout(False)
        Me.grp精神_複数名訪問の必要な理由.PerformLayout()
        Me.grp精神_複数名訪問の必要性.ResumeLayout(False)
        Me.grp精神_複数名訪問の必要性.PerformLayout()
        Me.grp精神_複数回訪問の必要性.ResumeLayout(False)
        Me.grp精神_複数回訪問の必要性.PerformLayout()
        Me.grp精神_短時間訪問の必要性.ResumeLayout(False)
        Me.grp精神_短時間訪問の必要性.PerformLayout()
        Me.grp精神6_日常生活自立度.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.grp精神5_病識.ResumeLayout(False)
        Me.grp精神_治療の受入.ResumeLayout(False)
        Me.grp精神_病名告知.ResumeLayout(False)
        Me.grp精神_病名告知.PerformLayout()
        Me.grp精神3_病状治療状態.ResumeLayout(False)
        Me.grp精神8_留意事項及び指示事項.ResumeLayout(False)
        Me.grp精神8_6_身体合併症の発症悪化の防止.ResumeLayout(False)
        Me.grp精神8_6_身体合併症の発症悪化の防止.PerformLayout()
        Me.grp精神8_5_薬物療法継続への援助.ResumeLayout(False)
        Me.grp精神8_5_薬物療法継続への援助.PerformLayout()
        Me.grp精神8_7_その他.ResumeLayout(False)
        Me.grp精神8_7_その他.PerformLayout()
        Me.grp精神8_4_社会資源活用.ResumeLayout(False)
        Me.grp精神8_4_社会資源活用.PerformLayout()
        Me.grp精神8_1_生活習慣リズム.ResumeLayout(False)
        Me.grp精神8_1_生活習慣リズム.PerformLayout()
        Me.grp精神8_3_対人関係.ResumeLayout(False)
        Me.grp精神8_3_対人関係.PerformLayout()
        Me.grp精神8_2_生活技術等.ResumeLayout(False)
        Me.grp精神8_2_生活技術等.PerformLayout()
        Me.grp精神7_治療の目標.ResumeLayout(False)
        Me.grp精神11_特記すべき留意事項.ResumeLayout(False)
        Me.pnl特別訪問看護指示書.ResumeLayout(False)
        Me.grp特別5_緊急時の連絡先等.ResumeLayout(False)
        Me.grp特別2_病状主訴.ResumeLayout(False)
        Me.grp特別4_点滴注射指示内容.ResumeLayout(False)
        Me.grp特別3_留意事項及び指示事項.ResumeLayout(False)
        Me.pnl訪問看護指示書.ResumeLayout(False)
        Me.grp訪問介護事業所への指示.ResumeLayout(False)
        Me.grp訪問介護事業所への指示.PerformLayout()
        Me.grp訪問介護事業所名.ResumeLayout(False)
        Me.grp14指示医師.ResumeLayout(False)
        Me.grp14指示医師.PerformLayout()
        Me.grp9在宅患者点滴注射に関する指示.ResumeLayout(False)
        Me.grp13他の訪問看護ステーションへの指示.ResumeLayout(False)
        Me.grp13他の訪問看護ステーションへの指示.PerformLayout()
        Me.grp13他のステーション名称.ResumeLayout(False)
        Me.grp12特記すべき留意事項.ResumeLayout(False)
        Me.grp11不在時の対応法.ResumeLayout(False)
        Me.grp10緊急時の連絡法.ResumeLayout(False)
        Me.grp8留意事項及び指示事項.ResumeLayout(False)
        Me.grp8I療養生活指導上の留意事項.ResumeLayout(False)
        Me.grp8Ⅱ全体.ResumeLayout(False)
        Me.grp8II_1リハビリテーション.ResumeLayout(False)
        Me.grp8II_4その他.ResumeLayout(False)
        Me.grp8II_3装着使用医療機器等の操作援助管理.ResumeLayout(False)
        Me.grp8II_2褥瘡の処置等.ResumeLayout(False)
        Me.grp通常_現在の状況.ResumeLayout(False)
        Me.grp6to7褥瘡の深さ.ResumeLayout(False)
        Me.grp6to7褥瘡の深さ.PerformLayout()
        Me.grp4薬剤情報.ResumeLayout(False)
        Me.grp4薬剤情報.PerformLayout()
        Me.grp4_4備考.ResumeLayout(False)
        Me.grp4_2用法.ResumeLayout(False)
        Me.grp4_3期間.ResumeLayout(False)
        Me.grp4_1用量.ResumeLayout(False)
        Me.grp7装着使用医療機器等.ResumeLayout(False)
        Me.grp7装着使用医療機器等.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grp6認知障害の状況_指示書.ResumeLayout(False)
        Me.grp6認知障害の状況_指示書.PerformLayout()
        Me.grp3病状治療状態.ResumeLayout(False)
        Me.grp5寝たきり度_指示書.ResumeLayout(False)
        Me.grp5寝たきり度_指示書.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
