Option Strict Off
Option Explicit On

Imports FcLib.fcFunction
Imports FcLib.Insert
Imports FcLib.Shaping
Imports FcLib.Master
Imports FcLib.fcConst
Imports FirstCareV5.fcConst01

Partial Public Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

#Region "Designer Generated Code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        rdo両方_医療_様式二_請求先.Name = "rdo両方_医療_様式二_請求先"
        rdo両方_医療_様式二_請求先.Size = New System.Drawing.Size(47, 16)
        rdo両方_医療_様式二_請求先.TabIndex = 5
        rdo両方_医療_様式二_請求先.TabStop = True
        rdo両方_医療_様式二_請求先.Tag = "医療看護_請求先_様式二,varchar,16,両方"
        rdo両方_医療_様式二_請求先.Text = "両方"
        rdo両方_医療_様式二_請求先.UseVisualStyleBackColor = True
        rdo保険者番号_医療_様式二_請求先.AutoSize = True
        rdo保険者番号_医療_様式二_請求先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        rdo保険者番号_医療_様式二_請求先.Location = New System.Drawing.Point(104, 18)
        rdo保険者番号_医療_様式二_請求先.Name = "rdo保険者番号_医療_様式二_請求先"
        rdo保険者番号_医療_様式二_請求先.Size = New System.Drawing.Size(104, 16)
        rdo保険者番号_医療_様式二_請求先.TabIndex = 4
        rdo保険者番号_医療_様式二_請求先.TabStop = True
        rdo保険者番号_医療_様式二_請求先.Tag = "医療看護_請求先_様式二,varchar,16,保険者番号"
        rdo保険者番号_医療_様式二_請求先.Text = "保険者番号のみ"
        rdo保険者番号_医療_様式二_請求先.UseVisualStyleBackColor = True
        rdo保険者名_医療_様式二_請求先.AutoSize = True
        rdo保険者名_医療_様式二_請求先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        rdo保険者名_医療_様式二_請求先.Location = New System.Drawing.Point(6, 18)
        rdo保険者名_医療_様式二_請求先.Name = "rdo保険者名_医療_様式二_請求先"
        rdo保険者名_医療_様式二_請求先.Size = New System.Drawing.Size(92, 16)
        rdo保険者名_医療_様式二_請求先.TabIndex = 3
        rdo保険者名_医療_様式二_請求先.TabStop = True
        rdo保険者名_医療_様式二_請求先.Tag = "医療看護_請求先_様式二,varchar,16,保険者名"
        rdo保険者名_医療_様式二_請求先.Text = "保険者名のみ"
        rdo保険者名_医療_様式二_請求先.UseVisualStyleBackColor = True
        訪問リハビリ.Controls.Add(TabControl5)
        訪問リハビリ.Location = New System.Drawing.Point(4, 22)
        訪問リハビリ.Name = "訪問リハビリ"
        訪問リハビリ.Size = New System.Drawing.Size(928, 456)
        訪問リハビリ.TabIndex = 5
        訪問リハビリ.Text = "訪問リハビリ"
        TabControl5.Controls.Add(TabPage5)
        TabControl5.Controls.Add(TabPage6)
        TabControl5.Location = New System.Drawing.Point(8, 10)
        TabControl5.Name = "TabControl5"
        TabControl5.SelectedIndex = 0
        TabControl5.Size = New System.Drawing.Size(914, 405)
        TabControl5.TabIndex = 594
        TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        TabPage5.Controls.Add(GroupBox100)
        TabPage5.Controls.Add(GroupBox6)
        TabPage5.Location = New System.Drawing.Point(4, 22)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New System.Windows.Forms.Padding(3)
        TabPage5.Size = New System.Drawing.Size(906, 379)
        TabPage5.TabIndex = 0
        TabPage5.Text = "介護給付"
        GroupBox100.Controls.Add(Label683)
        GroupBox100.Controls.Add(ComboBox481)
        GroupBox100.Controls.Add(Label684)
        GroupBox100.Controls.Add(Label685)
        GroupBox100.Controls.Add(ComboBox482)
        GroupBox100.Controls.Add(Label686)
        GroupBox100.Controls.Add(ComboBox483)
        GroupBox100.Controls.Add(ComboBox484)
        GroupBox100.Controls.Add(ComboBox485)
        GroupBox100.Controls.Add(ComboBox486)
        GroupBox100.Controls.Add(Label687)
        GroupBox100.Controls.Add(Label688)
        GroupBox100.Controls.Add(Label689)
        GroupBox100.Controls.Add(Label690)
        GroupBox100.Controls.Add(ComboBox487)
        GroupBox100.Controls.Add(ComboBox488)
        GroupBox100.Controls.Add(ComboBox489)
        GroupBox100.Controls.Add(ComboBox490)
        GroupBox100.Controls.Add(Label691)
        GroupBox100.Controls.Add(Label692)
        GroupBox100.Controls.Add(Label693)
        GroupBox100.Controls.Add(Label694)
        GroupBox100.Controls.Add(ComboBox491)
        GroupBox100.Controls.Add(ComboBox492)
        GroupBox100.ForeColor = System.Drawing.Color.Gray
        GroupBox100.Location = New System.Drawing.Point(15, 105)
        GroupBox100.Name = "GroupBox100"
        GroupBox100.Size = New System.Drawing.Size(860, 82)
        GroupBox100.TabIndex = 236
        GroupBox100.TabStop = False
        GroupBox100.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        Label683.AutoSize = True
        Label683.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label683.Location = New System.Drawing.Point(14, 30)
        Label683.Name = "Label683"
        Label683.Size = New System.Drawing.Size(29, 12)
        Label683.TabIndex = 593
        Label683.Text = "分類"
        ComboBox481.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox481.FormattingEnabled = True
        ComboBox481.Location = New System.Drawing.Point(445, 25)
        ComboBox481.Name = "ComboBox481"
        ComboBox481.Size = New System.Drawing.Size(102, 20)
        ComboBox481.TabIndex = 604
        ComboBox481.Tag = ""
        Label684.AutoSize = True
        Label684.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label684.Location = New System.Drawing.Point(684, 56)
        Label684.Name = "Label684"
        Label684.Size = New System.Drawing.Size(29, 12)
        Label684.TabIndex = 615
        Label684.Text = "名称"
        Label685.AutoSize = True
        Label685.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label685.Location = New System.Drawing.Point(282, 58)
        Label685.Name = "Label685"
        Label685.Size = New System.Drawing.Size(29, 12)
        Label685.TabIndex = 603
        Label685.Text = "名称"
        ComboBox482.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox482.FormattingEnabled = True
        ComboBox482.Location = New System.Drawing.Point(43, 25)
        ComboBox482.Name = "ComboBox482"
        ComboBox482.Size = New System.Drawing.Size(102, 20)
        ComboBox482.TabIndex = 592
        ComboBox482.Tag = ""
        Label686.AutoSize = True
        Label686.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label686.Location = New System.Drawing.Point(416, 30)
        Label686.Name = "Label686"
        Label686.Size = New System.Drawing.Size(29, 12)
        Label686.TabIndex = 605
        Label686.Text = "分類"
        ComboBox483.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox483.FormattingEnabled = True
        ComboBox483.Location = New System.Drawing.Point(713, 51)
        ComboBox483.Name = "ComboBox483"
        ComboBox483.Size = New System.Drawing.Size(102, 20)
        ComboBox483.TabIndex = 614
        ComboBox483.Tag = ""
        ComboBox484.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox484.FormattingEnabled = True
        ComboBox484.Location = New System.Drawing.Point(311, 53)
        ComboBox484.Name = "ComboBox484"
        ComboBox484.Size = New System.Drawing.Size(102, 20)
        ComboBox484.TabIndex = 602
        ComboBox484.Tag = ""
        ComboBox485.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox485.FormattingEnabled = True
        ComboBox485.Location = New System.Drawing.Point(43, 51)
        ComboBox485.Name = "ComboBox485"
        ComboBox485.Size = New System.Drawing.Size(102, 20)
        ComboBox485.TabIndex = 594
        ComboBox485.Tag = ""
        ComboBox486.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox486.FormattingEnabled = True
        ComboBox486.Location = New System.Drawing.Point(445, 51)
        ComboBox486.Name = "ComboBox486"
        ComboBox486.Size = New System.Drawing.Size(102, 20)
        ComboBox486.TabIndex = 606
        ComboBox486.Tag = ""
        Label687.AutoSize = True
        Label687.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label687.Location = New System.Drawing.Point(684, 28)
        Label687.Name = "Label687"
        Label687.Size = New System.Drawing.Size(29, 12)
        Label687.TabIndex = 613
        Label687.Text = "分類"
        Label688.AutoSize = True
        Label688.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label688.Location = New System.Drawing.Point(282, 30)
        Label688.Name = "Label688"
        Label688.Size = New System.Drawing.Size(29, 12)
        Label688.TabIndex = 601
        Label688.Text = "分類"
        Label689.AutoSize = True
        Label689.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label689.Location = New System.Drawing.Point(14, 56)
        Label689.Name = "Label689"
        Label689.Size = New System.Drawing.Size(29, 12)
        Label689.TabIndex = 595
        Label689.Text = "名称"
        Label690.AutoSize = True
        Label690.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label690.Location = New System.Drawing.Point(416, 56)
        Label690.Name = "Label690"
        Label690.Size = New System.Drawing.Size(29, 12)
        Label690.TabIndex = 607
        Label690.Text = "名称"
        ComboBox487.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox487.FormattingEnabled = True
        ComboBox487.Location = New System.Drawing.Point(713, 23)
        ComboBox487.Name = "ComboBox487"
        ComboBox487.Size = New System.Drawing.Size(102, 20)
        ComboBox487.TabIndex = 612
        ComboBox487.Tag = ""
        ComboBox488.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox488.FormattingEnabled = True
        ComboBox488.Location = New System.Drawing.Point(311, 25)
        ComboBox488.Name = "ComboBox488"
        ComboBox488.Size = New System.Drawing.Size(102, 20)
        ComboBox488.TabIndex = 600
        ComboBox488.Tag = ""
        ComboBox489.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox489.FormattingEnabled = True
        ComboBox489.Location = New System.Drawing.Point(177, 25)
        ComboBox489.Name = "ComboBox489"
        ComboBox489.Size = New System.Drawing.Size(102, 20)
        ComboBox489.TabIndex = 596
        ComboBox489.Tag = ""
        ComboBox490.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox490.FormattingEnabled = True
        ComboBox490.Location = New System.Drawing.Point(579, 23)
        ComboBox490.Name = "ComboBox490"
        ComboBox490.Size = New System.Drawing.Size(102, 20)
        ComboBox490.TabIndex = 608
        ComboBox490.Tag = ""
        Label691.AutoSize = True
        Label691.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label691.Location = New System.Drawing.Point(550, 56)
        Label691.Name = "Label691"
        Label691.Size = New System.Drawing.Size(29, 12)
        Label691.TabIndex = 611
        Label691.Text = "名称"
        Label692.AutoSize = True
        Label692.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label692.Location = New System.Drawing.Point(148, 58)
        Label692.Name = "Label692"
        Label692.Size = New System.Drawing.Size(29, 12)
        Label692.TabIndex = 599
        Label692.Text = "名称"
        Label693.AutoSize = True
        Label693.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label693.Location = New System.Drawing.Point(148, 30)
        Label693.Name = "Label693"
        Label693.Size = New System.Drawing.Size(29, 12)
        Label693.TabIndex = 597
        Label693.Text = "分類"
        Label694.AutoSize = True
        Label694.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label694.Location = New System.Drawing.Point(550, 28)
        Label694.Name = "Label694"
        Label694.Size = New System.Drawing.Size(29, 12)
        Label694.TabIndex = 609
        Label694.Text = "分類"
        ComboBox491.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox491.FormattingEnabled = True
        ComboBox491.Location = New System.Drawing.Point(579, 51)
        ComboBox491.Name = "ComboBox491"
        ComboBox491.Size = New System.Drawing.Size(102, 20)
        ComboBox491.TabIndex = 610
        ComboBox491.Tag = ""
        ComboBox492.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox492.FormattingEnabled = True
        ComboBox492.Location = New System.Drawing.Point(177, 53)
        ComboBox492.Name = "ComboBox492"
        ComboBox492.Size = New System.Drawing.Size(102, 20)
        ComboBox492.TabIndex = 598
        ComboBox492.Tag = ""
        GroupBox6.Controls.Add(Label82)
        GroupBox6.Controls.Add(ComboBox71)
        GroupBox6.Controls.Add(Label83)
        GroupBox6.Controls.Add(Label84)
        GroupBox6.Controls.Add(ComboBox72)
        GroupBox6.Controls.Add(Label85)
        GroupBox6.Controls.Add(ComboBox73)
        GroupBox6.Controls.Add(ComboBox74)
        GroupBox6.Controls.Add(ComboBox75)
        GroupBox6.Controls.Add(ComboBox76)
        GroupBox6.Controls.Add(Label86)
        GroupBox6.Controls.Add(Label87)
        GroupBox6.Controls.Add(Label88)
        GroupBox6.Controls.Add(Label89)
        GroupBox6.Controls.Add(ComboBox77)
        GroupBox6.Controls.Add(ComboBox78)
        GroupBox6.Controls.Add(ComboBox79)
        GroupBox6.Controls.Add(ComboBox80)
        GroupBox6.Controls.Add(Label90)
        GroupBox6.Controls.Add(Label91)
        GroupBox6.Controls.Add(Label92)
        GroupBox6.Controls.Add(Label93)
        GroupBox6.Controls.Add(ComboBox81)
        GroupBox6.Controls.Add(ComboBox82)
        GroupBox6.Location = New System.Drawing.Point(15, 17)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(860, 82)
        GroupBox6.TabIndex = 235
        GroupBox6.TabStop = False
        GroupBox6.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        Label82.AutoSize = True
        Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label82.Location = New System.Drawing.Point(14, 30)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(29, 12)
        Label82.TabIndex = 593
        Label82.Text = "分類"
        ComboBox71.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox71.FormattingEnabled = True
        ComboBox71.Location = New System.Drawing.Point(445, 25)
        ComboBox71.Name = "ComboBox71"
        ComboBox71.Size = New System.Drawing.Size(102, 20)
        ComboBox71.TabIndex = 604
        ComboBox71.Tag = ""
        Label83.AutoSize = True
        Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label83.Location = New System.Drawing.Point(684, 56)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(29, 12)
        Label83.TabIndex = 615
        Label83.Text = "名称"
        Label84.AutoSize = True
        Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label84.Location = New System.Drawing.Point(282, 58)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(29, 12)
        Label84.TabIndex = 603
        Label84.Text = "名称"
        ComboBox72.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox72.FormattingEnabled = True
        ComboBox72.Location = New System.Drawing.Point(43, 25)
        ComboBox72.Name = "ComboBox72"
        ComboBox72.Size = New System.Drawing.Size(102, 20)
        ComboBox72.TabIndex = 592
        ComboBox72.Tag = ""
        Label85.AutoSize = True
        Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label85.Location = New System.Drawing.Point(416, 30)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(29, 12)
        Label85.TabIndex = 605
        Label85.Text = "分類"
        ComboBox73.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox73.FormattingEnabled = True
        ComboBox73.Location = New System.Drawing.Point(713, 51)
        ComboBox73.Name = "ComboBox73"
        ComboBox73.Size = New System.Drawing.Size(102, 20)
        ComboBox73.TabIndex = 614
        ComboBox73.Tag = ""
        ComboBox74.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox74.FormattingEnabled = True
        ComboBox74.Location = New System.Drawing.Point(311, 53)
        ComboBox74.Name = "ComboBox74"
        ComboBox74.Size = New System.Drawing.Size(102, 20)
        ComboBox74.TabIndex = 602
        ComboBox74.Tag = ""
        ComboBox75.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox75.FormattingEnabled = True
        ComboBox75.Location = New System.Drawing.Point(43, 51)
        ComboBox75.Name = "ComboBox75"
        ComboBox75.Size = New System.Drawing.Size(102, 20)
        ComboBox75.TabIndex = 594
        ComboBox75.Tag = ""
        ComboBox76.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox76.FormattingEnabled = True
        ComboBox76.Location = New System.Drawing.Point(445, 51)
        ComboBox76.Name = "ComboBox76"
        ComboBox76.Size = New System.Drawing.Size(102, 20)
        ComboBox76.TabIndex = 606
        ComboBox76.Tag = ""
        Label86.AutoSize = True
        Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label86.Location = New System.Drawing.Point(684, 28)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(29, 12)
        Label86.TabIndex = 613
        Label86.Text = "分類"
        Label87.AutoSize = True
        Label87.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label87.Location = New System.Drawing.Point(282, 30)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(29, 12)
        Label87.TabIndex = 601
        Label87.Text = "分類"
        Label88.AutoSize = True
        Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label88.Location = New System.Drawing.Point(14, 56)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(29, 12)
        Label88.TabIndex = 595
        Label88.Text = "名称"
        Label89.AutoSize = True
        Label89.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label89.Location = New System.Drawing.Point(416, 56)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(29, 12)
        Label89.TabIndex = 607
        Label89.Text = "名称"
        ComboBox77.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox77.FormattingEnabled = True
        ComboBox77.Location = New System.Drawing.Point(713, 23)
        ComboBox77.Name = "ComboBox77"
        ComboBox77.Size = New System.Drawing.Size(102, 20)
        ComboBox77.TabIndex = 612
        ComboBox77.Tag = ""
        ComboBox78.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox78.FormattingEnabled = True
        ComboBox78.Location = New System.Drawing.Point(311, 25)
        ComboBox78.Name = "ComboBox78"
        ComboBox78.Size = New System.Drawing.Size(102, 20)
        ComboBox78.TabIndex = 600
        ComboBox78.Tag = ""
        ComboBox79.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox79.FormattingEnabled = True
        ComboBox79.Location = New System.Drawing.Point(177, 25)
        ComboBox79.Name = "ComboBox79"
        ComboBox79.Size = New System.Drawing.Size(102, 20)
        ComboBox79.TabIndex = 596
        ComboBox79.Tag = ""
        ComboBox80.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox80.FormattingEnabled = True
        ComboBox80.Location = New System.Drawing.Point(579, 23)
        ComboBox80.Name = "ComboBox80"
        ComboBox80.Size = New System.Drawing.Size(102, 20)
        ComboBox80.TabIndex = 608
        ComboBox80.Tag = ""
        Label90.AutoSize = True
        Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label90.Location = New System.Drawing.Point(550, 56)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(29, 12)
        Label90.TabIndex = 611
        Label90.Text = "名称"
        Label91.AutoSize = True
        Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label91.Location = New System.Drawing.Point(148, 58)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(29, 12)
        Label91.TabIndex = 599
        Label91.Text = "名称"
        Label92.AutoSize = True
        Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label92.Location = New System.Drawing.Point(148, 30)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(29, 12)
        Label92.TabIndex = 597
        Label92.Text = "分類"
        Label93.AutoSize = True
        Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label93.Location = New System.Drawing.Point(550, 28)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(29, 12)
        Label93.TabIndex = 609
        Label93.Text = "分類"
        ComboBox81.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox81.FormattingEnabled = True
        ComboBox81.Location = New System.Drawing.Point(579, 51)
        ComboBox81.Name = "ComboBox81"
        ComboBox81.Size = New System.Drawing.Size(102, 20)
        ComboBox81.TabIndex = 610
        ComboBox81.Tag = ""
        ComboBox82.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox82.FormattingEnabled = True
        ComboBox82.Location = New System.Drawing.Point(177, 53)
        ComboBox82.Name = "ComboBox82"
        ComboBox82.Size = New System.Drawing.Size(102, 20)
        ComboBox82.TabIndex = 598
        ComboBox82.Tag = ""
        TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        TabPage6.Controls.Add(GroupBox101)
        TabPage6.Controls.Add(GroupBox25)
        TabPage6.Location = New System.Drawing.Point(4, 22)
        TabPage6.Name = "TabPage6"
        TabPage6.Padding = New System.Windows.Forms.Padding(3)
        TabPage6.Size = New System.Drawing.Size(906, 379)
        TabPage6.TabIndex = 1
        TabPage6.Text = "予防給付"
        GroupBox101.Controls.Add(Label695)
        GroupBox101.Controls.Add(ComboBox493)
        GroupBox101.Controls.Add(Label696)
        GroupBox101.Controls.Add(Label697)
        GroupBox101.Controls.Add(Label698)
        GroupBox101.Controls.Add(ComboBox494)
        GroupBox101.Controls.Add(ComboBox495)
        GroupBox101.Controls.Add(ComboBox496)
        GroupBox101.Controls.Add(ComboBox497)
        GroupBox101.Controls.Add(ComboBox498)
        GroupBox101.Controls.Add(Label699)
        GroupBox101.Controls.Add(Label700)
        GroupBox101.Controls.Add(Label701)
        GroupBox101.Controls.Add(Label702)
        GroupBox101.Controls.Add(ComboBox499)
        GroupBox101.Controls.Add(ComboBox500)
        GroupBox101.Controls.Add(ComboBox501)
        GroupBox101.Controls.Add(ComboBox502)
        GroupBox101.Controls.Add(Label703)
        GroupBox101.Controls.Add(Label704)
        GroupBox101.Controls.Add(Label705)
        GroupBox101.Controls.Add(Label706)
        GroupBox101.Controls.Add(ComboBox503)
        GroupBox101.Controls.Add(ComboBox504)
        GroupBox101.ForeColor = System.Drawing.Color.Gray
        GroupBox101.Location = New System.Drawing.Point(15, 105)
        GroupBox101.Name = "GroupBox101"
        GroupBox101.Size = New System.Drawing.Size(860, 82)
        GroupBox101.TabIndex = 617
        GroupBox101.TabStop = False
        GroupBox101.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        Label695.AutoSize = True
        Label695.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label695.Location = New System.Drawing.Point(14, 30)
        Label695.Name = "Label695"
        Label695.Size = New System.Drawing.Size(29, 12)
        Label695.TabIndex = 593
        Label695.Text = "分類"
        ComboBox493.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox493.FormattingEnabled = True
        ComboBox493.Location = New System.Drawing.Point(445, 25)
        ComboBox493.Name = "ComboBox493"
        ComboBox493.Size = New System.Drawing.Size(102, 20)
        ComboBox493.TabIndex = 604
        ComboBox493.Tag = ""
        Label696.AutoSize = True
        Label696.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label696.Location = New System.Drawing.Point(282, 58)
        Label696.Name = "Label696"
        Label696.Size = New System.Drawing.Size(29, 12)
        Label696.TabIndex = 603
        Label696.Text = "名称"
        Label697.AutoSize = True
        Label697.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label697.Location = New System.Drawing.Point(684, 56)
        Label697.Name = "Label697"
        Label697.Size = New System.Drawing.Size(29, 12)
        Label697.TabIndex = 615
        Label697.Text = "名称"
        Label698.AutoSize = True
        Label698.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label698.Location = New System.Drawing.Point(416, 30)
        Label698.Name = "Label698"
        Label698.Size = New System.Drawing.Size(29, 12)
        Label698.TabIndex = 605
        Label698.Text = "分類"
        ComboBox494.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox494.FormattingEnabled = True
        ComboBox494.Location = New System.Drawing.Point(43, 25)
        ComboBox494.Name = "ComboBox494"
        ComboBox494.Size = New System.Drawing.Size(102, 20)
        ComboBox494.TabIndex = 592
        ComboBox494.Tag = ""
        ComboBox495.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox495.FormattingEnabled = True
        ComboBox495.Location = New System.Drawing.Point(311, 53)
        ComboBox495.Name = "ComboBox495"
        ComboBox495.Size = New System.Drawing.Size(102, 20)
        ComboBox495.TabIndex = 602
        ComboBox495.Tag = ""
        ComboBox496.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox496.FormattingEnabled = True
        ComboBox496.Location = New System.Drawing.Point(713, 51)
        ComboBox496.Name = "ComboBox496"
        ComboBox496.Size = New System.Drawing.Size(102, 20)
        ComboBox496.TabIndex = 614
        ComboBox496.Tag = ""
        ComboBox497.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox497.FormattingEnabled = True
        ComboBox497.Location = New System.Drawing.Point(445, 51)
        ComboBox497.Name = "ComboBox497"
        ComboBox497.Size = New System.Drawing.Size(102, 20)
        ComboBox497.TabIndex = 606
        ComboBox497.Tag = ""
        ComboBox498.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox498.FormattingEnabled = True
        ComboBox498.Location = New System.Drawing.Point(43, 51)
        ComboBox498.Name = "ComboBox498"
        ComboBox498.Size = New System.Drawing.Size(102, 20)
        ComboBox498.TabIndex = 594
        ComboBox498.Tag = ""
        Label699.AutoSize = True
        Label699.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label699.Location = New System.Drawing.Point(282, 30)
        Label699.Name = "Label699"
        Label699.Size = New System.Drawing.Size(29, 12)
        Label699.TabIndex = 601
        Label699.Text = "分類"
        Label700.AutoSize = True
        Label700.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label700.Location = New System.Drawing.Point(684, 28)
        Label700.Name = "Label700"
        Label700.Size = New System.Drawing.Size(29, 12)
        Label700.TabIndex = 613
        Label700.Text = "分類"
        Label701.AutoSize = True
        Label701.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label701.Location = New System.Drawing.Point(416, 56)
        Label701.Name = "Label701"
        Label701.Size = New System.Drawing.Size(29, 12)
        Label701.TabIndex = 607
        Label701.Text = "名称"
        Label702.AutoSize = True
        Label702.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label702.Location = New System.Drawing.Point(14, 56)
        Label702.Name = "Label702"
        Label702.Size = New System.Drawing.Size(29, 12)
        Label702.TabIndex = 595
        Label702.Text = "名称"
        ComboBox499.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox499.FormattingEnabled = True
        ComboBox499.Location = New System.Drawing.Point(311, 25)
        ComboBox499.Name = "ComboBox499"
        ComboBox499.Size = New System.Drawing.Size(102, 20)
        ComboBox499.TabIndex = 600
        ComboBox499.Tag = ""
        ComboBox500.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox500.FormattingEnabled = True
        ComboBox500.Location = New System.Drawing.Point(713, 23)
        ComboBox500.Name = "ComboBox500"
        ComboBox500.Size = New System.Drawing.Size(102, 20)
        ComboBox500.TabIndex = 612
        ComboBox500.Tag = ""
        ComboBox501.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox501.FormattingEnabled = True
        ComboBox501.Location = New System.Drawing.Point(579, 23)
        ComboBox501.Name = "ComboBox501"
        ComboBox501.Size = New System.Drawing.Size(102, 20)
        ComboBox501.TabIndex = 608
        ComboBox501.Tag = ""
        ComboBox502.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox502.FormattingEnabled = True
        ComboBox502.Location = New System.Drawing.Point(177, 25)
        ComboBox502.Name = "ComboBox502"
        ComboBox502.Size = New System.Drawing.Size(102, 20)
        ComboBox502.TabIndex = 596
        ComboBox502.Tag = ""
        Label703.AutoSize = True
        Label703.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label703.Location = New System.Drawing.Point(148, 58)
        Label703.Name = "Label703"
        Label703.Size = New System.Drawing.Size(29, 12)
        Label703.TabIndex = 599
        Label703.Text = "名称"
        Label704.AutoSize = True
        Label704.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label704.Location = New System.Drawing.Point(550, 56)
        Label704.Name = "Label704"
        Label704.Size = New System.Drawing.Size(29, 12)
        Label704.TabIndex = 611
        Label704.Text = "名称"
        Label705.AutoSize = True
        Label705.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label705.Location = New System.Drawing.Point(550, 28)
        Label705.Name = "Label705"
        Label705.Size = New System.Drawing.Size(29, 12)
        Label705.TabIndex = 609
        Label705.Text = "分類"
        Label706.AutoSize = True
        Label706.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label706.Location = New System.Drawing.Point(148, 30)
        Label706.Name = "Label706"
        Label706.Size = New System.Drawing.Size(29, 12)
        Label706.TabIndex = 597
        Label706.Text = "分類"
        ComboBox503.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox503.FormattingEnabled = True
        ComboBox503.Location = New System.Drawing.Point(177, 53)
        ComboBox503.Name = "ComboBox503"
        ComboBox503.Size = New System.Drawing.Size(102, 20)
        ComboBox503.TabIndex = 598
        ComboBox503.Tag = ""
        ComboBox504.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox504.FormattingEnabled = True
        ComboBox504.Location = New System.Drawing.Point(579, 51)
        ComboBox504.Name = "ComboBox504"
        ComboBox504.Size = New System.Drawing.Size(102, 20)
        ComboBox504.TabIndex = 610
        ComboBox504.Tag = ""
        GroupBox25.Controls.Add(Label95)
        GroupBox25.Controls.Add(ComboBox83)
        GroupBox25.Controls.Add(Label96)
        GroupBox25.Controls.Add(Label98)
        GroupBox25.Controls.Add(Label99)
        GroupBox25.Controls.Add(ComboBox84)
        GroupBox25.Controls.Add(ComboBox85)
        GroupBox25.Controls.Add(ComboBox86)
        GroupBox25.Controls.Add(ComboBox87)
        GroupBox25.Controls.Add(ComboBox88)
        GroupBox25.Controls.Add(Label100)
        GroupBox25.Controls.Add(Label101)
        GroupBox25.Controls.Add(Label102)
        GroupBox25.Controls.Add(Label103)
        GroupBox25.Controls.Add(ComboBox89)
        GroupBox25.Controls.Add(ComboBox90)
        GroupBox25.Controls.Add(ComboBox91)
        GroupBox25.Controls.Add(ComboBox92)
        GroupBox25.Controls.Add(Label104)
        GroupBox25.Controls.Add(Label105)
        GroupBox25.Controls.Add(Label106)
        GroupBox25.Controls.Add(Label107)
        GroupBox25.Controls.Add(ComboBox93)
        GroupBox25.Controls.Add(ComboBox94)
        GroupBox25.Location = New System.Drawing.Point(15, 17)
        GroupBox25.Name = "GroupBox25"
        GroupBox25.Size = New System.Drawing.Size(860, 82)
        GroupBox25.TabIndex = 616
        GroupBox25.TabStop = False
        GroupBox25.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        Label95.AutoSize = True
        Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label95.Location = New System.Drawing.Point(14, 30)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(29, 12)
        Label95.TabIndex = 593
        Label95.Text = "分類"
        ComboBox83.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox83.FormattingEnabled = True
        ComboBox83.Location = New System.Drawing.Point(445, 25)
        ComboBox83.Name = "ComboBox83"
        ComboBox83.Size = New System.Drawing.Size(102, 20)
        ComboBox83.TabIndex = 604
        ComboBox83.Tag = ""
        Label96.AutoSize = True
        Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label96.Location = New System.Drawing.Point(282, 58)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(29, 12)
        Label96.TabIndex = 603
        Label96.Text = "名称"
        Label98.AutoSize = True
        Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label98.Location = New System.Drawing.Point(684, 56)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(29, 12)
        Label98.TabIndex = 615
        Label98.Text = "名称"
        Label99.AutoSize = True
        Label99.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label99.Location = New System.Drawing.Point(416, 30)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(29, 12)
        Label99.TabIndex = 605
        Label99.Text = "分類"
        ComboBox84.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox84.FormattingEnabled = True
        ComboBox84.Location = New System.Drawing.Point(43, 25)
        ComboBox84.Name = "ComboBox84"
        ComboBox84.Size = New System.Drawing.Size(102, 20)
        ComboBox84.TabIndex = 592
        ComboBox84.Tag = ""
        ComboBox85.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox85.FormattingEnabled = True
        ComboBox85.Location = New System.Drawing.Point(311, 53)
        ComboBox85.Name = "ComboBox85"
        ComboBox85.Size = New System.Drawing.Size(102, 20)
        ComboBox85.TabIndex = 602
        ComboBox85.Tag = ""
        ComboBox86.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox86.FormattingEnabled = True
        ComboBox86.Location = New System.Drawing.Point(713, 51)
        ComboBox86.Name = "ComboBox86"
        ComboBox86.Size = New System.Drawing.Size(102, 20)
        ComboBox86.TabIndex = 614
        ComboBox86.Tag = ""
        ComboBox87.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox87.FormattingEnabled = True
        ComboBox87.Location = New System.Drawing.Point(445, 51)
        ComboBox87.Name = "ComboBox87"
        ComboBox87.Size = New System.Drawing.Size(102, 20)
        ComboBox87.TabIndex = 606
        ComboBox87.Tag = ""
        ComboBox88.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox88.FormattingEnabled = True
        ComboBox88.Location = New System.Drawing.Point(43, 51)
        ComboBox88.Name = "ComboBox88"
        ComboBox88.Size = New System.Drawing.Size(102, 20)
        ComboBox88.TabIndex = 594
        ComboBox88.Tag = ""
        Label100.AutoSize = True
        Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label100.Location = New System.Drawing.Point(282, 30)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(29, 12)
        Label100.TabIndex = 601
        Label100.Text = "分類"
        Label101.AutoSize = True
        Label101.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label101.Location = New System.Drawing.Point(684, 28)
        Label101.Name = "Label101"
        Label101.Size = New System.Drawing.Size(29, 12)
        Label101.TabIndex = 613
        Label101.Text = "分類"
        Label102.AutoSize = True
        Label102.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label102.Location = New System.Drawing.Point(416, 56)
        Label102.Name = "Label102"
        Label102.Size = New System.Drawing.Size(29, 12)
        Label102.TabIndex = 607
        Label102.Text = "名称"
        Label103.AutoSize = True
        Label103.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label103.Location = New System.Drawing.Point(14, 56)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(29, 12)
        Label103.TabIndex = 595
        Label103.Text = "名称"
        ComboBox89.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox89.FormattingEnabled = True
        ComboBox89.Location = New System.Drawing.Point(311, 25)
        ComboBox89.Name = "ComboBox89"
        ComboBox89.Size = New System.Drawing.Size(102, 20)
        ComboBox89.TabIndex = 600
        ComboBox89.Tag = ""
        ComboBox90.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox90.FormattingEnabled = True
        ComboBox90.Location = New System.Drawing.Point(713, 23)
        ComboBox90.Name = "ComboBox90"
        ComboBox90.Size = New System.Drawing.Size(102, 20)
        ComboBox90.TabIndex = 612
        ComboBox90.Tag = ""
        ComboBox91.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox91.FormattingEnabled = True
        ComboBox91.Location = New System.Drawing.Point(579, 23)
        ComboBox91.Name = "ComboBox91"
        ComboBox91.Size = New System.Drawing.Size(102, 20)
        ComboBox91.TabIndex = 608
        ComboBox91.Tag = ""
        ComboBox92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox92.FormattingEnabled = True
        ComboBox92.Location = New System.Drawing.Point(177, 25)
        ComboBox92.Name = "ComboBox92"
        ComboBox92.Size = New System.Drawing.Size(102, 20)
        ComboBox92.TabIndex = 596
        ComboBox92.Tag = ""
        Label104.AutoSize = True
        Label104.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label104.Location = New System.Drawing.Point(148, 58)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(29, 12)
        Label104.TabIndex = 599
        Label104.Text = "名称"
        Label105.AutoSize = True
        Label105.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label105.Location = New System.Drawing.Point(550, 56)
        Label105.Name = "Label105"
        Label105.Size = New System.Drawing.Size(29, 12)
        Label105.TabIndex = 611
        Label105.Text = "名称"
        Label106.AutoSize = True
        Label106.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label106.Location = New System.Drawing.Point(550, 28)
        Label106.Name = "Label106"
        Label106.Size = New System.Drawing.Size(29, 12)
        Label106.TabIndex = 609
        Label106.Text = "分類"
        Label107.AutoSize = True
        Label107.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Label107.Location = New System.Drawing.Point(148, 30)
        Label107.Name = "Label107"
        Label107.Size = New System.Drawing.Size(29, 12)
        Label107.TabIndex = 597
        Label107.Text = "分類"
        ComboBox93.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox93.FormattingEnabled = True
        ComboBox93.Location = New System.Drawing.Point(177, 53)
        ComboBox93.Name = "ComboBox93"
        ComboBox93.Size = New System.Drawing.Size(102, 20)
        ComboBox93.TabIndex = 598
        ComboBox93.Tag = ""
        ComboBox94.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox94.FormattingEnabled = True
        ComboBox94.Location = New System.Drawing.Point(579, 51)
        ComboBox94.Name = "ComboBox94"
        ComboBox94.Size = New System.Drawing.Size(102, 20)
        ComboBox94.TabIndex = 610
        ComboBox94.Tag = ""
        通所介護.Controls.Add(TabControl6)
    End Sub

#End Region

End Class
