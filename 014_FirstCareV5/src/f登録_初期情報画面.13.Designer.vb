Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Me.GroupBox27.Controls.Add(Me.Label122)
        Me.GroupBox27.Controls.Add(Me.Label123)
        Me.GroupBox27.Controls.Add(Me.ComboBox108)
        Me.GroupBox27.Controls.Add(Me.ComboBox109)
        Me.GroupBox27.Controls.Add(Me.ComboBox110)
        Me.GroupBox27.Controls.Add(Me.ComboBox111)
        Me.GroupBox27.Controls.Add(Me.ComboBox112)
        Me.GroupBox27.Controls.Add(Me.Label124)
        Me.GroupBox27.Controls.Add(Me.Label125)
        Me.GroupBox27.Controls.Add(Me.Label126)
        Me.GroupBox27.Controls.Add(Me.Label127)
        Me.GroupBox27.Controls.Add(Me.ComboBox113)
        Me.GroupBox27.Controls.Add(Me.ComboBox114)
        Me.GroupBox27.Controls.Add(Me.ComboBox115)
        Me.GroupBox27.Controls.Add(Me.ComboBox116)
        Me.GroupBox27.Controls.Add(Me.Label130)
        Me.GroupBox27.Controls.Add(Me.Label131)
        Me.GroupBox27.Controls.Add(Me.Label132)
        Me.GroupBox27.Controls.Add(Me.Label133)
        Me.GroupBox27.Controls.Add(Me.ComboBox117)
        Me.GroupBox27.Controls.Add(Me.ComboBox118)
        Me.GroupBox27.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox27.TabIndex = 616
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label120.Location = New System.Drawing.Point(14, 30)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(29, 12)
        Me.Label120.TabIndex = 593
        Me.Label120.Text = "分類"
        '
        'ComboBox107
        '
        Me.ComboBox107.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox107.FormattingEnabled = True
        Me.ComboBox107.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox107.Name = "ComboBox107"
        Me.ComboBox107.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox107.TabIndex = 604
        Me.ComboBox107.Tag = ""
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label121.Location = New System.Drawing.Point(282, 58)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(29, 12)
        Me.Label121.TabIndex = 603
        Me.Label121.Text = "名称"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label122.Location = New System.Drawing.Point(684, 56)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(29, 12)
        Me.Label122.TabIndex = 615
        Me.Label122.Text = "名称"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label123.Location = New System.Drawing.Point(416, 30)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(29, 12)
        Me.Label123.TabIndex = 605
        Me.Label123.Text = "分類"
        '
        'ComboBox108
        '
        Me.ComboBox108.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox108.FormattingEnabled = True
        Me.ComboBox108.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox108.Name = "ComboBox108"
        Me.ComboBox108.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox108.TabIndex = 592
        Me.ComboBox108.Tag = ""
        '
        'ComboBox109
        '
        Me.ComboBox109.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox109.FormattingEnabled = True
        Me.ComboBox109.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox109.Name = "ComboBox109"
        Me.ComboBox109.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox109.TabIndex = 602
        Me.ComboBox109.Tag = ""
        '
        'ComboBox110
        '
        Me.ComboBox110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox110.FormattingEnabled = True
        Me.ComboBox110.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox110.Name = "ComboBox110"
        Me.ComboBox110.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox110.TabIndex = 614
        Me.ComboBox110.Tag = ""
        '
        'ComboBox111
        '
        Me.ComboBox111.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox111.FormattingEnabled = True
        Me.ComboBox111.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox111.Name = "ComboBox111"
        Me.ComboBox111.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox111.TabIndex = 606
        Me.ComboBox111.Tag = ""
        '
        'ComboBox112
        '
        Me.ComboBox112.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox112.FormattingEnabled = True
        Me.ComboBox112.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox112.Name = "ComboBox112"
        Me.ComboBox112.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox112.TabIndex = 594
        Me.ComboBox112.Tag = ""
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label124.Location = New System.Drawing.Point(282, 30)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(29, 12)
        Me.Label124.TabIndex = 601
        Me.Label124.Text = "分類"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label125.Location = New System.Drawing.Point(684, 28)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(29, 12)
        Me.Label125.TabIndex = 613
        Me.Label125.Text = "分類"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label126.Location = New System.Drawing.Point(416, 56)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(29, 12)
        Me.Label126.TabIndex = 607
        Me.Label126.Text = "名称"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label127.Location = New System.Drawing.Point(14, 56)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(29, 12)
        Me.Label127.TabIndex = 595
        Me.Label127.Text = "名称"
        '
        'ComboBox113
        '
        Me.ComboBox113.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox113.FormattingEnabled = True
        Me.ComboBox113.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox113.Name = "ComboBox113"
        Me.ComboBox113.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox113.TabIndex = 600
        Me.ComboBox113.Tag = ""
        '
        'ComboBox114
        '
        Me.ComboBox114.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox114.FormattingEnabled = True
        Me.ComboBox114.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox114.Name = "ComboBox114"
        Me.ComboBox114.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox114.TabIndex = 612
        Me.ComboBox114.Tag = ""
        '
        'ComboBox115
        '
        Me.ComboBox115.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox115.FormattingEnabled = True
        Me.ComboBox115.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox115.Name = "ComboBox115"
        Me.ComboBox115.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox115.TabIndex = 608
        Me.ComboBox115.Tag = ""
        '
        'ComboBox116
        '
        Me.ComboBox116.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox116.FormattingEnabled = True
        Me.ComboBox116.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox116.Name = "ComboBox116"
        Me.ComboBox116.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox116.TabIndex = 596
        Me.ComboBox116.Tag = ""
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label130.Location = New System.Drawing.Point(148, 58)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(29, 12)
        Me.Label130.TabIndex = 599
        Me.Label130.Text = "名称"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label131.Location = New System.Drawing.Point(550, 56)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(29, 12)
        Me.Label131.TabIndex = 611
        Me.Label131.Text = "名称"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label132.Location = New System.Drawing.Point(550, 28)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(29, 12)
        Me.Label132.TabIndex = 609
        Me.Label132.Text = "分類"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label133.Location = New System.Drawing.Point(148, 30)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(29, 12)
        Me.Label133.TabIndex = 597
        Me.Label133.Text = "分類"
        '
        'ComboBox117
        '
        Me.ComboBox117.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox117.FormattingEnabled = True
        Me.ComboBox117.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox117.Name = "ComboBox117"
        Me.ComboBox117.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox117.TabIndex = 598
        Me.ComboBox117.Tag = ""
        '
        'ComboBox118
        '
        Me.ComboBox118.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox118.FormattingEnabled = True
        Me.ComboBox118.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox118.Name = "ComboBox118"
        Me.ComboBox118.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox118.TabIndex = 610
        Me.ComboBox118.Tag = ""
        '
        'TabPage23
        '
        Me.TabPage23.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage23.Controls.Add(Me.GroupBox103)
        Me.TabPage23.Controls.Add(Me.GroupBox72)
        Me.TabPage23.Controls.Add(Me.GroupBox73)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(906, 379)
        Me.TabPage23.TabIndex = 3
        Me.TabPage23.Text = "通所型サービス(みなし)"
        '
        'GroupBox103
        '
        Me.GroupBox103.Controls.Add(Me.Label719)
        Me.GroupBox103.Controls.Add(Me.ComboBox517)
        Me.GroupBox103.Controls.Add(Me.Label720)
        Me.GroupBox103.Controls.Add(Me.Label721)
        Me.GroupBox103.Controls.Add(Me.Label722)
        Me.GroupBox103.Controls.Add(Me.ComboBox518)
        Me.GroupBox103.Controls.Add(Me.ComboBox519)
        Me.GroupBox103.Controls.Add(Me.ComboBox520)
        Me.GroupBox103.Controls.Add(Me.ComboBox521)
        Me.GroupBox103.Controls.Add(Me.ComboBox522)
        Me.GroupBox103.Controls.Add(Me.Label723)
        Me.GroupBox103.Controls.Add(Me.Label724)
        Me.GroupBox103.Controls.Add(Me.Label725)
        Me.GroupBox103.Controls.Add(Me.Label726)
        Me.GroupBox103.Controls.Add(Me.ComboBox523)
        Me.GroupBox103.Controls.Add(Me.ComboBox524)
        Me.GroupBox103.Controls.Add(Me.ComboBox525)
        Me.GroupBox103.Controls.Add(Me.ComboBox526)
        Me.GroupBox103.Controls.Add(Me.Label727)
        Me.GroupBox103.Controls.Add(Me.Label728)
        Me.GroupBox103.Controls.Add(Me.Label729)
        Me.GroupBox103.Controls.Add(Me.Label730)
        Me.GroupBox103.Controls.Add(Me.ComboBox527)
        Me.GroupBox103.Controls.Add(Me.ComboBox528)
        Me.GroupBox103.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox103.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox103.TabIndex = 2
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label719
        '
        Me.Label719.AutoSize = True
        Me.Label719.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label719.Location = New System.Drawing.Point(14, 30)
        Me.Label719.Name = "Label719"
        Me.Label719.Size = New System.Drawing.Size(29, 12)
        Me.Label719.TabIndex = 0
        Me.Label719.Text = "分類"
        '
        'ComboBox517
        '
        Me.ComboBox517.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox517.FormattingEnabled = True
        Me.ComboBox517.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox517.Name = "ComboBox517"
        Me.ComboBox517.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox517.TabIndex = 7
        Me.ComboBox517.Tag = ""
        '
        'Label720
        '
        Me.Label720.AutoSize = True
        Me.Label720.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label720.Location = New System.Drawing.Point(282, 58)
        Me.Label720.Name = "Label720"
        Me.Label720.Size = New System.Drawing.Size(29, 12)
        Me.Label720.TabIndex = 10
        Me.Label720.Text = "名称"
        '
        'Label721
        '
        Me.Label721.AutoSize = True
        Me.Label721.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label721.Location = New System.Drawing.Point(684, 56)
        Me.Label721.Name = "Label721"
        Me.Label721.Size = New System.Drawing.Size(29, 12)
        Me.Label721.TabIndex = 23
        Me.Label721.Text = "名称"
        '
        'Label722
        '
        Me.Label722.AutoSize = True
        Me.Label722.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label722.Location = New System.Drawing.Point(416, 30)
        Me.Label722.Name = "Label722"
        Me.Label722.Size = New System.Drawing.Size(29, 12)
        Me.Label722.TabIndex = 12
        Me.Label722.Text = "分類"
        '
        'ComboBox518
        '
        Me.ComboBox518.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox518.FormattingEnabled = True
        Me.ComboBox518.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox518.Name = "ComboBox518"
        Me.ComboBox518.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox518.TabIndex = 1
        Me.ComboBox518.Tag = ""
        '
        'ComboBox519
        '
        Me.ComboBox519.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox519.FormattingEnabled = True
        Me.ComboBox519.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox519.Name = "ComboBox519"
        Me.ComboBox519.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox519.TabIndex = 6
        Me.ComboBox519.Tag = ""
        '
        'ComboBox520
        '
        Me.ComboBox520.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox520.FormattingEnabled = True
        Me.ComboBox520.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox520.Name = "ComboBox520"
        Me.ComboBox520.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox520.TabIndex = 12
        Me.ComboBox520.Tag = ""
        '
        'ComboBox521
        '
        Me.ComboBox521.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox521.FormattingEnabled = True
        Me.ComboBox521.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox521.Name = "ComboBox521"
        Me.ComboBox521.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox521.TabIndex = 8
        Me.ComboBox521.Tag = ""
        '
        'ComboBox522
        '
        Me.ComboBox522.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox522.FormattingEnabled = True
        Me.ComboBox522.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox522.Name = "ComboBox522"
        Me.ComboBox522.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox522.TabIndex = 2
        Me.ComboBox522.Tag = ""
        '
        'Label723
        '
        Me.Label723.AutoSize = True
        Me.Label723.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label723.Location = New System.Drawing.Point(282, 30)
        Me.Label723.Name = "Label723"
        Me.Label723.Size = New System.Drawing.Size(29, 12)
        Me.Label723.TabIndex = 8
        Me.Label723.Text = "分類"
        '
        'Label724
        '
        Me.Label724.AutoSize = True
        Me.Label724.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label724.Location = New System.Drawing.Point(684, 28)
        Me.Label724.Name = "Label724"
        Me.Label724.Size = New System.Drawing.Size(29, 12)
        Me.Label724.TabIndex = 21
        Me.Label724.Text = "分類"
        '
        'Label725
        '
        Me.Label725.AutoSize = True
        Me.Label725.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label725.Location = New System.Drawing.Point(416, 56)
        Me.Label725.Name = "Label725"
        Me.Label725.Size = New System.Drawing.Size(29, 12)
        Me.Label725.TabIndex = 15
        Me.Label725.Text = "名称"
        '
        'Label726
        '
        Me.Label726.AutoSize = True
        Me.Label726.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label726.Location = New System.Drawing.Point(14, 56)
        Me.Label726.Name = "Label726"
        Me.Label726.Size = New System.Drawing.Size(29, 12)
        Me.Label726.TabIndex = 2
        Me.Label726.Text = "名称"
        '
        'ComboBox523
        '
        Me.ComboBox523.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox523.FormattingEnabled = True
        Me.ComboBox523.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox523.Name = "ComboBox523"
        Me.ComboBox523.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox523.TabIndex = 5
        Me.ComboBox523.Tag = ""
        '
        'ComboBox524
        '
        Me.ComboBox524.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox524.FormattingEnabled = True
        Me.ComboBox524.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox524.Name = "ComboBox524"
        Me.ComboBox524.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox524.TabIndex = 11
        Me.ComboBox524.Tag = ""
        '
        'ComboBox525
        '
        Me.ComboBox525.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox525.FormattingEnabled = True
        Me.ComboBox525.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox525.Name = "ComboBox525"
        Me.ComboBox525.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox525.TabIndex = 9
        Me.ComboBox525.Tag = ""
        '
        'ComboBox526
        '
        Me.ComboBox526.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox526.FormattingEnabled = True
        Me.ComboBox526.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox526.Name = "ComboBox526"
        Me.ComboBox526.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox526.TabIndex = 3
        Me.ComboBox526.Tag = ""
        '
        'Label727
        '
        Me.Label727.AutoSize = True
        Me.Label727.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label727.Location = New System.Drawing.Point(148, 58)
        Me.Label727.Name = "Label727"
        Me.Label727.Size = New System.Drawing.Size(29, 12)
        Me.Label727.TabIndex = 6
        Me.Label727.Text = "名称"
        '
        'Label728
        '
        Me.Label728.AutoSize = True
        Me.Label728.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label728.Location = New System.Drawing.Point(550, 56)
        Me.Label728.Name = "Label728"
        Me.Label728.Size = New System.Drawing.Size(29, 12)
        Me.Label728.TabIndex = 19
        Me.Label728.Text = "名称"
        '
        'Label729
        '
        Me.Label729.AutoSize = True
        Me.Label729.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label729.Location = New System.Drawing.Point(550, 28)
        Me.Label729.Name = "Label729"
        Me.Label729.Size = New System.Drawing.Size(29, 12)
        Me.Label729.TabIndex = 17
        Me.Label729.Text = "分類"
        '
        'Label730
        '
        Me.Label730.AutoSize = True
        Me.Label730.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label730.Location = New System.Drawing.Point(148, 30)
        Me.Label730.Name = "Label730"
        Me.Label730.Size = New System.Drawing.Size(29, 12)
        Me.Label730.TabIndex = 4
        Me.Label730.Text = "分類"
        '
        'ComboBox527
        '
        Me.ComboBox527.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox527.FormattingEnabled = True
        Me.ComboBox527.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox527.Name = "ComboBox527"
        Me.ComboBox527.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox527.TabIndex = 4
        Me.ComboBox527.Tag = ""
        '
        'ComboBox528
        '
        Me.ComboBox528.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox528.FormattingEnabled = True
        Me.ComboBox528.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox528.Name = "ComboBox528"
        Me.ComboBox528.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox528.TabIndex = 10
        Me.ComboBox528.Tag = ""
        '
        'GroupBox72
        '
        Me.GroupBox72.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox72.Controls.Add(Me.chkA5_事業所評価)
        Me.GroupBox72.Controls.Add(Me.chkA5_若年性認知症)
        Me.GroupBox72.Controls.Add(Me.chkA5_グループ活動)
        Me.GroupBox72.Controls.Add(Me.chkA5_口腔機能)
        Me.GroupBox72.Controls.Add(Me.chkA5_運動器機能)
        Me.GroupBox72.Controls.Add(Me.chkA5_栄養改善)
        Me.GroupBox72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox72.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox72.TabIndex = 0
        Me.GroupBox72.TabStop = False
        Me.GroupBox72.Text = "サービス詳細の初期値"
        '
        'chkA5_事業所評価
        '
        Me.chkA5_事業所評価.AutoSize = True
        Me.chkA5_事業所評価.BackColor = System.Drawing.Color.Transparent
        Me.chkA5_事業所評価.Location = New System.Drawing.Point(552, 43)
        Me.chkA5_事業所評価.Name = "chkA5_事業所評価"
        Me.chkA5_事業所評価.Size = New System.Drawing.Size(108, 16)
        Me.chkA5_事業所評価.TabIndex = 5
        Me.chkA5_事業所評価.Tag = "通所_A5_事業所評価,varchar,10,2.あり"
        Me.chkA5_事業所評価.Text = "事業所評価加算"
        Me.chkA5_事業所評価.UseVisualStyleBackColor = False
        '
        'chkA5_若年性認知症
        '
        Me.chkA5_若年性認知症.AutoSize = True
        Me.chkA5_若年性認知症.Location = New System.Drawing.Point(350, 43)
        Me.chkA5_若年性認知症.Name = "chkA5_若年性認知症"
        Me.chkA5_若年性認知症.Size = New System.Drawing.Size(180, 16)
        Me.chkA5_若年性認知症.TabIndex = 4
        Me.chkA5_若年性認知症.Tag = "通所_A5_若年性認知症利用者受入加算,varchar,16,2.あり"
        Me.chkA5_若年性認知症.Text = "若年性認知症利用者受入加算"
        Me.chkA5_若年性認知症.UseVisualStyleBackColor = True
        '
        'chkA5_グループ活動
        '
        Me.chkA5_グループ活動.AutoSize = True
        Me.chkA5_グループ活動.Location = New System.Drawing.Point(191, 43)
        Me.chkA5_グループ活動.Name = "chkA5_グループ活動"
        Me.chkA5_グループ活動.Size = New System.Drawing.Size(110, 16)
        Me.chkA5_グループ活動.TabIndex = 3
        Me.chkA5_グループ活動.Tag = "通所_A5_グループ活動加算,varchar,16,2.該当"
        Me.chkA5_グループ活動.Text = "グループ活動加算"
        Me.chkA5_グループ活動.UseVisualStyleBackColor = True
        '
        'chkA5_口腔機能
        '
        Me.chkA5_口腔機能.AutoSize = True
        Me.chkA5_口腔機能.Location = New System.Drawing.Point(191, 24)
        Me.chkA5_口腔機能.Name = "chkA5_口腔機能"
        Me.chkA5_口腔機能.Size = New System.Drawing.Size(120, 16)
        Me.chkA5_口腔機能.TabIndex = 1
        Me.chkA5_口腔機能.Tag = "通所_A5_口腔機能向上,varchar,16,2.該当"
        Me.chkA5_口腔機能.Text = "口腔機能向上加算"
        Me.chkA5_口腔機能.UseVisualStyleBackColor = True
        '
        'chkA5_運動器機能
        '
        Me.chkA5_運動器機能.AutoSize = True
        Me.chkA5_運動器機能.Location = New System.Drawing.Point(24, 24)
        Me.chkA5_運動器機能.Name = "chkA5_運動器機能"
        Me.chkA5_運動器機能.Size = New System.Drawing.Size(132, 16)
        Me.chkA5_運動器機能.TabIndex = 0
        Me.chkA5_運動器機能.Tag = "通所_A5_運動器機能向上,varchar,16,2.該当"
        Me.chkA5_運動器機能.Text = "運動器機能向上加算"
        Me.chkA5_運動器機能.UseVisualStyleBackColor = True
        '
        'chkA5_栄養改善
        '
        Me.chkA5_栄養改善.AutoSize = True
        Me.chkA5_栄養改善.Location = New System.Drawing.Point(24, 43)
        Me.chkA5_栄養改善.Name = "chkA5_栄養改善"
        Me.chkA5_栄養改善.Size = New System.Drawing.Size(96, 16)
        Me.chkA5_栄養改善.TabIndex = 2
        Me.chkA5_栄養改善.Tag = "通所_A5_栄養改善,varchar,16,2.該当"
        Me.chkA5_栄養改善.Text = "栄養改善加算"
        Me.chkA5_栄養改善.UseVisualStyleBackColor = True
        '
        'GroupBox73
        '
        Me.GroupBox73.Controls.Add(Me.Label434)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_分類4)
        Me.GroupBox73.Controls.Add(Me.Label435)
        Me.GroupBox73.Controls.Add(Me.Label436)
        Me.GroupBox73.Controls.Add(Me.Label437)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_分類1)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_名称3)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_名称6)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_名称4)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_名称1)
        Me.GroupBox73.Controls.Add(Me.Label438)
        Me.GroupBox73.Controls.Add(Me.Label439)
        Me.GroupBox73.Controls.Add(Me.Label440)
        Me.GroupBox73.Controls.Add(Me.Label441)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_分類3)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_分類6)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_分類5)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_分類2)
        Me.GroupBox73.Controls.Add(Me.Label442)
        Me.GroupBox73.Controls.Add(Me.Label443)
        Me.GroupBox73.Controls.Add(Me.Label444)
        Me.GroupBox73.Controls.Add(Me.Label445)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_名称2)
        Me.GroupBox73.Controls.Add(Me.cmb付帯_A5_名称5)
        Me.GroupBox73.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox73.Name = "GroupBox73"
        Me.GroupBox73.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox73.TabIndex = 1
        Me.GroupBox73.TabStop = False
        Me.GroupBox73.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label434
        '
        Me.Label434.AutoSize = True
        Me.Label434.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label434.Location = New System.Drawing.Point(14, 30)
        Me.Label434.Name = "Label434"
        Me.Label434.Size = New System.Drawing.Size(29, 12)
        Me.Label434.TabIndex = 0
        Me.Label434.Text = "分類"
        '
        'cmb付帯_A5_分類4
        '
        Me.cmb付帯_A5_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_分類4.FormattingEnabled = True
        Me.cmb付帯_A5_分類4.Location = New System.Drawing.Point(445, 25)
        Me.cmb付帯_A5_分類4.Name = "cmb付帯_A5_分類4"
        Me.cmb付帯_A5_分類4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_分類4.TabIndex = 7
        Me.cmb付帯_A5_分類4.Tag = ""
        '
        'Label435
        '
        Me.Label435.AutoSize = True
        Me.Label435.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label435.Location = New System.Drawing.Point(282, 58)
        Me.Label435.Name = "Label435"
        Me.Label435.Size = New System.Drawing.Size(29, 12)
        Me.Label435.TabIndex = 10
        Me.Label435.Text = "名称"
        '
        'Label436
        '
        Me.Label436.AutoSize = True
        Me.Label436.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label436.Location = New System.Drawing.Point(684, 56)
        Me.Label436.Name = "Label436"
        Me.Label436.Size = New System.Drawing.Size(29, 12)
        Me.Label436.TabIndex = 23
        Me.Label436.Text = "名称"
        '
        'Label437
        '
        Me.Label437.AutoSize = True
        Me.Label437.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label437.Location = New System.Drawing.Point(416, 30)
        Me.Label437.Name = "Label437"
        Me.Label437.Size = New System.Drawing.Size(29, 12)
        Me.Label437.TabIndex = 12
        Me.Label437.Text = "分類"
        '
        'cmb付帯_A5_分類1
        '
        Me.cmb付帯_A5_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_分類1.FormattingEnabled = True
        Me.cmb付帯_A5_分類1.Location = New System.Drawing.Point(43, 25)
        Me.cmb付帯_A5_分類1.Name = "cmb付帯_A5_分類1"
        Me.cmb付帯_A5_分類1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_分類1.TabIndex = 1
        Me.cmb付帯_A5_分類1.Tag = ""
        '
        'cmb付帯_A5_名称3
        '
        Me.cmb付帯_A5_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_名称3.FormattingEnabled = True
        Me.cmb付帯_A5_名称3.Location = New System.Drawing.Point(311, 53)
        Me.cmb付帯_A5_名称3.Name = "cmb付帯_A5_名称3"
        Me.cmb付帯_A5_名称3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_名称3.TabIndex = 6
        Me.cmb付帯_A5_名称3.Tag = ""
        '
        'cmb付帯_A5_名称6
        '
        Me.cmb付帯_A5_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_名称6.FormattingEnabled = True
        Me.cmb付帯_A5_名称6.Location = New System.Drawing.Point(713, 51)
        Me.cmb付帯_A5_名称6.Name = "cmb付帯_A5_名称6"
        Me.cmb付帯_A5_名称6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_名称6.TabIndex = 12
        Me.cmb付帯_A5_名称6.Tag = ""
        '
        'cmb付帯_A5_名称4
        '
        Me.cmb付帯_A5_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_名称4.FormattingEnabled = True
        Me.cmb付帯_A5_名称4.Location = New System.Drawing.Point(445, 51)
        Me.cmb付帯_A5_名称4.Name = "cmb付帯_A5_名称4"
        Me.cmb付帯_A5_名称4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_名称4.TabIndex = 8
        Me.cmb付帯_A5_名称4.Tag = ""
        '
        'cmb付帯_A5_名称1
        '
        Me.cmb付帯_A5_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_名称1.FormattingEnabled = True
        Me.cmb付帯_A5_名称1.Location = New System.Drawing.Point(43, 51)
        Me.cmb付帯_A5_名称1.Name = "cmb付帯_A5_名称1"
        Me.cmb付帯_A5_名称1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_名称1.TabIndex = 2
        Me.cmb付帯_A5_名称1.Tag = ""
        '
        'Label438
        '
        Me.Label438.AutoSize = True
        Me.Label438.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label438.Location = New System.Drawing.Point(282, 30)
        Me.Label438.Name = "Label438"
        Me.Label438.Size = New System.Drawing.Size(29, 12)
        Me.Label438.TabIndex = 8
        Me.Label438.Text = "分類"
        '
        'Label439
        '
        Me.Label439.AutoSize = True
        Me.Label439.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label439.Location = New System.Drawing.Point(684, 28)
        Me.Label439.Name = "Label439"
        Me.Label439.Size = New System.Drawing.Size(29, 12)
        Me.Label439.TabIndex = 21
        Me.Label439.Text = "分類"
        '
        'Label440
        '
        Me.Label440.AutoSize = True
        Me.Label440.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label440.Location = New System.Drawing.Point(416, 56)
        Me.Label440.Name = "Label440"
        Me.Label440.Size = New System.Drawing.Size(29, 12)
        Me.Label440.TabIndex = 15
        Me.Label440.Text = "名称"
        '
        'Label441
        '
        Me.Label441.AutoSize = True
        Me.Label441.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label441.Location = New System.Drawing.Point(14, 56)
        Me.Label441.Name = "Label441"
        Me.Label441.Size = New System.Drawing.Size(29, 12)
        Me.Label441.TabIndex = 2
        Me.Label441.Text = "名称"
        '
        'cmb付帯_A5_分類3
        '
        Me.cmb付帯_A5_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_分類3.FormattingEnabled = True
        Me.cmb付帯_A5_分類3.Location = New System.Drawing.Point(311, 25)
        Me.cmb付帯_A5_分類3.Name = "cmb付帯_A5_分類3"
        Me.cmb付帯_A5_分類3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_分類3.TabIndex = 5
        Me.cmb付帯_A5_分類3.Tag = ""
        '
        'cmb付帯_A5_分類6
        '
        Me.cmb付帯_A5_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_分類6.FormattingEnabled = True
        Me.cmb付帯_A5_分類6.Location = New System.Drawing.Point(713, 23)
        Me.cmb付帯_A5_分類6.Name = "cmb付帯_A5_分類6"
        Me.cmb付帯_A5_分類6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_分類6.TabIndex = 11
        Me.cmb付帯_A5_分類6.Tag = ""
        '
        'cmb付帯_A5_分類5
        '
        Me.cmb付帯_A5_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_分類5.FormattingEnabled = True
        Me.cmb付帯_A5_分類5.Location = New System.Drawing.Point(579, 23)
        Me.cmb付帯_A5_分類5.Name = "cmb付帯_A5_分類5"
        Me.cmb付帯_A5_分類5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_分類5.TabIndex = 9
        Me.cmb付帯_A5_分類5.Tag = ""
        '
        'cmb付帯_A5_分類2
        '
        Me.cmb付帯_A5_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_分類2.FormattingEnabled = True
        Me.cmb付帯_A5_分類2.Location = New System.Drawing.Point(177, 25)
        Me.cmb付帯_A5_分類2.Name = "cmb付帯_A5_分類2"
        Me.cmb付帯_A5_分類2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_分類2.TabIndex = 3
        Me.cmb付帯_A5_分類2.Tag = ""
        '
        'Label442
        '
        Me.Label442.AutoSize = True
        Me.Label442.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label442.Location = New System.Drawing.Point(148, 58)
        Me.Label442.Name = "Label442"
        Me.Label442.Size = New System.Drawing.Size(29, 12)
        Me.Label442.TabIndex = 6
        Me.Label442.Text = "名称"
        '
        'Label443
        '
        Me.Label443.AutoSize = True
        Me.Label443.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label443.Location = New System.Drawing.Point(550, 56)
        Me.Label443.Name = "Label443"
        Me.Label443.Size = New System.Drawing.Size(29, 12)
        Me.Label443.TabIndex = 19
        Me.Label443.Text = "名称"
        '
        'Label444
        '
        Me.Label444.AutoSize = True
        Me.Label444.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label444.Location = New System.Drawing.Point(550, 28)
        Me.Label444.Name = "Label444"
        Me.Label444.Size = New System.Drawing.Size(29, 12)
        Me.Label444.TabIndex = 17
        Me.Label444.Text = "分類"
        '
        'Label445
        '
        Me.Label445.AutoSize = True
        Me.Label445.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label445.Location = New System.Drawing.Point(148, 30)
        Me.Label445.Name = "Label445"
        Me.Label445.Size = New System.Drawing.Size(29, 12)
        Me.Label445.TabIndex = 4
        Me.Label445.Text = "分類"
        '
        'cmb付帯_A5_名称2
        '
        Me.cmb付帯_A5_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_名称2.FormattingEnabled = True
        Me.cmb付帯_A5_名称2.Location = New System.Drawing.Point(177, 53)
        Me.cmb付帯_A5_名称2.Name = "cmb付帯_A5_名称2"
        Me.cmb付帯_A5_名称2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_名称2.TabIndex = 4
        Me.cmb付帯_A5_名称2.Tag = ""
        '
        'cmb付帯_A5_名称5
        '
        Me.cmb付帯_A5_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A5_名称5.FormattingEnabled = True
        Me.cmb付帯_A5_名称5.Location = New System.Drawing.Point(579, 51)
        Me.cmb付帯_A5_名称5.Name = "cmb付帯_A5_名称5"
        Me.cmb付帯_A5_名称5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A5_名称5.TabIndex = 10
        Me.cmb付帯_A5_名称5.Tag = ""
        '
        'TabPage27
        '
        Me.TabPage27.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage27.Controls.Add(Me.GroupBox104)
        Me.TabPage27.Controls.Add(Me.GroupBox78)
        Me.TabPage27.Controls.Add(Me.GroupBox79)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage27.Size = New System.Drawing.Size(906, 379)
        Me.TabPage27.TabIndex = 4
        Me.TabPage27.Text = "通所型サービス(独自)"
        '
        'GroupBox104
        '
        Me.GroupBox104.Controls.Add(Me.Label731)
        Me.GroupBox104.Controls.Add(Me.ComboBox529)
        Me.GroupBox104.Controls.Add(Me.Label732)
        Me.GroupBox104.Controls.Add(Me.Label733)
        Me.GroupBox104.Controls.Add(Me.Label734)
        Me.GroupBox104.Controls.Add(Me.ComboBox530)
        Me.GroupBox104.Controls.Add(Me.ComboBox531)
        Me.GroupBox104.Controls.Add(Me.ComboBox532)
        Me.GroupBox104.Controls.Add(Me.ComboBox533)
        Me.GroupBox104.Controls.Add(Me.ComboBox534)
        Me.GroupBox104.Controls.Add(Me.Label735)
        Me.GroupBox104.Controls.Add(Me.Label736)
        Me.GroupBox104.Controls.Add(Me.Label737)
        Me.GroupBox104.Controls.Add(Me.Label738)
        Me.GroupBox104.Controls.Add(Me.ComboBox535)
        Me.GroupBox104.Controls.Add(Me.ComboBox536)
        Me.GroupBox104.Controls.Add(Me.ComboBox537)
        Me.GroupBox104.Controls.Add(Me.ComboBox538)
        Me.GroupBox104.Controls.Add(Me.Label739)
        Me.GroupBox104.Controls.Add(Me.Label740)
        Me.GroupBox104.Controls.Add(Me.Label741)
        Me.GroupBox104.Controls.Add(Me.Label742)
        Me.GroupBox104.Controls.Add(Me.ComboBox539)
        Me.GroupBox104.Controls.Add(Me.ComboBox540)
        Me.GroupBox104.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox104.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox104.Name = "GroupBox104"
        Me.GroupBox104.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox104.TabIndex = 622
        Me.GroupBox104.TabStop = False
        Me.GroupBox104.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label731
        '
        Me.Label731.AutoSize = True
        Me.Label731.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label731.Location = New System.Drawing.Point(14, 30)
        Me.Label731.Name = "Label731"
        Me.Label731.Size = New System.Drawing.Size(29, 12)
        Me.Label731.TabIndex = 593
        Me.Label731.Text = "分類"
        '
        'ComboBox529
        '
        Me.ComboBox529.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox529.FormattingEnabled = True
        Me.ComboBox529.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox529.Name = "ComboBox529"
        Me.ComboBox529.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox529.TabIndex = 7
        Me.ComboBox529.Tag = ""
        '
        'Label732
        '
        Me.Label732.AutoSize = True
        Me.Label732.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label732.Location = New System.Drawing.Point(282, 58)
        Me.Label732.Name = "Label732"
        Me.Label732.Size = New System.Drawing.Size(29, 12)
        Me.Label732.TabIndex = 603
        Me.Label732.Text = "名称"
        '
        'Label733
        '
        Me.Label733.AutoSize = True
        Me.Label733.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label733.Location = New System.Drawing.Point(684, 56)
        Me.Label733.Name = "Label733"
        Me.Label733.Size = New System.Drawing.Size(29, 12)
        Me.Label733.TabIndex = 615
        Me.Label733.Text = "名称"
        '
        'Label734
        '
        Me.Label734.AutoSize = True
        Me.Label734.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label734.Location = New System.Drawing.Point(416, 30)
        Me.Label734.Name = "Label734"
        Me.Label734.Size = New System.Drawing.Size(29, 12)
        Me.Label734.TabIndex = 605
        Me.Label734.Text = "分類"
        '
        'ComboBox530
        '
        Me.ComboBox530.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox530.FormattingEnabled = True
        Me.ComboBox530.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox530.Name = "ComboBox530"
        Me.ComboBox530.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox530.TabIndex = 1
        Me.ComboBox530.Tag = ""
        '
        'ComboBox531
        '
        Me.ComboBox531.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox531.FormattingEnabled = True
        Me.ComboBox531.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox531.Name = "ComboBox531"
        Me.ComboBox531.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox531.TabIndex = 6
        Me.ComboBox531.Tag = ""
        '
        'ComboBox532
        '
        Me.ComboBox532.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox532.FormattingEnabled = True
        Me.ComboBox532.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox532.Name = "ComboBox532"
        Me.ComboBox532.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox532.TabIndex = 12
        Me.ComboBox532.Tag = ""
        '
        'ComboBox533
        '
        Me.ComboBox533.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox533.FormattingEnabled = True
        Me.ComboBox533.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox533.Name = "ComboBox533"
        Me.ComboBox533.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox533.TabIndex = 8
        Me.ComboBox533.Tag = ""
        '
        'ComboBox534
        '
        Me.ComboBox534.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox534.FormattingEnabled = True
        Me.ComboBox534.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox534.Name = "ComboBox534"
        Me.ComboBox534.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox534.TabIndex = 2
        Me.ComboBox534.Tag = ""
        '
        'Label735
        '
        Me.Label735.AutoSize = True
        Me.Label735.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label735.Location = New System.Drawing.Point(282, 30)
        Me.Label735.Name = "Label735"
        Me.Label735.Size = New System.Drawing.Size(29, 12)
        Me.Label735.TabIndex = 601
        Me.Label735.Text = "分類"
        '
        'Label736
        '
        Me.Label736.AutoSize = True
        Me.Label736.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label736.Location = New System.Drawing.Point(684, 28)
        Me.Label736.Name = "Label736"
        Me.Label736.Size = New System.Drawing.Size(29, 12)
        Me.Label736.TabIndex = 613
        Me.Label736.Text = "分類"
        '
        'Label737
        '
        Me.Label737.AutoSize = True
        Me.Label737.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label737.Location = New System.Drawing.Point(416, 56)
        Me.Label737.Name = "Label737"
        Me.Label737.Size = New System.Drawing.Size(29, 12)
        Me.Label737.TabIndex = 607
        Me.Label737.Text = "名称"
        '
        'Label738
        '
        Me.Label738.AutoSize = True
        Me.Label738.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label738.Location = New System.Drawing.Point(14, 56)
        Me.Label738.Name = "Label738"
        Me.Label738.Size = New System.Drawing.Size(29, 12)
        Me.Label738.TabIndex = 595
        Me.Label738.Text = "名称"
        '
        'ComboBox535
        '
        Me.ComboBox535.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox535.FormattingEnabled = True
        Me.ComboBox535.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox535.Name = "ComboBox535"
        Me.ComboBox535.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox535.TabIndex = 5
        Me.ComboBox535.Tag = ""
        '
        'ComboBox536
        '
        Me.ComboBox536.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox536.FormattingEnabled = True
        Me.ComboBox536.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox536.Name = "ComboBox536"
        Me.ComboBox536.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox536.TabIndex = 11
        Me.ComboBox536.Tag = ""
        '
        'ComboBox537
        '
        Me.ComboBox537.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox537.FormattingEnabled = True
        Me.ComboBox537.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox537.Name = "ComboBox537"
        Me.ComboBox537.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox537.TabIndex = 9
        Me.ComboBox537.Tag = ""
        '
        'ComboBox538
        '
        Me.ComboBox538.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox538.FormattingEnabled = True
        Me.ComboBox538.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox538.Name = "ComboBox538"
        Me.ComboBox538.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox538.TabIndex = 3
        Me.ComboBox538.Tag = ""
        '
        'Label739
        '
        Me.Label739.AutoSize = True
        Me.Label739.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label739.Location = New System.Drawing.Point(148, 58)
        Me.Label739.Name = "Label739"
        Me.Label739.Size = New System.Drawing.Size(29, 12)
        Me.Label739.TabIndex = 599
        Me.Label739.Text = "名称"
        '
        'Label740
        '
        Me.Label740.AutoSize = True
        Me.Label740.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label740.Location = New System.Drawing.Point(550, 56)
        Me.Label740.Name = "Label740"
        Me.Label740.Size = New System.Drawing.Size(29, 12)
        Me.Label740.TabIndex = 611
        Me.Label740.Text = "名称"
        '
        'Label741
        '
        Me.Label741.AutoSize = True
        Me.Label741.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label741.Location = New System.Drawing.Point(550, 28)
        Me.Label741.Name = "Label741"
        Me.Label741.Size = New System.Drawing.Size(29, 12)
        Me.Label741.TabIndex = 609
        Me.Label741.Text = "分類"
    End Sub

End Class
