Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart19()
        '
        'CheckBox37
        '
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox28.Location = New System.Drawing.Point(385, 43)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox28.TabIndex = 407
        Me.CheckBox28.Tag = "通所_72_口腔機能向上,varchar,10,2.あり"
        Me.CheckBox28.Text = "口腔機能向上加算"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox29.Location = New System.Drawing.Point(385, 24)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox29.TabIndex = 406
        Me.CheckBox29.Tag = "通所_72_栄養改善,varchar,16,2.あり"
        Me.CheckBox29.Text = "栄養改善加算"
        Me.CheckBox29.UseVisualStyleBackColor = False
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(24, 24)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox38.TabIndex = 0
        Me.CheckBox38.Tag = "通所_72_入浴,varchar,16,2.あり"
        Me.CheckBox38.Text = "入浴介助加算"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.Label206)
        Me.GroupBox34.Controls.Add(Me.ComboBox191)
        Me.GroupBox34.Controls.Add(Me.Label207)
        Me.GroupBox34.Controls.Add(Me.Label208)
        Me.GroupBox34.Controls.Add(Me.ComboBox192)
        Me.GroupBox34.Controls.Add(Me.Label209)
        Me.GroupBox34.Controls.Add(Me.ComboBox193)
        Me.GroupBox34.Controls.Add(Me.ComboBox194)
        Me.GroupBox34.Controls.Add(Me.ComboBox195)
        Me.GroupBox34.Controls.Add(Me.ComboBox196)
        Me.GroupBox34.Controls.Add(Me.Label210)
        Me.GroupBox34.Controls.Add(Me.Label211)
        Me.GroupBox34.Controls.Add(Me.Label212)
        Me.GroupBox34.Controls.Add(Me.Label213)
        Me.GroupBox34.Controls.Add(Me.ComboBox197)
        Me.GroupBox34.Controls.Add(Me.ComboBox198)
        Me.GroupBox34.Controls.Add(Me.ComboBox199)
        Me.GroupBox34.Controls.Add(Me.ComboBox200)
        Me.GroupBox34.Controls.Add(Me.Label214)
        Me.GroupBox34.Controls.Add(Me.Label215)
        Me.GroupBox34.Controls.Add(Me.Label216)
        Me.GroupBox34.Controls.Add(Me.Label217)
        Me.GroupBox34.Controls.Add(Me.ComboBox201)
        Me.GroupBox34.Controls.Add(Me.ComboBox202)
        Me.GroupBox34.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox34.TabIndex = 235
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label206.Location = New System.Drawing.Point(14, 30)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(29, 12)
        Me.Label206.TabIndex = 593
        Me.Label206.Text = "分類"
        '
        'ComboBox191
        '
        Me.ComboBox191.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox191.FormattingEnabled = True
        Me.ComboBox191.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox191.Name = "ComboBox191"
        Me.ComboBox191.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox191.TabIndex = 604
        Me.ComboBox191.Tag = ""
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label207.Location = New System.Drawing.Point(684, 56)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(29, 12)
        Me.Label207.TabIndex = 615
        Me.Label207.Text = "名称"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label208.Location = New System.Drawing.Point(282, 58)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(29, 12)
        Me.Label208.TabIndex = 603
        Me.Label208.Text = "名称"
        '
        'ComboBox192
        '
        Me.ComboBox192.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox192.FormattingEnabled = True
        Me.ComboBox192.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox192.Name = "ComboBox192"
        Me.ComboBox192.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox192.TabIndex = 592
        Me.ComboBox192.Tag = ""
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label209.Location = New System.Drawing.Point(416, 30)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(29, 12)
        Me.Label209.TabIndex = 605
        Me.Label209.Text = "分類"
        '
        'ComboBox193
        '
        Me.ComboBox193.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox193.FormattingEnabled = True
        Me.ComboBox193.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox193.Name = "ComboBox193"
        Me.ComboBox193.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox193.TabIndex = 614
        Me.ComboBox193.Tag = ""
        '
        'ComboBox194
        '
        Me.ComboBox194.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox194.FormattingEnabled = True
        Me.ComboBox194.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox194.Name = "ComboBox194"
        Me.ComboBox194.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox194.TabIndex = 602
        Me.ComboBox194.Tag = ""
        '
        'ComboBox195
        '
        Me.ComboBox195.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox195.FormattingEnabled = True
        Me.ComboBox195.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox195.Name = "ComboBox195"
        Me.ComboBox195.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox195.TabIndex = 594
        Me.ComboBox195.Tag = ""
        '
        'ComboBox196
        '
        Me.ComboBox196.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox196.FormattingEnabled = True
        Me.ComboBox196.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox196.Name = "ComboBox196"
        Me.ComboBox196.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox196.TabIndex = 606
        Me.ComboBox196.Tag = ""
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label210.Location = New System.Drawing.Point(684, 28)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(29, 12)
        Me.Label210.TabIndex = 613
        Me.Label210.Text = "分類"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label211.Location = New System.Drawing.Point(282, 30)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(29, 12)
        Me.Label211.TabIndex = 601
        Me.Label211.Text = "分類"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label212.Location = New System.Drawing.Point(14, 56)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(29, 12)
        Me.Label212.TabIndex = 595
        Me.Label212.Text = "名称"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label213.Location = New System.Drawing.Point(416, 56)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(29, 12)
        Me.Label213.TabIndex = 607
        Me.Label213.Text = "名称"
        '
        'ComboBox197
        '
        Me.ComboBox197.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox197.FormattingEnabled = True
        Me.ComboBox197.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox197.Name = "ComboBox197"
        Me.ComboBox197.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox197.TabIndex = 612
        Me.ComboBox197.Tag = ""
        '
        'ComboBox198
        '
        Me.ComboBox198.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox198.FormattingEnabled = True
        Me.ComboBox198.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox198.Name = "ComboBox198"
        Me.ComboBox198.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox198.TabIndex = 600
        Me.ComboBox198.Tag = ""
        '
        'ComboBox199
        '
        Me.ComboBox199.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox199.FormattingEnabled = True
        Me.ComboBox199.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox199.Name = "ComboBox199"
        Me.ComboBox199.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox199.TabIndex = 596
        Me.ComboBox199.Tag = ""
        '
        'ComboBox200
        '
        Me.ComboBox200.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox200.FormattingEnabled = True
        Me.ComboBox200.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox200.Name = "ComboBox200"
        Me.ComboBox200.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox200.TabIndex = 608
        Me.ComboBox200.Tag = ""
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label214.Location = New System.Drawing.Point(550, 56)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(29, 12)
        Me.Label214.TabIndex = 611
        Me.Label214.Text = "名称"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label215.Location = New System.Drawing.Point(148, 58)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(29, 12)
        Me.Label215.TabIndex = 599
        Me.Label215.Text = "名称"
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label216.Location = New System.Drawing.Point(148, 30)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(29, 12)
        Me.Label216.TabIndex = 597
        Me.Label216.Text = "分類"
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label217.Location = New System.Drawing.Point(550, 28)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(29, 12)
        Me.Label217.TabIndex = 609
        Me.Label217.Text = "分類"
        '
        'ComboBox201
        '
        Me.ComboBox201.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox201.FormattingEnabled = True
        Me.ComboBox201.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox201.Name = "ComboBox201"
        Me.ComboBox201.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox201.TabIndex = 610
        Me.ComboBox201.Tag = ""
        '
        'ComboBox202
        '
        Me.ComboBox202.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox202.FormattingEnabled = True
        Me.ComboBox202.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox202.Name = "ComboBox202"
        Me.ComboBox202.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox202.TabIndex = 598
        Me.ComboBox202.Tag = ""
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage16.Controls.Add(Me.GroupBox113)
        Me.TabPage16.Controls.Add(Me.GroupBox53)
        Me.TabPage16.Controls.Add(Me.GroupBox35)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(906, 379)
        Me.TabPage16.TabIndex = 1
        Me.TabPage16.Text = "予防給付"
        '
        'GroupBox113
        '
        Me.GroupBox113.Controls.Add(Me.Label839)
        Me.GroupBox113.Controls.Add(Me.ComboBox637)
        Me.GroupBox113.Controls.Add(Me.Label840)
        Me.GroupBox113.Controls.Add(Me.Label841)
        Me.GroupBox113.Controls.Add(Me.Label842)
        Me.GroupBox113.Controls.Add(Me.ComboBox638)
        Me.GroupBox113.Controls.Add(Me.ComboBox639)
        Me.GroupBox113.Controls.Add(Me.ComboBox640)
        Me.GroupBox113.Controls.Add(Me.ComboBox641)
        Me.GroupBox113.Controls.Add(Me.ComboBox642)
        Me.GroupBox113.Controls.Add(Me.Label843)
        Me.GroupBox113.Controls.Add(Me.Label844)
        Me.GroupBox113.Controls.Add(Me.Label845)
        Me.GroupBox113.Controls.Add(Me.Label846)
        Me.GroupBox113.Controls.Add(Me.ComboBox643)
        Me.GroupBox113.Controls.Add(Me.ComboBox644)
        Me.GroupBox113.Controls.Add(Me.ComboBox645)
        Me.GroupBox113.Controls.Add(Me.ComboBox646)
        Me.GroupBox113.Controls.Add(Me.Label847)
        Me.GroupBox113.Controls.Add(Me.Label848)
        Me.GroupBox113.Controls.Add(Me.Label849)
        Me.GroupBox113.Controls.Add(Me.Label850)
        Me.GroupBox113.Controls.Add(Me.ComboBox647)
        Me.GroupBox113.Controls.Add(Me.ComboBox648)
        Me.GroupBox113.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox113.Location = New System.Drawing.Point(15, 204)
        Me.GroupBox113.Name = "GroupBox113"
        Me.GroupBox113.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox113.TabIndex = 618
        Me.GroupBox113.TabStop = False
        Me.GroupBox113.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label839
        '
        Me.Label839.AutoSize = True
        Me.Label839.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label839.Location = New System.Drawing.Point(14, 30)
        Me.Label839.Name = "Label839"
        Me.Label839.Size = New System.Drawing.Size(29, 12)
        Me.Label839.TabIndex = 593
        Me.Label839.Text = "分類"
        '
        'ComboBox637
        '
        Me.ComboBox637.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox637.FormattingEnabled = True
        Me.ComboBox637.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox637.Name = "ComboBox637"
        Me.ComboBox637.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox637.TabIndex = 604
        Me.ComboBox637.Tag = ""
        '
        'Label840
        '
        Me.Label840.AutoSize = True
        Me.Label840.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label840.Location = New System.Drawing.Point(282, 58)
        Me.Label840.Name = "Label840"
        Me.Label840.Size = New System.Drawing.Size(29, 12)
        Me.Label840.TabIndex = 603
        Me.Label840.Text = "名称"
        '
        'Label841
        '
        Me.Label841.AutoSize = True
        Me.Label841.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label841.Location = New System.Drawing.Point(684, 56)
        Me.Label841.Name = "Label841"
        Me.Label841.Size = New System.Drawing.Size(29, 12)
        Me.Label841.TabIndex = 615
        Me.Label841.Text = "名称"
        '
        'Label842
        '
        Me.Label842.AutoSize = True
        Me.Label842.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label842.Location = New System.Drawing.Point(416, 30)
        Me.Label842.Name = "Label842"
        Me.Label842.Size = New System.Drawing.Size(29, 12)
        Me.Label842.TabIndex = 605
        Me.Label842.Text = "分類"
        '
        'ComboBox638
        '
        Me.ComboBox638.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox638.FormattingEnabled = True
        Me.ComboBox638.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox638.Name = "ComboBox638"
        Me.ComboBox638.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox638.TabIndex = 592
        Me.ComboBox638.Tag = ""
        '
        'ComboBox639
        '
        Me.ComboBox639.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox639.FormattingEnabled = True
        Me.ComboBox639.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox639.Name = "ComboBox639"
        Me.ComboBox639.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox639.TabIndex = 602
        Me.ComboBox639.Tag = ""
        '
        'ComboBox640
        '
        Me.ComboBox640.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox640.FormattingEnabled = True
        Me.ComboBox640.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox640.Name = "ComboBox640"
        Me.ComboBox640.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox640.TabIndex = 614
        Me.ComboBox640.Tag = ""
        '
        'ComboBox641
        '
        Me.ComboBox641.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox641.FormattingEnabled = True
        Me.ComboBox641.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox641.Name = "ComboBox641"
        Me.ComboBox641.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox641.TabIndex = 606
        Me.ComboBox641.Tag = ""
        '
        'ComboBox642
        '
        Me.ComboBox642.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox642.FormattingEnabled = True
        Me.ComboBox642.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox642.Name = "ComboBox642"
        Me.ComboBox642.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox642.TabIndex = 594
        Me.ComboBox642.Tag = ""
        '
        'Label843
        '
        Me.Label843.AutoSize = True
        Me.Label843.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label843.Location = New System.Drawing.Point(282, 30)
        Me.Label843.Name = "Label843"
        Me.Label843.Size = New System.Drawing.Size(29, 12)
        Me.Label843.TabIndex = 601
        Me.Label843.Text = "分類"
        '
        'Label844
        '
        Me.Label844.AutoSize = True
        Me.Label844.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label844.Location = New System.Drawing.Point(684, 28)
        Me.Label844.Name = "Label844"
        Me.Label844.Size = New System.Drawing.Size(29, 12)
        Me.Label844.TabIndex = 613
        Me.Label844.Text = "分類"
        '
        'Label845
        '
        Me.Label845.AutoSize = True
        Me.Label845.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label845.Location = New System.Drawing.Point(416, 56)
        Me.Label845.Name = "Label845"
        Me.Label845.Size = New System.Drawing.Size(29, 12)
        Me.Label845.TabIndex = 607
        Me.Label845.Text = "名称"
        '
        'Label846
        '
        Me.Label846.AutoSize = True
        Me.Label846.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label846.Location = New System.Drawing.Point(14, 56)
        Me.Label846.Name = "Label846"
        Me.Label846.Size = New System.Drawing.Size(29, 12)
        Me.Label846.TabIndex = 595
        Me.Label846.Text = "名称"
        '
        'ComboBox643
        '
        Me.ComboBox643.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox643.FormattingEnabled = True
        Me.ComboBox643.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox643.Name = "ComboBox643"
        Me.ComboBox643.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox643.TabIndex = 600
        Me.ComboBox643.Tag = ""
        '
        'ComboBox644
        '
        Me.ComboBox644.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox644.FormattingEnabled = True
        Me.ComboBox644.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox644.Name = "ComboBox644"
        Me.ComboBox644.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox644.TabIndex = 612
        Me.ComboBox644.Tag = ""
        '
        'ComboBox645
        '
        Me.ComboBox645.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox645.FormattingEnabled = True
        Me.ComboBox645.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox645.Name = "ComboBox645"
        Me.ComboBox645.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox645.TabIndex = 608
        Me.ComboBox645.Tag = ""
        '
        'ComboBox646
        '
        Me.ComboBox646.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox646.FormattingEnabled = True
        Me.ComboBox646.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox646.Name = "ComboBox646"
        Me.ComboBox646.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox646.TabIndex = 596
        Me.ComboBox646.Tag = ""
        '
        'Label847
        '
        Me.Label847.AutoSize = True
        Me.Label847.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label847.Location = New System.Drawing.Point(148, 58)
        Me.Label847.Name = "Label847"
        Me.Label847.Size = New System.Drawing.Size(29, 12)
        Me.Label847.TabIndex = 599
        Me.Label847.Text = "名称"
        '
        'Label848
        '
        Me.Label848.AutoSize = True
        Me.Label848.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label848.Location = New System.Drawing.Point(550, 56)
        Me.Label848.Name = "Label848"
        Me.Label848.Size = New System.Drawing.Size(29, 12)
        Me.Label848.TabIndex = 611
        Me.Label848.Text = "名称"
        '
        'Label849
        '
        Me.Label849.AutoSize = True
        Me.Label849.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label849.Location = New System.Drawing.Point(550, 28)
        Me.Label849.Name = "Label849"
        Me.Label849.Size = New System.Drawing.Size(29, 12)
        Me.Label849.TabIndex = 609
        Me.Label849.Text = "分類"
        '
        'Label850
        '
        Me.Label850.AutoSize = True
        Me.Label850.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label850.Location = New System.Drawing.Point(148, 30)
        Me.Label850.Name = "Label850"
        Me.Label850.Size = New System.Drawing.Size(29, 12)
        Me.Label850.TabIndex = 597
        Me.Label850.Text = "分類"
        '
        'ComboBox647
        '
        Me.ComboBox647.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox647.FormattingEnabled = True
        Me.ComboBox647.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox647.Name = "ComboBox647"
        Me.ComboBox647.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox647.TabIndex = 598
        Me.ComboBox647.Tag = ""
        '
        'ComboBox648
        '
        Me.ComboBox648.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox648.FormattingEnabled = True
        Me.ComboBox648.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox648.Name = "ComboBox648"
        Me.ComboBox648.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox648.TabIndex = 610
        Me.ComboBox648.Tag = ""
        '
        'GroupBox53
        '
        Me.GroupBox53.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox53.Controls.Add(Me.Label196)
        Me.GroupBox53.Controls.Add(Me.Label197)
        Me.GroupBox53.Controls.Add(Me.CheckBox32)
        Me.GroupBox53.Controls.Add(Me.CheckBox30)
        Me.GroupBox53.Controls.Add(Me.CheckBox34)
        Me.GroupBox53.Controls.Add(Me.CheckBox35)
        Me.GroupBox53.Controls.Add(Me.CheckBox33)
        Me.GroupBox53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox53.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox53.TabIndex = 617
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "サービス詳細の初期値"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.BackColor = System.Drawing.Color.Transparent
        Me.Label196.ForeColor = System.Drawing.Color.Green
        Me.Label196.Location = New System.Drawing.Point(502, 44)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(77, 12)
        Me.Label196.TabIndex = 623
        Me.Label196.Text = "（月単位情報）"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.BackColor = System.Drawing.Color.Transparent
        Me.Label197.ForeColor = System.Drawing.Color.Green
        Me.Label197.Location = New System.Drawing.Point(502, 24)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(77, 12)
        Me.Label197.TabIndex = 622
        Me.Label197.Text = "（月単位情報）"
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(385, 43)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox32.TabIndex = 3
        Me.CheckBox32.Tag = "通所_74_口腔機能向上,varchar,16,Y.該当"
        Me.CheckBox32.Text = "口腔機能向上加算"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox30.Location = New System.Drawing.Point(185, 24)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(180, 16)
        Me.CheckBox30.TabIndex = 624
        Me.CheckBox30.Tag = "通所_74_若年性認知症利用者受入加算,varchar,16,2.あり"
        Me.CheckBox30.Text = "若年性認知症利用者受入加算"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(24, 24)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox34.TabIndex = 1
        Me.CheckBox34.Tag = "通所_74_入浴,varchar,16,2.あり"
        Me.CheckBox34.Text = "入浴介助加算"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(24, 43)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox35.TabIndex = 0
        Me.CheckBox35.Tag = "通所_74_機能訓練,varchar,16,2.あり"
        Me.CheckBox35.Text = "個別機能訓練加算"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(385, 24)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox33.TabIndex = 2
        Me.CheckBox33.Tag = "通所_74_栄養改善,varchar,16,Y.該当"
        Me.CheckBox33.Text = "栄養改善加算"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Label218)
        Me.GroupBox35.Controls.Add(Me.ComboBox203)
        Me.GroupBox35.Controls.Add(Me.Label219)
        Me.GroupBox35.Controls.Add(Me.Label220)
        Me.GroupBox35.Controls.Add(Me.Label221)
        Me.GroupBox35.Controls.Add(Me.ComboBox204)
        Me.GroupBox35.Controls.Add(Me.ComboBox205)
        Me.GroupBox35.Controls.Add(Me.ComboBox206)
        Me.GroupBox35.Controls.Add(Me.ComboBox207)
        Me.GroupBox35.Controls.Add(Me.ComboBox208)
        Me.GroupBox35.Controls.Add(Me.Label222)
        Me.GroupBox35.Controls.Add(Me.Label223)
        Me.GroupBox35.Controls.Add(Me.Label224)
        Me.GroupBox35.Controls.Add(Me.Label225)
        Me.GroupBox35.Controls.Add(Me.ComboBox209)
        Me.GroupBox35.Controls.Add(Me.ComboBox210)
        Me.GroupBox35.Controls.Add(Me.ComboBox211)
        Me.GroupBox35.Controls.Add(Me.ComboBox212)
        Me.GroupBox35.Controls.Add(Me.Label226)
        Me.GroupBox35.Controls.Add(Me.Label227)
        Me.GroupBox35.Controls.Add(Me.Label228)
        Me.GroupBox35.Controls.Add(Me.Label229)
        Me.GroupBox35.Controls.Add(Me.ComboBox213)
        Me.GroupBox35.Controls.Add(Me.ComboBox214)
        Me.GroupBox35.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox35.TabIndex = 616
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label218.Location = New System.Drawing.Point(14, 30)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(29, 12)
        Me.Label218.TabIndex = 593
        Me.Label218.Text = "分類"
        '
        'ComboBox203
        '
        Me.ComboBox203.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox203.FormattingEnabled = True
        Me.ComboBox203.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox203.Name = "ComboBox203"
        Me.ComboBox203.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox203.TabIndex = 604
        Me.ComboBox203.Tag = ""
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label219.Location = New System.Drawing.Point(282, 58)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(29, 12)
        Me.Label219.TabIndex = 603
        Me.Label219.Text = "名称"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label220.Location = New System.Drawing.Point(684, 56)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(29, 12)
        Me.Label220.TabIndex = 615
        Me.Label220.Text = "名称"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label221.Location = New System.Drawing.Point(416, 30)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(29, 12)
        Me.Label221.TabIndex = 605
        Me.Label221.Text = "分類"
        '
        'ComboBox204
        '
        Me.ComboBox204.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox204.FormattingEnabled = True
        Me.ComboBox204.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox204.Name = "ComboBox204"
        Me.ComboBox204.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox204.TabIndex = 592
        Me.ComboBox204.Tag = ""
        '
        'ComboBox205
        '
        Me.ComboBox205.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox205.FormattingEnabled = True
        Me.ComboBox205.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox205.Name = "ComboBox205"
        Me.ComboBox205.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox205.TabIndex = 602
        Me.ComboBox205.Tag = ""
        '
        'ComboBox206
        '
        Me.ComboBox206.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox206.FormattingEnabled = True
        Me.ComboBox206.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox206.Name = "ComboBox206"
        Me.ComboBox206.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox206.TabIndex = 614
        Me.ComboBox206.Tag = ""
        '
        'ComboBox207
        '
        Me.ComboBox207.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox207.FormattingEnabled = True
        Me.ComboBox207.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox207.Name = "ComboBox207"
        Me.ComboBox207.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox207.TabIndex = 606
        Me.ComboBox207.Tag = ""
        '
        'ComboBox208
        '
        Me.ComboBox208.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox208.FormattingEnabled = True
        Me.ComboBox208.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox208.Name = "ComboBox208"
        Me.ComboBox208.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox208.TabIndex = 594
        Me.ComboBox208.Tag = ""
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label222.Location = New System.Drawing.Point(282, 30)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(29, 12)
        Me.Label222.TabIndex = 601
        Me.Label222.Text = "分類"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label223.Location = New System.Drawing.Point(684, 28)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(29, 12)
        Me.Label223.TabIndex = 613
        Me.Label223.Text = "分類"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label224.Location = New System.Drawing.Point(416, 56)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(29, 12)
        Me.Label224.TabIndex = 607
        Me.Label224.Text = "名称"
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label225.Location = New System.Drawing.Point(14, 56)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(29, 12)
        Me.Label225.TabIndex = 595
        Me.Label225.Text = "名称"
        '
        'ComboBox209
        '
        Me.ComboBox209.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox209.FormattingEnabled = True
        Me.ComboBox209.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox209.Name = "ComboBox209"
        Me.ComboBox209.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox209.TabIndex = 600
        Me.ComboBox209.Tag = ""
        '
        'ComboBox210
        '
        Me.ComboBox210.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox210.FormattingEnabled = True
        Me.ComboBox210.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox210.Name = "ComboBox210"
        Me.ComboBox210.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox210.TabIndex = 612
        Me.ComboBox210.Tag = ""
        '
        'ComboBox211
        '
        Me.ComboBox211.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox211.FormattingEnabled = True
        Me.ComboBox211.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox211.Name = "ComboBox211"
        Me.ComboBox211.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox211.TabIndex = 608
        Me.ComboBox211.Tag = ""
        '
        'ComboBox212
        '
        Me.ComboBox212.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox212.FormattingEnabled = True
        Me.ComboBox212.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox212.Name = "ComboBox212"
        Me.ComboBox212.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox212.TabIndex = 596
        Me.ComboBox212.Tag = ""
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label226.Location = New System.Drawing.Point(148, 58)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(29, 12)
        Me.Label226.TabIndex = 599
        Me.Label226.Text = "名称"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label227.Location = New System.Drawing.Point(550, 56)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(29, 12)
        Me.Label227.TabIndex = 611
        Me.Label227.Text = "名称"
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label228.Location = New System.Drawing.Point(550, 28)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(29, 12)
        Me.Label228.TabIndex = 609
        Me.Label228.Text = "分類"
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label229.Location = New System.Drawing.Point(148, 30)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(29, 12)
        Me.Label229.TabIndex = 597
        Me.Label229.Text = "分類"
        '
        'ComboBox213
        '
        Me.ComboBox213.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox213.FormattingEnabled = True
        Me.ComboBox213.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox213.Name = "ComboBox213"
        Me.ComboBox213.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox213.TabIndex = 598
        Me.ComboBox213.Tag = ""
        '
        'ComboBox214
        '
        Me.ComboBox214.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox214.FormattingEnabled = True
        Me.ComboBox214.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox214.Name = "ComboBox214"
        Me.ComboBox214.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox214.TabIndex = 610
        Me.ComboBox214.Tag = ""
        '
        '居宅療養管理
        '
        Me.居宅療養管理.Controls.Add(Me.TabControl11)
        Me.居宅療養管理.Location = New System.Drawing.Point(4, 22)
        Me.居宅療養管理.Name = "居宅療養管理"
        Me.居宅療養管理.Size = New System.Drawing.Size(928, 456)
        Me.居宅療養管理.TabIndex = 11
        Me.居宅療養管理.Text = "居宅療養管理"
        '
        'TabControl11
        '
        Me.TabControl11.Controls.Add(Me.TabPage17)
        Me.TabControl11.Controls.Add(Me.TabPage19)
        Me.TabControl11.Location = New System.Drawing.Point(8, 10)
        Me.TabControl11.Name = "TabControl11"
        Me.TabControl11.SelectedIndex = 0
        Me.TabControl11.Size = New System.Drawing.Size(914, 405)
        Me.TabControl11.TabIndex = 594
        '
        'TabPage17
        '
        Me.TabPage17.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage17.Controls.Add(Me.GroupBox114)
        Me.TabPage17.Controls.Add(Me.GroupBox54)
        Me.TabPage17.Controls.Add(Me.GroupBox36)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(906, 379)
        Me.TabPage17.TabIndex = 0
        Me.TabPage17.Text = "介護給付"
        '
        'GroupBox114
        '
        Me.GroupBox114.Controls.Add(Me.Label851)
        Me.GroupBox114.Controls.Add(Me.ComboBox649)
        Me.GroupBox114.Controls.Add(Me.Label852)
        Me.GroupBox114.Controls.Add(Me.Label853)
        Me.GroupBox114.Controls.Add(Me.ComboBox650)
        Me.GroupBox114.Controls.Add(Me.Label854)
        Me.GroupBox114.Controls.Add(Me.ComboBox651)
        Me.GroupBox114.Controls.Add(Me.ComboBox652)
        Me.GroupBox114.Controls.Add(Me.ComboBox653)
        Me.GroupBox114.Controls.Add(Me.ComboBox654)
        Me.GroupBox114.Controls.Add(Me.Label855)
        Me.GroupBox114.Controls.Add(Me.Label856)
        Me.GroupBox114.Controls.Add(Me.Label857)
        Me.GroupBox114.Controls.Add(Me.Label858)
        Me.GroupBox114.Controls.Add(Me.ComboBox655)
        Me.GroupBox114.Controls.Add(Me.ComboBox656)
        Me.GroupBox114.Controls.Add(Me.ComboBox657)
        Me.GroupBox114.Controls.Add(Me.ComboBox658)
        Me.GroupBox114.Controls.Add(Me.Label859)
        Me.GroupBox114.Controls.Add(Me.Label860)
        Me.GroupBox114.Controls.Add(Me.Label861)
        Me.GroupBox114.Controls.Add(Me.Label862)
        Me.GroupBox114.Controls.Add(Me.ComboBox659)
        Me.GroupBox114.Controls.Add(Me.ComboBox660)
        Me.GroupBox114.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox114.Location = New System.Drawing.Point(15, 204)
        Me.GroupBox114.Name = "GroupBox114"
        Me.GroupBox114.Size = New System.Drawing.Size(860, 104)
        Me.GroupBox114.TabIndex = 238
        Me.GroupBox114.TabStop = False
        Me.GroupBox114.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label851
        '
        Me.Label851.AutoSize = True
        Me.Label851.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label851.Location = New System.Drawing.Point(14, 30)
        Me.Label851.Name = "Label851"
        Me.Label851.Size = New System.Drawing.Size(29, 12)
        Me.Label851.TabIndex = 593
        Me.Label851.Text = "分類"
        '
        'ComboBox649
        '
        Me.ComboBox649.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox649.FormattingEnabled = True
        Me.ComboBox649.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox649.Name = "ComboBox649"
        Me.ComboBox649.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox649.TabIndex = 604
        Me.ComboBox649.Tag = ""
        '
        'Label852
        '
        Me.Label852.AutoSize = True
        Me.Label852.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label852.Location = New System.Drawing.Point(684, 56)
        Me.Label852.Name = "Label852"
        Me.Label852.Size = New System.Drawing.Size(29, 12)
        Me.Label852.TabIndex = 615
        Me.Label852.Text = "名称"
        '
        'Label853
        '
        Me.Label853.AutoSize = True
        Me.Label853.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label853.Location = New System.Drawing.Point(282, 58)
        Me.Label853.Name = "Label853"
        Me.Label853.Size = New System.Drawing.Size(29, 12)
        Me.Label853.TabIndex = 603
        Me.Label853.Text = "名称"
        '
        'ComboBox650
        '
        Me.ComboBox650.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox650.FormattingEnabled = True
        Me.ComboBox650.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox650.Name = "ComboBox650"
        Me.ComboBox650.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox650.TabIndex = 592
        Me.ComboBox650.Tag = ""
        '
        'Label854
        '
        Me.Label854.AutoSize = True
        Me.Label854.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label854.Location = New System.Drawing.Point(416, 30)
        Me.Label854.Name = "Label854"
        Me.Label854.Size = New System.Drawing.Size(29, 12)
        Me.Label854.TabIndex = 605
        Me.Label854.Text = "分類"
        '
        'ComboBox651
        '
        Me.ComboBox651.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox651.FormattingEnabled = True
        Me.ComboBox651.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox651.Name = "ComboBox651"
        Me.ComboBox651.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox651.TabIndex = 614
        Me.ComboBox651.Tag = ""
        '
        'ComboBox652
        '
        Me.ComboBox652.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox652.FormattingEnabled = True
        Me.ComboBox652.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox652.Name = "ComboBox652"
        Me.ComboBox652.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox652.TabIndex = 602
        Me.ComboBox652.Tag = ""
        '
        'ComboBox653
        '
        Me.ComboBox653.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox653.FormattingEnabled = True
        Me.ComboBox653.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox653.Name = "ComboBox653"
        Me.ComboBox653.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox653.TabIndex = 594
        Me.ComboBox653.Tag = ""
        '
        'ComboBox654
        '
        Me.ComboBox654.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox654.FormattingEnabled = True
        Me.ComboBox654.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox654.Name = "ComboBox654"
        Me.ComboBox654.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox654.TabIndex = 606
        Me.ComboBox654.Tag = ""
        '
        'Label855
        '
        Me.Label855.AutoSize = True
        Me.Label855.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label855.Location = New System.Drawing.Point(684, 28)
        Me.Label855.Name = "Label855"
        Me.Label855.Size = New System.Drawing.Size(29, 12)
        Me.Label855.TabIndex = 613
        Me.Label855.Text = "分類"
        '
        'Label856
        '
        Me.Label856.AutoSize = True
        Me.Label856.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label856.Location = New System.Drawing.Point(282, 30)
        Me.Label856.Name = "Label856"
        Me.Label856.Size = New System.Drawing.Size(29, 12)
        Me.Label856.TabIndex = 601
        Me.Label856.Text = "分類"
        '
        'Label857
        '
        Me.Label857.AutoSize = True
        Me.Label857.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label857.Location = New System.Drawing.Point(14, 56)
        Me.Label857.Name = "Label857"
        Me.Label857.Size = New System.Drawing.Size(29, 12)
        Me.Label857.TabIndex = 595
        Me.Label857.Text = "名称"
        '
        'Label858
        '
        Me.Label858.AutoSize = True
        Me.Label858.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label858.Location = New System.Drawing.Point(416, 56)
        Me.Label858.Name = "Label858"
        Me.Label858.Size = New System.Drawing.Size(29, 12)
        Me.Label858.TabIndex = 607
        Me.Label858.Text = "名称"
    End Sub
End Class
