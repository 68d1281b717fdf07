Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'ComboBox448
        '
        Me.ComboBox448.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox448.TabIndex = 614
        Me.ComboBox448.Tag = ""
        '
        'ComboBox449
        '
        Me.ComboBox449.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox449.FormattingEnabled = True
        Me.ComboBox449.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox449.Name = "ComboBox449"
        Me.ComboBox449.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox449.TabIndex = 606
        Me.ComboBox449.Tag = ""
        '
        'ComboBox450
        '
        Me.ComboBox450.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox450.FormattingEnabled = True
        Me.ComboBox450.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox450.Name = "ComboBox450"
        Me.ComboBox450.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox450.TabIndex = 594
        Me.ComboBox450.Tag = ""
        '
        'Label651
        '
        Me.Label651.AutoSize = True
        Me.Label651.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label651.Location = New System.Drawing.Point(282, 30)
        Me.Label651.Name = "Label651"
        Me.Label651.Size = New System.Drawing.Size(29, 12)
        Me.Label651.TabIndex = 601
        Me.Label651.Text = "分類"
        '
        'Label652
        '
        Me.Label652.AutoSize = True
        Me.Label652.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label652.Location = New System.Drawing.Point(684, 28)
        Me.Label652.Name = "Label652"
        Me.Label652.Size = New System.Drawing.Size(29, 12)
        Me.Label652.TabIndex = 613
        Me.Label652.Text = "分類"
        '
        'Label653
        '
        Me.Label653.AutoSize = True
        Me.Label653.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label653.Location = New System.Drawing.Point(416, 56)
        Me.Label653.Name = "Label653"
        Me.Label653.Size = New System.Drawing.Size(29, 12)
        Me.Label653.TabIndex = 607
        Me.Label653.Text = "名称"
        '
        'Label654
        '
        Me.Label654.AutoSize = True
        Me.Label654.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label654.Location = New System.Drawing.Point(14, 56)
        Me.Label654.Name = "Label654"
        Me.Label654.Size = New System.Drawing.Size(29, 12)
        Me.Label654.TabIndex = 595
        Me.Label654.Text = "名称"
        '
        'ComboBox451
        '
        Me.ComboBox451.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox451.FormattingEnabled = True
        Me.ComboBox451.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox451.Name = "ComboBox451"
        Me.ComboBox451.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox451.TabIndex = 600
        Me.ComboBox451.Tag = ""
        '
        'ComboBox452
        '
        Me.ComboBox452.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox452.FormattingEnabled = True
        Me.ComboBox452.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox452.Name = "ComboBox452"
        Me.ComboBox452.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox452.TabIndex = 612
        Me.ComboBox452.Tag = ""
        '
        'ComboBox453
        '
        Me.ComboBox453.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox453.FormattingEnabled = True
        Me.ComboBox453.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox453.Name = "ComboBox453"
        Me.ComboBox453.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox453.TabIndex = 608
        Me.ComboBox453.Tag = ""
        '
        'ComboBox454
        '
        Me.ComboBox454.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox454.FormattingEnabled = True
        Me.ComboBox454.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox454.Name = "ComboBox454"
        Me.ComboBox454.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox454.TabIndex = 596
        Me.ComboBox454.Tag = ""
        '
        'Label655
        '
        Me.Label655.AutoSize = True
        Me.Label655.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label655.Location = New System.Drawing.Point(148, 58)
        Me.Label655.Name = "Label655"
        Me.Label655.Size = New System.Drawing.Size(29, 12)
        Me.Label655.TabIndex = 599
        Me.Label655.Text = "名称"
        '
        'Label656
        '
        Me.Label656.AutoSize = True
        Me.Label656.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label656.Location = New System.Drawing.Point(550, 56)
        Me.Label656.Name = "Label656"
        Me.Label656.Size = New System.Drawing.Size(29, 12)
        Me.Label656.TabIndex = 611
        Me.Label656.Text = "名称"
        '
        'Label657
        '
        Me.Label657.AutoSize = True
        Me.Label657.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label657.Location = New System.Drawing.Point(550, 28)
        Me.Label657.Name = "Label657"
        Me.Label657.Size = New System.Drawing.Size(29, 12)
        Me.Label657.TabIndex = 609
        Me.Label657.Text = "分類"
        '
        'Label658
        '
        Me.Label658.AutoSize = True
        Me.Label658.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label658.Location = New System.Drawing.Point(148, 30)
        Me.Label658.Name = "Label658"
        Me.Label658.Size = New System.Drawing.Size(29, 12)
        Me.Label658.TabIndex = 597
        Me.Label658.Text = "分類"
        '
        'ComboBox455
        '
        Me.ComboBox455.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox455.FormattingEnabled = True
        Me.ComboBox455.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox455.Name = "ComboBox455"
        Me.ComboBox455.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox455.TabIndex = 598
        Me.ComboBox455.Tag = ""
        '
        'ComboBox456
        '
        Me.ComboBox456.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox456.FormattingEnabled = True
        Me.ComboBox456.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox456.Name = "ComboBox456"
        Me.ComboBox456.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox456.TabIndex = 610
        Me.ComboBox456.Tag = ""
        '
        'GroupBox39
        '
        Me.GroupBox39.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox39.Controls.Add(Me.chk職員３人)
        Me.GroupBox39.Controls.Add(Me.chk清拭)
        Me.GroupBox39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox39.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox39.TabIndex = 617
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "サービス詳細の初期値"
        '
        'chk職員３人
        '
        Me.chk職員３人.AutoSize = True
        Me.chk職員３人.BackColor = System.Drawing.Color.Transparent
        Me.chk職員３人.Location = New System.Drawing.Point(131, 30)
        Me.chk職員３人.Name = "chk職員３人"
        Me.chk職員３人.Size = New System.Drawing.Size(92, 16)
        Me.chk職員３人.TabIndex = 7
        Me.chk職員３人.Tag = "訪問_62_介護職員２人,varchar,10,2.該当"
        Me.chk職員３人.Text = "介護職員２人"
        Me.chk職員３人.UseVisualStyleBackColor = False
        '
        'chk清拭
        '
        Me.chk清拭.AutoSize = True
        Me.chk清拭.BackColor = System.Drawing.Color.Transparent
        Me.chk清拭.Location = New System.Drawing.Point(24, 30)
        Me.chk清拭.Name = "chk清拭"
        Me.chk清拭.Size = New System.Drawing.Size(92, 16)
        Me.chk清拭.TabIndex = 6
        Me.chk清拭.Tag = "訪問_62_清拭又は部分浴,varchar,10,2.該当"
        Me.chk清拭.Text = "清拭、部分浴"
        Me.chk清拭.UseVisualStyleBackColor = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label46)
        Me.GroupBox22.Controls.Add(Me.ComboBox35)
        Me.GroupBox22.Controls.Add(Me.Label47)
        Me.GroupBox22.Controls.Add(Me.Label48)
        Me.GroupBox22.Controls.Add(Me.Label49)
        Me.GroupBox22.Controls.Add(Me.ComboBox36)
        Me.GroupBox22.Controls.Add(Me.ComboBox37)
        Me.GroupBox22.Controls.Add(Me.ComboBox38)
        Me.GroupBox22.Controls.Add(Me.ComboBox39)
        Me.GroupBox22.Controls.Add(Me.ComboBox40)
        Me.GroupBox22.Controls.Add(Me.Label50)
        Me.GroupBox22.Controls.Add(Me.Label51)
        Me.GroupBox22.Controls.Add(Me.Label52)
        Me.GroupBox22.Controls.Add(Me.Label53)
        Me.GroupBox22.Controls.Add(Me.ComboBox41)
        Me.GroupBox22.Controls.Add(Me.ComboBox42)
        Me.GroupBox22.Controls.Add(Me.ComboBox43)
        Me.GroupBox22.Controls.Add(Me.ComboBox44)
        Me.GroupBox22.Controls.Add(Me.Label54)
        Me.GroupBox22.Controls.Add(Me.Label55)
        Me.GroupBox22.Controls.Add(Me.Label56)
        Me.GroupBox22.Controls.Add(Me.Label57)
        Me.GroupBox22.Controls.Add(Me.ComboBox45)
        Me.GroupBox22.Controls.Add(Me.ComboBox46)
        Me.GroupBox22.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox22.TabIndex = 616
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(14, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(29, 12)
        Me.Label46.TabIndex = 593
        Me.Label46.Text = "分類"
        '
        'ComboBox35
        '
        Me.ComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox35.TabIndex = 604
        Me.ComboBox35.Tag = ""
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(282, 58)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(29, 12)
        Me.Label47.TabIndex = 603
        Me.Label47.Text = "名称"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(684, 56)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 12)
        Me.Label48.TabIndex = 615
        Me.Label48.Text = "名称"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(416, 30)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 12)
        Me.Label49.TabIndex = 605
        Me.Label49.Text = "分類"
        '
        'ComboBox36
        '
        Me.ComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox36.TabIndex = 592
        Me.ComboBox36.Tag = ""
        '
        'ComboBox37
        '
        Me.ComboBox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox37.TabIndex = 602
        Me.ComboBox37.Tag = ""
        '
        'ComboBox38
        '
        Me.ComboBox38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox38.TabIndex = 614
        Me.ComboBox38.Tag = ""
        '
        'ComboBox39
        '
        Me.ComboBox39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox39.FormattingEnabled = True
        Me.ComboBox39.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox39.TabIndex = 606
        Me.ComboBox39.Tag = ""
        '
        'ComboBox40
        '
        Me.ComboBox40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox40.TabIndex = 594
        Me.ComboBox40.Tag = ""
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(282, 30)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(29, 12)
        Me.Label50.TabIndex = 601
        Me.Label50.Text = "分類"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(684, 28)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 12)
        Me.Label51.TabIndex = 613
        Me.Label51.Text = "分類"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(416, 56)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(29, 12)
        Me.Label52.TabIndex = 607
        Me.Label52.Text = "名称"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(14, 56)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(29, 12)
        Me.Label53.TabIndex = 595
        Me.Label53.Text = "名称"
        '
        'ComboBox41
        '
        Me.ComboBox41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox41.FormattingEnabled = True
        Me.ComboBox41.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox41.Name = "ComboBox41"
        Me.ComboBox41.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox41.TabIndex = 600
        Me.ComboBox41.Tag = ""
        '
        'ComboBox42
        '
        Me.ComboBox42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox42.FormattingEnabled = True
        Me.ComboBox42.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox42.Name = "ComboBox42"
        Me.ComboBox42.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox42.TabIndex = 612
        Me.ComboBox42.Tag = ""
        '
        'ComboBox43
        '
        Me.ComboBox43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox43.FormattingEnabled = True
        Me.ComboBox43.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox43.Name = "ComboBox43"
        Me.ComboBox43.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox43.TabIndex = 608
        Me.ComboBox43.Tag = ""
        '
        'ComboBox44
        '
        Me.ComboBox44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox44.FormattingEnabled = True
        Me.ComboBox44.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox44.Name = "ComboBox44"
        Me.ComboBox44.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox44.TabIndex = 596
        Me.ComboBox44.Tag = ""
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(148, 58)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(29, 12)
        Me.Label54.TabIndex = 599
        Me.Label54.Text = "名称"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(550, 56)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(29, 12)
        Me.Label55.TabIndex = 611
        Me.Label55.Text = "名称"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(550, 28)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(29, 12)
        Me.Label56.TabIndex = 609
        Me.Label56.Text = "分類"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(148, 30)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 12)
        Me.Label57.TabIndex = 597
        Me.Label57.Text = "分類"
        '
        'ComboBox45
        '
        Me.ComboBox45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox45.FormattingEnabled = True
        Me.ComboBox45.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox45.Name = "ComboBox45"
        Me.ComboBox45.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox45.TabIndex = 598
        Me.ComboBox45.Tag = ""
        '
        'ComboBox46
        '
        Me.ComboBox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox46.TabIndex = 610
        Me.ComboBox46.Tag = ""
        '
        '訪問看護
        '
        Me.訪問看護.Controls.Add(Me.TabControl4)
        Me.訪問看護.Location = New System.Drawing.Point(4, 22)
        Me.訪問看護.Name = "訪問看護"
        Me.訪問看護.Size = New System.Drawing.Size(928, 456)
        Me.訪問看護.TabIndex = 4
        Me.訪問看護.Text = "訪問看護"
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage3)
        Me.TabControl4.Controls.Add(Me.TabPage4)
        Me.TabControl4.Controls.Add(Me.tpg医療保険)
        Me.TabControl4.Location = New System.Drawing.Point(8, 10)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(914, 405)
        Me.TabControl4.TabIndex = 593
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.GroupBox98)
        Me.TabPage3.Controls.Add(Me.GroupBox62)
        Me.TabPage3.Controls.Add(Me.GroupBox40)
        Me.TabPage3.Controls.Add(Me.GroupBox23)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(906, 379)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "介護給付"
        '
        'GroupBox98
        '
        Me.GroupBox98.Controls.Add(Me.Label659)
        Me.GroupBox98.Controls.Add(Me.ComboBox457)
        Me.GroupBox98.Controls.Add(Me.Label660)
        Me.GroupBox98.Controls.Add(Me.Label661)
        Me.GroupBox98.Controls.Add(Me.ComboBox458)
        Me.GroupBox98.Controls.Add(Me.Label662)
        Me.GroupBox98.Controls.Add(Me.ComboBox459)
        Me.GroupBox98.Controls.Add(Me.ComboBox460)
        Me.GroupBox98.Controls.Add(Me.ComboBox461)
        Me.GroupBox98.Controls.Add(Me.ComboBox462)
        Me.GroupBox98.Controls.Add(Me.Label663)
        Me.GroupBox98.Controls.Add(Me.Label664)
        Me.GroupBox98.Controls.Add(Me.Label665)
        Me.GroupBox98.Controls.Add(Me.Label666)
        Me.GroupBox98.Controls.Add(Me.ComboBox463)
        Me.GroupBox98.Controls.Add(Me.ComboBox464)
        Me.GroupBox98.Controls.Add(Me.ComboBox465)
        Me.GroupBox98.Controls.Add(Me.ComboBox466)
        Me.GroupBox98.Controls.Add(Me.Label667)
        Me.GroupBox98.Controls.Add(Me.Label668)
        Me.GroupBox98.Controls.Add(Me.Label669)
        Me.GroupBox98.Controls.Add(Me.Label670)
        Me.GroupBox98.Controls.Add(Me.ComboBox467)
        Me.GroupBox98.Controls.Add(Me.ComboBox468)
        Me.GroupBox98.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox98.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox98.Name = "GroupBox98"
        Me.GroupBox98.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox98.TabIndex = 369
        Me.GroupBox98.TabStop = False
        Me.GroupBox98.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label659
        '
        Me.Label659.AutoSize = True
        Me.Label659.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label659.Location = New System.Drawing.Point(14, 30)
        Me.Label659.Name = "Label659"
        Me.Label659.Size = New System.Drawing.Size(29, 12)
        Me.Label659.TabIndex = 593
        Me.Label659.Text = "分類"
        '
        'ComboBox457
        '
        Me.ComboBox457.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox457.FormattingEnabled = True
        Me.ComboBox457.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox457.Name = "ComboBox457"
        Me.ComboBox457.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox457.TabIndex = 604
        Me.ComboBox457.Tag = ""
        '
        'Label660
        '
        Me.Label660.AutoSize = True
        Me.Label660.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label660.Location = New System.Drawing.Point(684, 56)
        Me.Label660.Name = "Label660"
        Me.Label660.Size = New System.Drawing.Size(29, 12)
        Me.Label660.TabIndex = 615
        Me.Label660.Text = "名称"
        '
        'Label661
        '
        Me.Label661.AutoSize = True
        Me.Label661.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label661.Location = New System.Drawing.Point(282, 58)
        Me.Label661.Name = "Label661"
        Me.Label661.Size = New System.Drawing.Size(29, 12)
        Me.Label661.TabIndex = 603
        Me.Label661.Text = "名称"
        '
        'ComboBox458
        '
        Me.ComboBox458.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox458.FormattingEnabled = True
        Me.ComboBox458.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox458.Name = "ComboBox458"
        Me.ComboBox458.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox458.TabIndex = 592
        Me.ComboBox458.Tag = ""
        '
        'Label662
        '
        Me.Label662.AutoSize = True
        Me.Label662.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label662.Location = New System.Drawing.Point(416, 30)
        Me.Label662.Name = "Label662"
        Me.Label662.Size = New System.Drawing.Size(29, 12)
        Me.Label662.TabIndex = 605
        Me.Label662.Text = "分類"
        '
        'ComboBox459
        '
        Me.ComboBox459.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox459.FormattingEnabled = True
        Me.ComboBox459.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox459.Name = "ComboBox459"
        Me.ComboBox459.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox459.TabIndex = 614
        Me.ComboBox459.Tag = ""
        '
        'ComboBox460
        '
        Me.ComboBox460.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox460.FormattingEnabled = True
        Me.ComboBox460.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox460.Name = "ComboBox460"
        Me.ComboBox460.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox460.TabIndex = 602
        Me.ComboBox460.Tag = ""
        '
        'ComboBox461
        '
        Me.ComboBox461.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox461.FormattingEnabled = True
        Me.ComboBox461.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox461.Name = "ComboBox461"
        Me.ComboBox461.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox461.TabIndex = 594
        Me.ComboBox461.Tag = ""
        '
        'ComboBox462
        '
        Me.ComboBox462.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox462.FormattingEnabled = True
        Me.ComboBox462.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox462.Name = "ComboBox462"
        Me.ComboBox462.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox462.TabIndex = 606
        Me.ComboBox462.Tag = ""
        '
        'Label663
        '
        Me.Label663.AutoSize = True
        Me.Label663.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label663.Location = New System.Drawing.Point(684, 28)
        Me.Label663.Name = "Label663"
        Me.Label663.Size = New System.Drawing.Size(29, 12)
        Me.Label663.TabIndex = 613
        Me.Label663.Text = "分類"
        '
        'Label664
        '
        Me.Label664.AutoSize = True
        Me.Label664.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label664.Location = New System.Drawing.Point(282, 30)
        Me.Label664.Name = "Label664"
        Me.Label664.Size = New System.Drawing.Size(29, 12)
        Me.Label664.TabIndex = 601
        Me.Label664.Text = "分類"
        '
        'Label665
        '
        Me.Label665.AutoSize = True
        Me.Label665.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label665.Location = New System.Drawing.Point(14, 56)
        Me.Label665.Name = "Label665"
        Me.Label665.Size = New System.Drawing.Size(29, 12)
        Me.Label665.TabIndex = 595
        Me.Label665.Text = "名称"
        '
        'Label666
        '
        Me.Label666.AutoSize = True
        Me.Label666.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label666.Location = New System.Drawing.Point(416, 56)
        Me.Label666.Name = "Label666"
        Me.Label666.Size = New System.Drawing.Size(29, 12)
        Me.Label666.TabIndex = 607
        Me.Label666.Text = "名称"
        '
        'ComboBox463
        '
        Me.ComboBox463.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox463.FormattingEnabled = True
        Me.ComboBox463.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox463.Name = "ComboBox463"
        Me.ComboBox463.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox463.TabIndex = 612
        Me.ComboBox463.Tag = ""
        '
        'ComboBox464
        '
        Me.ComboBox464.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox464.FormattingEnabled = True
        Me.ComboBox464.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox464.Name = "ComboBox464"
        Me.ComboBox464.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox464.TabIndex = 600
        Me.ComboBox464.Tag = ""
        '
        'ComboBox465
        '
        Me.ComboBox465.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox465.FormattingEnabled = True
        Me.ComboBox465.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox465.Name = "ComboBox465"
        Me.ComboBox465.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox465.TabIndex = 596
        Me.ComboBox465.Tag = ""
        '
        'ComboBox466
        '
        Me.ComboBox466.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox466.FormattingEnabled = True
        Me.ComboBox466.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox466.Name = "ComboBox466"
        Me.ComboBox466.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox466.TabIndex = 608
        Me.ComboBox466.Tag = ""
        '
        'Label667
        '
        Me.Label667.AutoSize = True
        Me.Label667.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label667.Location = New System.Drawing.Point(550, 56)
        Me.Label667.Name = "Label667"
        Me.Label667.Size = New System.Drawing.Size(29, 12)
        Me.Label667.TabIndex = 611
        Me.Label667.Text = "名称"
        '
        'Label668
        '
        Me.Label668.AutoSize = True
        Me.Label668.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label668.Location = New System.Drawing.Point(148, 58)
        Me.Label668.Name = "Label668"
        Me.Label668.Size = New System.Drawing.Size(29, 12)
        Me.Label668.TabIndex = 599
        Me.Label668.Text = "名称"
        '
        'Label669
        '
        Me.Label669.AutoSize = True
        Me.Label669.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label669.Location = New System.Drawing.Point(148, 30)
        Me.Label669.Name = "Label669"
        Me.Label669.Size = New System.Drawing.Size(29, 12)
        Me.Label669.TabIndex = 597
        Me.Label669.Text = "分類"
        '
        'Label670
        '
        Me.Label670.AutoSize = True
        Me.Label670.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label670.Location = New System.Drawing.Point(550, 28)
        Me.Label670.Name = "Label670"
        Me.Label670.Size = New System.Drawing.Size(29, 12)
        Me.Label670.TabIndex = 609
        Me.Label670.Text = "分類"
        '
        'ComboBox467
        '
        Me.ComboBox467.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox467.FormattingEnabled = True
        Me.ComboBox467.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox467.Name = "ComboBox467"
        Me.ComboBox467.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox467.TabIndex = 610
        Me.ComboBox467.Tag = ""
        '
        'ComboBox468
        '
        Me.ComboBox468.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox468.FormattingEnabled = True
        Me.ComboBox468.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox468.Name = "ComboBox468"
        Me.ComboBox468.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox468.TabIndex = 598
        Me.ComboBox468.Tag = ""
        '
        'GroupBox62
        '
        Me.GroupBox62.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox62.Controls.Add(Me.Label351)
        Me.GroupBox62.Controls.Add(Me.Label352)
        Me.GroupBox62.Controls.Add(Me.RadioButton14)
        Me.GroupBox62.Controls.Add(Me.RadioButton15)
        Me.GroupBox62.Location = New System.Drawing.Point(15, 270)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(434, 71)
        Me.GroupBox62.TabIndex = 368
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "提供時間区切りの扱い"
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.Location = New System.Drawing.Point(48, 49)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(311, 12)
        Me.Label351.TabIndex = 360
        Me.Label351.Text = "サービス提供時間の指定の際、区切り時間の扱いを切替えます。"
        '
        'Label352
        '
        Me.Label352.AutoSize = True
        Me.Label352.Location = New System.Drawing.Point(191, 27)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(167, 12)
        Me.Label352.TabIndex = 359
        Me.Label352.Text = "例）　９：００ ～ １０：００ → ５９分"
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(97, 23)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton14.TabIndex = 2
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Tag = "時間区切り_13_未満_以上,varchar,16,2.以上"
        Me.RadioButton14.Text = "以上"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(26, 23)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton15.TabIndex = 1
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Tag = "時間区切り_13_未満_以上,varchar,16,1.未満"
        Me.RadioButton15.Text = "未満"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox40.Controls.Add(Me.Label1)
        Me.GroupBox40.Controls.Add(Me.cmb看護_資格者区分)
        Me.GroupBox40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox40.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox40.TabIndex = 237
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "サービス詳細の初期値"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "資格者区分"
        '
        'cmb看護_資格者区分
        '
        Me.cmb看護_資格者区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb看護_資格者区分.FormattingEnabled = True
        Me.cmb看護_資格者区分.Location = New System.Drawing.Point(95, 27)
        Me.cmb看護_資格者区分.Name = "cmb看護_資格者区分"
        Me.cmb看護_資格者区分.Size = New System.Drawing.Size(253, 20)
        Me.cmb看護_資格者区分.TabIndex = 0
        Me.cmb看護_資格者区分.Tag = "訪問_13_資格者区分,varchar,32"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label58)
        Me.GroupBox23.Controls.Add(Me.ComboBox47)
        Me.GroupBox23.Controls.Add(Me.Label59)
        Me.GroupBox23.Controls.Add(Me.Label60)
        Me.GroupBox23.Controls.Add(Me.ComboBox48)
        Me.GroupBox23.Controls.Add(Me.Label61)
        Me.GroupBox23.Controls.Add(Me.ComboBox49)
        Me.GroupBox23.Controls.Add(Me.ComboBox50)
        Me.GroupBox23.Controls.Add(Me.ComboBox51)
        Me.GroupBox23.Controls.Add(Me.ComboBox52)
        Me.GroupBox23.Controls.Add(Me.Label62)
        Me.GroupBox23.Controls.Add(Me.Label63)
        Me.GroupBox23.Controls.Add(Me.Label64)
        Me.GroupBox23.Controls.Add(Me.Label65)
        Me.GroupBox23.Controls.Add(Me.ComboBox53)
        Me.GroupBox23.Controls.Add(Me.ComboBox54)
        Me.GroupBox23.Controls.Add(Me.ComboBox55)
        Me.GroupBox23.Controls.Add(Me.ComboBox56)
        Me.GroupBox23.Controls.Add(Me.Label66)
        Me.GroupBox23.Controls.Add(Me.Label67)
        Me.GroupBox23.Controls.Add(Me.Label68)
        Me.GroupBox23.Controls.Add(Me.Label69)
        Me.GroupBox23.Controls.Add(Me.ComboBox57)
        Me.GroupBox23.Controls.Add(Me.ComboBox58)
        Me.GroupBox23.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox23.TabIndex = 235
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(14, 30)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 12)
        Me.Label58.TabIndex = 593
        Me.Label58.Text = "分類"
        '
        'ComboBox47
        '
        Me.ComboBox47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox47.FormattingEnabled = True
        Me.ComboBox47.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox47.Name = "ComboBox47"
        Me.ComboBox47.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox47.TabIndex = 604
        Me.ComboBox47.Tag = ""
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(684, 56)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(29, 12)
        Me.Label59.TabIndex = 615
        Me.Label59.Text = "名称"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(282, 58)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(29, 12)
        Me.Label60.TabIndex = 603
        Me.Label60.Text = "名称"
        '
        'ComboBox48
        '
        Me.ComboBox48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox48.FormattingEnabled = True
        Me.ComboBox48.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox48.Name = "ComboBox48"
        Me.ComboBox48.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox48.TabIndex = 592
        Me.ComboBox48.Tag = ""
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(416, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(29, 12)
        Me.Label61.TabIndex = 605
        Me.Label61.Text = "分類"
        '
        'ComboBox49
        '
        Me.ComboBox49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox49.FormattingEnabled = True
        Me.ComboBox49.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox49.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox49.TabIndex = 614
        Me.ComboBox49.Tag = ""
        '
        'ComboBox50
        '
        Me.ComboBox50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox50.FormattingEnabled = True
        Me.ComboBox50.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox50.TabIndex = 602
        Me.ComboBox50.Tag = ""
        '
        'ComboBox51
        '
        Me.ComboBox51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox51.FormattingEnabled = True
        Me.ComboBox51.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox51.Name = "ComboBox51"
        Me.ComboBox51.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox51.TabIndex = 594
        Me.ComboBox51.Tag = ""
        '
        'ComboBox52
        '
        Me.ComboBox52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox52.FormattingEnabled = True
        Me.ComboBox52.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox52.Name = "ComboBox52"
        Me.ComboBox52.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox52.TabIndex = 606
        Me.ComboBox52.Tag = ""
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(684, 28)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(29, 12)
        Me.Label62.TabIndex = 613
        Me.Label62.Text = "分類"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(282, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(29, 12)
        Me.Label63.TabIndex = 601
        Me.Label63.Text = "分類"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(14, 56)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(29, 12)
        Me.Label64.TabIndex = 595
        Me.Label64.Text = "名称"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(416, 56)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 12)
        Me.Label65.TabIndex = 607
        Me.Label65.Text = "名称"
        '
        'ComboBox53
        '
        Me.ComboBox53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox53.FormattingEnabled = True
        Me.ComboBox53.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox53.Name = "ComboBox53"
        Me.ComboBox53.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox53.TabIndex = 612
        Me.ComboBox53.Tag = ""
        '
        'ComboBox54
        '
        Me.ComboBox54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox54.FormattingEnabled = True
        Me.ComboBox54.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox54.Name = "ComboBox54"
        Me.ComboBox54.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox54.TabIndex = 600
        Me.ComboBox54.Tag = ""
        '
        'ComboBox55
        '
        Me.ComboBox55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox55.FormattingEnabled = True
        Me.ComboBox55.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox55.Name = "ComboBox55"
        Me.ComboBox55.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox55.TabIndex = 596
        Me.ComboBox55.Tag = ""
        '
        'ComboBox56
        '
        Me.ComboBox56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox56.FormattingEnabled = True
        Me.ComboBox56.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox56.Name = "ComboBox56"
        Me.ComboBox56.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox56.TabIndex = 608
        Me.ComboBox56.Tag = ""
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(550, 56)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(29, 12)
        Me.Label66.TabIndex = 611
        Me.Label66.Text = "名称"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(148, 58)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(29, 12)
        Me.Label67.TabIndex = 599
        Me.Label67.Text = "名称"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(148, 30)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(29, 12)
        Me.Label68.TabIndex = 597
        Me.Label68.Text = "分類"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(550, 28)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(29, 12)
        Me.Label69.TabIndex = 609
        Me.Label69.Text = "分類"
        '
        'ComboBox57
        '
        Me.ComboBox57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox57.FormattingEnabled = True
        Me.ComboBox57.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox57.Name = "ComboBox57"
        Me.ComboBox57.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox57.TabIndex = 610
        Me.ComboBox57.Tag = ""
        '
        'ComboBox58
        '
        Me.ComboBox58.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox58.FormattingEnabled = True
        Me.ComboBox58.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox58.Name = "ComboBox58"
        Me.ComboBox58.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox58.TabIndex = 598
        Me.ComboBox58.Tag = ""
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.GroupBox99)
        Me.TabPage4.Controls.Add(Me.GroupBox41)
        Me.TabPage4.Controls.Add(Me.GroupBox24)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(906, 379)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "予防給付"
        '
        'GroupBox99
        '
        Me.GroupBox99.Controls.Add(Me.Label671)
        Me.GroupBox99.Controls.Add(Me.ComboBox469)
        Me.GroupBox99.Controls.Add(Me.Label672)
        Me.GroupBox99.Controls.Add(Me.Label673)
        Me.GroupBox99.Controls.Add(Me.Label674)
        Me.GroupBox99.Controls.Add(Me.ComboBox470)
        Me.GroupBox99.Controls.Add(Me.ComboBox471)
        Me.GroupBox99.Controls.Add(Me.ComboBox472)
        Me.GroupBox99.Controls.Add(Me.ComboBox473)
        Me.GroupBox99.Controls.Add(Me.ComboBox474)
        Me.GroupBox99.Controls.Add(Me.Label675)
        Me.GroupBox99.Controls.Add(Me.Label676)
        Me.GroupBox99.Controls.Add(Me.Label677)
        Me.GroupBox99.Controls.Add(Me.Label678)
        Me.GroupBox99.Controls.Add(Me.ComboBox475)
        Me.GroupBox99.Controls.Add(Me.ComboBox476)
        Me.GroupBox99.Controls.Add(Me.ComboBox477)
        Me.GroupBox99.Controls.Add(Me.ComboBox478)
        Me.GroupBox99.Controls.Add(Me.Label679)
        Me.GroupBox99.Controls.Add(Me.Label680)
        Me.GroupBox99.Controls.Add(Me.Label681)
        Me.GroupBox99.Controls.Add(Me.Label682)
        Me.GroupBox99.Controls.Add(Me.ComboBox479)
        Me.GroupBox99.Controls.Add(Me.ComboBox480)
    End Sub

End Class
