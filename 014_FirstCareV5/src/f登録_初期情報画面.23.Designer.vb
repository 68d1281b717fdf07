Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart26()

        Me.chkStaffApi.UseVisualStyleBackColor = True
        '
        'lblTree_2
        '
        Me.lblTree_2.AutoSize = True
        Me.lblTree_2.BackColor = System.Drawing.Color.Transparent
        Me.lblTree_2.Location = New System.Drawing.Point(48, 59)
        Me.lblTree_2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTree_2.Name = "lblTree_2"
        Me.lblTree_2.Size = New System.Drawing.Size(17, 12)
        Me.lblTree_2.TabIndex = 4
        Me.lblTree_2.Text = "―"
        '
        'TabPageFCP連携
        '
        Me.TabPageFCP連携.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPageFCP連携.Controls.Add(Me.pnlFCP連携)
        Me.TabPageFCP連携.Controls.Add(Me.chkFCP連携利用)
        Me.TabPageFCP連携.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFCP連携.Name = "TabPageFCP連携"
        Me.TabPageFCP連携.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFCP連携.Size = New System.Drawing.Size(928, 456)
        Me.TabPageFCP連携.TabIndex = 16
        Me.TabPageFCP連携.Text = "FCP連携"
        '
        'pnlFCP連携
        '
        Me.pnlFCP連携.Controls.Add(Me.ucFCP連携)
        Me.pnlFCP連携.Location = New System.Drawing.Point(24, 48)
        Me.pnlFCP連携.Name = "pnlFCP連携"
        Me.pnlFCP連携.Size = New System.Drawing.Size(896, 402)
        Me.pnlFCP連携.TabIndex = 12
        '
        'chkFCP連携利用
        '
        Me.chkFCP連携利用.AutoSize = True
        Me.chkFCP連携利用.Location = New System.Drawing.Point(25, 21)
        Me.chkFCP連携利用.Name = "chkFCP連携利用"
        Me.chkFCP連携利用.Size = New System.Drawing.Size(388, 16)
        Me.chkFCP連携利用.TabIndex = 11
        Me.chkFCP連携利用.Tag = "FCP連携利用,varchar,1"
        Me.chkFCP連携利用.Text = "「ファーストケア・ポータブル」利用者詳細画面から外部連携サービスに接続する"
        Me.chkFCP連携利用.UseVisualStyleBackColor = True
        '
        'Label546
        '
        Me.Label546.Location = New System.Drawing.Point(0, 0)
        Me.Label546.Name = "Label546"
        Me.Label546.Size = New System.Drawing.Size(100, 23)
        Me.Label546.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(507, 604)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 12)
        Me.Label30.TabIndex = 200
        Me.Label30.Text = "備考"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("MS Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox2.Location = New System.Drawing.Point(539, 601)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(428, 38)
        Me.TextBox2.TabIndex = 199
        Me.TextBox2.Tag = "備考,varchar,400"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1012, 671)
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'num介護経過読込み件数
        '
        Me.num介護経過読込み件数._MyToolTip = ""
        Me.num介護経過読込み件数.BackColor = System.Drawing.Color.White
        Me.num介護経過読込み件数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.num介護経過読込み件数.Isピリオドを許可する = True
        Me.num介護経過読込み件数.Isマイナスを許可する = True
        Me.num介護経過読込み件数.Location = New System.Drawing.Point(161, 213)
        Me.num介護経過読込み件数.Name = "num介護経過読込み件数"
        Me.num介護経過読込み件数.Size = New System.Drawing.Size(29, 19)
        Me.num介護経過読込み件数.TabIndex = 240
        '
        'numA4たて_上位置
        '
        Me.numA4たて_上位置._MyToolTip = ""
        Me.numA4たて_上位置.BackColor = System.Drawing.Color.White
        Me.numA4たて_上位置.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numA4たて_上位置.Isピリオドを許可する = True
        Me.numA4たて_上位置.Isマイナスを許可する = True
        Me.numA4たて_上位置.Location = New System.Drawing.Point(77, 49)
        Me.numA4たて_上位置.Name = "numA4たて_上位置"
        Me.numA4たて_上位置.Size = New System.Drawing.Size(26, 19)
        Me.numA4たて_上位置.TabIndex = 246
        '
        'numA4たて_左位置
        '
        Me.numA4たて_左位置._MyToolTip = ""
        Me.numA4たて_左位置.BackColor = System.Drawing.Color.White
        Me.numA4たて_左位置.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numA4たて_左位置.Isピリオドを許可する = True
        Me.numA4たて_左位置.Isマイナスを許可する = True
        Me.numA4たて_左位置.Location = New System.Drawing.Point(77, 24)
        Me.numA4たて_左位置.Name = "numA4たて_左位置"
        Me.numA4たて_左位置.Size = New System.Drawing.Size(26, 19)
        Me.numA4たて_左位置.TabIndex = 243
        '
        'numA4よこ_上位置
        '
        Me.numA4よこ_上位置._MyToolTip = ""
        Me.numA4よこ_上位置.BackColor = System.Drawing.Color.White
        Me.numA4よこ_上位置.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numA4よこ_上位置.Isピリオドを許可する = True
        Me.numA4よこ_上位置.Isマイナスを許可する = True
        Me.numA4よこ_上位置.Location = New System.Drawing.Point(77, 49)
        Me.numA4よこ_上位置.Name = "numA4よこ_上位置"
        Me.numA4よこ_上位置.Size = New System.Drawing.Size(26, 19)
        Me.numA4よこ_上位置.TabIndex = 246
        '
        'numA4よこ_左位置
        '
        Me.numA4よこ_左位置._MyToolTip = ""
        Me.numA4よこ_左位置.BackColor = System.Drawing.Color.White
        Me.numA4よこ_左位置.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.numA4よこ_左位置.Isピリオドを許可する = True
        Me.numA4よこ_左位置.Isマイナスを許可する = True
        Me.numA4よこ_左位置.Location = New System.Drawing.Point(77, 24)
        Me.numA4よこ_左位置.Name = "numA4よこ_左位置"
        Me.numA4よこ_左位置.Size = New System.Drawing.Size(26, 19)
        Me.numA4よこ_左位置.TabIndex = 243
        '
        'MyTime5
        '
        Me.MyTime5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime5.Location = New System.Drawing.Point(98, 136)
        Me.MyTime5.Name = "MyTime5"
        Me.MyTime5.Size = New System.Drawing.Size(38, 19)
        Me.MyTime5.TabIndex = 9
        Me.MyTime5.Tag = "食事時間_夕食,datetime"
        '
        'MyTime3
        '
        Me.MyTime3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime3.Location = New System.Drawing.Point(98, 108)
        Me.MyTime3.Name = "MyTime3"
        Me.MyTime3.Size = New System.Drawing.Size(38, 19)
        Me.MyTime3.TabIndex = 8
        Me.MyTime3.Tag = "食事時間_pmおやつ,datetime"
        '
        'MyTime4
        '
        Me.MyTime4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime4.Location = New System.Drawing.Point(98, 80)
        Me.MyTime4.Name = "MyTime4"
        Me.MyTime4.Size = New System.Drawing.Size(38, 19)
        Me.MyTime4.TabIndex = 7
        Me.MyTime4.Tag = "食事時間_昼食,datetime"
        '
        'MyTime食事時間_amおやつ
        '
        Me.MyTime食事時間_amおやつ.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime食事時間_amおやつ.Location = New System.Drawing.Point(98, 52)
        Me.MyTime食事時間_amおやつ.Name = "MyTime食事時間_amおやつ"
        Me.MyTime食事時間_amおやつ.Size = New System.Drawing.Size(38, 19)
        Me.MyTime食事時間_amおやつ.TabIndex = 6
        Me.MyTime食事時間_amおやつ.Tag = "食事時間_amおやつ,datetime"
        '
        'MyTime1
        '
        Me.MyTime1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime1.Location = New System.Drawing.Point(98, 24)
        Me.MyTime1.Name = "MyTime1"
        Me.MyTime1.Size = New System.Drawing.Size(38, 19)
        Me.MyTime1.TabIndex = 0
        Me.MyTime1.Tag = "食事時間_朝食,datetime"
        '
        'MyNumeric12
        '
        Me.MyNumeric12._MyToolTip = ""
        Me.MyNumeric12.BackColor = System.Drawing.Color.White
        Me.MyNumeric12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric12.Isピリオドを許可する = True
        Me.MyNumeric12.Isマイナスを許可する = True
        Me.MyNumeric12.Location = New System.Drawing.Point(144, 98)
        Me.MyNumeric12.Name = "MyNumeric12"
        Me.MyNumeric12.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric12.TabIndex = 228
        Me.MyNumeric12.Tag = "バイタル_初期値_血圧低_適正上限値,varchar,3"
        '
        'MyNumeric11
        '
        Me.MyNumeric11._MyToolTip = ""
        Me.MyNumeric11.BackColor = System.Drawing.Color.White
        Me.MyNumeric11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric11.Isピリオドを許可する = True
        Me.MyNumeric11.Isマイナスを許可する = True
        Me.MyNumeric11.Location = New System.Drawing.Point(86, 98)
        Me.MyNumeric11.Name = "MyNumeric11"
        Me.MyNumeric11.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric11.TabIndex = 226
        Me.MyNumeric11.Tag = "バイタル_初期値_血圧低_適正下限値,varchar,3"
        '
        'MyNumeric9
        '
        Me.MyNumeric9._MyToolTip = ""
        Me.MyNumeric9.BackColor = System.Drawing.Color.White
        Me.MyNumeric9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric9.Isピリオドを許可する = False
        Me.MyNumeric9.Isマイナスを許可する = False
        Me.MyNumeric9.Location = New System.Drawing.Point(144, 142)
        Me.MyNumeric9.Name = "MyNumeric9"
        Me.MyNumeric9.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric9.TabIndex = 236
        Me.MyNumeric9.Tag = "バイタル_初期値_酸素_適正上限値,varchar,3"
        '
        'MyNumeric10
        '
        Me.MyNumeric10._MyToolTip = ""
        Me.MyNumeric10.BackColor = System.Drawing.Color.White
        Me.MyNumeric10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric10.Isピリオドを許可する = False
        Me.MyNumeric10.Isマイナスを許可する = False
        Me.MyNumeric10.Location = New System.Drawing.Point(86, 142)
        Me.MyNumeric10.Name = "MyNumeric10"
        Me.MyNumeric10.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric10.TabIndex = 234
        Me.MyNumeric10.Tag = "バイタル_初期値_酸素_適正下限値,varchar,3"
        '
        'MyNumeric7
        '
        Me.MyNumeric7._MyToolTip = ""
        Me.MyNumeric7.BackColor = System.Drawing.Color.White
        Me.MyNumeric7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric7.Isピリオドを許可する = True
        Me.MyNumeric7.Isマイナスを許可する = False
        Me.MyNumeric7.Location = New System.Drawing.Point(144, 120)
        Me.MyNumeric7.Name = "MyNumeric7"
        Me.MyNumeric7.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric7.TabIndex = 231
        Me.MyNumeric7.Tag = "バイタル_初期値_体温_適正上限値,varchar,4"
        '
        'MyNumeric8
        '
        Me.MyNumeric8._MyToolTip = ""
        Me.MyNumeric8.BackColor = System.Drawing.Color.White
        Me.MyNumeric8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric8.Isピリオドを許可する = True
        Me.MyNumeric8.Isマイナスを許可する = False
        Me.MyNumeric8.Location = New System.Drawing.Point(86, 120)
        Me.MyNumeric8.Name = "MyNumeric8"
        Me.MyNumeric8.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric8.TabIndex = 229
        Me.MyNumeric8.Tag = "バイタル_初期値_体温_適正下限値,varchar,4"
        '
        'MyNumeric5
        '
        Me.MyNumeric5._MyToolTip = ""
        Me.MyNumeric5.BackColor = System.Drawing.Color.White
        Me.MyNumeric5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric5.Isピリオドを許可する = False
        Me.MyNumeric5.Isマイナスを許可する = False
        Me.MyNumeric5.Location = New System.Drawing.Point(144, 76)
        Me.MyNumeric5.Name = "MyNumeric5"
        Me.MyNumeric5.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric5.TabIndex = 225
        Me.MyNumeric5.Tag = "バイタル_初期値_血圧_適正上限値,varchar,3"
        '
        'MyNumeric6
        '
        Me.MyNumeric6._MyToolTip = ""
        Me.MyNumeric6.BackColor = System.Drawing.Color.White
        Me.MyNumeric6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric6.Isピリオドを許可する = False
        Me.MyNumeric6.Isマイナスを許可する = False
        Me.MyNumeric6.Location = New System.Drawing.Point(86, 76)
        Me.MyNumeric6.Name = "MyNumeric6"
        Me.MyNumeric6.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric6.TabIndex = 223
        Me.MyNumeric6.Tag = "バイタル_初期値_血圧_適正下限値,varchar,3"
        '
        'MyNumeric3
        '
        Me.MyNumeric3._MyToolTip = ""
        Me.MyNumeric3.BackColor = System.Drawing.Color.White
        Me.MyNumeric3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric3.Isピリオドを許可する = False
        Me.MyNumeric3.Isマイナスを許可する = False
        Me.MyNumeric3.Location = New System.Drawing.Point(144, 54)
        Me.MyNumeric3.Name = "MyNumeric3"
        Me.MyNumeric3.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric3.TabIndex = 222
        Me.MyNumeric3.Tag = "バイタル_初期値_呼吸_適正上限値,varchar,3"
        '
        'MyNumeric4
        '
        Me.MyNumeric4._MyToolTip = ""
        Me.MyNumeric4.BackColor = System.Drawing.Color.White
        Me.MyNumeric4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric4.Isピリオドを許可する = False
        Me.MyNumeric4.Isマイナスを許可する = False
        Me.MyNumeric4.Location = New System.Drawing.Point(86, 54)
        Me.MyNumeric4.Name = "MyNumeric4"
        Me.MyNumeric4.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric4.TabIndex = 220
        Me.MyNumeric4.Tag = "バイタル_初期値_呼吸_適正下限値,varchar,3"
        '
        'MyNumeric2
        '
        Me.MyNumeric2._MyToolTip = ""
        Me.MyNumeric2.BackColor = System.Drawing.Color.White
        Me.MyNumeric2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric2.Isピリオドを許可する = False
        Me.MyNumeric2.Isマイナスを許可する = False
        Me.MyNumeric2.Location = New System.Drawing.Point(86, 33)
        Me.MyNumeric2.Name = "MyNumeric2"
        Me.MyNumeric2.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric2.TabIndex = 217
        Me.MyNumeric2.Tag = "バイタル_初期値_脈拍_適正下限値,varchar,3"
        '
        'MyNumeric1
        '
        Me.MyNumeric1._MyToolTip = ""
        Me.MyNumeric1.BackColor = System.Drawing.Color.White
        Me.MyNumeric1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyNumeric1.Isピリオドを許可する = False
        Me.MyNumeric1.Isマイナスを許可する = False
        Me.MyNumeric1.Location = New System.Drawing.Point(144, 33)
        Me.MyNumeric1.Name = "MyNumeric1"
        Me.MyNumeric1.Size = New System.Drawing.Size(29, 19)
        Me.MyNumeric1.TabIndex = 219
        Me.MyNumeric1.Tag = "バイタル_初期値_脈拍_適正上限値,varchar,3"
        '
        'txt夜勤2
        '
        Me.txt夜勤2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt夜勤2.Location = New System.Drawing.Point(214, 86)
        Me.txt夜勤2.Name = "txt夜勤2"
        Me.txt夜勤2.Size = New System.Drawing.Size(38, 19)
        Me.txt夜勤2.TabIndex = 3
        Me.txt夜勤2.Tag = "夜勤_終了時刻,datetime"
        '
        'txtNum週当たりの常勤勤務時間数
        '
        Me.txtNum週当たりの常勤勤務時間数._MyToolTip = "32.0 ～ 40.0 までの値が入力できます"
        Me.txtNum週当たりの常勤勤務時間数.BackColor = System.Drawing.Color.White
        Me.txtNum週当たりの常勤勤務時間数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNum週当たりの常勤勤務時間数.Isピリオドを許可する = False
        Me.txtNum週当たりの常勤勤務時間数.Isマイナスを許可する = False
        Me.txtNum週当たりの常勤勤務時間数.Location = New System.Drawing.Point(120, 25)
        Me.txtNum週当たりの常勤勤務時間数.Name = "txtNum週当たりの常勤勤務時間数"
        Me.txtNum週当たりの常勤勤務時間数.Size = New System.Drawing.Size(24, 14)
        Me.txtNum週当たりの常勤勤務時間数.TabIndex = 29
        Me.txtNum週当たりの常勤勤務時間数.Tag = "居宅介護支援_週当たりの常勤換算時間数,int"
        '
        'myNum係数_暫定要介護
        '
        Me.myNum係数_暫定要介護._MyToolTip = ""
        Me.myNum係数_暫定要介護.BackColor = System.Drawing.Color.White
        Me.myNum係数_暫定要介護.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.myNum係数_暫定要介護.Isピリオドを許可する = False
        Me.myNum係数_暫定要介護.Isマイナスを許可する = False
        Me.myNum係数_暫定要介護.Location = New System.Drawing.Point(327, 101)
        Me.myNum係数_暫定要介護.Name = "myNum係数_暫定要介護"
        Me.myNum係数_暫定要介護.Size = New System.Drawing.Size(30, 16)
        Me.myNum係数_暫定要介護.TabIndex = 475
        Me.myNum係数_暫定要介護.Tag = "居宅介護支援_係数_暫定_要介護,int"
        '
        'myNum係数_全要支援
        '
        Me.myNum係数_全要支援._MyToolTip = ""
        Me.myNum係数_全要支援.BackColor = System.Drawing.Color.White
        Me.myNum係数_全要支援.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.myNum係数_全要支援.Isピリオドを許可する = False
        Me.myNum係数_全要支援.Isマイナスを許可する = False
        Me.myNum係数_全要支援.Location = New System.Drawing.Point(327, 81)
        Me.myNum係数_全要支援.Name = "myNum係数_全要支援"
        Me.myNum係数_全要支援.Size = New System.Drawing.Size(30, 16)
        Me.myNum係数_全要支援.TabIndex = 466
        Me.myNum係数_全要支援.Tag = "居宅介護支援_係数_全要支援,int"
        '
        'ucFCP連携
        '
        Me.ucFCP連携.Editable = False
        Me.ucFCP連携.ItemDataList = Nothing
        Me.ucFCP連携.Location = New System.Drawing.Point(3, 3)
        Me.ucFCP連携.Name = "ucFCP連携"
        Me.ucFCP連携.Size = New System.Drawing.Size(883, 396)
        Me.ucFCP連携.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "連携先名称"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 131
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "URL"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 348
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "引数1"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 130
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "引数2"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 131
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 15.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "引数3"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 130
        '
        'f登録_初期情報画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 671)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_初期情報画面"
        Me.ShowInTaskbar = False
        Me.Text = "登録_初期情報画面"
        Me.TabControl1.ResumeLayout(False)
        Me.共通.ResumeLayout(False)
        Me.zTab_共通.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.GroupBox67.ResumeLayout(False)
        Me.GroupBox67.PerformLayout()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.zBase高齢者住宅版_経過記録への反映オプション.ResumeLayout(False)
        Me.zBase高齢者住宅版_経過記録への反映オプション.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.grp印刷位置調整.ResumeLayout(False)
        Me.grp印刷位置調整.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage経過記録.ResumeLayout(False)
        Me.TabPage経過記録.PerformLayout()
        Me.GroupBox70.ResumeLayout(False)
        Me.GroupBox70.PerformLayout()
        CType(Me.dgv経過記録_場所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv経過記録_文例, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv経過記録_分類, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage食事関係.ResumeLayout(False)
        Me.tabPage食事関係.PerformLayout()
        CType(Me.dgvその他水分摂取_内容, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox68.ResumeLayout(False)
        Me.GroupBox68.PerformLayout()
        Me.gb食事時間.ResumeLayout(False)
        Me.gb食事時間.PerformLayout()
        Me.tabPageバイタル.ResumeLayout(False)
        Me.GroupBox81.ResumeLayout(False)
        Me.GroupBox81.PerformLayout()
        Me.TabPage排泄関係.ResumeLayout(False)
        Me.TabPage排泄関係.PerformLayout()
        CType(Me.排泄記録_排泄アイコンリスト, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv排泄記録_排泄用具, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv排泄記録_排便形態, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv排泄記録_排便量, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv排泄記録_排尿形態, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv排泄記録_排尿量, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage入浴関係.ResumeLayout(False)
        Me.TabPage入浴関係.PerformLayout()
        CType(Me.dgv入浴記録_入浴方法, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage勤務帯.ResumeLayout(False)
        Me.TabPage勤務帯.PerformLayout()
        Me.GroupBox85.ResumeLayout(False)
        Me.GroupBox85.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage消費税.ResumeLayout(False)
        Me.GroupBox88.ResumeLayout(False)
        Me.GroupBox88.PerformLayout()
        Me.GroupBox87.ResumeLayout(False)
        Me.GroupBox130.ResumeLayout(False)
        Me.GroupBox130.PerformLayout()
        Me.GroupBox129.ResumeLayout(False)
        Me.GroupBox129.PerformLayout()
        Me.TabPage表示条件設定.ResumeLayout(False)
        Me.grp標準アセスメント_表示モード制御.ResumeLayout(False)
        Me.grp標準アセスメント_表示モード制御.PerformLayout()
        Me.居宅介護支援.ResumeLayout(False)
        Me.gb居宅介護支援_包括請求.ResumeLayout(False)
        Me.gb居宅介護支援_包括請求.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel149.ResumeLayout(False)
        Me.Panel149.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.訪問介護.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.介護給付.ResumeLayout(False)
        Me.GroupBox90.ResumeLayout(False)
        Me.GroupBox90.PerformLayout()
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox61.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.予防給付.ResumeLayout(False)
        Me.GroupBox91.ResumeLayout(False)
        Me.GroupBox91.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.GroupBox92.ResumeLayout(False)
        Me.GroupBox92.PerformLayout()
        Me.GroupBox71.ResumeLayout(False)
        Me.GroupBox71.PerformLayout()
        Me.TabPage26.ResumeLayout(False)
        Me.GroupBox93.ResumeLayout(False)
        Me.GroupBox93.PerformLayout()
        Me.GroupBox77.ResumeLayout(False)
        Me.GroupBox77.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.GroupBox94.ResumeLayout(False)
        Me.GroupBox94.PerformLayout()
        Me.GroupBox80.ResumeLayout(False)
        Me.GroupBox80.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.GroupBox95.ResumeLayout(False)
        Me.GroupBox95.PerformLayout()
        Me.GroupBox82.ResumeLayout(False)
        Me.GroupBox82.PerformLayout()
        Me.TabPage31.ResumeLayout(False)
        Me.GroupBox131.ResumeLayout(False)
        Me.GroupBox131.PerformLayout()
        Me.訪問入浴介護.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox96.ResumeLayout(False)
        Me.GroupBox96.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox97.ResumeLayout(False)
        Me.GroupBox97.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.訪問看護.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox98.ResumeLayout(False)
        Me.GroupBox98.PerformLayout()
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox62.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox99.ResumeLayout(False)
        Me.GroupBox99.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.tpg医療保険.ResumeLayout(False)
        Me.grp情報提供書.ResumeLayout(False)
        Me.grp情報提供書.PerformLayout()
        Me.GroupBox86.ResumeLayout(False)
        Me.GroupBox86.PerformLayout()
        Me.grp医療訪問看護.ResumeLayout(False)
        Me.grpオプション_第三.ResumeLayout(False)
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox58.PerformLayout()
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox59.PerformLayout()
        Me.grp訪問開始年月日_医療_様式四.ResumeLayout(False)
        Me.grp訪問開始年月日_医療_様式四.PerformLayout()
        Me.grp記号出力設定_医療_様式四.ResumeLayout(False)
        Me.grp記号出力設定_医療_様式四.PerformLayout()
        Me.grpオプション_第二.ResumeLayout(False)
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox60.PerformLayout()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.訪問リハビリ.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox100.ResumeLayout(False)
        Me.GroupBox100.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox101.ResumeLayout(False)
        Me.GroupBox101.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.通所介護.ResumeLayout(False)
        Me.TabControl6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox89.ResumeLayout(False)
        Me.GroupBox89.PerformLayout()
        Me.GroupBox63.ResumeLayout(False)
        Me.GroupBox63.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox102.ResumeLayout(False)
        Me.GroupBox102.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox103.PerformLayout()
        Me.GroupBox72.ResumeLayout(False)
        Me.GroupBox72.PerformLayout()
        Me.GroupBox73.ResumeLayout(False)
        Me.GroupBox73.PerformLayout()
        Me.TabPage27.ResumeLayout(False)
        Me.GroupBox104.ResumeLayout(False)
        Me.GroupBox104.PerformLayout()
        Me.GroupBox78.ResumeLayout(False)
        Me.GroupBox78.PerformLayout()
        Me.GroupBox79.ResumeLayout(False)
        Me.GroupBox79.PerformLayout()
        Me.TabPage29.ResumeLayout(False)
        Me.GroupBox105.ResumeLayout(False)
        Me.GroupBox105.PerformLayout()
        Me.GroupBox83.ResumeLayout(False)
        Me.GroupBox83.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.GroupBox106.ResumeLayout(False)
        Me.GroupBox106.PerformLayout()
        Me.GroupBox84.ResumeLayout(False)
        Me.GroupBox84.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.地域密着型通所介護.ResumeLayout(False)
        Me.TabControl13.ResumeLayout(False)
        Me.TabPage25.ResumeLayout(False)
        Me.GroupBox107.ResumeLayout(False)
        Me.GroupBox107.PerformLayout()
        Me.GroupBox74.ResumeLayout(False)
        Me.GroupBox74.PerformLayout()
        Me.GroupBox75.ResumeLayout(False)
        Me.GroupBox75.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox76.ResumeLayout(False)
        Me.GroupBox76.PerformLayout()
        Me.通所リハビリ.ResumeLayout(False)
        Me.TabControl7.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox128.ResumeLayout(False)
        Me.GroupBox128.PerformLayout()
        Me.GroupBox64.ResumeLayout(False)
        Me.GroupBox64.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox108.ResumeLayout(False)
        Me.GroupBox108.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.福祉用具貸与.ResumeLayout(False)
        Me.TabControl8.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox109.ResumeLayout(False)
        Me.GroupBox109.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBox110.ResumeLayout(False)
        Me.GroupBox110.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.夜間訪問介護.ResumeLayout(False)
        Me.TabControl9.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.GroupBox111.ResumeLayout(False)
        Me.GroupBox111.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.認知通所介護.ResumeLayout(False)
        Me.TabControl10.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.GroupBox112.ResumeLayout(False)
        Me.GroupBox112.PerformLayout()
        Me.GroupBox65.ResumeLayout(False)
        Me.GroupBox65.PerformLayout()
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.GroupBox113.ResumeLayout(False)
        Me.GroupBox113.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.居宅療養管理.ResumeLayout(False)
        Me.TabControl11.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.GroupBox114.ResumeLayout(False)
        Me.GroupBox114.PerformLayout()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox54.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.GroupBox115.ResumeLayout(False)
        Me.GroupBox115.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.小規模多機能.ResumeLayout(False)
        Me.TabControl12.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.GroupBox116.ResumeLayout(False)
        Me.GroupBox117.ResumeLayout(False)
        Me.GroupBox117.PerformLayout()
        Me.GroupBox118.ResumeLayout(False)
        Me.GroupBox118.PerformLayout()
        Me.GroupBox119.ResumeLayout(False)
        Me.GroupBox119.PerformLayout()
        Me.GroupBox120.ResumeLayout(False)
        Me.GroupBox120.PerformLayout()
        Me.GroupBox121.ResumeLayout(False)
        Me.GroupBox121.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grp小規模_介護.ResumeLayout(False)
        Me.grp小規模_介護.PerformLayout()
        Me.grp事業開始時支援加算.ResumeLayout(False)
        Me.grp事業開始時支援加算.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox66.ResumeLayout(False)
        Me.GroupBox66.PerformLayout()
        Me.GroupBox69.ResumeLayout(False)
        Me.GroupBox69.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.GroupBox122.ResumeLayout(False)
        Me.GroupBox123.ResumeLayout(False)
        Me.GroupBox123.PerformLayout()
        Me.GroupBox124.ResumeLayout(False)
        Me.GroupBox124.PerformLayout()
        Me.GroupBox125.ResumeLayout(False)
        Me.GroupBox125.PerformLayout()
        Me.GroupBox126.ResumeLayout(False)
        Me.GroupBox126.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.grb小規模_予防.ResumeLayout(False)
        Me.grb小規模_予防.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.tp定期巡回.ResumeLayout(False)
        Me.GroupBox127.ResumeLayout(False)
        Me.GroupBox127.PerformLayout()
        Me.grp定期巡回_サービス詳細の初期値.ResumeLayout(False)
        Me.grp基準時間の設定.ResumeLayout(False)
        Me.grp基準時間の設定.PerformLayout()
        Me.grp定期巡回_訪問介護看護費区分.ResumeLayout(False)
        Me.grp定期巡回_訪問介護看護費区分.PerformLayout()
        Me.grp定期巡回_付帯サービス.ResumeLayout(False)
        Me.grp定期巡回_付帯サービス.PerformLayout()
        Me.TabPageTMS.ResumeLayout(False)
        Me.TabPageTMS.PerformLayout()
        Me.TabPageFCP連携.ResumeLayout(False)
        Me.TabPageFCP連携.PerformLayout()
        Me.pnlFCP連携.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
