Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'GroupBox99
        '
        Me.GroupBox99.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox99.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox99.Name = "GroupBox99"
        Me.GroupBox99.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox99.TabIndex = 618
        Me.GroupBox99.TabStop = False
        Me.GroupBox99.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label671
        '
        Me.Label671.AutoSize = True
        Me.Label671.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label671.Location = New System.Drawing.Point(14, 30)
        Me.Label671.Name = "Label671"
        Me.Label671.Size = New System.Drawing.Size(29, 12)
        Me.Label671.TabIndex = 593
        Me.Label671.Text = "分類"
        '
        'ComboBox469
        '
        Me.ComboBox469.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox469.FormattingEnabled = True
        Me.ComboBox469.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox469.Name = "ComboBox469"
        Me.ComboBox469.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox469.TabIndex = 604
        Me.ComboBox469.Tag = ""
        '
        'Label672
        '
        Me.Label672.AutoSize = True
        Me.Label672.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label672.Location = New System.Drawing.Point(282, 58)
        Me.Label672.Name = "Label672"
        Me.Label672.Size = New System.Drawing.Size(29, 12)
        Me.Label672.TabIndex = 603
        Me.Label672.Text = "名称"
        '
        'Label673
        '
        Me.Label673.AutoSize = True
        Me.Label673.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label673.Location = New System.Drawing.Point(684, 56)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(29, 12)
        Me.Label673.TabIndex = 615
        Me.Label673.Text = "名称"
        '
        'Label674
        '
        Me.Label674.AutoSize = True
        Me.Label674.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label674.Location = New System.Drawing.Point(416, 30)
        Me.Label674.Name = "Label674"
        Me.Label674.Size = New System.Drawing.Size(29, 12)
        Me.Label674.TabIndex = 605
        Me.Label674.Text = "分類"
        '
        'ComboBox470
        '
        Me.ComboBox470.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox470.FormattingEnabled = True
        Me.ComboBox470.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox470.Name = "ComboBox470"
        Me.ComboBox470.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox470.TabIndex = 592
        Me.ComboBox470.Tag = ""
        '
        'ComboBox471
        '
        Me.ComboBox471.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox471.FormattingEnabled = True
        Me.ComboBox471.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox471.Name = "ComboBox471"
        Me.ComboBox471.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox471.TabIndex = 602
        Me.ComboBox471.Tag = ""
        '
        'ComboBox472
        '
        Me.ComboBox472.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox472.FormattingEnabled = True
        Me.ComboBox472.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox472.Name = "ComboBox472"
        Me.ComboBox472.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox472.TabIndex = 614
        Me.ComboBox472.Tag = ""
        '
        'ComboBox473
        '
        Me.ComboBox473.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox473.FormattingEnabled = True
        Me.ComboBox473.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox473.Name = "ComboBox473"
        Me.ComboBox473.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox473.TabIndex = 606
        Me.ComboBox473.Tag = ""
        '
        'ComboBox474
        '
        Me.ComboBox474.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox474.FormattingEnabled = True
        Me.ComboBox474.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox474.Name = "ComboBox474"
        Me.ComboBox474.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox474.TabIndex = 594
        Me.ComboBox474.Tag = ""
        '
        'Label675
        '
        Me.Label675.AutoSize = True
        Me.Label675.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label675.Location = New System.Drawing.Point(282, 30)
        Me.Label675.Name = "Label675"
        Me.Label675.Size = New System.Drawing.Size(29, 12)
        Me.Label675.TabIndex = 601
        Me.Label675.Text = "分類"
        '
        'Label676
        '
        Me.Label676.AutoSize = True
        Me.Label676.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label676.Location = New System.Drawing.Point(684, 28)
        Me.Label676.Name = "Label676"
        Me.Label676.Size = New System.Drawing.Size(29, 12)
        Me.Label676.TabIndex = 613
        Me.Label676.Text = "分類"
        '
        'Label677
        '
        Me.Label677.AutoSize = True
        Me.Label677.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label677.Location = New System.Drawing.Point(416, 56)
        Me.Label677.Name = "Label677"
        Me.Label677.Size = New System.Drawing.Size(29, 12)
        Me.Label677.TabIndex = 607
        Me.Label677.Text = "名称"
        '
        'Label678
        '
        Me.Label678.AutoSize = True
        Me.Label678.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label678.Location = New System.Drawing.Point(14, 56)
        Me.Label678.Name = "Label678"
        Me.Label678.Size = New System.Drawing.Size(29, 12)
        Me.Label678.TabIndex = 595
        Me.Label678.Text = "名称"
        '
        'ComboBox475
        '
        Me.ComboBox475.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox475.FormattingEnabled = True
        Me.ComboBox475.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox475.Name = "ComboBox475"
        Me.ComboBox475.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox475.TabIndex = 600
        Me.ComboBox475.Tag = ""
        '
        'ComboBox476
        '
        Me.ComboBox476.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox476.FormattingEnabled = True
        Me.ComboBox476.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox476.Name = "ComboBox476"
        Me.ComboBox476.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox476.TabIndex = 612
        Me.ComboBox476.Tag = ""
        '
        'ComboBox477
        '
        Me.ComboBox477.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox477.FormattingEnabled = True
        Me.ComboBox477.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox477.Name = "ComboBox477"
        Me.ComboBox477.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox477.TabIndex = 608
        Me.ComboBox477.Tag = ""
        '
        'ComboBox478
        '
        Me.ComboBox478.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox478.FormattingEnabled = True
        Me.ComboBox478.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox478.Name = "ComboBox478"
        Me.ComboBox478.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox478.TabIndex = 596
        Me.ComboBox478.Tag = ""
        '
        'Label679
        '
        Me.Label679.AutoSize = True
        Me.Label679.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label679.Location = New System.Drawing.Point(148, 58)
        Me.Label679.Name = "Label679"
        Me.Label679.Size = New System.Drawing.Size(29, 12)
        Me.Label679.TabIndex = 599
        Me.Label679.Text = "名称"
        '
        'Label680
        '
        Me.Label680.AutoSize = True
        Me.Label680.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label680.Location = New System.Drawing.Point(550, 56)
        Me.Label680.Name = "Label680"
        Me.Label680.Size = New System.Drawing.Size(29, 12)
        Me.Label680.TabIndex = 611
        Me.Label680.Text = "名称"
        '
        'Label681
        '
        Me.Label681.AutoSize = True
        Me.Label681.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label681.Location = New System.Drawing.Point(550, 28)
        Me.Label681.Name = "Label681"
        Me.Label681.Size = New System.Drawing.Size(29, 12)
        Me.Label681.TabIndex = 609
        Me.Label681.Text = "分類"
        '
        'Label682
        '
        Me.Label682.AutoSize = True
        Me.Label682.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label682.Location = New System.Drawing.Point(148, 30)
        Me.Label682.Name = "Label682"
        Me.Label682.Size = New System.Drawing.Size(29, 12)
        Me.Label682.TabIndex = 597
        Me.Label682.Text = "分類"
        '
        'ComboBox479
        '
        Me.ComboBox479.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox479.FormattingEnabled = True
        Me.ComboBox479.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox479.Name = "ComboBox479"
        Me.ComboBox479.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox479.TabIndex = 598
        Me.ComboBox479.Tag = ""
        '
        'ComboBox480
        '
        Me.ComboBox480.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox480.FormattingEnabled = True
        Me.ComboBox480.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox480.Name = "ComboBox480"
        Me.ComboBox480.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox480.TabIndex = 610
        Me.ComboBox480.Tag = ""
        '
        'GroupBox41
        '
        Me.GroupBox41.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox41.Controls.Add(Me.Label254)
        Me.GroupBox41.Controls.Add(Me.ComboBox239)
        Me.GroupBox41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox41.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox41.TabIndex = 617
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "サービス詳細の初期値"
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(24, 30)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(65, 12)
        Me.Label254.TabIndex = 3
        Me.Label254.Text = "資格者区分"
        '
        'ComboBox239
        '
        Me.ComboBox239.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox239.FormattingEnabled = True
        Me.ComboBox239.Location = New System.Drawing.Point(95, 27)
        Me.ComboBox239.Name = "ComboBox239"
        Me.ComboBox239.Size = New System.Drawing.Size(253, 20)
        Me.ComboBox239.TabIndex = 2
        Me.ComboBox239.Tag = "訪問_63_資格者区分,varchar,32"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label70)
        Me.GroupBox24.Controls.Add(Me.ComboBox59)
        Me.GroupBox24.Controls.Add(Me.Label71)
        Me.GroupBox24.Controls.Add(Me.Label72)
        Me.GroupBox24.Controls.Add(Me.Label73)
        Me.GroupBox24.Controls.Add(Me.ComboBox60)
        Me.GroupBox24.Controls.Add(Me.ComboBox61)
        Me.GroupBox24.Controls.Add(Me.ComboBox62)
        Me.GroupBox24.Controls.Add(Me.ComboBox63)
        Me.GroupBox24.Controls.Add(Me.ComboBox64)
        Me.GroupBox24.Controls.Add(Me.Label74)
        Me.GroupBox24.Controls.Add(Me.Label75)
        Me.GroupBox24.Controls.Add(Me.Label76)
        Me.GroupBox24.Controls.Add(Me.Label77)
        Me.GroupBox24.Controls.Add(Me.ComboBox65)
        Me.GroupBox24.Controls.Add(Me.ComboBox66)
        Me.GroupBox24.Controls.Add(Me.ComboBox67)
        Me.GroupBox24.Controls.Add(Me.ComboBox68)
        Me.GroupBox24.Controls.Add(Me.Label78)
        Me.GroupBox24.Controls.Add(Me.Label79)
        Me.GroupBox24.Controls.Add(Me.Label80)
        Me.GroupBox24.Controls.Add(Me.Label81)
        Me.GroupBox24.Controls.Add(Me.ComboBox69)
        Me.GroupBox24.Controls.Add(Me.ComboBox70)
        Me.GroupBox24.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox24.TabIndex = 616
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(14, 30)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(29, 12)
        Me.Label70.TabIndex = 593
        Me.Label70.Text = "分類"
        '
        'ComboBox59
        '
        Me.ComboBox59.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox59.FormattingEnabled = True
        Me.ComboBox59.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox59.Name = "ComboBox59"
        Me.ComboBox59.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox59.TabIndex = 604
        Me.ComboBox59.Tag = ""
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(282, 58)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 12)
        Me.Label71.TabIndex = 603
        Me.Label71.Text = "名称"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(684, 56)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(29, 12)
        Me.Label72.TabIndex = 615
        Me.Label72.Text = "名称"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label73.Location = New System.Drawing.Point(416, 30)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(29, 12)
        Me.Label73.TabIndex = 605
        Me.Label73.Text = "分類"
        '
        'ComboBox60
        '
        Me.ComboBox60.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox60.FormattingEnabled = True
        Me.ComboBox60.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox60.Name = "ComboBox60"
        Me.ComboBox60.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox60.TabIndex = 592
        Me.ComboBox60.Tag = ""
        '
        'ComboBox61
        '
        Me.ComboBox61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox61.FormattingEnabled = True
        Me.ComboBox61.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox61.Name = "ComboBox61"
        Me.ComboBox61.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox61.TabIndex = 602
        Me.ComboBox61.Tag = ""
        '
        'ComboBox62
        '
        Me.ComboBox62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox62.FormattingEnabled = True
        Me.ComboBox62.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox62.Name = "ComboBox62"
        Me.ComboBox62.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox62.TabIndex = 614
        Me.ComboBox62.Tag = ""
        '
        'ComboBox63
        '
        Me.ComboBox63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox63.FormattingEnabled = True
        Me.ComboBox63.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox63.Name = "ComboBox63"
        Me.ComboBox63.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox63.TabIndex = 606
        Me.ComboBox63.Tag = ""
        '
        'ComboBox64
        '
        Me.ComboBox64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox64.FormattingEnabled = True
        Me.ComboBox64.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox64.Name = "ComboBox64"
        Me.ComboBox64.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox64.TabIndex = 594
        Me.ComboBox64.Tag = ""
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label74.Location = New System.Drawing.Point(282, 30)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(29, 12)
        Me.Label74.TabIndex = 601
        Me.Label74.Text = "分類"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(684, 28)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(29, 12)
        Me.Label75.TabIndex = 613
        Me.Label75.Text = "分類"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(416, 56)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(29, 12)
        Me.Label76.TabIndex = 607
        Me.Label76.Text = "名称"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label77.Location = New System.Drawing.Point(14, 56)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(29, 12)
        Me.Label77.TabIndex = 595
        Me.Label77.Text = "名称"
        '
        'ComboBox65
        '
        Me.ComboBox65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox65.FormattingEnabled = True
        Me.ComboBox65.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox65.Name = "ComboBox65"
        Me.ComboBox65.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox65.TabIndex = 600
        Me.ComboBox65.Tag = ""
        '
        'ComboBox66
        '
        Me.ComboBox66.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox66.FormattingEnabled = True
        Me.ComboBox66.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox66.Name = "ComboBox66"
        Me.ComboBox66.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox66.TabIndex = 612
        Me.ComboBox66.Tag = ""
        '
        'ComboBox67
        '
        Me.ComboBox67.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox67.FormattingEnabled = True
        Me.ComboBox67.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox67.Name = "ComboBox67"
        Me.ComboBox67.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox67.TabIndex = 608
        Me.ComboBox67.Tag = ""
        '
        'ComboBox68
        '
        Me.ComboBox68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox68.FormattingEnabled = True
        Me.ComboBox68.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox68.Name = "ComboBox68"
        Me.ComboBox68.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox68.TabIndex = 596
        Me.ComboBox68.Tag = ""
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label78.Location = New System.Drawing.Point(148, 58)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 12)
        Me.Label78.TabIndex = 599
        Me.Label78.Text = "名称"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(550, 56)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(29, 12)
        Me.Label79.TabIndex = 611
        Me.Label79.Text = "名称"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label80.Location = New System.Drawing.Point(550, 28)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 12)
        Me.Label80.TabIndex = 609
        Me.Label80.Text = "分類"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(148, 30)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(29, 12)
        Me.Label81.TabIndex = 597
        Me.Label81.Text = "分類"
        '
        'ComboBox69
        '
        Me.ComboBox69.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox69.FormattingEnabled = True
        Me.ComboBox69.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox69.Name = "ComboBox69"
        Me.ComboBox69.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox69.TabIndex = 598
        Me.ComboBox69.Tag = ""
        '
        'ComboBox70
        '
        Me.ComboBox70.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox70.FormattingEnabled = True
        Me.ComboBox70.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox70.Name = "ComboBox70"
        Me.ComboBox70.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox70.TabIndex = 610
        Me.ComboBox70.Tag = ""
        '
        'tpg医療保険
        '
        Me.tpg医療保険.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tpg医療保険.Controls.Add(Me.grp情報提供書)
        Me.tpg医療保険.Controls.Add(Me.grp医療訪問看護)
        Me.tpg医療保険.Location = New System.Drawing.Point(4, 22)
        Me.tpg医療保険.Name = "tpg医療保険"
        Me.tpg医療保険.Padding = New System.Windows.Forms.Padding(3)
        Me.tpg医療保険.Size = New System.Drawing.Size(906, 379)
        Me.tpg医療保険.TabIndex = 2
        Me.tpg医療保険.Text = "医療保険"
        '
        'grp情報提供書
        '
        Me.grp情報提供書.Controls.Add(Me.GroupBox86)
        Me.grp情報提供書.Controls.Add(Me.chk医療看護_情報提供書_様式番号)
        Me.grp情報提供書.Location = New System.Drawing.Point(6, 242)
        Me.grp情報提供書.Name = "grp情報提供書"
        Me.grp情報提供書.Size = New System.Drawing.Size(766, 131)
        Me.grp情報提供書.TabIndex = 1
        Me.grp情報提供書.TabStop = False
        Me.grp情報提供書.Text = "情報提供書設定"
        '
        'GroupBox86
        '
        Me.GroupBox86.Controls.Add(Me.Label545)
        Me.GroupBox86.Controls.Add(Me.txt情報提供書_宛先_敬称_共有先)
        Me.GroupBox86.Controls.Add(Me.Label544)
        Me.GroupBox86.Controls.Add(Me.txt情報提供書_宛先_敬称_医療機関)
        Me.GroupBox86.Controls.Add(Me.Label543)
        Me.GroupBox86.Controls.Add(Me.txt情報提供書_宛先_敬称_学校)
        Me.GroupBox86.Controls.Add(Me.Label542)
        Me.GroupBox86.Controls.Add(Me.txt情報提供書_宛先_敬称_保健所)
        Me.GroupBox86.Controls.Add(Me.Label541)
        Me.GroupBox86.Controls.Add(Me.txt情報提供書_宛先_敬称_市町村)
        Me.GroupBox86.Controls.Add(Me.lbl主治医_敬称)
        Me.GroupBox86.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox86.Location = New System.Drawing.Point(174, 18)
        Me.GroupBox86.Name = "GroupBox86"
        Me.GroupBox86.Size = New System.Drawing.Size(578, 85)
        Me.GroupBox86.TabIndex = 1
        Me.GroupBox86.TabStop = False
        Me.GroupBox86.Text = "宛先敬称"
        '
        'Label545
        '
        Me.Label545.AutoSize = True
        Me.Label545.Enabled = False
        Me.Label545.Location = New System.Drawing.Point(372, 47)
        Me.Label545.Name = "Label545"
        Me.Label545.Size = New System.Drawing.Size(11, 12)
        Me.Label545.TabIndex = 33
        Me.Label545.Text = "）"
        '
        'txt情報提供書_宛先_敬称_共有先
        '
        Me.txt情報提供書_宛先_敬称_共有先.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt情報提供書_宛先_敬称_共有先.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt情報提供書_宛先_敬称_共有先.Location = New System.Drawing.Point(292, 44)
        Me.txt情報提供書_宛先_敬称_共有先.MaxLength = 6
        Me.txt情報提供書_宛先_敬称_共有先.Name = "txt情報提供書_宛先_敬称_共有先"
        Me.txt情報提供書_宛先_敬称_共有先.Size = New System.Drawing.Size(79, 19)
        Me.txt情報提供書_宛先_敬称_共有先.TabIndex = 4
        Me.txt情報提供書_宛先_敬称_共有先.Tag = "医療看護_情報提供書_宛先_敬称_共有先,varchar,12"
        '
        'Label544
        '
        Me.Label544.AutoSize = True
        Me.Label544.Enabled = False
        Me.Label544.Location = New System.Drawing.Point(221, 47)
        Me.Label544.Name = "Label544"
        Me.Label544.Size = New System.Drawing.Size(71, 12)
        Me.Label544.TabIndex = 32
        Me.Label544.Text = "（情報共有先"
        '
        'txt情報提供書_宛先_敬称_医療機関
        '
        Me.txt情報提供書_宛先_敬称_医療機関.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt情報提供書_宛先_敬称_医療機関.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt情報提供書_宛先_敬称_医療機関.Location = New System.Drawing.Point(117, 44)
        Me.txt情報提供書_宛先_敬称_医療機関.MaxLength = 6
        Me.txt情報提供書_宛先_敬称_医療機関.Name = "txt情報提供書_宛先_敬称_医療機関"
        Me.txt情報提供書_宛先_敬称_医療機関.Size = New System.Drawing.Size(79, 19)
        Me.txt情報提供書_宛先_敬称_医療機関.TabIndex = 3
        Me.txt情報提供書_宛先_敬称_医療機関.Tag = "医療看護_情報提供書_宛先_敬称_医療機関,varchar,12"
        '
        'Label543
        '
        Me.Label543.AutoSize = True
        Me.Label543.Enabled = False
        Me.Label543.Location = New System.Drawing.Point(6, 47)
        Me.Label543.Name = "Label543"
        Me.Label543.Size = New System.Drawing.Size(105, 12)
        Me.Label543.TabIndex = 30
        Me.Label543.Text = "様式４(医療機関宛)"
        '
        'txt情報提供書_宛先_敬称_学校
        '
        Me.txt情報提供書_宛先_敬称_学校.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt情報提供書_宛先_敬称_学校.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt情報提供書_宛先_敬称_学校.Location = New System.Drawing.Point(485, 19)
        Me.txt情報提供書_宛先_敬称_学校.MaxLength = 6
        Me.txt情報提供書_宛先_敬称_学校.Name = "txt情報提供書_宛先_敬称_学校"
        Me.txt情報提供書_宛先_敬称_学校.Size = New System.Drawing.Size(79, 19)
        Me.txt情報提供書_宛先_敬称_学校.TabIndex = 2
        Me.txt情報提供書_宛先_敬称_学校.Tag = "医療看護_情報提供書_宛先_敬称_学校,varchar,12"
        '
        'Label542
        '
        Me.Label542.AutoSize = True
        Me.Label542.Enabled = False
        Me.Label542.Location = New System.Drawing.Point(377, 22)
        Me.Label542.Name = "Label542"
        Me.Label542.Size = New System.Drawing.Size(93, 12)
        Me.Label542.TabIndex = 28
        Me.Label542.Text = "様式３(学校等宛)"
        '
        'txt情報提供書_宛先_敬称_保健所
        '
        Me.txt情報提供書_宛先_敬称_保健所.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt情報提供書_宛先_敬称_保健所.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt情報提供書_宛先_敬称_保健所.Location = New System.Drawing.Point(292, 18)
        Me.txt情報提供書_宛先_敬称_保健所.MaxLength = 6
        Me.txt情報提供書_宛先_敬称_保健所.Name = "txt情報提供書_宛先_敬称_保健所"
        Me.txt情報提供書_宛先_敬称_保健所.Size = New System.Drawing.Size(79, 19)
        Me.txt情報提供書_宛先_敬称_保健所.TabIndex = 1
        Me.txt情報提供書_宛先_敬称_保健所.Tag = "医療看護_情報提供書_宛先_敬称_保健所,varchar,12"
        '
        'Label541
        '
        Me.Label541.AutoSize = True
        Me.Label541.Enabled = False
        Me.Label541.Location = New System.Drawing.Point(202, 21)
        Me.Label541.Name = "Label541"
        Me.Label541.Size = New System.Drawing.Size(93, 12)
        Me.Label541.TabIndex = 26
        Me.Label541.Text = "様式２(保健所宛)"
        '
        'txt情報提供書_宛先_敬称_市町村
        '
        Me.txt情報提供書_宛先_敬称_市町村.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt情報提供書_宛先_敬称_市町村.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt情報提供書_宛先_敬称_市町村.Location = New System.Drawing.Point(117, 18)
        Me.txt情報提供書_宛先_敬称_市町村.MaxLength = 6
        Me.txt情報提供書_宛先_敬称_市町村.Name = "txt情報提供書_宛先_敬称_市町村"
        Me.txt情報提供書_宛先_敬称_市町村.Size = New System.Drawing.Size(79, 19)
        Me.txt情報提供書_宛先_敬称_市町村.TabIndex = 0
        Me.txt情報提供書_宛先_敬称_市町村.Tag = "医療看護_情報提供書_宛先_敬称_市町村,varchar,12"
        '
        'lbl主治医_敬称
        '
        Me.lbl主治医_敬称.AutoSize = True
        Me.lbl主治医_敬称.Enabled = False
        Me.lbl主治医_敬称.Location = New System.Drawing.Point(6, 22)
        Me.lbl主治医_敬称.Name = "lbl主治医_敬称"
        Me.lbl主治医_敬称.Size = New System.Drawing.Size(93, 12)
        Me.lbl主治医_敬称.TabIndex = 24
        Me.lbl主治医_敬称.Text = "様式１(市町村宛)"
        '
        'chk医療看護_情報提供書_様式番号
        '
        Me.chk医療看護_情報提供書_様式番号.AutoSize = True
        Me.chk医療看護_情報提供書_様式番号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk医療看護_情報提供書_様式番号.ForeColor = System.Drawing.Color.Black
        Me.chk医療看護_情報提供書_様式番号.Location = New System.Drawing.Point(18, 18)
        Me.chk医療看護_情報提供書_様式番号.Name = "chk医療看護_情報提供書_様式番号"
        Me.chk医療看護_情報提供書_様式番号.Size = New System.Drawing.Size(157, 16)
        Me.chk医療看護_情報提供書_様式番号.TabIndex = 0
        Me.chk医療看護_情報提供書_様式番号.Tag = "医療看護_情報提供書_様式番号,varchar,1"
        Me.chk医療看護_情報提供書_様式番号.Text = "帳票に様式番号を印刷する"
        Me.chk医療看護_情報提供書_様式番号.UseVisualStyleBackColor = True
        '
        'grp医療訪問看護
        '
        Me.grp医療訪問看護.Controls.Add(Me.grpオプション_第三)
        Me.grp医療訪問看護.Controls.Add(Me.GroupBox59)
        Me.grp医療訪問看護.Controls.Add(Me.grpオプション_第二)
        Me.grp医療訪問看護.Location = New System.Drawing.Point(6, 6)
        Me.grp医療訪問看護.Name = "grp医療訪問看護"
        Me.grp医療訪問看護.Size = New System.Drawing.Size(876, 230)
        Me.grp医療訪問看護.TabIndex = 0
        Me.grp医療訪問看護.TabStop = False
        Me.grp医療訪問看護.Text = "医療レセプト印刷設定"
        '
        'grpオプション_第三
        '
        Me.grpオプション_第三.Controls.Add(Me.GroupBox58)
        Me.grpオプション_第三.ForeColor = System.Drawing.Color.Black
        Me.grpオプション_第三.Location = New System.Drawing.Point(6, 129)
        Me.grpオプション_第三.Name = "grpオプション_第三"
        Me.grpオプション_第三.Size = New System.Drawing.Size(311, 70)
        Me.grpオプション_第三.TabIndex = 8
        Me.grpオプション_第三.TabStop = False
        Me.grpオプション_第三.Text = "様式第三(後期高齢者)"
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.rdo両方_医療_様式三_請求先)
        Me.GroupBox58.Controls.Add(Me.rdo保険者番号_医療_様式三_請求先)
        Me.GroupBox58.Controls.Add(Me.rdo保険者名_医療_様式三_請求先)
        Me.GroupBox58.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox58.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(296, 40)
        Me.GroupBox58.TabIndex = 3
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "「保険者」欄"
        '
        'rdo両方_医療_様式三_請求先
        '
        Me.rdo両方_医療_様式三_請求先.AutoSize = True
        Me.rdo両方_医療_様式三_請求先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo両方_医療_様式三_請求先.Location = New System.Drawing.Point(235, 17)
        Me.rdo両方_医療_様式三_請求先.Name = "rdo両方_医療_様式三_請求先"
        Me.rdo両方_医療_様式三_請求先.Size = New System.Drawing.Size(47, 16)
        Me.rdo両方_医療_様式三_請求先.TabIndex = 7
        Me.rdo両方_医療_様式三_請求先.TabStop = True
        Me.rdo両方_医療_様式三_請求先.Tag = "医療看護_請求先_様式三,varchar,16,両方"
        Me.rdo両方_医療_様式三_請求先.Text = "両方"
        Me.rdo両方_医療_様式三_請求先.UseVisualStyleBackColor = True
        '
        'rdo保険者番号_医療_様式三_請求先
        '
        Me.rdo保険者番号_医療_様式三_請求先.AutoSize = True
        Me.rdo保険者番号_医療_様式三_請求先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo保険者番号_医療_様式三_請求先.Location = New System.Drawing.Point(113, 17)
        Me.rdo保険者番号_医療_様式三_請求先.Name = "rdo保険者番号_医療_様式三_請求先"
        Me.rdo保険者番号_医療_様式三_請求先.Size = New System.Drawing.Size(116, 16)
        Me.rdo保険者番号_医療_様式三_請求先.TabIndex = 6
        Me.rdo保険者番号_医療_様式三_請求先.TabStop = True
        Me.rdo保険者番号_医療_様式三_請求先.Tag = "医療看護_請求先_様式三,varchar,16,保険者番号"
        Me.rdo保険者番号_医療_様式三_請求先.Text = "広域連合番号のみ"
        Me.rdo保険者番号_医療_様式三_請求先.UseVisualStyleBackColor = True
        '
        'rdo保険者名_医療_様式三_請求先
        '
        Me.rdo保険者名_医療_様式三_請求先.AutoSize = True
        Me.rdo保険者名_医療_様式三_請求先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo保険者名_医療_様式三_請求先.Location = New System.Drawing.Point(6, 17)
        Me.rdo保険者名_医療_様式三_請求先.Name = "rdo保険者名_医療_様式三_請求先"
        Me.rdo保険者名_医療_様式三_請求先.Size = New System.Drawing.Size(104, 16)
        Me.rdo保険者名_医療_様式三_請求先.TabIndex = 6
        Me.rdo保険者名_医療_様式三_請求先.TabStop = True
        Me.rdo保険者名_医療_様式三_請求先.Tag = "医療看護_請求先_様式三,varchar,16,保険者名"
        Me.rdo保険者名_医療_様式三_請求先.Text = "広域連合名のみ"
        Me.rdo保険者名_医療_様式三_請求先.UseVisualStyleBackColor = True
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.CheckBox31)
        Me.GroupBox59.Controls.Add(Me.grp訪問開始年月日_医療_様式四)
        Me.GroupBox59.Controls.Add(Me.grp記号出力設定_医療_様式四)
        Me.GroupBox59.Location = New System.Drawing.Point(323, 12)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(435, 208)
        Me.GroupBox59.TabIndex = 1
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "様式第四(明細書)"
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(10, 181)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(384, 16)
        Me.CheckBox31.TabIndex = 8
        Me.CheckBox31.Tag = "医療看護_様式四_訪問日_表示開始位置固定,varchar,1"
        Me.CheckBox31.Text = "「訪問日」欄の１日の表示位置を左上に固定する（令和2年3月提供分まで）"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'grp訪問開始年月日_医療_様式四
        '
        Me.grp訪問開始年月日_医療_様式四.Controls.Add(Me.rdo変更日_医療_訪問開始日変更)
        Me.grp訪問開始年月日_医療_様式四.Controls.Add(Me.rdo変更後初日_医療_訪問開始日変更)
        Me.grp訪問開始年月日_医療_様式四.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp訪問開始年月日_医療_様式四.ForeColor = System.Drawing.Color.Black
        Me.grp訪問開始年月日_医療_様式四.Location = New System.Drawing.Point(4, 136)
        Me.grp訪問開始年月日_医療_様式四.Name = "grp訪問開始年月日_医療_様式四"
        Me.grp訪問開始年月日_医療_様式四.Size = New System.Drawing.Size(425, 38)
        Me.grp訪問開始年月日_医療_様式四.TabIndex = 7
        Me.grp訪問開始年月日_医療_様式四.TabStop = False
        Me.grp訪問開始年月日_医療_様式四.Text = "「訪問開始年月日」欄 ※月途中で保険種別等が変更の場合"
        '
        'rdo変更日_医療_訪問開始日変更
        '
        Me.rdo変更日_医療_訪問開始日変更.AutoSize = True
        Me.rdo変更日_医療_訪問開始日変更.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo変更日_医療_訪問開始日変更.Location = New System.Drawing.Point(6, 18)
        Me.rdo変更日_医療_訪問開始日変更.Name = "rdo変更日_医療_訪問開始日変更"
        Me.rdo変更日_医療_訪問開始日変更.Size = New System.Drawing.Size(140, 16)
        Me.rdo変更日_医療_訪問開始日変更.TabIndex = 2
        Me.rdo変更日_医療_訪問開始日変更.Tag = "医療看護_訪問開始年月日,varchar,16,変更日"
        Me.rdo変更日_医療_訪問開始日変更.Text = "資格取得年月日を記載"
        Me.rdo変更日_医療_訪問開始日変更.UseVisualStyleBackColor = True
        '
        'rdo変更後初日_医療_訪問開始日変更
        '
        Me.rdo変更後初日_医療_訪問開始日変更.AutoSize = True
        Me.rdo変更後初日_医療_訪問開始日変更.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo変更後初日_医療_訪問開始日変更.Location = New System.Drawing.Point(152, 18)
        Me.rdo変更後初日_医療_訪問開始日変更.Name = "rdo変更後初日_医療_訪問開始日変更"
        Me.rdo変更後初日_医療_訪問開始日変更.Size = New System.Drawing.Size(162, 16)
        Me.rdo変更後初日_医療_訪問開始日変更.TabIndex = 1
        Me.rdo変更後初日_医療_訪問開始日変更.Tag = "医療看護_訪問開始年月日,varchar,16,訪問日"
        Me.rdo変更後初日_医療_訪問開始日変更.Text = "変更後の初回訪問日を記載"
        Me.rdo変更後初日_医療_訪問開始日変更.UseVisualStyleBackColor = True
        '
        'grp記号出力設定_医療_様式四
        '
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.Label348)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.Label347)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.Label346)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.Label345)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.Label344)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.Label343)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.rdo医療_様式四_記号_一)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.cmb第六優先_医療_訪問日記号)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.rdo医療_様式四_記号_右)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.rdo医療_様式四_記号_重)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.cmb第五優先_医療_訪問日記号)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.cmb第一優先_医療_訪問日記号)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.cmb第二優先_医療_訪問日記号)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.cmb第三優先_医療_訪問日記号)
        Me.grp記号出力設定_医療_様式四.Controls.Add(Me.cmb第四優先_医療_訪問日記号)
        Me.grp記号出力設定_医療_様式四.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp記号出力設定_医療_様式四.ForeColor = System.Drawing.Color.Black
        Me.grp記号出力設定_医療_様式四.Location = New System.Drawing.Point(4, 16)
        Me.grp記号出力設定_医療_様式四.Name = "grp記号出力設定_医療_様式四"
        Me.grp記号出力設定_医療_様式四.Size = New System.Drawing.Size(425, 115)
        Me.grp記号出力設定_医療_様式四.TabIndex = 4
        Me.grp記号出力設定_医療_様式四.TabStop = False
        Me.grp記号出力設定_医療_様式四.Text = "「訪問日」欄 ※同日に2つ以上の記号がある場合の設定（令和2年3月提供分まで）"
        '
        'Label348
        '
        Me.Label348.AutoSize = True
        Me.Label348.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label348.Location = New System.Drawing.Point(6, 72)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(115, 12)
        Me.Label348.TabIndex = 17
        Me.Label348.Text = "優先設定（高 ＞ 低）："
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(285, 93)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(17, 12)
        Me.Label347.TabIndex = 16
        Me.Label347.Text = "＞"
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.Location = New System.Drawing.Point(225, 93)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(17, 12)
        Me.Label346.TabIndex = 15
        Me.Label346.Text = "＞"
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.Location = New System.Drawing.Point(165, 93)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(17, 12)
        Me.Label345.TabIndex = 14
        Me.Label345.Text = "＞"
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.Location = New System.Drawing.Point(105, 93)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(17, 12)
        Me.Label344.TabIndex = 13
        Me.Label344.Text = "＞"
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.Location = New System.Drawing.Point(45, 93)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(17, 12)
        Me.Label343.TabIndex = 1
        Me.Label343.Text = "＞"
        '
        'rdo医療_様式四_記号_一
        '
        Me.rdo医療_様式四_記号_一.AutoSize = True
        Me.rdo医療_様式四_記号_一.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo医療_様式四_記号_一.Location = New System.Drawing.Point(5, 34)
        Me.rdo医療_様式四_記号_一.Name = "rdo医療_様式四_記号_一"
        Me.rdo医療_様式四_記号_一.Size = New System.Drawing.Size(204, 16)
        Me.rdo医療_様式四_記号_一.TabIndex = 2
        Me.rdo医療_様式四_記号_一.TabStop = True
        Me.rdo医療_様式四_記号_一.Tag = "医療看護_訪問日記号_ルール,varchar,30,一"
        Me.rdo医療_様式四_記号_一.Text = "１つの記号だけ記載する(優先設定順)"
        Me.rdo医療_様式四_記号_一.UseVisualStyleBackColor = True
        '
        'cmb第六優先_医療_訪問日記号
        '
        Me.cmb第六優先_医療_訪問日記号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb第六優先_医療_訪問日記号.DropDownWidth = 185
        Me.cmb第六優先_医療_訪問日記号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb第六優先_医療_訪問日記号.FormattingEnabled = True
        Me.cmb第六優先_医療_訪問日記号.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.cmb第六優先_医療_訪問日記号.Location = New System.Drawing.Point(305, 88)
        Me.cmb第六優先_医療_訪問日記号.Name = "cmb第六優先_医療_訪問日記号"
        Me.cmb第六優先_医療_訪問日記号.Size = New System.Drawing.Size(38, 20)
        Me.cmb第六優先_医療_訪問日記号.TabIndex = 12
        Me.cmb第六優先_医療_訪問日記号.Tag = "医療看護_訪問日記号_六,varchar,30"
        '
        'rdo医療_様式四_記号_右
        '
        Me.rdo医療_様式四_記号_右.AutoSize = True
        Me.rdo医療_様式四_記号_右.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo医療_様式四_記号_右.Location = New System.Drawing.Point(5, 53)
        Me.rdo医療_様式四_記号_右.Name = "rdo医療_様式四_記号_右"
        Me.rdo医療_様式四_記号_右.Size = New System.Drawing.Size(298, 16)
        Me.rdo医療_様式四_記号_右.TabIndex = 1
        Me.rdo医療_様式四_記号_右.TabStop = True
        Me.rdo医療_様式四_記号_右.Tag = "医療看護_訪問日記号_ルール,varchar,30,右"
        Me.rdo医療_様式四_記号_右.Text = "２つ目以降の記号は日付の右余白に並べる(優先設定順)"
        Me.rdo医療_様式四_記号_右.UseVisualStyleBackColor = True
        '
        'rdo医療_様式四_記号_重
        '
        Me.rdo医療_様式四_記号_重.AutoSize = True
        Me.rdo医療_様式四_記号_重.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo医療_様式四_記号_重.Location = New System.Drawing.Point(5, 15)
        Me.rdo医療_様式四_記号_重.Name = "rdo医療_様式四_記号_重"
        Me.rdo医療_様式四_記号_重.Size = New System.Drawing.Size(119, 16)
        Me.rdo医療_様式四_記号_重.TabIndex = 0
        Me.rdo医療_様式四_記号_重.TabStop = True
        Me.rdo医療_様式四_記号_重.Tag = "医療看護_訪問日記号_ルール,varchar,30,重"
        Me.rdo医療_様式四_記号_重.Text = "全ての記号を重ねる"
        Me.rdo医療_様式四_記号_重.UseVisualStyleBackColor = True
        '
        'cmb第五優先_医療_訪問日記号
        '
        Me.cmb第五優先_医療_訪問日記号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb第五優先_医療_訪問日記号.DropDownWidth = 185
        Me.cmb第五優先_医療_訪問日記号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb第五優先_医療_訪問日記号.FormattingEnabled = True
        Me.cmb第五優先_医療_訪問日記号.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.cmb第五優先_医療_訪問日記号.Location = New System.Drawing.Point(245, 88)
        Me.cmb第五優先_医療_訪問日記号.Name = "cmb第五優先_医療_訪問日記号"
        Me.cmb第五優先_医療_訪問日記号.Size = New System.Drawing.Size(38, 20)
        Me.cmb第五優先_医療_訪問日記号.TabIndex = 10
        Me.cmb第五優先_医療_訪問日記号.Tag = "医療看護_訪問日記号_五,varchar,30"
        '
        'cmb第一優先_医療_訪問日記号
        '
        Me.cmb第一優先_医療_訪問日記号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb第一優先_医療_訪問日記号.DropDownWidth = 185
        Me.cmb第一優先_医療_訪問日記号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb第一優先_医療_訪問日記号.FormattingEnabled = True
        Me.cmb第一優先_医療_訪問日記号.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.cmb第一優先_医療_訪問日記号.Location = New System.Drawing.Point(5, 88)
        Me.cmb第一優先_医療_訪問日記号.Name = "cmb第一優先_医療_訪問日記号"
        Me.cmb第一優先_医療_訪問日記号.Size = New System.Drawing.Size(38, 20)
        Me.cmb第一優先_医療_訪問日記号.TabIndex = 0
        Me.cmb第一優先_医療_訪問日記号.Tag = "医療看護_訪問日記号_一,varchar,30"
        '
        'cmb第二優先_医療_訪問日記号
        '
        Me.cmb第二優先_医療_訪問日記号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb第二優先_医療_訪問日記号.DropDownWidth = 185
        Me.cmb第二優先_医療_訪問日記号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb第二優先_医療_訪問日記号.FormattingEnabled = True
        Me.cmb第二優先_医療_訪問日記号.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.cmb第二優先_医療_訪問日記号.Location = New System.Drawing.Point(65, 88)
        Me.cmb第二優先_医療_訪問日記号.Name = "cmb第二優先_医療_訪問日記号"
        Me.cmb第二優先_医療_訪問日記号.Size = New System.Drawing.Size(38, 20)
        Me.cmb第二優先_医療_訪問日記号.TabIndex = 2
        Me.cmb第二優先_医療_訪問日記号.Tag = "医療看護_訪問日記号_二,varchar,30"
        '
        'cmb第三優先_医療_訪問日記号
        '
        Me.cmb第三優先_医療_訪問日記号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb第三優先_医療_訪問日記号.DropDownWidth = 185
        Me.cmb第三優先_医療_訪問日記号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb第三優先_医療_訪問日記号.FormattingEnabled = True
        Me.cmb第三優先_医療_訪問日記号.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.cmb第三優先_医療_訪問日記号.Location = New System.Drawing.Point(125, 88)
        Me.cmb第三優先_医療_訪問日記号.Name = "cmb第三優先_医療_訪問日記号"
        Me.cmb第三優先_医療_訪問日記号.Size = New System.Drawing.Size(38, 20)
        Me.cmb第三優先_医療_訪問日記号.TabIndex = 8
        Me.cmb第三優先_医療_訪問日記号.Tag = "医療看護_訪問日記号_三,varchar,30"
        '
        'cmb第四優先_医療_訪問日記号
        '
        Me.cmb第四優先_医療_訪問日記号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb第四優先_医療_訪問日記号.DropDownWidth = 185
        Me.cmb第四優先_医療_訪問日記号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb第四優先_医療_訪問日記号.FormattingEnabled = True
        Me.cmb第四優先_医療_訪問日記号.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.cmb第四優先_医療_訪問日記号.Location = New System.Drawing.Point(185, 88)
        Me.cmb第四優先_医療_訪問日記号.Name = "cmb第四優先_医療_訪問日記号"
        Me.cmb第四優先_医療_訪問日記号.Size = New System.Drawing.Size(38, 20)
        Me.cmb第四優先_医療_訪問日記号.TabIndex = 6
        Me.cmb第四優先_医療_訪問日記号.Tag = "医療看護_訪問日記号_四,varchar,30"
        '
        'grpオプション_第二
        '
        Me.grpオプション_第二.Controls.Add(Me.GroupBox60)
        Me.grpオプション_第二.Controls.Add(Me.GroupBox57)
        Me.grpオプション_第二.ForeColor = System.Drawing.Color.Black
        Me.grpオプション_第二.Location = New System.Drawing.Point(6, 18)
        Me.grpオプション_第二.Name = "grpオプション_第二"
        Me.grpオプション_第二.Size = New System.Drawing.Size(311, 105)
        Me.grpオプション_第二.TabIndex = 7
        Me.grpオプション_第二.TabStop = False
        Me.grpオプション_第二.Text = "様式第二(国保・退職者)"
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.chk医療_様式二_公費_80優先)
        Me.GroupBox60.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox60.Location = New System.Drawing.Point(6, 58)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(296, 38)
        Me.GroupBox60.TabIndex = 3
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "「公費負担医療」欄 ※記載順序を変更したい場合"
        '
        'chk医療_様式二_公費_80優先
        '
        Me.chk医療_様式二_公費_80優先.AutoSize = True
        Me.chk医療_様式二_公費_80優先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk医療_様式二_公費_80優先.ForeColor = System.Drawing.Color.Black
        Me.chk医療_様式二_公費_80優先.Location = New System.Drawing.Point(6, 18)
        Me.chk医療_様式二_公費_80優先.Name = "chk医療_様式二_公費_80優先"
        Me.chk医療_様式二_公費_80優先.Size = New System.Drawing.Size(181, 16)
        Me.chk医療_様式二_公費_80優先.TabIndex = 3
        Me.chk医療_様式二_公費_80優先.Tag = "医療看護_公費_山梨ルール_様式二,varchar,16,2.あり"
        Me.chk医療_様式二_公費_80優先.Text = "法別番号「81～83」を先頭にする"
        Me.chk医療_様式二_公費_80優先.UseVisualStyleBackColor = True
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.rdo両方_医療_様式二_請求先)
        Me.GroupBox57.Controls.Add(Me.rdo保険者番号_医療_様式二_請求先)
        Me.GroupBox57.Controls.Add(Me.rdo保険者名_医療_様式二_請求先)
        Me.GroupBox57.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox57.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(296, 38)
        Me.GroupBox57.TabIndex = 1
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "「保険者」欄"
        '
        'rdo両方_医療_様式二_請求先
        '
        Me.rdo両方_医療_様式二_請求先.AutoSize = True
        Me.rdo両方_医療_様式二_請求先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdo両方_医療_様式二_請求先.Location = New System.Drawing.Point(214, 18)
    End Sub

End Class
