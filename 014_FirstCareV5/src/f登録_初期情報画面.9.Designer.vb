Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'Label604
        '
        Label604.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label604.Location = New System.Drawing.Point(684, 28)
        Label604.Name = "Label604"
        Label604.Size = New System.Drawing.Size(29, 12)
        Label604.TabIndex = 20
        Label604.Text = "分類"
        '
        'Label605
        '
        Label605.AutoSize = True
        Label605.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label605.Location = New System.Drawing.Point(416, 56)
        Label605.Name = "Label605"
        Label605.Size = New System.Drawing.Size(29, 12)
        Label605.TabIndex = 14
        Label605.Text = "名称"
        '
        'Label606
        '
        Label606.AutoSize = True
        Label606.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label606.Location = New System.Drawing.Point(14, 56)
        Label606.Name = "Label606"
        Label606.Size = New System.Drawing.Size(29, 12)
        Label606.TabIndex = 2
        Label606.Text = "名称"
        '
        'ComboBox403
        '
        ComboBox403.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox403.FormattingEnabled = True
        ComboBox403.Location = New System.Drawing.Point(311, 25)
        ComboBox403.Name = "ComboBox403"
        ComboBox403.Size = New System.Drawing.Size(102, 20)
        ComboBox403.TabIndex = 5
        ComboBox403.Tag = ""
        '
        'ComboBox404
        '
        ComboBox404.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox404.FormattingEnabled = True
        ComboBox404.Location = New System.Drawing.Point(713, 23)
        ComboBox404.Name = "ComboBox404"
        ComboBox404.Size = New System.Drawing.Size(102, 20)
        ComboBox404.TabIndex = 11
        ComboBox404.Tag = ""
        '
        'ComboBox405
        '
        ComboBox405.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox405.FormattingEnabled = True
        ComboBox405.Location = New System.Drawing.Point(579, 23)
        ComboBox405.Name = "ComboBox405"
        ComboBox405.Size = New System.Drawing.Size(102, 20)
        ComboBox405.TabIndex = 9
        ComboBox405.Tag = ""
        '
        'ComboBox406
        '
        ComboBox406.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox406.FormattingEnabled = True
        ComboBox406.Location = New System.Drawing.Point(177, 25)
        ComboBox406.Name = "ComboBox406"
        ComboBox406.Size = New System.Drawing.Size(102, 20)
        ComboBox406.TabIndex = 3
        ComboBox406.Tag = ""
        '
        'Label607
        '
        Label607.AutoSize = True
        Label607.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label607.Location = New System.Drawing.Point(148, 58)
        Label607.Name = "Label607"
        Label607.Size = New System.Drawing.Size(29, 12)
        Label607.TabIndex = 6
        Label607.Text = "名称"
        '
        'Label608
        '
        Label608.AutoSize = True
        Label608.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label608.Location = New System.Drawing.Point(550, 56)
        Label608.Name = "Label608"
        Label608.Size = New System.Drawing.Size(29, 12)
        Label608.TabIndex = 18
        Label608.Text = "名称"
        '
        'Label609
        '
        Label609.AutoSize = True
        Label609.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label609.Location = New System.Drawing.Point(550, 28)
        Label609.Name = "Label609"
        Label609.Size = New System.Drawing.Size(29, 12)
        Label609.TabIndex = 16
        Label609.Text = "分類"
        '
        'Label610
        '
        Label610.AutoSize = True
        Label610.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label610.Location = New System.Drawing.Point(148, 30)
        Label610.Name = "Label610"
        Label610.Size = New System.Drawing.Size(29, 12)
        Label610.TabIndex = 4
        Label610.Text = "分類"
        '
        'ComboBox407
        '
        ComboBox407.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox407.FormattingEnabled = True
        ComboBox407.Location = New System.Drawing.Point(177, 53)
        ComboBox407.Name = "ComboBox407"
        ComboBox407.Size = New System.Drawing.Size(102, 20)
        ComboBox407.TabIndex = 4
        ComboBox407.Tag = ""
        '
        'ComboBox408
        '
        ComboBox408.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox408.FormattingEnabled = True
        ComboBox408.Location = New System.Drawing.Point(579, 51)
        ComboBox408.Name = "ComboBox408"
        ComboBox408.Size = New System.Drawing.Size(102, 20)
        ComboBox408.TabIndex = 10
        ComboBox408.Tag = ""
        '
        'GroupBox77
        '
        GroupBox77.Controls.Add(Label464)
        GroupBox77.Controls.Add(cmb付帯_A2_分類4)
        GroupBox77.Controls.Add(Label465)
        GroupBox77.Controls.Add(Label466)
        GroupBox77.Controls.Add(Label467)
        GroupBox77.Controls.Add(cmb付帯_A2_分類1)
        GroupBox77.Controls.Add(cmb付帯_A2_名称3)
        GroupBox77.Controls.Add(cmb付帯_A2_名称6)
        GroupBox77.Controls.Add(cmb付帯_A2_名称4)
        GroupBox77.Controls.Add(cmb付帯_A2_名称1)
        GroupBox77.Controls.Add(Label468)
        GroupBox77.Controls.Add(Label469)
        GroupBox77.Controls.Add(Label470)
        GroupBox77.Controls.Add(Label471)
        GroupBox77.Controls.Add(cmb付帯_A2_分類3)
        GroupBox77.Controls.Add(cmb付帯_A2_分類6)
        GroupBox77.Controls.Add(cmb付帯_A2_分類5)
        GroupBox77.Controls.Add(cmb付帯_A2_分類2)
        GroupBox77.Controls.Add(Label472)
        GroupBox77.Controls.Add(Label473)
        GroupBox77.Controls.Add(Label474)
        GroupBox77.Controls.Add(Label475)
        GroupBox77.Controls.Add(cmb付帯_A2_名称2)
        GroupBox77.Controls.Add(cmb付帯_A2_名称5)
        GroupBox77.Location = New System.Drawing.Point(15, 16)
        GroupBox77.Name = "GroupBox77"
        GroupBox77.Size = New System.Drawing.Size(860, 82)
        GroupBox77.TabIndex = 0
        GroupBox77.TabStop = False
        GroupBox77.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label464
        '
        Label464.AutoSize = True
        Label464.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label464.Location = New System.Drawing.Point(14, 30)
        Label464.Name = "Label464"
        Label464.Size = New System.Drawing.Size(29, 12)
        Label464.TabIndex = 0
        Label464.Text = "分類"
        '
        'cmb付帯_A2_分類4
        '
        cmb付帯_A2_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_分類4.FormattingEnabled = True
        cmb付帯_A2_分類4.Location = New System.Drawing.Point(445, 25)
        cmb付帯_A2_分類4.Name = "cmb付帯_A2_分類4"
        cmb付帯_A2_分類4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_分類4.TabIndex = 7
        cmb付帯_A2_分類4.Tag = ""
        '
        'Label465
        '
        Label465.AutoSize = True
        Label465.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label465.Location = New System.Drawing.Point(282, 58)
        Label465.Name = "Label465"
        Label465.Size = New System.Drawing.Size(29, 12)
        Label465.TabIndex = 10
        Label465.Text = "名称"
        '
        'Label466
        '
        Label466.AutoSize = True
        Label466.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label466.Location = New System.Drawing.Point(684, 56)
        Label466.Name = "Label466"
        Label466.Size = New System.Drawing.Size(29, 12)
        Label466.TabIndex = 22
        Label466.Text = "名称"
        '
        'Label467
        '
        Label467.AutoSize = True
        Label467.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label467.Location = New System.Drawing.Point(416, 30)
        Label467.Name = "Label467"
        Label467.Size = New System.Drawing.Size(29, 12)
        Label467.TabIndex = 12
        Label467.Text = "分類"
        '
        'cmb付帯_A2_分類1
        '
        cmb付帯_A2_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_分類1.FormattingEnabled = True
        cmb付帯_A2_分類1.Location = New System.Drawing.Point(43, 25)
        cmb付帯_A2_分類1.Name = "cmb付帯_A2_分類1"
        cmb付帯_A2_分類1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_分類1.TabIndex = 1
        cmb付帯_A2_分類1.Tag = ""
        '
        'cmb付帯_A2_名称3
        '
        cmb付帯_A2_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_名称3.FormattingEnabled = True
        cmb付帯_A2_名称3.Location = New System.Drawing.Point(311, 53)
        cmb付帯_A2_名称3.Name = "cmb付帯_A2_名称3"
        cmb付帯_A2_名称3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_名称3.TabIndex = 6
        cmb付帯_A2_名称3.Tag = ""
        '
        'cmb付帯_A2_名称6
        '
        cmb付帯_A2_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_名称6.FormattingEnabled = True
        cmb付帯_A2_名称6.Location = New System.Drawing.Point(713, 51)
        cmb付帯_A2_名称6.Name = "cmb付帯_A2_名称6"
        cmb付帯_A2_名称6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_名称6.TabIndex = 12
        cmb付帯_A2_名称6.Tag = ""
        '
        'cmb付帯_A2_名称4
        '
        cmb付帯_A2_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_名称4.FormattingEnabled = True
        cmb付帯_A2_名称4.Location = New System.Drawing.Point(445, 51)
        cmb付帯_A2_名称4.Name = "cmb付帯_A2_名称4"
        cmb付帯_A2_名称4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_名称4.TabIndex = 8
        cmb付帯_A2_名称4.Tag = ""
        '
        'cmb付帯_A2_名称1
        '
        cmb付帯_A2_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_名称1.FormattingEnabled = True
        cmb付帯_A2_名称1.Location = New System.Drawing.Point(43, 51)
        cmb付帯_A2_名称1.Name = "cmb付帯_A2_名称1"
        cmb付帯_A2_名称1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_名称1.TabIndex = 2
        cmb付帯_A2_名称1.Tag = ""
        '
        'Label468
        '
        Label468.AutoSize = True
        Label468.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label468.Location = New System.Drawing.Point(282, 30)
        Label468.Name = "Label468"
        Label468.Size = New System.Drawing.Size(29, 12)
        Label468.TabIndex = 8
        Label468.Text = "分類"
        '
        'Label469
        '
        Label469.AutoSize = True
        Label469.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label469.Location = New System.Drawing.Point(684, 28)
        Label469.Name = "Label469"
        Label469.Size = New System.Drawing.Size(29, 12)
        Label469.TabIndex = 20
        Label469.Text = "分類"
        '
        'Label470
        '
        Label470.AutoSize = True
        Label470.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label470.Location = New System.Drawing.Point(416, 56)
        Label470.Name = "Label470"
        Label470.Size = New System.Drawing.Size(29, 12)
        Label470.TabIndex = 14
        Label470.Text = "名称"
        '
        'Label471
        '
        Label471.AutoSize = True
        Label471.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label471.Location = New System.Drawing.Point(14, 56)
        Label471.Name = "Label471"
        Label471.Size = New System.Drawing.Size(29, 12)
        Label471.TabIndex = 2
        Label471.Text = "名称"
        '
        'cmb付帯_A2_分類3
        '
        cmb付帯_A2_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_分類3.FormattingEnabled = True
        cmb付帯_A2_分類3.Location = New System.Drawing.Point(311, 25)
        cmb付帯_A2_分類3.Name = "cmb付帯_A2_分類3"
        cmb付帯_A2_分類3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_分類3.TabIndex = 5
        cmb付帯_A2_分類3.Tag = ""
        '
        'cmb付帯_A2_分類6
        '
        cmb付帯_A2_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_分類6.FormattingEnabled = True
        cmb付帯_A2_分類6.Location = New System.Drawing.Point(713, 23)
        cmb付帯_A2_分類6.Name = "cmb付帯_A2_分類6"
        cmb付帯_A2_分類6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_分類6.TabIndex = 11
        cmb付帯_A2_分類6.Tag = ""
        '
        'cmb付帯_A2_分類5
        '
        cmb付帯_A2_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_分類5.FormattingEnabled = True
        cmb付帯_A2_分類5.Location = New System.Drawing.Point(579, 23)
        cmb付帯_A2_分類5.Name = "cmb付帯_A2_分類5"
        cmb付帯_A2_分類5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_分類5.TabIndex = 9
        cmb付帯_A2_分類5.Tag = ""
        '
        'cmb付帯_A2_分類2
        '
        cmb付帯_A2_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_分類2.FormattingEnabled = True
        cmb付帯_A2_分類2.Location = New System.Drawing.Point(177, 25)
        cmb付帯_A2_分類2.Name = "cmb付帯_A2_分類2"
        cmb付帯_A2_分類2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_分類2.TabIndex = 3
        cmb付帯_A2_分類2.Tag = ""
        '
        'Label472
        '
        Label472.AutoSize = True
        Label472.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label472.Location = New System.Drawing.Point(148, 58)
        Label472.Name = "Label472"
        Label472.Size = New System.Drawing.Size(29, 12)
        Label472.TabIndex = 6
        Label472.Text = "名称"
        '
        'Label473
        '
        Label473.AutoSize = True
        Label473.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label473.Location = New System.Drawing.Point(550, 56)
        Label473.Name = "Label473"
        Label473.Size = New System.Drawing.Size(29, 12)
        Label473.TabIndex = 18
        Label473.Text = "名称"
        '
        'Label474
        '
        Label474.AutoSize = True
        Label474.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label474.Location = New System.Drawing.Point(550, 28)
        Label474.Name = "Label474"
        Label474.Size = New System.Drawing.Size(29, 12)
        Label474.TabIndex = 16
        Label474.Text = "分類"
        '
        'Label475
        '
        Label475.AutoSize = True
        Label475.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label475.Location = New System.Drawing.Point(148, 30)
        Label475.Name = "Label475"
        Label475.Size = New System.Drawing.Size(29, 12)
        Label475.TabIndex = 4
        Label475.Text = "分類"
        '
        'cmb付帯_A2_名称2
        '
        cmb付帯_A2_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_名称2.FormattingEnabled = True
        cmb付帯_A2_名称2.Location = New System.Drawing.Point(177, 53)
        cmb付帯_A2_名称2.Name = "cmb付帯_A2_名称2"
        cmb付帯_A2_名称2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_名称2.TabIndex = 4
        cmb付帯_A2_名称2.Tag = ""
        '
        'cmb付帯_A2_名称5
        '
        cmb付帯_A2_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A2_名称5.FormattingEnabled = True
        cmb付帯_A2_名称5.Location = New System.Drawing.Point(579, 51)
        cmb付帯_A2_名称5.Name = "cmb付帯_A2_名称5"
        cmb付帯_A2_名称5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A2_名称5.TabIndex = 10
        cmb付帯_A2_名称5.Tag = ""
        '
        'TabPage24
        '
        TabPage24.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        TabPage24.Controls.Add(GroupBox94)
        TabPage24.Controls.Add(GroupBox80)
        TabPage24.Location = New System.Drawing.Point(4, 22)
        TabPage24.Name = "TabPage24"
        TabPage24.Padding = New System.Windows.Forms.Padding(3)
        TabPage24.Size = New System.Drawing.Size(906, 379)
        TabPage24.TabIndex = 4
        TabPage24.Text = "訪問型サービス(独自／定率)"
        '
        'GroupBox94
        '
        GroupBox94.Controls.Add(Label611)
        GroupBox94.Controls.Add(ComboBox409)
        GroupBox94.Controls.Add(Label612)
        GroupBox94.Controls.Add(Label613)
        GroupBox94.Controls.Add(Label614)
        GroupBox94.Controls.Add(ComboBox410)
        GroupBox94.Controls.Add(ComboBox411)
        GroupBox94.Controls.Add(ComboBox412)
        GroupBox94.Controls.Add(ComboBox413)
        GroupBox94.Controls.Add(ComboBox414)
        GroupBox94.Controls.Add(Label615)
        GroupBox94.Controls.Add(Label616)
        GroupBox94.Controls.Add(Label617)
        GroupBox94.Controls.Add(Label618)
        GroupBox94.Controls.Add(ComboBox415)
        GroupBox94.Controls.Add(ComboBox416)
        GroupBox94.Controls.Add(ComboBox417)
        GroupBox94.Controls.Add(ComboBox418)
        GroupBox94.Controls.Add(Label619)
        GroupBox94.Controls.Add(Label620)
        GroupBox94.Controls.Add(Label621)
        GroupBox94.Controls.Add(Label622)
        GroupBox94.Controls.Add(ComboBox419)
        GroupBox94.Controls.Add(ComboBox420)
        GroupBox94.ForeColor = System.Drawing.Color.Gray
        GroupBox94.Location = New System.Drawing.Point(15, 104)
        GroupBox94.Name = "GroupBox94"
        GroupBox94.Size = New System.Drawing.Size(860, 82)
        GroupBox94.TabIndex = 2
        GroupBox94.TabStop = False
        GroupBox94.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label611
        '
        Label611.AutoSize = True
        Label611.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label611.Location = New System.Drawing.Point(14, 30)
        Label611.Name = "Label611"
        Label611.Size = New System.Drawing.Size(29, 12)
        Label611.TabIndex = 0
        Label611.Text = "分類"
        '
        'ComboBox409
        '
        ComboBox409.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox409.FormattingEnabled = True
        ComboBox409.Location = New System.Drawing.Point(445, 25)
        ComboBox409.Name = "ComboBox409"
        ComboBox409.Size = New System.Drawing.Size(102, 20)
        ComboBox409.TabIndex = 7
        ComboBox409.Tag = ""
        '
        'Label612
        '
        Label612.AutoSize = True
        Label612.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label612.Location = New System.Drawing.Point(282, 58)
        Label612.Name = "Label612"
        Label612.Size = New System.Drawing.Size(29, 12)
        Label612.TabIndex = 10
        Label612.Text = "名称"
        '
        'Label613
        '
        Label613.AutoSize = True
        Label613.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label613.Location = New System.Drawing.Point(684, 56)
        Label613.Name = "Label613"
        Label613.Size = New System.Drawing.Size(29, 12)
        Label613.TabIndex = 22
        Label613.Text = "名称"
        '
        'Label614
        '
        Label614.AutoSize = True
        Label614.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label614.Location = New System.Drawing.Point(416, 30)
        Label614.Name = "Label614"
        Label614.Size = New System.Drawing.Size(29, 12)
        Label614.TabIndex = 12
        Label614.Text = "分類"
        '
        'ComboBox410
        '
        ComboBox410.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox410.FormattingEnabled = True
        ComboBox410.Location = New System.Drawing.Point(43, 25)
        ComboBox410.Name = "ComboBox410"
        ComboBox410.Size = New System.Drawing.Size(102, 20)
        ComboBox410.TabIndex = 1
        ComboBox410.Tag = ""
        '
        'ComboBox411
        '
        ComboBox411.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox411.FormattingEnabled = True
        ComboBox411.Location = New System.Drawing.Point(311, 53)
        ComboBox411.Name = "ComboBox411"
        ComboBox411.Size = New System.Drawing.Size(102, 20)
        ComboBox411.TabIndex = 6
        ComboBox411.Tag = ""
        '
        'ComboBox412
        '
        ComboBox412.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox412.FormattingEnabled = True
        ComboBox412.Location = New System.Drawing.Point(713, 51)
        ComboBox412.Name = "ComboBox412"
        ComboBox412.Size = New System.Drawing.Size(102, 20)
        ComboBox412.TabIndex = 12
        ComboBox412.Tag = ""
        '
        'ComboBox413
        '
        ComboBox413.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox413.FormattingEnabled = True
        ComboBox413.Location = New System.Drawing.Point(445, 51)
        ComboBox413.Name = "ComboBox413"
        ComboBox413.Size = New System.Drawing.Size(102, 20)
        ComboBox413.TabIndex = 8
        ComboBox413.Tag = ""
        '
        'ComboBox414
        '
        ComboBox414.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox414.FormattingEnabled = True
        ComboBox414.Location = New System.Drawing.Point(43, 51)
        ComboBox414.Name = "ComboBox414"
        ComboBox414.Size = New System.Drawing.Size(102, 20)
        ComboBox414.TabIndex = 2
        ComboBox414.Tag = ""
        '
        'Label615
        '
        Label615.AutoSize = True
        Label615.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label615.Location = New System.Drawing.Point(282, 30)
        Label615.Name = "Label615"
        Label615.Size = New System.Drawing.Size(29, 12)
        Label615.TabIndex = 8
        Label615.Text = "分類"
        '
        'Label616
        '
        Label616.AutoSize = True
        Label616.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label616.Location = New System.Drawing.Point(684, 28)
        Label616.Name = "Label616"
        Label616.Size = New System.Drawing.Size(29, 12)
        Label616.TabIndex = 20
        Label616.Text = "分類"
        '
        'Label617
        '
        Label617.AutoSize = True
        Label617.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label617.Location = New System.Drawing.Point(416, 56)
        Label617.Name = "Label617"
        Label617.Size = New System.Drawing.Size(29, 12)
        Label617.TabIndex = 14
        Label617.Text = "名称"
        '
        'Label618
        '
        Label618.AutoSize = True
        Label618.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label618.Location = New System.Drawing.Point(14, 56)
        Label618.Name = "Label618"
        Label618.Size = New System.Drawing.Size(29, 12)
        Label618.TabIndex = 2
        Label618.Text = "名称"
        '
        'ComboBox415
        '
        ComboBox415.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox415.FormattingEnabled = True
        ComboBox415.Location = New System.Drawing.Point(311, 25)
        ComboBox415.Name = "ComboBox415"
        ComboBox415.Size = New System.Drawing.Size(102, 20)
        ComboBox415.TabIndex = 5
        ComboBox415.Tag = ""
        '
        'ComboBox416
        '
        ComboBox416.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox416.FormattingEnabled = True
        ComboBox416.Location = New System.Drawing.Point(713, 23)
        ComboBox416.Name = "ComboBox416"
        ComboBox416.Size = New System.Drawing.Size(102, 20)
        ComboBox416.TabIndex = 11
        ComboBox416.Tag = ""
        '
        'ComboBox417
        '
        ComboBox417.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox417.FormattingEnabled = True
        ComboBox417.Location = New System.Drawing.Point(579, 23)
        ComboBox417.Name = "ComboBox417"
        ComboBox417.Size = New System.Drawing.Size(102, 20)
        ComboBox417.TabIndex = 9
        ComboBox417.Tag = ""
        '
        'ComboBox418
        '
        ComboBox418.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox418.FormattingEnabled = True
        ComboBox418.Location = New System.Drawing.Point(177, 25)
        ComboBox418.Name = "ComboBox418"
        ComboBox418.Size = New System.Drawing.Size(102, 20)
        ComboBox418.TabIndex = 3
        ComboBox418.Tag = ""
        '
        'Label619
        '
        Label619.AutoSize = True
        Label619.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label619.Location = New System.Drawing.Point(148, 58)
        Label619.Name = "Label619"
        Label619.Size = New System.Drawing.Size(29, 12)
        Label619.TabIndex = 6
        Label619.Text = "名称"
        '
        'Label620
        '
        Label620.AutoSize = True
        Label620.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label620.Location = New System.Drawing.Point(550, 56)
        Label620.Name = "Label620"
        Label620.Size = New System.Drawing.Size(29, 12)
        Label620.TabIndex = 18
        Label620.Text = "名称"
        '
        'Label621
        '
        Label621.AutoSize = True
        Label621.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label621.Location = New System.Drawing.Point(550, 28)
        Label621.Name = "Label621"
        Label621.Size = New System.Drawing.Size(29, 12)
        Label621.TabIndex = 16
        Label621.Text = "分類"
        '
        'Label622
        '
        Label622.AutoSize = True
        Label622.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label622.Location = New System.Drawing.Point(148, 30)
        Label622.Name = "Label622"
        Label622.Size = New System.Drawing.Size(29, 12)
        Label622.TabIndex = 4
        Label622.Text = "分類"
        '
        'ComboBox419
        '
        ComboBox419.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox419.FormattingEnabled = True
        ComboBox419.Location = New System.Drawing.Point(177, 53)
        ComboBox419.Name = "ComboBox419"
        ComboBox419.Size = New System.Drawing.Size(102, 20)
        ComboBox419.TabIndex = 4
        ComboBox419.Tag = ""
        '
        'ComboBox420
        '
        ComboBox420.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox420.FormattingEnabled = True
        ComboBox420.Location = New System.Drawing.Point(579, 51)
        ComboBox420.Name = "ComboBox420"
        ComboBox420.Size = New System.Drawing.Size(102, 20)
        ComboBox420.TabIndex = 10
        ComboBox420.Tag = ""
        '
        'GroupBox80
        '
        GroupBox80.Controls.Add(Label488)
        GroupBox80.Controls.Add(cmb付帯_A3_分類4)
        GroupBox80.Controls.Add(Label489)
        GroupBox80.Controls.Add(Label490)
        GroupBox80.Controls.Add(Label491)
        GroupBox80.Controls.Add(cmb付帯_A3_分類1)
        GroupBox80.Controls.Add(cmb付帯_A3_名称3)
        GroupBox80.Controls.Add(cmb付帯_A3_名称6)
        GroupBox80.Controls.Add(cmb付帯_A3_名称4)
        GroupBox80.Controls.Add(cmb付帯_A3_名称1)
        GroupBox80.Controls.Add(Label492)
        GroupBox80.Controls.Add(Label493)
        GroupBox80.Controls.Add(Label494)
        GroupBox80.Controls.Add(Label495)
        GroupBox80.Controls.Add(cmb付帯_A3_分類3)
        GroupBox80.Controls.Add(cmb付帯_A3_分類6)
        GroupBox80.Controls.Add(cmb付帯_A3_分類5)
        GroupBox80.Controls.Add(cmb付帯_A3_分類2)
        GroupBox80.Controls.Add(Label496)
        GroupBox80.Controls.Add(Label497)
        GroupBox80.Controls.Add(Label498)
        GroupBox80.Controls.Add(Label499)
        GroupBox80.Controls.Add(cmb付帯_A3_名称2)
        GroupBox80.Controls.Add(cmb付帯_A3_名称5)
        GroupBox80.Location = New System.Drawing.Point(15, 16)
        GroupBox80.Name = "GroupBox80"
        GroupBox80.Size = New System.Drawing.Size(860, 82)
        GroupBox80.TabIndex = 1
        GroupBox80.TabStop = False
        GroupBox80.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label488
        '
        Label488.AutoSize = True
        Label488.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label488.Location = New System.Drawing.Point(14, 30)
        Label488.Name = "Label488"
        Label488.Size = New System.Drawing.Size(29, 12)
        Label488.TabIndex = 0
        Label488.Text = "分類"
        '
        'cmb付帯_A3_分類4
        '
        cmb付帯_A3_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_分類4.FormattingEnabled = True
        cmb付帯_A3_分類4.Location = New System.Drawing.Point(445, 25)
        cmb付帯_A3_分類4.Name = "cmb付帯_A3_分類4"
        cmb付帯_A3_分類4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_分類4.TabIndex = 7
        cmb付帯_A3_分類4.Tag = ""
        '
        'Label489
        '
        Label489.AutoSize = True
        Label489.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label489.Location = New System.Drawing.Point(282, 58)
        Label489.Name = "Label489"
        Label489.Size = New System.Drawing.Size(29, 12)
        Label489.TabIndex = 10
        Label489.Text = "名称"
        '
        'Label490
        '
        Label490.AutoSize = True
        Label490.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label490.Location = New System.Drawing.Point(684, 56)
        Label490.Name = "Label490"
        Label490.Size = New System.Drawing.Size(29, 12)
        Label490.TabIndex = 22
        Label490.Text = "名称"
        '
        'Label491
        '
        Label491.AutoSize = True
        Label491.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label491.Location = New System.Drawing.Point(416, 30)
        Label491.Name = "Label491"
        Label491.Size = New System.Drawing.Size(29, 12)
        Label491.TabIndex = 12
        Label491.Text = "分類"
        '
        'cmb付帯_A3_分類1
        '
        cmb付帯_A3_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_分類1.FormattingEnabled = True
        cmb付帯_A3_分類1.Location = New System.Drawing.Point(43, 25)
        cmb付帯_A3_分類1.Name = "cmb付帯_A3_分類1"
        cmb付帯_A3_分類1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_分類1.TabIndex = 1
        cmb付帯_A3_分類1.Tag = ""
        '
        'cmb付帯_A3_名称3
        '
        cmb付帯_A3_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_名称3.FormattingEnabled = True
        cmb付帯_A3_名称3.Location = New System.Drawing.Point(311, 53)
        cmb付帯_A3_名称3.Name = "cmb付帯_A3_名称3"
        cmb付帯_A3_名称3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_名称3.TabIndex = 6
        cmb付帯_A3_名称3.Tag = ""
        '
        'cmb付帯_A3_名称6
        '
        cmb付帯_A3_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_名称6.FormattingEnabled = True
        cmb付帯_A3_名称6.Location = New System.Drawing.Point(713, 51)
        cmb付帯_A3_名称6.Name = "cmb付帯_A3_名称6"
        cmb付帯_A3_名称6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_名称6.TabIndex = 12
        cmb付帯_A3_名称6.Tag = ""
        '
        'cmb付帯_A3_名称4
        '
        cmb付帯_A3_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_名称4.FormattingEnabled = True
        cmb付帯_A3_名称4.Location = New System.Drawing.Point(445, 51)
        cmb付帯_A3_名称4.Name = "cmb付帯_A3_名称4"
        cmb付帯_A3_名称4.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_名称4.TabIndex = 8
        cmb付帯_A3_名称4.Tag = ""
        '
        'cmb付帯_A3_名称1
        '
        cmb付帯_A3_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_名称1.FormattingEnabled = True
        cmb付帯_A3_名称1.Location = New System.Drawing.Point(43, 51)
        cmb付帯_A3_名称1.Name = "cmb付帯_A3_名称1"
        cmb付帯_A3_名称1.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_名称1.TabIndex = 2
        cmb付帯_A3_名称1.Tag = ""
        '
        'Label492
        '
        Label492.AutoSize = True
        Label492.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label492.Location = New System.Drawing.Point(282, 30)
        Label492.Name = "Label492"
        Label492.Size = New System.Drawing.Size(29, 12)
        Label492.TabIndex = 8
        Label492.Text = "分類"
        '
        'Label493
        '
        Label493.AutoSize = True
        Label493.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label493.Location = New System.Drawing.Point(684, 28)
        Label493.Name = "Label493"
        Label493.Size = New System.Drawing.Size(29, 12)
        Label493.TabIndex = 20
        Label493.Text = "分類"
        '
        'Label494
        '
        Label494.AutoSize = True
        Label494.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label494.Location = New System.Drawing.Point(416, 56)
        Label494.Name = "Label494"
        Label494.Size = New System.Drawing.Size(29, 12)
        Label494.TabIndex = 14
        Label494.Text = "名称"
        '
        'Label495
        '
        Label495.AutoSize = True
        Label495.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label495.Location = New System.Drawing.Point(14, 56)
        Label495.Name = "Label495"
        Label495.Size = New System.Drawing.Size(29, 12)
        Label495.TabIndex = 2
        Label495.Text = "名称"
        '
        'cmb付帯_A3_分類3
        '
        cmb付帯_A3_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_分類3.FormattingEnabled = True
        cmb付帯_A3_分類3.Location = New System.Drawing.Point(311, 25)
        cmb付帯_A3_分類3.Name = "cmb付帯_A3_分類3"
        cmb付帯_A3_分類3.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_分類3.TabIndex = 5
        cmb付帯_A3_分類3.Tag = ""
        '
        'cmb付帯_A3_分類6
        '
        cmb付帯_A3_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_分類6.FormattingEnabled = True
        cmb付帯_A3_分類6.Location = New System.Drawing.Point(713, 23)
        cmb付帯_A3_分類6.Name = "cmb付帯_A3_分類6"
        cmb付帯_A3_分類6.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_分類6.TabIndex = 11
        cmb付帯_A3_分類6.Tag = ""
        '
        'cmb付帯_A3_分類5
        '
        cmb付帯_A3_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_分類5.FormattingEnabled = True
        cmb付帯_A3_分類5.Location = New System.Drawing.Point(579, 23)
        cmb付帯_A3_分類5.Name = "cmb付帯_A3_分類5"
        cmb付帯_A3_分類5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_分類5.TabIndex = 9
        cmb付帯_A3_分類5.Tag = ""
        '
        'cmb付帯_A3_分類2
        '
        cmb付帯_A3_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_分類2.FormattingEnabled = True
        cmb付帯_A3_分類2.Location = New System.Drawing.Point(177, 25)
        cmb付帯_A3_分類2.Name = "cmb付帯_A3_分類2"
        cmb付帯_A3_分類2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_分類2.TabIndex = 3
        cmb付帯_A3_分類2.Tag = ""
        '
        'Label496
        '
        Label496.AutoSize = True
        Label496.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label496.Location = New System.Drawing.Point(148, 58)
        Label496.Name = "Label496"
        Label496.Size = New System.Drawing.Size(29, 12)
        Label496.TabIndex = 6
        Label496.Text = "名称"
        '
        'Label497
        '
        Label497.AutoSize = True
        Label497.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label497.Location = New System.Drawing.Point(550, 56)
        Label497.Name = "Label497"
        Label497.Size = New System.Drawing.Size(29, 12)
        Label497.TabIndex = 18
        Label497.Text = "名称"
        '
        'Label498
        '
        Label498.AutoSize = True
        Label498.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label498.Location = New System.Drawing.Point(550, 28)
        Label498.Name = "Label498"
        Label498.Size = New System.Drawing.Size(29, 12)
        Label498.TabIndex = 16
        Label498.Text = "分類"
        '
        'Label499
        '
        Label499.AutoSize = True
        Label499.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label499.Location = New System.Drawing.Point(148, 30)
        Label499.Name = "Label499"
        Label499.Size = New System.Drawing.Size(29, 12)
        Label499.TabIndex = 4
        Label499.Text = "分類"
        '
        'cmb付帯_A3_名称2
        '
        cmb付帯_A3_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_名称2.FormattingEnabled = True
        cmb付帯_A3_名称2.Location = New System.Drawing.Point(177, 53)
        cmb付帯_A3_名称2.Name = "cmb付帯_A3_名称2"
        cmb付帯_A3_名称2.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_名称2.TabIndex = 4
        cmb付帯_A3_名称2.Tag = ""
        '
        'cmb付帯_A3_名称5
        '
        cmb付帯_A3_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmb付帯_A3_名称5.FormattingEnabled = True
        cmb付帯_A3_名称5.Location = New System.Drawing.Point(579, 51)
        cmb付帯_A3_名称5.Name = "cmb付帯_A3_名称5"
        cmb付帯_A3_名称5.Size = New System.Drawing.Size(102, 20)
        cmb付帯_A3_名称5.TabIndex = 10
        cmb付帯_A3_名称5.Tag = ""
        '
        'TabPage28
        '
        TabPage28.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        TabPage28.Controls.Add(GroupBox95)
        TabPage28.Controls.Add(GroupBox82)
        TabPage28.Location = New System.Drawing.Point(4, 22)
        TabPage28.Name = "TabPage28"
        TabPage28.Padding = New System.Windows.Forms.Padding(3)
        TabPage28.Size = New System.Drawing.Size(906, 379)
        TabPage28.TabIndex = 5
        TabPage28.Text = "訪問型サービス(独自／定額)"
        '
        'GroupBox95
        '
        GroupBox95.Controls.Add(Label623)
        GroupBox95.Controls.Add(ComboBox421)
        GroupBox95.Controls.Add(Label624)
        GroupBox95.Controls.Add(Label625)
        GroupBox95.Controls.Add(Label626)
        GroupBox95.Controls.Add(ComboBox422)
        GroupBox95.Controls.Add(ComboBox423)
        GroupBox95.Controls.Add(ComboBox424)
        GroupBox95.Controls.Add(ComboBox425)
        GroupBox95.Controls.Add(ComboBox426)
        GroupBox95.Controls.Add(Label627)
        GroupBox95.Controls.Add(Label628)
        GroupBox95.Controls.Add(Label629)
        GroupBox95.Controls.Add(Label630)
        GroupBox95.Controls.Add(ComboBox427)
        GroupBox95.Controls.Add(ComboBox428)
        GroupBox95.Controls.Add(ComboBox429)
        GroupBox95.Controls.Add(ComboBox430)
        GroupBox95.Controls.Add(Label631)
        GroupBox95.Controls.Add(Label632)
        GroupBox95.Controls.Add(Label633)
        GroupBox95.Controls.Add(Label634)
        GroupBox95.Controls.Add(ComboBox431)
        GroupBox95.Controls.Add(ComboBox432)
        GroupBox95.ForeColor = System.Drawing.Color.Gray
        GroupBox95.Location = New System.Drawing.Point(15, 104)
        GroupBox95.Name = "GroupBox95"
        GroupBox95.Size = New System.Drawing.Size(860, 82)
        GroupBox95.TabIndex = 2
        GroupBox95.TabStop = False
        GroupBox95.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label623
        '
        Label623.AutoSize = True
        Label623.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label623.Location = New System.Drawing.Point(14, 30)
        Label623.Name = "Label623"
        Label623.Size = New System.Drawing.Size(29, 12)
        Label623.TabIndex = 0
        Label623.Text = "分類"
        '
        'ComboBox421
        '
        ComboBox421.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox421.FormattingEnabled = True
        ComboBox421.Location = New System.Drawing.Point(445, 25)
        ComboBox421.Name = "ComboBox421"
        ComboBox421.Size = New System.Drawing.Size(102, 20)
        ComboBox421.TabIndex = 7
        ComboBox421.Tag = ""
        '
        'Label624
        '
        Label624.AutoSize = True
        Label624.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label624.Location = New System.Drawing.Point(282, 58)
        Label624.Name = "Label624"
        Label624.Size = New System.Drawing.Size(29, 12)
        Label624.TabIndex = 10
        Label624.Text = "名称"
        '
        'Label625
        '
        Label625.AutoSize = True
        Label625.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label625.Location = New System.Drawing.Point(684, 56)
        Label625.Name = "Label625"
        Label625.Size = New System.Drawing.Size(29, 12)
        Label625.TabIndex = 22
        Label625.Text = "名称"
        '
        'Label626
        '
        Label626.AutoSize = True
        Label626.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label626.Location = New System.Drawing.Point(416, 30)
        Label626.Name = "Label626"
        Label626.Size = New System.Drawing.Size(29, 12)
        Label626.TabIndex = 12
        Label626.Text = "分類"
        '
        'ComboBox422
        '
        ComboBox422.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox422.FormattingEnabled = True
        ComboBox422.Location = New System.Drawing.Point(43, 25)
        ComboBox422.Name = "ComboBox422"
        ComboBox422.Size = New System.Drawing.Size(102, 20)
        ComboBox422.TabIndex = 1
        ComboBox422.Tag = ""
        '
        'ComboBox423
        '
        ComboBox423.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox423.FormattingEnabled = True
        ComboBox423.Location = New System.Drawing.Point(311, 53)
        ComboBox423.Name = "ComboBox423"
        ComboBox423.Size = New System.Drawing.Size(102, 20)
        ComboBox423.TabIndex = 6
        ComboBox423.Tag = ""
        '
        'ComboBox424
        '
        ComboBox424.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox424.FormattingEnabled = True
        ComboBox424.Location = New System.Drawing.Point(713, 51)
        ComboBox424.Name = "ComboBox424"
        ComboBox424.Size = New System.Drawing.Size(102, 20)
        ComboBox424.TabIndex = 12
        ComboBox424.Tag = ""
        '
        'ComboBox425
        '
        ComboBox425.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox425.FormattingEnabled = True
        ComboBox425.Location = New System.Drawing.Point(445, 51)
        ComboBox425.Name = "ComboBox425"
        ComboBox425.Size = New System.Drawing.Size(102, 20)
        ComboBox425.TabIndex = 8
        ComboBox425.Tag = ""
        '
        'ComboBox426
        '
        ComboBox426.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox426.FormattingEnabled = True
        ComboBox426.Location = New System.Drawing.Point(43, 51)
        ComboBox426.Name = "ComboBox426"
        ComboBox426.Size = New System.Drawing.Size(102, 20)
        ComboBox426.TabIndex = 2
        ComboBox426.Tag = ""
        '
        'Label627
        '
        Label627.AutoSize = True
        Label627.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label627.Location = New System.Drawing.Point(282, 30)
        Label627.Name = "Label627"
        Label627.Size = New System.Drawing.Size(29, 12)
        Label627.TabIndex = 8
        Label627.Text = "分類"
        '
        'Label628
        '
        Label628.AutoSize = True
        Label628.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label628.Location = New System.Drawing.Point(684, 28)
        Label628.Name = "Label628"
        Label628.Size = New System.Drawing.Size(29, 12)
        Label628.TabIndex = 20
        Label628.Text = "分類"
        '
        'Label629
        '
        Label629.AutoSize = True
        Label629.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label629.Location = New System.Drawing.Point(416, 56)
        Label629.Name = "Label629"
        Label629.Size = New System.Drawing.Size(29, 12)
        Label629.TabIndex = 14
        Label629.Text = "名称"
        '
        'Label630
        '
        Label630.AutoSize = True
        Label630.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label630.Location = New System.Drawing.Point(14, 56)
        Label630.Name = "Label630"
        Label630.Size = New System.Drawing.Size(29, 12)
        Label630.TabIndex = 2
        Label630.Text = "名称"
        '
        'ComboBox427
        '
        ComboBox427.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox427.FormattingEnabled = True
        ComboBox427.Location = New System.Drawing.Point(311, 25)
        ComboBox427.Name = "ComboBox427"
        ComboBox427.Size = New System.Drawing.Size(102, 20)
        ComboBox427.TabIndex = 5
        ComboBox427.Tag = ""
        '
        'ComboBox428
        '
        ComboBox428.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox428.FormattingEnabled = True
        ComboBox428.Location = New System.Drawing.Point(713, 23)
        ComboBox428.Name = "ComboBox428"
        ComboBox428.Size = New System.Drawing.Size(102, 20)
        ComboBox428.TabIndex = 11
        ComboBox428.Tag = ""
        '
        'ComboBox429
        '
        ComboBox429.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox429.FormattingEnabled = True
        ComboBox429.Location = New System.Drawing.Point(579, 23)
        ComboBox429.Name = "ComboBox429"

    End Sub

End Class
