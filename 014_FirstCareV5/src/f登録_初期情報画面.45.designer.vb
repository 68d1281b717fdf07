Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        '
        '通所介護
        '
        Me.通所介護.Location = New System.Drawing.Point(4, 22)
        Me.通所介護.Name = "通所介護"
        Me.通所介護.Size = New System.Drawing.Size(928, 456)
        Me.通所介護.TabIndex = 6
        Me.通所介護.Text = "通所介護"
        '
        'TabControl6
        '
        Me.TabControl6.Controls.Add(Me.TabPage7)
        Me.TabControl6.Controls.Add(Me.TabPage8)
        Me.TabControl6.Controls.Add(Me.TabPage23)
        Me.TabControl6.Controls.Add(Me.TabPage27)
        Me.TabControl6.Controls.Add(Me.TabPage29)
        Me.TabControl6.Controls.Add(Me.TabPage30)
        Me.TabControl6.Controls.Add(Me.TabPage21)
        Me.TabControl6.Location = New System.Drawing.Point(8, 10)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(914, 405)
        Me.TabControl6.TabIndex = 594
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.GroupBox89)
        Me.TabPage7.Controls.Add(Me.GroupBox63)
        Me.TabPage7.Controls.Add(Me.GroupBox44)
        Me.TabPage7.Controls.Add(Me.GroupBox26)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(906, 379)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "介護給付"
        '
        'GroupBox89
        '
        Me.GroupBox89.Controls.Add(Me.Label551)
        Me.GroupBox89.Controls.Add(Me.ComboBox349)
        Me.GroupBox89.Controls.Add(Me.Label552)
        Me.GroupBox89.Controls.Add(Me.Label553)
        Me.GroupBox89.Controls.Add(Me.ComboBox350)
        Me.GroupBox89.Controls.Add(Me.Label554)
        Me.GroupBox89.Controls.Add(Me.ComboBox351)
        Me.GroupBox89.Controls.Add(Me.ComboBox352)
        Me.GroupBox89.Controls.Add(Me.ComboBox353)
        Me.GroupBox89.Controls.Add(Me.ComboBox354)
        Me.GroupBox89.Controls.Add(Me.Label555)
        Me.GroupBox89.Controls.Add(Me.Label556)
        Me.GroupBox89.Controls.Add(Me.Label557)
        Me.GroupBox89.Controls.Add(Me.Label558)
        Me.GroupBox89.Controls.Add(Me.ComboBox355)
        Me.GroupBox89.Controls.Add(Me.ComboBox356)
        Me.GroupBox89.Controls.Add(Me.ComboBox357)
        Me.GroupBox89.Controls.Add(Me.ComboBox358)
        Me.GroupBox89.Controls.Add(Me.Label559)
        Me.GroupBox89.Controls.Add(Me.Label560)
        Me.GroupBox89.Controls.Add(Me.Label561)
        Me.GroupBox89.Controls.Add(Me.Label562)
        Me.GroupBox89.Controls.Add(Me.ComboBox359)
        Me.GroupBox89.Controls.Add(Me.ComboBox360)
        Me.GroupBox89.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox89.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox89.Name = "GroupBox89"
        Me.GroupBox89.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox89.TabIndex = 369
        Me.GroupBox89.TabStop = False
        Me.GroupBox89.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label551
        '
        Me.Label551.AutoSize = True
        Me.Label551.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label551.Location = New System.Drawing.Point(14, 30)
        Me.Label551.Name = "Label551"
        Me.Label551.Size = New System.Drawing.Size(29, 12)
        Me.Label551.TabIndex = 593
        Me.Label551.Text = "分類"
        '
        'ComboBox349
        '
        Me.ComboBox349.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox349.FormattingEnabled = True
        Me.ComboBox349.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox349.Name = "ComboBox349"
        Me.ComboBox349.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox349.TabIndex = 604
        Me.ComboBox349.Tag = ""
        '
        'Label552
        '
        Me.Label552.AutoSize = True
        Me.Label552.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label552.Location = New System.Drawing.Point(684, 56)
        Me.Label552.Name = "Label552"
        Me.Label552.Size = New System.Drawing.Size(29, 12)
        Me.Label552.TabIndex = 615
        Me.Label552.Text = "名称"
        '
        'Label553
        '
        Me.Label553.AutoSize = True
        Me.Label553.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label553.Location = New System.Drawing.Point(282, 58)
        Me.Label553.Name = "Label553"
        Me.Label553.Size = New System.Drawing.Size(29, 12)
        Me.Label553.TabIndex = 603
        Me.Label553.Text = "名称"
        '
        'ComboBox350
        '
        Me.ComboBox350.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox350.FormattingEnabled = True
        Me.ComboBox350.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox350.Name = "ComboBox350"
        Me.ComboBox350.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox350.TabIndex = 592
        Me.ComboBox350.Tag = ""
        '
        'Label554
        '
        Me.Label554.AutoSize = True
        Me.Label554.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label554.Location = New System.Drawing.Point(416, 30)
        Me.Label554.Name = "Label554"
        Me.Label554.Size = New System.Drawing.Size(29, 12)
        Me.Label554.TabIndex = 605
        Me.Label554.Text = "分類"
        '
        'ComboBox351
        '
        Me.ComboBox351.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox351.FormattingEnabled = True
        Me.ComboBox351.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox351.Name = "ComboBox351"
        Me.ComboBox351.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox351.TabIndex = 614
        Me.ComboBox351.Tag = ""
        '
        'ComboBox352
        '
        Me.ComboBox352.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox352.FormattingEnabled = True
        Me.ComboBox352.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox352.Name = "ComboBox352"
        Me.ComboBox352.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox352.TabIndex = 602
        Me.ComboBox352.Tag = ""
        '
        'ComboBox353
        '
        Me.ComboBox353.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox353.FormattingEnabled = True
        Me.ComboBox353.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox353.Name = "ComboBox353"
        Me.ComboBox353.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox353.TabIndex = 594
        Me.ComboBox353.Tag = ""
        '
        'ComboBox354
        '
        Me.ComboBox354.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox354.FormattingEnabled = True
        Me.ComboBox354.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox354.Name = "ComboBox354"
        Me.ComboBox354.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox354.TabIndex = 606
        Me.ComboBox354.Tag = ""
        '
        'Label555
        '
        Me.Label555.AutoSize = True
        Me.Label555.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label555.Location = New System.Drawing.Point(684, 28)
        Me.Label555.Name = "Label555"
        Me.Label555.Size = New System.Drawing.Size(29, 12)
        Me.Label555.TabIndex = 613
        Me.Label555.Text = "分類"
        '
        'Label556
        '
        Me.Label556.AutoSize = True
        Me.Label556.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label556.Location = New System.Drawing.Point(282, 30)
        Me.Label556.Name = "Label556"
        Me.Label556.Size = New System.Drawing.Size(29, 12)
        Me.Label556.TabIndex = 601
        Me.Label556.Text = "分類"
        '
        'Label557
        '
        Me.Label557.AutoSize = True
        Me.Label557.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label557.Location = New System.Drawing.Point(14, 56)
        Me.Label557.Name = "Label557"
        Me.Label557.Size = New System.Drawing.Size(29, 12)
        Me.Label557.TabIndex = 595
        Me.Label557.Text = "名称"
        '
        'Label558
        '
        Me.Label558.AutoSize = True
        Me.Label558.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label558.Location = New System.Drawing.Point(416, 56)
        Me.Label558.Name = "Label558"
        Me.Label558.Size = New System.Drawing.Size(29, 12)
        Me.Label558.TabIndex = 607
        Me.Label558.Text = "名称"
        '
        'ComboBox355
        '
        Me.ComboBox355.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox355.FormattingEnabled = True
        Me.ComboBox355.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox355.Name = "ComboBox355"
        Me.ComboBox355.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox355.TabIndex = 612
        Me.ComboBox355.Tag = ""
        '
        'ComboBox356
        '
        Me.ComboBox356.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox356.FormattingEnabled = True
        Me.ComboBox356.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox356.Name = "ComboBox356"
        Me.ComboBox356.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox356.TabIndex = 600
        Me.ComboBox356.Tag = ""
        '
        'ComboBox357
        '
        Me.ComboBox357.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox357.FormattingEnabled = True
        Me.ComboBox357.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox357.Name = "ComboBox357"
        Me.ComboBox357.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox357.TabIndex = 596
        Me.ComboBox357.Tag = ""
        '
        'ComboBox358
        '
        Me.ComboBox358.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox358.FormattingEnabled = True
        Me.ComboBox358.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox358.Name = "ComboBox358"
        Me.ComboBox358.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox358.TabIndex = 608
        Me.ComboBox358.Tag = ""
        '
        'Label559
        '
        Me.Label559.AutoSize = True
        Me.Label559.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label559.Location = New System.Drawing.Point(550, 56)
        Me.Label559.Name = "Label559"
        Me.Label559.Size = New System.Drawing.Size(29, 12)
        Me.Label559.TabIndex = 611
        Me.Label559.Text = "名称"
        '
        'Label560
        '
        Me.Label560.AutoSize = True
        Me.Label560.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label560.Location = New System.Drawing.Point(148, 58)
        Me.Label560.Name = "Label560"
        Me.Label560.Size = New System.Drawing.Size(29, 12)
        Me.Label560.TabIndex = 599
        Me.Label560.Text = "名称"
        '
        'Label561
        '
        Me.Label561.AutoSize = True
        Me.Label561.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label561.Location = New System.Drawing.Point(148, 30)
        Me.Label561.Name = "Label561"
        Me.Label561.Size = New System.Drawing.Size(29, 12)
        Me.Label561.TabIndex = 597
        Me.Label561.Text = "分類"
        '
        'Label562
        '
        Me.Label562.AutoSize = True
        Me.Label562.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label562.Location = New System.Drawing.Point(550, 28)
        Me.Label562.Name = "Label562"
        Me.Label562.Size = New System.Drawing.Size(29, 12)
        Me.Label562.TabIndex = 609
        Me.Label562.Text = "分類"
        '
        'ComboBox359
        '
        Me.ComboBox359.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox359.FormattingEnabled = True
        Me.ComboBox359.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox359.Name = "ComboBox359"
        Me.ComboBox359.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox359.TabIndex = 610
        Me.ComboBox359.Tag = ""
        '
        'ComboBox360
        '
        Me.ComboBox360.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox360.FormattingEnabled = True
        Me.ComboBox360.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox360.Name = "ComboBox360"
        Me.ComboBox360.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox360.TabIndex = 598
        Me.ComboBox360.Tag = ""
        '
        'GroupBox63
        '
        Me.GroupBox63.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox63.Controls.Add(Me.Label353)
        Me.GroupBox63.Controls.Add(Me.Label354)
        Me.GroupBox63.Controls.Add(Me.RadioButton16)
        Me.GroupBox63.Controls.Add(Me.RadioButton17)
        Me.GroupBox63.Location = New System.Drawing.Point(15, 270)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(434, 71)
        Me.GroupBox63.TabIndex = 368
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "提供時間区切りの扱い"
        '
        'Label353
        '
        Me.Label353.AutoSize = True
        Me.Label353.Location = New System.Drawing.Point(48, 49)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(311, 12)
        Me.Label353.TabIndex = 360
        Me.Label353.Text = "サービス提供時間の指定の際、区切り時間の扱いを切替えます。"
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.Location = New System.Drawing.Point(191, 27)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(167, 12)
        Me.Label354.TabIndex = 359
        Me.Label354.Text = "例）　９：００ ～ １０：００ → ５９分"
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(97, 23)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton16.TabIndex = 2
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Tag = "時間区切り_15_未満_以上,varchar,16,2.以上"
        Me.RadioButton16.Text = "以上"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(26, 23)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton17.TabIndex = 1
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Tag = "時間区切り_15_未満_以上,varchar,16,1.未満"
        Me.RadioButton17.Text = "未満"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox44.Controls.Add(Me.Panel3)
        Me.GroupBox44.Controls.Add(Me.chk栄養マネジメント加算)
        Me.GroupBox44.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.GroupBox44.Controls.Add(Me.chk口腔機能向上加算)
        Me.GroupBox44.Controls.Add(Me.Label257)
        Me.GroupBox44.Controls.Add(Me.CheckBox10)
        Me.GroupBox44.Controls.Add(Me.Label258)
        Me.GroupBox44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox44.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox44.TabIndex = 237
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "サービス詳細の初期値"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RadioButton9)
        Me.Panel3.Controls.Add(Me.Label256)
        Me.Panel3.Controls.Add(Me.radio個別機能訓練加算_Ⅱ)
        Me.Panel3.Controls.Add(Me.radio個別機能訓練加算_Ⅰ)
        Me.Panel3.Controls.Add(Me.radio個別機能訓練加算_なし)
        Me.Panel3.Location = New System.Drawing.Point(24, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(360, 20)
        Me.Panel3.TabIndex = 631
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(277, 3)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton9.TabIndex = 391
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "通所_15_機能訓練,varchar,10,5.ⅠとⅡ"
        Me.RadioButton9.Text = "加算ⅠとⅡ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(2, 5)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(101, 12)
        Me.Label256.TabIndex = 390
        Me.Label256.Text = "個別機能訓練加算"
        '
        'radio個別機能訓練加算_Ⅱ
        '
        Me.radio個別機能訓練加算_Ⅱ.AutoSize = True
        Me.radio個別機能訓練加算_Ⅱ.Location = New System.Drawing.Point(212, 3)
        Me.radio個別機能訓練加算_Ⅱ.Name = "radio個別機能訓練加算_Ⅱ"
        Me.radio個別機能訓練加算_Ⅱ.Size = New System.Drawing.Size(59, 16)
        Me.radio個別機能訓練加算_Ⅱ.TabIndex = 2
        Me.radio個別機能訓練加算_Ⅱ.TabStop = True
        Me.radio個別機能訓練加算_Ⅱ.Tag = "通所_15_機能訓練,varchar,10,4.Ⅱ"
        Me.radio個別機能訓練加算_Ⅱ.Text = "加算Ⅱ"
        Me.radio個別機能訓練加算_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio個別機能訓練加算_Ⅰ
        '
        Me.radio個別機能訓練加算_Ⅰ.AutoSize = True
        Me.radio個別機能訓練加算_Ⅰ.Location = New System.Drawing.Point(149, 3)
        Me.radio個別機能訓練加算_Ⅰ.Name = "radio個別機能訓練加算_Ⅰ"
        Me.radio個別機能訓練加算_Ⅰ.Size = New System.Drawing.Size(59, 16)
        Me.radio個別機能訓練加算_Ⅰ.TabIndex = 1
        Me.radio個別機能訓練加算_Ⅰ.TabStop = True
        Me.radio個別機能訓練加算_Ⅰ.Tag = "通所_15_機能訓練,varchar,10,3.Ⅰ"
        Me.radio個別機能訓練加算_Ⅰ.Text = "加算Ⅰ"
        Me.radio個別機能訓練加算_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio個別機能訓練加算_なし
        '
        Me.radio個別機能訓練加算_なし.AutoSize = True
        Me.radio個別機能訓練加算_なし.Location = New System.Drawing.Point(106, 3)
        Me.radio個別機能訓練加算_なし.Name = "radio個別機能訓練加算_なし"
        Me.radio個別機能訓練加算_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio個別機能訓練加算_なし.TabIndex = 0
        Me.radio個別機能訓練加算_なし.TabStop = True
        Me.radio個別機能訓練加算_なし.Tag = "通所_15_機能訓練,varchar,10,1.なし"
        Me.radio個別機能訓練加算_なし.Text = "なし"
        Me.radio個別機能訓練加算_なし.UseVisualStyleBackColor = True
        '
        'chk栄養マネジメント加算
        '
        Me.chk栄養マネジメント加算.AutoSize = True
        Me.chk栄養マネジメント加算.BackColor = System.Drawing.Color.Transparent
        Me.chk栄養マネジメント加算.Location = New System.Drawing.Point(474, 24)
        Me.chk栄養マネジメント加算.Name = "chk栄養マネジメント加算"
        Me.chk栄養マネジメント加算.Size = New System.Drawing.Size(96, 16)
        Me.chk栄養マネジメント加算.TabIndex = 627
        Me.chk栄養マネジメント加算.Tag = "通所_15_栄養改善,varchar,10,2.あり"
        Me.chk栄養マネジメント加算.Text = "栄養改善加算"
        Me.chk栄養マネジメント加算.UseVisualStyleBackColor = False
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.AutoSize = True
        Me.chk若年性認知症ケア加算.BackColor = System.Drawing.Color.Transparent
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(273, 24)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(180, 16)
        Me.chk若年性認知症ケア加算.TabIndex = 626
        Me.chk若年性認知症ケア加算.Tag = "通所_15_若年性認知症利用者受入加算,varchar,10,2.あり"
        Me.chk若年性認知症ケア加算.Text = "若年性認知症利用者受入加算"
        Me.chk若年性認知症ケア加算.UseVisualStyleBackColor = False
        '
        'chk口腔機能向上加算
        '
        Me.chk口腔機能向上加算.AutoSize = True
        Me.chk口腔機能向上加算.BackColor = System.Drawing.Color.Transparent
        Me.chk口腔機能向上加算.Location = New System.Drawing.Point(474, 44)
        Me.chk口腔機能向上加算.Name = "chk口腔機能向上加算"
        Me.chk口腔機能向上加算.Size = New System.Drawing.Size(120, 16)
        Me.chk口腔機能向上加算.TabIndex = 628
        Me.chk口腔機能向上加算.Tag = "通所_15_口腔機能向上,varchar,10,2.あり"
        Me.chk口腔機能向上加算.Text = "口腔機能向上加算"
        Me.chk口腔機能向上加算.UseVisualStyleBackColor = False
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.BackColor = System.Drawing.Color.Transparent
        Me.Label257.ForeColor = System.Drawing.Color.Green
        Me.Label257.Location = New System.Drawing.Point(595, 45)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(71, 12)
        Me.Label257.TabIndex = 630
        Me.Label257.Text = "（月2回限度）"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(24, 24)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox10.TabIndex = 0
        Me.CheckBox10.Tag = "通所_入浴,varchar,16,2.あり"
        Me.CheckBox10.Text = "入浴介助加算"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.BackColor = System.Drawing.Color.Transparent
        Me.Label258.ForeColor = System.Drawing.Color.Green
        Me.Label258.Location = New System.Drawing.Point(595, 25)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(71, 12)
        Me.Label258.TabIndex = 629
        Me.Label258.Text = "（月2回限度）"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label108)
        Me.GroupBox26.Controls.Add(Me.ComboBox95)
        Me.GroupBox26.Controls.Add(Me.Label109)
        Me.GroupBox26.Controls.Add(Me.Label110)
        Me.GroupBox26.Controls.Add(Me.ComboBox96)
        Me.GroupBox26.Controls.Add(Me.Label111)
        Me.GroupBox26.Controls.Add(Me.ComboBox97)
        Me.GroupBox26.Controls.Add(Me.ComboBox98)
        Me.GroupBox26.Controls.Add(Me.ComboBox99)
        Me.GroupBox26.Controls.Add(Me.ComboBox100)
        Me.GroupBox26.Controls.Add(Me.Label112)
        Me.GroupBox26.Controls.Add(Me.Label113)
        Me.GroupBox26.Controls.Add(Me.Label114)
        Me.GroupBox26.Controls.Add(Me.Label115)
        Me.GroupBox26.Controls.Add(Me.ComboBox101)
        Me.GroupBox26.Controls.Add(Me.ComboBox102)
        Me.GroupBox26.Controls.Add(Me.ComboBox103)
        Me.GroupBox26.Controls.Add(Me.ComboBox104)
        Me.GroupBox26.Controls.Add(Me.Label116)
        Me.GroupBox26.Controls.Add(Me.Label117)
        Me.GroupBox26.Controls.Add(Me.Label118)
        Me.GroupBox26.Controls.Add(Me.Label119)
        Me.GroupBox26.Controls.Add(Me.ComboBox105)
        Me.GroupBox26.Controls.Add(Me.ComboBox106)
        Me.GroupBox26.Location = New System.Drawing.Point(15, 94)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox26.TabIndex = 235
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "付帯サービス（全額利用者負担サービス） 令和元年10月分から"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label108.Location = New System.Drawing.Point(14, 30)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(29, 12)
        Me.Label108.TabIndex = 593
        Me.Label108.Text = "分類"
        '
        'ComboBox95
        '
        Me.ComboBox95.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox95.FormattingEnabled = True
        Me.ComboBox95.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox95.Name = "ComboBox95"
        Me.ComboBox95.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox95.TabIndex = 604
        Me.ComboBox95.Tag = ""
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label109.Location = New System.Drawing.Point(684, 56)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(29, 12)
        Me.Label109.TabIndex = 615
        Me.Label109.Text = "名称"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label110.Location = New System.Drawing.Point(282, 58)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(29, 12)
        Me.Label110.TabIndex = 603
        Me.Label110.Text = "名称"
        '
        'ComboBox96
        '
        Me.ComboBox96.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox96.FormattingEnabled = True
        Me.ComboBox96.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox96.Name = "ComboBox96"
        Me.ComboBox96.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox96.TabIndex = 592
        Me.ComboBox96.Tag = ""
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label111.Location = New System.Drawing.Point(416, 30)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(29, 12)
        Me.Label111.TabIndex = 605
        Me.Label111.Text = "分類"
        '
        'ComboBox97
        '
        Me.ComboBox97.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox97.FormattingEnabled = True
        Me.ComboBox97.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox97.Name = "ComboBox97"
        Me.ComboBox97.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox97.TabIndex = 614
        Me.ComboBox97.Tag = ""
        '
        'ComboBox98
        '
        Me.ComboBox98.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox98.FormattingEnabled = True
        Me.ComboBox98.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox98.Name = "ComboBox98"
        Me.ComboBox98.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox98.TabIndex = 602
        Me.ComboBox98.Tag = ""
        '
        'ComboBox99
        '
        Me.ComboBox99.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox99.FormattingEnabled = True
        Me.ComboBox99.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox99.Name = "ComboBox99"
        Me.ComboBox99.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox99.TabIndex = 594
        Me.ComboBox99.Tag = ""
        '
        'ComboBox100
        '
        Me.ComboBox100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox100.FormattingEnabled = True
        Me.ComboBox100.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox100.Name = "ComboBox100"
        Me.ComboBox100.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox100.TabIndex = 606
        Me.ComboBox100.Tag = ""
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label112.Location = New System.Drawing.Point(684, 28)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(29, 12)
        Me.Label112.TabIndex = 613
        Me.Label112.Text = "分類"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label113.Location = New System.Drawing.Point(282, 30)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 12)
        Me.Label113.TabIndex = 601
        Me.Label113.Text = "分類"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label114.Location = New System.Drawing.Point(14, 56)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(29, 12)
        Me.Label114.TabIndex = 595
        Me.Label114.Text = "名称"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label115.Location = New System.Drawing.Point(416, 56)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(29, 12)
        Me.Label115.TabIndex = 607
        Me.Label115.Text = "名称"
        '
        'ComboBox101
        '
        Me.ComboBox101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox101.FormattingEnabled = True
        Me.ComboBox101.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox101.Name = "ComboBox101"
        Me.ComboBox101.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox101.TabIndex = 612
        Me.ComboBox101.Tag = ""
        '
        'ComboBox102
        '
        Me.ComboBox102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox102.FormattingEnabled = True
        Me.ComboBox102.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox102.Name = "ComboBox102"
        Me.ComboBox102.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox102.TabIndex = 600
        Me.ComboBox102.Tag = ""
        '
        'ComboBox103
        '
        Me.ComboBox103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox103.FormattingEnabled = True
        Me.ComboBox103.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox103.Name = "ComboBox103"
        Me.ComboBox103.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox103.TabIndex = 596
        Me.ComboBox103.Tag = ""
        '
        'ComboBox104
        '
        Me.ComboBox104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox104.FormattingEnabled = True
        Me.ComboBox104.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox104.Name = "ComboBox104"
        Me.ComboBox104.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox104.TabIndex = 608
        Me.ComboBox104.Tag = ""
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label116.Location = New System.Drawing.Point(550, 56)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(29, 12)
        Me.Label116.TabIndex = 611
        Me.Label116.Text = "名称"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label117.Location = New System.Drawing.Point(148, 58)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(29, 12)
        Me.Label117.TabIndex = 599
        Me.Label117.Text = "名称"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label118.Location = New System.Drawing.Point(148, 30)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(29, 12)
        Me.Label118.TabIndex = 597
        Me.Label118.Text = "分類"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label119.Location = New System.Drawing.Point(550, 28)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(29, 12)
        Me.Label119.TabIndex = 609
        Me.Label119.Text = "分類"
        '
        'ComboBox105
        '
        Me.ComboBox105.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox105.FormattingEnabled = True
        Me.ComboBox105.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox105.Name = "ComboBox105"
        Me.ComboBox105.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox105.TabIndex = 610
        Me.ComboBox105.Tag = ""
        '
        'ComboBox106
        '
        Me.ComboBox106.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox106.FormattingEnabled = True
        Me.ComboBox106.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox106.Name = "ComboBox106"
        Me.ComboBox106.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox106.TabIndex = 598
        Me.ComboBox106.Tag = ""
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.GroupBox102)
        Me.TabPage8.Controls.Add(Me.GroupBox45)
        Me.TabPage8.Controls.Add(Me.GroupBox27)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(906, 379)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "予防給付"
        '
        'GroupBox102
        '
        Me.GroupBox102.Controls.Add(Me.Label707)
        Me.GroupBox102.Controls.Add(Me.ComboBox505)
        Me.GroupBox102.Controls.Add(Me.Label708)
        Me.GroupBox102.Controls.Add(Me.Label709)
        Me.GroupBox102.Controls.Add(Me.Label710)
        Me.GroupBox102.Controls.Add(Me.ComboBox506)
        Me.GroupBox102.Controls.Add(Me.ComboBox507)
        Me.GroupBox102.Controls.Add(Me.ComboBox508)
        Me.GroupBox102.Controls.Add(Me.ComboBox509)
        Me.GroupBox102.Controls.Add(Me.ComboBox510)
        Me.GroupBox102.Controls.Add(Me.Label711)
        Me.GroupBox102.Controls.Add(Me.Label712)
        Me.GroupBox102.Controls.Add(Me.Label713)
        Me.GroupBox102.Controls.Add(Me.Label714)
        Me.GroupBox102.Controls.Add(Me.ComboBox511)
        Me.GroupBox102.Controls.Add(Me.ComboBox512)
        Me.GroupBox102.Controls.Add(Me.ComboBox513)
        Me.GroupBox102.Controls.Add(Me.ComboBox514)
        Me.GroupBox102.Controls.Add(Me.Label715)
        Me.GroupBox102.Controls.Add(Me.Label716)
        Me.GroupBox102.Controls.Add(Me.Label717)
        Me.GroupBox102.Controls.Add(Me.Label718)
        Me.GroupBox102.Controls.Add(Me.ComboBox515)
        Me.GroupBox102.Controls.Add(Me.ComboBox516)
        Me.GroupBox102.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox102.Location = New System.Drawing.Point(15, 182)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(860, 82)
        Me.GroupBox102.TabIndex = 618
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "付帯サービス（全額利用者負担サービス） 令和元年9月分まで"
        '
        'Label707
        '
        Me.Label707.AutoSize = True
        Me.Label707.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label707.Location = New System.Drawing.Point(14, 30)
        Me.Label707.Name = "Label707"
        Me.Label707.Size = New System.Drawing.Size(29, 12)
        Me.Label707.TabIndex = 593
        Me.Label707.Text = "分類"
        '
        'ComboBox505
        '
        Me.ComboBox505.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox505.FormattingEnabled = True
        Me.ComboBox505.Location = New System.Drawing.Point(445, 25)
        Me.ComboBox505.Name = "ComboBox505"
        Me.ComboBox505.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox505.TabIndex = 604
        Me.ComboBox505.Tag = ""
        '
        'Label708
        '
        Me.Label708.AutoSize = True
        Me.Label708.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label708.Location = New System.Drawing.Point(282, 58)
        Me.Label708.Name = "Label708"
        Me.Label708.Size = New System.Drawing.Size(29, 12)
        Me.Label708.TabIndex = 603
        Me.Label708.Text = "名称"
        '
        'Label709
        '
        Me.Label709.AutoSize = True
        Me.Label709.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label709.Location = New System.Drawing.Point(684, 56)
        Me.Label709.Name = "Label709"
        Me.Label709.Size = New System.Drawing.Size(29, 12)
        Me.Label709.TabIndex = 615
        Me.Label709.Text = "名称"
        '
        'Label710
        '
        Me.Label710.AutoSize = True
        Me.Label710.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label710.Location = New System.Drawing.Point(416, 30)
        Me.Label710.Name = "Label710"
        Me.Label710.Size = New System.Drawing.Size(29, 12)
        Me.Label710.TabIndex = 605
        Me.Label710.Text = "分類"
        '
        'ComboBox506
        '
        Me.ComboBox506.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox506.FormattingEnabled = True
        Me.ComboBox506.Location = New System.Drawing.Point(43, 25)
        Me.ComboBox506.Name = "ComboBox506"
        Me.ComboBox506.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox506.TabIndex = 592
        Me.ComboBox506.Tag = ""
        '
        'ComboBox507
        '
        Me.ComboBox507.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox507.FormattingEnabled = True
        Me.ComboBox507.Location = New System.Drawing.Point(311, 53)
        Me.ComboBox507.Name = "ComboBox507"
        Me.ComboBox507.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox507.TabIndex = 602
        Me.ComboBox507.Tag = ""
        '
        'ComboBox508
        '
        Me.ComboBox508.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox508.FormattingEnabled = True
        Me.ComboBox508.Location = New System.Drawing.Point(713, 51)
        Me.ComboBox508.Name = "ComboBox508"
        Me.ComboBox508.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox508.TabIndex = 614
        Me.ComboBox508.Tag = ""
        '
        'ComboBox509
        '
        Me.ComboBox509.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox509.FormattingEnabled = True
        Me.ComboBox509.Location = New System.Drawing.Point(445, 51)
        Me.ComboBox509.Name = "ComboBox509"
        Me.ComboBox509.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox509.TabIndex = 606
        Me.ComboBox509.Tag = ""
        '
        'ComboBox510
        '
        Me.ComboBox510.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox510.FormattingEnabled = True
        Me.ComboBox510.Location = New System.Drawing.Point(43, 51)
        Me.ComboBox510.Name = "ComboBox510"
        Me.ComboBox510.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox510.TabIndex = 594
        Me.ComboBox510.Tag = ""
        '
        'Label711
        '
        Me.Label711.AutoSize = True
        Me.Label711.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label711.Location = New System.Drawing.Point(282, 30)
        Me.Label711.Name = "Label711"
        Me.Label711.Size = New System.Drawing.Size(29, 12)
        Me.Label711.TabIndex = 601
        Me.Label711.Text = "分類"
        '
        'Label712
        '
        Me.Label712.AutoSize = True
        Me.Label712.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label712.Location = New System.Drawing.Point(684, 28)
        Me.Label712.Name = "Label712"
        Me.Label712.Size = New System.Drawing.Size(29, 12)
        Me.Label712.TabIndex = 613
        Me.Label712.Text = "分類"
        '
        'Label713
        '
        Me.Label713.AutoSize = True
        Me.Label713.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label713.Location = New System.Drawing.Point(416, 56)
        Me.Label713.Name = "Label713"
        Me.Label713.Size = New System.Drawing.Size(29, 12)
        Me.Label713.TabIndex = 607
        Me.Label713.Text = "名称"
        '
        'Label714
        '
        Me.Label714.AutoSize = True
        Me.Label714.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label714.Location = New System.Drawing.Point(14, 56)
        Me.Label714.Name = "Label714"
        Me.Label714.Size = New System.Drawing.Size(29, 12)
        Me.Label714.TabIndex = 595
        Me.Label714.Text = "名称"
        '
        'ComboBox511
        '
        Me.ComboBox511.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox511.FormattingEnabled = True
        Me.ComboBox511.Location = New System.Drawing.Point(311, 25)
        Me.ComboBox511.Name = "ComboBox511"
        Me.ComboBox511.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox511.TabIndex = 600
        Me.ComboBox511.Tag = ""
        '
        'ComboBox512
        '
        Me.ComboBox512.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox512.FormattingEnabled = True
        Me.ComboBox512.Location = New System.Drawing.Point(713, 23)
        Me.ComboBox512.Name = "ComboBox512"
        Me.ComboBox512.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox512.TabIndex = 612
        Me.ComboBox512.Tag = ""
        '
        'ComboBox513
        '
        Me.ComboBox513.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox513.FormattingEnabled = True
        Me.ComboBox513.Location = New System.Drawing.Point(579, 23)
        Me.ComboBox513.Name = "ComboBox513"
        Me.ComboBox513.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox513.TabIndex = 608
        Me.ComboBox513.Tag = ""
        '
        'ComboBox514
        '
        Me.ComboBox514.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox514.FormattingEnabled = True
        Me.ComboBox514.Location = New System.Drawing.Point(177, 25)
        Me.ComboBox514.Name = "ComboBox514"
        Me.ComboBox514.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox514.TabIndex = 596
        Me.ComboBox514.Tag = ""
        '
        'Label715
        '
        Me.Label715.AutoSize = True
        Me.Label715.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label715.Location = New System.Drawing.Point(148, 58)
        Me.Label715.Name = "Label715"
        Me.Label715.Size = New System.Drawing.Size(29, 12)
        Me.Label715.TabIndex = 599
        Me.Label715.Text = "名称"
        '
        'Label716
        '
        Me.Label716.AutoSize = True
        Me.Label716.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label716.Location = New System.Drawing.Point(550, 56)
        Me.Label716.Name = "Label716"
        Me.Label716.Size = New System.Drawing.Size(29, 12)
        Me.Label716.TabIndex = 611
        Me.Label716.Text = "名称"
        '
        'Label717
        '
        Me.Label717.AutoSize = True
        Me.Label717.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label717.Location = New System.Drawing.Point(550, 28)
        Me.Label717.Name = "Label717"
        Me.Label717.Size = New System.Drawing.Size(29, 12)
        Me.Label717.TabIndex = 609
        Me.Label717.Text = "分類"
        '
        'Label718
        '
        Me.Label718.AutoSize = True
        Me.Label718.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label718.Location = New System.Drawing.Point(148, 30)
        Me.Label718.Name = "Label718"
        Me.Label718.Size = New System.Drawing.Size(29, 12)
        Me.Label718.TabIndex = 597
        Me.Label718.Text = "分類"
        '
        'ComboBox515
        '
        Me.ComboBox515.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox515.FormattingEnabled = True
        Me.ComboBox515.Location = New System.Drawing.Point(177, 53)
        Me.ComboBox515.Name = "ComboBox515"
        Me.ComboBox515.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox515.TabIndex = 598
        Me.ComboBox515.Tag = ""
        '
        'ComboBox516
        '
        Me.ComboBox516.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox516.FormattingEnabled = True
        Me.ComboBox516.Location = New System.Drawing.Point(579, 51)
        Me.ComboBox516.Name = "ComboBox516"
        Me.ComboBox516.Size = New System.Drawing.Size(102, 20)
        Me.ComboBox516.TabIndex = 610
        Me.ComboBox516.Tag = ""
        '
        'GroupBox45
        '
        Me.GroupBox45.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox45.Controls.Add(Me.chk65_事業所評価)
        Me.GroupBox45.Controls.Add(Me.chk65_若年性認知症)
        Me.GroupBox45.Controls.Add(Me.chk65_グループ活動)
        Me.GroupBox45.Controls.Add(Me.chk65_口腔機能)
        Me.GroupBox45.Controls.Add(Me.chk65_運動器機能)
        Me.GroupBox45.Controls.Add(Me.chk65_栄養改善)
        Me.GroupBox45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox45.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(860, 71)
        Me.GroupBox45.TabIndex = 617
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "サービス詳細の初期値"
        '
        'chk65_事業所評価
        '
        Me.chk65_事業所評価.AutoSize = True
        Me.chk65_事業所評価.BackColor = System.Drawing.Color.Transparent
        Me.chk65_事業所評価.Location = New System.Drawing.Point(552, 43)
        Me.chk65_事業所評価.Name = "chk65_事業所評価"
        Me.chk65_事業所評価.Size = New System.Drawing.Size(108, 16)
        Me.chk65_事業所評価.TabIndex = 624
        Me.chk65_事業所評価.Tag = "通所_65_事業所評価,varchar,10,2.あり"
        Me.chk65_事業所評価.Text = "事業所評価加算"
        Me.chk65_事業所評価.UseVisualStyleBackColor = False
        '
        'chk65_若年性認知症
        '
        Me.chk65_若年性認知症.AutoSize = True
        Me.chk65_若年性認知症.Location = New System.Drawing.Point(350, 43)
        Me.chk65_若年性認知症.Name = "chk65_若年性認知症"
        Me.chk65_若年性認知症.Size = New System.Drawing.Size(180, 16)
        Me.chk65_若年性認知症.TabIndex = 4
        Me.chk65_若年性認知症.Tag = "通所_65_若年性認知症利用者受入加算,varchar,16,2.あり"
        Me.chk65_若年性認知症.Text = "若年性認知症利用者受入加算"
        Me.chk65_若年性認知症.UseVisualStyleBackColor = True
        '
        'chk65_グループ活動
        '
        Me.chk65_グループ活動.AutoSize = True
        Me.chk65_グループ活動.Location = New System.Drawing.Point(191, 43)
        Me.chk65_グループ活動.Name = "chk65_グループ活動"
        Me.chk65_グループ活動.Size = New System.Drawing.Size(110, 16)
        Me.chk65_グループ活動.TabIndex = 0
        Me.chk65_グループ活動.Tag = "通所_65_グループ活動加算,varchar,16,2.該当"
        Me.chk65_グループ活動.Text = "グループ活動加算"
        Me.chk65_グループ活動.UseVisualStyleBackColor = True
        '
        'chk65_口腔機能
        '
        Me.chk65_口腔機能.AutoSize = True
        Me.chk65_口腔機能.Location = New System.Drawing.Point(191, 24)
        Me.chk65_口腔機能.Name = "chk65_口腔機能"
        Me.chk65_口腔機能.Size = New System.Drawing.Size(120, 16)
        Me.chk65_口腔機能.TabIndex = 3
        Me.chk65_口腔機能.Tag = "通所_65_口腔機能向上,varchar,16,2.該当"
        Me.chk65_口腔機能.Text = "口腔機能向上加算"
        Me.chk65_口腔機能.UseVisualStyleBackColor = True
        '
        'chk65_運動器機能
        '
        Me.chk65_運動器機能.AutoSize = True
        Me.chk65_運動器機能.Location = New System.Drawing.Point(24, 24)
        Me.chk65_運動器機能.Name = "chk65_運動器機能"
        Me.chk65_運動器機能.Size = New System.Drawing.Size(132, 16)
        Me.chk65_運動器機能.TabIndex = 1
        Me.chk65_運動器機能.Tag = "通所_65_運動器機能向上,varchar,16,2.該当"
        Me.chk65_運動器機能.Text = "運動器機能向上加算"
        Me.chk65_運動器機能.UseVisualStyleBackColor = True
        '
        'chk65_栄養改善
        '
        Me.chk65_栄養改善.AutoSize = True
        Me.chk65_栄養改善.Location = New System.Drawing.Point(24, 43)
        Me.chk65_栄養改善.Name = "chk65_栄養改善"
        Me.chk65_栄養改善.Size = New System.Drawing.Size(96, 16)
        Me.chk65_栄養改善.TabIndex = 2
        Me.chk65_栄養改善.Tag = "通所_65_栄養改善,varchar,16,2.該当"
        Me.chk65_栄養改善.Text = "栄養改善加算"
        Me.chk65_栄養改善.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label120)
        Me.GroupBox27.Controls.Add(Me.ComboBox107)
        Me.GroupBox27.Controls.Add(Me.Label121)

    End Sub

End Class
