Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.ComboBox429.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox429.TabIndex = 9
        Me.ComboBox429.Tag = ""
        Me.ComboBox430.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox430.FormattingEnabled = True
        Me.ComboBox430.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox430.Name = "ComboBox430"
        Me.ComboBox430.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox430.TabIndex = 3
        Me.ComboBox430.Tag = ""
        Me.Label631.AutoSize = True
        Me.Label631.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label631.Location = New System.Drawing.Point(148, 58)
        Me.Label631.Name = "Label631"
        Me.Label631.Size = New System.Drawing.Size(29, 12)
        Me.Label631.TabIndex = 6
        Me.Label631.Text = "名称"
        Me.Label632.AutoSize = True
        Me.Label632.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label632.Location = New System.Drawing.Point(550, 56)
        Me.Label632.Name = "Label632"
        Me.Label632.Size = New System.Drawing.Size(29, 12)
        Me.Label632.TabIndex = 18
        Me.Label632.Text = "名称"
        Me.Label633.AutoSize = True
        Me.Label633.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label633.Location = New System.Drawing.Point(550, 28)
        Me.Label633.Name = "Label633"
        Me.Label633.Size = New System.Drawing.Size(29, 12)
        Me.Label633.TabIndex = 16
        Me.Label633.Text = "分類"
        Me.Label634.AutoSize = True
        Me.Label634.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label634.Location = New System.Drawing.Point(148, 30)
        Me.Label634.Name = "Label634"
        Me.Label634.Size = New System.Drawing.Size(29, 12)
        Me.Label634.TabIndex = 4
        Me.Label634.Text = "分類"
        Me.ComboBox431.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox431.FormattingEnabled = True
        Me.ComboBox431.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox431.Name = "ComboBox431"
        Me.ComboBox431.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox431.TabIndex = 4
        Me.ComboBox431.Tag = ""
        Me.ComboBox432.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox432.FormattingEnabled = True
        Me.ComboBox432.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox432.Name = "ComboBox432"
        Me.ComboBox432.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox432.TabIndex = 10
        Me.ComboBox432.Tag = ""
        Me.GroupBox82.Controls.Add(Me.Label500)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_分類4)
        Me.GroupBox82.Controls.Add(Me.Label501)
        Me.GroupBox82.Controls.Add(Me.Label502)
        Me.GroupBox82.Controls.Add(Me.Label503)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_分類1)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_名称3)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_名称6)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_名称4)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_名称1)
        Me.GroupBox82.Controls.Add(Me.Label504)
        Me.GroupBox82.Controls.Add(Me.Label505)
        Me.GroupBox82.Controls.Add(Me.Label506)
        Me.GroupBox82.Controls.Add(Me.Label507)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_分類3)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_分類6)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_分類5)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_分類2)
        Me.GroupBox82.Controls.Add(Me.Label508)
        Me.GroupBox82.Controls.Add(Me.Label509)
        Me.GroupBox82.Controls.Add(Me.Label510)
        Me.GroupBox82.Controls.Add(Me.Label511)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_名称2)
        Me.GroupBox82.Controls.Add(Me.cmb付帯_A4_名称5)
        Me.GroupBox82.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox82.Name = "GroupBox82"
        Me.GroupBox82.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox82.TabIndex = 1
        Me.GroupBox82.TabStop = False
        Me.GroupBox82.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        Me.Label500.AutoSize = True
        Me.Label500.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label500.Location = New System.Drawing.Point(14, 30)
        Me.Label500.Name = "Label500"
        Me.Label500.Size = New System.Drawing.Size(29, 12)
        Me.Label500.TabIndex = 0
        Me.Label500.Text = "分類"
        Me.cmb付帯_A4_分類4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_分類4.FormattingEnabled = True
        Me.cmb付帯_A4_分類4.Location = New System.Drawing.Point(445, 25)
        Me.cmb付帯_A4_分類4.Name = "cmb付帯_A4_分類4"
        Me.cmb付帯_A4_分類4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_分類4.TabIndex = 7
        Me.cmb付帯_A4_分類4.Tag = ""
        Me.Label501.AutoSize = True
        Me.Label501.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label501.Location = New System.Drawing.Point(282, 58)
        Me.Label501.Name = "Label501"
        Me.Label501.Size = New System.Drawing.Size(29, 12)
        Me.Label501.TabIndex = 10
        Me.Label501.Text = "名称"
        Me.Label502.AutoSize = True
        Me.Label502.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label502.Location = New System.Drawing.Point(684, 56)
        Me.Label502.Name = "Label502"
        Me.Label502.Size = New System.Drawing.Size(29, 12)
        Me.Label502.TabIndex = 22
        Me.Label502.Text = "名称"
        Me.Label503.AutoSize = True
        Me.Label503.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label503.Location = New System.Drawing.Point(416, 30)
        Me.Label503.Name = "Label503"
        Me.Label503.Size = New System.Drawing.Size(29, 12)
        Me.Label503.TabIndex = 12
        Me.Label503.Text = "分類"
        Me.cmb付帯_A4_分類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_分類1.FormattingEnabled = True
        Me.cmb付帯_A4_分類1.Location = New System.Drawing.Point(43, 25)
        Me.cmb付帯_A4_分類1.Name = "cmb付帯_A4_分類1"
        Me.cmb付帯_A4_分類1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_分類1.TabIndex = 1
        Me.cmb付帯_A4_分類1.Tag = ""
        Me.cmb付帯_A4_名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_名称3.FormattingEnabled = True
        Me.cmb付帯_A4_名称3.Location = New System.Drawing.Point(311, 53)
        Me.cmb付帯_A4_名称3.Name = "cmb付帯_A4_名称3"
        Me.cmb付帯_A4_名称3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_名称3.TabIndex = 6
        Me.cmb付帯_A4_名称3.Tag = ""
        Me.cmb付帯_A4_名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_名称6.FormattingEnabled = True
        Me.cmb付帯_A4_名称6.Location = New System.Drawing.Point(713, 51)
        Me.cmb付帯_A4_名称6.Name = "cmb付帯_A4_名称6"
        Me.cmb付帯_A4_名称6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_名称6.TabIndex = 12
        Me.cmb付帯_A4_名称6.Tag = ""
        Me.cmb付帯_A4_名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_名称4.FormattingEnabled = True
        Me.cmb付帯_A4_名称4.Location = New System.Drawing.Point(445, 51)
        Me.cmb付帯_A4_名称4.Name = "cmb付帯_A4_名称4"
        Me.cmb付帯_A4_名称4.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_名称4.TabIndex = 8
        Me.cmb付帯_A4_名称4.Tag = ""
        Me.cmb付帯_A4_名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_名称1.FormattingEnabled = True
        Me.cmb付帯_A4_名称1.Location = New System.Drawing.Point(43, 51)
        Me.cmb付帯_A4_名称1.Name = "cmb付帯_A4_名称1"
        Me.cmb付帯_A4_名称1.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_名称1.TabIndex = 2
        Me.cmb付帯_A4_名称1.Tag = ""
        Me.Label504.AutoSize = True
        Me.Label504.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label504.Location = New System.Drawing.Point(282, 30)
        Me.Label504.Name = "Label504"
        Me.Label504.Size = New System.Drawing.Size(29, 12)
        Me.Label504.TabIndex = 8
        Me.Label504.Text = "分類"
        Me.Label505.AutoSize = True
        Me.Label505.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label505.Location = New System.Drawing.Point(684, 28)
        Me.Label505.Name = "Label505"
        Me.Label505.Size = New System.Drawing.Size(29, 12)
        Me.Label505.TabIndex = 20
        Me.Label505.Text = "分類"
        Me.Label506.AutoSize = True
        Me.Label506.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label506.Location = New System.Drawing.Point(416, 56)
        Me.Label506.Name = "Label506"
        Me.Label506.Size = New System.Drawing.Size(29, 12)
        Me.Label506.TabIndex = 14
        Me.Label506.Text = "名称"
        Me.Label507.AutoSize = True
        Me.Label507.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label507.Location = New System.Drawing.Point(14, 56)
        Me.Label507.Name = "Label507"
        Me.Label507.Size = New System.Drawing.Size(29, 12)
        Me.Label507.TabIndex = 2
        Me.Label507.Text = "名称"
        Me.cmb付帯_A4_分類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_分類3.FormattingEnabled = True
        Me.cmb付帯_A4_分類3.Location = New System.Drawing.Point(311, 25)
        Me.cmb付帯_A4_分類3.Name = "cmb付帯_A4_分類3"
        Me.cmb付帯_A4_分類3.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_分類3.TabIndex = 5
        Me.cmb付帯_A4_分類3.Tag = ""
        Me.cmb付帯_A4_分類6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_分類6.FormattingEnabled = True
        Me.cmb付帯_A4_分類6.Location = New System.Drawing.Point(713, 23)
        Me.cmb付帯_A4_分類6.Name = "cmb付帯_A4_分類6"
        Me.cmb付帯_A4_分類6.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_分類6.TabIndex = 11
        Me.cmb付帯_A4_分類6.Tag = ""
        Me.cmb付帯_A4_分類5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_分類5.FormattingEnabled = True
        Me.cmb付帯_A4_分類5.Location = New System.Drawing.Point(579, 23)
        Me.cmb付帯_A4_分類5.Name = "cmb付帯_A4_分類5"
        Me.cmb付帯_A4_分類5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_分類5.TabIndex = 9
        Me.cmb付帯_A4_分類5.Tag = ""
        Me.cmb付帯_A4_分類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_分類2.FormattingEnabled = True
        Me.cmb付帯_A4_分類2.Location = New System.Drawing.Point(177, 25)
        Me.cmb付帯_A4_分類2.Name = "cmb付帯_A4_分類2"
        Me.cmb付帯_A4_分類2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_分類2.TabIndex = 3
        Me.cmb付帯_A4_分類2.Tag = ""
        Me.Label508.AutoSize = True
        Me.Label508.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label508.Location = New System.Drawing.Point(148, 58)
        Me.Label508.Name = "Label508"
        Me.Label508.Size = New System.Drawing.Size(29, 12)
        Me.Label508.TabIndex = 6
        Me.Label508.Text = "名称"
        Me.Label509.AutoSize = True
        Me.Label509.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label509.Location = New System.Drawing.Point(550, 56)
        Me.Label509.Name = "Label509"
        Me.Label509.Size = New System.Drawing.Size(29, 12)
        Me.Label509.TabIndex = 18
        Me.Label509.Text = "名称"
        Me.Label510.AutoSize = True
        Me.Label510.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label510.Location = New System.Drawing.Point(550, 28)
        Me.Label510.Name = "Label510"
        Me.Label510.Size = New System.Drawing.Size(29, 12)
        Me.Label510.TabIndex = 16
        Me.Label510.Text = "分類"
        Me.Label511.AutoSize = True
        Me.Label511.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label511.Location = New System.Drawing.Point(148, 30)
        Me.Label511.Name = "Label511"
        Me.Label511.Size = New System.Drawing.Size(29, 12)
        Me.Label511.TabIndex = 4
        Me.Label511.Text = "分類"
        Me.cmb付帯_A4_名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_名称2.FormattingEnabled = True
        Me.cmb付帯_A4_名称2.Location = New System.Drawing.Point(177, 53)
        Me.cmb付帯_A4_名称2.Name = "cmb付帯_A4_名称2"
        Me.cmb付帯_A4_名称2.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_名称2.TabIndex = 4
        Me.cmb付帯_A4_名称2.Tag = ""
        Me.cmb付帯_A4_名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb付帯_A4_名称5.FormattingEnabled = True
        Me.cmb付帯_A4_名称5.Location = New System.Drawing.Point(579, 51)
        Me.cmb付帯_A4_名称5.Name = "cmb付帯_A4_名称5"
        Me.cmb付帯_A4_名称5.Size = New System.Drawing.Size(102, 20)
        Me.cmb付帯_A4_名称5.TabIndex = 10
        Me.cmb付帯_A4_名称5.Tag = ""
        Me.TabPage31.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage31.Controls.Add(Me.GroupBox131)
        Me.TabPage31.Location = New System.Drawing.Point(4, 22)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage31.Size = New System.Drawing.Size(906, 379)
        Me.TabPage31.TabIndex = 6
        Me.TabPage31.Text = "賃金計算基礎情報"
        Me.GroupBox131.Controls.Add(Me.Label1010)
        Me.GroupBox131.Controls.Add(Me.chk土曜日も休日)
        Me.GroupBox131.Controls.Add(Me.Label1009)
        Me.GroupBox131.Controls.Add(Me.Label1007)
        Me.GroupBox131.Controls.Add(Me.cmb賃金計算締日)
        Me.GroupBox131.Controls.Add(Me.chk賃金計算締め日基準)
        Me.GroupBox131.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox131.Name = "GroupBox131"
        Me.GroupBox131.Size = New System.Drawing.Size(871, 168)
        Me.GroupBox131.TabIndex = 237
        Me.GroupBox131.TabStop = False
        Me.GroupBox131.Text = "賃金計算設定"
        Me.Label1010.AutoSize = True
        Me.Label1010.Location = New System.Drawing.Point(271, 30)
        Me.Label1010.Name = "Label1010"
        Me.Label1010.Size = New System.Drawing.Size(17, 12)
        Me.Label1010.TabIndex = 363
        Me.Label1010.Text = "日"
        Me.chk土曜日も休日.AutoSize = True
        Me.chk土曜日も休日.Location = New System.Drawing.Point(14, 123)
        Me.chk土曜日も休日.Name = "chk土曜日も休日"
        Me.chk土曜日も休日.Size = New System.Drawing.Size(124, 16)
        Me.chk土曜日も休日.TabIndex = 32
        Me.chk土曜日も休日.Tag = "賃金計算基礎情報_土曜日を休日扱い,varchar,16"
        Me.chk土曜日も休日.Text = "土曜日も休日に含む"
        Me.chk土曜日も休日.UseVisualStyleBackColor = True
        Me.Label1009.AutoSize = True
        Me.Label1009.Location = New System.Drawing.Point(12, 85)
        Me.Label1009.Name = "Label1009"
        Me.Label1009.Size = New System.Drawing.Size(289, 12)
        Me.Label1009.TabIndex = 362
        Me.Label1009.Text = "　前月の締め日前日～今月の締め日の期間で出力します。"
        Me.Label1007.AutoSize = True
        Me.Label1007.Location = New System.Drawing.Point(12, 62)
        Me.Label1007.Name = "Label1007"
        Me.Label1007.Size = New System.Drawing.Size(351, 12)
        Me.Label1007.TabIndex = 361
        Me.Label1007.Text = "※《実績管理》〈一覧表示〉画面の [訪問介護実績CSV出力] 実行時に"
        Me.cmb賃金計算締日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb賃金計算締日.FormattingEnabled = True
        Me.cmb賃金計算締日.Location = New System.Drawing.Point(192, 26)
        Me.cmb賃金計算締日.Name = "cmb賃金計算締日"
        Me.cmb賃金計算締日.Size = New System.Drawing.Size(73, 20)
        Me.cmb賃金計算締日.TabIndex = 31
        Me.cmb賃金計算締日.Tag = "賃金計算基礎情報_賃金計算締日,varchar,16"
        Me.chk賃金計算締め日基準.AutoSize = True
        Me.chk賃金計算締め日基準.Location = New System.Drawing.Point(14, 30)
        Me.chk賃金計算締め日基準.Name = "chk賃金計算締め日基準"
        Me.chk賃金計算締め日基準.Size = New System.Drawing.Size(176, 16)
        Me.chk賃金計算締め日基準.TabIndex = 30
        Me.chk賃金計算締め日基準.Tag = "賃金計算基礎情報_賃金計算締日を基準,varchar,1"
        Me.chk賃金計算締め日基準.Text = "賃金計算は締め日を基準とする"
        Me.chk賃金計算締め日基準.UseVisualStyleBackColor = True
        Me.訪問入浴介護.Controls.Add(Me.TabControl3)
        Me.訪問入浴介護.Location = New System.Drawing.Point(4, 22)
        Me.訪問入浴介護.Name = "訪問入浴介護"
        Me.訪問入浴介護.Size = New System.Drawing.Size(928, 456)
        Me.訪問入浴介護.TabIndex = 3
        Me.訪問入浴介護.Text = "訪問入浴介護"
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.Location = New System.Drawing.Point(8, 10)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(914, 405)
        Me.TabControl3.TabIndex = 593
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox96)
        Me.TabPage1.Controls.Add(Me.GroupBox38)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(906, 379)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "介護給付"
        Me.GroupBox96.Controls.Add(Me.Label635)
        Me.GroupBox96.Controls.Add(Me.ComboBox433)
        Me.GroupBox96.Controls.Add(Me.Label636)
        Me.GroupBox96.Controls.Add(Me.Label637)
        Me.GroupBox96.Controls.Add(Me.ComboBox434)
        Me.GroupBox96.Controls.Add(Me.Label638)
        Me.GroupBox96.Controls.Add(Me.ComboBox435)
        Me.GroupBox96.Controls.Add(Me.ComboBox436)
        Me.GroupBox96.Controls.Add(Me.ComboBox437)
        Me.GroupBox96.Controls.Add(Me.ComboBox438)
        Me.GroupBox96.Controls.Add(Me.Label639)
        Me.GroupBox96.Controls.Add(Me.Label640)
        Me.GroupBox96.Controls.Add(Me.Label641)
        Me.GroupBox96.Controls.Add(Me.Label642)
        Me.GroupBox96.Controls.Add(Me.ComboBox439)
        Me.GroupBox96.Controls.Add(Me.ComboBox440)
        Me.GroupBox96.Controls.Add(Me.ComboBox441)
        Me.GroupBox96.Controls.Add(Me.ComboBox442)
        Me.GroupBox96.Controls.Add(Me.Label643)
        Me.GroupBox96.Controls.Add(Me.Label644)
        Me.GroupBox96.Controls.Add(Me.Label645)
        Me.GroupBox96.Controls.Add(Me.Label646)
        Me.GroupBox96.Controls.Add(Me.ComboBox443)
        Me.GroupBox96.Controls.Add(Me.ComboBox444)
        Me.GroupBox96.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox96.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox96.Name = "GroupBox96"
        Me.GroupBox96.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox96.TabIndex = 238
        Me.GroupBox96.TabStop = False
        Me.GroupBox96.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        Me.Label635.AutoSize = True
        Me.Label635.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label635.Location = New System.Drawing.Point(14, 30)
        Me.Label635.Name = "Label635"
        Me.Label635.Size = New System.Drawing.Size(29, 12)
        Me.Label635.TabIndex = 593
        Me.Label635.Text = "分類"
        Me.ComboBox433.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox433.FormattingEnabled = True
        Me.ComboBox433.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox433.Name = "ComboBox433"
        Me.ComboBox433.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox433.TabIndex = 604
        Me.ComboBox433.Tag = ""
        Me.Label636.AutoSize = True
        Me.Label636.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label636.Location = New System.Drawing.Point(684, 56)
        Me.Label636.Name = "Label636"
        Me.Label636.Size = New System.Drawing.Size(29, 12)
        Me.Label636.TabIndex = 615
        Me.Label636.Text = "名称"
        Me.Label637.AutoSize = True
        Me.Label637.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label637.Location = New System.Drawing.Point(282, 58)
        Me.Label637.Name = "Label637"
        Me.Label637.Size = New System.Drawing.Size(29, 12)
        Me.Label637.TabIndex = 603
        Me.Label637.Text = "名称"
        Me.ComboBox434.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox434.FormattingEnabled = True
        Me.ComboBox434.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox434.Name = "ComboBox434"
        Me.ComboBox434.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox434.TabIndex = 592
        Me.ComboBox434.Tag = ""
        Me.Label638.AutoSize = True
        Me.Label638.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label638.Location = New System.Drawing.Point(416, 30)
        Me.Label638.Name = "Label638"
        Me.Label638.Size = New System.Drawing.Size(29, 12)
        Me.Label638.TabIndex = 605
        Me.Label638.Text = "分類"
        Me.ComboBox435.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox435.FormattingEnabled = True
        Me.ComboBox435.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox435.Name = "ComboBox435"
        Me.ComboBox435.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox435.TabIndex = 614
        Me.ComboBox435.Tag = ""
        Me.ComboBox436.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox436.FormattingEnabled = True
        Me.ComboBox436.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox436.Name = "ComboBox436"
        Me.ComboBox436.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox436.TabIndex = 602
        Me.ComboBox436.Tag = ""
        Me.ComboBox437.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox437.FormattingEnabled = True
        Me.ComboBox437.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox437.Name = "ComboBox437"
        Me.ComboBox437.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox437.TabIndex = 594
        Me.ComboBox437.Tag = ""
        Me.ComboBox438.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox438.FormattingEnabled = True
        Me.ComboBox438.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox438.Name = "ComboBox438"
        Me.ComboBox438.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox438.TabIndex = 606
        Me.ComboBox438.Tag = ""
        Me.Label639.AutoSize = True
        Me.Label639.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label639.Location = New System.Drawing.Point(684, 28)
        Me.Label639.Name = "Label639"
        Me.Label639.Size = New System.Drawing.Size(29, 12)
        Me.Label639.TabIndex = 613
        Me.Label639.Text = "分類"
        Me.Label640.AutoSize = True
        Me.Label640.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label640.Location = New System.Drawing.Point(282, 30)
        Me.Label640.Name = "Label640"
        Me.Label640.Size = New System.Drawing.Size(29, 12)
        Me.Label640.TabIndex = 601
        Me.Label640.Text = "分類"
        Me.Label641.AutoSize = True
        Me.Label641.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label641.Location = New System.Drawing.Point(14, 56)
        Me.Label641.Name = "Label641"
        Me.Label641.Size = New System.Drawing.Size(29, 12)
        Me.Label641.TabIndex = 595
        Me.Label641.Text = "名称"
        Me.Label642.AutoSize = True
        Me.Label642.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label642.Location = New System.Drawing.Point(416, 56)
        Me.Label642.Name = "Label642"
        Me.Label642.Size = New System.Drawing.Size(29, 12)
        Me.Label642.TabIndex = 607
        Me.Label642.Text = "名称"
        Me.ComboBox439.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox439.FormattingEnabled = True
        Me.ComboBox439.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox439.Name = "ComboBox439"
        Me.ComboBox439.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox439.TabIndex = 612
        Me.ComboBox439.Tag = ""
        Me.ComboBox440.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox440.FormattingEnabled = True
        Me.ComboBox440.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox440.Name = "ComboBox440"
        Me.ComboBox440.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox440.TabIndex = 600
        Me.ComboBox440.Tag = ""
        Me.ComboBox441.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox441.FormattingEnabled = True
        Me.ComboBox441.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox441.Name = "ComboBox441"
        Me.ComboBox441.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox441.TabIndex = 596
        Me.ComboBox441.Tag = ""
        Me.ComboBox442.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox442.FormattingEnabled = True
        Me.ComboBox442.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox442.Name = "ComboBox442"
        Me.ComboBox442.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox442.TabIndex = 608
        Me.ComboBox442.Tag = ""
        Me.Label643.AutoSize = True
        Me.Label643.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label643.Location = New System.Drawing.Point(550, 56)
        Me.Label643.Name = "Label643"
        Me.Label643.Size = New System.Drawing.Size(29, 12)
        Me.Label643.TabIndex = 611
        Me.Label643.Text = "名称"
        Me.Label644.AutoSize = True
        Me.Label644.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label644.Location = New System.Drawing.Point(148, 58)
        Me.Label644.Name = "Label644"
        Me.Label644.Size = New System.Drawing.Size(29, 12)
        Me.Label644.TabIndex = 599
        Me.Label644.Text = "名称"
        Me.Label645.AutoSize = True
        Me.Label645.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label645.Location = New System.Drawing.Point(148, 30)
        Me.Label645.Name = "Label645"
        Me.Label645.Size = New System.Drawing.Size(29, 12)
        Me.Label645.TabIndex = 597
        Me.Label645.Text = "分類"
        Me.Label646.AutoSize = True
        Me.Label646.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label646.Location = New System.Drawing.Point(550, 28)
        Me.Label646.Name = "Label646"
        Me.Label646.Size = New System.Drawing.Size(29, 12)
        Me.Label646.TabIndex = 609
        Me.Label646.Text = "分類"
        Me.ComboBox443.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox443.FormattingEnabled = True
        Me.ComboBox443.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox443.Name = "ComboBox443"
        Me.ComboBox443.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox443.TabIndex = 610
        Me.ComboBox443.Tag = ""
        Me.ComboBox444.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox444.FormattingEnabled = True
        Me.ComboBox444.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox444.Name = "ComboBox444"
        Me.ComboBox444.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox444.TabIndex = 598
        Me.ComboBox444.Tag = ""
        Me.GroupBox38.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox38.Controls.Add(Me.CheckBox6)
        Me.GroupBox38.Controls.Add(Me.CheckBox8)
        Me.GroupBox38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox38.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox38.TabIndex = 237
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "サービス詳細の初期値"
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Location = New System.Drawing.Point(131, 30)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(92, 16)
        Me.CheckBox6.TabIndex = 9
        Me.CheckBox6.Tag = "訪問_12_介護職員３人,varchar,10,2.該当"
        Me.CheckBox6.Text = "介護職員３人"
        Me.CheckBox6.UseVisualStyleBackColor = False
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.Location = New System.Drawing.Point(24, 30)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(92, 16)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Tag = "訪問_12_清拭又は部分浴,varchar,10,2.該当"
        Me.CheckBox8.Text = "清拭、部分浴"
        Me.CheckBox8.UseVisualStyleBackColor = False
        Me.GroupBox17.Controls.Add(Me.Label34)
        Me.GroupBox17.Controls.Add(Me.ComboBox23)
        Me.GroupBox17.Controls.Add(Me.Label35)
        Me.GroupBox17.Controls.Add(Me.Label36)
        Me.GroupBox17.Controls.Add(Me.ComboBox24)
        Me.GroupBox17.Controls.Add(Me.Label37)
        Me.GroupBox17.Controls.Add(Me.ComboBox25)
        Me.GroupBox17.Controls.Add(Me.ComboBox26)
        Me.GroupBox17.Controls.Add(Me.ComboBox27)
        Me.GroupBox17.Controls.Add(Me.ComboBox28)
        Me.GroupBox17.Controls.Add(Me.Label38)
        Me.GroupBox17.Controls.Add(Me.Label39)
        Me.GroupBox17.Controls.Add(Me.Label40)
        Me.GroupBox17.Controls.Add(Me.Label41)
        Me.GroupBox17.Controls.Add(Me.ComboBox29)
        Me.GroupBox17.Controls.Add(Me.ComboBox30)
        Me.GroupBox17.Controls.Add(Me.ComboBox31)
        Me.GroupBox17.Controls.Add(Me.ComboBox32)
        Me.GroupBox17.Controls.Add(Me.Label42)
        Me.GroupBox17.Controls.Add(Me.Label43)
        Me.GroupBox17.Controls.Add(Me.Label44)
        Me.GroupBox17.Controls.Add(Me.Label45)
        Me.GroupBox17.Controls.Add(Me.ComboBox33)
        Me.GroupBox17.Controls.Add(Me.ComboBox34)
        Me.GroupBox17.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox17.TabIndex = 235
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(14, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 12)
        Me.Label34.TabIndex = 593
        Me.Label34.Text = "分類"
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox23.TabIndex = 604
        Me.ComboBox23.Tag = ""
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(684, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 615
        Me.Label35.Text = "名称"
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(282, 58)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 12)
        Me.Label36.TabIndex = 603
        Me.Label36.Text = "名称"
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox24.TabIndex = 592
        Me.ComboBox24.Tag = ""
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(416, 30)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 12)
        Me.Label37.TabIndex = 605
        Me.Label37.Text = "分類"
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox25.TabIndex = 614
        Me.ComboBox25.Tag = ""
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox26.TabIndex = 602
        Me.ComboBox26.Tag = ""
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox27.TabIndex = 594
        Me.ComboBox27.Tag = ""
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox28.TabIndex = 606
        Me.ComboBox28.Tag = ""
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(684, 28)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 12)
        Me.Label38.TabIndex = 613
        Me.Label38.Text = "分類"
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(282, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 12)
        Me.Label39.TabIndex = 601
        Me.Label39.Text = "分類"
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(14, 56)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 12)
        Me.Label40.TabIndex = 595
        Me.Label40.Text = "名称"
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(416, 56)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(29, 12)
        Me.Label41.TabIndex = 607
        Me.Label41.Text = "名称"
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox29.TabIndex = 612
        Me.ComboBox29.Tag = ""
        Me.ComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox30.TabIndex = 600
        Me.ComboBox30.Tag = ""
        Me.ComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox31.TabIndex = 596
        Me.ComboBox31.Tag = ""
        Me.ComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox32.TabIndex = 608
        Me.ComboBox32.Tag = ""
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(550, 56)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 12)
        Me.Label42.TabIndex = 611
        Me.Label42.Text = "名称"
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(148, 58)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 12)
        Me.Label43.TabIndex = 599
        Me.Label43.Text = "名称"
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(148, 30)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(29, 12)
        Me.Label44.TabIndex = 597
        Me.Label44.Text = "分類"
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(550, 28)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(29, 12)
        Me.Label45.TabIndex = 609
        Me.Label45.Text = "分類"
        Me.ComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox33.TabIndex = 610
        Me.ComboBox33.Tag = ""
        Me.ComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox34.TabIndex = 598
        Me.ComboBox34.Tag = ""
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBox97)
        Me.TabPage2.Controls.Add(Me.GroupBox39)
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(906, 379)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "予防給付"
        Me.GroupBox97.Controls.Add(Me.Label647)
        Me.GroupBox97.Controls.Add(Me.ComboBox445)
        Me.GroupBox97.Controls.Add(Me.Label648)
        Me.GroupBox97.Controls.Add(Me.Label649)
        Me.GroupBox97.Controls.Add(Me.Label650)
        Me.GroupBox97.Controls.Add(Me.ComboBox446)
        Me.GroupBox97.Controls.Add(Me.ComboBox447)
        Me.GroupBox97.Controls.Add(Me.ComboBox448)
        Me.GroupBox97.Controls.Add(Me.ComboBox449)
        Me.GroupBox97.Controls.Add(Me.ComboBox450)
        Me.GroupBox97.Controls.Add(Me.Label651)
        Me.GroupBox97.Controls.Add(Me.Label652)
        Me.GroupBox97.Controls.Add(Me.Label653)
        Me.GroupBox97.Controls.Add(Me.Label654)
        Me.GroupBox97.Controls.Add(Me.ComboBox451)
        Me.GroupBox97.Controls.Add(Me.ComboBox452)
        Me.GroupBox97.Controls.Add(Me.ComboBox453)
        Me.GroupBox97.Controls.Add(Me.ComboBox454)
        Me.GroupBox97.Controls.Add(Me.Label655)
        Me.GroupBox97.Controls.Add(Me.Label656)
        Me.GroupBox97.Controls.Add(Me.Label657)
        Me.GroupBox97.Controls.Add(Me.Label658)
        Me.GroupBox97.Controls.Add(Me.ComboBox455)
        Me.GroupBox97.Controls.Add(Me.ComboBox456)
        Me.GroupBox97.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox97.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox97.Name = "GroupBox97"
        Me.GroupBox97.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox97.TabIndex = 618
        Me.GroupBox97.TabStop = False
        Me.GroupBox97.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        Me.Label647.AutoSize = True
        Me.Label647.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label647.Location = New System.Drawing.Point(14, 30)
        Me.Label647.Name = "Label647"
        Me.Label647.Size = New System.Drawing.Size(29, 12)
        Me.Label647.TabIndex = 593
        Me.Label647.Text = "分類"
        Me.ComboBox445.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox445.FormattingEnabled = True
        Me.ComboBox445.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox445.Name = "ComboBox445"
        Me.ComboBox445.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox445.TabIndex = 604
        Me.ComboBox445.Tag = ""
        Me.Label648.AutoSize = True
        Me.Label648.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label648.Location = New System.Drawing.Point(282, 58)
        Me.Label648.Name = "Label648"
        Me.Label648.Size = New System.Drawing.Size(29, 12)
        Me.Label648.TabIndex = 603
        Me.Label648.Text = "名称"
        Me.Label649.AutoSize = True
        Me.Label649.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label649.Location = New System.Drawing.Point(684, 56)
        Me.Label649.Name = "Label649"
        Me.Label649.Size = New System.Drawing.Size(29, 12)
        Me.Label649.TabIndex = 615
        Me.Label649.Text = "名称"
        Me.Label650.AutoSize = True
        Me.Label650.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label650.Location = New System.Drawing.Point(416, 30)
        Me.Label650.Name = "Label650"
        Me.Label650.Size = New System.Drawing.Size(29, 12)
        Me.Label650.TabIndex = 605
        Me.Label650.Text = "分類"
        Me.ComboBox446.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox446.FormattingEnabled = True
        Me.ComboBox446.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox446.Name = "ComboBox446"
        Me.ComboBox446.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox446.TabIndex = 592
        Me.ComboBox446.Tag = ""
        Me.ComboBox447.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox447.FormattingEnabled = True
        Me.ComboBox447.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox447.Name = "ComboBox447"
        Me.ComboBox447.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox447.TabIndex = 602
        Me.ComboBox447.Tag = ""
        Me.ComboBox448.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox448.FormattingEnabled = True
        Me.ComboBox448.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox448.Name = "ComboBox448"
    End Sub
End Class
