Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'GroupBox20
        '
        Me.GroupBox20.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(453, 193)
        Me.GroupBox20.TabIndex = 0
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "介護保険"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(74, 152)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(370, 33)
        Me.TextBox3.TabIndex = 17
        Me.TextBox3.Tag = "審査会の意見,varchar,120"
        '
        'btn所得_介護保険
        '
        Me.btn所得_介護保険.ForeColor = System.Drawing.Color.Black
        Me.btn所得_介護保険.Location = New System.Drawing.Point(12, 15)
        Me.btn所得_介護保険.Name = "btn所得_介護保険"
        Me.btn所得_介護保険.Size = New System.Drawing.Size(132, 23)
        Me.btn所得_介護保険.TabIndex = 0
        Me.btn所得_介護保険.Text = "利用者情報から複写"
        Me.btn所得_介護保険.UseVisualStyleBackColor = True
        '
        '支給限度額
        '
        Me.支給限度額.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.支給限度額.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.支給限度額.Location = New System.Drawing.Point(91, 71)
        Me.支給限度額.Name = "支給限度額"
        Me.支給限度額.Size = New System.Drawing.Size(82, 20)
        Me.支給限度額.TabIndex = 7
        Me.支給限度額.Tag = "支給限度額,varchar,50"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(241, 128)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(17, 12)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "～"
        '
        '要介護認定期間2_から
        '
        Me.要介護認定期間2_から._MyIsReadOnly = False
        Me.要介護認定期間2_から._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.要介護認定期間2_から._MyIsボタン表示 = True
        Me.要介護認定期間2_から._My日付 = New Date(0)
        Me.要介護認定期間2_から.BackColor = System.Drawing.Color.White
        Me.要介護認定期間2_から.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.要介護認定期間2_から.Location = New System.Drawing.Point(112, 124)
        Me.要介護認定期間2_から.Name = "要介護認定期間2_から"
        Me.要介護認定期間2_から.NotChanging = False
        Me.要介護認定期間2_から.Size = New System.Drawing.Size(125, 19)
        Me.要介護認定期間2_から.TabIndex = 13
        Me.要介護認定期間2_から.Tag = "要介護認定期間2_から,datetime"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(242, 103)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 12)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "～"
        '
        '要介護認定期間2_まで
        '
        Me.要介護認定期間2_まで._MyIsReadOnly = False
        Me.要介護認定期間2_まで._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.要介護認定期間2_まで._MyIsボタン表示 = True
        Me.要介護認定期間2_まで._My日付 = New Date(0)
        Me.要介護認定期間2_まで.BackColor = System.Drawing.Color.White
        Me.要介護認定期間2_まで.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.要介護認定期間2_まで.Location = New System.Drawing.Point(264, 124)
        Me.要介護認定期間2_まで.Name = "要介護認定期間2_まで"
        Me.要介護認定期間2_まで.NotChanging = False
        Me.要介護認定期間2_まで.Size = New System.Drawing.Size(125, 19)
        Me.要介護認定期間2_まで.TabIndex = 15
        Me.要介護認定期間2_まで.Tag = "要介護認定期間2_まで,datetime"
        '
        '要介護認定期間1_から
        '
        Me.要介護認定期間1_から._MyIsReadOnly = False
        Me.要介護認定期間1_から._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.要介護認定期間1_から._MyIsボタン表示 = True
        Me.要介護認定期間1_から._My日付 = New Date(0)
        Me.要介護認定期間1_から.BackColor = System.Drawing.Color.White
        Me.要介護認定期間1_から.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.要介護認定期間1_から.Location = New System.Drawing.Point(112, 99)
        Me.要介護認定期間1_から.Name = "要介護認定期間1_から"
        Me.要介護認定期間1_から.NotChanging = False
        Me.要介護認定期間1_から.Size = New System.Drawing.Size(125, 19)
        Me.要介護認定期間1_から.TabIndex = 10
        Me.要介護認定期間1_から.Tag = "要介護認定期間1_から,datetime"
        '
        '要介護認定期間1_まで
        '
        Me.要介護認定期間1_まで._MyIsReadOnly = False
        Me.要介護認定期間1_まで._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.要介護認定期間1_まで._MyIsボタン表示 = True
        Me.要介護認定期間1_まで._My日付 = New Date(0)
        Me.要介護認定期間1_まで.BackColor = System.Drawing.Color.White
        Me.要介護認定期間1_まで.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.要介護認定期間1_まで.Location = New System.Drawing.Point(264, 99)
        Me.要介護認定期間1_まで.Name = "要介護認定期間1_まで"
        Me.要介護認定期間1_まで.NotChanging = False
        Me.要介護認定期間1_まで.Size = New System.Drawing.Size(125, 19)
        Me.要介護認定期間1_まで.TabIndex = 12
        Me.要介護認定期間1_まで.Tag = "要介護認定期間1_まで,datetime"
        '
        '要介護度2
        '
        Me.要介護度2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.要介護度2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.要介護度2.FormattingEnabled = True
        Me.要介護度2.Location = New System.Drawing.Point(335, 42)
        Me.要介護度2.Name = "要介護度2"
        Me.要介護度2.Size = New System.Drawing.Size(93, 21)
        Me.要介護度2.TabIndex = 5
        Me.要介護度2.Tag = "要介護度2,varchar,50"
        '
        '要介護度1
        '
        Me.要介護度1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.要介護度1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.要介護度1.FormattingEnabled = True
        Me.要介護度1.Location = New System.Drawing.Point(235, 42)
        Me.要介護度1.Name = "要介護度1"
        Me.要介護度1.Size = New System.Drawing.Size(93, 21)
        Me.要介護度1.TabIndex = 4
        Me.要介護度1.Tag = "要介護度1,varchar,50"
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt被保険者番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt被保険者番号.Location = New System.Drawing.Point(93, 42)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Size = New System.Drawing.Size(80, 20)
        Me.txt被保険者番号.TabIndex = 2
        Me.txt被保険者番号.Tag = "被保険者番号,varchar,10"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(16, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 12)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "被保険者番号"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(16, 75)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 12)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "支給限度額"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(17, 103)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 12)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "要介護認定期間"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(16, 152)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 24)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "審査会の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "意見" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(178, 46)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 12)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "要介護度"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(173, 75)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "／月"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.MyHistoryCombo4)
        Me.GroupBox21.Controls.Add(Me.MyHistoryCombo3)
        Me.GroupBox21.Controls.Add(Me.MyHistoryCombo2)
        Me.GroupBox21.Controls.Add(Me.Label79)
        Me.GroupBox21.Controls.Add(Me.TextBox40)
        Me.GroupBox21.Controls.Add(Me.Label77)
        Me.GroupBox21.Controls.Add(Me.TextBox10)
        Me.GroupBox21.Controls.Add(Me.TextBox11)
        Me.GroupBox21.Controls.Add(Me.TextBox13)
        Me.GroupBox21.Controls.Add(Me.MyDate3)
        Me.GroupBox21.Controls.Add(Me.Label38)
        Me.GroupBox21.Controls.Add(Me.Label52)
        Me.GroupBox21.Controls.Add(Me.Label39)
        Me.GroupBox21.Controls.Add(Me.Label44)
        Me.GroupBox21.Controls.Add(Me.Label45)
        Me.GroupBox21.Controls.Add(Me.Label46)
        Me.GroupBox21.Location = New System.Drawing.Point(463, 20)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(450, 161)
        Me.GroupBox21.TabIndex = 1
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "医療保険"
        '
        'MyHistoryCombo4
        '
        Me.MyHistoryCombo4._MyMax漢字文字数 = 6
        Me.MyHistoryCombo4._Myかな漢字モード = True
        Me.MyHistoryCombo4._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo4._Myツールチップ = Nothing
        Me.MyHistoryCombo4._Myデータ取得または設定 = ""
        Me.MyHistoryCombo4._Myヒストリ項目名 = "保険者名"
        Me.MyHistoryCombo4.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo4.Location = New System.Drawing.Point(293, 68)
        Me.MyHistoryCombo4.Name = "MyHistoryCombo4"
        Me.MyHistoryCombo4.Size = New System.Drawing.Size(145, 20)
        Me.MyHistoryCombo4.TabIndex = 9
        Me.MyHistoryCombo4.Tag = "保険者名,varchar,30"
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3._MyMax漢字文字数 = 4
        Me.MyHistoryCombo3._Myかな漢字モード = True
        Me.MyHistoryCombo3._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo3._Myツールチップ = Nothing
        Me.MyHistoryCombo3._Myデータ取得または設定 = ""
        Me.MyHistoryCombo3._Myヒストリ項目名 = "負担割合"
        Me.MyHistoryCombo3.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(271, 42)
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(73, 20)
        Me.MyHistoryCombo3.TabIndex = 5
        Me.MyHistoryCombo3.Tag = "負担割合,varchar,8"
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2._MyMax漢字文字数 = 30
        Me.MyHistoryCombo2._Myかな漢字モード = True
        Me.MyHistoryCombo2._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo2._Myツールチップ = Nothing
        Me.MyHistoryCombo2._Myデータ取得または設定 = ""
        Me.MyHistoryCombo2._Myヒストリ項目名 = "医療保険"
        Me.MyHistoryCombo2.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(78, 16)
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(202, 20)
        Me.MyHistoryCombo2.TabIndex = 1
        Me.MyHistoryCombo2.Tag = "医療保険,varchar,30"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(215, 47)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(53, 12)
        Me.Label79.TabIndex = 4
        Me.Label79.Text = "負担割合"
        '
        'TextBox40
        '
        Me.TextBox40.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox40.Location = New System.Drawing.Point(95, 69)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(128, 19)
        Me.TextBox40.TabIndex = 7
        Me.TextBox40.Tag = "保険者番号,varchar,20"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(15, 74)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(65, 12)
        Me.Label77.TabIndex = 6
        Me.Label77.Text = "保険者番号"
        '
        'TextBox10
        '
        Me.TextBox10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox10.Location = New System.Drawing.Point(95, 130)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(67, 19)
        Me.TextBox10.TabIndex = 15
        Me.TextBox10.Tag = "老人保険番号,varchar,10"
        '
        'TextBox11
        '
        Me.TextBox11.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox11.Location = New System.Drawing.Point(95, 93)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(128, 19)
        Me.TextBox11.TabIndex = 11
        Me.TextBox11.Tag = "保険証番号,varchar,20"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(293, 93)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(128, 19)
        Me.TextBox13.TabIndex = 13
        Me.TextBox13.Tag = "被保険者名,varchar,20"
        '
        'MyDate3
        '
        Me.MyDate3._MyIsReadOnly = False
        Me.MyDate3._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate3._MyIsボタン表示 = True
        Me.MyDate3._My日付 = New Date(0)
        Me.MyDate3.BackColor = System.Drawing.Color.White
        Me.MyDate3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate3.Location = New System.Drawing.Point(77, 43)
        Me.MyDate3.Name = "MyDate3"
        Me.MyDate3.NotChanging = False
        Me.MyDate3.Size = New System.Drawing.Size(125, 19)
        Me.MyDate3.TabIndex = 3
        Me.MyDate3.Tag = "医療保険_有効期限,datetime"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(30, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 12)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "種別"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(15, 99)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(77, 12)
        Me.Label52.TabIndex = 10
        Me.Label52.Text = "被保険者番号"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(15, 134)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 12)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "老人保険番号"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(237, 72)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 12)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "保険者名"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(227, 97)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(65, 12)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "被保険者名"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(15, 48)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 12)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = "有効期限"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Panel21)
        Me.GroupBox22.Controls.Add(Me.MyDate1)
        Me.GroupBox22.Controls.Add(Me.Label47)
        Me.GroupBox22.Controls.Add(Me.TextBox14)
        Me.GroupBox22.Controls.Add(Me.TextBox15)
        Me.GroupBox22.Controls.Add(Me.TextBox16)
        Me.GroupBox22.Controls.Add(Me.TextBox17)
        Me.GroupBox22.Controls.Add(Me.MyDate4)
        Me.GroupBox22.Controls.Add(Me.MyDate5)
        Me.GroupBox22.Controls.Add(Me.Label62)
        Me.GroupBox22.Controls.Add(Me.Label63)
        Me.GroupBox22.Controls.Add(Me.Label61)
        Me.GroupBox22.Controls.Add(Me.Label60)
        Me.GroupBox22.Controls.Add(Me.Label54)
        Me.GroupBox22.Controls.Add(Me.Label59)
        Me.GroupBox22.Controls.Add(Me.Label56)
        Me.GroupBox22.Controls.Add(Me.Label55)
        Me.GroupBox22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(465, 186)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(450, 118)
        Me.GroupBox22.TabIndex = 2
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "公費負担医療"
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel21.Controls.Add(Me.RadioButton52)
        Me.Panel21.Controls.Add(Me.RadioButton53)
        Me.Panel21.Location = New System.Drawing.Point(290, 92)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(101, 22)
        Me.Panel21.TabIndex = 16
        '
        'RadioButton52
        '
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.ForeColor = System.Drawing.Color.Black
        Me.RadioButton52.Location = New System.Drawing.Point(7, 2)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton52.TabIndex = 0
        Me.RadioButton52.TabStop = True
        Me.RadioButton52.Tag = "生活保護,varchar,10,有"
        Me.RadioButton52.Text = "有"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'RadioButton53
        '
        Me.RadioButton53.AutoSize = True
        Me.RadioButton53.ForeColor = System.Drawing.Color.Black
        Me.RadioButton53.Location = New System.Drawing.Point(54, 2)
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton53.TabIndex = 1
        Me.RadioButton53.TabStop = True
        Me.RadioButton53.Tag = "生活保護,varchar,10,無"
        Me.RadioButton53.Text = "無"
        Me.RadioButton53.UseVisualStyleBackColor = True
        '
        'MyDate1
        '
        Me.MyDate1._MyIsReadOnly = False
        Me.MyDate1._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate1._MyIsボタン表示 = True
        Me.MyDate1._My日付 = New Date(0)
        Me.MyDate1.BackColor = System.Drawing.Color.White
        Me.MyDate1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate1.Location = New System.Drawing.Point(230, 43)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.NotChanging = False
        Me.MyDate1.Size = New System.Drawing.Size(125, 19)
        Me.MyDate1.TabIndex = 5
        Me.MyDate1.Tag = "公費負担_有効期限まで,datetime"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(209, 47)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(17, 12)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "～"
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox14.Location = New System.Drawing.Point(163, 93)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(23, 20)
        Me.TextBox14.TabIndex = 13
        Me.TextBox14.Tag = "身体障害者手帳_級,varchar,6"
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox15.Location = New System.Drawing.Point(111, 93)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(23, 20)
        Me.TextBox15.TabIndex = 11
        Me.TextBox15.Tag = "身体障害者手帳_種,varchar,6"
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox16.Location = New System.Drawing.Point(288, 68)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(76, 20)
        Me.TextBox16.TabIndex = 9
        Me.TextBox16.Tag = "公費受給者番号,varchar,10"
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox17.Location = New System.Drawing.Point(111, 68)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(76, 20)
        Me.TextBox17.TabIndex = 7
        Me.TextBox17.Tag = "公費負担者番号,varchar,10"
        '
        'MyDate4
        '
        Me.MyDate4._MyIsReadOnly = False
        Me.MyDate4._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate4._MyIsボタン表示 = True
        Me.MyDate4._My日付 = New Date(0)
        Me.MyDate4.BackColor = System.Drawing.Color.White
        Me.MyDate4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate4.Location = New System.Drawing.Point(74, 43)
        Me.MyDate4.Name = "MyDate4"
        Me.MyDate4.NotChanging = False
        Me.MyDate4.Size = New System.Drawing.Size(125, 19)
        Me.MyDate4.TabIndex = 3
        Me.MyDate4.Tag = "公費負担_有効期限から,datetime"
        '
        'MyDate5
        '
        Me.MyDate5._MyIsReadOnly = False
        Me.MyDate5._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate5._MyIsボタン表示 = True
        Me.MyDate5._My日付 = New Date(0)
        Me.MyDate5.BackColor = System.Drawing.Color.White
        Me.MyDate5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate5.Location = New System.Drawing.Point(74, 18)
        Me.MyDate5.Name = "MyDate5"
        Me.MyDate5.NotChanging = False
        Me.MyDate5.Size = New System.Drawing.Size(125, 19)
        Me.MyDate5.TabIndex = 1
        Me.MyDate5.Tag = "公費負担_適用開始,datetime"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(17, 23)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(53, 12)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "適用開始"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(17, 73)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(89, 12)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "公費負担者番号"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(17, 47)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(53, 12)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "有効期限"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(17, 97)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(89, 12)
        Me.Label60.TabIndex = 10
        Me.Label60.Text = "身体障害者手帳"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(190, 97)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 12)
        Me.Label54.TabIndex = 14
        Me.Label54.Text = "級"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(199, 73)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(89, 12)
        Me.Label59.TabIndex = 8
        Me.Label59.Text = "公費受給者番号"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(235, 97)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 12)
        Me.Label56.TabIndex = 15
        Me.Label56.Text = "生活保護"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(140, 97)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 12)
        Me.Label55.TabIndex = 12
        Me.Label55.Text = "種"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.TextBox18)
        Me.GroupBox23.Controls.Add(Me.Label49)
        Me.GroupBox23.Controls.Add(Me.Panel50)
        Me.GroupBox23.Controls.Add(Me.Panel3)
        Me.GroupBox23.Controls.Add(Me.Panel4)
        Me.GroupBox23.Controls.Add(Me.Panel19)
        Me.GroupBox23.Controls.Add(Me.Panel32)
        Me.GroupBox23.ForeColor = System.Drawing.Color.Black
        Me.GroupBox23.Location = New System.Drawing.Point(4, 325)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(575, 68)
        Me.GroupBox23.TabIndex = 2
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "現在利用しているサービスの状況"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(81, 18)
        Me.TextBox18.Multiline = True
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(490, 44)
        Me.TextBox18.TabIndex = 1
        Me.TextBox18.Tag = "サービスの種類,varchar,240"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(10, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(65, 24)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "サービスの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "種類・頻度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel50
        '
        Me.Panel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel50.Controls.Add(Me.ComboBox14)
        Me.Panel50.Controls.Add(Me.Label48)
        Me.Panel50.Controls.Add(Me.Label50)
        Me.Panel50.Location = New System.Drawing.Point(532, 257)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(370, 31)
        Me.Panel50.TabIndex = 131
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(162, 4)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(145, 20)
        Me.ComboBox14.TabIndex = 133
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(311, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(17, 12)
        Me.Label48.TabIndex = 116
        Me.Label48.Text = "）"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 8)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(113, 12)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "介護者の仕事の有無"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.RadioButton54)
        Me.Panel3.Controls.Add(Me.RadioButton55)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Location = New System.Drawing.Point(74, 286)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(379, 29)
        Me.Panel3.TabIndex = 123
        '
        'RadioButton54
        '
        Me.RadioButton54.AutoSize = True
        Me.RadioButton54.Location = New System.Drawing.Point(166, 5)
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton54.TabIndex = 120
        Me.RadioButton54.TabStop = True
        Me.RadioButton54.Text = "無"
        Me.RadioButton54.UseVisualStyleBackColor = True
        '
        'RadioButton55
        '
        Me.RadioButton55.AutoSize = True
        Me.RadioButton55.Location = New System.Drawing.Point(100, 5)
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton55.TabIndex = 114
        Me.RadioButton55.TabStop = True
        Me.RadioButton55.Text = "有"
        Me.RadioButton55.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(15, 7)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 12)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "段差"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.RadioButton56)
        Me.Panel4.Controls.Add(Me.Label53)
        Me.Panel4.Controls.Add(Me.RadioButton57)
        Me.Panel4.Location = New System.Drawing.Point(74, 259)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(379, 29)
        Me.Panel4.TabIndex = 124
        '
        'RadioButton56
        '
        Me.RadioButton56.AutoSize = True
        Me.RadioButton56.Location = New System.Drawing.Point(166, 4)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton56.TabIndex = 119
        Me.RadioButton56.TabStop = True
        Me.RadioButton56.Text = "無"
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(15, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(41, 12)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "手すり"
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Location = New System.Drawing.Point(100, 4)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton57.TabIndex = 113
        Me.RadioButton57.TabStop = True
        Me.RadioButton57.Text = "有"
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel19.Controls.Add(Me.RadioButton58)
        Me.Panel19.Controls.Add(Me.RadioButton59)
        Me.Panel19.Controls.Add(Me.RadioButton60)
        Me.Panel19.Location = New System.Drawing.Point(74, 233)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(379, 29)
        Me.Panel19.TabIndex = 122
        '
        'RadioButton58
        '
        Me.RadioButton58.AutoSize = True
        Me.RadioButton58.Location = New System.Drawing.Point(100, 5)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton58.TabIndex = 117
        Me.RadioButton58.TabStop = True
        Me.RadioButton58.Text = "洋式"
        Me.RadioButton58.UseVisualStyleBackColor = True
        '
        'RadioButton59
        '
        Me.RadioButton59.AutoSize = True
        Me.RadioButton59.Location = New System.Drawing.Point(166, 6)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Size = New System.Drawing.Size(107, 16)
        Me.RadioButton59.TabIndex = 116
        Me.RadioButton59.TabStop = True
        Me.RadioButton59.Text = "ウォシュレット"
        Me.RadioButton59.UseVisualStyleBackColor = True
        '
        'RadioButton60
        '
        Me.RadioButton60.AutoSize = True
        Me.RadioButton60.Location = New System.Drawing.Point(30, 6)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton60.TabIndex = 115
        Me.RadioButton60.TabStop = True
        Me.RadioButton60.Text = "和式"
        Me.RadioButton60.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Me.Panel32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel32.Controls.Add(Me.Panel34)
        Me.Panel32.Controls.Add(Me.Label58)
        Me.Panel32.Location = New System.Drawing.Point(6, 233)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(68, 82)
        Me.Panel32.TabIndex = 121
        '
        'Panel34
        '
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel34.Controls.Add(Me.Panel35)
        Me.Panel34.Controls.Add(Me.Label57)
        Me.Panel34.Location = New System.Drawing.Point(72, 25)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(155, 28)
        Me.Panel34.TabIndex = 114
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.White
        Me.Panel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel35.Location = New System.Drawing.Point(107, 2)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(31, 20)
        Me.Panel35.TabIndex = 111
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(15, 7)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 12)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "居室"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(20, 34)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(41, 12)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "トイレ"
        '
        'Panelアセスメントシート1
        '
        Me.Panelアセスメントシート1.AutoScroll = True
        Me.Panelアセスメントシート1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panelアセスメントシート1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelアセスメントシート1.Controls.Add(Me.Panel16)
        Me.Panelアセスメントシート1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panelアセスメントシート1.Location = New System.Drawing.Point(12, 141)
        Me.Panelアセスメントシート1.Name = "Panelアセスメントシート1"
        Me.Panelアセスメントシート1.Size = New System.Drawing.Size(950, 490)
        Me.Panelアセスメントシート1.TabIndex = 8
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel16.Controls.Add(Me.GroupBox24)
        Me.Panel16.Controls.Add(Me.GroupBox26)
        Me.Panel16.Controls.Add(Me.GroupBox25)
        Me.Panel16.Controls.Add(Me.GroupBox27)
        Me.Panel16.Controls.Add(Me.GroupBox28)
        Me.Panel16.Controls.Add(Me.Label135)
        Me.Panel16.Controls.Add(Me.ComboBox4)
        Me.Panel16.Controls.Add(Me.Label136)
        Me.Panel16.Controls.Add(Me.ComboBox6)
        Me.Panel16.Controls.Add(Me.Label137)
        Me.Panel16.Controls.Add(Me.GroupBox29)
        Me.Panel16.Location = New System.Drawing.Point(1, 1)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(924, 2150)
        Me.Panel16.TabIndex = 0
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Panel38)
        Me.GroupBox24.Controls.Add(Me.Panel130)
        Me.GroupBox24.Controls.Add(Me.Panel134)
        Me.GroupBox24.Controls.Add(Me.Panel138)
        Me.GroupBox24.Controls.Add(Me.Panel142)
        Me.GroupBox24.Controls.Add(Me.Panel90)
        Me.GroupBox24.Controls.Add(Me.Panel87)
        Me.GroupBox24.Controls.Add(Me.Panel86)
        Me.GroupBox24.Controls.Add(Me.Panel85)
        Me.GroupBox24.Controls.Add(Me.gb_a3_6)
        Me.GroupBox24.ForeColor = System.Drawing.Color.Black
        Me.GroupBox24.Location = New System.Drawing.Point(4, 1948)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(913, 200)
        Me.GroupBox24.TabIndex = 10
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "社会との関わり"
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.RadioButton229)
        Me.Panel38.Controls.Add(Me.Label95)
        Me.Panel38.Controls.Add(Me.RadioButton230)
        Me.Panel38.Location = New System.Drawing.Point(7, 22)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(315, 35)
        Me.Panel38.TabIndex = 0
        '
        'RadioButton229
        '
        Me.RadioButton229.AutoSize = True
        Me.RadioButton229.ForeColor = System.Drawing.Color.Black
        Me.RadioButton229.Location = New System.Drawing.Point(209, 9)
        Me.RadioButton229.Name = "RadioButton229"
        Me.RadioButton229.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton229.TabIndex = 144
        Me.RadioButton229.TabStop = True
        Me.RadioButton229.Tag = "社会との関わり支障,varchar,10,支障あり"
        Me.RadioButton229.Text = "支障あり"
        Me.RadioButton229.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(9, 5)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(101, 25)
        Me.Label95.TabIndex = 142
        Me.Label95.Text = "社会との関わり"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton230
        '
        Me.RadioButton230.AutoSize = True
        Me.RadioButton230.ForeColor = System.Drawing.Color.Black
        Me.RadioButton230.Location = New System.Drawing.Point(122, 9)
        Me.RadioButton230.Name = "RadioButton230"
        Me.RadioButton230.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton230.TabIndex = 143
        Me.RadioButton230.TabStop = True
        Me.RadioButton230.Tag = "社会との関わり支障,varchar,10,支障なし"
        Me.RadioButton230.Text = "支障なし"
        Me.RadioButton230.UseVisualStyleBackColor = True
        '
        'Panel130
        '
        Me.Panel130.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel130.Controls.Add(Me.RadioButton90)
        Me.Panel130.Controls.Add(Me.RadioButton91)
        Me.Panel130.Location = New System.Drawing.Point(132, 135)
        Me.Panel130.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel130.Name = "Panel130"
        Me.Panel130.Size = New System.Drawing.Size(196, 25)
        Me.Panel130.TabIndex = 158
        '
        'RadioButton90
        '
        Me.RadioButton90.AutoSize = True
        Me.RadioButton90.ForeColor = System.Drawing.Color.Black
        Me.RadioButton90.Location = New System.Drawing.Point(108, 4)
        Me.RadioButton90.Name = "RadioButton90"
        Me.RadioButton90.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton90.TabIndex = 4
        Me.RadioButton90.TabStop = True
        Me.RadioButton90.Tag = "孤立,varchar,10,問題あり"
        Me.RadioButton90.Text = "問題あり"
        Me.RadioButton90.UseVisualStyleBackColor = True
        '
        'RadioButton91
        '
        Me.RadioButton91.AutoSize = True
        Me.RadioButton91.ForeColor = System.Drawing.Color.Black
        Me.RadioButton91.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton91.TabIndex = 0
        Me.RadioButton91.TabStop = True
        Me.RadioButton91.Tag = "孤立,varchar,10,問題なし"
        Me.RadioButton91.Text = "問題なし"
        Me.RadioButton91.UseVisualStyleBackColor = True
        '
        'Panel134
        '
        Me.Panel134.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel134.Controls.Add(Me.RadioButton92)
        Me.Panel134.Controls.Add(Me.RadioButton93)
        Me.Panel134.Location = New System.Drawing.Point(132, 111)
        Me.Panel134.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel134.Name = "Panel134"
        Me.Panel134.Size = New System.Drawing.Size(196, 25)
        Me.Panel134.TabIndex = 3
        '
        'RadioButton92
        '
        Me.RadioButton92.AutoSize = True
        Me.RadioButton92.ForeColor = System.Drawing.Color.Black
        Me.RadioButton92.Location = New System.Drawing.Point(108, 4)
        Me.RadioButton92.Name = "RadioButton92"
        Me.RadioButton92.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton92.TabIndex = 1
        Me.RadioButton92.TabStop = True
        Me.RadioButton92.Tag = "喪失感,varchar,10,問題あり"
        Me.RadioButton92.Text = "問題あり"
        Me.RadioButton92.UseVisualStyleBackColor = True
        '
        'RadioButton93
        '
        Me.RadioButton93.AutoSize = True
        Me.RadioButton93.ForeColor = System.Drawing.Color.Black
        Me.RadioButton93.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton93.Name = "RadioButton93"
        Me.RadioButton93.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton93.TabIndex = 0
        Me.RadioButton93.TabStop = True
        Me.RadioButton93.Tag = "喪失感,varchar,10,問題なし"
        Me.RadioButton93.Text = "問題なし"
        Me.RadioButton93.UseVisualStyleBackColor = True
        '
        'Panel138
        '
        Me.Panel138.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel138.Controls.Add(Me.RadioButton94)
        Me.Panel138.Controls.Add(Me.RadioButton95)
        Me.Panel138.Location = New System.Drawing.Point(132, 87)
        Me.Panel138.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel138.Name = "Panel138"
        Me.Panel138.Size = New System.Drawing.Size(196, 25)
        Me.Panel138.TabIndex = 2
        '
        'RadioButton94
        '
        Me.RadioButton94.AutoSize = True
        Me.RadioButton94.ForeColor = System.Drawing.Color.Black
        Me.RadioButton94.Location = New System.Drawing.Point(108, 4)
        Me.RadioButton94.Name = "RadioButton94"
        Me.RadioButton94.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton94.TabIndex = 1
        Me.RadioButton94.TabStop = True
        Me.RadioButton94.Tag = "参加意欲,varchar,10,なし"
        Me.RadioButton94.Text = "なし"
        Me.RadioButton94.UseVisualStyleBackColor = True
        '
        'RadioButton95
        '
        Me.RadioButton95.AutoSize = True
        Me.RadioButton95.ForeColor = System.Drawing.Color.Black
        Me.RadioButton95.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton95.Name = "RadioButton95"
        Me.RadioButton95.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton95.TabIndex = 0
        Me.RadioButton95.TabStop = True
        Me.RadioButton95.Tag = "参加意欲,varchar,10,あり"
        Me.RadioButton95.Text = "あり"
        Me.RadioButton95.UseVisualStyleBackColor = True
        '
        'Panel142
        '
        Me.Panel142.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel142.Controls.Add(Me.RadioButton96)
        Me.Panel142.Controls.Add(Me.RadioButton97)
        Me.Panel142.Location = New System.Drawing.Point(132, 63)
        Me.Panel142.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel142.Name = "Panel142"
        Me.Panel142.Size = New System.Drawing.Size(196, 25)
        Me.Panel142.TabIndex = 1
        '
        'RadioButton96
        '
        Me.RadioButton96.AutoSize = True
        Me.RadioButton96.ForeColor = System.Drawing.Color.Black
        Me.RadioButton96.Location = New System.Drawing.Point(108, 4)
        Me.RadioButton96.Name = "RadioButton96"
        Me.RadioButton96.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton96.TabIndex = 1
        Me.RadioButton96.TabStop = True
        Me.RadioButton96.Tag = "社会活動参加,varchar,10,なし"
        Me.RadioButton96.Text = "なし"
        Me.RadioButton96.UseVisualStyleBackColor = True
        '
        'RadioButton97
        '
        Me.RadioButton97.AutoSize = True
        Me.RadioButton97.ForeColor = System.Drawing.Color.Black
        Me.RadioButton97.Location = New System.Drawing.Point(17, 4)
        Me.RadioButton97.Name = "RadioButton97"
        Me.RadioButton97.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton97.TabIndex = 0
        Me.RadioButton97.TabStop = True
        Me.RadioButton97.Tag = "社会活動参加,varchar,10,あり"
        Me.RadioButton97.Text = "あり"
        Me.RadioButton97.UseVisualStyleBackColor = True
        '
        'Panel90
        '
        Me.Panel90.Controls.Add(Me.Label127)
        Me.Panel90.Location = New System.Drawing.Point(27, 135)
        Me.Panel90.Name = "Panel90"
        Me.Panel90.Size = New System.Drawing.Size(107, 25)
        Me.Panel90.TabIndex = 154
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Location = New System.Drawing.Point(2, 7)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(101, 12)
        Me.Label127.TabIndex = 0
        Me.Label127.Text = "孤立・引きこもり"
        '
        'Panel87
        '
        Me.Panel87.Controls.Add(Me.Label126)
        Me.Panel87.Location = New System.Drawing.Point(27, 111)
        Me.Panel87.Name = "Panel87"
        Me.Panel87.Size = New System.Drawing.Size(107, 25)
        Me.Panel87.TabIndex = 154
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.ForeColor = System.Drawing.Color.Black
        Me.Label126.Location = New System.Drawing.Point(2, 7)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(89, 12)
        Me.Label126.TabIndex = 0
        Me.Label126.Text = "喪失感・孤独感"
        '
        'Panel86
        '
        Me.Panel86.Controls.Add(Me.Label88)
        Me.Panel86.Location = New System.Drawing.Point(27, 87)
        Me.Panel86.Name = "Panel86"
        Me.Panel86.Size = New System.Drawing.Size(107, 25)
        Me.Panel86.TabIndex = 154
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(2, 7)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(53, 12)
        Me.Label88.TabIndex = 0
        Me.Label88.Text = "参加意欲"
        '
        'Panel85
        '
        Me.Panel85.Controls.Add(Me.Label82)
        Me.Panel85.Location = New System.Drawing.Point(27, 63)
        Me.Panel85.Name = "Panel85"
        Me.Panel85.Size = New System.Drawing.Size(107, 25)
        Me.Panel85.TabIndex = 153
    End Sub

End Class
