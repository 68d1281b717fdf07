Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        '
        'RadioButton31
        '
        Me.RadioButton31.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton31.TabIndex = 0
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Tag = "居室_冷暖房,varchar,10,有"
        Me.RadioButton31.Text = "有"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.ForeColor = System.Drawing.Color.Black
        Me.RadioButton25.Location = New System.Drawing.Point(126, 2)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton25.TabIndex = 1
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Tag = "居室_冷暖房,varchar,10,無"
        Me.RadioButton25.Text = "無"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox6)
        Me.GroupBox6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(447, 64)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "入院入所歴"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(10, 15)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(418, 43)
        Me.TextBox6.TabIndex = 0
        Me.TextBox6.Tag = "生活状況_入院,varchar,204"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.Label67)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Controls.Add(Me.TextBox12)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.TextBox8)
        Me.GroupBox7.Controls.Add(Me.RadioButton38)
        Me.GroupBox7.Controls.Add(Me.RadioButton36)
        Me.GroupBox7.Controls.Add(Me.RadioButton37)
        Me.GroupBox7.Controls.Add(Me.CheckBox2)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.RadioButton35)
        Me.GroupBox7.Controls.Add(Me.TextBox9)
        Me.GroupBox7.Controls.Add(Me.RadioButton34)
        Me.GroupBox7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 88)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(447, 94)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "住居の状況"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(376, 71)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(17, 12)
        Me.Label75.TabIndex = 166
        Me.Label75.Text = "）"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(167, 71)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(17, 12)
        Me.Label73.TabIndex = 165
        Me.Label73.Text = "（"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(332, 46)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(17, 12)
        Me.Label71.TabIndex = 164
        Me.Label71.Text = "）"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(146, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(17, 12)
        Me.Label69.TabIndex = 163
        Me.Label69.Text = "（"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(245, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(17, 12)
        Me.Label67.TabIndex = 162
        Me.Label67.Text = "）"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(174, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(17, 12)
        Me.Label65.TabIndex = 161
        Me.Label65.Text = "（"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(185, 68)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(188, 19)
        Me.TextBox12.TabIndex = 8
        Me.TextBox12.Tag = "生活状況_その他,varchar,30"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(229, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 12)
        Me.Label25.TabIndex = 136
        Me.Label25.Text = "階"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(192, 16)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(31, 19)
        Me.TextBox8.TabIndex = 2
        Me.TextBox8.Tag = "生活状況_アパート,varchar,3"
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.ForeColor = System.Drawing.Color.Black
        Me.RadioButton38.Location = New System.Drawing.Point(34, 44)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(119, 16)
        Me.RadioButton38.TabIndex = 3
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Tag = "生活状況_住居の状況,varchar,10,マンション"
        Me.RadioButton38.Text = "マンション・ビル"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.ForeColor = System.Drawing.Color.Black
        Me.RadioButton36.Location = New System.Drawing.Point(34, 18)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton36.TabIndex = 0
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Tag = "生活状況_住居の状況,varchar,10,一戸建"
        Me.RadioButton36.Text = "一戸建"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.ForeColor = System.Drawing.Color.Black
        Me.RadioButton37.Location = New System.Drawing.Point(109, 18)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton37.TabIndex = 1
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Tag = "生活状況_住居の状況,varchar,10,アパート"
        Me.RadioButton37.Text = "アパート"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(221, 46)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Tag = "生活状況_エレベータ"
        Me.CheckBox2.Text = "エレベーター有"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(197, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(17, 12)
        Me.Label24.TabIndex = 135
        Me.Label24.Text = "階"
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.ForeColor = System.Drawing.Color.Black
        Me.RadioButton35.Location = New System.Drawing.Point(34, 70)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton35.TabIndex = 6
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Tag = "生活状況_住居の状況,varchar,10,間借り"
        Me.RadioButton35.Text = "間借り"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(163, 43)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(31, 19)
        Me.TextBox9.TabIndex = 4
        Me.TextBox9.Tag = "生活状況_マンション,varchar,3"
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.ForeColor = System.Drawing.Color.Black
        Me.RadioButton34.Location = New System.Drawing.Point(110, 70)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton34.TabIndex = 7
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Tag = "生活状況_住居の状況,varchar,10,その他"
        Me.RadioButton34.Text = "その他"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbl_Name)
        Me.GroupBox3.Controls.Add(Me.MyHistoryCombo1)
        Me.GroupBox3.Controls.Add(Me.Date有効FROM)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.txtお客様氏名)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.GroupBox14)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(914, 232)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "基本情報"
        '
        'lbl_Name
        '
        Me.lbl_Name.BackColor = System.Drawing.Color.White
        Me.lbl_Name.Location = New System.Drawing.Point(92, 16)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(112, 21)
        Me.lbl_Name.TabIndex = 41
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1._MyMax漢字文字数 = 11
        Me.MyHistoryCombo1._Myかな漢字モード = True
        Me.MyHistoryCombo1._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo1._Myツールチップ = Nothing
        Me.MyHistoryCombo1._Myデータ取得または設定 = ""
        Me.MyHistoryCombo1._Myヒストリ項目名 = "続柄"
        Me.MyHistoryCombo1.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(447, 17)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(99, 20)
        Me.MyHistoryCombo1.TabIndex = 5
        Me.MyHistoryCombo1.Tag = "相談者_続柄,varchar,22"
        '
        'Date有効FROM
        '
        Me.Date有効FROM._MyIsReadOnly = False
        Me.Date有効FROM._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date有効FROM._MyIsボタン表示 = True
        Me.Date有効FROM._My日付 = New Date(CType(0, Long))
        Me.Date有効FROM.BackColor = System.Drawing.Color.White
        Me.Date有効FROM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date有効FROM.Location = New System.Drawing.Point(92, 45)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.NotChanging = False
        Me.Date有効FROM.Size = New System.Drawing.Size(125, 19)
        Me.Date有効FROM.TabIndex = 7
        Me.Date有効FROM.Tag = "初回受付日,datetime"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(284, 17)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(112, 20)
        Me.TextBox5.TabIndex = 3
        Me.TextBox5.Tag = "相談者_氏名,varchar,28"
        '
        'txtお客様氏名
        '
        Me.txtお客様氏名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtお客様氏名.Location = New System.Drawing.Point(92, 17)
        Me.txtお客様氏名.Name = "txtお客様氏名"
        Me.txtお客様氏名.Size = New System.Drawing.Size(112, 20)
        Me.txtお客様氏名.TabIndex = 1
        Me.txtお客様氏名.Tag = "氏名,varchar,30"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmb受付対応者)
        Me.GroupBox4.Location = New System.Drawing.Point(763, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(141, 43)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "受付対応者"
        '
        'cmb受付対応者
        '
        Me.cmb受付対応者._MyMax漢字文字数 = 10
        Me.cmb受付対応者._Myかな漢字モード = True
        Me.cmb受付対応者._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb受付対応者._Myツールチップ = Nothing
        Me.cmb受付対応者._Myデータ取得または設定 = ""
        Me.cmb受付対応者._Myヒストリ項目名 = "提供サービス計画書_受付対応者"
        Me.cmb受付対応者.BackColor = System.Drawing.Color.White
        Me.cmb受付対応者.Location = New System.Drawing.Point(9, 17)
        Me.cmb受付対応者.Name = "cmb受付対応者"
        Me.cmb受付対応者.Size = New System.Drawing.Size(126, 20)
        Me.cmb受付対応者.TabIndex = 43
        Me.cmb受付対応者.Tag = "受付対応者,varchar,38"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label145)
        Me.GroupBox2.Controls.Add(Me.zip主治医)
        Me.GroupBox2.Controls.Add(Me.hist主治医_市区町村)
        Me.GroupBox2.Controls.Add(Me.主治医住所)
        Me.GroupBox2.Controls.Add(Me.hist主治医_都道府県)
        Me.GroupBox2.Controls.Add(Me.主治医TEL)
        Me.GroupBox2.Controls.Add(Me.主治医名)
        Me.GroupBox2.Controls.Add(Me.主治医施設)
        Me.GroupBox2.Controls.Add(Me.主治医FAX)
        Me.GroupBox2.Controls.Add(Me.btn取得_主治医)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(427, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(478, 145)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "緊急連絡先（主治医）"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(155, 71)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(17, 12)
        Me.Label145.TabIndex = 31
        Me.Label145.Text = "〒"
        '
        'zip主治医
        '
        Me.zip主治医._My郵便番号 = ""
        Me.zip主治医._p入力_住所 = Me.主治医住所
        Me.zip主治医._p入力_市区町村 = Me.hist主治医_市区町村
        Me.zip主治医._p入力_都道府県 = Me.hist主治医_都道府県
        Me.zip主治医.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.zip主治医.is郵便番号住所取得可能 = False
        Me.zip主治医.Location = New System.Drawing.Point(175, 67)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Size = New System.Drawing.Size(63, 20)
        Me.zip主治医.TabIndex = 30
        Me.zip主治医.Tag = "緊急_主治医住所_郵便,varchar,10"
        '
        '主治医住所
        '
        Me.主治医住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.主治医住所.Location = New System.Drawing.Point(175, 91)
        Me.主治医住所.Name = "主治医住所"
        Me.主治医住所.Size = New System.Drawing.Size(295, 19)
        Me.主治医住所.TabIndex = 16
        Me.主治医住所.Tag = "主治医住所,varchar,50"
        '
        'hist主治医_市区町村
        '
        Me.hist主治医_市区町村._MyMax漢字文字数 = 14
        Me.hist主治医_市区町村._Myかな漢字モード = True
        Me.hist主治医_市区町村._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist主治医_市区町村._Myツールチップ = Nothing
        Me.hist主治医_市区町村._Myデータ取得または設定 = ""
        Me.hist主治医_市区町村._Myヒストリ項目名 = "市区町村"
        Me.hist主治医_市区町村.BackColor = System.Drawing.Color.White
        Me.hist主治医_市区町村.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist主治医_市区町村.Location = New System.Drawing.Point(333, 67)
        Me.hist主治医_市区町村.Name = "hist主治医_市区町村"
        Me.hist主治医_市区町村.Size = New System.Drawing.Size(137, 20)
        Me.hist主治医_市区町村.TabIndex = 15
        Me.hist主治医_市区町村.Tag = "緊急_主治医住所_市区町村,varchar,28"
        '
        'hist主治医_都道府県
        '
        Me.hist主治医_都道府県._MyMax漢字文字数 = 10
        Me.hist主治医_都道府県._Myかな漢字モード = True
        Me.hist主治医_都道府県._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist主治医_都道府県._Myツールチップ = Nothing
        Me.hist主治医_都道府県._Myデータ取得または設定 = ""
        Me.hist主治医_都道府県._Myヒストリ項目名 = "都道府県"
        Me.hist主治医_都道府県.BackColor = System.Drawing.Color.White
        Me.hist主治医_都道府県.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist主治医_都道府県.Location = New System.Drawing.Point(243, 67)
        Me.hist主治医_都道府県.Name = "hist主治医_都道府県"
        Me.hist主治医_都道府県.Size = New System.Drawing.Size(86, 20)
        Me.hist主治医_都道府県.TabIndex = 14
        Me.hist主治医_都道府県.Tag = "緊急_主治医住所_都道府県,varchar,20"
        '
        '主治医TEL
        '
        Me.主治医TEL._My電話番号 = ""
        Me.主治医TEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.主治医TEL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.主治医TEL.Location = New System.Drawing.Point(155, 115)
        Me.主治医TEL.Name = "主治医TEL"
        Me.主治医TEL.Size = New System.Drawing.Size(85, 23)
        Me.主治医TEL.TabIndex = 8
        Me.主治医TEL.Tag = "主治医TEL,varchar,50"
        '
        '主治医名
        '
        Me.主治医名._MyMax漢字文字数 = 17
        Me.主治医名._Myかな漢字モード = True
        Me.主治医名._Myかな漢字モード_半角カタカナ固定 = False
        Me.主治医名._Myツールチップ = Nothing
        Me.主治医名._Myデータ取得または設定 = ""
        Me.主治医名._Myヒストリ項目名 = "主治医師名"
        Me.主治医名.BackColor = System.Drawing.Color.White
        Me.主治医名.Location = New System.Drawing.Point(155, 42)
        Me.主治医名.Name = "主治医名"
        Me.主治医名.Size = New System.Drawing.Size(205, 20)
        Me.主治医名.TabIndex = 4
        Me.主治医名.Tag = "主治医師名,varchar,34"
        '
        '主治医施設
        '
        Me.主治医施設._MyMax漢字文字数 = 25
        Me.主治医施設._Myかな漢字モード = True
        Me.主治医施設._Myかな漢字モード_半角カタカナ固定 = False
        Me.主治医施設._Myツールチップ = Nothing
        Me.主治医施設._Myデータ取得または設定 = ""
        Me.主治医施設._Myヒストリ項目名 = "主治医施設"
        Me.主治医施設.BackColor = System.Drawing.Color.White
        Me.主治医施設.Location = New System.Drawing.Point(155, 16)
        Me.主治医施設.Name = "主治医施設"
        Me.主治医施設.Size = New System.Drawing.Size(288, 20)
        Me.主治医施設.TabIndex = 2
        Me.主治医施設.Tag = "主治医施設,varchar,50"
        '
        '主治医FAX
        '
        Me.主治医FAX._My電話番号 = ""
        Me.主治医FAX.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.主治医FAX.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.主治医FAX.Location = New System.Drawing.Point(334, 116)
        Me.主治医FAX.Name = "主治医FAX"
        Me.主治医FAX.Size = New System.Drawing.Size(85, 23)
        Me.主治医FAX.TabIndex = 10
        Me.主治医FAX.Tag = "主治医FAX,varchar,18"
        '
        'btn取得_主治医
        '
        Me.btn取得_主治医.Location = New System.Drawing.Point(11, 18)
        Me.btn取得_主治医.Name = "btn取得_主治医"
        Me.btn取得_主治医.Size = New System.Drawing.Size(63, 21)
        Me.btn取得_主治医.TabIndex = 0
        Me.btn取得_主治医.Text = "主治医"
        Me.btn取得_主治医.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(269, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "主治医FAX"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(84, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 12)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "医療機関名"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(84, 72)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 12)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "主治医住所"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(84, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "主治医TEL"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(84, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "主治医師名"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(414, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "続柄"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.緊急_携帯TEL)
        Me.GroupBox14.Controls.Add(Me.Label148)
        Me.GroupBox14.Controls.Add(Me.緊急_住所_郵便)
        Me.GroupBox14.Controls.Add(Me.緊急_住所_市区町村)
        Me.GroupBox14.Controls.Add(Me.緊急_続柄)
        Me.GroupBox14.Controls.Add(Me.緊急_住所_都道府県)
        Me.GroupBox14.Controls.Add(Me.緊急_TEL)
        Me.GroupBox14.Controls.Add(Me.緊急_住所)
        Me.GroupBox14.Controls.Add(Me.btn連絡先2)
        Me.GroupBox14.Controls.Add(Me.Label12)
        Me.GroupBox14.Controls.Add(Me.btn連絡先1)
        Me.GroupBox14.Controls.Add(Me.Label14)
        Me.GroupBox14.Controls.Add(Me.緊急_氏名)
        Me.GroupBox14.Controls.Add(Me.Label15)
        Me.GroupBox14.Controls.Add(Me.Label10)
        Me.GroupBox14.ForeColor = System.Drawing.Color.Black
        Me.GroupBox14.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(407, 145)
        Me.GroupBox14.TabIndex = 11
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "緊急連絡先（家族など）"
        '
        '緊急_携帯TEL
        '
        Me.緊急_携帯TEL._My電話番号 = ""
        Me.緊急_携帯TEL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.緊急_携帯TEL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.緊急_携帯TEL.Location = New System.Drawing.Point(284, 109)
        Me.緊急_携帯TEL.Name = "緊急_携帯TEL"
        Me.緊急_携帯TEL.Size = New System.Drawing.Size(85, 22)
        Me.緊急_携帯TEL.TabIndex = 13
        Me.緊急_携帯TEL.Tag = "緊急_携帯TEL,varchar,18"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(232, 113)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(47, 12)
        Me.Label148.TabIndex = 33
        Me.Label148.Text = "携帯TEL"
        '
        '緊急_住所_郵便
        '
        Me.緊急_住所_郵便._My郵便番号 = ""
        Me.緊急_住所_郵便._p入力_住所 = Me.緊急_住所
        Me.緊急_住所_郵便._p入力_市区町村 = Me.緊急_住所_市区町村
        Me.緊急_住所_郵便._p入力_都道府県 = Me.緊急_住所_都道府県
        Me.緊急_住所_郵便.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.緊急_住所_郵便.is郵便番号住所取得可能 = False
        Me.緊急_住所_郵便.Location = New System.Drawing.Point(102, 51)
        Me.緊急_住所_郵便.Name = "緊急_住所_郵便"
        Me.緊急_住所_郵便.Size = New System.Drawing.Size(63, 20)
        Me.緊急_住所_郵便.TabIndex = 13
        Me.緊急_住所_郵便.Tag = "緊急_住所_郵便,varchar,10"
        '
        '緊急_住所
        '
        Me.緊急_住所.Location = New System.Drawing.Point(102, 76)
        Me.緊急_住所.Name = "緊急_住所"
        Me.緊急_住所.Size = New System.Drawing.Size(295, 19)
        Me.緊急_住所.TabIndex = 10
        Me.緊急_住所.Tag = "緊急_住所,varchar,48"
        '
        '緊急_住所_市区町村
        '
        Me.緊急_住所_市区町村._MyMax漢字文字数 = 14
        Me.緊急_住所_市区町村._Myかな漢字モード = True
        Me.緊急_住所_市区町村._Myかな漢字モード_半角カタカナ固定 = False
        Me.緊急_住所_市区町村._Myツールチップ = Nothing
        Me.緊急_住所_市区町村._Myデータ取得または設定 = ""
        Me.緊急_住所_市区町村._Myヒストリ項目名 = "市区町村"
        Me.緊急_住所_市区町村.BackColor = System.Drawing.Color.White
        Me.緊急_住所_市区町村.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.緊急_住所_市区町村.Location = New System.Drawing.Point(260, 51)
        Me.緊急_住所_市区町村.Name = "緊急_住所_市区町村"
        Me.緊急_住所_市区町村.Size = New System.Drawing.Size(137, 20)
        Me.緊急_住所_市区町村.TabIndex = 9
        Me.緊急_住所_市区町村.Tag = "緊急_住所_市区町村,varchar,28"
        '
        '緊急_住所_都道府県
        '
        Me.緊急_住所_都道府県._MyMax漢字文字数 = 10
        Me.緊急_住所_都道府県._Myかな漢字モード = True
        Me.緊急_住所_都道府県._Myかな漢字モード_半角カタカナ固定 = False
        Me.緊急_住所_都道府県._Myツールチップ = Nothing
        Me.緊急_住所_都道府県._Myデータ取得または設定 = ""
        Me.緊急_住所_都道府県._Myヒストリ項目名 = "都道府県"
        Me.緊急_住所_都道府県.BackColor = System.Drawing.Color.White
        Me.緊急_住所_都道府県.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.緊急_住所_都道府県.Location = New System.Drawing.Point(171, 51)
        Me.緊急_住所_都道府県.Name = "緊急_住所_都道府県"
        Me.緊急_住所_都道府県.Size = New System.Drawing.Size(86, 20)
        Me.緊急_住所_都道府県.TabIndex = 8
        Me.緊急_住所_都道府県.Tag = "緊急_住所_都道府県,varchar,20"
        '
        '緊急_続柄
        '
        Me.緊急_続柄._MyMax漢字文字数 = 10
        Me.緊急_続柄._Myかな漢字モード = True
        Me.緊急_続柄._Myかな漢字モード_半角カタカナ固定 = False
        Me.緊急_続柄._Myツールチップ = Nothing
        Me.緊急_続柄._Myデータ取得または設定 = ""
        Me.緊急_続柄._Myヒストリ項目名 = "続柄"
        Me.緊急_続柄.BackColor = System.Drawing.Color.White
        Me.緊急_続柄.Location = New System.Drawing.Point(271, 22)
        Me.緊急_続柄.Name = "緊急_続柄"
        Me.緊急_続柄.Size = New System.Drawing.Size(99, 20)
        Me.緊急_続柄.TabIndex = 5
        Me.緊急_続柄.Tag = "緊急_続柄,varchar,20"
        '
        '緊急_TEL
        '
        Me.緊急_TEL._My電話番号 = ""
        Me.緊急_TEL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.緊急_TEL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.緊急_TEL.Location = New System.Drawing.Point(131, 109)
        Me.緊急_TEL.Name = "緊急_TEL"
        Me.緊急_TEL.Size = New System.Drawing.Size(85, 23)
        Me.緊急_TEL.TabIndex = 12
        Me.緊急_TEL.Tag = "緊急_TEL,varchar,18"
        '
        'btn連絡先2
        '
        Me.btn連絡先2.Location = New System.Drawing.Point(9, 49)
        Me.btn連絡先2.Name = "btn連絡先2"
        Me.btn連絡先2.Size = New System.Drawing.Size(63, 21)
        Me.btn連絡先2.TabIndex = 1
        Me.btn連絡先2.Text = "連絡先２"
        Me.btn連絡先2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(102, 113)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "TEL"
        '
        'btn連絡先1
        '
        Me.btn連絡先1.Location = New System.Drawing.Point(9, 23)
        Me.btn連絡先1.Name = "btn連絡先1"
        Me.btn連絡先1.Size = New System.Drawing.Size(63, 21)
        Me.btn連絡先1.TabIndex = 0
        Me.btn連絡先1.Text = "連絡先１"
        Me.btn連絡先1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(80, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "氏名"
        '
        '緊急_氏名
        '
        Me.緊急_氏名.FormattingEnabled = True
        Me.緊急_氏名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.緊急_氏名.Location = New System.Drawing.Point(115, 23)
        Me.緊急_氏名.Name = "緊急_氏名"
        Me.緊急_氏名.Size = New System.Drawing.Size(102, 20)
        Me.緊急_氏名.TabIndex = 3
        Me.緊急_氏名.Tag = "緊急_氏名,varchar,20"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(80, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "〒"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(236, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "続柄"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(23, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "利用者氏名"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(214, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "相談者氏名"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(33, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "初回受付"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox2.Items.AddRange(New Object() {"", "電話", "来所", "訪問"})
        Me.ComboBox2.Location = New System.Drawing.Point(285, 44)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(108, 20)
        Me.ComboBox2.TabIndex = 9
        Me.ComboBox2.Tag = "受付方法,varchar,12"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(226, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "受付方法"
        '
        'Panelフェイスシート2
        '
        Me.Panelフェイスシート2.AutoScroll = True
        Me.Panelフェイスシート2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panelフェイスシート2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelフェイスシート2.Controls.Add(Me.Panel1)
        Me.Panelフェイスシート2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panelフェイスシート2.Location = New System.Drawing.Point(12, 139)
        Me.Panelフェイスシート2.Name = "Panelフェイスシート2"
        Me.Panelフェイスシート2.Size = New System.Drawing.Size(950, 490)
        Me.Panelフェイスシート2.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.Controls.Add(Me.gb生活実態その他)
        Me.Panel1.Controls.Add(Me.GroupBox18)
        Me.Panel1.Controls.Add(Me.gb間取り)
        Me.Panel1.Controls.Add(Me.gb主訴)
        Me.Panel1.Controls.Add(Me.GroupBox19)
        Me.Panel1.Controls.Add(Me.GroupBox23)
        Me.Panel1.Location = New System.Drawing.Point(0, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 727)
        Me.Panel1.TabIndex = 0
        '
        'gb生活実態その他
        '
        Me.gb生活実態その他.Controls.Add(Me.ttb生活実態その他)
        Me.gb生活実態その他.ForeColor = System.Drawing.Color.Black
        Me.gb生活実態その他.Location = New System.Drawing.Point(5, 616)
        Me.gb生活実態その他.Name = "gb生活実態その他"
        Me.gb生活実態その他.Size = New System.Drawing.Size(502, 102)
        Me.gb生活実態その他.TabIndex = 5
        Me.gb生活実態その他.TabStop = False
        Me.gb生活実態その他.Text = "その他、生活実態に関する参考事項"
        '
        'ttb生活実態その他
        '
        Me.ttb生活実態その他._BackColor = System.Drawing.SystemColors.Window
        Me.ttb生活実態その他._hasMaxHeight = False
        Me.ttb生活実態その他._MyText = ""
        Me.ttb生活実態その他._ReadOnly = False
        Me.ttb生活実態その他.Location = New System.Drawing.Point(5, 15)
        Me.ttb生活実態その他.MaxLength = 32767
        Me.ttb生活実態その他.Name = "ttb生活実態その他"
        Me.ttb生活実態その他.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ttb生活実態その他.Size = New System.Drawing.Size(490, 72)
        Me.ttb生活実態その他.TabIndex = 0
        Me.ttb生活実態その他.Tag = "生活実態_その他,varchar,1100"
        Me.ttb生活実態その他.入力行数 = 2
        Me.ttb生活実態その他.行数 = 5
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label31)
        Me.GroupBox18.Controls.Add(Me.Panel28)
        Me.GroupBox18.Controls.Add(Me.Panel27)
        Me.GroupBox18.Controls.Add(Me.Label36)
        Me.GroupBox18.ForeColor = System.Drawing.Color.Black
        Me.GroupBox18.Location = New System.Drawing.Point(586, 325)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(315, 169)
        Me.GroupBox18.TabIndex = 6
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "日常生活自立度判定基準"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(17, 132)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "認知症度"
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel28.Controls.Add(Me.RadioButton184)
        Me.Panel28.Controls.Add(Me.RadioButton185)
        Me.Panel28.Controls.Add(Me.RadioButton50)
        Me.Panel28.Controls.Add(Me.RadioButton45)
        Me.Panel28.Controls.Add(Me.RadioButton51)
        Me.Panel28.Controls.Add(Me.RadioButton46)
        Me.Panel28.Controls.Add(Me.RadioButton49)
        Me.Panel28.Controls.Add(Me.RadioButton47)
        Me.Panel28.Controls.Add(Me.RadioButton48)
        Me.Panel28.Location = New System.Drawing.Point(86, 19)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(206, 91)
        Me.Panel28.TabIndex = 1
        '
        'RadioButton184
        '
        Me.RadioButton184.AutoSize = True
        Me.RadioButton184.ForeColor = System.Drawing.Color.Black
        Me.RadioButton184.Location = New System.Drawing.Point(136, 67)
        Me.RadioButton184.Name = "RadioButton184"
        Me.RadioButton184.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton184.TabIndex = 8
        Me.RadioButton184.TabStop = True
        Me.RadioButton184.Tag = "寝たきり度,varchar,50,Ｃ２"
        Me.RadioButton184.Text = "Ｃ２"
        Me.RadioButton184.UseVisualStyleBackColor = True
        '
        'RadioButton185
        '
        Me.RadioButton185.AutoSize = True
        Me.RadioButton185.ForeColor = System.Drawing.Color.Black
        Me.RadioButton185.Location = New System.Drawing.Point(72, 68)
        Me.RadioButton185.Name = "RadioButton185"
        Me.RadioButton185.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton185.TabIndex = 7
        Me.RadioButton185.TabStop = True
        Me.RadioButton185.Tag = "寝たきり度,varchar,50,Ｃ１"
        Me.RadioButton185.Text = "Ｃ１"
        Me.RadioButton185.UseVisualStyleBackColor = True
        '
        'RadioButton50
        '
        Me.RadioButton50.AutoSize = True
        Me.RadioButton50.ForeColor = System.Drawing.Color.Black
        Me.RadioButton50.Location = New System.Drawing.Point(8, 5)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton50.TabIndex = 0
        Me.RadioButton50.TabStop = True
        Me.RadioButton50.Tag = "寝たきり度,varchar,50,自立"
        Me.RadioButton50.Text = "自立"
        Me.RadioButton50.UseVisualStyleBackColor = True
        '
        'RadioButton45
        '
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.ForeColor = System.Drawing.Color.Black
        Me.RadioButton45.Location = New System.Drawing.Point(136, 46)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton45.TabIndex = 6
        Me.RadioButton45.TabStop = True
        Me.RadioButton45.Tag = "寝たきり度,varchar,50,Ｂ２"
        Me.RadioButton45.Text = "Ｂ２"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.ForeColor = System.Drawing.Color.Black
        Me.RadioButton51.Location = New System.Drawing.Point(72, 5)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton51.TabIndex = 0
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.Tag = "寝たきり度,varchar,50,Ｊ１"
        Me.RadioButton51.Text = "Ｊ１"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton46
        '
        Me.RadioButton46.AutoSize = True
        Me.RadioButton46.ForeColor = System.Drawing.Color.Black
        Me.RadioButton46.Location = New System.Drawing.Point(72, 48)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton46.TabIndex = 5
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.Tag = "寝たきり度,varchar,50,Ｂ１"
        Me.RadioButton46.Text = "Ｂ１"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton49
        '
        Me.RadioButton49.AutoSize = True
        Me.RadioButton49.ForeColor = System.Drawing.Color.Black
        Me.RadioButton49.Location = New System.Drawing.Point(136, 5)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton49.TabIndex = 2
        Me.RadioButton49.TabStop = True
        Me.RadioButton49.Tag = "寝たきり度,varchar,50,Ｊ２"
        Me.RadioButton49.Text = "Ｊ２"
        Me.RadioButton49.UseVisualStyleBackColor = True
        '
        'RadioButton47
        '
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.ForeColor = System.Drawing.Color.Black
        Me.RadioButton47.Location = New System.Drawing.Point(136, 25)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton47.TabIndex = 4
        Me.RadioButton47.TabStop = True
        Me.RadioButton47.Tag = "寝たきり度,varchar,50,Ａ２"
        Me.RadioButton47.Text = "Ａ２"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.AutoSize = True
        Me.RadioButton48.ForeColor = System.Drawing.Color.Black
        Me.RadioButton48.Location = New System.Drawing.Point(72, 26)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton48.TabIndex = 3
        Me.RadioButton48.TabStop = True
        Me.RadioButton48.Tag = "寝たきり度,varchar,50,Ａ１"
        Me.RadioButton48.Text = "Ａ１"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel27.Controls.Add(Me.RadioButton186)
        Me.Panel27.Controls.Add(Me.RadioButton28)
        Me.Panel27.Controls.Add(Me.RadioButton43)
        Me.Panel27.Controls.Add(Me.RadioButton39)
        Me.Panel27.Controls.Add(Me.RadioButton44)
        Me.Panel27.Controls.Add(Me.RadioButton40)
        Me.Panel27.Controls.Add(Me.RadioButton42)
        Me.Panel27.Controls.Add(Me.RadioButton41)
        Me.Panel27.Location = New System.Drawing.Point(86, 112)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(206, 49)
        Me.Panel27.TabIndex = 3
        '
        'RadioButton186
        '
        Me.RadioButton186.AutoSize = True
        Me.RadioButton186.ForeColor = System.Drawing.Color.Black
        Me.RadioButton186.Location = New System.Drawing.Point(151, 26)
        Me.RadioButton186.Name = "RadioButton186"
        Me.RadioButton186.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton186.TabIndex = 7
        Me.RadioButton186.TabStop = True
        Me.RadioButton186.Tag = "痴呆度,varchar,50,Ｍ"
        Me.RadioButton186.Text = "Ｍ"
        Me.RadioButton186.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.ForeColor = System.Drawing.Color.Black
        Me.RadioButton28.Location = New System.Drawing.Point(103, 27)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton28.TabIndex = 6
        Me.RadioButton28.TabStop = True
        Me.RadioButton28.Tag = "痴呆度,varchar,50,Ⅳ"
        Me.RadioButton28.Text = "Ⅳ"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.ForeColor = System.Drawing.Color.Black
        Me.RadioButton43.Location = New System.Drawing.Point(8, 7)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton43.TabIndex = 0
        Me.RadioButton43.TabStop = True
        Me.RadioButton43.Tag = "痴呆度,varchar,50,無"
        Me.RadioButton43.Text = "無"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.ForeColor = System.Drawing.Color.Black
        Me.RadioButton39.Location = New System.Drawing.Point(56, 27)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton39.TabIndex = 5
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Tag = "痴呆度,varchar,50,Ⅲb"
        Me.RadioButton39.Text = "Ⅲb"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.ForeColor = System.Drawing.Color.Black
        Me.RadioButton44.Location = New System.Drawing.Point(57, 7)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton44.TabIndex = 1
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Tag = "痴呆度,varchar,50,Ⅰ"
        Me.RadioButton44.Text = "Ⅰ"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.ForeColor = System.Drawing.Color.Black
        Me.RadioButton40.Location = New System.Drawing.Point(8, 27)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton40.TabIndex = 4
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Tag = "痴呆度,varchar,50,Ⅲa"
        Me.RadioButton40.Text = "Ⅲa"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.ForeColor = System.Drawing.Color.Black
        Me.RadioButton42.Location = New System.Drawing.Point(104, 7)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton42.TabIndex = 2
        Me.RadioButton42.TabStop = True
        Me.RadioButton42.Tag = "痴呆度,varchar,50,Ⅱa"
        Me.RadioButton42.Text = "Ⅱa"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.ForeColor = System.Drawing.Color.Black
        Me.RadioButton41.Location = New System.Drawing.Point(151, 7)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton41.TabIndex = 3
        Me.RadioButton41.TabStop = True
        Me.RadioButton41.Tag = "痴呆度,varchar,50,Ⅱb"
        Me.RadioButton41.Text = "Ⅱb"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(15, 36)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 12)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "寝たきり度"
        '
        'gb間取り
        '
        Me.gb間取り.Controls.Add(Me.ttb住居の間取り)
        Me.gb間取り.ForeColor = System.Drawing.Color.Black
        Me.gb間取り.Location = New System.Drawing.Point(5, 507)
        Me.gb間取り.Name = "gb間取り"
        Me.gb間取り.Size = New System.Drawing.Size(502, 102)
        Me.gb間取り.TabIndex = 4
        Me.gb間取り.TabStop = False
        Me.gb間取り.Text = "住居の間取り等で注意すべき部分"
        '
        'ttb住居の間取り
        '
        Me.ttb住居の間取り._BackColor = System.Drawing.SystemColors.Window
        Me.ttb住居の間取り._hasMaxHeight = False
        Me.ttb住居の間取り._MyText = ""
        Me.ttb住居の間取り._ReadOnly = False
        Me.ttb住居の間取り.Location = New System.Drawing.Point(4, 15)
        Me.ttb住居の間取り.MaxLength = 32767
        Me.ttb住居の間取り.Name = "ttb住居の間取り"
        Me.ttb住居の間取り.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ttb住居の間取り.Size = New System.Drawing.Size(490, 72)
        Me.ttb住居の間取り.TabIndex = 0
        Me.ttb住居の間取り.Tag = "住居の間取り,varchar,1100"
        Me.ttb住居の間取り.入力行数 = 2
        Me.ttb住居の間取り.行数 = 5
        '
        'gb主訴
        '
        Me.gb主訴.Controls.Add(Me.ttb主訴)
        Me.gb主訴.ForeColor = System.Drawing.Color.Black
        Me.gb主訴.Location = New System.Drawing.Point(5, 399)
        Me.gb主訴.Name = "gb主訴"
        Me.gb主訴.Size = New System.Drawing.Size(502, 102)
        Me.gb主訴.TabIndex = 3
        Me.gb主訴.TabStop = False
        Me.gb主訴.Text = "主訴・要望"
        '
        'ttb主訴
        '
        Me.ttb主訴._BackColor = System.Drawing.SystemColors.Window
        Me.ttb主訴._hasMaxHeight = False
        Me.ttb主訴._MyText = ""
        Me.ttb主訴._ReadOnly = False
        Me.ttb主訴.Location = New System.Drawing.Point(4, 16)
        Me.ttb主訴.MaxLength = 32767
        Me.ttb主訴.Name = "ttb主訴"
        Me.ttb主訴.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ttb主訴.Size = New System.Drawing.Size(490, 72)
        Me.ttb主訴.TabIndex = 0
        Me.ttb主訴.Tag = "主訴,varchar,1100"
        Me.ttb主訴.入力行数 = 2
        Me.ttb主訴.行数 = 5
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Controls.Add(Me.GroupBox21)
        Me.GroupBox19.Controls.Add(Me.GroupBox22)
        Me.GroupBox19.ForeColor = System.Drawing.Color.Black
        Me.GroupBox19.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(921, 311)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "被保険者情報"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TextBox3)
        Me.GroupBox20.Controls.Add(Me.btn所得_介護保険)
        Me.GroupBox20.Controls.Add(Me.支給限度額)
        Me.GroupBox20.Controls.Add(Me.Label26)
        Me.GroupBox20.Controls.Add(Me.要介護認定期間2_から)
        Me.GroupBox20.Controls.Add(Me.Label27)
        Me.GroupBox20.Controls.Add(Me.要介護認定期間2_まで)
        Me.GroupBox20.Controls.Add(Me.要介護認定期間1_から)
        Me.GroupBox20.Controls.Add(Me.要介護認定期間1_まで)
        Me.GroupBox20.Controls.Add(Me.要介護度2)
        Me.GroupBox20.Controls.Add(Me.要介護度1)
        Me.GroupBox20.Controls.Add(Me.txt被保険者番号)
        Me.GroupBox20.Controls.Add(Me.Label28)
        Me.GroupBox20.Controls.Add(Me.Label29)
        Me.GroupBox20.Controls.Add(Me.Label30)
        Me.GroupBox20.Controls.Add(Me.Label32)
        Me.GroupBox20.Controls.Add(Me.Label33)
        Me.GroupBox20.Controls.Add(Me.Label35)
    End Sub

End Class
