Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart21()
        '
        'Label879
        '
        Label879.Size = New System.Drawing.Size(29, 12)
        Label879.TabIndex = 609
        Label879.Text = "分類"
        '
        'Label880
        '
        Label880.AutoSize = True
        Label880.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label880.Location = New System.Drawing.Point(418, 21)
        Label880.Name = "Label880"
        Label880.Size = New System.Drawing.Size(29, 12)
        Label880.TabIndex = 605
        Label880.Text = "分類"
        '
        'Label881
        '
        Label881.AutoSize = True
        Label881.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label881.Location = New System.Drawing.Point(552, 47)
        Label881.Name = "Label881"
        Label881.Size = New System.Drawing.Size(29, 12)
        Label881.TabIndex = 611
        Label881.Text = "名称"
        '
        'Label882
        '
        Label882.AutoSize = True
        Label882.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label882.Location = New System.Drawing.Point(150, 47)
        Label882.Name = "Label882"
        Label882.Size = New System.Drawing.Size(29, 12)
        Label882.TabIndex = 599
        Label882.Text = "名称"
        '
        'ComboBox677
        '
        ComboBox677.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox677.FormattingEnabled = True
        ComboBox677.Location = New System.Drawing.Point(313, 43)
        ComboBox677.Name = "ComboBox677"
        ComboBox677.Size = New System.Drawing.Size(102, 20)
        ComboBox677.TabIndex = 602
        ComboBox677.Tag = ""
        '
        'ComboBox678
        '
        ComboBox678.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox678.FormattingEnabled = True
        ComboBox678.Location = New System.Drawing.Point(179, 17)
        ComboBox678.Name = "ComboBox678"
        ComboBox678.Size = New System.Drawing.Size(102, 20)
        ComboBox678.TabIndex = 596
        ComboBox678.Tag = ""
        '
        'ComboBox679
        '
        ComboBox679.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox679.FormattingEnabled = True
        ComboBox679.Location = New System.Drawing.Point(715, 43)
        ComboBox679.Name = "ComboBox679"
        ComboBox679.Size = New System.Drawing.Size(102, 20)
        ComboBox679.TabIndex = 614
        ComboBox679.Tag = ""
        '
        'ComboBox680
        '
        ComboBox680.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox680.FormattingEnabled = True
        ComboBox680.Location = New System.Drawing.Point(581, 17)
        ComboBox680.Name = "ComboBox680"
        ComboBox680.Size = New System.Drawing.Size(102, 20)
        ComboBox680.TabIndex = 608
        ComboBox680.Tag = ""
        '
        'ComboBox681
        '
        ComboBox681.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox681.FormattingEnabled = True
        ComboBox681.Location = New System.Drawing.Point(447, 43)
        ComboBox681.Name = "ComboBox681"
        ComboBox681.Size = New System.Drawing.Size(102, 20)
        ComboBox681.TabIndex = 606
        ComboBox681.Tag = ""
        '
        'ComboBox682
        '
        ComboBox682.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox682.FormattingEnabled = True
        ComboBox682.Location = New System.Drawing.Point(715, 17)
        ComboBox682.Name = "ComboBox682"
        ComboBox682.Size = New System.Drawing.Size(102, 20)
        ComboBox682.TabIndex = 612
        ComboBox682.Tag = ""
        '
        'ComboBox683
        '
        ComboBox683.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox683.FormattingEnabled = True
        ComboBox683.Location = New System.Drawing.Point(45, 43)
        ComboBox683.Name = "ComboBox683"
        ComboBox683.Size = New System.Drawing.Size(102, 20)
        ComboBox683.TabIndex = 594
        ComboBox683.Tag = ""
        '
        'ComboBox684
        '
        ComboBox684.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox684.FormattingEnabled = True
        ComboBox684.Location = New System.Drawing.Point(313, 17)
        ComboBox684.Name = "ComboBox684"
        ComboBox684.Size = New System.Drawing.Size(102, 20)
        ComboBox684.TabIndex = 600
        ComboBox684.Tag = ""
        '
        'Label883
        '
        Label883.AutoSize = True
        Label883.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label883.Location = New System.Drawing.Point(284, 21)
        Label883.Name = "Label883"
        Label883.Size = New System.Drawing.Size(29, 12)
        Label883.TabIndex = 601
        Label883.Text = "分類"
        '
        'Label884
        '
        Label884.AutoSize = True
        Label884.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label884.Location = New System.Drawing.Point(16, 47)
        Label884.Name = "Label884"
        Label884.Size = New System.Drawing.Size(29, 12)
        Label884.TabIndex = 595
        Label884.Text = "名称"
        '
        'Label885
        '
        Label885.AutoSize = True
        Label885.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label885.Location = New System.Drawing.Point(686, 21)
        Label885.Name = "Label885"
        Label885.Size = New System.Drawing.Size(29, 12)
        Label885.TabIndex = 613
        Label885.Text = "分類"
        '
        'Label886
        '
        Label886.AutoSize = True
        Label886.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label886.Location = New System.Drawing.Point(418, 47)
        Label886.Name = "Label886"
        Label886.Size = New System.Drawing.Size(29, 12)
        Label886.TabIndex = 607
        Label886.Text = "名称"
        '
        'GroupBox118
        '
        GroupBox118.BackColor = System.Drawing.Color.Transparent
        GroupBox118.Controls.Add(ComboBox685)
        GroupBox118.Controls.Add(Label887)
        GroupBox118.Controls.Add(ComboBox686)
        GroupBox118.Controls.Add(ComboBox687)
        GroupBox118.Controls.Add(ComboBox688)
        GroupBox118.Controls.Add(Label888)
        GroupBox118.Controls.Add(Label889)
        GroupBox118.Controls.Add(Label890)
        GroupBox118.Controls.Add(Label891)
        GroupBox118.Controls.Add(Label892)
        GroupBox118.Controls.Add(Label893)
        GroupBox118.Controls.Add(Label894)
        GroupBox118.Controls.Add(ComboBox689)
        GroupBox118.Controls.Add(ComboBox690)
        GroupBox118.Controls.Add(ComboBox691)
        GroupBox118.Controls.Add(ComboBox692)
        GroupBox118.Controls.Add(ComboBox693)
        GroupBox118.Controls.Add(ComboBox694)
        GroupBox118.Controls.Add(ComboBox695)
        GroupBox118.Controls.Add(ComboBox696)
        GroupBox118.Controls.Add(Label895)
        GroupBox118.Controls.Add(Label896)
        GroupBox118.Controls.Add(Label897)
        GroupBox118.Controls.Add(Label898)
        GroupBox118.ForeColor = System.Drawing.Color.Gray
        GroupBox118.Location = New System.Drawing.Point(16, 322)
        GroupBox118.Name = "GroupBox118"
        GroupBox118.Size = New System.Drawing.Size(829, 69)
        GroupBox118.TabIndex = 619
        GroupBox118.TabStop = False
        GroupBox118.Text = "訪問(看護)サービス"
        '
        'ComboBox685
        '
        ComboBox685.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox685.FormattingEnabled = True
        ComboBox685.Location = New System.Drawing.Point(45, 17)
        ComboBox685.Name = "ComboBox685"
        ComboBox685.Size = New System.Drawing.Size(102, 20)
        ComboBox685.TabIndex = 592
        ComboBox685.Tag = ""
        '
        'Label887
        '
        Label887.AutoSize = True
        Label887.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label887.Location = New System.Drawing.Point(16, 21)
        Label887.Name = "Label887"
        Label887.Size = New System.Drawing.Size(29, 12)
        Label887.TabIndex = 593
        Label887.Text = "分類"
        '
        'ComboBox686
        '
        ComboBox686.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox686.FormattingEnabled = True
        ComboBox686.Location = New System.Drawing.Point(179, 43)
        ComboBox686.Name = "ComboBox686"
        ComboBox686.Size = New System.Drawing.Size(102, 20)
        ComboBox686.TabIndex = 598
        ComboBox686.Tag = ""
        '
        'ComboBox687
        '
        ComboBox687.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox687.FormattingEnabled = True
        ComboBox687.Location = New System.Drawing.Point(447, 17)
        ComboBox687.Name = "ComboBox687"
        ComboBox687.Size = New System.Drawing.Size(102, 20)
        ComboBox687.TabIndex = 604
        ComboBox687.Tag = ""
        '
        'ComboBox688
        '
        ComboBox688.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox688.FormattingEnabled = True
        ComboBox688.Location = New System.Drawing.Point(581, 43)
        ComboBox688.Name = "ComboBox688"
        ComboBox688.Size = New System.Drawing.Size(102, 20)
        ComboBox688.TabIndex = 610
        ComboBox688.Tag = ""
        '
        'Label888
        '
        Label888.AutoSize = True
        Label888.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label888.Location = New System.Drawing.Point(686, 47)
        Label888.Name = "Label888"
        Label888.Size = New System.Drawing.Size(29, 12)
        Label888.TabIndex = 615
        Label888.Text = "名称"
        '
        'Label889
        '
        Label889.AutoSize = True
        Label889.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label889.Location = New System.Drawing.Point(552, 21)
        Label889.Name = "Label889"
        Label889.Size = New System.Drawing.Size(29, 12)
        Label889.TabIndex = 609
        Label889.Text = "分類"
        '
        'Label890
        '
        Label890.AutoSize = True
        Label890.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label890.Location = New System.Drawing.Point(284, 47)
        Label890.Name = "Label890"
        Label890.Size = New System.Drawing.Size(29, 12)
        Label890.TabIndex = 603
        Label890.Text = "名称"
        '
        'Label891
        '
        Label891.AutoSize = True
        Label891.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label891.Location = New System.Drawing.Point(150, 21)
        Label891.Name = "Label891"
        Label891.Size = New System.Drawing.Size(29, 12)
        Label891.TabIndex = 597
        Label891.Text = "分類"
        '
        'Label892
        '
        Label892.AutoSize = True
        Label892.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label892.Location = New System.Drawing.Point(150, 47)
        Label892.Name = "Label892"
        Label892.Size = New System.Drawing.Size(29, 12)
        Label892.TabIndex = 599
        Label892.Text = "名称"
        '
        'Label893
        '
        Label893.AutoSize = True
        Label893.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label893.Location = New System.Drawing.Point(418, 21)
        Label893.Name = "Label893"
        Label893.Size = New System.Drawing.Size(29, 12)
        Label893.TabIndex = 605
        Label893.Text = "分類"
        '
        'Label894
        '
        Label894.AutoSize = True
        Label894.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label894.Location = New System.Drawing.Point(552, 47)
        Label894.Name = "Label894"
        Label894.Size = New System.Drawing.Size(29, 12)
        Label894.TabIndex = 611
        Label894.Text = "名称"
        '
        'ComboBox689
        '
        ComboBox689.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox689.FormattingEnabled = True
        ComboBox689.Location = New System.Drawing.Point(715, 43)
        ComboBox689.Name = "ComboBox689"
        ComboBox689.Size = New System.Drawing.Size(102, 20)
        ComboBox689.TabIndex = 614
        ComboBox689.Tag = ""
        '
        'ComboBox690
        '
        ComboBox690.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox690.FormattingEnabled = True
        ComboBox690.Location = New System.Drawing.Point(581, 17)
        ComboBox690.Name = "ComboBox690"
        ComboBox690.Size = New System.Drawing.Size(102, 20)
        ComboBox690.TabIndex = 608
        ComboBox690.Tag = ""
        '
        'ComboBox691
        '
        ComboBox691.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox691.FormattingEnabled = True
        ComboBox691.Location = New System.Drawing.Point(313, 43)
        ComboBox691.Name = "ComboBox691"
        ComboBox691.Size = New System.Drawing.Size(102, 20)
        ComboBox691.TabIndex = 602
        ComboBox691.Tag = ""
        '
        'ComboBox692
        '
        ComboBox692.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox692.FormattingEnabled = True
        ComboBox692.Location = New System.Drawing.Point(179, 17)
        ComboBox692.Name = "ComboBox692"
        ComboBox692.Size = New System.Drawing.Size(102, 20)
        ComboBox692.TabIndex = 596
        ComboBox692.Tag = ""
        '
        'ComboBox693
        '
        ComboBox693.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox693.FormattingEnabled = True
        ComboBox693.Location = New System.Drawing.Point(45, 43)
        ComboBox693.Name = "ComboBox693"
        ComboBox693.Size = New System.Drawing.Size(102, 20)
        ComboBox693.TabIndex = 594
        ComboBox693.Tag = ""
        '
        'ComboBox694
        '
        ComboBox694.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox694.FormattingEnabled = True
        ComboBox694.Location = New System.Drawing.Point(313, 17)
        ComboBox694.Name = "ComboBox694"
        ComboBox694.Size = New System.Drawing.Size(102, 20)
        ComboBox694.TabIndex = 600
        ComboBox694.Tag = ""
        '
        'ComboBox695
        '
        ComboBox695.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox695.FormattingEnabled = True
        ComboBox695.Location = New System.Drawing.Point(447, 43)
        ComboBox695.Name = "ComboBox695"
        ComboBox695.Size = New System.Drawing.Size(102, 20)
        ComboBox695.TabIndex = 606
        ComboBox695.Tag = ""
        '
        'ComboBox696
        '
        ComboBox696.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox696.FormattingEnabled = True
        ComboBox696.Location = New System.Drawing.Point(715, 17)
        ComboBox696.Name = "ComboBox696"
        ComboBox696.Size = New System.Drawing.Size(102, 20)
        ComboBox696.TabIndex = 612
        ComboBox696.Tag = ""
        '
        'Label895
        '
        Label895.AutoSize = True
        Label895.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label895.Location = New System.Drawing.Point(686, 21)
        Label895.Name = "Label895"
        Label895.Size = New System.Drawing.Size(29, 12)
        Label895.TabIndex = 613
        Label895.Text = "分類"
        '
        'Label896
        '
        Label896.AutoSize = True
        Label896.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label896.Location = New System.Drawing.Point(418, 47)
        Label896.Name = "Label896"
        Label896.Size = New System.Drawing.Size(29, 12)
        Label896.TabIndex = 607
        Label896.Text = "名称"
        '
        'Label897
        '
        Label897.AutoSize = True
        Label897.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label897.Location = New System.Drawing.Point(284, 21)
        Label897.Name = "Label897"
        Label897.Size = New System.Drawing.Size(29, 12)
        Label897.TabIndex = 601
        Label897.Text = "分類"
        '
        'Label898
        '
        Label898.AutoSize = True
        Label898.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label898.Location = New System.Drawing.Point(16, 47)
        Label898.Name = "Label898"
        Label898.Size = New System.Drawing.Size(29, 12)
        Label898.TabIndex = 595
        Label898.Text = "名称"
        '
        'GroupBox119
        '
        GroupBox119.BackColor = System.Drawing.Color.Transparent
        GroupBox119.Controls.Add(ComboBox697)
        GroupBox119.Controls.Add(Label899)
        GroupBox119.Controls.Add(ComboBox698)
        GroupBox119.Controls.Add(ComboBox699)
        GroupBox119.Controls.Add(ComboBox700)
        GroupBox119.Controls.Add(Label900)
        GroupBox119.Controls.Add(Label901)
        GroupBox119.Controls.Add(Label902)
        GroupBox119.Controls.Add(Label903)
        GroupBox119.Controls.Add(Label904)
        GroupBox119.Controls.Add(Label905)
        GroupBox119.Controls.Add(Label906)
        GroupBox119.Controls.Add(ComboBox701)
        GroupBox119.Controls.Add(ComboBox702)
        GroupBox119.Controls.Add(ComboBox703)
        GroupBox119.Controls.Add(ComboBox704)
        GroupBox119.Controls.Add(ComboBox705)
        GroupBox119.Controls.Add(ComboBox706)
        GroupBox119.Controls.Add(ComboBox707)
        GroupBox119.Controls.Add(ComboBox708)
        GroupBox119.Controls.Add(Label907)
        GroupBox119.Controls.Add(Label908)
        GroupBox119.Controls.Add(Label909)
        GroupBox119.Controls.Add(Label910)
        GroupBox119.ForeColor = System.Drawing.Color.Gray
        GroupBox119.Location = New System.Drawing.Point(16, 169)
        GroupBox119.Name = "GroupBox119"
        GroupBox119.Size = New System.Drawing.Size(829, 70)
        GroupBox119.TabIndex = 618
        GroupBox119.TabStop = False
        GroupBox119.Text = "訪問サービス"
        '
        'ComboBox697
        '
        ComboBox697.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox697.FormattingEnabled = True
        ComboBox697.Location = New System.Drawing.Point(45, 17)
        ComboBox697.Name = "ComboBox697"
        ComboBox697.Size = New System.Drawing.Size(102, 20)
        ComboBox697.TabIndex = 592
        ComboBox697.Tag = ""
        '
        'Label899
        '
        Label899.AutoSize = True
        Label899.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label899.Location = New System.Drawing.Point(16, 21)
        Label899.Name = "Label899"
        Label899.Size = New System.Drawing.Size(29, 12)
        Label899.TabIndex = 593
        Label899.Text = "分類"
        '
        'ComboBox698
        '
        ComboBox698.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox698.FormattingEnabled = True
        ComboBox698.Location = New System.Drawing.Point(179, 43)
        ComboBox698.Name = "ComboBox698"
        ComboBox698.Size = New System.Drawing.Size(102, 20)
        ComboBox698.TabIndex = 598
        ComboBox698.Tag = ""
        '
        'ComboBox699
        '
        ComboBox699.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox699.FormattingEnabled = True
        ComboBox699.Location = New System.Drawing.Point(447, 17)
        ComboBox699.Name = "ComboBox699"
        ComboBox699.Size = New System.Drawing.Size(102, 20)
        ComboBox699.TabIndex = 604
        ComboBox699.Tag = ""
        '
        'ComboBox700
        '
        ComboBox700.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox700.FormattingEnabled = True
        ComboBox700.Location = New System.Drawing.Point(581, 43)
        ComboBox700.Name = "ComboBox700"
        ComboBox700.Size = New System.Drawing.Size(102, 20)
        ComboBox700.TabIndex = 610
        ComboBox700.Tag = ""
        '
        'Label900
        '
        Label900.AutoSize = True
        Label900.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label900.Location = New System.Drawing.Point(686, 47)
        Label900.Name = "Label900"
        Label900.Size = New System.Drawing.Size(29, 12)
        Label900.TabIndex = 615
        Label900.Text = "名称"
        '
        'Label901
        '
        Label901.AutoSize = True
        Label901.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label901.Location = New System.Drawing.Point(552, 21)
        Label901.Name = "Label901"
        Label901.Size = New System.Drawing.Size(29, 12)
        Label901.TabIndex = 609
        Label901.Text = "分類"
        '
        'Label902
        '
        Label902.AutoSize = True
        Label902.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label902.Location = New System.Drawing.Point(284, 47)
        Label902.Name = "Label902"
        Label902.Size = New System.Drawing.Size(29, 12)
        Label902.TabIndex = 603
        Label902.Text = "名称"
        '
        'Label903
        '
        Label903.AutoSize = True
        Label903.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label903.Location = New System.Drawing.Point(150, 21)
        Label903.Name = "Label903"
        Label903.Size = New System.Drawing.Size(29, 12)
        Label903.TabIndex = 597
        Label903.Text = "分類"
        '
        'Label904
        '
        Label904.AutoSize = True
        Label904.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label904.Location = New System.Drawing.Point(150, 47)
        Label904.Name = "Label904"
        Label904.Size = New System.Drawing.Size(29, 12)
        Label904.TabIndex = 599
        Label904.Text = "名称"
        '
        'Label905
        '
        Label905.AutoSize = True
        Label905.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label905.Location = New System.Drawing.Point(418, 21)
        Label905.Name = "Label905"
        Label905.Size = New System.Drawing.Size(29, 12)
        Label905.TabIndex = 605
        Label905.Text = "分類"
        '
        'Label906
        '
        Label906.AutoSize = True
        Label906.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label906.Location = New System.Drawing.Point(552, 47)
        Label906.Name = "Label906"
        Label906.Size = New System.Drawing.Size(29, 12)
        Label906.TabIndex = 611
        Label906.Text = "名称"
        '
        'ComboBox701
        '
        ComboBox701.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox701.FormattingEnabled = True
        ComboBox701.Location = New System.Drawing.Point(715, 43)
        ComboBox701.Name = "ComboBox701"
        ComboBox701.Size = New System.Drawing.Size(102, 20)
        ComboBox701.TabIndex = 614
        ComboBox701.Tag = ""
        '
        'ComboBox702
        '
        ComboBox702.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox702.FormattingEnabled = True
        ComboBox702.Location = New System.Drawing.Point(581, 17)
        ComboBox702.Name = "ComboBox702"
        ComboBox702.Size = New System.Drawing.Size(102, 20)
        ComboBox702.TabIndex = 608
        ComboBox702.Tag = ""
        '
        'ComboBox703
        '
        ComboBox703.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox703.FormattingEnabled = True
        ComboBox703.Location = New System.Drawing.Point(313, 43)
        ComboBox703.Name = "ComboBox703"
        ComboBox703.Size = New System.Drawing.Size(102, 20)
        ComboBox703.TabIndex = 602
        ComboBox703.Tag = ""
        '
        'ComboBox704
        '
        ComboBox704.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox704.FormattingEnabled = True
        ComboBox704.Location = New System.Drawing.Point(179, 17)
        ComboBox704.Name = "ComboBox704"
        ComboBox704.Size = New System.Drawing.Size(102, 20)
        ComboBox704.TabIndex = 596
        ComboBox704.Tag = ""
        '
        'ComboBox705
        '
        ComboBox705.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox705.FormattingEnabled = True
        ComboBox705.Location = New System.Drawing.Point(45, 43)
        ComboBox705.Name = "ComboBox705"
        ComboBox705.Size = New System.Drawing.Size(102, 20)
        ComboBox705.TabIndex = 594
        ComboBox705.Tag = ""
        '
        'ComboBox706
        '
        ComboBox706.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox706.FormattingEnabled = True
        ComboBox706.Location = New System.Drawing.Point(313, 17)
        ComboBox706.Name = "ComboBox706"
        ComboBox706.Size = New System.Drawing.Size(102, 20)
        ComboBox706.TabIndex = 600
        ComboBox706.Tag = ""
        '
        'ComboBox707
        '
        ComboBox707.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox707.FormattingEnabled = True
        ComboBox707.Location = New System.Drawing.Point(447, 43)
        ComboBox707.Name = "ComboBox707"
        ComboBox707.Size = New System.Drawing.Size(102, 20)
        ComboBox707.TabIndex = 606
        ComboBox707.Tag = ""
        '
        'ComboBox708
        '
        ComboBox708.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox708.FormattingEnabled = True
        ComboBox708.Location = New System.Drawing.Point(715, 17)
        ComboBox708.Name = "ComboBox708"
        ComboBox708.Size = New System.Drawing.Size(102, 20)
        ComboBox708.TabIndex = 612
        ComboBox708.Tag = ""
        '
        'Label907
        '
        Label907.AutoSize = True
        Label907.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label907.Location = New System.Drawing.Point(686, 21)
        Label907.Name = "Label907"
        Label907.Size = New System.Drawing.Size(29, 12)
        Label907.TabIndex = 613
        Label907.Text = "分類"
        '
        'Label908
        '
        Label908.AutoSize = True
        Label908.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label908.Location = New System.Drawing.Point(418, 47)
        Label908.Name = "Label908"
        Label908.Size = New System.Drawing.Size(29, 12)
        Label908.TabIndex = 607
        Label908.Text = "名称"
        '
        'Label909
        '
        Label909.AutoSize = True
        Label909.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label909.Location = New System.Drawing.Point(284, 21)
        Label909.Name = "Label909"
        Label909.Size = New System.Drawing.Size(29, 12)
        Label909.TabIndex = 601
        Label909.Text = "分類"
        '
        'Label910
        '
        Label910.AutoSize = True
        Label910.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label910.Location = New System.Drawing.Point(16, 47)
        Label910.Name = "Label910"
        Label910.Size = New System.Drawing.Size(29, 12)
        Label910.TabIndex = 595
        Label910.Text = "名称"
        '
        'GroupBox120
        '
        GroupBox120.BackColor = System.Drawing.Color.Transparent
        GroupBox120.Controls.Add(ComboBox709)
        GroupBox120.Controls.Add(Label911)
        GroupBox120.Controls.Add(ComboBox710)
        GroupBox120.Controls.Add(ComboBox711)
        GroupBox120.Controls.Add(ComboBox712)
        GroupBox120.Controls.Add(Label912)
        GroupBox120.Controls.Add(Label913)
        GroupBox120.Controls.Add(Label914)
        GroupBox120.Controls.Add(Label915)
        GroupBox120.Controls.Add(Label916)
        GroupBox120.Controls.Add(Label917)
        GroupBox120.Controls.Add(Label918)
        GroupBox120.Controls.Add(ComboBox713)
        GroupBox120.Controls.Add(ComboBox714)
        GroupBox120.Controls.Add(ComboBox715)
        GroupBox120.Controls.Add(ComboBox716)
        GroupBox120.Controls.Add(ComboBox717)
        GroupBox120.Controls.Add(ComboBox718)
        GroupBox120.Controls.Add(ComboBox719)
        GroupBox120.Controls.Add(ComboBox720)
        GroupBox120.Controls.Add(Label919)
        GroupBox120.Controls.Add(Label920)
        GroupBox120.Controls.Add(Label921)
        GroupBox120.Controls.Add(Label922)
        GroupBox120.ForeColor = System.Drawing.Color.Gray
        GroupBox120.Location = New System.Drawing.Point(16, 93)
        GroupBox120.Name = "GroupBox120"
        GroupBox120.Size = New System.Drawing.Size(829, 70)
        GroupBox120.TabIndex = 617
        GroupBox120.TabStop = False
        GroupBox120.Text = "通いサービス"
        '
        'ComboBox709
        '
        ComboBox709.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox709.FormattingEnabled = True
        ComboBox709.Location = New System.Drawing.Point(45, 17)
        ComboBox709.Name = "ComboBox709"
        ComboBox709.Size = New System.Drawing.Size(102, 20)
        ComboBox709.TabIndex = 592
        ComboBox709.Tag = ""
        '
        'Label911
        '
        Label911.AutoSize = True
        Label911.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label911.Location = New System.Drawing.Point(16, 21)
        Label911.Name = "Label911"
        Label911.Size = New System.Drawing.Size(29, 12)
        Label911.TabIndex = 593
        Label911.Text = "分類"
        '
        'ComboBox710
        '
        ComboBox710.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox710.FormattingEnabled = True
        ComboBox710.Location = New System.Drawing.Point(179, 43)
        ComboBox710.Name = "ComboBox710"
        ComboBox710.Size = New System.Drawing.Size(102, 20)
        ComboBox710.TabIndex = 598
        ComboBox710.Tag = ""
        '
        'ComboBox711
        '
        ComboBox711.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox711.FormattingEnabled = True
        ComboBox711.Location = New System.Drawing.Point(447, 17)
        ComboBox711.Name = "ComboBox711"
        ComboBox711.Size = New System.Drawing.Size(102, 20)
        ComboBox711.TabIndex = 604
        ComboBox711.Tag = ""
        '
        'ComboBox712
        '
        ComboBox712.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox712.FormattingEnabled = True
        ComboBox712.Location = New System.Drawing.Point(581, 43)
        ComboBox712.Name = "ComboBox712"
        ComboBox712.Size = New System.Drawing.Size(102, 20)
        ComboBox712.TabIndex = 610
        ComboBox712.Tag = ""
        '
        'Label912
        '
        Label912.AutoSize = True
        Label912.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label912.Location = New System.Drawing.Point(686, 47)
        Label912.Name = "Label912"
        Label912.Size = New System.Drawing.Size(29, 12)
        Label912.TabIndex = 615
        Label912.Text = "名称"
        '
        'Label913
        '
        Label913.AutoSize = True
        Label913.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label913.Location = New System.Drawing.Point(552, 21)
        Label913.Name = "Label913"
        Label913.Size = New System.Drawing.Size(29, 12)
        Label913.TabIndex = 609
        Label913.Text = "分類"
        '
        'Label914
        '
        Label914.AutoSize = True
        Label914.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label914.Location = New System.Drawing.Point(284, 47)
        Label914.Name = "Label914"
        Label914.Size = New System.Drawing.Size(29, 12)
        Label914.TabIndex = 603
        Label914.Text = "名称"
        '
        'Label915
        '
        Label915.AutoSize = True
        Label915.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label915.Location = New System.Drawing.Point(150, 21)
        Label915.Name = "Label915"
        Label915.Size = New System.Drawing.Size(29, 12)
        Label915.TabIndex = 597
        Label915.Text = "分類"
        '
        'Label916
        '
        Label916.AutoSize = True
        Label916.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label916.Location = New System.Drawing.Point(150, 47)
        Label916.Name = "Label916"
        Label916.Size = New System.Drawing.Size(29, 12)
        Label916.TabIndex = 599
        Label916.Text = "名称"
        '
        'Label917
        '
        Label917.AutoSize = True
        Label917.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label917.Location = New System.Drawing.Point(418, 21)
        Label917.Name = "Label917"
        Label917.Size = New System.Drawing.Size(29, 12)
        Label917.TabIndex = 605
        Label917.Text = "分類"
        '
        'Label918
        '
        Label918.AutoSize = True
        Label918.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label918.Location = New System.Drawing.Point(552, 47)
        Label918.Name = "Label918"
        Label918.Size = New System.Drawing.Size(29, 12)
        Label918.TabIndex = 611
        Label918.Text = "名称"
        '
        'ComboBox713
        '
        ComboBox713.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox713.FormattingEnabled = True
        ComboBox713.Location = New System.Drawing.Point(715, 43)
        ComboBox713.Name = "ComboBox713"
        ComboBox713.Size = New System.Drawing.Size(102, 20)
        ComboBox713.TabIndex = 614
        ComboBox713.Tag = ""
        '
        'ComboBox714
        '
        ComboBox714.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox714.FormattingEnabled = True
        ComboBox714.Location = New System.Drawing.Point(581, 17)
        ComboBox714.Name = "ComboBox714"
        ComboBox714.Size = New System.Drawing.Size(102, 20)
        ComboBox714.TabIndex = 608
        ComboBox714.Tag = ""
        '
        'ComboBox715
        '
        ComboBox715.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox715.FormattingEnabled = True
        ComboBox715.Location = New System.Drawing.Point(313, 43)
        ComboBox715.Name = "ComboBox715"
        ComboBox715.Size = New System.Drawing.Size(102, 20)
        ComboBox715.TabIndex = 602
        ComboBox715.Tag = ""
        '
        'ComboBox716
        '
        ComboBox716.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox716.FormattingEnabled = True
        ComboBox716.Location = New System.Drawing.Point(179, 17)
        ComboBox716.Name = "ComboBox716"
        ComboBox716.Size = New System.Drawing.Size(102, 20)
        ComboBox716.TabIndex = 596
        ComboBox716.Tag = ""
        '
        'ComboBox717
        '
        ComboBox717.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox717.FormattingEnabled = True
        ComboBox717.Location = New System.Drawing.Point(45, 43)
        ComboBox717.Name = "ComboBox717"
        ComboBox717.Size = New System.Drawing.Size(102, 20)
        ComboBox717.TabIndex = 594
        ComboBox717.Tag = ""
        '
        'ComboBox718
        '
        ComboBox718.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox718.FormattingEnabled = True
        ComboBox718.Location = New System.Drawing.Point(313, 17)
        ComboBox718.Name = "ComboBox718"
        ComboBox718.Size = New System.Drawing.Size(102, 20)
        ComboBox718.TabIndex = 600
        ComboBox718.Tag = ""
        '
        'ComboBox719
        '
        ComboBox719.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox719.FormattingEnabled = True
        ComboBox719.Location = New System.Drawing.Point(447, 43)
        ComboBox719.Name = "ComboBox719"
        ComboBox719.Size = New System.Drawing.Size(102, 20)
        ComboBox719.TabIndex = 606
        ComboBox719.Tag = ""
        '
        'ComboBox720
        '
        ComboBox720.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox720.FormattingEnabled = True
        ComboBox720.Location = New System.Drawing.Point(715, 17)
        ComboBox720.Name = "ComboBox720"
        ComboBox720.Size = New System.Drawing.Size(102, 20)
        ComboBox720.TabIndex = 612
        ComboBox720.Tag = ""
        '
        'Label919
        '
        Label919.AutoSize = True
        Label919.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label919.Location = New System.Drawing.Point(686, 21)
        Label919.Name = "Label919"
        Label919.Size = New System.Drawing.Size(29, 12)
        Label919.TabIndex = 613
        Label919.Text = "分類"
        '
        'Label920
        '
        Label920.AutoSize = True
        Label920.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label920.Location = New System.Drawing.Point(418, 47)
        Label920.Name = "Label920"
        Label920.Size = New System.Drawing.Size(29, 12)
        Label920.TabIndex = 607
        Label920.Text = "名称"
        '
        'Label921
        '
        Label921.AutoSize = True
        Label921.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label921.Location = New System.Drawing.Point(284, 21)
        Label921.Name = "Label921"
        Label921.Size = New System.Drawing.Size(29, 12)
        Label921.TabIndex = 601
        Label921.Text = "分類"
        '
        'Label922
        '
        Label922.AutoSize = True
        Label922.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label922.Location = New System.Drawing.Point(16, 47)
        Label922.Name = "Label922"
        Label922.Size = New System.Drawing.Size(29, 12)
        Label922.TabIndex = 595
        Label922.Text = "名称"
        '
        'GroupBox121
        '
        GroupBox121.BackColor = System.Drawing.Color.Transparent
        GroupBox121.Controls.Add(ComboBox721)
        GroupBox121.Controls.Add(Label923)
        GroupBox121.Controls.Add(ComboBox722)
        GroupBox121.Controls.Add(ComboBox723)
        GroupBox121.Controls.Add(ComboBox724)
        GroupBox121.Controls.Add(Label924)
        GroupBox121.Controls.Add(Label925)
        GroupBox121.Controls.Add(Label926)
        GroupBox121.Controls.Add(Label927)
        GroupBox121.Controls.Add(Label928)
        GroupBox121.Controls.Add(Label929)
        GroupBox121.Controls.Add(Label930)
        GroupBox121.Controls.Add(ComboBox725)
        GroupBox121.Controls.Add(ComboBox726)
        GroupBox121.Controls.Add(ComboBox727)
        GroupBox121.Controls.Add(ComboBox728)
        GroupBox121.Controls.Add(ComboBox729)
        GroupBox121.Controls.Add(ComboBox730)
        GroupBox121.Controls.Add(ComboBox731)
        GroupBox121.Controls.Add(ComboBox732)
        GroupBox121.Controls.Add(Label931)
        GroupBox121.Controls.Add(Label932)
        GroupBox121.Controls.Add(Label933)
        GroupBox121.Controls.Add(Label934)
        GroupBox121.ForeColor = System.Drawing.Color.Gray
        GroupBox121.Location = New System.Drawing.Point(16, 18)
        GroupBox121.Name = "GroupBox121"
        GroupBox121.Size = New System.Drawing.Size(829, 70)
        GroupBox121.TabIndex = 616
        GroupBox121.TabStop = False
        GroupBox121.Text = "宿泊サービス"
        '
        'ComboBox721
        '
        ComboBox721.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox721.FormattingEnabled = True
        ComboBox721.Location = New System.Drawing.Point(45, 17)
        ComboBox721.Name = "ComboBox721"
        ComboBox721.Size = New System.Drawing.Size(102, 20)
        ComboBox721.TabIndex = 592
        ComboBox721.Tag = ""
        '
        'Label923
        '
        Label923.AutoSize = True
        Label923.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label923.Location = New System.Drawing.Point(16, 21)
        Label923.Name = "Label923"
        Label923.Size = New System.Drawing.Size(29, 12)
        Label923.TabIndex = 593
        Label923.Text = "分類"
        '
        'ComboBox722
        '
        ComboBox722.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox722.FormattingEnabled = True
        ComboBox722.Location = New System.Drawing.Point(179, 43)
        ComboBox722.Name = "ComboBox722"
        ComboBox722.Size = New System.Drawing.Size(102, 20)
        ComboBox722.TabIndex = 598
        ComboBox722.Tag = ""
        '
        'ComboBox723
        '
        ComboBox723.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox723.FormattingEnabled = True
        ComboBox723.Location = New System.Drawing.Point(447, 17)
        ComboBox723.Name = "ComboBox723"
        ComboBox723.Size = New System.Drawing.Size(102, 20)
        ComboBox723.TabIndex = 604
        ComboBox723.Tag = ""
        '
        'ComboBox724
        '
        ComboBox724.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox724.FormattingEnabled = True
        ComboBox724.Location = New System.Drawing.Point(581, 43)
        ComboBox724.Name = "ComboBox724"
        ComboBox724.Size = New System.Drawing.Size(102, 20)
        ComboBox724.TabIndex = 610
        ComboBox724.Tag = ""
        '
        'Label924
        '
        Label924.AutoSize = True
        Label924.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label924.Location = New System.Drawing.Point(686, 47)
        Label924.Name = "Label924"
        Label924.Size = New System.Drawing.Size(29, 12)
        Label924.TabIndex = 615
        Label924.Text = "名称"
        '
        'Label925
        '
        Label925.AutoSize = True
        Label925.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label925.Location = New System.Drawing.Point(552, 21)
        Label925.Name = "Label925"
        Label925.Size = New System.Drawing.Size(29, 12)
        Label925.TabIndex = 609
        Label925.Text = "分類"
        '
        'Label926
        '
        Label926.AutoSize = True
        Label926.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label926.Location = New System.Drawing.Point(284, 47)
        Label926.Name = "Label926"
        Label926.Size = New System.Drawing.Size(29, 12)
        Label926.TabIndex = 603
        Label926.Text = "名称"
        '
        'Label927
        '
        Label927.AutoSize = True
        Label927.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label927.Location = New System.Drawing.Point(150, 21)
        Label927.Name = "Label927"
        Label927.Size = New System.Drawing.Size(29, 12)
        Label927.TabIndex = 597
        Label927.Text = "分類"
        '
        'Label928
        '
        Label928.AutoSize = True
        Label928.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label928.Location = New System.Drawing.Point(150, 47)
        Label928.Name = "Label928"
        Label928.Size = New System.Drawing.Size(29, 12)
        Label928.TabIndex = 599
        Label928.Text = "名称"
        '
        'Label929
        '
        Label929.AutoSize = True
        Label929.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label929.Location = New System.Drawing.Point(418, 21)
        Label929.Name = "Label929"
        Label929.Size = New System.Drawing.Size(29, 12)
        Label929.TabIndex = 605
        Label929.Text = "分類"
        '
        'Label930
        '
        Label930.AutoSize = True
        Label930.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label930.Location = New System.Drawing.Point(552, 47)
        Label930.Name = "Label930"
        Label930.Size = New System.Drawing.Size(29, 12)
        Label930.TabIndex = 611
        Label930.Text = "名称"
        '
        'ComboBox725
        '
        ComboBox725.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox725.FormattingEnabled = True
        ComboBox725.Location = New System.Drawing.Point(715, 43)
        ComboBox725.Name = "ComboBox725"
        ComboBox725.Size = New System.Drawing.Size(102, 20)
        ComboBox725.TabIndex = 614
        ComboBox725.Tag = ""
        '
        'ComboBox726
        '
        ComboBox726.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox726.FormattingEnabled = True
        ComboBox726.Location = New System.Drawing.Point(581, 17)
        ComboBox726.Name = "ComboBox726"
        ComboBox726.Size = New System.Drawing.Size(102, 20)
        ComboBox726.TabIndex = 608
        ComboBox726.Tag = ""
        '
        'ComboBox727
        '
        ComboBox727.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox727.FormattingEnabled = True
        ComboBox727.Location = New System.Drawing.Point(313, 43)
        ComboBox727.Name = "ComboBox727"
        ComboBox727.Size = New System.Drawing.Size(102, 20)
        ComboBox727.TabIndex = 602
        ComboBox727.Tag = ""
        '
        'ComboBox728
        '
        ComboBox728.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox728.FormattingEnabled = True
        ComboBox728.Location = New System.Drawing.Point(179, 17)
        ComboBox728.Name = "ComboBox728"
        ComboBox728.Size = New System.Drawing.Size(102, 20)
        ComboBox728.TabIndex = 596
        ComboBox728.Tag = ""
        '
        'ComboBox729
        '
        ComboBox729.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox729.FormattingEnabled = True
    End Sub
End Class
