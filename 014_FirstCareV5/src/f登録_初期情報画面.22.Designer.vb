Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart24()
            Me.ComboBox761.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox761.TabIndex = 602
            Me.ComboBox761.Tag = ""
            '
            'ComboBox762
            '
            Me.ComboBox762.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox762.FormattingEnabled = True
            Me.ComboBox762.Location = New System.Drawing.Point(179, 17)
            Me.ComboBox762.Name = "ComboBox762"
            Me.ComboBox762.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox762.TabIndex = 596
            Me.ComboBox762.Tag = ""
            '
            'ComboBox763
            '
            Me.ComboBox763.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox763.FormattingEnabled = True
            Me.ComboBox763.Location = New System.Drawing.Point(715, 43)
            Me.ComboBox763.Name = "ComboBox763"
            Me.ComboBox763.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox763.TabIndex = 614
            Me.ComboBox763.Tag = ""
            '
            'ComboBox764
            '
            Me.ComboBox764.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox764.FormattingEnabled = True
            Me.ComboBox764.Location = New System.Drawing.Point(581, 17)
            Me.ComboBox764.Name = "ComboBox764"
            Me.ComboBox764.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox764.TabIndex = 608
            Me.ComboBox764.Tag = ""
            '
            'ComboBox765
            '
            Me.ComboBox765.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox765.FormattingEnabled = True
            Me.ComboBox765.Location = New System.Drawing.Point(447, 43)
            Me.ComboBox765.Name = "ComboBox765"
            Me.ComboBox765.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox765.TabIndex = 606
            Me.ComboBox765.Tag = ""
            '
            'ComboBox766
            '
            Me.ComboBox766.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox766.FormattingEnabled = True
            Me.ComboBox766.Location = New System.Drawing.Point(715, 17)
            Me.ComboBox766.Name = "ComboBox766"
            Me.ComboBox766.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox766.TabIndex = 612
            Me.ComboBox766.Tag = ""
            '
            'ComboBox767
            '
            Me.ComboBox767.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox767.FormattingEnabled = True
            Me.ComboBox767.Location = New System.Drawing.Point(45, 43)
            Me.ComboBox767.Name = "ComboBox767"
            Me.ComboBox767.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox767.TabIndex = 594
            Me.ComboBox767.Tag = ""
            '
            'ComboBox768
            '
            Me.ComboBox768.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox768.FormattingEnabled = True
            Me.ComboBox768.Location = New System.Drawing.Point(313, 17)
            Me.ComboBox768.Name = "ComboBox768"
            Me.ComboBox768.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox768.TabIndex = 600
            Me.ComboBox768.Tag = ""
            '
            'Label967
            '
            Me.Label967.AutoSize = True
            Me.Label967.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label967.Location = New System.Drawing.Point(284, 21)
            Me.Label967.Name = "Label967"
            Me.Label967.Size = New System.Drawing.Size(29, 12)
            Me.Label967.TabIndex = 601
            Me.Label967.Text = "分類"
            '
            'Label968
            '
            Me.Label968.AutoSize = True
            Me.Label968.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label968.Location = New System.Drawing.Point(16, 47)
            Me.Label968.Name = "Label968"
            Me.Label968.Size = New System.Drawing.Size(29, 12)
            Me.Label968.TabIndex = 595
            Me.Label968.Text = "名称"
            '
            'Label969
            '
            Me.Label969.AutoSize = True
            Me.Label969.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label969.Location = New System.Drawing.Point(686, 21)
            Me.Label969.Name = "Label969"
            Me.Label969.Size = New System.Drawing.Size(29, 12)
            Me.Label969.TabIndex = 613
            Me.Label969.Text = "分類"
            '
            'Label970
            '
            Me.Label970.AutoSize = True
            Me.Label970.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label970.Location = New System.Drawing.Point(418, 47)
            Me.Label970.Name = "Label970"
            Me.Label970.Size = New System.Drawing.Size(29, 12)
            Me.Label970.TabIndex = 607
            Me.Label970.Text = "名称"
            '
            'GroupBox126
            '
            Me.GroupBox126.BackColor = System.Drawing.Color.Transparent
            Me.GroupBox126.Controls.Add(Me.ComboBox769)
            Me.GroupBox126.Controls.Add(Me.Label971)
            Me.GroupBox126.Controls.Add(Me.ComboBox770)
            Me.GroupBox126.Controls.Add(Me.ComboBox771)
            Me.GroupBox126.Controls.Add(Me.ComboBox772)
            Me.GroupBox126.Controls.Add(Me.Label972)
            Me.GroupBox126.Controls.Add(Me.Label973)
            Me.GroupBox126.Controls.Add(Me.Label974)
            Me.GroupBox126.Controls.Add(Me.Label975)
            Me.GroupBox126.Controls.Add(Me.Label976)
            Me.GroupBox126.Controls.Add(Me.Label977)
            Me.GroupBox126.Controls.Add(Me.Label978)
            Me.GroupBox126.Controls.Add(Me.ComboBox773)
            Me.GroupBox126.Controls.Add(Me.ComboBox774)
            Me.GroupBox126.Controls.Add(Me.ComboBox775)
            Me.GroupBox126.Controls.Add(Me.ComboBox776)
            Me.GroupBox126.Controls.Add(Me.ComboBox777)
            Me.GroupBox126.Controls.Add(Me.ComboBox778)
            Me.GroupBox126.Controls.Add(Me.ComboBox779)
            Me.GroupBox126.Controls.Add(Me.ComboBox780)
            Me.GroupBox126.Controls.Add(Me.Label979)
            Me.GroupBox126.Controls.Add(Me.Label980)
            Me.GroupBox126.Controls.Add(Me.Label981)
            Me.GroupBox126.Controls.Add(Me.Label982)
            Me.GroupBox126.ForeColor = System.Drawing.Color.Gray
            Me.GroupBox126.Location = New System.Drawing.Point(16, 18)
            Me.GroupBox126.Name = "GroupBox126"
            Me.GroupBox126.Size = New System.Drawing.Size(829, 70)
            Me.GroupBox126.TabIndex = 621
            Me.GroupBox126.TabStop = False
            Me.GroupBox126.Text = "宿泊サービス"
            '
            'ComboBox769
            '
            Me.ComboBox769.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox769.FormattingEnabled = True
            Me.ComboBox769.Location = New System.Drawing.Point(45, 17)
            Me.ComboBox769.Name = "ComboBox769"
            Me.ComboBox769.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox769.TabIndex = 592
            Me.ComboBox769.Tag = ""
            '
            'Label971
            '
            Me.Label971.AutoSize = True
            Me.Label971.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label971.Location = New System.Drawing.Point(16, 21)
            Me.Label971.Name = "Label971"
            Me.Label971.Size = New System.Drawing.Size(29, 12)
            Me.Label971.TabIndex = 593
            Me.Label971.Text = "分類"
            '
            'ComboBox770
            '
            Me.ComboBox770.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox770.FormattingEnabled = True
            Me.ComboBox770.Location = New System.Drawing.Point(581, 43)
            Me.ComboBox770.Name = "ComboBox770"
            Me.ComboBox770.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox770.TabIndex = 610
            Me.ComboBox770.Tag = ""
            '
            'ComboBox771
            '
            Me.ComboBox771.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox771.FormattingEnabled = True
            Me.ComboBox771.Location = New System.Drawing.Point(447, 17)
            Me.ComboBox771.Name = "ComboBox771"
            Me.ComboBox771.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox771.TabIndex = 604
            Me.ComboBox771.Tag = ""
            '
            'ComboBox772
            '
            Me.ComboBox772.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox772.FormattingEnabled = True
            Me.ComboBox772.Location = New System.Drawing.Point(179, 43)
            Me.ComboBox772.Name = "ComboBox772"
            Me.ComboBox772.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox772.TabIndex = 598
            Me.ComboBox772.Tag = ""
            '
            'Label972
            '
            Me.Label972.AutoSize = True
            Me.Label972.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label972.Location = New System.Drawing.Point(284, 47)
            Me.Label972.Name = "Label972"
            Me.Label972.Size = New System.Drawing.Size(29, 12)
            Me.Label972.TabIndex = 603
            Me.Label972.Text = "名称"
            '
            'Label973
            '
            Me.Label973.AutoSize = True
            Me.Label973.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label973.Location = New System.Drawing.Point(150, 21)
            Me.Label973.Name = "Label973"
            Me.Label973.Size = New System.Drawing.Size(29, 12)
            Me.Label973.TabIndex = 597
            Me.Label973.Text = "分類"
            '
            'Label974
            '
            Me.Label974.AutoSize = True
            Me.Label974.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label974.Location = New System.Drawing.Point(686, 47)
            Me.Label974.Name = "Label974"
            Me.Label974.Size = New System.Drawing.Size(29, 12)
            Me.Label974.TabIndex = 615
            Me.Label974.Text = "名称"
            '
            'Label975
            '
            Me.Label975.AutoSize = True
            Me.Label975.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label975.Location = New System.Drawing.Point(552, 21)
            Me.Label975.Name = "Label975"
            Me.Label975.Size = New System.Drawing.Size(29, 12)
            Me.Label975.TabIndex = 609
            Me.Label975.Text = "分類"
            '
            'Label976
            '
            Me.Label976.AutoSize = True
            Me.Label976.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label976.Location = New System.Drawing.Point(418, 21)
            Me.Label976.Name = "Label976"
            Me.Label976.Size = New System.Drawing.Size(29, 12)
            Me.Label976.TabIndex = 605
            Me.Label976.Text = "分類"
            '
            'Label977
            '
            Me.Label977.AutoSize = True
            Me.Label977.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label977.Location = New System.Drawing.Point(552, 47)
            Me.Label977.Name = "Label977"
            Me.Label977.Size = New System.Drawing.Size(29, 12)
            Me.Label977.TabIndex = 611
            Me.Label977.Text = "名称"
            '
            'Label978
            '
            Me.Label978.AutoSize = True
            Me.Label978.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label978.Location = New System.Drawing.Point(150, 47)
            Me.Label978.Name = "Label978"
            Me.Label978.Size = New System.Drawing.Size(29, 12)
            Me.Label978.TabIndex = 599
            Me.Label978.Text = "名称"
            '
            'ComboBox773
            '
            Me.ComboBox773.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox773.FormattingEnabled = True
            Me.ComboBox773.Location = New System.Drawing.Point(313, 43)
            Me.ComboBox773.Name = "ComboBox773"
            Me.ComboBox773.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox773.TabIndex = 602
            Me.ComboBox773.Tag = ""
            '
            'ComboBox774
            '
            Me.ComboBox774.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox774.FormattingEnabled = True
            Me.ComboBox774.Location = New System.Drawing.Point(179, 17)
            Me.ComboBox774.Name = "ComboBox774"
            Me.ComboBox774.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox774.TabIndex = 596
            Me.ComboBox774.Tag = ""
            '
            'ComboBox775
            '
            Me.ComboBox775.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox775.FormattingEnabled = True
            Me.ComboBox775.Location = New System.Drawing.Point(715, 43)
            Me.ComboBox775.Name = "ComboBox775"
            Me.ComboBox775.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox775.TabIndex = 614
            Me.ComboBox775.Tag = ""
            '
            'ComboBox776
            '
            Me.ComboBox776.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox776.FormattingEnabled = True
            Me.ComboBox776.Location = New System.Drawing.Point(581, 17)
            Me.ComboBox776.Name = "ComboBox776"
            Me.ComboBox776.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox776.TabIndex = 608
            Me.ComboBox776.Tag = ""
            '
            'ComboBox777
            '
            Me.ComboBox777.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox777.FormattingEnabled = True
            Me.ComboBox777.Location = New System.Drawing.Point(447, 43)
            Me.ComboBox777.Name = "ComboBox777"
            Me.ComboBox777.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox777.TabIndex = 606
            Me.ComboBox777.Tag = ""
            '
            'ComboBox778
            '
            Me.ComboBox778.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox778.FormattingEnabled = True
            Me.ComboBox778.Location = New System.Drawing.Point(715, 17)
            Me.ComboBox778.Name = "ComboBox778"
            Me.ComboBox778.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox778.TabIndex = 612
            Me.ComboBox778.Tag = ""
            '
            'ComboBox779
            '
            Me.ComboBox779.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox779.FormattingEnabled = True
            Me.ComboBox779.Location = New System.Drawing.Point(45, 43)
            Me.ComboBox779.Name = "ComboBox779"
            Me.ComboBox779.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox779.TabIndex = 594
            Me.ComboBox779.Tag = ""
            '
            'ComboBox780
            '
            Me.ComboBox780.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox780.FormattingEnabled = True
            Me.ComboBox780.Location = New System.Drawing.Point(313, 17)
            Me.ComboBox780.Name = "ComboBox780"
            Me.ComboBox780.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox780.TabIndex = 600
            Me.ComboBox780.Tag = ""
            '
            'Label979
            '
            Me.Label979.AutoSize = True
            Me.Label979.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label979.Location = New System.Drawing.Point(284, 21)
            Me.Label979.Name = "Label979"
            Me.Label979.Size = New System.Drawing.Size(29, 12)
            Me.Label979.TabIndex = 601
            Me.Label979.Text = "分類"
            '
            'Label980
            '
            Me.Label980.AutoSize = True
            Me.Label980.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label980.Location = New System.Drawing.Point(16, 47)
            Me.Label980.Name = "Label980"
            Me.Label980.Size = New System.Drawing.Size(29, 12)
            Me.Label980.TabIndex = 595
            Me.Label980.Text = "名称"
            '
            'Label981
            '
            Me.Label981.AutoSize = True
            Me.Label981.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label981.Location = New System.Drawing.Point(686, 21)
            Me.Label981.Name = "Label981"
            Me.Label981.Size = New System.Drawing.Size(29, 12)
            Me.Label981.TabIndex = 613
            Me.Label981.Text = "分類"
            '
            'Label982
            '
            Me.Label982.AutoSize = True
            Me.Label982.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label982.Location = New System.Drawing.Point(418, 47)
            Me.Label982.Name = "Label982"
            Me.Label982.Size = New System.Drawing.Size(29, 12)
            Me.Label982.TabIndex = 607
            Me.Label982.Text = "名称"
            '
            'GroupBox10
            '
            Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
            Me.GroupBox10.Controls.Add(Me.grb小規模_予防)
            Me.GroupBox10.Controls.Add(Me.GroupBox37)
            Me.GroupBox10.Controls.Add(Me.CheckBox36)
            Me.GroupBox10.ForeColor = System.Drawing.SystemColors.ControlText
            Me.GroupBox10.Location = New System.Drawing.Point(15, 17)
            Me.GroupBox10.Name = "GroupBox10"
            Me.GroupBox10.Size = New System.Drawing.Size(860, 71)
            Me.GroupBox10.TabIndex = 617
            Me.GroupBox10.TabStop = False
            Me.GroupBox10.Text = "サービス詳細の初期値"
            '
            'grb小規模_予防
            '
            Me.grb小規模_予防.BackColor = System.Drawing.Color.Transparent
            Me.grb小規模_予防.Controls.Add(Me.cmb小規模_予防_訪問)
            Me.grb小規模_予防.Controls.Add(Me.Label予防訪問)
            Me.grb小規模_予防.Controls.Add(Me.cmb小規模_予防_通い)
            Me.grb小規模_予防.Controls.Add(Me.Label予防通い)
            Me.grb小規模_予防.ForeColor = System.Drawing.SystemColors.ControlText
            Me.grb小規模_予防.Location = New System.Drawing.Point(344, 15)
            Me.grb小規模_予防.Name = "grb小規模_予防"
            Me.grb小規模_予防.Size = New System.Drawing.Size(200, 47)
            Me.grb小規模_予防.TabIndex = 621
            Me.grb小規模_予防.TabStop = False
            Me.grb小規模_予防.Text = "基準時間の設定"
            '
            'cmb小規模_予防_訪問
            '
            Me.cmb小規模_予防_訪問.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmb小規模_予防_訪問.FormattingEnabled = True
            Me.cmb小規模_予防_訪問.Location = New System.Drawing.Point(133, 18)
            Me.cmb小規模_予防_訪問.Name = "cmb小規模_予防_訪問"
            Me.cmb小規模_予防_訪問.Size = New System.Drawing.Size(54, 20)
            Me.cmb小規模_予防_訪問.TabIndex = 623
            Me.cmb小規模_予防_訪問.Tag = "小規模_75_訪問_デフォルト時間,int"
            '
            'Label予防訪問
            '
            Me.Label予防訪問.AutoSize = True
            Me.Label予防訪問.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label予防訪問.Location = New System.Drawing.Point(99, 22)
            Me.Label予防訪問.Name = "Label予防訪問"
            Me.Label予防訪問.Size = New System.Drawing.Size(29, 12)
            Me.Label予防訪問.TabIndex = 596
            Me.Label予防訪問.Text = "訪問"
            '
            'cmb小規模_予防_通い
            '
            Me.cmb小規模_予防_通い.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmb小規模_予防_通い.FormattingEnabled = True
            Me.cmb小規模_予防_通い.Location = New System.Drawing.Point(39, 18)
            Me.cmb小規模_予防_通い.Name = "cmb小規模_予防_通い"
            Me.cmb小規模_予防_通い.Size = New System.Drawing.Size(54, 20)
            Me.cmb小規模_予防_通い.TabIndex = 622
            Me.cmb小規模_予防_通い.Tag = "小規模_75_通所_デフォルト時間,int"
            '
            'Label予防通い
            '
            Me.Label予防通い.AutoSize = True
            Me.Label予防通い.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label予防通い.Location = New System.Drawing.Point(6, 22)
            Me.Label予防通い.Name = "Label予防通い"
            Me.Label予防通い.Size = New System.Drawing.Size(27, 12)
            Me.Label予防通い.TabIndex = 594
            Me.Label予防通い.Text = "通い"
            '
            'GroupBox37
            '
            Me.GroupBox37.BackColor = System.Drawing.Color.Transparent
            Me.GroupBox37.Controls.Add(Me.RadioButton11)
            Me.GroupBox37.Controls.Add(Me.RadioButton12)
            Me.GroupBox37.ForeColor = System.Drawing.SystemColors.ControlText
            Me.GroupBox37.Location = New System.Drawing.Point(179, 15)
            Me.GroupBox37.Name = "GroupBox37"
            Me.GroupBox37.Size = New System.Drawing.Size(150, 47)
            Me.GroupBox37.TabIndex = 620
            Me.GroupBox37.TabStop = False
            Me.GroupBox37.Text = "事業開始時支援加算"
            '
            'RadioButton11
            '
            Me.RadioButton11.AutoSize = True
            Me.RadioButton11.Location = New System.Drawing.Point(90, 23)
            Me.RadioButton11.Name = "RadioButton11"
            Me.RadioButton11.Size = New System.Drawing.Size(41, 16)
            Me.RadioButton11.TabIndex = 395
            Me.RadioButton11.TabStop = True
            Me.RadioButton11.Tag = "小規模_75_事業開始時支援加算,varchar,10,2.加算Ⅰ"
            Me.RadioButton11.Text = "あり"
            Me.RadioButton11.UseVisualStyleBackColor = True
            '
            'RadioButton12
            '
            Me.RadioButton12.AutoSize = True
            Me.RadioButton12.Location = New System.Drawing.Point(30, 23)
            Me.RadioButton12.Name = "RadioButton12"
            Me.RadioButton12.Size = New System.Drawing.Size(42, 16)
            Me.RadioButton12.TabIndex = 394
            Me.RadioButton12.TabStop = True
            Me.RadioButton12.Tag = "小規模_75_事業開始時支援加算,varchar,10,1.なし"
            Me.RadioButton12.Text = "なし"
            Me.RadioButton12.UseVisualStyleBackColor = True
            '
            'CheckBox36
            '
            Me.CheckBox36.AutoSize = True
            Me.CheckBox36.Location = New System.Drawing.Point(24, 22)
            Me.CheckBox36.Name = "CheckBox36"
            Me.CheckBox36.Size = New System.Drawing.Size(149, 16)
            Me.CheckBox36.TabIndex = 618
            Me.CheckBox36.Tag = "小規模_75_過少サービス減算,varchar,10,2.該当"
            Me.CheckBox36.Text = "過少サービスに対する減算"
            Me.CheckBox36.UseVisualStyleBackColor = True
            '
            'GroupBox11
            '
            Me.GroupBox11.Controls.Add(Me.GroupBox20)
            Me.GroupBox11.Controls.Add(Me.GroupBox51)
            Me.GroupBox11.Controls.Add(Me.GroupBox50)
            Me.GroupBox11.Controls.Add(Me.GroupBox49)
            Me.GroupBox11.Location = New System.Drawing.Point(15, 94)
            Me.GroupBox11.Name = "GroupBox11"
            Me.GroupBox11.Size = New System.Drawing.Size(860, 319)
            Me.GroupBox11.TabIndex = 616
            Me.GroupBox11.TabStop = False
            Me.GroupBox11.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
            '
            'GroupBox20
            '
            Me.GroupBox20.BackColor = System.Drawing.Color.Transparent
            Me.GroupBox20.Controls.Add(Me.ComboBox313)
            Me.GroupBox20.Controls.Add(Me.Label398)
            Me.GroupBox20.Controls.Add(Me.ComboBox314)
            Me.GroupBox20.Controls.Add(Me.ComboBox315)
            Me.GroupBox20.Controls.Add(Me.ComboBox316)
            Me.GroupBox20.Controls.Add(Me.Label399)
            Me.GroupBox20.Controls.Add(Me.Label400)
            Me.GroupBox20.Controls.Add(Me.Label401)
            Me.GroupBox20.Controls.Add(Me.Label402)
            Me.GroupBox20.Controls.Add(Me.Label403)
            Me.GroupBox20.Controls.Add(Me.Label404)
            Me.GroupBox20.Controls.Add(Me.Label405)
            Me.GroupBox20.Controls.Add(Me.ComboBox317)
            Me.GroupBox20.Controls.Add(Me.ComboBox318)
            Me.GroupBox20.Controls.Add(Me.ComboBox319)
            Me.GroupBox20.Controls.Add(Me.ComboBox320)
            Me.GroupBox20.Controls.Add(Me.ComboBox321)
            Me.GroupBox20.Controls.Add(Me.ComboBox322)
            Me.GroupBox20.Controls.Add(Me.ComboBox323)
            Me.GroupBox20.Controls.Add(Me.ComboBox324)
            Me.GroupBox20.Controls.Add(Me.Label406)
            Me.GroupBox20.Controls.Add(Me.Label407)
            Me.GroupBox20.Controls.Add(Me.Label408)
            Me.GroupBox20.Controls.Add(Me.Label409)
            Me.GroupBox20.ForeColor = System.Drawing.SystemColors.ControlText
            Me.GroupBox20.Location = New System.Drawing.Point(16, 245)
            Me.GroupBox20.Name = "GroupBox20"
            Me.GroupBox20.Size = New System.Drawing.Size(829, 70)
            Me.GroupBox20.TabIndex = 624
            Me.GroupBox20.TabStop = False
            Me.GroupBox20.Text = "短期利用サービス"
            '
            'ComboBox313
            '
            Me.ComboBox313.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox313.FormattingEnabled = True
            Me.ComboBox313.Location = New System.Drawing.Point(45, 17)
            Me.ComboBox313.Name = "ComboBox313"
            Me.ComboBox313.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox313.TabIndex = 592
            Me.ComboBox313.Tag = ""
            '
            'Label398
            '
            Me.Label398.AutoSize = True
            Me.Label398.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label398.Location = New System.Drawing.Point(16, 21)
            Me.Label398.Name = "Label398"
            Me.Label398.Size = New System.Drawing.Size(29, 12)
            Me.Label398.TabIndex = 593
            Me.Label398.Text = "分類"
            '
            'ComboBox314
            '
            Me.ComboBox314.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox314.FormattingEnabled = True
            Me.ComboBox314.Location = New System.Drawing.Point(581, 43)
            Me.ComboBox314.Name = "ComboBox314"
            Me.ComboBox314.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox314.TabIndex = 610
            Me.ComboBox314.Tag = ""
            '
            'ComboBox315
            '
            Me.ComboBox315.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox315.FormattingEnabled = True
            Me.ComboBox315.Location = New System.Drawing.Point(447, 17)
            Me.ComboBox315.Name = "ComboBox315"
            Me.ComboBox315.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox315.TabIndex = 604
            Me.ComboBox315.Tag = ""
            '
            'ComboBox316
            '
            Me.ComboBox316.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox316.FormattingEnabled = True
            Me.ComboBox316.Location = New System.Drawing.Point(179, 43)
            Me.ComboBox316.Name = "ComboBox316"
            Me.ComboBox316.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox316.TabIndex = 598
            Me.ComboBox316.Tag = ""
            '
            'Label399
            '
            Me.Label399.AutoSize = True
            Me.Label399.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label399.Location = New System.Drawing.Point(284, 47)
            Me.Label399.Name = "Label399"
            Me.Label399.Size = New System.Drawing.Size(29, 12)
            Me.Label399.TabIndex = 603
            Me.Label399.Text = "名称"
            '
            'Label400
            '
            Me.Label400.AutoSize = True
            Me.Label400.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label400.Location = New System.Drawing.Point(150, 21)
            Me.Label400.Name = "Label400"
            Me.Label400.Size = New System.Drawing.Size(29, 12)
            Me.Label400.TabIndex = 597
            Me.Label400.Text = "分類"
            '
            'Label401
            '
            Me.Label401.AutoSize = True
            Me.Label401.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label401.Location = New System.Drawing.Point(686, 47)
            Me.Label401.Name = "Label401"
            Me.Label401.Size = New System.Drawing.Size(29, 12)
            Me.Label401.TabIndex = 615
            Me.Label401.Text = "名称"
            '
            'Label402
            '
            Me.Label402.AutoSize = True
            Me.Label402.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label402.Location = New System.Drawing.Point(552, 21)
            Me.Label402.Name = "Label402"
            Me.Label402.Size = New System.Drawing.Size(29, 12)
            Me.Label402.TabIndex = 609
            Me.Label402.Text = "分類"
            '
            'Label403
            '
            Me.Label403.AutoSize = True
            Me.Label403.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label403.Location = New System.Drawing.Point(418, 21)
            Me.Label403.Name = "Label403"
            Me.Label403.Size = New System.Drawing.Size(29, 12)
            Me.Label403.TabIndex = 605
            Me.Label403.Text = "分類"
            '
            'Label404
            '
            Me.Label404.AutoSize = True
            Me.Label404.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label404.Location = New System.Drawing.Point(552, 47)
            Me.Label404.Name = "Label404"
            Me.Label404.Size = New System.Drawing.Size(29, 12)
            Me.Label404.TabIndex = 611
            Me.Label404.Text = "名称"
            '
            'Label405
            '
            Me.Label405.AutoSize = True
            Me.Label405.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label405.Location = New System.Drawing.Point(150, 47)
            Me.Label405.Name = "Label405"
            Me.Label405.Size = New System.Drawing.Size(29, 12)
            Me.Label405.TabIndex = 599
            Me.Label405.Text = "名称"
            '
            'ComboBox317
            '
            Me.ComboBox317.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox317.FormattingEnabled = True
            Me.ComboBox317.Location = New System.Drawing.Point(313, 43)
            Me.ComboBox317.Name = "ComboBox317"
            Me.ComboBox317.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox317.TabIndex = 602
            Me.ComboBox317.Tag = ""
            '
            'ComboBox318
            '
            Me.ComboBox318.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox318.FormattingEnabled = True
            Me.ComboBox318.Location = New System.Drawing.Point(179, 17)
            Me.ComboBox318.Name = "ComboBox318"
            Me.ComboBox318.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox318.TabIndex = 596
            Me.ComboBox318.Tag = ""
            '
            'ComboBox319
            '
            Me.ComboBox319.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox319.FormattingEnabled = True
            Me.ComboBox319.Location = New System.Drawing.Point(715, 43)
            Me.ComboBox319.Name = "ComboBox319"
            Me.ComboBox319.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox319.TabIndex = 614
            Me.ComboBox319.Tag = ""
            '
            'ComboBox320
            '
            Me.ComboBox320.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox320.FormattingEnabled = True
            Me.ComboBox320.Location = New System.Drawing.Point(581, 17)
            Me.ComboBox320.Name = "ComboBox320"
            Me.ComboBox320.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox320.TabIndex = 608
            Me.ComboBox320.Tag = ""
            '
            'ComboBox321
            '
            Me.ComboBox321.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox321.FormattingEnabled = True
            Me.ComboBox321.Location = New System.Drawing.Point(447, 43)
            Me.ComboBox321.Name = "ComboBox321"
            Me.ComboBox321.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox321.TabIndex = 606
            Me.ComboBox321.Tag = ""
            '
            'ComboBox322
            '
            Me.ComboBox322.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox322.FormattingEnabled = True
            Me.ComboBox322.Location = New System.Drawing.Point(715, 17)
            Me.ComboBox322.Name = "ComboBox322"
            Me.ComboBox322.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox322.TabIndex = 612
            Me.ComboBox322.Tag = ""
            '
            'ComboBox323
            '
            Me.ComboBox323.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox323.FormattingEnabled = True
            Me.ComboBox323.Location = New System.Drawing.Point(45, 43)
            Me.ComboBox323.Name = "ComboBox323"
            Me.ComboBox323.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox323.TabIndex = 594
            Me.ComboBox323.Tag = ""
            '
            'ComboBox324
            '
            Me.ComboBox324.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox324.FormattingEnabled = True
            Me.ComboBox324.Location = New System.Drawing.Point(313, 17)
            Me.ComboBox324.Name = "ComboBox324"
            Me.ComboBox324.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox324.TabIndex = 600
            Me.ComboBox324.Tag = ""
            '
            'Label406
            '
            Me.Label406.AutoSize = True
            Me.Label406.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label406.Location = New System.Drawing.Point(284, 21)
            Me.Label406.Name = "Label406"
            Me.Label406.Size = New System.Drawing.Size(29, 12)
            Me.Label406.TabIndex = 601
            Me.Label406.Text = "分類"
            '
            'Label407
            '
            Me.Label407.AutoSize = True
            Me.Label407.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label407.Location = New System.Drawing.Point(16, 47)
            Me.Label407.Name = "Label407"
            Me.Label407.Size = New System.Drawing.Size(29, 12)
            Me.Label407.TabIndex = 595
            Me.Label407.Text = "名称"
            '
            'Label408
            '
            Me.Label408.AutoSize = True
            Me.Label408.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label408.Location = New System.Drawing.Point(686, 21)
            Me.Label408.Name = "Label408"
            Me.Label408.Size = New System.Drawing.Size(29, 12)
            Me.Label408.TabIndex = 613
            Me.Label408.Text = "分類"
            '
            'Label409
            '
            Me.Label409.AutoSize = True
            Me.Label409.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label409.Location = New System.Drawing.Point(418, 47)
            Me.Label409.Name = "Label409"
            Me.Label409.Size = New System.Drawing.Size(29, 12)
            Me.Label409.TabIndex = 607
            Me.Label409.Text = "名称"
            '
            'GroupBox51
            '
            Me.GroupBox51.BackColor = System.Drawing.Color.Transparent
            Me.GroupBox51.Controls.Add(Me.ComboBox289)
            Me.GroupBox51.Controls.Add(Me.Label331)
            Me.GroupBox51.Controls.Add(Me.ComboBox290)
            Me.GroupBox51.Controls.Add(Me.ComboBox291)
            Me.GroupBox51.Controls.Add(Me.ComboBox292)
            Me.GroupBox51.Controls.Add(Me.Label332)
            Me.GroupBox51.Controls.Add(Me.Label333)
            Me.GroupBox51.Controls.Add(Me.Label334)
            Me.GroupBox51.Controls.Add(Me.Label335)
            Me.GroupBox51.Controls.Add(Me.Label336)
            Me.GroupBox51.Controls.Add(Me.Label337)
            Me.GroupBox51.Controls.Add(Me.Label338)
            Me.GroupBox51.Controls.Add(Me.ComboBox293)
            Me.GroupBox51.Controls.Add(Me.ComboBox294)
            Me.GroupBox51.Controls.Add(Me.ComboBox295)
            Me.GroupBox51.Controls.Add(Me.ComboBox296)
            Me.GroupBox51.Controls.Add(Me.ComboBox297)
            Me.GroupBox51.Controls.Add(Me.ComboBox298)
            Me.GroupBox51.Controls.Add(Me.ComboBox299)
            Me.GroupBox51.Controls.Add(Me.ComboBox300)
            Me.GroupBox51.Controls.Add(Me.Label339)
            Me.GroupBox51.Controls.Add(Me.Label340)
            Me.GroupBox51.Controls.Add(Me.Label341)
            Me.GroupBox51.Controls.Add(Me.Label342)
            Me.GroupBox51.ForeColor = System.Drawing.SystemColors.ControlText
            Me.GroupBox51.Location = New System.Drawing.Point(16, 169)
            Me.GroupBox51.Name = "GroupBox51"
            Me.GroupBox51.Size = New System.Drawing.Size(829, 70)
            Me.GroupBox51.TabIndex = 623
            Me.GroupBox51.TabStop = False
            Me.GroupBox51.Text = "訪問サービス"
            '
            'ComboBox289
            '
            Me.ComboBox289.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox289.FormattingEnabled = True
            Me.ComboBox289.Location = New System.Drawing.Point(45, 17)
            Me.ComboBox289.Name = "ComboBox289"
            Me.ComboBox289.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox289.TabIndex = 592
            Me.ComboBox289.Tag = ""
            '
            'Label331
            '
            Me.Label331.AutoSize = True
            Me.Label331.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label331.Location = New System.Drawing.Point(16, 21)
            Me.Label331.Name = "Label331"
            Me.Label331.Size = New System.Drawing.Size(29, 12)
            Me.Label331.TabIndex = 593
            Me.Label331.Text = "分類"
            '
            'ComboBox290
            '
            Me.ComboBox290.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox290.FormattingEnabled = True
            Me.ComboBox290.Location = New System.Drawing.Point(581, 43)
            Me.ComboBox290.Name = "ComboBox290"
            Me.ComboBox290.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox290.TabIndex = 610
            Me.ComboBox290.Tag = ""
            '
            'ComboBox291
            '
            Me.ComboBox291.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox291.FormattingEnabled = True
            Me.ComboBox291.Location = New System.Drawing.Point(447, 17)
            Me.ComboBox291.Name = "ComboBox291"
            Me.ComboBox291.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox291.TabIndex = 604
            Me.ComboBox291.Tag = ""
            '
            'ComboBox292
            '
            Me.ComboBox292.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox292.FormattingEnabled = True
            Me.ComboBox292.Location = New System.Drawing.Point(179, 43)
            Me.ComboBox292.Name = "ComboBox292"
            Me.ComboBox292.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox292.TabIndex = 598
            Me.ComboBox292.Tag = ""
            '
            'Label332
            '
            Me.Label332.AutoSize = True
            Me.Label332.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label332.Location = New System.Drawing.Point(284, 47)
            Me.Label332.Name = "Label332"
            Me.Label332.Size = New System.Drawing.Size(29, 12)
            Me.Label332.TabIndex = 603
            Me.Label332.Text = "名称"
            '
            'Label333
            '
            Me.Label333.AutoSize = True
            Me.Label333.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label333.Location = New System.Drawing.Point(150, 21)
            Me.Label333.Name = "Label333"
            Me.Label333.Size = New System.Drawing.Size(29, 12)
            Me.Label333.TabIndex = 597
            Me.Label333.Text = "分類"
            '
            'Label334
            '
            Me.Label334.AutoSize = True
            Me.Label334.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label334.Location = New System.Drawing.Point(686, 47)
            Me.Label334.Name = "Label334"
            Me.Label334.Size = New System.Drawing.Size(29, 12)
            Me.Label334.TabIndex = 615
            Me.Label334.Text = "名称"
            '
            'Label335
            '
            Me.Label335.AutoSize = True
            Me.Label335.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label335.Location = New System.Drawing.Point(552, 21)
            Me.Label335.Name = "Label335"
            Me.Label335.Size = New System.Drawing.Size(29, 12)
            Me.Label335.TabIndex = 609
            Me.Label335.Text = "分類"
            '
            'Label336
            '
            Me.Label336.AutoSize = True
            Me.Label336.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label336.Location = New System.Drawing.Point(418, 21)
            Me.Label336.Name = "Label336"
            Me.Label336.Size = New System.Drawing.Size(29, 12)
            Me.Label336.TabIndex = 605
            Me.Label336.Text = "分類"
            '
            'Label337
            '
            Me.Label337.AutoSize = True
            Me.Label337.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label337.Location = New System.Drawing.Point(552, 47)
            Me.Label337.Name = "Label337"
            Me.Label337.Size = New System.Drawing.Size(29, 12)
            Me.Label337.TabIndex = 611
            Me.Label337.Text = "名称"
            '
            'Label338
            '
            Me.Label338.AutoSize = True
            Me.Label338.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label338.Location = New System.Drawing.Point(150, 47)
            Me.Label338.Name = "Label338"
            Me.Label338.Size = New System.Drawing.Size(29, 12)
            Me.Label338.TabIndex = 599
            Me.Label338.Text = "名称"
            '
            'ComboBox293
            '
            Me.ComboBox293.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox293.FormattingEnabled = True
            Me.ComboBox293.Location = New System.Drawing.Point(313, 43)
            Me.ComboBox293.Name = "ComboBox293"
            Me.ComboBox293.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox293.TabIndex = 602
            Me.ComboBox293.Tag = ""
            '
            'ComboBox294
            '
            Me.ComboBox294.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox294.FormattingEnabled = True
            Me.ComboBox294.Location = New System.Drawing.Point(179, 17)
            Me.ComboBox294.Name = "ComboBox294"
            Me.ComboBox294.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox294.TabIndex = 596
            Me.ComboBox294.Tag = ""
            '
            'ComboBox295
            '
            Me.ComboBox295.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox295.FormattingEnabled = True
            Me.ComboBox295.Location = New System.Drawing.Point(715, 43)
            Me.ComboBox295.Name = "ComboBox295"
            Me.ComboBox295.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox295.TabIndex = 614
            Me.ComboBox295.Tag = ""
            '
            'ComboBox296
            '
            Me.ComboBox296.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox296.FormattingEnabled = True
            Me.ComboBox296.Location = New System.Drawing.Point(581, 17)
            Me.ComboBox296.Name = "ComboBox296"
            Me.ComboBox296.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox296.TabIndex = 608
            Me.ComboBox296.Tag = ""
            '
            'ComboBox297
            '
            Me.ComboBox297.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox297.FormattingEnabled = True
            Me.ComboBox297.Location = New System.Drawing.Point(447, 43)
            Me.ComboBox297.Name = "ComboBox297"
            Me.ComboBox297.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox297.TabIndex = 606
            Me.ComboBox297.Tag = ""
            '
            'ComboBox298
            '
            Me.ComboBox298.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox298.FormattingEnabled = True
            Me.ComboBox298.Location = New System.Drawing.Point(715, 17)
            Me.ComboBox298.Name = "ComboBox298"
            Me.ComboBox298.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox298.TabIndex = 612
            Me.ComboBox298.Tag = ""
            '
            'ComboBox299
            '
            Me.ComboBox299.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox299.FormattingEnabled = True
            Me.ComboBox299.Location = New System.Drawing.Point(45, 43)
            Me.ComboBox299.Name = "ComboBox299"
            Me.ComboBox299.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox299.TabIndex = 594
            Me.ComboBox299.Tag = ""
            '
            'ComboBox300
            '
            Me.ComboBox300.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox300.FormattingEnabled = True
            Me.ComboBox300.Location = New System.Drawing.Point(313, 17)
            Me.ComboBox300.Name = "ComboBox300"
            Me.ComboBox300.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox300.TabIndex = 600
            Me.ComboBox300.Tag = ""
            '
            'Label339
            '
            Me.Label339.AutoSize = True
            Me.Label339.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label339.Location = New System.Drawing.Point(284, 21)
            Me.Label339.Name = "Label339"
            Me.Label339.Size = New System.Drawing.Size(29, 12)
            Me.Label339.TabIndex = 601
            Me.Label339.Text = "分類"
            '
            'Label340
            '
            Me.Label340.AutoSize = True
            Me.Label340.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label340.Location = New System.Drawing.Point(16, 47)
            Me.Label340.Name = "Label340"
            Me.Label340.Size = New System.Drawing.Size(29, 12)
            Me.Label340.TabIndex = 595
            Me.Label340.Text = "名称"
            '
            'Label341
            '
            Me.Label341.AutoSize = True
            Me.Label341.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label341.Location = New System.Drawing.Point(686, 21)
            Me.Label341.Name = "Label341"
            Me.Label341.Size = New System.Drawing.Size(29, 12)
            Me.Label341.TabIndex = 613
            Me.Label341.Text = "分類"
            '
            'Label342
            '
            Me.Label342.AutoSize = True
            Me.Label342.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label342.Location = New System.Drawing.Point(418, 47)
            Me.Label342.Name = "Label342"
            Me.Label342.Size = New System.Drawing.Size(29, 12)
            Me.Label342.TabIndex = 607
            Me.Label342.Text = "名称"
            '
            'GroupBox50
            '
            Me.GroupBox50.BackColor = System.Drawing.Color.Transparent
            Me.GroupBox50.Controls.Add(Me.ComboBox277)
            Me.GroupBox50.Controls.Add(Me.Label318)
            Me.GroupBox50.Controls.Add(Me.ComboBox278)
            Me.GroupBox50.Controls.Add(Me.ComboBox279)
            Me.GroupBox50.Controls.Add(Me.ComboBox280)
            Me.GroupBox50.Controls.Add(Me.Label319)
            Me.GroupBox50.Controls.Add(Me.Label320)
            Me.GroupBox50.Controls.Add(Me.Label321)
            Me.GroupBox50.Controls.Add(Me.Label322)
            Me.GroupBox50.Controls.Add(Me.Label323)
            Me.GroupBox50.Controls.Add(Me.Label325)
            Me.GroupBox50.Controls.Add(Me.Label326)
            Me.GroupBox50.Controls.Add(Me.ComboBox281)
            Me.GroupBox50.Controls.Add(Me.ComboBox282)
            Me.GroupBox50.Controls.Add(Me.ComboBox283)
            Me.GroupBox50.Controls.Add(Me.ComboBox284)
            Me.GroupBox50.Controls.Add(Me.ComboBox285)
            Me.GroupBox50.Controls.Add(Me.ComboBox286)
            Me.GroupBox50.Controls.Add(Me.ComboBox287)
            Me.GroupBox50.Controls.Add(Me.ComboBox288)
            Me.GroupBox50.Controls.Add(Me.Label327)
            Me.GroupBox50.Controls.Add(Me.Label328)
            Me.GroupBox50.Controls.Add(Me.Label329)
            Me.GroupBox50.Controls.Add(Me.Label330)
            Me.GroupBox50.ForeColor = System.Drawing.SystemColors.ControlText
            Me.GroupBox50.Location = New System.Drawing.Point(16, 93)
            Me.GroupBox50.Name = "GroupBox50"
            Me.GroupBox50.Size = New System.Drawing.Size(829, 70)
            Me.GroupBox50.TabIndex = 622
            Me.GroupBox50.TabStop = False
            Me.GroupBox50.Text = "通いサービス"
            '
            'ComboBox277
            '
            Me.ComboBox277.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox277.FormattingEnabled = True
            Me.ComboBox277.Location = New System.Drawing.Point(45, 17)
            Me.ComboBox277.Name = "ComboBox277"
            Me.ComboBox277.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox277.TabIndex = 592
            Me.ComboBox277.Tag = ""
            '
            'Label318
            '
            Me.Label318.AutoSize = True
            Me.Label318.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label318.Location = New System.Drawing.Point(16, 21)
            Me.Label318.Name = "Label318"
            Me.Label318.Size = New System.Drawing.Size(29, 12)
            Me.Label318.TabIndex = 593
            Me.Label318.Text = "分類"
            '
            'ComboBox278
            '
            Me.ComboBox278.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox278.FormattingEnabled = True
            Me.ComboBox278.Location = New System.Drawing.Point(581, 43)
            Me.ComboBox278.Name = "ComboBox278"
            Me.ComboBox278.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox278.TabIndex = 610
            Me.ComboBox278.Tag = ""
            '
            'ComboBox279
            '
            Me.ComboBox279.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox279.FormattingEnabled = True
            Me.ComboBox279.Location = New System.Drawing.Point(447, 17)
            Me.ComboBox279.Name = "ComboBox279"
            Me.ComboBox279.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox279.TabIndex = 604
            Me.ComboBox279.Tag = ""
            '
            'ComboBox280
            '
            Me.ComboBox280.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.ComboBox280.FormattingEnabled = True
            Me.ComboBox280.Location = New System.Drawing.Point(179, 43)
            Me.ComboBox280.Name = "ComboBox280"
            Me.ComboBox280.Size = New System.Drawing.Size(102, 20)
            Me.ComboBox280.TabIndex = 598
            Me.ComboBox280.Tag = ""
            '
            'Label319
            '
            Me.Label319.AutoSize = True
            Me.Label319.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
            Me.Label319.Location = New System.Drawing.Point(284, 47)
            Me.Label319.Name = "Label319"
            Me.Label319.Size = New System.Drawing.Size(29, 12)
            Me.Label319.TabIndex = 603
            Me.Label319.Text = "名称"
            '
            'Label320
            '
            Me.Label320.AutoSize = True
            Me.Label320.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        End Sub

End Class
