Option Strict Off
Option Explicit On

Partial Public Class f提供サービス計画書_訪問看護指示書
	Inherits System.Windows.Forms.Form
	
	
	<DebuggerStepThrough> _
	Private Sub InitializeComponentPart2()
        Me.rdoなし_精神_複数名訪問の必要性.Location = New System.Drawing.Point(279, 13)
        Me.rdoなし_精神_複数名訪問の必要性.Name = "rdoなし_精神_複数名訪問の必要性"
        Me.rdoなし_精神_複数名訪問の必要性.Size = New System.Drawing.Size(47, 16)
        Me.rdoなし_精神_複数名訪問の必要性.TabIndex = 1
        Me.rdoなし_精神_複数名訪問の必要性.TabStop = True
        Me.rdoなし_精神_複数名訪問の必要性.Tag = "精神_複数名訪問の必要性,varchar,8,1.なし"
        Me.rdoなし_精神_複数名訪問の必要性.Text = "なし"
        Me.rdoなし_精神_複数名訪問の必要性.UseVisualStyleBackColor = True
        '
        'grp精神_複数回訪問の必要性
        '
        Me.grp精神_複数回訪問の必要性.Controls.Add(Me.lbl精神_複数回訪問の必要性)
        Me.grp精神_複数回訪問の必要性.Controls.Add(Me.rdoあり_精神_複数回訪問の必要性)
        Me.grp精神_複数回訪問の必要性.Controls.Add(Me.rdoなし_精神_複数回訪問の必要性)
        Me.grp精神_複数回訪問の必要性.Location = New System.Drawing.Point(5, 227)
        Me.grp精神_複数回訪問の必要性.Name = "grp精神_複数回訪問の必要性"
        Me.grp精神_複数回訪問の必要性.Size = New System.Drawing.Size(438, 35)
        Me.grp精神_複数回訪問の必要性.TabIndex = 3
        Me.grp精神_複数回訪問の必要性.TabStop = False
        '
        'lbl精神_複数回訪問の必要性
        '
        Me.lbl精神_複数回訪問の必要性.AutoSize = True
        Me.lbl精神_複数回訪問の必要性.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl精神_複数回訪問の必要性.Location = New System.Drawing.Point(11, 15)
        Me.lbl精神_複数回訪問の必要性.Name = "lbl精神_複数回訪問の必要性"
        Me.lbl精神_複数回訪問の必要性.Size = New System.Drawing.Size(113, 12)
        Me.lbl精神_複数回訪問の必要性.TabIndex = 4
        Me.lbl精神_複数回訪問の必要性.Text = "複数回訪問の必要性"
        '
        'rdoあり_精神_複数回訪問の必要性
        '
        Me.rdoあり_精神_複数回訪問の必要性.AutoSize = True
        Me.rdoあり_精神_複数回訪問の必要性.Location = New System.Drawing.Point(209, 13)
        Me.rdoあり_精神_複数回訪問の必要性.Name = "rdoあり_精神_複数回訪問の必要性"
        Me.rdoあり_精神_複数回訪問の必要性.Size = New System.Drawing.Size(47, 16)
        Me.rdoあり_精神_複数回訪問の必要性.TabIndex = 0
        Me.rdoあり_精神_複数回訪問の必要性.TabStop = True
        Me.rdoあり_精神_複数回訪問の必要性.Tag = "精神_複数回訪問の必要性,varchar,8,2.あり"
        Me.rdoあり_精神_複数回訪問の必要性.Text = "あり"
        Me.rdoあり_精神_複数回訪問の必要性.UseVisualStyleBackColor = True
        '
        'rdoなし_精神_複数回訪問の必要性
        '
        Me.rdoなし_精神_複数回訪問の必要性.AutoSize = True
        Me.rdoなし_精神_複数回訪問の必要性.Location = New System.Drawing.Point(279, 13)
        Me.rdoなし_精神_複数回訪問の必要性.Name = "rdoなし_精神_複数回訪問の必要性"
        Me.rdoなし_精神_複数回訪問の必要性.Size = New System.Drawing.Size(47, 16)
        Me.rdoなし_精神_複数回訪問の必要性.TabIndex = 1
        Me.rdoなし_精神_複数回訪問の必要性.TabStop = True
        Me.rdoなし_精神_複数回訪問の必要性.Tag = "精神_複数回訪問の必要性,varchar,8,1.なし"
        Me.rdoなし_精神_複数回訪問の必要性.Text = "なし"
        Me.rdoなし_精神_複数回訪問の必要性.UseVisualStyleBackColor = True
        '
        'grp精神_短時間訪問の必要性
        '
        Me.grp精神_短時間訪問の必要性.Controls.Add(Me.lbl精神_短時間訪問の必要性)
        Me.grp精神_短時間訪問の必要性.Controls.Add(Me.rdoあり_精神_短時間訪問の必要性)
        Me.grp精神_短時間訪問の必要性.Controls.Add(Me.rdoなし_精神_短時間訪問の必要性)
        Me.grp精神_短時間訪問の必要性.Location = New System.Drawing.Point(5, 192)
        Me.grp精神_短時間訪問の必要性.Name = "grp精神_短時間訪問の必要性"
        Me.grp精神_短時間訪問の必要性.Size = New System.Drawing.Size(438, 35)
        Me.grp精神_短時間訪問の必要性.TabIndex = 2
        Me.grp精神_短時間訪問の必要性.TabStop = False
        '
        'lbl精神_短時間訪問の必要性
        '
        Me.lbl精神_短時間訪問の必要性.AutoSize = True
        Me.lbl精神_短時間訪問の必要性.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl精神_短時間訪問の必要性.Location = New System.Drawing.Point(11, 15)
        Me.lbl精神_短時間訪問の必要性.Name = "lbl精神_短時間訪問の必要性"
        Me.lbl精神_短時間訪問の必要性.Size = New System.Drawing.Size(113, 12)
        Me.lbl精神_短時間訪問の必要性.TabIndex = 3
        Me.lbl精神_短時間訪問の必要性.Text = "短時間訪問の必要性"
        '
        'rdoあり_精神_短時間訪問の必要性
        '
        Me.rdoあり_精神_短時間訪問の必要性.AutoSize = True
        Me.rdoあり_精神_短時間訪問の必要性.Location = New System.Drawing.Point(209, 13)
        Me.rdoあり_精神_短時間訪問の必要性.Name = "rdoあり_精神_短時間訪問の必要性"
        Me.rdoあり_精神_短時間訪問の必要性.Size = New System.Drawing.Size(47, 16)
        Me.rdoあり_精神_短時間訪問の必要性.TabIndex = 0
        Me.rdoあり_精神_短時間訪問の必要性.TabStop = True
        Me.rdoあり_精神_短時間訪問の必要性.Tag = "精神_短時間訪問の必要性,varchar,8,2.あり"
        Me.rdoあり_精神_短時間訪問の必要性.Text = "あり"
        Me.rdoあり_精神_短時間訪問の必要性.UseVisualStyleBackColor = True
        '
        'rdoなし_精神_短時間訪問の必要性
        '
        Me.rdoなし_精神_短時間訪問の必要性.AutoSize = True
        Me.rdoなし_精神_短時間訪問の必要性.Location = New System.Drawing.Point(279, 13)
        Me.rdoなし_精神_短時間訪問の必要性.Name = "rdoなし_精神_短時間訪問の必要性"
        Me.rdoなし_精神_短時間訪問の必要性.Size = New System.Drawing.Size(47, 16)
        Me.rdoなし_精神_短時間訪問の必要性.TabIndex = 1
        Me.rdoなし_精神_短時間訪問の必要性.TabStop = True
        Me.rdoなし_精神_短時間訪問の必要性.Tag = "精神_短時間訪問の必要性,varchar,8,1.なし"
        Me.rdoなし_精神_短時間訪問の必要性.Text = "なし"
        Me.rdoなし_精神_短時間訪問の必要性.UseVisualStyleBackColor = True
        '
        'grp精神6_日常生活自立度
        '
        Me.grp精神6_日常生活自立度.Controls.Add(Me.GroupBox25)
        Me.grp精神6_日常生活自立度.Location = New System.Drawing.Point(6, 565)
        Me.grp精神6_日常生活自立度.Name = "grp精神6_日常生活自立度"
        Me.grp精神6_日常生活自立度.Size = New System.Drawing.Size(446, 82)
        Me.grp精神6_日常生活自立度.TabIndex = 6
        Me.grp精神6_日常生活自立度.TabStop = False
        Me.grp精神6_日常生活自立度.Text = "７．日常生活自立度"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.RadioButton3)
        Me.GroupBox25.Controls.Add(Me.RadioButton4)
        Me.GroupBox25.Controls.Add(Me.RadioButton19)
        Me.GroupBox25.Controls.Add(Me.RadioButton20)
        Me.GroupBox25.Controls.Add(Me.RadioButton29)
        Me.GroupBox25.Controls.Add(Me.RadioButton30)
        Me.GroupBox25.Controls.Add(Me.RadioButton31)
        Me.GroupBox25.Controls.Add(Me.RadioButton32)
        Me.GroupBox25.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(415, 57)
        Me.GroupBox25.TabIndex = 12
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "認知症の状況"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(329, 35)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton3.TabIndex = 7
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "精神_認知症の状況,varchar,8,M"
        Me.RadioButton3.Text = "Ｍ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(278, 35)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton4.TabIndex = 6
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "精神_認知症の状況,varchar,8,Ⅳ"
        Me.RadioButton4.Text = "Ⅳ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(227, 35)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton19.TabIndex = 5
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Tag = "精神_認知症の状況,varchar,8,Ⅲb"
        Me.RadioButton19.Text = "Ⅲｂ"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(176, 35)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton20.TabIndex = 4
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Tag = "精神_認知症の状況,varchar,8,Ⅲa"
        Me.RadioButton20.Text = "Ⅲａ"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(125, 35)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton29.TabIndex = 3
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Tag = "精神_認知症の状況,varchar,8,Ⅱb"
        Me.RadioButton29.Text = "Ⅱｂ"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Location = New System.Drawing.Point(72, 35)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton30.TabIndex = 2
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Tag = "精神_認知症の状況,varchar,8,Ⅱa"
        Me.RadioButton30.Text = "Ⅱａ"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Location = New System.Drawing.Point(19, 35)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton31.TabIndex = 1
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Tag = "精神_認知症の状況,varchar,8,Ⅰ"
        Me.RadioButton31.Text = "Ⅰ"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Location = New System.Drawing.Point(19, 18)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton32.TabIndex = 0
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Tag = "精神_認知症の状況,varchar,8,自立"
        Me.RadioButton32.Text = "自立"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'grp精神5_病識
        '
        Me.grp精神5_病識.Controls.Add(Me.grp精神_治療の受入)
        Me.grp精神5_病識.Controls.Add(Me.grp精神_病名告知)
        Me.grp精神5_病識.Location = New System.Drawing.Point(6, 128)
        Me.grp精神5_病識.Name = "grp精神5_病識"
        Me.grp精神5_病識.Size = New System.Drawing.Size(449, 159)
        Me.grp精神5_病識.TabIndex = 1
        Me.grp精神5_病識.TabStop = False
        Me.grp精神5_病識.Text = "５．病識"
        '
        'grp精神_治療の受入
        '
        Me.grp精神_治療の受入.Controls.Add(Me.Ttxt精神5_病識)
        Me.grp精神_治療の受入.Location = New System.Drawing.Point(5, 55)
        Me.grp精神_治療の受入.Name = "grp精神_治療の受入"
        Me.grp精神_治療の受入.Size = New System.Drawing.Size(438, 99)
        Me.grp精神_治療の受入.TabIndex = 4
        Me.grp精神_治療の受入.TabStop = False
        Me.grp精神_治療の受入.Text = "治療の受け入れ"
        '
        'Ttxt精神5_病識
        '
        Me.Ttxt精神5_病識._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神5_病識._hasMaxHeight = False
        Me.Ttxt精神5_病識._MyText = ""
        Me.Ttxt精神5_病識._ReadOnly = False
        Me.Ttxt精神5_病識.Location = New System.Drawing.Point(3, 17)
        Me.Ttxt精神5_病識.MaxLength = 1500
        Me.Ttxt精神5_病識.Name = "Ttxt精神5_病識"
        Me.Ttxt精神5_病識.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神5_病識.Size = New System.Drawing.Size(430, 72)
        Me.Ttxt精神5_病識.TabIndex = 0
        Me.Ttxt精神5_病識.Tag = "精神_病識,varchar,3000"
        Me.Ttxt精神5_病識.入力行数 = 2
        Me.Ttxt精神5_病識.行数 = 5
        '
        'grp精神_病名告知
        '
        Me.grp精神_病名告知.Controls.Add(Me.rdoあり_精神_病名告知)
        Me.grp精神_病名告知.Controls.Add(Me.rdoなし_精神_病名告知)
        Me.grp精神_病名告知.Controls.Add(Me.lbl精神_病名告知)
        Me.grp精神_病名告知.Location = New System.Drawing.Point(5, 14)
        Me.grp精神_病名告知.Name = "grp精神_病名告知"
        Me.grp精神_病名告知.Size = New System.Drawing.Size(438, 35)
        Me.grp精神_病名告知.TabIndex = 3
        Me.grp精神_病名告知.TabStop = False
        '
        'rdoあり_精神_病名告知
        '
        Me.rdoあり_精神_病名告知.AutoSize = True
        Me.rdoあり_精神_病名告知.Location = New System.Drawing.Point(209, 13)
        Me.rdoあり_精神_病名告知.Name = "rdoあり_精神_病名告知"
        Me.rdoあり_精神_病名告知.Size = New System.Drawing.Size(47, 16)
        Me.rdoあり_精神_病名告知.TabIndex = 0
        Me.rdoあり_精神_病名告知.TabStop = True
        Me.rdoあり_精神_病名告知.Tag = "精神_病名告知,varchar,8,2.あり"
        Me.rdoあり_精神_病名告知.Text = "あり"
        Me.rdoあり_精神_病名告知.UseVisualStyleBackColor = True
        '
        'rdoなし_精神_病名告知
        '
        Me.rdoなし_精神_病名告知.AutoSize = True
        Me.rdoなし_精神_病名告知.Location = New System.Drawing.Point(279, 13)
        Me.rdoなし_精神_病名告知.Name = "rdoなし_精神_病名告知"
        Me.rdoなし_精神_病名告知.Size = New System.Drawing.Size(47, 16)
        Me.rdoなし_精神_病名告知.TabIndex = 1
        Me.rdoなし_精神_病名告知.TabStop = True
        Me.rdoなし_精神_病名告知.Tag = "精神_病名告知,varchar,8,1.なし"
        Me.rdoなし_精神_病名告知.Text = "なし"
        Me.rdoなし_精神_病名告知.UseVisualStyleBackColor = True
        '
        'lbl精神_病名告知
        '
        Me.lbl精神_病名告知.AutoSize = True
        Me.lbl精神_病名告知.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl精神_病名告知.Location = New System.Drawing.Point(11, 15)
        Me.lbl精神_病名告知.Name = "lbl精神_病名告知"
        Me.lbl精神_病名告知.Size = New System.Drawing.Size(53, 12)
        Me.lbl精神_病名告知.TabIndex = 0
        Me.lbl精神_病名告知.Text = "病名告知"
        '
        'grp精神3_病状治療状態
        '
        Me.grp精神3_病状治療状態.Controls.Add(Me.Ttxt精神3_病状治療状態)
        Me.grp精神3_病状治療状態.Location = New System.Drawing.Point(6, 18)
        Me.grp精神3_病状治療状態.Name = "grp精神3_病状治療状態"
        Me.grp精神3_病状治療状態.Size = New System.Drawing.Size(444, 104)
        Me.grp精神3_病状治療状態.TabIndex = 0
        Me.grp精神3_病状治療状態.TabStop = False
        Me.grp精神3_病状治療状態.Text = "３．病状・治療状況"
        '
        'Ttxt精神3_病状治療状態
        '
        Me.Ttxt精神3_病状治療状態._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神3_病状治療状態._hasMaxHeight = False
        Me.Ttxt精神3_病状治療状態._MyText = ""
        Me.Ttxt精神3_病状治療状態._ReadOnly = False
        Me.Ttxt精神3_病状治療状態.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt精神3_病状治療状態.MaxLength = 1500
        Me.Ttxt精神3_病状治療状態.Name = "Ttxt精神3_病状治療状態"
        Me.Ttxt精神3_病状治療状態.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神3_病状治療状態.Size = New System.Drawing.Size(430, 72)
        Me.Ttxt精神3_病状治療状態.TabIndex = 0
        Me.Ttxt精神3_病状治療状態.Tag = "精神_病状・治療状態,varchar,1500"
        Me.Ttxt精神3_病状治療状態.入力行数 = 2
        Me.Ttxt精神3_病状治療状態.行数 = 5
        '
        'grp精神8_留意事項及び指示事項
        '
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_6_身体合併症の発症悪化の防止)
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_5_薬物療法継続への援助)
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_7_その他)
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_4_社会資源活用)
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_1_生活習慣リズム)
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_3_対人関係)
        Me.grp精神8_留意事項及び指示事項.Controls.Add(Me.grp精神8_2_生活技術等)
        Me.grp精神8_留意事項及び指示事項.Location = New System.Drawing.Point(482, 130)
        Me.grp精神8_留意事項及び指示事項.Name = "grp精神8_留意事項及び指示事項"
        Me.grp精神8_留意事項及び指示事項.Size = New System.Drawing.Size(458, 478)
        Me.grp精神8_留意事項及び指示事項.TabIndex = 3
        Me.grp精神8_留意事項及び指示事項.TabStop = False
        Me.grp精神8_留意事項及び指示事項.Text = "９．精神訪問看護に関する留意事項及び指示事項"
        '
        'grp精神8_6_身体合併症の発症悪化の防止
        '
        Me.grp精神8_6_身体合併症の発症悪化の防止.Controls.Add(Me.chk精神_留意事項_身体合併症)
        Me.grp精神8_6_身体合併症の発症悪化の防止.Controls.Add(Me.TTxt精神8_6_身体合併症の発症悪化の防止)
        Me.grp精神8_6_身体合併症の発症悪化の防止.Location = New System.Drawing.Point(9, 341)
        Me.grp精神8_6_身体合併症の発症悪化の防止.Name = "grp精神8_6_身体合併症の発症悪化の防止"
        Me.grp精神8_6_身体合併症の発症悪化の防止.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_6_身体合併症の発症悪化の防止.TabIndex = 5
        Me.grp精神8_6_身体合併症の発症悪化の防止.TabStop = False
        '
        'chk精神_留意事項_身体合併症
        '
        Me.chk精神_留意事項_身体合併症.AutoSize = True
        Me.chk精神_留意事項_身体合併症.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_身体合併症.Name = "chk精神_留意事項_身体合併症"
        Me.chk精神_留意事項_身体合併症.Size = New System.Drawing.Size(216, 16)
        Me.chk精神_留意事項_身体合併症.TabIndex = 0
        Me.chk精神_留意事項_身体合併症.Tag = "留意事項6_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_身体合併症.Text = "６．身体合併症の発症・悪化の防止"
        Me.chk精神_留意事項_身体合併症.UseVisualStyleBackColor = True
        '
        'TTxt精神8_6_身体合併症の発症悪化の防止
        '
        Me.TTxt精神8_6_身体合併症の発症悪化の防止._BackColor = System.Drawing.SystemColors.Window
        Me.TTxt精神8_6_身体合併症の発症悪化の防止._hasMaxHeight = False
        Me.TTxt精神8_6_身体合併症の発症悪化の防止._MyText = ""
        Me.TTxt精神8_6_身体合併症の発症悪化の防止._ReadOnly = False
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.Location = New System.Drawing.Point(6, 17)
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.MaxLength = 1500
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.Name = "TTxt精神8_6_身体合併症の発症悪化の防止"
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.Size = New System.Drawing.Size(418, 36)
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.TabIndex = 1
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.Tag = "精神_留意事項_身体合併症,varchar,3000"
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.入力行数 = 2
        Me.TTxt精神8_6_身体合併症の発症悪化の防止.行数 = 2
        '
        'grp精神8_5_薬物療法継続への援助
        '
        Me.grp精神8_5_薬物療法継続への援助.Controls.Add(Me.chk精神_留意事項_薬物療法)
        Me.grp精神8_5_薬物療法継続への援助.Controls.Add(Me.TTxt精神8_5_薬物療法継続への援助)
        Me.grp精神8_5_薬物療法継続への援助.Location = New System.Drawing.Point(9, 275)
        Me.grp精神8_5_薬物療法継続への援助.Name = "grp精神8_5_薬物療法継続への援助"
        Me.grp精神8_5_薬物療法継続への援助.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_5_薬物療法継続への援助.TabIndex = 4
        Me.grp精神8_5_薬物療法継続への援助.TabStop = False
        '
        'chk精神_留意事項_薬物療法
        '
        Me.chk精神_留意事項_薬物療法.AutoSize = True
        Me.chk精神_留意事項_薬物療法.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_薬物療法.Name = "chk精神_留意事項_薬物療法"
        Me.chk精神_留意事項_薬物療法.Size = New System.Drawing.Size(168, 16)
        Me.chk精神_留意事項_薬物療法.TabIndex = 0
        Me.chk精神_留意事項_薬物療法.Tag = "留意事項5_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_薬物療法.Text = "５．薬物療法継続への援助"
        Me.chk精神_留意事項_薬物療法.UseVisualStyleBackColor = True
        '
        'TTxt精神8_5_薬物療法継続への援助
        '
        Me.TTxt精神8_5_薬物療法継続への援助._BackColor = System.Drawing.SystemColors.Window
        Me.TTxt精神8_5_薬物療法継続への援助._hasMaxHeight = False
        Me.TTxt精神8_5_薬物療法継続への援助._MyText = ""
        Me.TTxt精神8_5_薬物療法継続への援助._ReadOnly = False
        Me.TTxt精神8_5_薬物療法継続への援助.Location = New System.Drawing.Point(6, 17)
        Me.TTxt精神8_5_薬物療法継続への援助.MaxLength = 1500
        Me.TTxt精神8_5_薬物療法継続への援助.Name = "TTxt精神8_5_薬物療法継続への援助"
        Me.TTxt精神8_5_薬物療法継続への援助.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TTxt精神8_5_薬物療法継続への援助.Size = New System.Drawing.Size(418, 36)
        Me.TTxt精神8_5_薬物療法継続への援助.TabIndex = 1
        Me.TTxt精神8_5_薬物療法継続への援助.Tag = "精神_留意事項_薬物療法,varchar,3000"
        Me.TTxt精神8_5_薬物療法継続への援助.入力行数 = 2
        Me.TTxt精神8_5_薬物療法継続への援助.行数 = 2
        '
        'grp精神8_7_その他
        '
        Me.grp精神8_7_その他.Controls.Add(Me.chk精神_留意事項_その他)
        Me.grp精神8_7_その他.Controls.Add(Me.Ttxt精神8_7_その他)
        Me.grp精神8_7_その他.Location = New System.Drawing.Point(9, 407)
        Me.grp精神8_7_その他.Name = "grp精神8_7_その他"
        Me.grp精神8_7_その他.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_7_その他.TabIndex = 6
        Me.grp精神8_7_その他.TabStop = False
        '
        'chk精神_留意事項_その他
        '
        Me.chk精神_留意事項_その他.AutoSize = True
        Me.chk精神_留意事項_その他.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_その他.Name = "chk精神_留意事項_その他"
        Me.chk精神_留意事項_その他.Size = New System.Drawing.Size(84, 16)
        Me.chk精神_留意事項_その他.TabIndex = 0
        Me.chk精神_留意事項_その他.Tag = "留意事項7_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_その他.Text = "７．その他"
        Me.chk精神_留意事項_その他.UseVisualStyleBackColor = True
        '
        'Ttxt精神8_7_その他
        '
        Me.Ttxt精神8_7_その他._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神8_7_その他._hasMaxHeight = False
        Me.Ttxt精神8_7_その他._MyText = ""
        Me.Ttxt精神8_7_その他._ReadOnly = False
        Me.Ttxt精神8_7_その他.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt精神8_7_その他.MaxLength = 1500
        Me.Ttxt精神8_7_その他.Name = "Ttxt精神8_7_その他"
        Me.Ttxt精神8_7_その他.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神8_7_その他.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt精神8_7_その他.TabIndex = 1
        Me.Ttxt精神8_7_その他.Tag = "精神_留意事項_その他,varchar,3000"
        Me.Ttxt精神8_7_その他.入力行数 = 2
        Me.Ttxt精神8_7_その他.行数 = 2
        '
        'grp精神8_4_社会資源活用
        '
        Me.grp精神8_4_社会資源活用.Controls.Add(Me.chk精神_留意事項_社会資源)
        Me.grp精神8_4_社会資源活用.Controls.Add(Me.Ttxt精神8_4_社会資源活用)
        Me.grp精神8_4_社会資源活用.Location = New System.Drawing.Point(9, 210)
        Me.grp精神8_4_社会資源活用.Name = "grp精神8_4_社会資源活用"
        Me.grp精神8_4_社会資源活用.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_4_社会資源活用.TabIndex = 3
        Me.grp精神8_4_社会資源活用.TabStop = False
        '
        'chk精神_留意事項_社会資源
        '
        Me.chk精神_留意事項_社会資源.AutoSize = True
        Me.chk精神_留意事項_社会資源.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_社会資源.Name = "chk精神_留意事項_社会資源"
        Me.chk精神_留意事項_社会資源.Size = New System.Drawing.Size(156, 16)
        Me.chk精神_留意事項_社会資源.TabIndex = 0
        Me.chk精神_留意事項_社会資源.Tag = "留意事項4_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_社会資源.Text = "４．社会資源活用の支援"
        Me.chk精神_留意事項_社会資源.UseVisualStyleBackColor = True
        '
        'Ttxt精神8_4_社会資源活用
        '
        Me.Ttxt精神8_4_社会資源活用._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神8_4_社会資源活用._hasMaxHeight = False
        Me.Ttxt精神8_4_社会資源活用._MyText = ""
        Me.Ttxt精神8_4_社会資源活用._ReadOnly = False
        Me.Ttxt精神8_4_社会資源活用.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt精神8_4_社会資源活用.MaxLength = 1500
        Me.Ttxt精神8_4_社会資源活用.Name = "Ttxt精神8_4_社会資源活用"
        Me.Ttxt精神8_4_社会資源活用.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神8_4_社会資源活用.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt精神8_4_社会資源活用.TabIndex = 1
        Me.Ttxt精神8_4_社会資源活用.Tag = "精神_留意事項_社会資源,varchar,3000"
        Me.Ttxt精神8_4_社会資源活用.入力行数 = 2
        Me.Ttxt精神8_4_社会資源活用.行数 = 2
        '
        'grp精神8_1_生活習慣リズム
        '
        Me.grp精神8_1_生活習慣リズム.Controls.Add(Me.chk精神_留意事項_生活習慣)
        Me.grp精神8_1_生活習慣リズム.Controls.Add(Me.Ttxt精神8_1_生活習慣リズム)
        Me.grp精神8_1_生活習慣リズム.Location = New System.Drawing.Point(9, 18)
        Me.grp精神8_1_生活習慣リズム.Name = "grp精神8_1_生活習慣リズム"
        Me.grp精神8_1_生活習慣リズム.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_1_生活習慣リズム.TabIndex = 0
        Me.grp精神8_1_生活習慣リズム.TabStop = False
        '
        'chk精神_留意事項_生活習慣
        '
        Me.chk精神_留意事項_生活習慣.AutoSize = True
        Me.chk精神_留意事項_生活習慣.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_生活習慣.Name = "chk精神_留意事項_生活習慣"
        Me.chk精神_留意事項_生活習慣.Size = New System.Drawing.Size(144, 16)
        Me.chk精神_留意事項_生活習慣.TabIndex = 0
        Me.chk精神_留意事項_生活習慣.Tag = "留意事項1_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_生活習慣.Text = "１．生活リズムの確立"
        Me.chk精神_留意事項_生活習慣.UseVisualStyleBackColor = True
        '
        'Ttxt精神8_1_生活習慣リズム
        '
        Me.Ttxt精神8_1_生活習慣リズム._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神8_1_生活習慣リズム._hasMaxHeight = False
        Me.Ttxt精神8_1_生活習慣リズム._MyText = ""
        Me.Ttxt精神8_1_生活習慣リズム._ReadOnly = False
        Me.Ttxt精神8_1_生活習慣リズム.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt精神8_1_生活習慣リズム.MaxLength = 1500
        Me.Ttxt精神8_1_生活習慣リズム.Name = "Ttxt精神8_1_生活習慣リズム"
        Me.Ttxt精神8_1_生活習慣リズム.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神8_1_生活習慣リズム.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt精神8_1_生活習慣リズム.TabIndex = 1
        Me.Ttxt精神8_1_生活習慣リズム.Tag = "精神_留意事項_生活習慣,varchar,3000"
        Me.Ttxt精神8_1_生活習慣リズム.入力行数 = 2
        Me.Ttxt精神8_1_生活習慣リズム.行数 = 2
        '
        'grp精神8_3_対人関係
        '
        Me.grp精神8_3_対人関係.Controls.Add(Me.chk精神_留意事項_対人関係)
        Me.grp精神8_3_対人関係.Controls.Add(Me.Ttxt精神8_3_対人関係)
        Me.grp精神8_3_対人関係.Location = New System.Drawing.Point(9, 146)
        Me.grp精神8_3_対人関係.Name = "grp精神8_3_対人関係"
        Me.grp精神8_3_対人関係.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_3_対人関係.TabIndex = 2
        Me.grp精神8_3_対人関係.TabStop = False
        '
        'chk精神_留意事項_対人関係
        '
        Me.chk精神_留意事項_対人関係.AutoSize = True
        Me.chk精神_留意事項_対人関係.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_対人関係.Name = "chk精神_留意事項_対人関係"
        Me.chk精神_留意事項_対人関係.Size = New System.Drawing.Size(204, 16)
        Me.chk精神_留意事項_対人関係.TabIndex = 0
        Me.chk精神_留意事項_対人関係.Tag = "留意事項3_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_対人関係.Text = "３．対人関係の改善（家族含む）"
        Me.chk精神_留意事項_対人関係.UseVisualStyleBackColor = True
        '
        'Ttxt精神8_3_対人関係
        '
        Me.Ttxt精神8_3_対人関係._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神8_3_対人関係._hasMaxHeight = False
        Me.Ttxt精神8_3_対人関係._MyText = ""
        Me.Ttxt精神8_3_対人関係._ReadOnly = False
        Me.Ttxt精神8_3_対人関係.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt精神8_3_対人関係.MaxLength = 1500
        Me.Ttxt精神8_3_対人関係.Name = "Ttxt精神8_3_対人関係"
        Me.Ttxt精神8_3_対人関係.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神8_3_対人関係.Size = New System.Drawing.Size(420, 36)
        Me.Ttxt精神8_3_対人関係.TabIndex = 1
        Me.Ttxt精神8_3_対人関係.Tag = "精神_留意事項_対人関係,varchar,3000"
        Me.Ttxt精神8_3_対人関係.入力行数 = 2
        Me.Ttxt精神8_3_対人関係.行数 = 2
        '
        'grp精神8_2_生活技術等
        '
        Me.grp精神8_2_生活技術等.Controls.Add(Me.chk精神_留意事項_生活技術)
        Me.grp精神8_2_生活技術等.Controls.Add(Me.Ttxt精神8_2_生活技術等)
        Me.grp精神8_2_生活技術等.Location = New System.Drawing.Point(9, 82)
        Me.grp精神8_2_生活技術等.Name = "grp精神8_2_生活技術等"
        Me.grp精神8_2_生活技術等.Size = New System.Drawing.Size(432, 58)
        Me.grp精神8_2_生活技術等.TabIndex = 1
        Me.grp精神8_2_生活技術等.TabStop = False
        '
        'chk精神_留意事項_生活技術
        '
        Me.chk精神_留意事項_生活技術.AutoSize = True
        Me.chk精神_留意事項_生活技術.Location = New System.Drawing.Point(6, 0)
        Me.chk精神_留意事項_生活技術.Name = "chk精神_留意事項_生活技術"
        Me.chk精神_留意事項_生活技術.Size = New System.Drawing.Size(204, 16)
        Me.chk精神_留意事項_生活技術.TabIndex = 0
        Me.chk精神_留意事項_生活技術.Tag = "留意事項2_有無,varchar,8,2.あり"
        Me.chk精神_留意事項_生活技術.Text = "２．家事能力、社会技能等の獲得"
        Me.chk精神_留意事項_生活技術.UseVisualStyleBackColor = True
        '
        'Ttxt精神8_2_生活技術等
        '
        Me.Ttxt精神8_2_生活技術等._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神8_2_生活技術等._hasMaxHeight = False
        Me.Ttxt精神8_2_生活技術等._MyText = ""
        Me.Ttxt精神8_2_生活技術等._ReadOnly = False
        Me.Ttxt精神8_2_生活技術等.Location = New System.Drawing.Point(6, 17)
        Me.Ttxt精神8_2_生活技術等.MaxLength = 1500
        Me.Ttxt精神8_2_生活技術等.Name = "Ttxt精神8_2_生活技術等"
        Me.Ttxt精神8_2_生活技術等.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神8_2_生活技術等.Size = New System.Drawing.Size(418, 36)
        Me.Ttxt精神8_2_生活技術等.TabIndex = 1
        Me.Ttxt精神8_2_生活技術等.Tag = "精神_留意事項_生活技術,varchar,3000"
        Me.Ttxt精神8_2_生活技術等.入力行数 = 2
        Me.Ttxt精神8_2_生活技術等.行数 = 2
        '
        'grp精神7_治療の目標
        '
        Me.grp精神7_治療の目標.Controls.Add(Me.Ttxt精神7_治療の目標)
        Me.grp精神7_治療の目標.Location = New System.Drawing.Point(482, 48)
        Me.grp精神7_治療の目標.Name = "grp精神7_治療の目標"
        Me.grp精神7_治療の目標.Size = New System.Drawing.Size(458, 76)
        Me.grp精神7_治療の目標.TabIndex = 2
        Me.grp精神7_治療の目標.TabStop = False
        Me.grp精神7_治療の目標.Text = "８．治療の目標"
        '
        'Ttxt精神7_治療の目標
        '
        Me.Ttxt精神7_治療の目標._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神7_治療の目標._hasMaxHeight = False
        Me.Ttxt精神7_治療の目標._MyText = ""
        Me.Ttxt精神7_治療の目標._ReadOnly = False
        Me.Ttxt精神7_治療の目標.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt精神7_治療の目標.MaxLength = 1500
        Me.Ttxt精神7_治療の目標.Name = "Ttxt精神7_治療の目標"
        Me.Ttxt精神7_治療の目標.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神7_治療の目標.Size = New System.Drawing.Size(440, 48)
        Me.Ttxt精神7_治療の目標.TabIndex = 0
        Me.Ttxt精神7_治療の目標.Tag = "精神_治療の目標,varchar,3000"
        Me.Ttxt精神7_治療の目標.入力行数 = 2
        Me.Ttxt精神7_治療の目標.行数 = 3
        '
        'grp精神11_特記すべき留意事項
        '
        Me.grp精神11_特記すべき留意事項.Controls.Add(Me.Ttxt精神11_特記すべき留意事項)
        Me.grp精神11_特記すべき留意事項.Location = New System.Drawing.Point(482, 809)
        Me.grp精神11_特記すべき留意事項.Name = "grp精神11_特記すべき留意事項"
        Me.grp精神11_特記すべき留意事項.Size = New System.Drawing.Size(458, 90)
        Me.grp精神11_特記すべき留意事項.TabIndex = 7
        Me.grp精神11_特記すべき留意事項.TabStop = False
        Me.grp精神11_特記すべき留意事項.Text = "１３．特記すべき留意事項"
        '
        'Ttxt精神11_特記すべき留意事項
        '
        Me.Ttxt精神11_特記すべき留意事項._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神11_特記すべき留意事項._hasMaxHeight = False
        Me.Ttxt精神11_特記すべき留意事項._MyText = ""
        Me.Ttxt精神11_特記すべき留意事項._ReadOnly = False
        Me.Ttxt精神11_特記すべき留意事項.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt精神11_特記すべき留意事項.MaxLength = 1500
        Me.Ttxt精神11_特記すべき留意事項.Name = "Ttxt精神11_特記すべき留意事項"
        Me.Ttxt精神11_特記すべき留意事項.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神11_特記すべき留意事項.Size = New System.Drawing.Size(432, 60)
        Me.Ttxt精神11_特記すべき留意事項.TabIndex = 0
        Me.Ttxt精神11_特記すべき留意事項.Tag = "精神_特記すべき留意事項,varchar,3000"
        Me.Ttxt精神11_特記すべき留意事項.入力行数 = 2
        Me.Ttxt精神11_特記すべき留意事項.行数 = 4
        '
        'pnl特別訪問看護指示書
        '
        Me.pnl特別訪問看護指示書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl特別訪問看護指示書.AutoScroll = True
        Me.pnl特別訪問看護指示書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl特別訪問看護指示書.Controls.Add(Me.grp特別5_緊急時の連絡先等)
        Me.pnl特別訪問看護指示書.Controls.Add(Me.grp特別2_病状主訴)
        Me.pnl特別訪問看護指示書.Controls.Add(Me.grp特別4_点滴注射指示内容)
        Me.pnl特別訪問看護指示書.Controls.Add(Me.grp特別3_留意事項及び指示事項)
        Me.pnl特別訪問看護指示書.Location = New System.Drawing.Point(1969, 218)
        Me.pnl特別訪問看護指示書.Name = "pnl特別訪問看護指示書"
        Me.pnl特別訪問看護指示書.Size = New System.Drawing.Size(964, 415)
        Me.pnl特別訪問看護指示書.TabIndex = 4
        '
        'grp特別5_緊急時の連絡先等
        '
        Me.grp特別5_緊急時の連絡先等.Controls.Add(Me.Ttxt特別5_緊急時の連絡先等)
        Me.grp特別5_緊急時の連絡先等.Location = New System.Drawing.Point(477, 121)
        Me.grp特別5_緊急時の連絡先等.Name = "grp特別5_緊急時の連絡先等"
        Me.grp特別5_緊急時の連絡先等.Size = New System.Drawing.Size(458, 100)
        Me.grp特別5_緊急時の連絡先等.TabIndex = 3
        Me.grp特別5_緊急時の連絡先等.TabStop = False
        Me.grp特別5_緊急時の連絡先等.Text = "５．緊急時の連絡先等"
        '
        'Ttxt特別5_緊急時の連絡先等
        '
        Me.Ttxt特別5_緊急時の連絡先等._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt特別5_緊急時の連絡先等._hasMaxHeight = False
        Me.Ttxt特別5_緊急時の連絡先等._MyText = ""
        Me.Ttxt特別5_緊急時の連絡先等._ReadOnly = False
        Me.Ttxt特別5_緊急時の連絡先等.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt特別5_緊急時の連絡先等.MaxLength = 1000
        Me.Ttxt特別5_緊急時の連絡先等.Name = "Ttxt特別5_緊急時の連絡先等"
        Me.Ttxt特別5_緊急時の連絡先等.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt特別5_緊急時の連絡先等.Size = New System.Drawing.Size(440, 72)
        Me.Ttxt特別5_緊急時の連絡先等.TabIndex = 0
        Me.Ttxt特別5_緊急時の連絡先等.Tag = "特別_緊急時の連絡先,varchar,2000"
        Me.Ttxt特別5_緊急時の連絡先等.入力行数 = 2
        Me.Ttxt特別5_緊急時の連絡先等.行数 = 5
        '
        'grp特別2_病状主訴
        '
        Me.grp特別2_病状主訴.Controls.Add(Me.Ttxt特別2_病状主訴)
        Me.grp特別2_病状主訴.Location = New System.Drawing.Point(8, 148)
        Me.grp特別2_病状主訴.Name = "grp特別2_病状主訴"
        Me.grp特別2_病状主訴.Size = New System.Drawing.Size(463, 102)
        Me.grp特別2_病状主訴.TabIndex = 0
        Me.grp特別2_病状主訴.TabStop = False
        Me.grp特別2_病状主訴.Text = "２．病状・主訴"
        '
        'Ttxt特別2_病状主訴
        '
        Me.Ttxt特別2_病状主訴._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt特別2_病状主訴._hasMaxHeight = False
        Me.Ttxt特別2_病状主訴._MyText = ""
        Me.Ttxt特別2_病状主訴._ReadOnly = False
        Me.Ttxt特別2_病状主訴.Location = New System.Drawing.Point(15, 18)
        Me.Ttxt特別2_病状主訴.MaxLength = 1500
        Me.Ttxt特別2_病状主訴.Name = "Ttxt特別2_病状主訴"
        Me.Ttxt特別2_病状主訴.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt特別2_病状主訴.Size = New System.Drawing.Size(440, 72)
        Me.Ttxt特別2_病状主訴.TabIndex = 0
        Me.Ttxt特別2_病状主訴.Tag = "特別_病状主訴,varchar,3000"
        Me.Ttxt特別2_病状主訴.入力行数 = 2
        Me.Ttxt特別2_病状主訴.行数 = 5
        '
        'grp特別4_点滴注射指示内容
        '
        Me.grp特別4_点滴注射指示内容.Controls.Add(Me.Ttxt特別4_点滴注射指示内容)
        Me.grp特別4_点滴注射指示内容.Location = New System.Drawing.Point(477, 8)
        Me.grp特別4_点滴注射指示内容.Name = "grp特別4_点滴注射指示内容"
        Me.grp特別4_点滴注射指示内容.Size = New System.Drawing.Size(458, 100)
        Me.grp特別4_点滴注射指示内容.TabIndex = 2
        Me.grp特別4_点滴注射指示内容.TabStop = False
        Me.grp特別4_点滴注射指示内容.Text = "４．点滴注射指示内容(投与薬剤・投与量・投与方法等)"
        '
        'Ttxt特別4_点滴注射指示内容
        '
        Me.Ttxt特別4_点滴注射指示内容._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt特別4_点滴注射指示内容._hasMaxHeight = False
        Me.Ttxt特別4_点滴注射指示内容._MyText = ""
        Me.Ttxt特別4_点滴注射指示内容._ReadOnly = False
        Me.Ttxt特別4_点滴注射指示内容.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt特別4_点滴注射指示内容.MaxLength = 1000
        Me.Ttxt特別4_点滴注射指示内容.Name = "Ttxt特別4_点滴注射指示内容"
        Me.Ttxt特別4_点滴注射指示内容.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt特別4_点滴注射指示内容.Size = New System.Drawing.Size(440, 72)
        Me.Ttxt特別4_点滴注射指示内容.TabIndex = 0
        Me.Ttxt特別4_点滴注射指示内容.Tag = "特別_点滴注射指示内容,varchar,2000"
        Me.Ttxt特別4_点滴注射指示内容.入力行数 = 2
        Me.Ttxt特別4_点滴注射指示内容.行数 = 5
        '
        'grp特別3_留意事項及び指示事項
        '
        Me.grp特別3_留意事項及び指示事項.Controls.Add(Me.Ttxt特別3_留意事項及び指示事項)
        Me.grp特別3_留意事項及び指示事項.Location = New System.Drawing.Point(8, 256)
        Me.grp特別3_留意事項及び指示事項.Name = "grp特別3_留意事項及び指示事項"
        Me.grp特別3_留意事項及び指示事項.Size = New System.Drawing.Size(463, 102)
        Me.grp特別3_留意事項及び指示事項.TabIndex = 1
        Me.grp特別3_留意事項及び指示事項.TabStop = False
        Me.grp特別3_留意事項及び指示事項.Text = "３．留意事項及び指示事項"
        '
        'Ttxt特別3_留意事項及び指示事項
        '
        Me.Ttxt特別3_留意事項及び指示事項._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt特別3_留意事項及び指示事項._hasMaxHeight = False
        Me.Ttxt特別3_留意事項及び指示事項._MyText = ""
        Me.Ttxt特別3_留意事項及び指示事項._ReadOnly = False
        Me.Ttxt特別3_留意事項及び指示事項.Location = New System.Drawing.Point(14, 18)
        Me.Ttxt特別3_留意事項及び指示事項.MaxLength = 1500
        Me.Ttxt特別3_留意事項及び指示事項.Name = "Ttxt特別3_留意事項及び指示事項"
        Me.Ttxt特別3_留意事項及び指示事項.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt特別3_留意事項及び指示事項.Size = New System.Drawing.Size(440, 72)
        Me.Ttxt特別3_留意事項及び指示事項.TabIndex = 0
        Me.Ttxt特別3_留意事項及び指示事項.Tag = "特別_留意事項及び指示事項,varchar,3000"
        Me.Ttxt特別3_留意事項及び指示事項.入力行数 = 2
        Me.Ttxt特別3_留意事項及び指示事項.行数 = 5
        '
        'pnl訪問看護指示書
        '
        Me.pnl訪問看護指示書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl訪問看護指示書.AutoScroll = True
        Me.pnl訪問看護指示書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl訪問看護指示書.Controls.Add(Me.grp訪問介護事業所への指示)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp14指示医師)
        Me.pnl訪問看護指示書.Controls.Add(Me.My医療主たる傷病_指示書)
        Me.pnl訪問看護指示書.Controls.Add(Me.My訪問看護指示期間)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp9在宅患者点滴注射に関する指示)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp13他の訪問看護ステーションへの指示)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp12特記すべき留意事項)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp11不在時の対応法)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp10緊急時の連絡法)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp8留意事項及び指示事項)
        Me.pnl訪問看護指示書.Controls.Add(Me.grp通常_現在の状況)
        Me.pnl訪問看護指示書.Location = New System.Drawing.Point(18, 218)
        Me.pnl訪問看護指示書.Name = "pnl訪問看護指示書"
        Me.pnl訪問看護指示書.Size = New System.Drawing.Size(964, 415)
        Me.pnl訪問看護指示書.TabIndex = 3
        '
        'grp訪問介護事業所への指示
        '
        Me.grp訪問介護事業所への指示.Controls.Add(Me.grp訪問介護事業所名)
        Me.grp訪問介護事業所への指示.Controls.Add(Me.rdo有り_介護事業所)
        Me.grp訪問介護事業所への指示.Controls.Add(Me.rdo無し_介護事業所)
        Me.grp訪問介護事業所への指示.Location = New System.Drawing.Point(471, 728)
        Me.grp訪問介護事業所への指示.Name = "grp訪問介護事業所への指示"
        Me.grp訪問介護事業所への指示.Size = New System.Drawing.Size(458, 95)
        Me.grp訪問介護事業所への指示.TabIndex = 9
        Me.grp訪問介護事業所への指示.TabStop = False
        Me.grp訪問介護事業所への指示.Text = "１５．たんの吸引等実施のための訪問介護事業所への指示"
        '
        'grp訪問介護事業所名
        '
        Me.grp訪問介護事業所名.Controls.Add(Me.Ttxt訪問介護事業所名)
        Me.grp訪問介護事業所名.Location = New System.Drawing.Point(49, 36)
        Me.grp訪問介護事業所名.Name = "grp訪問介護事業所名"
        Me.grp訪問介護事業所名.Size = New System.Drawing.Size(401, 47)
        Me.grp訪問介護事業所名.TabIndex = 15
        Me.grp訪問介護事業所名.TabStop = False
        Me.grp訪問介護事業所名.Text = "訪問介護事業所名"
        '
        'Ttxt訪問介護事業所名
        '
        Me.Ttxt訪問介護事業所名._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt訪問介護事業所名._hasMaxHeight = False
        Me.Ttxt訪問介護事業所名._MyText = ""
        Me.Ttxt訪問介護事業所名._ReadOnly = False
        Me.Ttxt訪問介護事業所名.Location = New System.Drawing.Point(11, 14)
        Me.Ttxt訪問介護事業所名.MaxLength = 100
        Me.Ttxt訪問介護事業所名.Name = "Ttxt訪問介護事業所名"
        Me.Ttxt訪問介護事業所名.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt訪問介護事業所名.Size = New System.Drawing.Size(380, 24)
        Me.Ttxt訪問介護事業所名.TabIndex = 0
        Me.Ttxt訪問介護事業所名.Tag = "介護事業所への指示_事業所名,varchar,200"
        Me.Ttxt訪問介護事業所名.入力行数 = 1
        Me.Ttxt訪問介護事業所名.行数 = 1
        '
        'rdo有り_介護事業所
        '
        Me.rdo有り_介護事業所.AutoSize = True
        Me.rdo有り_介護事業所.Location = New System.Drawing.Point(8, 40)
        Me.rdo有り_介護事業所.Name = "rdo有り_介護事業所"
        Me.rdo有り_介護事業所.Size = New System.Drawing.Size(35, 16)
        Me.rdo有り_介護事業所.TabIndex = 1
        Me.rdo有り_介護事業所.TabStop = True
        Me.rdo有り_介護事業所.Tag = "介護事業所への指示,varchar,16,2.あり"
        Me.rdo有り_介護事業所.Text = "有"
        Me.rdo有り_介護事業所.UseVisualStyleBackColor = True
        '
        'rdo無し_介護事業所
        '
        Me.rdo無し_介護事業所.AutoSize = True
        Me.rdo無し_介護事業所.Location = New System.Drawing.Point(8, 18)
        Me.rdo無し_介護事業所.Name = "rdo無し_介護事業所"
        Me.rdo無し_介護事業所.Size = New System.Drawing.Size(35, 16)
        Me.rdo無し_介護事業所.TabIndex = 0
        Me.rdo無し_介護事業所.TabStop = True
        Me.rdo無し_介護事業所.Tag = "介護事業所への指示,varchar,16,1.なし"
        Me.rdo無し_介護事業所.Text = "無"
        Me.rdo無し_介護事業所.UseVisualStyleBackColor = True
        '
        'grp14指示医師
        '
        Me.grp14指示医師.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp14指示医師.Controls.Add(Me.zip主治医)
        Me.grp14指示医師.Controls.Add(Me.hist市区町村_主治医)
        Me.grp14指示医師.Controls.Add(Me.btn主治医情報取得)
        Me.grp14指示医師.Controls.Add(Me.hist都道府県_主治医)
        Me.grp14指示医師.Controls.Add(Me.fax指示医師)
        Me.grp14指示医師.Controls.Add(Me.Label17)
        Me.grp14指示医師.Controls.Add(Me.txt指示医師_住所その他)
        Me.grp14指示医師.Controls.Add(Me.Label19)
        Me.grp14指示医師.Controls.Add(Me.hist指示医師_病院名)
        Me.grp14指示医師.Controls.Add(Me.hist指示医師名)
        Me.grp14指示医師.Controls.Add(Me.tel指示医師)
        Me.grp14指示医師.Controls.Add(Me.txt指示医師_病院名２)
        Me.grp14指示医師.Controls.Add(Me.Label13)
        Me.grp14指示医師.Controls.Add(Me.Label14)
        Me.grp14指示医師.Controls.Add(Me.Label16)
        Me.grp14指示医師.Location = New System.Drawing.Point(471, 829)
        Me.grp14指示医師.Name = "grp14指示医師"
        Me.grp14指示医師.Size = New System.Drawing.Size(459, 171)
        Me.grp14指示医師.TabIndex = 10
        Me.grp14指示医師.TabStop = False
        Me.grp14指示医師.Text = "１６．指示書発行元"
        '
        'zip主治医
        '
        Me.zip主治医._My郵便番号 = ""
        Me.zip主治医._p入力_住所 = Me.txt指示医師_住所その他
        Me.zip主治医._p入力_市区町村 = Me.hist市区町村_主治医
        Me.zip主治医._p入力_都道府県 = Me.hist都道府県_主治医
        Me.zip主治医.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.zip主治医.is郵便番号住所取得可能 = False
        Me.zip主治医.Location = New System.Drawing.Point(71, 89)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Size = New System.Drawing.Size(63, 20)
        Me.zip主治医.TabIndex = 7
        Me.zip主治医.Tag = "主治医住所_郵便番号,varchar,8"
        '
        'txt指示医師_住所その他
        '
        Me.txt指示医師_住所その他.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt指示医師_住所その他.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt指示医師_住所その他.Location = New System.Drawing.Point(71, 115)
        Me.txt指示医師_住所その他.Name = "txt指示医師_住所その他"
        Me.txt指示医師_住所その他.Size = New System.Drawing.Size(379, 20)
        Me.txt指示医師_住所その他.TabIndex = 10
        Me.txt指示医師_住所その他.Tag = "主治医住所_その他,varchar,100"
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医._MyMax漢字文字数 = 0
        Me.hist市区町村_主治医._Myかな漢字モード = True
        Me.hist市区町村_主治医._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist市区町村_主治医._Myツールチップ = Nothing
        Me.hist市区町村_主治医._Myデータ取得または設定 = ""
        Me.hist市区町村_主治医._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村_主治医.BackColor = System.Drawing.Color.White
        Me.hist市区町村_主治医.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(226, 89)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(137, 20)
        Me.hist市区町村_主治医.TabIndex = 9
        Me.hist市区町村_主治医.Tag = "主治医住所_市区町村,varchar,25"
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医._MyMax漢字文字数 = 0
        Me.hist都道府県_主治医._Myかな漢字モード = True
        Me.hist都道府県_主治医._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist都道府県_主治医._Myツールチップ = Nothing
        Me.hist都道府県_主治医._Myデータ取得または設定 = ""
        Me.hist都道府県_主治医._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県_主治医.BackColor = System.Drawing.Color.White
        Me.hist都道府県_主治医.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(137, 89)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(86, 20)
        Me.hist都道府県_主治医.TabIndex = 8
        Me.hist都道府県_主治医.Tag = "主治医住所_都道府県,varchar,25"
        '
        'btn主治医情報取得
        '
        Me.btn主治医情報取得.Location = New System.Drawing.Point(325, 11)
        Me.btn主治医情報取得.Name = "btn主治医情報取得"
        Me.btn主治医情報取得.Size = New System.Drawing.Size(126, 23)
        Me.btn主治医情報取得.TabIndex = 0
        Me.btn主治医情報取得.Text = "主治医連絡先を取得"
        Me.ToolTip1.SetToolTip(Me.btn主治医情報取得, "「基本情報」から「主治医連絡先」の情報を取得します")
        Me.btn主治医情報取得.UseVisualStyleBackColor = True
        '
        'fax指示医師
        '
        Me.fax指示医師._My電話番号 = ""
        Me.fax指示医師.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fax指示医師.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.fax指示医師.Location = New System.Drawing.Point(206, 141)
        Me.fax指示医師.Name = "fax指示医師"
        Me.fax指示医師.Size = New System.Drawing.Size(85, 22)
        Me.fax指示医師.TabIndex = 14
        Me.fax指示医師.Tag = "主治医_FAX,varchar,18"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(177, 147)
        Me.Label17.Name = "Label17"
    End Sub
End Class
