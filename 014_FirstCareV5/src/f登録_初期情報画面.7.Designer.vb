Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'chk様式第7の3は出力しない
        '
        Me.chk様式第7の3は出力しない.Size = New System.Drawing.Size(277, 16)
        Me.chk様式第7の3は出力しない.TabIndex = 0
        Me.chk様式第7の3は出力しない.Tag = "包括請求_様式第7の3は出力しない,varchar,1"
        Me.chk様式第7の3は出力しない.Text = "様式第7の3（介護予防ケアマネジメント）は出力しない"
        Me.chk様式第7の3は出力しない.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label255)
        Me.GroupBox15.Controls.Add(Me.CheckBox1)
        Me.GroupBox15.Controls.Add(Me.txtNum週当たりの常勤勤務時間数)
        Me.GroupBox15.Controls.Add(Me.Label24)
        Me.GroupBox15.Location = New System.Drawing.Point(22, 257)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(358, 80)
        Me.GroupBox15.TabIndex = 236
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "支援費情報算定基礎データ【実績管理：加減算設定】"
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(23, 27)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(89, 12)
        Me.Label255.TabIndex = 237
        Me.Label255.Text = "常勤勤務時間数"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(25, 52)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(300, 16)
        Me.CheckBox1.TabIndex = 30
        Me.CheckBox1.Tag = "実績_初期値_申請中も含む,varchar,16"
        Me.CheckBox1.Text = "支援費情報算定基礎データに「申請中」を含めて計算する"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(148, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "時間／週"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Panel149)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.myNum係数_暫定要介護)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.myNum係数_全要支援)
        Me.GroupBox7.Location = New System.Drawing.Point(22, 29)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(796, 127)
        Me.GroupBox7.TabIndex = 235
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "全体進捗率の計算【予定管理：TOP画面：設定状況】"
        '
        'Panel149
        '
        Me.Panel149.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel149.Controls.Add(Me.Label446)
        Me.Panel149.Controls.Add(Me.lbl係数_暫定_事業)
        Me.Panel149.Controls.Add(Me.lbl係数_暫定_要支援)
        Me.Panel149.Controls.Add(Me.lbl係数_暫定_要介護)
        Me.Panel149.Controls.Add(Me.lbl係数_全事業2)
        Me.Panel149.Controls.Add(Me.lbl係数_全要支援2)
        Me.Panel149.Controls.Add(Me.lbl係数_全事業)
        Me.Panel149.Controls.Add(Me.lbl係数_全要支援)
        Me.Panel149.Controls.Add(Me.Label129)
        Me.Panel149.Controls.Add(Me.Label128)
        Me.Panel149.Controls.Add(Me.Label8)
        Me.Panel149.Controls.Add(Me.Label97)
        Me.Panel149.Controls.Add(Me.Label94)
        Me.Panel149.Location = New System.Drawing.Point(25, 18)
        Me.Panel149.Name = "Panel149"
        Me.Panel149.Size = New System.Drawing.Size(747, 44)
        Me.Panel149.TabIndex = 477
        '
        'Label446
        '
        Me.Label446.AutoSize = True
        Me.Label446.Location = New System.Drawing.Point(370, 22)
        Me.Label446.Name = "Label446"
        Me.Label446.Size = New System.Drawing.Size(0, 12)
        Me.Label446.TabIndex = 471
        '
        'lbl係数_暫定_事業
        '
        Me.lbl係数_暫定_事業.AutoSize = True
        Me.lbl係数_暫定_事業.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_暫定_事業.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_暫定_事業.Location = New System.Drawing.Point(709, 4)
        Me.lbl係数_暫定_事業.Name = "lbl係数_暫定_事業"
        Me.lbl係数_暫定_事業.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_暫定_事業.TabIndex = 470
        Me.lbl係数_暫定_事業.Text = "10％"
        '
        'lbl係数_暫定_要支援
        '
        Me.lbl係数_暫定_要支援.AutoSize = True
        Me.lbl係数_暫定_要支援.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_暫定_要支援.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_暫定_要支援.Location = New System.Drawing.Point(599, 4)
        Me.lbl係数_暫定_要支援.Name = "lbl係数_暫定_要支援"
        Me.lbl係数_暫定_要支援.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_暫定_要支援.TabIndex = 470
        Me.lbl係数_暫定_要支援.Text = "10％"
        '
        'lbl係数_暫定_要介護
        '
        Me.lbl係数_暫定_要介護.AutoSize = True
        Me.lbl係数_暫定_要介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_暫定_要介護.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_暫定_要介護.Location = New System.Drawing.Point(478, 4)
        Me.lbl係数_暫定_要介護.Name = "lbl係数_暫定_要介護"
        Me.lbl係数_暫定_要介護.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_暫定_要介護.TabIndex = 469
        Me.lbl係数_暫定_要介護.Text = "20％"
        '
        'lbl係数_全事業2
        '
        Me.lbl係数_全事業2.AutoSize = True
        Me.lbl係数_全事業2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_全事業2.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_全事業2.Location = New System.Drawing.Point(462, 22)
        Me.lbl係数_全事業2.Name = "lbl係数_全事業2"
        Me.lbl係数_全事業2.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_全事業2.TabIndex = 468
        Me.lbl係数_全事業2.Text = "50％"
        '
        'lbl係数_全要支援2
        '
        Me.lbl係数_全要支援2.AutoSize = True
        Me.lbl係数_全要支援2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_全要支援2.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_全要支援2.Location = New System.Drawing.Point(370, 22)
        Me.lbl係数_全要支援2.Name = "lbl係数_全要支援2"
        Me.lbl係数_全要支援2.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_全要支援2.TabIndex = 468
        Me.lbl係数_全要支援2.Text = "50％"
        '
        'lbl係数_全事業
        '
        Me.lbl係数_全事業.AutoSize = True
        Me.lbl係数_全事業.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_全事業.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_全事業.Location = New System.Drawing.Point(354, 4)
        Me.lbl係数_全事業.Name = "lbl係数_全事業"
        Me.lbl係数_全事業.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_全事業.TabIndex = 460
        Me.lbl係数_全事業.Text = "50％"
        '
        'lbl係数_全要支援
        '
        Me.lbl係数_全要支援.AutoSize = True
        Me.lbl係数_全要支援.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl係数_全要支援.ForeColor = System.Drawing.Color.Maroon
        Me.lbl係数_全要支援.Location = New System.Drawing.Point(238, 4)
        Me.lbl係数_全要支援.Name = "lbl係数_全要支援"
        Me.lbl係数_全要支援.Size = New System.Drawing.Size(29, 12)
        Me.lbl係数_全要支援.TabIndex = 460
        Me.lbl係数_全要支援.Text = "50％"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label129.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.Black
        Me.Label129.Location = New System.Drawing.Point(696, 28)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(33, 11)
        Me.Label129.TabIndex = 467
        Me.Label129.Text = "(人数)"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label128.ForeColor = System.Drawing.Color.Black
        Me.Label128.Location = New System.Drawing.Point(3, 13)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(71, 12)
        Me.Label128.TabIndex = 462
        Me.Label128.Text = "全体進捗率："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(76, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(637, 12)
        Me.Label8.TabIndex = 456
        Me.Label8.Text = "確定(要介護)＋確定(要支援)×　　　　 ＋確定(事業)×　　　　＋暫定(要介護)×　　　 ＋暫定(要支援)×　　　　＋暫定(事業)×"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.Location = New System.Drawing.Point(247, 22)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(217, 12)
        Me.Label97.TabIndex = 461
        Me.Label97.Text = "全要介護＋全要支援×　　　　＋全事業×"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(76, 13)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(665, 12)
        Me.Label94.TabIndex = 460
        Me.Label94.Text = "--------------------------------------------------------------------------------------------------------------"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(358, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 11)
        Me.Label7.TabIndex = 476
        Me.Label7.Text = "％"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(358, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 11)
        Me.Label6.TabIndex = 474
        Me.Label6.Text = "％"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(60, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(268, 12)
        Me.Label5.TabIndex = 473
        Me.Label5.Text = "確定状態の進捗度を100%とした時の暫定状態の割合："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(42, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(286, 12)
        Me.Label3.TabIndex = 472
        Me.Label3.Text = "要介護での作業量を100%とした時の要支援、事業の割合："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(22, 173)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(358, 68)
        Me.GroupBox2.TabIndex = 233
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "確定状態への遷移手段【実績管理】"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(25, 40)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(275, 16)
        Me.CheckBox4.TabIndex = 1
        Me.CheckBox4.Tag = "実績_初期値_加算を初期化しない,varchar,16"
        Me.CheckBox4.Text = "実績データの加算を初期化しない（「初回加算」など）"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(25, 18)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(242, 16)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Tag = "実績_初期値_暫定,varchar,16"
        Me.CheckBox2.Text = "実績データ作成時に最初は「暫定」状態とする"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        '訪問介護
        '
        Me.訪問介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.訪問介護.Controls.Add(Me.TabControl2)
        Me.訪問介護.Location = New System.Drawing.Point(4, 22)
        Me.訪問介護.Name = "訪問介護"
        Me.訪問介護.Padding = New System.Windows.Forms.Padding(3)
        Me.訪問介護.Size = New System.Drawing.Size(928, 456)
        Me.訪問介護.TabIndex = 1
        Me.訪問介護.Text = "訪問介護"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.介護給付)
        Me.TabControl2.Controls.Add(Me.予防給付)
        Me.TabControl2.Controls.Add(Me.TabPage22)
        Me.TabControl2.Controls.Add(Me.TabPage26)
        Me.TabControl2.Controls.Add(Me.TabPage24)
        Me.TabControl2.Controls.Add(Me.TabPage28)
        Me.TabControl2.Controls.Add(Me.TabPage31)
        Me.TabControl2.Location = New System.Drawing.Point(8, 10)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(914, 405)
        Me.TabControl2.TabIndex = 592
        '
        '介護給付
        '
        Me.介護給付.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.介護給付.Controls.Add(Me.GroupBox90)
        Me.介護給付.Controls.Add(Me.GroupBox61)
        Me.介護給付.Controls.Add(Me.GroupBox18)
        Me.介護給付.Controls.Add(Me.GroupBox16)
        Me.介護給付.Location = New System.Drawing.Point(4, 22)
        Me.介護給付.Name = "介護給付"
        Me.介護給付.Padding = New System.Windows.Forms.Padding(3)
        Me.介護給付.Size = New System.Drawing.Size(906, 379)
        Me.介護給付.TabIndex = 0
        Me.介護給付.Text = "介護給付"
        '
        'GroupBox90
        '
        Me.GroupBox90.Controls.Add(Me.Label563)
        Me.GroupBox90.Controls.Add(Me.ComboBox361)
        Me.GroupBox90.Controls.Add(Me.Label564)
        Me.GroupBox90.Controls.Add(Me.Label565)
        Me.GroupBox90.Controls.Add(Me.ComboBox362)
        Me.GroupBox90.Controls.Add(Me.Label566)
        Me.GroupBox90.Controls.Add(Me.ComboBox363)
        Me.GroupBox90.Controls.Add(Me.ComboBox364)
        Me.GroupBox90.Controls.Add(Me.ComboBox365)
        Me.GroupBox90.Controls.Add(Me.ComboBox366)
        Me.GroupBox90.Controls.Add(Me.Label567)
        Me.GroupBox90.Controls.Add(Me.Label568)
        Me.GroupBox90.Controls.Add(Me.Label569)
        Me.GroupBox90.Controls.Add(Me.Label570)
        Me.GroupBox90.Controls.Add(Me.ComboBox367)
        Me.GroupBox90.Controls.Add(Me.ComboBox368)
        Me.GroupBox90.Controls.Add(Me.ComboBox369)
        Me.GroupBox90.Controls.Add(Me.ComboBox370)
        Me.GroupBox90.Controls.Add(Me.Label571)
        Me.GroupBox90.Controls.Add(Me.Label572)
        Me.GroupBox90.Controls.Add(Me.Label573)
        Me.GroupBox90.Controls.Add(Me.Label574)
        Me.GroupBox90.Controls.Add(Me.ComboBox371)
        Me.GroupBox90.Controls.Add(Me.ComboBox372)
        Me.GroupBox90.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox90.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox90.Name = "GroupBox90"
        Me.GroupBox90.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox90.TabIndex = 369
        Me.GroupBox90.TabStop = False
        Me.GroupBox90.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label563
        '
        Me.Label563.AutoSize = True
        Me.Label563.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label563.Location = New System.Drawing.Point(14, 30)
        Me.Label563.Name = "Label563"
        Me.Label563.Size = New System.Drawing.Size(29, 12)
        Me.Label563.TabIndex = 593
        Me.Label563.Text = "分類"
        '
        'ComboBox361
        '
        Me.ComboBox361.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox361.FormattingEnabled = True
        Me.ComboBox361.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox361.Name = "ComboBox361"
        Me.ComboBox361.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox361.TabIndex = 604
        Me.ComboBox361.Tag = ""
        '
        'Label564
        '
        Me.Label564.AutoSize = True
        Me.Label564.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label564.Location = New System.Drawing.Point(684, 56)
        Me.Label564.Name = "Label564"
        Me.Label564.Size = New System.Drawing.Size(29, 12)
        Me.Label564.TabIndex = 615
        Me.Label564.Text = "名称"
        '
        'Label565
        '
        Me.Label565.AutoSize = True
        Me.Label565.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label565.Location = New System.Drawing.Point(282, 58)
        Me.Label565.Name = "Label565"
        Me.Label565.Size = New System.Drawing.Size(29, 12)
        Me.Label565.TabIndex = 603
        Me.Label565.Text = "名称"
        '
        'ComboBox362
        '
        Me.ComboBox362.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox362.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox362.FormattingEnabled = True
        Me.ComboBox362.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox362.Name = "ComboBox362"
        Me.ComboBox362.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox362.TabIndex = 592
        Me.ComboBox362.Tag = ""
        '
        'Label566
        '
        Me.Label566.AutoSize = True
        Me.Label566.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label566.Location = New System.Drawing.Point(416, 30)
        Me.Label566.Name = "Label566"
        Me.Label566.Size = New System.Drawing.Size(29, 12)
        Me.Label566.TabIndex = 605
        Me.Label566.Text = "分類"
        '
        'ComboBox363
        '
        Me.ComboBox363.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox363.FormattingEnabled = True
        Me.ComboBox363.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox363.Name = "ComboBox363"
        Me.ComboBox363.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox363.TabIndex = 614
        Me.ComboBox363.Tag = ""
        '
        'ComboBox364
        '
        Me.ComboBox364.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox364.FormattingEnabled = True
        Me.ComboBox364.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox364.Name = "ComboBox364"
        Me.ComboBox364.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox364.TabIndex = 602
        Me.ComboBox364.Tag = ""
        '
        'ComboBox365
        '
        Me.ComboBox365.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox365.FormattingEnabled = True
        Me.ComboBox365.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox365.Name = "ComboBox365"
        Me.ComboBox365.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox365.TabIndex = 594
        Me.ComboBox365.Tag = ""
        '
        'ComboBox366
        '
        Me.ComboBox366.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox366.FormattingEnabled = True
        Me.ComboBox366.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox366.Name = "ComboBox366"
        Me.ComboBox366.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox366.TabIndex = 606
        Me.ComboBox366.Tag = ""
        '
        'Label567
        '
        Me.Label567.AutoSize = True
        Me.Label567.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label567.Location = New System.Drawing.Point(684, 28)
        Me.Label567.Name = "Label567"
        Me.Label567.Size = New System.Drawing.Size(29, 12)
        Me.Label567.TabIndex = 613
        Me.Label567.Text = "分類"
        '
        'Label568
        '
        Me.Label568.AutoSize = True
        Me.Label568.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label568.Location = New System.Drawing.Point(282, 30)
        Me.Label568.Name = "Label568"
        Me.Label568.Size = New System.Drawing.Size(29, 12)
        Me.Label568.TabIndex = 601
        Me.Label568.Text = "分類"
        '
        'Label569
        '
        Me.Label569.AutoSize = True
        Me.Label569.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label569.Location = New System.Drawing.Point(14, 56)
        Me.Label569.Name = "Label569"
        Me.Label569.Size = New System.Drawing.Size(29, 12)
        Me.Label569.TabIndex = 595
        Me.Label569.Text = "名称"
        '
        'Label570
        '
        Me.Label570.AutoSize = True
        Me.Label570.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label570.Location = New System.Drawing.Point(416, 56)
        Me.Label570.Name = "Label570"
        Me.Label570.Size = New System.Drawing.Size(29, 12)
        Me.Label570.TabIndex = 607
        Me.Label570.Text = "名称"
        '
        'ComboBox367
        '
        Me.ComboBox367.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox367.FormattingEnabled = True
        Me.ComboBox367.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox367.Name = "ComboBox367"
        Me.ComboBox367.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox367.TabIndex = 612
        Me.ComboBox367.Tag = ""
        '
        'ComboBox368
        '
        Me.ComboBox368.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox368.FormattingEnabled = True
        Me.ComboBox368.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox368.Name = "ComboBox368"
        Me.ComboBox368.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox368.TabIndex = 600
        Me.ComboBox368.Tag = ""
        '
        'ComboBox369
        '
        Me.ComboBox369.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox369.FormattingEnabled = True
        Me.ComboBox369.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox369.Name = "ComboBox369"
        Me.ComboBox369.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox369.TabIndex = 596
        Me.ComboBox369.Tag = ""
        '
        'ComboBox370
        '
        Me.ComboBox370.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox370.FormattingEnabled = True
        Me.ComboBox370.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox370.Name = "ComboBox370"
        Me.ComboBox370.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox370.TabIndex = 608
        Me.ComboBox370.Tag = ""
        '
        'Label571
        '
        Me.Label571.AutoSize = True
        Me.Label571.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label571.Location = New System.Drawing.Point(550, 56)
        Me.Label571.Name = "Label571"
        Me.Label571.Size = New System.Drawing.Size(29, 12)
        Me.Label571.TabIndex = 611
        Me.Label571.Text = "名称"
        '
        'Label572
        '
        Me.Label572.AutoSize = True
        Me.Label572.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label572.Location = New System.Drawing.Point(148, 58)
        Me.Label572.Name = "Label572"
        Me.Label572.Size = New System.Drawing.Size(29, 12)
        Me.Label572.TabIndex = 599
        Me.Label572.Text = "名称"
        '
        'Label573
        '
        Me.Label573.AutoSize = True
        Me.Label573.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label573.Location = New System.Drawing.Point(148, 30)
        Me.Label573.Name = "Label573"
        Me.Label573.Size = New System.Drawing.Size(29, 12)
        Me.Label573.TabIndex = 597
        Me.Label573.Text = "分類"
        '
        'Label574
        '
        Me.Label574.AutoSize = True
        Me.Label574.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label574.Location = New System.Drawing.Point(550, 28)
        Me.Label574.Name = "Label574"
        Me.Label574.Size = New System.Drawing.Size(29, 12)
        Me.Label574.TabIndex = 609
        Me.Label574.Text = "分類"
        '
        'ComboBox371
        '
        Me.ComboBox371.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox371.FormattingEnabled = True
        Me.ComboBox371.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox371.Name = "ComboBox371"
        Me.ComboBox371.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox371.TabIndex = 610
        Me.ComboBox371.Tag = ""
        '
        'ComboBox372
        '
        Me.ComboBox372.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox372.FormattingEnabled = True
        Me.ComboBox372.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox372.Name = "ComboBox372"
        Me.ComboBox372.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox372.TabIndex = 598
        Me.ComboBox372.Tag = ""
        '
        'GroupBox61
        '
        Me.GroupBox61.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox61.Controls.Add(Me.Label350)
        Me.GroupBox61.Controls.Add(Me.Label349)
        Me.GroupBox61.Controls.Add(Me.RadioButton13)
        Me.GroupBox61.Controls.Add(Me.RadioButton10)
        Me.GroupBox61.Location = New System.Drawing.Point(15, 270)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(434, 71)
        Me.GroupBox61.TabIndex = 368
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "提供時間区切りの扱い"
        '
        'Label350
        '
        Me.Label350.AutoSize = True
        Me.Label350.Location = New System.Drawing.Point(48, 49)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New System.Drawing.Size(311, 12)
        Me.Label350.TabIndex = 360
        Me.Label350.Text = "サービス提供時間の指定の際、区切り時間の扱いを切替えます。"
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(191, 27)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(167, 12)
        Me.Label349.TabIndex = 359
        Me.Label349.Text = "例）　９：００ ～ １０：００ → ５９分"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(97, 23)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton13.TabIndex = 2
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Tag = "時間区切り_11_未満_以上,varchar,16,2.以上"
        Me.RadioButton13.Text = "以上"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(26, 23)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton10.TabIndex = 1
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Tag = "時間区切り_11_未満_以上,varchar,16,1.未満"
        Me.RadioButton10.Text = "未満"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox18.Controls.Add(Me.GroupBox56)
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox18.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox18.TabIndex = 12
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "サービス詳細の初期値"
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.RadioButton2)
        Me.GroupBox56.Controls.Add(Me.RadioButton1)
        Me.GroupBox56.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(242, 43)
        Me.GroupBox56.TabIndex = 236
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "サービス区分"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(155, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "訪問_11_介護内容区分,varchar,16,2.通院乗降"
        Me.RadioButton2.Text = "通院乗降"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(9, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "訪問_11_介護内容区分,varchar,16,1.身体・生活"
        Me.RadioButton1.Text = "身体介護＆生活援助"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label31)
        Me.GroupBox16.Controls.Add(Me.ComboBox10)
        Me.GroupBox16.Controls.Add(Me.Label13)
        Me.GroupBox16.Controls.Add(Me.Label11)
        Me.GroupBox16.Controls.Add(Me.cmb分類)
        Me.GroupBox16.Controls.Add(Me.Label18)
        Me.GroupBox16.Controls.Add(Me.ComboBox5)
        Me.GroupBox16.Controls.Add(Me.ComboBox3)
        Me.GroupBox16.Controls.Add(Me.cmb介護保険サービス名称1)
        Me.GroupBox16.Controls.Add(Me.ComboBox9)
        Me.GroupBox16.Controls.Add(Me.Label14)
        Me.GroupBox16.Controls.Add(Me.Label12)
        Me.GroupBox16.Controls.Add(Me.Label2)
        Me.GroupBox16.Controls.Add(Me.Label17)
        Me.GroupBox16.Controls.Add(Me.ComboBox6)
        Me.GroupBox16.Controls.Add(Me.ComboBox4)
        Me.GroupBox16.Controls.Add(Me.ComboBox2)
        Me.GroupBox16.Controls.Add(Me.ComboBox8)
        Me.GroupBox16.Controls.Add(Me.Label15)
        Me.GroupBox16.Controls.Add(Me.Label9)
        Me.GroupBox16.Controls.Add(Me.Label10)
        Me.GroupBox16.Controls.Add(Me.Label16)
        Me.GroupBox16.Controls.Add(Me.ComboBox7)
        Me.GroupBox16.Controls.Add(Me.ComboBox1)
        Me.GroupBox16.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox16.TabIndex = 235
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(14, 30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 593
        Me.Label31.Text = "分類"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox10.TabIndex = 604
        Me.ComboBox10.Tag = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(684, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 615
        Me.Label13.Text = "名称"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(282, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 603
        Me.Label11.Text = "名称"
        '
        'cmb分類
        '
        Me.cmb分類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb分類.FormattingEnabled = True
        Me.cmb分類.Location = New System.Drawing.Point(43, 25)
        Me.cmb分類.Name = "cmb分類"
        Me.cmb分類.Size = New System.Drawing.Size(102, 20)
        Me.cmb分類.TabIndex = 592
        Me.cmb分類.Tag = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(416, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 605
        Me.Label18.Text = "分類"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox5.TabIndex = 614
        Me.ComboBox5.Tag = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox3.TabIndex = 602
        Me.ComboBox3.Tag = ""
        '
        'cmb介護保険サービス名称1
        '
        Me.cmb介護保険サービス名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb介護保険サービス名称1.FormattingEnabled = True
        Me.cmb介護保険サービス名称1.Location = New System.Drawing.Point(43, 51)
        Me.cmb介護保険サービス名称1.Name = "cmb介護保険サービス名称1"
        Me.cmb介護保険サービス名称1.Size = New System.Drawing.Size(102, 20)
        Me.cmb介護保険サービス名称1.TabIndex = 594
        Me.cmb介護保険サービス名称1.Tag = ""
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox9.TabIndex = 606
        Me.ComboBox9.Tag = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(684, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 613
        Me.Label14.Text = "分類"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(282, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 601
        Me.Label12.Text = "分類"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(14, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 595
        Me.Label2.Text = "名称"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(416, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 607
        Me.Label17.Text = "名称"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox6.TabIndex = 612
        Me.ComboBox6.Tag = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox4.TabIndex = 600
        Me.ComboBox4.Tag = ""
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox2.TabIndex = 596
        Me.ComboBox2.Tag = ""
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox8.TabIndex = 608
        Me.ComboBox8.Tag = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(550, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 611
        Me.Label15.Text = "名称"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(148, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 599
        Me.Label9.Text = "名称"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(148, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 597
        Me.Label10.Text = "分類"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(550, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 609
        Me.Label16.Text = "分類"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox7.TabIndex = 610
        Me.ComboBox7.Tag = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox1.TabIndex = 598
        Me.ComboBox1.Tag = ""
        '
        '予防給付
        '
        Me.予防給付.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.予防給付.Controls.Add(Me.GroupBox91)
        Me.予防給付.Controls.Add(Me.GroupBox3)
        Me.予防給付.Controls.Add(Me.GroupBox5)
        Me.予防給付.Location = New System.Drawing.Point(4, 22)
        Me.予防給付.Name = "予防給付"
        Me.予防給付.Padding = New System.Windows.Forms.Padding(3)
        Me.予防給付.Size = New System.Drawing.Size(906, 379)
        Me.予防給付.TabIndex = 1
        Me.予防給付.Text = "予防給付"
        '
        'GroupBox91
        '
        Me.GroupBox91.Controls.Add(Me.Label575)
        Me.GroupBox91.Controls.Add(Me.ComboBox373)
        Me.GroupBox91.Controls.Add(Me.Label576)
        Me.GroupBox91.Controls.Add(Me.Label577)
        Me.GroupBox91.Controls.Add(Me.Label578)
        Me.GroupBox91.Controls.Add(Me.ComboBox374)
        Me.GroupBox91.Controls.Add(Me.ComboBox375)
        Me.GroupBox91.Controls.Add(Me.ComboBox376)
        Me.GroupBox91.Controls.Add(Me.ComboBox377)
        Me.GroupBox91.Controls.Add(Me.ComboBox378)
        Me.GroupBox91.Controls.Add(Me.Label579)
        Me.GroupBox91.Controls.Add(Me.Label580)
        Me.GroupBox91.Controls.Add(Me.Label581)
        Me.GroupBox91.Controls.Add(Me.Label582)
        Me.GroupBox91.Controls.Add(Me.ComboBox379)
        Me.GroupBox91.Controls.Add(Me.ComboBox380)
        Me.GroupBox91.Controls.Add(Me.ComboBox381)
        Me.GroupBox91.Controls.Add(Me.ComboBox382)
        Me.GroupBox91.Controls.Add(Me.Label583)
        Me.GroupBox91.Controls.Add(Me.Label584)
        Me.GroupBox91.Controls.Add(Me.Label585)
        Me.GroupBox91.Controls.Add(Me.Label586)
        Me.GroupBox91.Controls.Add(Me.ComboBox383)
        Me.GroupBox91.Controls.Add(Me.ComboBox384)
        Me.GroupBox91.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox91.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox91.Name = "GroupBox91"
        Me.GroupBox91.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox91.TabIndex = 618
        Me.GroupBox91.TabStop = False
        Me.GroupBox91.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label575
        '
        Me.Label575.AutoSize = True
        Me.Label575.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label575.Location = New System.Drawing.Point(14, 30)
        Me.Label575.Name = "Label575"
        Me.Label575.Size = New System.Drawing.Size(29, 12)
        Me.Label575.TabIndex = 593
        Me.Label575.Text = "分類"
        '
        'ComboBox373
        '
        Me.ComboBox373.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox373.FormattingEnabled = True
        Me.ComboBox373.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox373.Name = "ComboBox373"
        Me.ComboBox373.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox373.TabIndex = 604
        Me.ComboBox373.Tag = ""
        '
        'Label576
        '
        Me.Label576.AutoSize = True
        Me.Label576.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label576.Location = New System.Drawing.Point(282, 58)
        Me.Label576.Name = "Label576"
        Me.Label576.Size = New System.Drawing.Size(29, 12)
        Me.Label576.TabIndex = 603
        Me.Label576.Text = "名称"
        '
        'Label577
        '
        Me.Label577.AutoSize = True
        Me.Label577.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label577.Location = New System.Drawing.Point(684, 56)
        Me.Label577.Name = "Label577"
        Me.Label577.Size = New System.Drawing.Size(29, 12)
        Me.Label577.TabIndex = 615
        Me.Label577.Text = "名称"
        '
        'Label578
        '
        Me.Label578.AutoSize = True
        Me.Label578.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label578.Location = New System.Drawing.Point(416, 30)
        Me.Label578.Name = "Label578"
        Me.Label578.Size = New System.Drawing.Size(29, 12)
        Me.Label578.TabIndex = 605
        Me.Label578.Text = "分類"
        '
        'ComboBox374
        '
        Me.ComboBox374.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox374.FormattingEnabled = True
        Me.ComboBox374.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox374.Name = "ComboBox374"
        Me.ComboBox374.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox374.TabIndex = 592
        Me.ComboBox374.Tag = ""
        '
        'ComboBox375
        '
        Me.ComboBox375.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox375.FormattingEnabled = True
        Me.ComboBox375.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox375.Name = "ComboBox375"
        Me.ComboBox375.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox375.TabIndex = 602
        Me.ComboBox375.Tag = ""
        '
        'ComboBox376
        '
        Me.ComboBox376.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox376.FormattingEnabled = True
        Me.ComboBox376.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox376.Name = "ComboBox376"
        Me.ComboBox376.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox376.TabIndex = 614
        Me.ComboBox376.Tag = ""
        '
        'ComboBox377
        '
        Me.ComboBox377.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox377.FormattingEnabled = True
        Me.ComboBox377.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox377.Name = "ComboBox377"
        Me.ComboBox377.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox377.TabIndex = 606
        Me.ComboBox377.Tag = ""
        '
        'ComboBox378
        '
        Me.ComboBox378.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox378.FormattingEnabled = True
        Me.ComboBox378.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox378.Name = "ComboBox378"
        Me.ComboBox378.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox378.TabIndex = 594
        Me.ComboBox378.Tag = ""
        '
        'Label579
        '
        Me.Label579.AutoSize = True
        Me.Label579.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label579.Location = New System.Drawing.Point(282, 30)
        Me.Label579.Name = "Label579"
        Me.Label579.Size = New System.Drawing.Size(29, 12)
        Me.Label579.TabIndex = 601
        Me.Label579.Text = "分類"
        '
        'Label580
        '
        Me.Label580.AutoSize = True
        Me.Label580.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label580.Location = New System.Drawing.Point(684, 28)
        Me.Label580.Name = "Label580"
        Me.Label580.Size = New System.Drawing.Size(29, 12)
        Me.Label580.TabIndex = 613
        Me.Label580.Text = "分類"
        '
        'Label581
        '
        Me.Label581.AutoSize = True
        Me.Label581.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label581.Location = New System.Drawing.Point(416, 56)
    End Sub

End Class
