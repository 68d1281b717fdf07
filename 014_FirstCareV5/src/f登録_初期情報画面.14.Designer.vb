Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
        Label742.AutoSize = True
        Label742.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label742.Location = New System.Drawing.Point(148, 30)
        Label742.Name = "Label742"
        Label742.Size = New System.Drawing.Size(29, 12)
        Label742.TabIndex = 597
        Label742.Text = "分類"
        '
        'ComboBox539
        '
        ComboBox539.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox539.FormattingEnabled = True
        ComboBox539.Location = New System.Drawing.Point(177, 53)
        ComboBox539.Name = "ComboBox539"
        ComboBox539.Size = New System.Drawing.Size(102, 20)
        ComboBox539.TabIndex = 4
        ComboBox539.Tag = ""
        '
        'ComboBox540
        '
        ComboBox540.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox540.FormattingEnabled = True
        ComboBox540.Location = New System.Drawing.Point(579, 51)
        ComboBox540.Name = "ComboBox540"
        ComboBox540.Size = New System.Drawing.Size(102, 20)
        ComboBox540.TabIndex = 10
        ComboBox540.Tag = ""
        '
        'GroupBox78
        '
        GroupBox78.BackColor = System.Drawing.Color.Transparent
        GroupBox78.Controls.Add(chkA6_事業所評価)
        GroupBox78.Controls.Add(chkA6_若年性認知症)
        GroupBox78.Controls.Add(chkA6_グループ活動)
        GroupBox78.Controls.Add(chkA6_口腔機能)
        GroupBox78.Controls.Add(chkA6_運動器機能)
        GroupBox78.Controls.Add(chkA6_栄養改善)
        GroupBox78.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox78.Location = New System.Drawing.Point(15, 17)
        GroupBox78.Name = "GroupBox78"
        GroupBox78.Size = New System.Drawing.Size(860, 71)
        GroupBox78.TabIndex = 621
        GroupBox78.TabStop = False
        GroupBox78.Text = "サービス詳細の初期値"
        '
        'chkA6_事業所評価
        '
        chkA6_事業所評価.AutoSize = True
        chkA6_事業所評価.BackColor = System.Drawing.Color.Transparent
        chkA6_事業所評価.Location = New System.Drawing.Point(552, 43)
        chkA6_事業所評価.Name = "chkA6_事業所評価"
        chkA6_事業所評価.Size = New System.Drawing.Size(108, 16)
        chkA6_事業所評価.TabIndex = 6
        chkA6_事業所評価.Tag = "通所_A6_事業所評価,varchar,10,2.あり"
        chkA6_事業所評価.Text = "事業所評価加算"
        chkA6_事業所評価.UseVisualStyleBackColor = False
        '
        'chkA6_若年性認知症
        '
        chkA6_若年性認知症.AutoSize = True
        chkA6_若年性認知症.Location = New System.Drawing.Point(350, 43)
        chkA6_若年性認知症.Name = "chkA6_若年性認知症"
        chkA6_若年性認知症.Size = New System.Drawing.Size(180, 16)
        chkA6_若年性認知症.TabIndex = 5
        chkA6_若年性認知症.Tag = "通所_A6_若年性認知症利用者受入加算,varchar,16,2.あり"
        chkA6_若年性認知症.Text = "若年性認知症利用者受入加算"
        chkA6_若年性認知症.UseVisualStyleBackColor = True
        '
        'chkA6_グループ活動
        '
        chkA6_グループ活動.AutoSize = True
        chkA6_グループ活動.Location = New System.Drawing.Point(191, 43)
        chkA6_グループ活動.Name = "chkA6_グループ活動"
        chkA6_グループ活動.Size = New System.Drawing.Size(110, 16)
        chkA6_グループ活動.TabIndex = 4
        chkA6_グループ活動.Tag = "通所_A6_グループ活動加算,varchar,16,2.該当"
        chkA6_グループ活動.Text = "グループ活動加算"
        chkA6_グループ活動.UseVisualStyleBackColor = True
        '
        'chkA6_口腔機能
        '
        chkA6_口腔機能.AutoSize = True
        chkA6_口腔機能.Location = New System.Drawing.Point(191, 24)
        chkA6_口腔機能.Name = "chkA6_口腔機能"
        chkA6_口腔機能.Size = New System.Drawing.Size(120, 16)
        chkA6_口腔機能.TabIndex = 2
        chkA6_口腔機能.Tag = "通所_A6_口腔機能向上,varchar,16,2.該当"
        chkA6_口腔機能.Text = "口腔機能向上加算"
        chkA6_口腔機能.UseVisualStyleBackColor = True
        '
        'chkA6_運動器機能
        '
        chkA6_運動器機能.AutoSize = True
        chkA6_運動器機能.Location = New System.Drawing.Point(24, 24)
        chkA6_運動器機能.Name = "chkA6_運動器機能"
        chkA6_運動器機能.Size = New System.Drawing.Size(132, 16)
        chkA6_運動器機能.TabIndex = 1
        chkA6_運動器機能.Tag = "通所_A6_運動器機能向上,varchar,16,2.該当"
        chkA6_運動器機能.Text = "運動器機能向上加算"
        chkA6_運動器機能.UseVisualStyleBackColor = True
        '
        'chkA6_栄養改善
        '
        chkA6_栄養改善.AutoSize = True
        chkA6_栄養改善.Location = New System.Drawing.Point(24, 43)
        chkA6_栄養改善.Name = "chkA6_栄養改善"
        chkA6_栄養改善.Size = New System.Drawing.Size(96, 16)
        chkA6_栄養改善.TabIndex = 3
        chkA6_栄養改善.Tag = "通所_A6_栄養改善,varchar,16,2.該当"
        chkA6_栄養改善.Text = "栄養改善加算"
        chkA6_栄養改善.UseVisualStyleBackColor = True
        '
        'GroupBox79
        '
        GroupBox79.Controls.Add(Label476)
        GroupBox79.Controls.Add(cmb付帯_A6_分類4)
        GroupBox79.Controls.Add(Label477)
        GroupBox79.Controls.Add(Label478)
        GroupBox79.Controls.Add(Label479)
        GroupBox79.Controls.Add(cmb付帯_A6_分類1)
        GroupBox79.Controls.Add(cmb付帯_A6_名称3)
        GroupBox79.Controls.Add(cmb付帯_A6_名称6)
        GroupBox79.Controls.Add(cmb付帯_A6_名称4)
        GroupBox79.Controls.Add(cmb付帯_A6_名称1)
        GroupBox79.Controls.Add(Label480)
        GroupBox79.Controls.Add(Label481)
        GroupBox79.Controls.Add(Label482)
        GroupBox79.Controls.Add(Label483)
        GroupBox79.Controls.Add(cmb付帯_A6_分類3)
        GroupBox79.Controls.Add(cmb付帯_A6_分類6)
        GroupBox79.Controls.Add(cmb付帯_A6_分類5)
        GroupBox79.Controls.Add(cmb付帯_A6_分類2)
        GroupBox79.Controls.Add(Label484)
        GroupBox79.Controls.Add(Label485)
        GroupBox79.Controls.Add(Label486)
        GroupBox79.Controls.Add(Label487)
        GroupBox79.Controls.Add(cmb付帯_A6_名称2)
        GroupBox79.Controls.Add(cmb付帯_A6_名称5)
        GroupBox79.Location = New System.Drawing.Point(15, 94)
        GroupBox79.Name = "GroupBox79"
        GroupBox79.Size = New System.Drawing.Size(860, 82)
        GroupBox79.TabIndex = 620
        GroupBox79.TabStop = False
        GroupBox79.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label476
        '
        Label476.AutoSize = True
        Label476.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label476.Location = New System.Drawing.Point(14, 30)
        Label476.Name = "Label476"
        Label476.Size = New System.Drawing.Size(29, 12)
        Label476.TabIndex = 593
        Label476.Text = "分類"
        '
        'cmb付帯_A6_分類4
        '
        cmb付帯_A6_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_分類4.FormattingEnabled = True
        cmb付帯_A6_分類4.Location = New System.Drawing.Point(445, 25)
        cmb付帯_A6_分類4.Name = "cmb付帯_A6_分類4"
        cmb付帯_A6_分類4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_分類4.TabIndex = 7
        cmb付帯_A6_分類4.Tag = ""
        '
        'Label477
        '
        Label477.AutoSize = True
        Label477.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label477.Location = New System.Drawing.Point(282, 58)
        Label477.Name = "Label477"
        Label477.Size = New System.Drawing.Size(29, 12)
        Label477.TabIndex = 603
        Label477.Text = "名称"
        '
        'Label478
        '
        Label478.AutoSize = True
        Label478.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label478.Location = New System.Drawing.Point(684, 56)
        Label478.Name = "Label478"
        Label478.Size = New System.Drawing.Size(29, 12)
        Label478.TabIndex = 615
        Label478.Text = "名称"
        '
        'Label479
        '
        Label479.AutoSize = True
        Label479.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label479.Location = New System.Drawing.Point(416, 30)
        Label479.Name = "Label479"
        Label479.Size = New System.Drawing.Size(29, 12)
        Label479.TabIndex = 605
        Label479.Text = "分類"
        '
        'cmb付帯_A6_分類1
        '
        cmb付帯_A6_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_分類1.FormattingEnabled = True
        cmb付帯_A6_分類1.Location = New System.Drawing.Point(43, 25)
        cmb付帯_A6_分類1.Name = "cmb付帯_A6_分類1"
        cmb付帯_A6_分類1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_分類1.TabIndex = 1
        cmb付帯_A6_分類1.Tag = ""
        '
        'cmb付帯_A6_名称3
        '
        cmb付帯_A6_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_名称3.FormattingEnabled = True
        cmb付帯_A6_名称3.Location = New System.Drawing.Point(311, 53)
        cmb付帯_A6_名称3.Name = "cmb付帯_A6_名称3"
        cmb付帯_A6_名称3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_名称3.TabIndex = 6
        cmb付帯_A6_名称3.Tag = ""
        '
        'cmb付帯_A6_名称6
        '
        cmb付帯_A6_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_名称6.FormattingEnabled = True
        cmb付帯_A6_名称6.Location = New System.Drawing.Point(713, 51)
        cmb付帯_A6_名称6.Name = "cmb付帯_A6_名称6"
        cmb付帯_A6_名称6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_名称6.TabIndex = 12
        cmb付帯_A6_名称6.Tag = ""
        '
        'cmb付帯_A6_名称4
        '
        cmb付帯_A6_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_名称4.FormattingEnabled = True
        cmb付帯_A6_名称4.Location = New System.Drawing.Point(445, 51)
        cmb付帯_A6_名称4.Name = "cmb付帯_A6_名称4"
        cmb付帯_A6_名称4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_名称4.TabIndex = 8
        cmb付帯_A6_名称4.Tag = ""
        '
        'cmb付帯_A6_名称1
        '
        cmb付帯_A6_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_名称1.FormattingEnabled = True
        cmb付帯_A6_名称1.Location = New System.Drawing.Point(43, 51)
        cmb付帯_A6_名称1.Name = "cmb付帯_A6_名称1"
        cmb付帯_A6_名称1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_名称1.TabIndex = 2
        cmb付帯_A6_名称1.Tag = ""
        '
        'Label480
        '
        Label480.AutoSize = True
        Label480.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label480.Location = New System.Drawing.Point(282, 30)
        Label480.Name = "Label480"
        Label480.Size = New System.Drawing.Size(29, 12)
        Label480.TabIndex = 601
        Label480.Text = "分類"
        '
        'Label481
        '
        Label481.AutoSize = True
        Label481.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label481.Location = New System.Drawing.Point(684, 28)
        Label481.Name = "Label481"
        Label481.Size = New System.Drawing.Size(29, 12)
        Label481.TabIndex = 613
        Label481.Text = "分類"
        '
        'Label482
        '
        Label482.AutoSize = True
        Label482.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label482.Location = New System.Drawing.Point(416, 56)
        Label482.Name = "Label482"
        Label482.Size = New System.Drawing.Size(29, 12)
        Label482.TabIndex = 607
        Label482.Text = "名称"
        '
        'Label483
        '
        Label483.AutoSize = True
        Label483.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label483.Location = New System.Drawing.Point(14, 56)
        Label483.Name = "Label483"
        Label483.Size = New System.Drawing.Size(29, 12)
        Label483.TabIndex = 595
        Label483.Text = "名称"
        '
        'cmb付帯_A6_分類3
        '
        cmb付帯_A6_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_分類3.FormattingEnabled = True
        cmb付帯_A6_分類3.Location = New System.Drawing.Point(311, 25)
        cmb付帯_A6_分類3.Name = "cmb付帯_A6_分類3"
        cmb付帯_A6_分類3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_分類3.TabIndex = 5
        cmb付帯_A6_分類3.Tag = ""
        '
        'cmb付帯_A6_分類6
        '
        cmb付帯_A6_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_分類6.FormattingEnabled = True
        cmb付帯_A6_分類6.Location = New System.Drawing.Point(713, 23)
        cmb付帯_A6_分類6.Name = "cmb付帯_A6_分類6"
        cmb付帯_A6_分類6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_分類6.TabIndex = 11
        cmb付帯_A6_分類6.Tag = ""
        '
        'cmb付帯_A6_分類5
        '
        cmb付帯_A6_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_分類5.FormattingEnabled = True
        cmb付帯_A6_分類5.Location = New System.Drawing.Point(579, 23)
        cmb付帯_A6_分類5.Name = "cmb付帯_A6_分類5"
        cmb付帯_A6_分類5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_分類5.TabIndex = 9
        cmb付帯_A6_分類5.Tag = ""
        '
        'cmb付帯_A6_分類2
        '
        cmb付帯_A6_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_分類2.FormattingEnabled = True
        cmb付帯_A6_分類2.Location = New System.Drawing.Point(177, 25)
        cmb付帯_A6_分類2.Name = "cmb付帯_A6_分類2"
        cmb付帯_A6_分類2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_分類2.TabIndex = 3
        cmb付帯_A6_分類2.Tag = ""
        '
        'Label484
        '
        Label484.AutoSize = True
        Label484.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label484.Location = New System.Drawing.Point(148, 58)
        Label484.Name = "Label484"
        Label484.Size = New System.Drawing.Size(29, 12)
        Label484.TabIndex = 599
        Label484.Text = "名称"
        '
        'Label485
        '
        Label485.AutoSize = True
        Label485.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label485.Location = New System.Drawing.Point(550, 56)
        Label485.Name = "Label485"
        Label485.Size = New System.Drawing.Size(29, 12)
        Label485.TabIndex = 611
        Label485.Text = "名称"
        '
        'Label486
        '
        Label486.AutoSize = True
        Label486.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label486.Location = New System.Drawing.Point(550, 28)
        Label486.Name = "Label486"
        Label486.Size = New System.Drawing.Size(29, 12)
        Label486.TabIndex = 609
        Label486.Text = "分類"
        '
        'Label487
        '
        Label487.AutoSize = True
        Label487.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label487.Location = New System.Drawing.Point(148, 30)
        Label487.Name = "Label487"
        Label487.Size = New System.Drawing.Size(29, 12)
        Label487.TabIndex = 597
        Label487.Text = "分類"
        '
        'cmb付帯_A6_名称2
        '
        cmb付帯_A6_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_名称2.FormattingEnabled = True
        cmb付帯_A6_名称2.Location = New System.Drawing.Point(177, 53)
        cmb付帯_A6_名称2.Name = "cmb付帯_A6_名称2"
        cmb付帯_A6_名称2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_名称2.TabIndex = 4
        cmb付帯_A6_名称2.Tag = ""
        '
        'cmb付帯_A6_名称5
        '
        cmb付帯_A6_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A6_名称5.FormattingEnabled = True
        cmb付帯_A6_名称5.Location = New System.Drawing.Point(579, 51)
        cmb付帯_A6_名称5.Name = "cmb付帯_A6_名称5"
        cmb付帯_A6_名称5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A6_名称5.TabIndex = 10
        cmb付帯_A6_名称5.Tag = ""
        '
        'TabPage29
        '
        TabPage29.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        TabPage29.Controls.Add(GroupBox105)
        TabPage29.Controls.Add(GroupBox83)
        TabPage29.Location = New System.Drawing.Point(4, 22)
        TabPage29.Name = "TabPage29"
        TabPage29.Padding = New System.Windows.Forms.Padding(3)
        TabPage29.Size = New System.Drawing.Size(906, 379)
        TabPage29.TabIndex = 5
        TabPage29.Text = "通所型サービス(独自／定率)"
        '
        'GroupBox105
        '
        GroupBox105.Controls.Add(Label743)
        GroupBox105.Controls.Add(ComboBox541)
        GroupBox105.Controls.Add(Label744)
        GroupBox105.Controls.Add(Label745)
        GroupBox105.Controls.Add(Label746)
        GroupBox105.Controls.Add(ComboBox542)
        GroupBox105.Controls.Add(ComboBox543)
        GroupBox105.Controls.Add(ComboBox544)
        GroupBox105.Controls.Add(ComboBox545)
        GroupBox105.Controls.Add(ComboBox546)
        GroupBox105.Controls.Add(Label747)
        GroupBox105.Controls.Add(Label748)
        GroupBox105.Controls.Add(Label749)
        GroupBox105.Controls.Add(Label750)
        GroupBox105.Controls.Add(ComboBox547)
        GroupBox105.Controls.Add(ComboBox548)
        GroupBox105.Controls.Add(ComboBox549)
        GroupBox105.Controls.Add(ComboBox550)
        GroupBox105.Controls.Add(Label751)
        GroupBox105.Controls.Add(Label752)
        GroupBox105.Controls.Add(Label753)
        GroupBox105.Controls.Add(Label754)
        GroupBox105.Controls.Add(ComboBox551)
        GroupBox105.Controls.Add(ComboBox552)
        GroupBox105.ForeColor = System.Drawing.Color.Gray
        GroupBox105.Location = New System.Drawing.Point(15, 104)
        GroupBox105.Name = "GroupBox105"
        GroupBox105.Size = New System.Drawing.Size(860, 82)
        GroupBox105.TabIndex = 622
        GroupBox105.TabStop = False
        GroupBox105.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label743
        '
        Label743.AutoSize = True
        Label743.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label743.Location = New System.Drawing.Point(14, 30)
        Label743.Name = "Label743"
        Label743.Size = New System.Drawing.Size(29, 12)
        Label743.TabIndex = 593
        Label743.Text = "分類"
        '
        'ComboBox541
        '
        ComboBox541.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox541.FormattingEnabled = True
        ComboBox541.Location = New System.Drawing.Point(445, 25)
        ComboBox541.Name = "ComboBox541"
        ComboBox541.Size = New System.Drawing.Size(102, 20)
        ComboBox541.TabIndex = 7
        ComboBox541.Tag = ""
        '
        'Label744
        '
        Label744.AutoSize = True
        Label744.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label744.Location = New System.Drawing.Point(282, 58)
        Label744.Name = "Label744"
        Label744.Size = New System.Drawing.Size(29, 12)
        Label744.TabIndex = 603
        Label744.Text = "名称"
        '
        'Label745
        '
        Label745.AutoSize = True
        Label745.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label745.Location = New System.Drawing.Point(684, 56)
        Label745.Name = "Label745"
        Label745.Size = New System.Drawing.Size(29, 12)
        Label745.TabIndex = 615
        Label745.Text = "名称"
        '
        'Label746
        '
        Label746.AutoSize = True
        Label746.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label746.Location = New System.Drawing.Point(416, 30)
        Label746.Name = "Label746"
        Label746.Size = New System.Drawing.Size(29, 12)
        Label746.TabIndex = 605
        Label746.Text = "分類"
        '
        'ComboBox542
        '
        ComboBox542.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox542.FormattingEnabled = True
        ComboBox542.Location = New System.Drawing.Point(43, 25)
        ComboBox542.Name = "ComboBox542"
        ComboBox542.Size = New System.Drawing.Size(102, 20)
        ComboBox542.TabIndex = 1
        ComboBox542.Tag = ""
        '
        'ComboBox543
        '
        ComboBox543.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox543.FormattingEnabled = True
        ComboBox543.Location = New System.Drawing.Point(311, 53)
        ComboBox543.Name = "ComboBox543"
        ComboBox543.Size = New System.Drawing.Size(102, 20)
        ComboBox543.TabIndex = 6
        ComboBox543.Tag = ""
        '
        'ComboBox544
        '
        ComboBox544.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox544.FormattingEnabled = True
        ComboBox544.Location = New System.Drawing.Point(713, 51)
        ComboBox544.Name = "ComboBox544"
        ComboBox544.Size = New System.Drawing.Size(102, 20)
        ComboBox544.TabIndex = 12
        ComboBox544.Tag = ""
        '
        'ComboBox545
        '
        ComboBox545.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox545.FormattingEnabled = True
        ComboBox545.Location = New System.Drawing.Point(445, 51)
        ComboBox545.Name = "ComboBox545"
        ComboBox545.Size = New System.Drawing.Size(102, 20)
        ComboBox545.TabIndex = 8
        ComboBox545.Tag = ""
        '
        'ComboBox546
        '
        ComboBox546.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox546.FormattingEnabled = True
        ComboBox546.Location = New System.Drawing.Point(43, 51)
        ComboBox546.Name = "ComboBox546"
        ComboBox546.Size = New System.Drawing.Size(102, 20)
        ComboBox546.TabIndex = 2
        ComboBox546.Tag = ""
        '
        'Label747
        '
        Label747.AutoSize = True
        Label747.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label747.Location = New System.Drawing.Point(282, 30)
        Label747.Name = "Label747"
        Label747.Size = New System.Drawing.Size(29, 12)
        Label747.TabIndex = 601
        Label747.Text = "分類"
        '
        'Label748
        '
        Label748.AutoSize = True
        Label748.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label748.Location = New System.Drawing.Point(684, 28)
        Label748.Name = "Label748"
        Label748.Size = New System.Drawing.Size(29, 12)
        Label748.TabIndex = 613
        Label748.Text = "分類"
        '
        'Label749
        '
        Label749.AutoSize = True
        Label749.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label749.Location = New System.Drawing.Point(416, 56)
        Label749.Name = "Label749"
        Label749.Size = New System.Drawing.Size(29, 12)
        Label749.TabIndex = 607
        Label749.Text = "名称"
        '
        'Label750
        '
        Label750.AutoSize = True
        Label750.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label750.Location = New System.Drawing.Point(14, 56)
        Label750.Name = "Label750"
        Label750.Size = New System.Drawing.Size(29, 12)
        Label750.TabIndex = 595
        Label750.Text = "名称"
        '
        'ComboBox547
        '
        ComboBox547.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox547.FormattingEnabled = True
        ComboBox547.Location = New System.Drawing.Point(311, 25)
        ComboBox547.Name = "ComboBox547"
        ComboBox547.Size = New System.Drawing.Size(102, 20)
        ComboBox547.TabIndex = 5
        ComboBox547.Tag = ""
        '
        'ComboBox548
        '
        ComboBox548.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox548.FormattingEnabled = True
        ComboBox548.Location = New System.Drawing.Point(713, 23)
        ComboBox548.Name = "ComboBox548"
        ComboBox548.Size = New System.Drawing.Size(102, 20)
        ComboBox548.TabIndex = 11
        ComboBox548.Tag = ""
        '
        'ComboBox549
        '
        ComboBox549.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox549.FormattingEnabled = True
        ComboBox549.Location = New System.Drawing.Point(579, 23)
        ComboBox549.Name = "ComboBox549"
        ComboBox549.Size = New System.Drawing.Size(102, 20)
        ComboBox549.TabIndex = 9
        ComboBox549.Tag = ""
        '
        'ComboBox550
        '
        ComboBox550.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox550.FormattingEnabled = True
        ComboBox550.Location = New System.Drawing.Point(177, 25)
        ComboBox550.Name = "ComboBox550"
        ComboBox550.Size = New System.Drawing.Size(102, 20)
        ComboBox550.TabIndex = 3
        ComboBox550.Tag = ""
        '
        'Label751
        '
        Label751.AutoSize = True
        Label751.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label751.Location = New System.Drawing.Point(148, 58)
        Label751.Name = "Label751"
        Label751.Size = New System.Drawing.Size(29, 12)
        Label751.TabIndex = 599
        Label751.Text = "名称"
        '
        'Label752
        '
        Label752.AutoSize = True
        Label752.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label752.Location = New System.Drawing.Point(550, 56)
        Label752.Name = "Label752"
        Label752.Size = New System.Drawing.Size(29, 12)
        Label752.TabIndex = 611
        Label752.Text = "名称"
        '
        'Label753
        '
        Label753.AutoSize = True
        Label753.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label753.Location = New System.Drawing.Point(550, 28)
        Label753.Name = "Label753"
        Label753.Size = New System.Drawing.Size(29, 12)
        Label753.TabIndex = 609
        Label753.Text = "分類"
        '
        'Label754
        '
        Label754.AutoSize = True
        Label754.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label754.Location = New System.Drawing.Point(148, 30)
        Label754.Name = "Label754"
        Label754.Size = New System.Drawing.Size(29, 12)
        Label754.TabIndex = 597
        Label754.Text = "分類"
        '
        'ComboBox551
        '
        ComboBox551.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox551.FormattingEnabled = True
        ComboBox551.Location = New System.Drawing.Point(177, 53)
        ComboBox551.Name = "ComboBox551"
        ComboBox551.Size = New System.Drawing.Size(102, 20)
        ComboBox551.TabIndex = 4
        ComboBox551.Tag = ""
        '
        'ComboBox552
        '
        ComboBox552.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox552.FormattingEnabled = True
        ComboBox552.Location = New System.Drawing.Point(579, 51)
        ComboBox552.Name = "ComboBox552"
        ComboBox552.Size = New System.Drawing.Size(102, 20)
        ComboBox552.TabIndex = 10
        ComboBox552.Tag = ""
        '
        'GroupBox83
        '
        GroupBox83.Controls.Add(Label512)
        GroupBox83.Controls.Add(cmb付帯_A7_分類4)
        GroupBox83.Controls.Add(Label513)
        GroupBox83.Controls.Add(Label514)
        GroupBox83.Controls.Add(Label515)
        GroupBox83.Controls.Add(cmb付帯_A7_分類1)
        GroupBox83.Controls.Add(cmb付帯_A7_名称3)
        GroupBox83.Controls.Add(cmb付帯_A7_名称6)
        GroupBox83.Controls.Add(cmb付帯_A7_名称4)
        GroupBox83.Controls.Add(cmb付帯_A7_名称1)
        GroupBox83.Controls.Add(Label516)
        GroupBox83.Controls.Add(Label517)
        GroupBox83.Controls.Add(Label518)
        GroupBox83.Controls.Add(Label519)
        GroupBox83.Controls.Add(cmb付帯_A7_分類3)
        GroupBox83.Controls.Add(cmb付帯_A7_分類6)
        GroupBox83.Controls.Add(cmb付帯_A7_分類5)
        GroupBox83.Controls.Add(cmb付帯_A7_分類2)
        GroupBox83.Controls.Add(Label520)
        GroupBox83.Controls.Add(Label521)
        GroupBox83.Controls.Add(Label522)
        GroupBox83.Controls.Add(Label523)
        GroupBox83.Controls.Add(cmb付帯_A7_名称2)
        GroupBox83.Controls.Add(cmb付帯_A7_名称5)
        GroupBox83.Location = New System.Drawing.Point(15, 16)
        GroupBox83.Name = "GroupBox83"
        GroupBox83.Size = New System.Drawing.Size(860, 82)
        GroupBox83.TabIndex = 621
        GroupBox83.TabStop = False
        GroupBox83.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label512
        '
        Label512.AutoSize = True
        Label512.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label512.Location = New System.Drawing.Point(14, 30)
        Label512.Name = "Label512"
        Label512.Size = New System.Drawing.Size(29, 12)
        Label512.TabIndex = 593
        Label512.Text = "分類"
        '
        'cmb付帯_A7_分類4
        '
        cmb付帯_A7_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_分類4.FormattingEnabled = True
        cmb付帯_A7_分類4.Location = New System.Drawing.Point(445, 25)
        cmb付帯_A7_分類4.Name = "cmb付帯_A7_分類4"
        cmb付帯_A7_分類4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_分類4.TabIndex = 7
        cmb付帯_A7_分類4.Tag = ""
        '
        'Label513
        '
        Label513.AutoSize = True
        Label513.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label513.Location = New System.Drawing.Point(282, 58)
        Label513.Name = "Label513"
        Label513.Size = New System.Drawing.Size(29, 12)
        Label513.TabIndex = 603
        Label513.Text = "名称"
        '
        'Label514
        '
        Label514.AutoSize = True
        Label514.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label514.Location = New System.Drawing.Point(684, 56)
        Label514.Name = "Label514"
        Label514.Size = New System.Drawing.Size(29, 12)
        Label514.TabIndex = 615
        Label514.Text = "名称"
        '
        'Label515
        '
        Label515.AutoSize = True
        Label515.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label515.Location = New System.Drawing.Point(416, 30)
        Label515.Name = "Label515"
        Label515.Size = New System.Drawing.Size(29, 12)
        Label515.TabIndex = 605
        Label515.Text = "分類"
        '
        'cmb付帯_A7_分類1
        '
        cmb付帯_A7_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_分類1.FormattingEnabled = True
        cmb付帯_A7_分類1.Location = New System.Drawing.Point(43, 25)
        cmb付帯_A7_分類1.Name = "cmb付帯_A7_分類1"
        cmb付帯_A7_分類1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_分類1.TabIndex = 1
        cmb付帯_A7_分類1.Tag = ""
        '
        'cmb付帯_A7_名称3
        '
        cmb付帯_A7_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_名称3.FormattingEnabled = True
        cmb付帯_A7_名称3.Location = New System.Drawing.Point(311, 53)
        cmb付帯_A7_名称3.Name = "cmb付帯_A7_名称3"
        cmb付帯_A7_名称3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_名称3.TabIndex = 6
        cmb付帯_A7_名称3.Tag = ""
        '
        'cmb付帯_A7_名称6
        '
        cmb付帯_A7_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_名称6.FormattingEnabled = True
        cmb付帯_A7_名称6.Location = New System.Drawing.Point(713, 51)
        cmb付帯_A7_名称6.Name = "cmb付帯_A7_名称6"
        cmb付帯_A7_名称6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_名称6.TabIndex = 12
        cmb付帯_A7_名称6.Tag = ""
        '
        'cmb付帯_A7_名称4
        '
        cmb付帯_A7_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_名称4.FormattingEnabled = True
        cmb付帯_A7_名称4.Location = New System.Drawing.Point(445, 51)
        cmb付帯_A7_名称4.Name = "cmb付帯_A7_名称4"
        cmb付帯_A7_名称4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_名称4.TabIndex = 8
        cmb付帯_A7_名称4.Tag = ""
        '
        'cmb付帯_A7_名称1
        '
        cmb付帯_A7_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_名称1.FormattingEnabled = True
        cmb付帯_A7_名称1.Location = New System.Drawing.Point(43, 51)
        cmb付帯_A7_名称1.Name = "cmb付帯_A7_名称1"
        cmb付帯_A7_名称1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_名称1.TabIndex = 2
        cmb付帯_A7_名称1.Tag = ""
        '
        'Label516
        '
        Label516.AutoSize = True
        Label516.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label516.Location = New System.Drawing.Point(282, 30)
        Label516.Name = "Label516"
        Label516.Size = New System.Drawing.Size(29, 12)
        Label516.TabIndex = 601
        Label516.Text = "分類"
        '
        'Label517
        '
        Label517.AutoSize = True
        Label517.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label517.Location = New System.Drawing.Point(684, 28)
        Label517.Name = "Label517"
        Label517.Size = New System.Drawing.Size(29, 12)
        Label517.TabIndex = 613
        Label517.Text = "分類"
        '
        'Label518
        '
        Label518.AutoSize = True
        Label518.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label518.Location = New System.Drawing.Point(416, 56)
        Label518.Name = "Label518"
        Label518.Size = New System.Drawing.Size(29, 12)
        Label518.TabIndex = 607
        Label518.Text = "名称"
        '
        'Label519
        '
        Label519.AutoSize = True
        Label519.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label519.Location = New System.Drawing.Point(14, 56)
        Label519.Name = "Label519"
        Label519.Size = New System.Drawing.Size(29, 12)
        Label519.TabIndex = 595
        Label519.Text = "名称"
        '
        'cmb付帯_A7_分類3
        '
        cmb付帯_A7_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_分類3.FormattingEnabled = True
        cmb付帯_A7_分類3.Location = New System.Drawing.Point(311, 25)
        cmb付帯_A7_分類3.Name = "cmb付帯_A7_分類3"
        cmb付帯_A7_分類3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_分類3.TabIndex = 5
        cmb付帯_A7_分類3.Tag = ""
        '
        'cmb付帯_A7_分類6
        '
        cmb付帯_A7_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_分類6.FormattingEnabled = True
        cmb付帯_A7_分類6.Location = New System.Drawing.Point(713, 23)
        cmb付帯_A7_分類6.Name = "cmb付帯_A7_分類6"
        cmb付帯_A7_分類6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_分類6.TabIndex = 11
        cmb付帯_A7_分類6.Tag = ""
        '
        'cmb付帯_A7_分類5
        '
        cmb付帯_A7_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_分類5.FormattingEnabled = True
        cmb付帯_A7_分類5.Location = New System.Drawing.Point(579, 23)
        cmb付帯_A7_分類5.Name = "cmb付帯_A7_分類5"
        cmb付帯_A7_分類5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_分類5.TabIndex = 9
        cmb付帯_A7_分類5.Tag = ""
        '
        'cmb付帯_A7_分類2
        '
        cmb付帯_A7_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_分類2.FormattingEnabled = True
        cmb付帯_A7_分類2.Location = New System.Drawing.Point(177, 25)
        cmb付帯_A7_分類2.Name = "cmb付帯_A7_分類2"
        cmb付帯_A7_分類2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_分類2.TabIndex = 3
        cmb付帯_A7_分類2.Tag = ""
        '
        'Label520
        '
        Label520.AutoSize = True
        Label520.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label520.Location = New System.Drawing.Point(148, 58)
        Label520.Name = "Label520"
        Label520.Size = New System.Drawing.Size(29, 12)
        Label520.TabIndex = 599
        Label520.Text = "名称"
        '
        'Label521
        '
        Label521.AutoSize = True
        Label521.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label521.Location = New System.Drawing.Point(550, 56)
        Label521.Name = "Label521"
        Label521.Size = New System.Drawing.Size(29, 12)
        Label521.TabIndex = 611
        Label521.Text = "名称"
        '
        'Label522
        '
        Label522.AutoSize = True
        Label522.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label522.Location = New System.Drawing.Point(550, 28)
        Label522.Name = "Label522"
        Label522.Size = New System.Drawing.Size(29, 12)
        Label522.TabIndex = 609
        Label522.Text = "分類"
        '
        'Label523
        '
        Label523.AutoSize = True
        Label523.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label523.Location = New System.Drawing.Point(148, 30)
        Label523.Name = "Label523"
        Label523.Size = New System.Drawing.Size(29, 12)
        Label523.TabIndex = 597
        Label523.Text = "分類"
        '
        'cmb付帯_A7_名称2
        '
        cmb付帯_A7_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_名称2.FormattingEnabled = True
        cmb付帯_A7_名称2.Location = New System.Drawing.Point(177, 53)
        cmb付帯_A7_名称2.Name = "cmb付帯_A7_名称2"
        cmb付帯_A7_名称2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_名称2.TabIndex = 4
        cmb付帯_A7_名称2.Tag = ""
        '
        'cmb付帯_A7_名称5
        '
        cmb付帯_A7_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A7_名称5.FormattingEnabled = True
        cmb付帯_A7_名称5.Location = New System.Drawing.Point(579, 51)
        cmb付帯_A7_名称5.Name = "cmb付帯_A7_名称5"
        cmb付帯_A7_名称5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A7_名称5.TabIndex = 10
        cmb付帯_A7_名称5.Tag = ""
        '
        'TabPage30
        '
        TabPage30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        TabPage30.Controls.Add(GroupBox106)
        TabPage30.Controls.Add(GroupBox84)
        TabPage30.Location = New System.Drawing.Point(4, 22)
        TabPage30.Name = "TabPage30"
        TabPage30.Padding = New System.Windows.Forms.Padding(3)
        TabPage30.Size = New System.Drawing.Size(906, 379)
        TabPage30.TabIndex = 6
        TabPage30.Text = "通所型サービス(独自／定額)"
        '
        'GroupBox106
        '
        GroupBox106.Controls.Add(Label755)
        GroupBox106.Controls.Add(ComboBox553)
        GroupBox106.Controls.Add(Label756)
        GroupBox106.Controls.Add(Label757)
        GroupBox106.Controls.Add(Label758)
        GroupBox106.Controls.Add(ComboBox554)
        GroupBox106.Controls.Add(ComboBox555)
        GroupBox106.Controls.Add(ComboBox556)
        GroupBox106.Controls.Add(ComboBox557)
        GroupBox106.Controls.Add(ComboBox558)
        GroupBox106.Controls.Add(Label759)
        GroupBox106.Controls.Add(Label760)
        GroupBox106.Controls.Add(Label761)
        GroupBox106.Controls.Add(Label762)
        GroupBox106.Controls.Add(ComboBox559)
        GroupBox106.Controls.Add(ComboBox560)
        GroupBox106.Controls.Add(ComboBox561)
        GroupBox106.Controls.Add(ComboBox562)
        GroupBox106.Controls.Add(Label763)
        GroupBox106.Controls.Add(Label764)
        GroupBox106.Controls.Add(Label765)
        GroupBox106.Controls.Add(Label766)
        GroupBox106.Controls.Add(ComboBox563)
        GroupBox106.Controls.Add(ComboBox564)
        GroupBox106.ForeColor = System.Drawing.Color.Gray
        GroupBox106.Location = New System.Drawing.Point(15, 104)
        GroupBox106.Name = "GroupBox106"
        GroupBox106.Size = New System.Drawing.Size(860, 82)
        GroupBox106.TabIndex = 622
        GroupBox106.TabStop = False
        GroupBox106.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label755
        '
        Label755.AutoSize = True
        Label755.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label755.Location = New System.Drawing.Point(14, 30)
        Label755.Name = "Label755"
        Label755.Size = New System.Drawing.Size(29, 12)
        Label755.TabIndex = 593
        Label755.Text = "分類"
        '
        'ComboBox553
        '
        ComboBox553.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox553.FormattingEnabled = True
        ComboBox553.Location = New System.Drawing.Point(445, 25)
        ComboBox553.Name = "ComboBox553"
        ComboBox553.Size = New System.Drawing.Size(102, 20)
        ComboBox553.TabIndex = 7
        ComboBox553.Tag = ""
        '
        'Label756
        '
        Label756.AutoSize = True
        Label756.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label756.Location = New System.Drawing.Point(282, 58)
        Label756.Name = "Label756"
        Label756.Size = New System.Drawing.Size(29, 12)
        Label756.TabIndex = 603
        Label756.Text = "名称"
        '
        'Label757
        '
        Label757.AutoSize = True
        Label757.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label757.Location = New System.Drawing.Point(684, 56)
        Label757.Name = "Label757"
        Label757.Size = New System.Drawing.Size(29, 12)
        Label757.TabIndex = 615
        Label757.Text = "名称"
        '
        'Label758
        '
        Label758.AutoSize = True
        Label758.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label758.Location = New System.Drawing.Point(416, 30)
        Label758.Name = "Label758"
        Label758.Size = New System.Drawing.Size(29, 12)
        Label758.TabIndex = 605
        Label758.Text = "分類"
        '
        'ComboBox554
        '
        ComboBox554.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox554.FormattingEnabled = True
        ComboBox554.Location = New System.Drawing.Point(43, 25)
        ComboBox554.Name = "ComboBox554"
        ComboBox554.Size = New System.Drawing.Size(102, 20)
        ComboBox554.TabIndex = 1
        ComboBox554.Tag = ""
        '
        'ComboBox555
        '
        ComboBox555.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox555.FormattingEnabled = True
        ComboBox555.Location = New System.Drawing.Point(311, 53)
        ComboBox555.Name = "ComboBox555"
        ComboBox555.Size = New System.Drawing.Size(102, 20)
        ComboBox555.TabIndex = 6
        ComboBox555.Tag = ""
        '
        'ComboBox556
        '
        ComboBox556.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox556.FormattingEnabled = True
        ComboBox556.Location = New System.Drawing.Point(713, 51)
        ComboBox556.Name = "ComboBox556"
        ComboBox556.Size = New System.Drawing.Size(102, 20)
        ComboBox556.TabIndex = 12
        ComboBox556.Tag = ""
        '
        'ComboBox557
        '
        ComboBox557.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox557.FormattingEnabled = True
        ComboBox557.Location = New System.Drawing.Point(445, 51)
        ComboBox557.Name = "ComboBox557"
        ComboBox557.Size = New System.Drawing.Size(102, 20)
        ComboBox557.TabIndex = 8
        ComboBox557.Tag = ""
        '
        'ComboBox558
        '
        ComboBox558.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox558.FormattingEnabled = True
        ComboBox558.Location = New System.Drawing.Point(43, 51)
        ComboBox558.Name = "ComboBox558"
        ComboBox558.Size = New System.Drawing.Size(102, 20)
        ComboBox558.TabIndex = 2
        ComboBox558.Tag = ""
        '
        'Label759
        '
        Label759.AutoSize = True
        Label759.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label759.Location = New System.Drawing.Point(282, 30)
        Label759.Name = "Label759"
        Label759.Size = New System.Drawing.Size(29, 12)
        Label759.TabIndex = 601
        Label759.Text = "分類"
        '
        'Label760
        '
        Label760.AutoSize = True
        Label760.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label760.Location = New System.Drawing.Point(684, 28)
        Label760.Name = "Label760"
        Label760.Size = New System.Drawing.Size(29, 12)
        Label760.TabIndex = 613
        Label760.Text = "分類"
        '
        'Label761
        '
        Label761.AutoSize = True
        Label761.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label761.Location = New System.Drawing.Point(416, 56)
        Label761.Name = "Label761"
        Label761.Size = New System.Drawing.Size(29, 12)
        Label761.TabIndex = 607
        Label761.Text = "名称"
        '
        'Label762
        '
        Label762.AutoSize = True
        Label762.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label762.Location = New System.Drawing.Point(14, 56)
        Label762.Name = "Label762"
        Label762.Size = New System.Drawing.Size(29, 12)
        Label762.TabIndex = 595
        Label762.Text = "名称"
        '
        'ComboBox559
        '
        ComboBox559.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox559.FormattingEnabled = True
        ComboBox559.Location = New System.Drawing.Point(311, 25)
        ComboBox559.Name = "ComboBox559"
        ComboBox559.Size = New System.Drawing.Size(102, 20)
        ComboBox559.TabIndex = 5
        ComboBox559.Tag = ""
        '
        'ComboBox560
        '
        ComboBox560.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox560.FormattingEnabled = True
        ComboBox560.Location = New System.Drawing.Point(713, 23)
        ComboBox560.Name = "ComboBox560"
        ComboBox560.Size = New System.Drawing.Size(102, 20)
        ComboBox560.TabIndex = 11
        ComboBox560.Tag = ""
        '
        'ComboBox561
        '
        ComboBox561.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox561.FormattingEnabled = True
        ComboBox561.Location = New System.Drawing.Point(579, 23)
        ComboBox561.Name = "ComboBox561"
        ComboBox561.Size = New System.Drawing.Size(102, 20)
        ComboBox561.TabIndex = 9
        ComboBox561.Tag = ""
        '
        'ComboBox562
        '
        ComboBox562.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox562.FormattingEnabled = True
    End Sub

End Class
