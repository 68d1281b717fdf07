Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart15()
        Me.ComboBox562.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox562.Name = "ComboBox562"
        Me.ComboBox562.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox562.TabIndex = 3
        Me.ComboBox562.Tag = ""
        '
        'Label763
        '
        Me.Label763.AutoSize = True
        Me.Label763.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label763.Location = New System.Drawing.Point(148, 58)
        Me.Label763.Name = "Label763"
        Me.Label763.Size = New System.Drawing.Size(29, 12)
        Me.Label763.TabIndex = 599
        Me.Label763.Text = "名称"
        '
        'Label764
        '
        Me.Label764.AutoSize = True
        Me.Label764.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label764.Location = New System.Drawing.Point(550, 56)
        Me.Label764.Name = "Label764"
        Me.Label764.Size = New System.Drawing.Size(29, 12)
        Me.Label764.TabIndex = 611
        Me.Label764.Text = "名称"
        '
        'Label765
        '
        Me.Label765.AutoSize = True
        Me.Label765.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label765.Location = New System.Drawing.Point(550, 28)
        Me.Label765.Name = "Label765"
        Me.Label765.Size = New System.Drawing.Size(29, 12)
        Me.Label765.TabIndex = 609
        Me.Label765.Text = "分類"
        '
        'Label766
        '
        Me.Label766.AutoSize = True
        Me.Label766.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label766.Location = New System.Drawing.Point(148, 30)
        Me.Label766.Name = "Label766"
        Me.Label766.Size = New System.Drawing.Size(29, 12)
        Me.Label766.TabIndex = 597
        Me.Label766.Text = "分類"
        '
        'ComboBox563
        '
        Me.ComboBox563.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox563.FormattingEnabled = True
        Me.ComboBox563.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox563.Name = "ComboBox563"
        Me.ComboBox563.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox563.TabIndex = 4
        Me.ComboBox563.Tag = ""
        '
        'ComboBox564
        '
        Me.ComboBox564.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox564.FormattingEnabled = True
        Me.ComboBox564.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox564.Name = "ComboBox564"
        Me.ComboBox564.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox564.TabIndex = 10
        Me.ComboBox564.Tag = ""
        '
        'GroupBox84
        '
        Me.GroupBox84.Controls.Add(Me.Label524)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_分類4)
        Me.GroupBox84.Controls.Add(Me.Label525)
        Me.GroupBox84.Controls.Add(Me.Label526)
        Me.GroupBox84.Controls.Add(Me.Label527)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_分類1)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_名称3)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_名称6)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_名称4)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_名称1)
        Me.GroupBox84.Controls.Add(Me.Label528)
        Me.GroupBox84.Controls.Add(Me.Label529)
        Me.GroupBox84.Controls.Add(Me.Label530)
        Me.GroupBox84.Controls.Add(Me.Label531)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_分類3)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_分類6)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_分類5)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_分類2)
        Me.GroupBox84.Controls.Add(Me.Label532)
        Me.GroupBox84.Controls.Add(Me.Label533)
        Me.GroupBox84.Controls.Add(Me.Label534)
        Me.GroupBox84.Controls.Add(Me.Label535)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_名称2)
        Me.GroupBox84.Controls.Add(Me.cmb付帯_A8_名称5)
        Me.GroupBox84.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox84.Name = "GroupBox84"
        Me.GroupBox84.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox84.TabIndex = 621
        Me.GroupBox84.TabStop = False
        Me.GroupBox84.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label524
        '
        Me.Label524.AutoSize = True
        Me.Label524.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label524.Location = New System.Drawing.Point(14, 30)
        Me.Label524.Name = "Label524"
        Me.Label524.Size = New System.Drawing.Size(29, 12)
        Me.Label524.TabIndex = 593
        Me.Label524.Text = "分類"
        '
        'cmb付帯_A8_分類4
        '
        Me.cmb付帯_A8_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_分類4.FormattingEnabled = True
        Me.cmb付帯_A8_分類4.Location = New System.Drawing.Point(445, 25)
        Me.cmb付帯_A8_分類4.Name = "cmb付帯_A8_分類4"
        Me.cmb付帯_A8_分類4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_分類4.TabIndex = 7
        Me.cmb付帯_A8_分類4.Tag = ""
        '
        'Label525
        '
        Me.Label525.AutoSize = True
        Me.Label525.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label525.Location = New System.Drawing.Point(282, 58)
        Me.Label525.Name = "Label525"
        Me.Label525.Size = New System.Drawing.Size(29, 12)
        Me.Label525.TabIndex = 603
        Me.Label525.Text = "名称"
        '
        'Label526
        '
        Me.Label526.AutoSize = True
        Me.Label526.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label526.Location = New System.Drawing.Point(684, 56)
        Me.Label526.Name = "Label526"
        Me.Label526.Size = New System.Drawing.Size(29, 12)
        Me.Label526.TabIndex = 615
        Me.Label526.Text = "名称"
        '
        'Label527
        '
        Me.Label527.AutoSize = True
        Me.Label527.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label527.Location = New System.Drawing.Point(416, 30)
        Me.Label527.Name = "Label527"
        Me.Label527.Size = New System.Drawing.Size(29, 12)
        Me.Label527.TabIndex = 605
        Me.Label527.Text = "分類"
        '
        'cmb付帯_A8_分類1
        '
        Me.cmb付帯_A8_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_分類1.FormattingEnabled = True
        Me.cmb付帯_A8_分類1.Location = New System.Drawing.Point(43, 25)
        Me.cmb付帯_A8_分類1.Name = "cmb付帯_A8_分類1"
        Me.cmb付帯_A8_分類1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_分類1.TabIndex = 1
        Me.cmb付帯_A8_分類1.Tag = ""
        '
        'cmb付帯_A8_名称3
        '
        Me.cmb付帯_A8_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_名称3.FormattingEnabled = True
        Me.cmb付帯_A8_名称3.Location = New System.Drawing.Point(311, 53)
        Me.cmb付帯_A8_名称3.Name = "cmb付帯_A8_名称3"
        Me.cmb付帯_A8_名称3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_名称3.TabIndex = 6
        Me.cmb付帯_A8_名称3.Tag = ""
        '
        'cmb付帯_A8_名称6
        '
        Me.cmb付帯_A8_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_名称6.FormattingEnabled = True
        Me.cmb付帯_A8_名称6.Location = New System.Drawing.Point(713, 51)
        Me.cmb付帯_A8_名称6.Name = "cmb付帯_A8_名称6"
        Me.cmb付帯_A8_名称6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_名称6.TabIndex = 12
        Me.cmb付帯_A8_名称6.Tag = ""
        '
        'cmb付帯_A8_名称4
        '
        Me.cmb付帯_A8_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_名称4.FormattingEnabled = True
        Me.cmb付帯_A8_名称4.Location = New System.Drawing.Point(445, 51)
        Me.cmb付帯_A8_名称4.Name = "cmb付帯_A8_名称4"
        Me.cmb付帯_A8_名称4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_名称4.TabIndex = 8
        Me.cmb付帯_A8_名称4.Tag = ""
        '
        'cmb付帯_A8_名称1
        '
        Me.cmb付帯_A8_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_名称1.FormattingEnabled = True
        Me.cmb付帯_A8_名称1.Location = New System.Drawing.Point(43, 51)
        Me.cmb付帯_A8_名称1.Name = "cmb付帯_A8_名称1"
        Me.cmb付帯_A8_名称1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_名称1.TabIndex = 2
        Me.cmb付帯_A8_名称1.Tag = ""
        '
        'Label528
        '
        Me.Label528.AutoSize = True
        Me.Label528.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label528.Location = New System.Drawing.Point(282, 30)
        Me.Label528.Name = "Label528"
        Me.Label528.Size = New System.Drawing.Size(29, 12)
        Me.Label528.TabIndex = 601
        Me.Label528.Text = "分類"
        '
        'Label529
        '
        Me.Label529.AutoSize = True
        Me.Label529.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label529.Location = New System.Drawing.Point(684, 28)
        Me.Label529.Name = "Label529"
        Me.Label529.Size = New System.Drawing.Size(29, 12)
        Me.Label529.TabIndex = 613
        Me.Label529.Text = "分類"
        '
        'Label530
        '
        Me.Label530.AutoSize = True
        Me.Label530.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label530.Location = New System.Drawing.Point(416, 56)
        Me.Label530.Name = "Label530"
        Me.Label530.Size = New System.Drawing.Size(29, 12)
        Me.Label530.TabIndex = 607
        Me.Label530.Text = "名称"
        '
        'Label531
        '
        Me.Label531.AutoSize = True
        Me.Label531.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label531.Location = New System.Drawing.Point(14, 56)
        Me.Label531.Name = "Label531"
        Me.Label531.Size = New System.Drawing.Size(29, 12)
        Me.Label531.TabIndex = 595
        Me.Label531.Text = "名称"
        '
        'cmb付帯_A8_分類3
        '
        Me.cmb付帯_A8_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_分類3.FormattingEnabled = True
        Me.cmb付帯_A8_分類3.Location = New System.Drawing.Point(311, 25)
        Me.cmb付帯_A8_分類3.Name = "cmb付帯_A8_分類3"
        Me.cmb付帯_A8_分類3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_分類3.TabIndex = 5
        Me.cmb付帯_A8_分類3.Tag = ""
        '
        'cmb付帯_A8_分類6
        '
        Me.cmb付帯_A8_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_分類6.FormattingEnabled = True
        Me.cmb付帯_A8_分類6.Location = New System.Drawing.Point(713, 23)
        Me.cmb付帯_A8_分類6.Name = "cmb付帯_A8_分類6"
        Me.cmb付帯_A8_分類6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_分類6.TabIndex = 11
        Me.cmb付帯_A8_分類6.Tag = ""
        '
        'cmb付帯_A8_分類5
        '
        Me.cmb付帯_A8_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_分類5.FormattingEnabled = True
        Me.cmb付帯_A8_分類5.Location = New System.Drawing.Point(579, 23)
        Me.cmb付帯_A8_分類5.Name = "cmb付帯_A8_分類5"
        Me.cmb付帯_A8_分類5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_分類5.TabIndex = 9
        Me.cmb付帯_A8_分類5.Tag = ""
        '
        'cmb付帯_A8_分類2
        '
        Me.cmb付帯_A8_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_分類2.FormattingEnabled = True
        Me.cmb付帯_A8_分類2.Location = New System.Drawing.Point(177, 25)
        Me.cmb付帯_A8_分類2.Name = "cmb付帯_A8_分類2"
        Me.cmb付帯_A8_分類2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_分類2.TabIndex = 3
        Me.cmb付帯_A8_分類2.Tag = ""
        '
        'Label532
        '
        Me.Label532.AutoSize = True
        Me.Label532.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label532.Location = New System.Drawing.Point(148, 58)
        Me.Label532.Name = "Label532"
        Me.Label532.Size = New System.Drawing.Size(29, 12)
        Me.Label532.TabIndex = 599
        Me.Label532.Text = "名称"
        '
        'Label533
        '
        Me.Label533.AutoSize = True
        Me.Label533.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label533.Location = New System.Drawing.Point(550, 56)
        Me.Label533.Name = "Label533"
        Me.Label533.Size = New System.Drawing.Size(29, 12)
        Me.Label533.TabIndex = 611
        Me.Label533.Text = "名称"
        '
        'Label534
        '
        Me.Label534.AutoSize = True
        Me.Label534.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label534.Location = New System.Drawing.Point(550, 28)
        Me.Label534.Name = "Label534"
        Me.Label534.Size = New System.Drawing.Size(29, 12)
        Me.Label534.TabIndex = 609
        Me.Label534.Text = "分類"
        '
        'Label535
        '
        Me.Label535.AutoSize = True
        Me.Label535.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label535.Location = New System.Drawing.Point(148, 30)
        Me.Label535.Name = "Label535"
        Me.Label535.Size = New System.Drawing.Size(29, 12)
        Me.Label535.TabIndex = 597
        Me.Label535.Text = "分類"
        '
        'cmb付帯_A8_名称2
        '
        Me.cmb付帯_A8_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_名称2.FormattingEnabled = True
        Me.cmb付帯_A8_名称2.Location = New System.Drawing.Point(177, 53)
        Me.cmb付帯_A8_名称2.Name = "cmb付帯_A8_名称2"
        Me.cmb付帯_A8_名称2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_名称2.TabIndex = 4
        Me.cmb付帯_A8_名称2.Tag = ""
        '
        'cmb付帯_A8_名称5
        '
        Me.cmb付帯_A8_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A8_名称5.FormattingEnabled = True
        Me.cmb付帯_A8_名称5.Location = New System.Drawing.Point(579, 51)
        Me.cmb付帯_A8_名称5.Name = "cmb付帯_A8_名称5"
        Me.cmb付帯_A8_名称5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A8_名称5.TabIndex = 10
        Me.cmb付帯_A8_名称5.Tag = ""
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.TreeView1)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(906, 379)
        Me.TabPage21.TabIndex = 2
        Me.TabPage21.Text = "通所日付別設定"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(24, 25)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(418, 335)
        Me.TreeView1.TabIndex = 1
        '
        '地域密着型通所介護
        '
        Me.地域密着型通所介護.BackColor = System.Drawing.SystemColors.Control
        Me.地域密着型通所介護.Controls.Add(Me.TabControl13)
        Me.地域密着型通所介護.Location = New System.Drawing.Point(4, 22)
        Me.地域密着型通所介護.Name = "地域密着型通所介護"
        Me.地域密着型通所介護.Padding = New System.Windows.Forms.Padding(3)
        Me.地域密着型通所介護.Size = New System.Drawing.Size(928, 456)
        Me.地域密着型通所介護.TabIndex = 14
        Me.地域密着型通所介護.Text = "地域密着型通所介護"
        '
        'TabControl13
        '
        Me.TabControl13.Controls.Add(Me.TabPage25)
        Me.TabControl13.Location = New System.Drawing.Point(8, 11)
        Me.TabControl13.Name = "TabControl13"
        Me.TabControl13.SelectedIndex = 0
        Me.TabControl13.Size = New System.Drawing.Size(914, 405)
        Me.TabControl13.TabIndex = 595
        '
        'TabPage25
        '
        Me.TabPage25.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage25.Controls.Add(Me.GroupBox107)
        Me.TabPage25.Controls.Add(Me.GroupBox74)
        Me.TabPage25.Controls.Add(Me.GroupBox75)
        Me.TabPage25.Controls.Add(Me.GroupBox76)
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(906, 379)
        Me.TabPage25.TabIndex = 0
        Me.TabPage25.Text = "介護給付"
        '
        'GroupBox107
        '
        Me.GroupBox107.Controls.Add(Me.Label767)
        Me.GroupBox107.Controls.Add(Me.ComboBox565)
        Me.GroupBox107.Controls.Add(Me.Label768)
        Me.GroupBox107.Controls.Add(Me.Label769)
        Me.GroupBox107.Controls.Add(Me.ComboBox566)
        Me.GroupBox107.Controls.Add(Me.Label770)
        Me.GroupBox107.Controls.Add(Me.ComboBox567)
        Me.GroupBox107.Controls.Add(Me.ComboBox568)
        Me.GroupBox107.Controls.Add(Me.ComboBox569)
        Me.GroupBox107.Controls.Add(Me.ComboBox570)
        Me.GroupBox107.Controls.Add(Me.Label771)
        Me.GroupBox107.Controls.Add(Me.Label772)
        Me.GroupBox107.Controls.Add(Me.Label773)
        Me.GroupBox107.Controls.Add(Me.Label774)
        Me.GroupBox107.Controls.Add(Me.ComboBox571)
        Me.GroupBox107.Controls.Add(Me.ComboBox572)
        Me.GroupBox107.Controls.Add(Me.ComboBox573)
        Me.GroupBox107.Controls.Add(Me.ComboBox574)
        Me.GroupBox107.Controls.Add(Me.Label775)
        Me.GroupBox107.Controls.Add(Me.Label776)
        Me.GroupBox107.Controls.Add(Me.Label777)
        Me.GroupBox107.Controls.Add(Me.Label778)
        Me.GroupBox107.Controls.Add(Me.ComboBox575)
        Me.GroupBox107.Controls.Add(Me.ComboBox576)
        Me.GroupBox107.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox107.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox107.Name = "GroupBox107"
        Me.GroupBox107.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox107.TabIndex = 369
        Me.GroupBox107.TabStop = False
        Me.GroupBox107.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label767
        '
        Me.Label767.AutoSize = True
        Me.Label767.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label767.Location = New System.Drawing.Point(14, 30)
        Me.Label767.Name = "Label767"
        Me.Label767.Size = New System.Drawing.Size(29, 12)
        Me.Label767.TabIndex = 593
        Me.Label767.Text = "分類"
        '
        'ComboBox565
        '
        Me.ComboBox565.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox565.FormattingEnabled = True
        Me.ComboBox565.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox565.Name = "ComboBox565"
        Me.ComboBox565.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox565.TabIndex = 604
        Me.ComboBox565.Tag = ""
        '
        'Label768
        '
        Me.Label768.AutoSize = True
        Me.Label768.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label768.Location = New System.Drawing.Point(684, 56)
        Me.Label768.Name = "Label768"
        Me.Label768.Size = New System.Drawing.Size(29, 12)
        Me.Label768.TabIndex = 615
        Me.Label768.Text = "名称"
        '
        'Label769
        '
        Me.Label769.AutoSize = True
        Me.Label769.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label769.Location = New System.Drawing.Point(282, 58)
        Me.Label769.Name = "Label769"
        Me.Label769.Size = New System.Drawing.Size(29, 12)
        Me.Label769.TabIndex = 603
        Me.Label769.Text = "名称"
        '
        'ComboBox566
        '
        Me.ComboBox566.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox566.FormattingEnabled = True
        Me.ComboBox566.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox566.Name = "ComboBox566"
        Me.ComboBox566.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox566.TabIndex = 592
        Me.ComboBox566.Tag = ""
        '
        'Label770
        '
        Me.Label770.AutoSize = True
        Me.Label770.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label770.Location = New System.Drawing.Point(416, 30)
        Me.Label770.Name = "Label770"
        Me.Label770.Size = New System.Drawing.Size(29, 12)
        Me.Label770.TabIndex = 605
        Me.Label770.Text = "分類"
        '
        'ComboBox567
        '
        Me.ComboBox567.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox567.FormattingEnabled = True
        Me.ComboBox567.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox567.Name = "ComboBox567"
        Me.ComboBox567.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox567.TabIndex = 614
        Me.ComboBox567.Tag = ""
        '
        'ComboBox568
        '
        Me.ComboBox568.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox568.FormattingEnabled = True
        Me.ComboBox568.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox568.Name = "ComboBox568"
        Me.ComboBox568.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox568.TabIndex = 602
        Me.ComboBox568.Tag = ""
        '
        'ComboBox569
        '
        Me.ComboBox569.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox569.FormattingEnabled = True
        Me.ComboBox569.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox569.Name = "ComboBox569"
        Me.ComboBox569.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox569.TabIndex = 594
        Me.ComboBox569.Tag = ""
        '
        'ComboBox570
        '
        Me.ComboBox570.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox570.FormattingEnabled = True
        Me.ComboBox570.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox570.Name = "ComboBox570"
        Me.ComboBox570.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox570.TabIndex = 606
        Me.ComboBox570.Tag = ""
        '
        'Label771
        '
        Me.Label771.AutoSize = True
        Me.Label771.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label771.Location = New System.Drawing.Point(684, 28)
        Me.Label771.Name = "Label771"
        Me.Label771.Size = New System.Drawing.Size(29, 12)
        Me.Label771.TabIndex = 613
        Me.Label771.Text = "分類"
        '
        'Label772
        '
        Me.Label772.AutoSize = True
        Me.Label772.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label772.Location = New System.Drawing.Point(282, 30)
        Me.Label772.Name = "Label772"
        Me.Label772.Size = New System.Drawing.Size(29, 12)
        Me.Label772.TabIndex = 601
        Me.Label772.Text = "分類"
        '
        'Label773
        '
        Me.Label773.AutoSize = True
        Me.Label773.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label773.Location = New System.Drawing.Point(14, 56)
        Me.Label773.Name = "Label773"
        Me.Label773.Size = New System.Drawing.Size(29, 12)
        Me.Label773.TabIndex = 595
        Me.Label773.Text = "名称"
        '
        'Label774
        '
        Me.Label774.AutoSize = True
        Me.Label774.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label774.Location = New System.Drawing.Point(416, 56)
        Me.Label774.Name = "Label774"
        Me.Label774.Size = New System.Drawing.Size(29, 12)
        Me.Label774.TabIndex = 607
        Me.Label774.Text = "名称"
        '
        'ComboBox571
        '
        Me.ComboBox571.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox571.FormattingEnabled = True
        Me.ComboBox571.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox571.Name = "ComboBox571"
        Me.ComboBox571.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox571.TabIndex = 612
        Me.ComboBox571.Tag = ""
        '
        'ComboBox572
        '
        Me.ComboBox572.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox572.FormattingEnabled = True
        Me.ComboBox572.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox572.Name = "ComboBox572"
        Me.ComboBox572.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox572.TabIndex = 600
        Me.ComboBox572.Tag = ""
        '
        'ComboBox573
        '
        Me.ComboBox573.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox573.FormattingEnabled = True
        Me.ComboBox573.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox573.Name = "ComboBox573"
        Me.ComboBox573.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox573.TabIndex = 596
        Me.ComboBox573.Tag = ""
        '
        'ComboBox574
        '
        Me.ComboBox574.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox574.FormattingEnabled = True
        Me.ComboBox574.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox574.Name = "ComboBox574"
        Me.ComboBox574.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox574.TabIndex = 608
        Me.ComboBox574.Tag = ""
        '
        'Label775
        '
        Me.Label775.AutoSize = True
        Me.Label775.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label775.Location = New System.Drawing.Point(550, 56)
        Me.Label775.Name = "Label775"
        Me.Label775.Size = New System.Drawing.Size(29, 12)
        Me.Label775.TabIndex = 611
        Me.Label775.Text = "名称"
        '
        'Label776
        '
        Me.Label776.AutoSize = True
        Me.Label776.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label776.Location = New System.Drawing.Point(148, 58)
        Me.Label776.Name = "Label776"
        Me.Label776.Size = New System.Drawing.Size(29, 12)
        Me.Label776.TabIndex = 599
        Me.Label776.Text = "名称"
        '
        'Label777
        '
        Me.Label777.AutoSize = True
        Me.Label777.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label777.Location = New System.Drawing.Point(148, 30)
        Me.Label777.Name = "Label777"
        Me.Label777.Size = New System.Drawing.Size(29, 12)
        Me.Label777.TabIndex = 597
        Me.Label777.Text = "分類"
        '
        'Label778
        '
        Me.Label778.AutoSize = True
        Me.Label778.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label778.Location = New System.Drawing.Point(550, 28)
        Me.Label778.Name = "Label778"
        Me.Label778.Size = New System.Drawing.Size(29, 12)
        Me.Label778.TabIndex = 609
        Me.Label778.Text = "分類"
        '
        'ComboBox575
        '
        Me.ComboBox575.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox575.FormattingEnabled = True
        Me.ComboBox575.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox575.Name = "ComboBox575"
        Me.ComboBox575.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox575.TabIndex = 610
        Me.ComboBox575.Tag = ""
        '
        'ComboBox576
        '
        Me.ComboBox576.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox576.FormattingEnabled = True
        Me.ComboBox576.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox576.Name = "ComboBox576"
        Me.ComboBox576.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox576.TabIndex = 598
        Me.ComboBox576.Tag = ""
        '
        'GroupBox74
        '
        Me.GroupBox74.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox74.Controls.Add(Me.Label447)
        Me.GroupBox74.Controls.Add(Me.Label448)
        Me.GroupBox74.Controls.Add(Me.RadioButton22)
        Me.GroupBox74.Controls.Add(Me.RadioButton23)
        Me.GroupBox74.Location = New System.Drawing.Point(15, 270)
        Me.GroupBox74.Name = "GroupBox74"
        Me.GroupBox74.Size = New System.Drawing.Size(434, 71)
        Me.GroupBox74.TabIndex = 368
        Me.GroupBox74.TabStop = False
        Me.GroupBox74.Text = "提供時間区切りの扱い"
        '
        'Label447
        '
        Me.Label447.AutoSize = True
        Me.Label447.Location = New System.Drawing.Point(48, 49)
        Me.Label447.Name = "Label447"
        Me.Label447.Size = New System.Drawing.Size(311, 12)
        Me.Label447.TabIndex = 360
        Me.Label447.Text = "サービス提供時間の指定の際、区切り時間の扱いを切替えます。"
        '
        'Label448
        '
        Me.Label448.AutoSize = True
        Me.Label448.Location = New System.Drawing.Point(191, 27)
        Me.Label448.Name = "Label448"
        Me.Label448.Size = New System.Drawing.Size(167, 12)
        Me.Label448.TabIndex = 359
        Me.Label448.Text = "例）　９：００ ～ １０：００ → ５９分"
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(97, 23)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton22.TabIndex = 2
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Tag = "時間区切り_78_未満_以上,varchar,16,2.以上"
        Me.RadioButton22.Text = "以上"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(26, 23)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton23.TabIndex = 1
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Tag = "時間区切り_78_未満_以上,varchar,16,1.未満"
        Me.RadioButton23.Text = "未満"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'GroupBox75
        '
        Me.GroupBox75.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox75.Controls.Add(Me.Panel2)
        Me.GroupBox75.Controls.Add(Me.CheckBox44)
        Me.GroupBox75.Controls.Add(Me.CheckBox45)
        Me.GroupBox75.Controls.Add(Me.CheckBox46)
        Me.GroupBox75.Controls.Add(Me.Label450)
        Me.GroupBox75.Controls.Add(Me.CheckBox47)
        Me.GroupBox75.Controls.Add(Me.Label451)
        Me.GroupBox75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox75.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox75.Name = "GroupBox75"
        Me.GroupBox75.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox75.TabIndex = 237
        Me.GroupBox75.TabStop = False
        Me.GroupBox75.Text = "サービス詳細の初期値"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.radio78個別機能訓練加算_Ⅲ)
        Me.Panel2.Controls.Add(Me.Label449)
        Me.Panel2.Controls.Add(Me.radio78個別機能訓練加算_Ⅱ)
        Me.Panel2.Controls.Add(Me.radio78個別機能訓練加算_Ⅰ)
        Me.Panel2.Controls.Add(Me.radio78個別機能訓練加算_なし)
        Me.Panel2.Location = New System.Drawing.Point(24, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(360, 20)
        Me.Panel2.TabIndex = 631
        '
        'radio78個別機能訓練加算_Ⅲ
        '
        Me.radio78個別機能訓練加算_Ⅲ.AutoSize = True
        Me.radio78個別機能訓練加算_Ⅲ.Location = New System.Drawing.Point(277, 3)
        Me.radio78個別機能訓練加算_Ⅲ.Name = "radio78個別機能訓練加算_Ⅲ"
        Me.radio78個別機能訓練加算_Ⅲ.Size = New System.Drawing.Size(79, 16)
        Me.radio78個別機能訓練加算_Ⅲ.TabIndex = 391
        Me.radio78個別機能訓練加算_Ⅲ.TabStop = True
        Me.radio78個別機能訓練加算_Ⅲ.Tag = "通所_78_機能訓練,varchar,10,5.ⅠとⅡ"
        Me.radio78個別機能訓練加算_Ⅲ.Text = "加算ⅠとⅡ"
        Me.radio78個別機能訓練加算_Ⅲ.UseVisualStyleBackColor = True
        '
        'Label449
        '
        Me.Label449.AutoSize = True
        Me.Label449.Location = New System.Drawing.Point(2, 5)
        Me.Label449.Name = "Label449"
        Me.Label449.Size = New System.Drawing.Size(101, 12)
        Me.Label449.TabIndex = 390
        Me.Label449.Text = "個別機能訓練加算"
        '
        'radio78個別機能訓練加算_Ⅱ
        '
        Me.radio78個別機能訓練加算_Ⅱ.AutoSize = True
        Me.radio78個別機能訓練加算_Ⅱ.Location = New System.Drawing.Point(212, 3)
        Me.radio78個別機能訓練加算_Ⅱ.Name = "radio78個別機能訓練加算_Ⅱ"
        Me.radio78個別機能訓練加算_Ⅱ.Size = New System.Drawing.Size(59, 16)
        Me.radio78個別機能訓練加算_Ⅱ.TabIndex = 2
        Me.radio78個別機能訓練加算_Ⅱ.TabStop = True
        Me.radio78個別機能訓練加算_Ⅱ.Tag = "通所_78_機能訓練,varchar,10,4.Ⅱ"
        Me.radio78個別機能訓練加算_Ⅱ.Text = "加算Ⅱ"
        Me.radio78個別機能訓練加算_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio78個別機能訓練加算_Ⅰ
        '
        Me.radio78個別機能訓練加算_Ⅰ.AutoSize = True
        Me.radio78個別機能訓練加算_Ⅰ.Location = New System.Drawing.Point(149, 3)
        Me.radio78個別機能訓練加算_Ⅰ.Name = "radio78個別機能訓練加算_Ⅰ"
        Me.radio78個別機能訓練加算_Ⅰ.Size = New System.Drawing.Size(59, 16)
        Me.radio78個別機能訓練加算_Ⅰ.TabIndex = 1
        Me.radio78個別機能訓練加算_Ⅰ.TabStop = True
        Me.radio78個別機能訓練加算_Ⅰ.Tag = "通所_78_機能訓練,varchar,10,3.Ⅰ"
        Me.radio78個別機能訓練加算_Ⅰ.Text = "加算Ⅰ"
        Me.radio78個別機能訓練加算_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio78個別機能訓練加算_なし
        '
        Me.radio78個別機能訓練加算_なし.AutoSize = True
        Me.radio78個別機能訓練加算_なし.Location = New System.Drawing.Point(106, 3)
        Me.radio78個別機能訓練加算_なし.Name = "radio78個別機能訓練加算_なし"
        Me.radio78個別機能訓練加算_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio78個別機能訓練加算_なし.TabIndex = 0
        Me.radio78個別機能訓練加算_なし.TabStop = True
        Me.radio78個別機能訓練加算_なし.Tag = "通所_78_機能訓練,varchar,10,1.なし"
        Me.radio78個別機能訓練加算_なし.Text = "なし"
        Me.radio78個別機能訓練加算_なし.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox44.Location = New System.Drawing.Point(474, 24)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox44.TabIndex = 627
        Me.CheckBox44.Tag = "通所_78_栄養改善,varchar,10,2.あり"
        Me.CheckBox44.Text = "栄養改善加算"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox45.Location = New System.Drawing.Point(273, 24)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(180, 16)
        Me.CheckBox45.TabIndex = 626
        Me.CheckBox45.Tag = "通所_78_若年性認知症利用者受入加算,varchar,10,2.あり"
        Me.CheckBox45.Text = "若年性認知症利用者受入加算"
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox46.Location = New System.Drawing.Point(474, 44)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox46.TabIndex = 628
        Me.CheckBox46.Tag = "通所_78_口腔機能向上,varchar,10,2.あり"
        Me.CheckBox46.Text = "口腔機能向上加算"
        Me.CheckBox46.UseVisualStyleBackColor = False
        '
        'Label450
        '
        Me.Label450.AutoSize = True
        Me.Label450.BackColor = System.Drawing.Color.Transparent
        Me.Label450.ForeColor = System.Drawing.Color.Green
        Me.Label450.Location = New System.Drawing.Point(595, 45)
        Me.Label450.Name = "Label450"
        Me.Label450.Size = New System.Drawing.Size(71, 12)
        Me.Label450.TabIndex = 630
        Me.Label450.Text = "（月2回限度）"
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Location = New System.Drawing.Point(24, 24)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox47.TabIndex = 0
        Me.CheckBox47.Tag = "通所_78_入浴,varchar,16,2.あり"
        Me.CheckBox47.Text = "入浴介助加算"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'Label451
        '
        Me.Label451.AutoSize = True
        Me.Label451.BackColor = System.Drawing.Color.Transparent
        Me.Label451.ForeColor = System.Drawing.Color.Green
        Me.Label451.Location = New System.Drawing.Point(595, 25)
        Me.Label451.Name = "Label451"
        Me.Label451.Size = New System.Drawing.Size(71, 12)
        Me.Label451.TabIndex = 629
        Me.Label451.Text = "（月2回限度）"
        '
        'GroupBox76
        '
        Me.GroupBox76.Controls.Add(Me.Label452)
        Me.GroupBox76.Controls.Add(Me.ComboBox337)
        Me.GroupBox76.Controls.Add(Me.Label453)
        Me.GroupBox76.Controls.Add(Me.Label454)
        Me.GroupBox76.Controls.Add(Me.ComboBox338)
        Me.GroupBox76.Controls.Add(Me.Label455)
        Me.GroupBox76.Controls.Add(Me.ComboBox339)
        Me.GroupBox76.Controls.Add(Me.ComboBox340)
        Me.GroupBox76.Controls.Add(Me.ComboBox341)
        Me.GroupBox76.Controls.Add(Me.ComboBox342)
        Me.GroupBox76.Controls.Add(Me.Label456)
        Me.GroupBox76.Controls.Add(Me.Label457)
        Me.GroupBox76.Controls.Add(Me.Label458)
        Me.GroupBox76.Controls.Add(Me.Label459)
        Me.GroupBox76.Controls.Add(Me.ComboBox343)
        Me.GroupBox76.Controls.Add(Me.ComboBox344)
        Me.GroupBox76.Controls.Add(Me.ComboBox345)
        Me.GroupBox76.Controls.Add(Me.ComboBox346)
        Me.GroupBox76.Controls.Add(Me.Label460)
        Me.GroupBox76.Controls.Add(Me.Label461)
        Me.GroupBox76.Controls.Add(Me.Label462)
        Me.GroupBox76.Controls.Add(Me.Label463)
        Me.GroupBox76.Controls.Add(Me.ComboBox347)
        Me.GroupBox76.Controls.Add(Me.ComboBox348)
        Me.GroupBox76.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox76.Name = "GroupBox76"
        Me.GroupBox76.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox76.TabIndex = 235
        Me.GroupBox76.TabStop = False
        Me.GroupBox76.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label452
        '
        Me.Label452.AutoSize = True
        Me.Label452.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label452.Location = New System.Drawing.Point(14, 30)
        Me.Label452.Name = "Label452"
        Me.Label452.Size = New System.Drawing.Size(29, 12)
        Me.Label452.TabIndex = 593
        Me.Label452.Text = "分類"
        '
        'ComboBox337
        '
        Me.ComboBox337.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox337.FormattingEnabled = True
        Me.ComboBox337.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox337.Name = "ComboBox337"
        Me.ComboBox337.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox337.TabIndex = 604
        Me.ComboBox337.Tag = ""
        '
        'Label453
        '
        Me.Label453.AutoSize = True
        Me.Label453.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label453.Location = New System.Drawing.Point(684, 56)
        Me.Label453.Name = "Label453"
        Me.Label453.Size = New System.Drawing.Size(29, 12)
        Me.Label453.TabIndex = 615
        Me.Label453.Text = "名称"
        '
        'Label454
        '
        Me.Label454.AutoSize = True
        Me.Label454.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label454.Location = New System.Drawing.Point(282, 58)
        Me.Label454.Name = "Label454"
        Me.Label454.Size = New System.Drawing.Size(29, 12)
        Me.Label454.TabIndex = 603
        Me.Label454.Text = "名称"
        '
        'ComboBox338
        '
        Me.ComboBox338.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox338.FormattingEnabled = True
        Me.ComboBox338.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox338.Name = "ComboBox338"
        Me.ComboBox338.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox338.TabIndex = 592
        Me.ComboBox338.Tag = ""
        '
        'Label455
        '
        Me.Label455.AutoSize = True
        Me.Label455.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label455.Location = New System.Drawing.Point(416, 30)
        Me.Label455.Name = "Label455"
        Me.Label455.Size = New System.Drawing.Size(29, 12)
        Me.Label455.TabIndex = 605
        Me.Label455.Text = "分類"
        '
        'ComboBox339
        '
        Me.ComboBox339.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox339.FormattingEnabled = True
        Me.ComboBox339.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox339.Name = "ComboBox339"
        Me.ComboBox339.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox339.TabIndex = 614
        Me.ComboBox339.Tag = ""
        '
        'ComboBox340
        '
        Me.ComboBox340.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox340.FormattingEnabled = True
        Me.ComboBox340.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox340.Name = "ComboBox340"
        Me.ComboBox340.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox340.TabIndex = 602
        Me.ComboBox340.Tag = ""
        '
        'ComboBox341
        '
        Me.ComboBox341.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox341.FormattingEnabled = True
        Me.ComboBox341.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox341.Name = "ComboBox341"
        Me.ComboBox341.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox341.TabIndex = 594
        Me.ComboBox341.Tag = ""
        '
        'ComboBox342
        '
        Me.ComboBox342.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox342.FormattingEnabled = True
        Me.ComboBox342.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox342.Name = "ComboBox342"
        Me.ComboBox342.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox342.TabIndex = 606
        Me.ComboBox342.Tag = ""
        '
        'Label456
        '
        Me.Label456.AutoSize = True
        Me.Label456.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label456.Location = New System.Drawing.Point(684, 28)
        Me.Label456.Name = "Label456"
        Me.Label456.Size = New System.Drawing.Size(29, 12)
        Me.Label456.TabIndex = 613
        Me.Label456.Text = "分類"
        '
        'Label457
        '
        Me.Label457.AutoSize = True
        Me.Label457.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label457.Location = New System.Drawing.Point(282, 30)
        Me.Label457.Name = "Label457"
        Me.Label457.Size = New System.Drawing.Size(29, 12)
        Me.Label457.TabIndex = 601
        Me.Label457.Text = "分類"
        '
        'Label458
        '
        Me.Label458.AutoSize = True
        Me.Label458.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label458.Location = New System.Drawing.Point(14, 56)
        Me.Label458.Name = "Label458"
        Me.Label458.Size = New System.Drawing.Size(29, 12)
        Me.Label458.TabIndex = 595
        Me.Label458.Text = "名称"
        '
        'Label459
        '
        Me.Label459.AutoSize = True
        Me.Label459.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label459.Location = New System.Drawing.Point(416, 56)
        Me.Label459.Name = "Label459"
        Me.Label459.Size = New System.Drawing.Size(29, 12)
        Me.Label459.TabIndex = 607
        Me.Label459.Text = "名称"
        '
        'ComboBox343
        '
        Me.ComboBox343.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox343.FormattingEnabled = True
        Me.ComboBox343.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox343.Name = "ComboBox343"
        Me.ComboBox343.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox343.TabIndex = 612
        Me.ComboBox343.Tag = ""
        '
        'ComboBox344
        '
        Me.ComboBox344.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox344.FormattingEnabled = True
        Me.ComboBox344.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox344.Name = "ComboBox344"
        Me.ComboBox344.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox344.TabIndex = 600
        Me.ComboBox344.Tag = ""
        '
        'ComboBox345
        '
        Me.ComboBox345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox345.FormattingEnabled = True
        Me.ComboBox345.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox345.Name = "ComboBox345"
        Me.ComboBox345.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox345.TabIndex = 596
        Me.ComboBox345.Tag = ""
        '
        'ComboBox346
        '
        Me.ComboBox346.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox346.FormattingEnabled = True
        Me.ComboBox346.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox346.Name = "ComboBox346"
        Me.ComboBox346.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox346.TabIndex = 608
        Me.ComboBox346.Tag = ""
        '
        'Label460
        '
        Me.Label460.AutoSize = True
        Me.Label460.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label460.Location = New System.Drawing.Point(550, 56)
        Me.Label460.Name = "Label460"
        Me.Label460.Size = New System.Drawing.Size(29, 12)
        Me.Label460.TabIndex = 611
        Me.Label460.Text = "名称"
        '
        'Label461
        '
        Me.Label461.AutoSize = True
        Me.Label461.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label461.Location = New System.Drawing.Point(148, 58)
        Me.Label461.Name = "Label461"
        Me.Label461.Size = New System.Drawing.Size(29, 12)
        Me.Label461.TabIndex = 599
        Me.Label461.Text = "名称"
        '
        'Label462
        '
        Me.Label462.AutoSize = True
        Me.Label462.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label462.Location = New System.Drawing.Point(148, 30)
        Me.Label462.Name = "Label462"
        Me.Label462.Size = New System.Drawing.Size(29, 12)
        Me.Label462.TabIndex = 597
        Me.Label462.Text = "分類"
        '
        'Label463
        '
        Me.Label463.AutoSize = True
        Me.Label463.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label463.Location = New System.Drawing.Point(550, 28)
        Me.Label463.Name = "Label463"
        Me.Label463.Size = New System.Drawing.Size(29, 12)
        Me.Label463.TabIndex = 609
        Me.Label463.Text = "分類"
        '
        'ComboBox347
        '
        Me.ComboBox347.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox347.FormattingEnabled = True
        Me.ComboBox347.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox347.Name = "ComboBox347"
        Me.ComboBox347.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox347.TabIndex = 610
        Me.ComboBox347.Tag = ""
        '
        'ComboBox348
        '
        Me.ComboBox348.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox348.FormattingEnabled = True
        Me.ComboBox348.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox348.Name = "ComboBox348"
        Me.ComboBox348.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox348.TabIndex = 598
        Me.ComboBox348.Tag = ""
        '
        '通所リハビリ
        '
        Me.通所リハビリ.Controls.Add(Me.TabControl7)
        Me.通所リハビリ.Location = New System.Drawing.Point(4, 22)
        Me.通所リハビリ.Name = "通所リハビリ"
        Me.通所リハビリ.Size = New System.Drawing.Size(928, 456)
        Me.通所リハビリ.TabIndex = 7
        Me.通所リハビリ.Text = "通所リハビリ"
        '
        'TabControl7
        '
        Me.TabControl7.Controls.Add(Me.TabPage9)
        Me.TabControl7.Controls.Add(Me.TabPage10)
        Me.TabControl7.Location = New System.Drawing.Point(8, 10)
        Me.TabControl7.Name = "TabControl7"
        Me.TabControl7.SelectedIndex = 0
        Me.TabControl7.Size = New System.Drawing.Size(914, 405)
        Me.TabControl7.TabIndex = 594
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.GroupBox128)
        Me.TabPage9.Controls.Add(Me.GroupBox64)
        Me.TabPage9.Controls.Add(Me.GroupBox46)
    End Sub

End Class
