Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim dataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvその他水分摂取_内容.Location = New System.Drawing.Point(365, 32)
        Me.dgvその他水分摂取_内容.Name = "dgvその他水分摂取_内容"
        Me.dgvその他水分摂取_内容.RowTemplate.Height = 21
        Me.dgvその他水分摂取_内容.Size = New System.Drawing.Size(171, 150)
        Me.dgvその他水分摂取_内容.TabIndex = 377
        '
        'Label388
        '
        Me.Label388.AutoSize = True
        Me.Label388.Location = New System.Drawing.Point(363, 8)
        Me.Label388.Name = "Label388"
        Me.Label388.Size = New System.Drawing.Size(112, 12)
        Me.Label388.TabIndex = 376
        Me.Label388.Text = "その他水分摂取 内容"
        '
        'GroupBox68
        '
        Me.GroupBox68.Controls.Add(Me.rdbおやつ_午前と午後)
        Me.GroupBox68.Controls.Add(Me.rdbおやつ_午後のみ)
        Me.GroupBox68.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox68.Name = "GroupBox68"
        Me.GroupBox68.Size = New System.Drawing.Size(233, 41)
        Me.GroupBox68.TabIndex = 214
        Me.GroupBox68.TabStop = False
        Me.GroupBox68.Text = "おやつ"
        '
        'rdbおやつ_午前と午後
        '
        Me.rdbおやつ_午前と午後.AutoSize = True
        Me.rdbおやつ_午前と午後.Location = New System.Drawing.Point(125, 19)
        Me.rdbおやつ_午前と午後.Name = "rdbおやつ_午前と午後"
        Me.rdbおやつ_午前と午後.Size = New System.Drawing.Size(79, 16)
        Me.rdbおやつ_午前と午後.TabIndex = 1
        Me.rdbおやつ_午前と午後.TabStop = True
        Me.rdbおやつ_午前と午後.Tag = "食事_おやつ,varchar,50,午前と午後"
        Me.rdbおやつ_午前と午後.Text = "午前と午後"
        Me.rdbおやつ_午前と午後.UseVisualStyleBackColor = True
        '
        'rdbおやつ_午後のみ
        '
        Me.rdbおやつ_午後のみ.AutoSize = True
        Me.rdbおやつ_午後のみ.Location = New System.Drawing.Point(33, 18)
        Me.rdbおやつ_午後のみ.Name = "rdbおやつ_午後のみ"
        Me.rdbおやつ_午後のみ.Size = New System.Drawing.Size(68, 16)
        Me.rdbおやつ_午後のみ.TabIndex = 0
        Me.rdbおやつ_午後のみ.TabStop = True
        Me.rdbおやつ_午後のみ.Tag = "食事_おやつ,varchar,50,午後のみ"
        Me.rdbおやつ_午後のみ.Text = "午後のみ"
        Me.rdbおやつ_午後のみ.UseVisualStyleBackColor = True
        '
        'gb食事時間
        '
        Me.gb食事時間.Controls.Add(Me.MyTime5)
        Me.gb食事時間.Controls.Add(Me.MyTime3)
        Me.gb食事時間.Controls.Add(Me.MyTime4)
        Me.gb食事時間.Controls.Add(Me.MyTime食事時間_amおやつ)
        Me.gb食事時間.Controls.Add(Me.Label363)
        Me.gb食事時間.Controls.Add(Me.Label362)
        Me.gb食事時間.Controls.Add(Me.Label361)
        Me.gb食事時間.Controls.Add(Me.lbl食事時間_amおやつ)
        Me.gb食事時間.Controls.Add(Me.Label359)
        Me.gb食事時間.Controls.Add(Me.MyTime1)
        Me.gb食事時間.Location = New System.Drawing.Point(6, 53)
        Me.gb食事時間.Name = "gb食事時間"
        Me.gb食事時間.Size = New System.Drawing.Size(161, 170)
        Me.gb食事時間.TabIndex = 0
        Me.gb食事時間.TabStop = False
        Me.gb食事時間.Text = "食事時間"
        '
        'Label363
        '
        Me.Label363.AutoSize = True
        Me.Label363.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label363.Location = New System.Drawing.Point(16, 137)
        Me.Label363.Name = "Label363"
        Me.Label363.Size = New System.Drawing.Size(29, 12)
        Me.Label363.TabIndex = 5
        Me.Label363.Text = "夕食"
        '
        'Label362
        '
        Me.Label362.AutoSize = True
        Me.Label362.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label362.Location = New System.Drawing.Point(16, 110)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(53, 12)
        Me.Label362.TabIndex = 4
        Me.Label362.Text = "pmおやつ"
        '
        'Label361
        '
        Me.Label361.AutoSize = True
        Me.Label361.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label361.Location = New System.Drawing.Point(16, 83)
        Me.Label361.Name = "Label361"
        Me.Label361.Size = New System.Drawing.Size(29, 12)
        Me.Label361.TabIndex = 3
        Me.Label361.Text = "昼食"
        '
        'lbl食事時間_amおやつ
        '
        Me.lbl食事時間_amおやつ.AutoSize = True
        Me.lbl食事時間_amおやつ.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl食事時間_amおやつ.Location = New System.Drawing.Point(16, 56)
        Me.lbl食事時間_amおやつ.Name = "lbl食事時間_amおやつ"
        Me.lbl食事時間_amおやつ.Size = New System.Drawing.Size(53, 12)
        Me.lbl食事時間_amおやつ.TabIndex = 2
        Me.lbl食事時間_amおやつ.Text = "amおやつ"
        '
        'Label359
        '
        Me.Label359.AutoSize = True
        Me.Label359.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label359.Location = New System.Drawing.Point(16, 29)
        Me.Label359.Name = "Label359"
        Me.Label359.Size = New System.Drawing.Size(29, 12)
        Me.Label359.TabIndex = 1
        Me.Label359.Text = "朝食"
        '
        'tabPageバイタル
        '
        Me.tabPageバイタル.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tabPageバイタル.Controls.Add(Me.GroupBox81)
        Me.tabPageバイタル.Location = New System.Drawing.Point(4, 22)
        Me.tabPageバイタル.Name = "tabPageバイタル"
        Me.tabPageバイタル.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageバイタル.Size = New System.Drawing.Size(903, 403)
        Me.tabPageバイタル.TabIndex = 1
        Me.tabPageバイタル.Text = "バイタル関係"
        '
        'GroupBox81
        '
        Me.GroupBox81.Controls.Add(Me.Label397)
        Me.GroupBox81.Controls.Add(Me.MyNumeric12)
        Me.GroupBox81.Controls.Add(Me.Label396)
        Me.GroupBox81.Controls.Add(Me.MyNumeric11)
        Me.GroupBox81.Controls.Add(Me.Label293)
        Me.GroupBox81.Controls.Add(Me.Label292)
        Me.GroupBox81.Controls.Add(Me.MyNumeric9)
        Me.GroupBox81.Controls.Add(Me.Label373)
        Me.GroupBox81.Controls.Add(Me.MyNumeric10)
        Me.GroupBox81.Controls.Add(Me.MyNumeric7)
        Me.GroupBox81.Controls.Add(Me.Label372)
        Me.GroupBox81.Controls.Add(Me.MyNumeric8)
        Me.GroupBox81.Controls.Add(Me.MyNumeric5)
        Me.GroupBox81.Controls.Add(Me.Label371)
        Me.GroupBox81.Controls.Add(Me.MyNumeric6)
        Me.GroupBox81.Controls.Add(Me.MyNumeric3)
        Me.GroupBox81.Controls.Add(Me.Label370)
        Me.GroupBox81.Controls.Add(Me.MyNumeric4)
        Me.GroupBox81.Controls.Add(Me.MyNumeric2)
        Me.GroupBox81.Controls.Add(Me.Label324)
        Me.GroupBox81.Controls.Add(Me.MyNumeric1)
        Me.GroupBox81.Controls.Add(Me.Label365)
        Me.GroupBox81.Controls.Add(Me.Label366)
        Me.GroupBox81.Controls.Add(Me.Label367)
        Me.GroupBox81.Controls.Add(Me.Label368)
        Me.GroupBox81.Controls.Add(Me.Label369)
        Me.GroupBox81.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox81.Name = "GroupBox81"
        Me.GroupBox81.Size = New System.Drawing.Size(198, 184)
        Me.GroupBox81.TabIndex = 211
        Me.GroupBox81.TabStop = False
        Me.GroupBox81.Text = "正常値範囲"
        '
        'Label397
        '
        Me.Label397.AutoSize = True
        Me.Label397.Location = New System.Drawing.Point(27, 102)
        Me.Label397.Name = "Label397"
        Me.Label397.Size = New System.Drawing.Size(55, 12)
        Me.Label397.TabIndex = 237
        Me.Label397.Text = "血圧　低："
        '
        'Label396
        '
        Me.Label396.AutoSize = True
        Me.Label396.Location = New System.Drawing.Point(121, 102)
        Me.Label396.Name = "Label396"
        Me.Label396.Size = New System.Drawing.Size(17, 12)
        Me.Label396.TabIndex = 235
        Me.Label396.Text = "～"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(138, 16)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(41, 12)
        Me.Label293.TabIndex = 233
        Me.Label293.Text = "上限値"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(81, 16)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(41, 12)
        Me.Label292.TabIndex = 232
        Me.Label292.Text = "下限値"
        '
        'Label373
        '
        Me.Label373.AutoSize = True
        Me.Label373.Location = New System.Drawing.Point(121, 146)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(17, 12)
        Me.Label373.TabIndex = 230
        Me.Label373.Text = "～"
        '
        'Label372
        '
        Me.Label372.AutoSize = True
        Me.Label372.Location = New System.Drawing.Point(121, 123)
        Me.Label372.Name = "Label372"
        Me.Label372.Size = New System.Drawing.Size(17, 12)
        Me.Label372.TabIndex = 227
        Me.Label372.Text = "～"
        '
        'Label371
        '
        Me.Label371.AutoSize = True
        Me.Label371.Location = New System.Drawing.Point(121, 80)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(17, 12)
        Me.Label371.TabIndex = 224
        Me.Label371.Text = "～"
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Location = New System.Drawing.Point(121, 58)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(17, 12)
        Me.Label370.TabIndex = 221
        Me.Label370.Text = "～"
        '
        'Label324
        '
        Me.Label324.AutoSize = True
        Me.Label324.Location = New System.Drawing.Point(121, 37)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(17, 12)
        Me.Label324.TabIndex = 218
        Me.Label324.Text = "～"
        '
        'Label365
        '
        Me.Label365.AutoSize = True
        Me.Label365.Location = New System.Drawing.Point(11, 145)
        Me.Label365.Name = "Label365"
        Me.Label365.Size = New System.Drawing.Size(71, 12)
        Me.Label365.TabIndex = 8
        Me.Label365.Text = "酸素飽和度："
        '
        'Label366
        '
        Me.Label366.AutoSize = True
        Me.Label366.Location = New System.Drawing.Point(47, 124)
        Me.Label366.Name = "Label366"
        Me.Label366.Size = New System.Drawing.Size(35, 12)
        Me.Label366.TabIndex = 6
        Me.Label366.Text = "体温："
        '
        'Label367
        '
        Me.Label367.AutoSize = True
        Me.Label367.Location = New System.Drawing.Point(27, 81)
        Me.Label367.Name = "Label367"
        Me.Label367.Size = New System.Drawing.Size(55, 12)
        Me.Label367.TabIndex = 4
        Me.Label367.Text = "血圧　高："
        '
        'Label368
        '
        Me.Label368.AutoSize = True
        Me.Label368.Location = New System.Drawing.Point(47, 59)
        Me.Label368.Name = "Label368"
        Me.Label368.Size = New System.Drawing.Size(35, 12)
        Me.Label368.TabIndex = 2
        Me.Label368.Text = "呼吸："
        '
        'Label369
        '
        Me.Label369.AutoSize = True
        Me.Label369.Location = New System.Drawing.Point(47, 38)
        Me.Label369.Name = "Label369"
        Me.Label369.Size = New System.Drawing.Size(35, 12)
        Me.Label369.TabIndex = 0
        Me.Label369.Text = "脈拍："
        '
        'TabPage排泄関係
        '
        Me.TabPage排泄関係.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage排泄関係.Controls.Add(Me.LabelIconEx)
        Me.TabPage排泄関係.Controls.Add(Me.btn排泄_アイコン)
        Me.TabPage排泄関係.Controls.Add(Me.排泄記録_排泄アイコンリスト)
        Me.TabPage排泄関係.Controls.Add(Me.Label394)
        Me.TabPage排泄関係.Controls.Add(Me.Panel1)
        Me.TabPage排泄関係.Controls.Add(Me.Label389)
        Me.TabPage排泄関係.Controls.Add(Me.btn排泄記録_排泄用具)
        Me.TabPage排泄関係.Controls.Add(Me.dgv排泄記録_排泄用具)
        Me.TabPage排泄関係.Controls.Add(Me.Label390)
        Me.TabPage排泄関係.Controls.Add(Me.btn排泄記録_排便形態)
        Me.TabPage排泄関係.Controls.Add(Me.dgv排泄記録_排便形態)
        Me.TabPage排泄関係.Controls.Add(Me.Label391)
        Me.TabPage排泄関係.Controls.Add(Me.btn排泄記録_排便量)
        Me.TabPage排泄関係.Controls.Add(Me.dgv排泄記録_排便量)
        Me.TabPage排泄関係.Controls.Add(Me.Label392)
        Me.TabPage排泄関係.Controls.Add(Me.btn排泄記録_排尿形態)
        Me.TabPage排泄関係.Controls.Add(Me.dgv排泄記録_排尿形態)
        Me.TabPage排泄関係.Controls.Add(Me.Label393)
        Me.TabPage排泄関係.Controls.Add(Me.btn排泄記録_排尿量)
        Me.TabPage排泄関係.Controls.Add(Me.dgv排泄記録_排尿量)
        Me.TabPage排泄関係.Location = New System.Drawing.Point(4, 22)
        Me.TabPage排泄関係.Name = "TabPage排泄関係"
        Me.TabPage排泄関係.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage排泄関係.Size = New System.Drawing.Size(903, 403)
        Me.TabPage排泄関係.TabIndex = 2
        Me.TabPage排泄関係.Text = "排泄関係"
        '
        'LabelIconEx
        '
        Me.LabelIconEx.AutoSize = True
        Me.LabelIconEx.Location = New System.Drawing.Point(742, 16)
        Me.LabelIconEx.Name = "LabelIconEx"
        Me.LabelIconEx.Size = New System.Drawing.Size(136, 12)
        Me.LabelIconEx.TabIndex = 402
        Me.LabelIconEx.Text = "（ファーストケアポータブル用）"
        '
        'btn排泄_アイコン
        '
        Me.btn排泄_アイコン.Location = New System.Drawing.Point(795, 338)
        Me.btn排泄_アイコン.Name = "btn排泄_アイコン"
        Me.btn排泄_アイコン.Size = New System.Drawing.Size(75, 23)
        Me.btn排泄_アイコン.TabIndex = 400
        Me.btn排泄_アイコン.Text = "アイコン設定"
        Me.btn排泄_アイコン.UseVisualStyleBackColor = True
        '
        '排泄記録_排泄アイコンリスト
        '
        dataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle91.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle91.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle91.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle91.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle91.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.排泄記録_排泄アイコンリスト.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle91
        Me.排泄記録_排泄アイコンリスト.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle86.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.排泄記録_排泄アイコンリスト.DefaultCellStyle = DataGridViewCellStyle86
        Me.排泄記録_排泄アイコンリスト.Location = New System.Drawing.Point(680, 32)
        Me.排泄記録_排泄アイコンリスト.Name = "排泄記録_排泄アイコンリスト"
        Me.排泄記録_排泄アイコンリスト.RowTemplate.Height = 42
        Me.排泄記録_排泄アイコンリスト.Size = New System.Drawing.Size(190, 300)
        Me.排泄記録_排泄アイコンリスト.TabIndex = 401
        '
        'Label394
        '
        Me.Label394.AutoSize = True
        Me.Label394.Location = New System.Drawing.Point(678, 16)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(68, 12)
        Me.Label394.TabIndex = 399
        Me.Label394.Text = " 排泄アイコン"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(666, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(221, 365)
        Me.Panel1.TabIndex = 403
        '
        'Label389
        '
        Me.Label389.AutoSize = True
        Me.Label389.Location = New System.Drawing.Point(21, 6)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New System.Drawing.Size(45, 12)
        Me.Label389.TabIndex = 398
        Me.Label389.Text = " 排尿量"
        '
        'btn排泄記録_排泄用具
        '
        Me.btn排泄記録_排泄用具.Location = New System.Drawing.Point(540, 221)
        Me.btn排泄記録_排泄用具.Name = "btn排泄記録_排泄用具"
        Me.btn排泄記録_排泄用具.Size = New System.Drawing.Size(90, 23)
        Me.btn排泄記録_排泄用具.TabIndex = 397
        Me.btn排泄記録_排泄用具.Text = "排泄用具設定"
        Me.btn排泄記録_排泄用具.UseVisualStyleBackColor = True
        '
        'dgv排泄記録_排泄用具
        '
        dataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle92.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle92.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle92.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle92.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle92.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv排泄記録_排泄用具.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle92
        Me.dgv排泄記録_排泄用具.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle93.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle93.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv排泄記録_排泄用具.DefaultCellStyle = dataGridViewCellStyle93
        Me.dgv排泄記録_排泄用具.Location = New System.Drawing.Point(409, 22)
        Me.dgv排泄記録_排泄用具.Name = "dgv排泄記録_排泄用具"
        Me.dgv排泄記録_排泄用具.RowTemplate.Height = 21
        Me.dgv排泄記録_排泄用具.Size = New System.Drawing.Size(221, 192)
        Me.dgv排泄記録_排泄用具.TabIndex = 396
        '
        'Label390
        '
        Me.Label390.AutoSize = True
        Me.Label390.Location = New System.Drawing.Point(409, 6)
        Me.Label390.Name = "Label390"
        Me.Label390.Size = New System.Drawing.Size(57, 12)
        Me.Label390.TabIndex = 395
        Me.Label390.Text = " 排泄用具"
        '
        'btn排泄記録_排便形態
        '
        Me.btn排泄記録_排便形態.Location = New System.Drawing.Point(291, 375)
        Me.btn排泄記録_排便形態.Name = "btn排泄記録_排便形態"
        Me.btn排泄記録_排便形態.Size = New System.Drawing.Size(90, 23)
        Me.btn排泄記録_排便形態.TabIndex = 394
        Me.btn排泄記録_排便形態.Text = "排便形態設定"
        Me.btn排泄記録_排便形態.UseVisualStyleBackColor = True
        '
        'dgv排泄記録_排便形態
        '
        dataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle94.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle94.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle94.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv排泄記録_排便形態.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle94
        Me.dgv排泄記録_排便形態.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle95.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle95.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle95.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle95.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle95.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle95.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv排泄記録_排便形態.DefaultCellStyle = dataGridViewCellStyle95
        Me.dgv排泄記録_排便形態.Location = New System.Drawing.Point(210, 222)
        Me.dgv排泄記録_排便形態.Name = "dgv排泄記録_排便形態"
        Me.dgv排泄記録_排便形態.RowTemplate.Height = 21
        Me.dgv排泄記録_排便形態.Size = New System.Drawing.Size(171, 150)
        Me.dgv排泄記録_排便形態.TabIndex = 393
        '
        'Label391
        '
        Me.Label391.AutoSize = True
        Me.Label391.Location = New System.Drawing.Point(208, 206)
        Me.Label391.Name = "Label391"
        Me.Label391.Size = New System.Drawing.Size(57, 12)
        Me.Label391.TabIndex = 392
        Me.Label391.Text = " 排便形態"
        '
        'btn排泄記録_排便量
        '
        Me.btn排泄記録_排便量.Location = New System.Drawing.Point(104, 375)
        Me.btn排泄記録_排便量.Name = "btn排泄記録_排便量"
        Me.btn排泄記録_排便量.Size = New System.Drawing.Size(90, 23)
        Me.btn排泄記録_排便量.TabIndex = 391
        Me.btn排泄記録_排便量.Text = "排便量設定"
        Me.btn排泄記録_排便量.UseVisualStyleBackColor = True
        '
        'dgv排泄記録_排便量
        '
        dataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle96.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle96.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle96.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle96.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle96.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle96.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv排泄記録_排便量.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle96
        Me.dgv排泄記録_排便量.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle97.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle97.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle97.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle97.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle97.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle97.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv排泄記録_排便量.DefaultCellStyle = dataGridViewCellStyle97
        Me.dgv排泄記録_排便量.Location = New System.Drawing.Point(23, 222)
        Me.dgv排泄記録_排便量.Name = "dgv排泄記録_排便量"
        Me.dgv排泄記録_排便量.RowTemplate.Height = 21
        Me.dgv排泄記録_排便量.Size = New System.Drawing.Size(171, 150)
        Me.dgv排泄記録_排便量.TabIndex = 390
        '
        'Label392
        '
        Me.Label392.AutoSize = True
        Me.Label392.Location = New System.Drawing.Point(21, 206)
        Me.Label392.Name = "Label392"
        Me.Label392.Size = New System.Drawing.Size(45, 12)
        Me.Label392.TabIndex = 389
        Me.Label392.Text = " 排便量"
        '
        'btn排泄記録_排尿形態
        '
        Me.btn排泄記録_排尿形態.Location = New System.Drawing.Point(291, 175)
        Me.btn排泄記録_排尿形態.Name = "btn排泄記録_排尿形態"
        Me.btn排泄記録_排尿形態.Size = New System.Drawing.Size(90, 23)
        Me.btn排泄記録_排尿形態.TabIndex = 388
        Me.btn排泄記録_排尿形態.Text = "排尿形態設定"
        Me.btn排泄記録_排尿形態.UseVisualStyleBackColor = True
        '
        'dgv排泄記録_排尿形態
        '
        dataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle98.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle98.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle98.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle98.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle98.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle98.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv排泄記録_排尿形態.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle98
        Me.dgv排泄記録_排尿形態.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle99.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle99.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle99.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle99.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle99.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle99.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle99.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv排泄記録_排尿形態.DefaultCellStyle = dataGridViewCellStyle99
        Me.dgv排泄記録_排尿形態.Location = New System.Drawing.Point(210, 22)
        Me.dgv排泄記録_排尿形態.Name = "dgv排泄記録_排尿形態"
        Me.dgv排泄記録_排尿形態.RowTemplate.Height = 21
        Me.dgv排泄記録_排尿形態.Size = New System.Drawing.Size(171, 150)
        Me.dgv排泄記録_排尿形態.TabIndex = 387
        '
        'Label393
        '
        Me.Label393.AutoSize = True
        Me.Label393.Location = New System.Drawing.Point(208, 6)
        Me.Label393.Name = "Label393"
        Me.Label393.Size = New System.Drawing.Size(57, 12)
        Me.Label393.TabIndex = 386
        Me.Label393.Text = " 排尿形態"
        '
        'btn排泄記録_排尿量
        '
        Me.btn排泄記録_排尿量.Location = New System.Drawing.Point(104, 175)
        Me.btn排泄記録_排尿量.Name = "btn排泄記録_排尿量"
        Me.btn排泄記録_排尿量.Size = New System.Drawing.Size(90, 23)
        Me.btn排泄記録_排尿量.TabIndex = 385
        Me.btn排泄記録_排尿量.Text = "排尿量設定"
        Me.btn排泄記録_排尿量.UseVisualStyleBackColor = True
        '
        'dgv排泄記録_排尿量
        '
        dataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle103.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle103.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle103.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv排泄記録_排尿量.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle103
        Me.dgv排泄記録_排尿量.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle100.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle100.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle100.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle100.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle100.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle100.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv排泄記録_排尿量.DefaultCellStyle = dataGridViewCellStyle100
        Me.dgv排泄記録_排尿量.Location = New System.Drawing.Point(23, 22)
        Me.dgv排泄記録_排尿量.Name = "dgv排泄記録_排尿量"
        Me.dgv排泄記録_排尿量.RowTemplate.Height = 21
        Me.dgv排泄記録_排尿量.Size = New System.Drawing.Size(171, 150)
        Me.dgv排泄記録_排尿量.TabIndex = 384
        '
        'TabPage入浴関係
        '
        Me.TabPage入浴関係.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage入浴関係.Controls.Add(Me.btn入浴記録_入浴方法)
        Me.TabPage入浴関係.Controls.Add(Me.dgv入浴記録_入浴方法)
        Me.TabPage入浴関係.Controls.Add(Me.Label395)
        Me.TabPage入浴関係.Location = New System.Drawing.Point(4, 22)
        Me.TabPage入浴関係.Name = "TabPage入浴関係"
        Me.TabPage入浴関係.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage入浴関係.Size = New System.Drawing.Size(903, 403)
        Me.TabPage入浴関係.TabIndex = 4
        Me.TabPage入浴関係.Text = "入浴関係"
        '
        'btn入浴記録_入浴方法
        '
        Me.btn入浴記録_入浴方法.Location = New System.Drawing.Point(54, 300)
        Me.btn入浴記録_入浴方法.Name = "btn入浴記録_入浴方法"
        Me.btn入浴記録_入浴方法.Size = New System.Drawing.Size(90, 23)
        Me.btn入浴記録_入浴方法.TabIndex = 372
        Me.btn入浴記録_入浴方法.Text = "入浴方法設定"
        Me.btn入浴記録_入浴方法.UseVisualStyleBackColor = True
        '
        'dgv入浴記録_入浴方法
        '
        dataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle101.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle101.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle101.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle101.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle101.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle101.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv入浴記録_入浴方法.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle101
        Me.dgv入浴記録_入浴方法.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle102.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle102.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle102.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle102.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv入浴記録_入浴方法.DefaultCellStyle = dataGridViewCellStyle102
        Me.dgv入浴記録_入浴方法.Location = New System.Drawing.Point(54, 59)
        Me.dgv入浴記録_入浴方法.Name = "dgv入浴記録_入浴方法"
        Me.dgv入浴記録_入浴方法.RowTemplate.Height = 21
        Me.dgv入浴記録_入浴方法.Size = New System.Drawing.Size(251, 234)
        Me.dgv入浴記録_入浴方法.TabIndex = 371
        '
        'Label395
        '
        Me.Label395.AutoSize = True
        Me.Label395.Location = New System.Drawing.Point(52, 38)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(53, 12)
        Me.Label395.TabIndex = 370
        Me.Label395.Text = "入浴方法"
        '
        'TabPage勤務帯
        '
        Me.TabPage勤務帯.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage勤務帯.Controls.Add(Me.GroupBox85)
        Me.TabPage勤務帯.Controls.Add(Me.Label537)
        Me.TabPage勤務帯.Controls.Add(Me.Label536)
        Me.TabPage勤務帯.Controls.Add(Me.txt夜勤2)
        Me.TabPage勤務帯.Location = New System.Drawing.Point(4, 22)
        Me.TabPage勤務帯.Name = "TabPage勤務帯"
        Me.TabPage勤務帯.Size = New System.Drawing.Size(903, 403)
        Me.TabPage勤務帯.TabIndex = 5
        Me.TabPage勤務帯.Text = "レポート"
        '
        'GroupBox85
        '
        Me.GroupBox85.Controls.Add(Me.PictureBox3)
        Me.GroupBox85.Controls.Add(Me.Label540)
        Me.GroupBox85.Controls.Add(Me.PictureBox2)
        Me.GroupBox85.Controls.Add(Me.Label539)
        Me.GroupBox85.Controls.Add(Me.PictureBox4)
        Me.GroupBox85.Controls.Add(Me.Label538)
        Me.GroupBox85.Controls.Add(Me.cmb掲載期間3)
        Me.GroupBox85.Controls.Add(Me.cmb掲載期間1)
        Me.GroupBox85.Controls.Add(Me.cmb掲載期間2)
        Me.GroupBox85.Location = New System.Drawing.Point(35, 138)
        Me.GroupBox85.Name = "GroupBox85"
        Me.GroupBox85.Size = New System.Drawing.Size(161, 139)
        Me.GroupBox85.TabIndex = 4
        Me.GroupBox85.TabStop = False
        Me.GroupBox85.Text = "掲載期間"
        '
        'PictureBox3
        '
        Me.PictureBox3.ErrorImage = Nothing
        Me.PictureBox3.Image = Global.FirstCareV5.My.Resources.Resources.レポート_month_a
        Me.PictureBox3.Location = New System.Drawing.Point(23, 90)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.TabIndex = 239
        Me.PictureBox3.TabStop = False
        '
        'Label540
        '
        Me.Label540.AutoSize = True
        Me.Label540.Location = New System.Drawing.Point(117, 102)
        Me.Label540.Name = "Label540"
        Me.Label540.Size = New System.Drawing.Size(29, 12)
        Me.Label540.TabIndex = 600
        Me.Label540.Text = "日間"
        '
        'PictureBox2
        '
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = Global.FirstCareV5.My.Resources.Resources.レポート_week_a
        Me.PictureBox2.Location = New System.Drawing.Point(23, 54)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.TabIndex = 238
        Me.PictureBox2.TabStop = False
        '
        'Label539
        '
        Me.Label539.AutoSize = True
        Me.Label539.Location = New System.Drawing.Point(117, 65)
        Me.Label539.Name = "Label539"
        Me.Label539.Size = New System.Drawing.Size(29, 12)
        Me.Label539.TabIndex = 599
        Me.Label539.Text = "日間"
        '
        'PictureBox4
        '
        Me.PictureBox4.ErrorImage = Nothing
        Me.PictureBox4.Image = Global.FirstCareV5.My.Resources.Resources.レポート_day_a
        Me.PictureBox4.Location = New System.Drawing.Point(23, 18)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox4.TabIndex = 237
        Me.PictureBox4.TabStop = False
        '
        'Label538
        '
        Me.Label538.AutoSize = True
        Me.Label538.Location = New System.Drawing.Point(117, 28)
        Me.Label538.Name = "Label538"
        Me.Label538.Size = New System.Drawing.Size(29, 12)
        Me.Label538.TabIndex = 598
        Me.Label538.Text = "日間"
        '
        'cmb掲載期間3
        '
        Me.cmb掲載期間3.DropDownHeight = 75
        Me.cmb掲載期間3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb掲載期間3.FormattingEnabled = True
        Me.cmb掲載期間3.IntegralHeight = False
        Me.cmb掲載期間3.Location = New System.Drawing.Point(59, 97)
        Me.cmb掲載期間3.Name = "cmb掲載期間3"
        Me.cmb掲載期間3.Size = New System.Drawing.Size(52, 20)
        Me.cmb掲載期間3.TabIndex = 2
        Me.cmb掲載期間3.Tag = "レポート掲載期間3,int"
        '
        'cmb掲載期間1
        '
        Me.cmb掲載期間1.DropDownHeight = 75
        Me.cmb掲載期間1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb掲載期間1.FormattingEnabled = True
        Me.cmb掲載期間1.IntegralHeight = False
        Me.cmb掲載期間1.Location = New System.Drawing.Point(59, 23)
        Me.cmb掲載期間1.Name = "cmb掲載期間1"
        Me.cmb掲載期間1.Size = New System.Drawing.Size(52, 20)
        Me.cmb掲載期間1.TabIndex = 0
        Me.cmb掲載期間1.Tag = "レポート掲載期間1,int"
        '
        'cmb掲載期間2
        '
        Me.cmb掲載期間2.DropDownHeight = 75
        Me.cmb掲載期間2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb掲載期間2.FormattingEnabled = True
        Me.cmb掲載期間2.IntegralHeight = False
        Me.cmb掲載期間2.Location = New System.Drawing.Point(59, 60)
        Me.cmb掲載期間2.Name = "cmb掲載期間2"
        Me.cmb掲載期間2.Size = New System.Drawing.Size(52, 20)
        Me.cmb掲載期間2.TabIndex = 1
        Me.cmb掲載期間2.Tag = "レポート掲載期間2,int"
        '
        'Label537
        '
        Me.Label537.AutoSize = True
        Me.Label537.Location = New System.Drawing.Point(33, 86)
        Me.Label537.Name = "Label537"
        Me.Label537.Size = New System.Drawing.Size(175, 24)
        Me.Label537.TabIndex = 4
        Me.Label537.Text = "期限日における掲載期間終了時刻" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（夜勤終了時刻）"
        Me.Label537.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label536
        '
        Me.Label536.Location = New System.Drawing.Point(33, 28)
        Me.Label536.Name = "Label536"
        Me.Label536.Size = New System.Drawing.Size(526, 40)
        Me.Label536.TabIndex = 5
        Me.Label536.Text = "「レポート」は≪日常業務≫〈レポート〉画面に表示する記録のレポート期限に関連します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "例）「期限日における掲載期間終了時刻」を8：30と指定し、レポート期限を3日間とした場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　 4日目の掲載期間終了時刻までをレポート表示期限とします。"
        '
        'TabPage消費税
        '
        Me.TabPage消費税.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage消費税.Controls.Add(Me.GroupBox88)
        Me.TabPage消費税.Controls.Add(Me.GroupBox87)
        Me.TabPage消費税.Location = New System.Drawing.Point(4, 22)
        Me.TabPage消費税.Name = "TabPage消費税"
        Me.TabPage消費税.Size = New System.Drawing.Size(903, 403)
        Me.TabPage消費税.TabIndex = 6
        Me.TabPage消費税.Text = "消費税"
        '
        'GroupBox88
        '
        Me.GroupBox88.Controls.Add(Me.txt消費税_インボイス番号)
        Me.GroupBox88.Controls.Add(Me.Label548)
        Me.GroupBox88.Controls.Add(Me.chk消費税_インボイス番号出力)
        Me.GroupBox88.Location = New System.Drawing.Point(18, 297)
        Me.GroupBox88.Name = "GroupBox88"
        Me.GroupBox88.Size = New System.Drawing.Size(536, 90)
        Me.GroupBox88.TabIndex = 1
        Me.GroupBox88.TabStop = False
        Me.GroupBox88.Text = "消費税関連請求書発行設定"
        '
        'txt消費税_インボイス番号
        '
        Me.txt消費税_インボイス番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt消費税_インボイス番号.Location = New System.Drawing.Point(178, 50)
        Me.txt消費税_インボイス番号.Name = "txt消費税_インボイス番号"
        Me.txt消費税_インボイス番号.Size = New System.Drawing.Size(100, 19)
        Me.txt消費税_インボイス番号.TabIndex = 2
        Me.txt消費税_インボイス番号.Tag = "消費税_インボイス制度登録番号,varchar,13"
        '
        'Label548
        '
        Me.Label548.AutoSize = True
        Me.Label548.Location = New System.Drawing.Point(36, 53)
        Me.Label548.Name = "Label548"
        Me.Label548.Size = New System.Drawing.Size(136, 12)
        Me.Label548.TabIndex = 1
        Me.Label548.Text = "インボイス制度登録番号：T"
        '
        'chk消費税_インボイス番号出力
        '
        Me.chk消費税_インボイス番号出力.AutoSize = True
        Me.chk消費税_インボイス番号出力.Location = New System.Drawing.Point(18, 26)
        Me.chk消費税_インボイス番号出力.Name = "chk消費税_インボイス番号出力"
        Me.chk消費税_インボイス番号出力.Size = New System.Drawing.Size(239, 16)
        Me.chk消費税_インボイス番号出力.TabIndex = 0
        Me.chk消費税_インボイス番号出力.Tag = "消費税_インボイス制度登録番号_印字有無,varchar,1"
        Me.chk消費税_インボイス番号出力.Text = "請求書にインボイス制度登録番号を出力する"
        Me.chk消費税_インボイス番号出力.UseVisualStyleBackColor = True
        '
        'GroupBox87
        '
        Me.GroupBox87.Controls.Add(Me.GroupBox130)
        Me.GroupBox87.Controls.Add(Me.GroupBox129)
        Me.GroupBox87.Location = New System.Drawing.Point(18, 21)
        Me.GroupBox87.Name = "GroupBox87"
        Me.GroupBox87.Size = New System.Drawing.Size(869, 270)
        Me.GroupBox87.TabIndex = 0
        Me.GroupBox87.TabStop = False
        Me.GroupBox87.Text = "消費税計算のルール"
        '
        'GroupBox130
        '
        Me.GroupBox130.Controls.Add(Me.Label550)
        Me.GroupBox130.Controls.Add(Me.Label549)
        Me.GroupBox130.Controls.Add(Me.rdb消費税_端数処理_四捨五入)
        Me.GroupBox130.Controls.Add(Me.rdb消費税_端数処理_切り上げ)
        Me.GroupBox130.Controls.Add(Me.rdb消費税_端数処理_切り捨て)
        Me.GroupBox130.Controls.Add(Me.Label547)
        Me.GroupBox130.Location = New System.Drawing.Point(18, 18)
        Me.GroupBox130.Name = "GroupBox130"
        Me.GroupBox130.Size = New System.Drawing.Size(690, 96)
        Me.GroupBox130.TabIndex = 7
        Me.GroupBox130.TabStop = False
        Me.GroupBox130.Text = "消費税外税計算の端数処理"
        '
        'Label550
        '
        Me.Label550.AutoSize = True
        Me.Label550.Location = New System.Drawing.Point(48, 69)
        Me.Label550.Name = "Label550"
        Me.Label550.Size = New System.Drawing.Size(249, 12)
        Me.Label550.TabIndex = 12
        Me.Label550.Text = "あらかじめ消費税計算のルールを設定しておきます。"
        '
        'Label549
        '
        Me.Label549.AutoSize = True
        Me.Label549.Location = New System.Drawing.Point(15, 51)
        Me.Label549.Name = "Label549"
        Me.Label549.Size = New System.Drawing.Size(508, 12)
        Me.Label549.TabIndex = 11
        Me.Label549.Text = "補足）保険外サービス課税項目に関して、利用者請求計算処理で本体価格合計に消費税率を掛けます。"
        '
        'rdb消費税_端数処理_四捨五入
        '
        Me.rdb消費税_端数処理_四捨五入.AutoSize = True
        Me.rdb消費税_端数処理_四捨五入.Location = New System.Drawing.Point(320, 23)
        Me.rdb消費税_端数処理_四捨五入.Name = "rdb消費税_端数処理_四捨五入"
        Me.rdb消費税_端数処理_四捨五入.Size = New System.Drawing.Size(71, 16)
        Me.rdb消費税_端数処理_四捨五入.TabIndex = 10
        Me.rdb消費税_端数処理_四捨五入.Tag = "消費税_端数処理,varchar,10,四捨五入"
        Me.rdb消費税_端数処理_四捨五入.Text = "四捨五入"
        Me.rdb消費税_端数処理_四捨五入.UseVisualStyleBackColor = True
        '
        'rdb消費税_端数処理_切り上げ
        '
        Me.rdb消費税_端数処理_切り上げ.AutoSize = True
        Me.rdb消費税_端数処理_切り上げ.Location = New System.Drawing.Point(241, 23)
        Me.rdb消費税_端数処理_切り上げ.Name = "rdb消費税_端数処理_切り上げ"
        Me.rdb消費税_端数処理_切り上げ.Size = New System.Drawing.Size(65, 16)
        Me.rdb消費税_端数処理_切り上げ.TabIndex = 9
        Me.rdb消費税_端数処理_切り上げ.Tag = "消費税_端数処理,varchar,10,切り上げ"
        Me.rdb消費税_端数処理_切り上げ.Text = "切り上げ"
        Me.rdb消費税_端数処理_切り上げ.UseVisualStyleBackColor = True
        '
        'rdb消費税_端数処理_切り捨て
        '
        Me.rdb消費税_端数処理_切り捨て.AutoSize = True
        Me.rdb消費税_端数処理_切り捨て.Location = New System.Drawing.Point(161, 23)
        Me.rdb消費税_端数処理_切り捨て.Name = "rdb消費税_端数処理_切り捨て"
        Me.rdb消費税_端数処理_切り捨て.Size = New System.Drawing.Size(64, 16)
        Me.rdb消費税_端数処理_切り捨て.TabIndex = 8
        Me.rdb消費税_端数処理_切り捨て.Tag = "消費税_端数処理,varchar,10,切り捨て"
        Me.rdb消費税_端数処理_切り捨て.Text = "切り捨て"
        Me.rdb消費税_端数処理_切り捨て.UseVisualStyleBackColor = True
        '
        'Label547
        '
        Me.Label547.AutoSize = True
        Me.Label547.Location = New System.Drawing.Point(89, 25)
        Me.Label547.Name = "Label547"
        Me.Label547.Size = New System.Drawing.Size(56, 12)
        Me.Label547.TabIndex = 7
        Me.Label547.Text = "1円未満を"
        '
        'GroupBox129
        '
        Me.GroupBox129.Controls.Add(Me.Link消費税外税計算単位)
        Me.GroupBox129.Controls.Add(Me.Label1008)
        Me.GroupBox129.Controls.Add(Me.rdb消費税_計算単位_保険外のみ別)
        Me.GroupBox129.Controls.Add(Me.rdb消費税_計算単位_サービス種類別)
        Me.GroupBox129.Controls.Add(Me.rdb消費税_計算単位_全サービス種類)
        Me.GroupBox129.Location = New System.Drawing.Point(18, 125)
        Me.GroupBox129.Name = "GroupBox129"
        Me.GroupBox129.Size = New System.Drawing.Size(690, 127)
        Me.GroupBox129.TabIndex = 8
        Me.GroupBox129.TabStop = False
        Me.GroupBox129.Text = "消費税外税計算の計算単位"
        '
        'Link消費税外税計算単位
        '
        Me.Link消費税外税計算単位.AutoSize = True
        Me.Link消費税外税計算単位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Link消費税外税計算単位.Location = New System.Drawing.Point(465, 100)
        Me.Link消費税外税計算単位.Name = "Link消費税外税計算単位"
        Me.Link消費税外税計算単位.Size = New System.Drawing.Size(119, 12)
        Me.Link消費税外税計算単位.TabIndex = 619
        Me.Link消費税外税計算単位.TabStop = True
        Me.Link消費税外税計算単位.Text = "詳しい登録方法はこちら"
        '
        'Label1008
        '
        Me.Label1008.AutoSize = True
        Me.Label1008.Location = New System.Drawing.Point(18, 100)
        Me.Label1008.Name = "Label1008"
        Me.Label1008.Size = New System.Drawing.Size(441, 12)
        Me.Label1008.TabIndex = 610
        Me.Label1008.Text = "補足）利用者請求書・領収書を発行する単位によって生じる端数処理の誤差を解消します。"
        '
        'rdb消費税_計算単位_保険外のみ別
        '
        Me.rdb消費税_計算単位_保険外のみ別.AutoSize = True
        Me.rdb消費税_計算単位_保険外のみ別.Location = New System.Drawing.Point(20, 73)
        Me.rdb消費税_計算単位_保険外のみ別.Name = "rdb消費税_計算単位_保険外のみ別"
        Me.rdb消費税_計算単位_保険外のみ別.Size = New System.Drawing.Size(345, 16)
        Me.rdb消費税_計算単位_保険外のみ別.TabIndex = 2
        Me.rdb消費税_計算単位_保険外のみ別.Tag = "消費税_サービス種類別計算,varchar,1,2"
        Me.rdb消費税_計算単位_保険外のみ別.Text = "保険外サービスとそれ以外のサービス種類にわけて消費税計算をする"
        Me.rdb消費税_計算単位_保険外のみ別.UseVisualStyleBackColor = True
        '
        'rdb消費税_計算単位_サービス種類別
        '
        Me.rdb消費税_計算単位_サービス種類別.AutoSize = True
        Me.rdb消費税_計算単位_サービス種類別.Location = New System.Drawing.Point(20, 51)
        Me.rdb消費税_計算単位_サービス種類別.Name = "rdb消費税_計算単位_サービス種類別"
        Me.rdb消費税_計算単位_サービス種類別.Size = New System.Drawing.Size(217, 16)
        Me.rdb消費税_計算単位_サービス種類別.TabIndex = 1
        Me.rdb消費税_計算単位_サービス種類別.Tag = "消費税_サービス種類別計算,varchar,1,1"
        Me.rdb消費税_計算単位_サービス種類別.Text = "対象サービス種類別に消費税計算をする"
        Me.rdb消費税_計算単位_サービス種類別.UseVisualStyleBackColor = True
        '
        'rdb消費税_計算単位_全サービス種類
        '
        Me.rdb消費税_計算単位_全サービス種類.AutoSize = True
        Me.rdb消費税_計算単位_全サービス種類.Location = New System.Drawing.Point(20, 29)
        Me.rdb消費税_計算単位_全サービス種類.Name = "rdb消費税_計算単位_全サービス種類"
        Me.rdb消費税_計算単位_全サービス種類.Size = New System.Drawing.Size(316, 16)
        Me.rdb消費税_計算単位_全サービス種類.TabIndex = 0
        Me.rdb消費税_計算単位_全サービス種類.Tag = "消費税_サービス種類別計算,varchar,1,0"
        Me.rdb消費税_計算単位_全サービス種類.Text = "対象サービス種類を問わず、すべて累計して消費税計算をする"
        Me.rdb消費税_計算単位_全サービス種類.UseVisualStyleBackColor = True
        '
        'TabPage表示条件設定
        '
        Me.TabPage表示条件設定.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage表示条件設定.Controls.Add(Me.grp標準アセスメント_表示モード制御)
        Me.TabPage表示条件設定.Location = New System.Drawing.Point(4, 22)
        Me.TabPage表示条件設定.Name = "TabPage表示条件設定"
        Me.TabPage表示条件設定.Size = New System.Drawing.Size(903, 403)
        Me.TabPage表示条件設定.TabIndex = 7
        Me.TabPage表示条件設定.Text = "表示条件設定"
        '
        'grp標準アセスメント_表示モード制御
        '
        Me.grp標準アセスメント_表示モード制御.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp標準アセスメント_表示モード制御.Controls.Add(Me.chk標準アセスメント_表示モード変更)
        Me.grp標準アセスメント_表示モード制御.Controls.Add(Me.chk標準アセスメント_表示モード制御)
        Me.grp標準アセスメント_表示モード制御.Location = New System.Drawing.Point(11, 6)
        Me.grp標準アセスメント_表示モード制御.Name = "grp標準アセスメント_表示モード制御"
        Me.grp標準アセスメント_表示モード制御.Size = New System.Drawing.Size(423, 68)
        Me.grp標準アセスメント_表示モード制御.TabIndex = 370
        Me.grp標準アセスメント_表示モード制御.TabStop = False
        Me.grp標準アセスメント_表示モード制御.Text = "標準アセスメント"
        '
        'chk標準アセスメント_表示モード変更
        '
        Me.chk標準アセスメント_表示モード変更.AutoSize = True
        Me.chk標準アセスメント_表示モード変更.Location = New System.Drawing.Point(38, 40)
        Me.chk標準アセスメント_表示モード変更.Name = "chk標準アセスメント_表示モード変更"
        Me.chk標準アセスメント_表示モード変更.Size = New System.Drawing.Size(371, 16)
        Me.chk標準アセスメント_表示モード変更.TabIndex = 370
        Me.chk標準アセスメント_表示モード変更.Tag = "標準アセスメント_表示モード変更,varchar,1"
        Me.chk標準アセスメント_表示モード変更.Text = "システム管理者権限をもつユーザーは表示する業務を変更できるようにする"
        Me.chk標準アセスメント_表示モード変更.UseVisualStyleBackColor = True
        '
        'chk標準アセスメント_表示モード制御
        '
        Me.chk標準アセスメント_表示モード制御.AutoSize = True
        Me.chk標準アセスメント_表示モード制御.Location = New System.Drawing.Point(10, 18)
        Me.chk標準アセスメント_表示モード制御.Name = "chk標準アセスメント_表示モード制御"
        Me.chk標準アセスメント_表示モード制御.Size = New System.Drawing.Size(176, 16)
        Me.chk標準アセスメント_表示モード制御.TabIndex = 369
        Me.chk標準アセスメント_表示モード制御.Tag = "標準アセスメント_表示モード制御,varchar,1"
        Me.chk標準アセスメント_表示モード制御.Text = "作成した業務内のみで表示する"
        Me.chk標準アセスメント_表示モード制御.UseVisualStyleBackColor = True
        '
        '居宅介護支援
        '
        Me.居宅介護支援.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.居宅介護支援.Controls.Add(Me.gb居宅介護支援_包括請求)
        Me.居宅介護支援.Controls.Add(Me.GroupBox15)
        Me.居宅介護支援.Controls.Add(Me.GroupBox7)
        Me.居宅介護支援.Controls.Add(Me.GroupBox2)
        Me.居宅介護支援.Location = New System.Drawing.Point(4, 22)
        Me.居宅介護支援.Name = "居宅介護支援"
        Me.居宅介護支援.Padding = New System.Windows.Forms.Padding(3)
        Me.居宅介護支援.Size = New System.Drawing.Size(928, 456)
        Me.居宅介護支援.TabIndex = 0
        Me.居宅介護支援.Text = "居宅介護支援"
        '
        'gb居宅介護支援_包括請求
        '
        Me.gb居宅介護支援_包括請求.Controls.Add(Me.chk様式第7の3は出力しない)
        Me.gb居宅介護支援_包括請求.Location = New System.Drawing.Point(23, 350)
        Me.gb居宅介護支援_包括請求.Name = "gb居宅介護支援_包括請求"
        Me.gb居宅介護支援_包括請求.Size = New System.Drawing.Size(356, 47)
        Me.gb居宅介護支援_包括請求.TabIndex = 237
        Me.gb居宅介護支援_包括請求.TabStop = False
        Me.gb居宅介護支援_包括請求.Text = "【請求管理：包括請求】"
        '
        'chk様式第7の3は出力しない
        '
        Me.chk様式第7の3は出力しない.AutoSize = True
        Me.chk様式第7の3は出力しない.Location = New System.Drawing.Point(24, 22)
        Me.chk様式第7の3は出力しない.Name = "chk様式第7の3は出力しない"
    End Sub

End Class
