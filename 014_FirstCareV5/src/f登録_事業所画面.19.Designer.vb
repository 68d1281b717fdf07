Partial Class f登録_事業所画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        '
        'RadioButton540
        '
        Me.RadioButton540.Location = New System.Drawing.Point(215, 3)
        Me.RadioButton540.Name = "RadioButton540"
        Me.RadioButton540.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton540.TabIndex = 6
        Me.RadioButton540.TabStop = True
        Me.RadioButton540.Tag = "詳細_夜間対応型訪問介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton540.Text = "2.加算Ⅲ"
        Me.RadioButton540.UseVisualStyleBackColor = True
        '
        'RadioButton542
        '
        Me.RadioButton542.AutoSize = True
        Me.RadioButton542.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton542.Name = "RadioButton542"
        Me.RadioButton542.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton542.TabIndex = 5
        Me.RadioButton542.TabStop = True
        Me.RadioButton542.Tag = "詳細_夜間対応型訪問介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton542.Text = "1.なし"
        Me.RadioButton542.UseVisualStyleBackColor = True
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(15, 60)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(125, 12)
        Me.Label279.TabIndex = 35
        Me.Label279.Text = "介護職員処遇改善加算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel186
        '
        Me.Panel186.Controls.Add(Me.RadioButton418)
        Me.Panel186.Controls.Add(Me.RadioButton737)
        Me.Panel186.Controls.Add(Me.RadioButton434)
        Me.Panel186.Controls.Add(Me.RadioButton432)
        Me.Panel186.Controls.Add(Me.RadioButton433)
        Me.Panel186.Location = New System.Drawing.Point(179, 35)
        Me.Panel186.Name = "Panel186"
        Me.Panel186.Size = New System.Drawing.Size(446, 20)
        Me.Panel186.TabIndex = 22
        '
        'RadioButton418
        '
        Me.RadioButton418.AutoSize = True
        Me.RadioButton418.Location = New System.Drawing.Point(282, 3)
        Me.RadioButton418.Name = "RadioButton418"
        Me.RadioButton418.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton418.TabIndex = 4
        Me.RadioButton418.TabStop = True
        Me.RadioButton418.Tag = "詳細_夜間対応型訪問介護_サービス提供体制強化加算,varchar,10,5.加算Ⅱイ"
        Me.RadioButton418.Text = "5.加算Ⅱイ"
        Me.RadioButton418.UseVisualStyleBackColor = True
        '
        'RadioButton737
        '
        Me.RadioButton737.AutoSize = True
        Me.RadioButton737.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton737.Name = "RadioButton737"
        Me.RadioButton737.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton737.TabIndex = 3
        Me.RadioButton737.TabStop = True
        Me.RadioButton737.Tag = "詳細_夜間対応型訪問介護_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton737.Text = "4.加算Ⅰイ"
        Me.RadioButton737.UseVisualStyleBackColor = True
        '
        'RadioButton434
        '
        Me.RadioButton434.AutoSize = True
        Me.RadioButton434.Location = New System.Drawing.Point(361, 3)
        Me.RadioButton434.Name = "RadioButton434"
        Me.RadioButton434.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton434.TabIndex = 2
        Me.RadioButton434.TabStop = True
        Me.RadioButton434.Tag = "詳細_夜間対応型訪問介護_サービス提供体制強化加算,varchar,10,3.加算Ⅱロ"
        Me.RadioButton434.Text = "3.加算Ⅱロ"
        Me.RadioButton434.UseVisualStyleBackColor = True
        '
        'RadioButton432
        '
        Me.RadioButton432.AutoSize = True
        Me.RadioButton432.Location = New System.Drawing.Point(188, 3)
        Me.RadioButton432.Name = "RadioButton432"
        Me.RadioButton432.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton432.TabIndex = 1
        Me.RadioButton432.TabStop = True
        Me.RadioButton432.Tag = "詳細_夜間対応型訪問介護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton432.Text = "2.加算Ⅰロ"
        Me.RadioButton432.UseVisualStyleBackColor = True
        '
        'RadioButton433
        '
        Me.RadioButton433.AutoSize = True
        Me.RadioButton433.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton433.Name = "RadioButton433"
        Me.RadioButton433.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton433.TabIndex = 0
        Me.RadioButton433.TabStop = True
        Me.RadioButton433.Tag = "詳細_夜間対応型訪問介護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton433.Text = "1.なし"
        Me.RadioButton433.UseVisualStyleBackColor = True
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(15, 40)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(138, 12)
        Me.Label281.TabIndex = 21
        Me.Label281.Text = "サービス提供体制強化加算"
        '
        'Panel187
        '
        Me.Panel187.Controls.Add(Me.RadioButton436)
        Me.Panel187.Controls.Add(Me.RadioButton437)
        Me.Panel187.Location = New System.Drawing.Point(179, 15)
        Me.Panel187.Name = "Panel187"
        Me.Panel187.Size = New System.Drawing.Size(298, 20)
        Me.Panel187.TabIndex = 18
        '
        'RadioButton436
        '
        Me.RadioButton436.AutoSize = True
        Me.RadioButton436.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton436.Name = "RadioButton436"
        Me.RadioButton436.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton436.TabIndex = 6
        Me.RadioButton436.TabStop = True
        Me.RadioButton436.Tag = "詳細_夜間対応型訪問介護_２４時間通報対応加算,varchar,10,2.対応可"
        Me.RadioButton436.Text = "2.対応可"
        Me.RadioButton436.UseVisualStyleBackColor = True
        '
        'RadioButton437
        '
        Me.RadioButton437.AutoSize = True
        Me.RadioButton437.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton437.Name = "RadioButton437"
        Me.RadioButton437.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton437.TabIndex = 5
        Me.RadioButton437.TabStop = True
        Me.RadioButton437.Tag = "詳細_夜間対応型訪問介護_２４時間通報対応加算,varchar,10,1.対応不可"
        Me.RadioButton437.Text = "1.対応不可"
        Me.RadioButton437.UseVisualStyleBackColor = True
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(15, 20)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(117, 12)
        Me.Label282.TabIndex = 17
        Me.Label282.Text = "２４時間通報対応加算"
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.RadioButton276)
        Me.GroupBox62.Controls.Add(Me.RadioButton277)
        Me.GroupBox62.Location = New System.Drawing.Point(4, 20)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(175, 65)
        Me.GroupBox62.TabIndex = 26
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "施設等の区分"
        '
        'RadioButton276
        '
        Me.RadioButton276.AutoSize = True
        Me.RadioButton276.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton276.Name = "RadioButton276"
        Me.RadioButton276.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton276.TabIndex = 1
        Me.RadioButton276.TabStop = True
        Me.RadioButton276.Tag = "詳細_夜間対応型訪問介護_施設区分,varchar,50,2.Ⅱ型"
        Me.RadioButton276.Text = "2.Ⅱ型"
        Me.RadioButton276.UseVisualStyleBackColor = True
        '
        'RadioButton277
        '
        Me.RadioButton277.AutoSize = True
        Me.RadioButton277.Location = New System.Drawing.Point(16, 20)
        Me.RadioButton277.Name = "RadioButton277"
        Me.RadioButton277.Size = New System.Drawing.Size(55, 16)
        Me.RadioButton277.TabIndex = 0
        Me.RadioButton277.TabStop = True
        Me.RadioButton277.Tag = "詳細_夜間対応型訪問介護_施設区分,varchar,50,1.Ⅰ型"
        Me.RadioButton277.Text = "1.Ⅰ型"
        Me.RadioButton277.UseVisualStyleBackColor = True
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.Label113)
        Me.GroupBox63.Controls.Add(Me.Label120)
        Me.GroupBox63.Controls.Add(Me.TextBox14)
        Me.GroupBox63.Controls.Add(Me.Label121)
        Me.GroupBox63.Controls.Add(Me.ComboBox9)
        Me.GroupBox63.Controls.Add(Me.Label122)
        Me.GroupBox63.Location = New System.Drawing.Point(4, 155)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(264, 82)
        Me.GroupBox63.TabIndex = 25
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "割引率・適用条件"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(20, 55)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(50, 12)
        Me.Label113.TabIndex = 17
        Me.Label113.Text = "（コメント）"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(111, 20)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(11, 12)
        Me.Label120.TabIndex = 16
        Me.Label120.Text = "%"
        '
        'TextBox14
        '
        Me.TextBox14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox14.Location = New System.Drawing.Point(75, 15)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(33, 19)
        Me.TextBox14.TabIndex = 15
        Me.TextBox14.Tag = "種類71_割引_夜間対応型訪問介護,varchar,10"
        Me.TextBox14.Text = "12.34"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(16, 20)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(41, 12)
        Me.Label121.TabIndex = 13
        Me.Label121.Text = "割引率"
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox9.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox9.TabIndex = 12
        Me.ComboBox9.Tag = "種類71_コメント_夜間対応型訪問介護,varchar,100"
        Me.ComboBox9.Text = "1.なし"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(16, 40)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(53, 12)
        Me.Label122.TabIndex = 11
        Me.Label122.Text = "適用条件"
        '
        'grp65_予防通所介護
        '
        Me.grp65_予防通所介護.Controls.Add(Me.GroupBox43)
        Me.grp65_予防通所介護.Controls.Add(Me.MyTime5)
        Me.grp65_予防通所介護.Controls.Add(Me.Label195)
        Me.grp65_予防通所介護.Controls.Add(Me.MyTime6)
        Me.grp65_予防通所介護.Controls.Add(Me.Label196)
        Me.grp65_予防通所介護.Controls.Add(Me.GroupBox47)
        Me.grp65_予防通所介護.Controls.Add(Me.GroupBox35)
        Me.grp65_予防通所介護.Controls.Add(Me.CheckBox7)
        Me.grp65_予防通所介護.Location = New System.Drawing.Point(3, 3639)
        Me.grp65_予防通所介護.Name = "grp65_予防通所介護"
        Me.grp65_予防通所介護.Size = New System.Drawing.Size(915, 259)
        Me.grp65_予防通所介護.TabIndex = 118
        Me.grp65_予防通所介護.TabStop = False
        Me.grp65_予防通所介護.Text = "65.介護予防通所介護"
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.Panel113)
        Me.GroupBox43.Location = New System.Drawing.Point(174, 15)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox43.TabIndex = 140
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "提供時間"
        '
        'Panel113
        '
        Me.Panel113.Controls.Add(Me.Label304)
        Me.Panel113.Controls.Add(Me.MyTime31)
        Me.Panel113.Controls.Add(Me.MyTime32)
        Me.Panel113.Controls.Add(Me.Label305)
        Me.Panel113.Controls.Add(Me.Label306)
        Me.Panel113.Controls.Add(Me.MyTime33)
        Me.Panel113.Controls.Add(Me.MyTime34)
        Me.Panel113.Controls.Add(Me.Label307)
        Me.Panel113.Controls.Add(Me.Label308)
        Me.Panel113.Controls.Add(Me.MyTime35)
        Me.Panel113.Controls.Add(Me.MyTime36)
        Me.Panel113.Controls.Add(Me.Label309)
        Me.Panel113.Location = New System.Drawing.Point(4, 13)
        Me.Panel113.Name = "Panel113"
        Me.Panel113.Size = New System.Drawing.Size(160, 72)
        Me.Panel113.TabIndex = 139
        '
        'Label304
        '
        Me.Label304.AutoSize = True
        Me.Label304.Location = New System.Drawing.Point(8, 6)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(35, 12)
        Me.Label304.TabIndex = 123
        Me.Label304.Text = "単位1"
        '
        'MyTime31
        '
        Me.MyTime31.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime31.Location = New System.Drawing.Point(111, 48)
        Me.MyTime31.Name = "MyTime31"
        Me.MyTime31.Size = New System.Drawing.Size(38, 19)
        Me.MyTime31.TabIndex = 134
        Me.MyTime31.Tag = "詳細_介護予防通所介護_単位3_終了時間,datetime"
        '
        'MyTime32
        '
        Me.MyTime32.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime32.Location = New System.Drawing.Point(48, 3)
        Me.MyTime32.Name = "MyTime32"
        Me.MyTime32.Size = New System.Drawing.Size(38, 19)
        Me.MyTime32.TabIndex = 124
        Me.MyTime32.Tag = "詳細_介護予防通所介護_単位1_開始時間,datetime"
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.Location = New System.Drawing.Point(90, 52)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(17, 12)
        Me.Label305.TabIndex = 133
        Me.Label305.Text = "～"
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(90, 7)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(17, 12)
        Me.Label306.TabIndex = 125
        Me.Label306.Text = "～"
        '
        'MyTime33
        '
        Me.MyTime33.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime33.Location = New System.Drawing.Point(48, 48)
        Me.MyTime33.Name = "MyTime33"
        Me.MyTime33.Size = New System.Drawing.Size(38, 19)
        Me.MyTime33.TabIndex = 132
        Me.MyTime33.Tag = "詳細_介護予防通所介護_単位3_開始時間,datetime"
        '
        'MyTime34
        '
        Me.MyTime34.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime34.Location = New System.Drawing.Point(111, 3)
        Me.MyTime34.Name = "MyTime34"
        Me.MyTime34.Size = New System.Drawing.Size(38, 19)
        Me.MyTime34.TabIndex = 126
        Me.MyTime34.Tag = "詳細_介護予防通所介護_単位1_終了時間,datetime"
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.Location = New System.Drawing.Point(8, 51)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(35, 12)
        Me.Label307.TabIndex = 131
        Me.Label307.Text = "単位3"
        '
        'Label308
        '
        Me.Label308.AutoSize = True
        Me.Label308.Location = New System.Drawing.Point(8, 29)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(35, 12)
        Me.Label308.TabIndex = 127
        Me.Label308.Text = "単位2"
        '
        'MyTime35
        '
        Me.MyTime35.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime35.Location = New System.Drawing.Point(111, 26)
        Me.MyTime35.Name = "MyTime35"
        Me.MyTime35.Size = New System.Drawing.Size(38, 19)
        Me.MyTime35.TabIndex = 130
        Me.MyTime35.Tag = "詳細_介護予防通所介護_単位2_終了時間,datetime"
        '
        'MyTime36
        '
        Me.MyTime36.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime36.Location = New System.Drawing.Point(48, 26)
        Me.MyTime36.Name = "MyTime36"
        Me.MyTime36.Size = New System.Drawing.Size(38, 19)
        Me.MyTime36.TabIndex = 128
        Me.MyTime36.Tag = "詳細_介護予防通所介護_単位2_開始時間,datetime"
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.Location = New System.Drawing.Point(90, 30)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(17, 12)
        Me.Label309.TabIndex = 129
        Me.Label309.Text = "～"
        '
        'MyTime5
        '
        Me.MyTime5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime5.Location = New System.Drawing.Point(112, 18)
        Me.MyTime5.Name = "MyTime5"
        Me.MyTime5.Size = New System.Drawing.Size(38, 19)
        Me.MyTime5.TabIndex = 28
        Me.MyTime5.Tag = "詳細_介護予防通所介護_終了時間,datetime"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(91, 22)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(17, 12)
        Me.Label195.TabIndex = 27
        Me.Label195.Text = "～"
        '
        'MyTime6
        '
        Me.MyTime6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime6.Location = New System.Drawing.Point(49, 18)
        Me.MyTime6.Name = "MyTime6"
        Me.MyTime6.Size = New System.Drawing.Size(38, 19)
        Me.MyTime6.TabIndex = 26
        Me.MyTime6.Tag = "詳細_介護予防通所介護_開始時間,datetime"
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(18, 22)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(29, 12)
        Me.Label196.TabIndex = 25
        Me.Label196.Text = "営業"
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.Label167)
        Me.GroupBox47.Controls.Add(Me.Label168)
        Me.GroupBox47.Controls.Add(Me.TextBox20)
        Me.GroupBox47.Controls.Add(Me.Label169)
        Me.GroupBox47.Controls.Add(Me.ComboBox4)
        Me.GroupBox47.Controls.Add(Me.Label170)
        Me.GroupBox47.Location = New System.Drawing.Point(17, 118)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(253, 73)
        Me.GroupBox47.TabIndex = 24
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "割引率・適用条件"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(20, 55)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(50, 12)
        Me.Label167.TabIndex = 17
        Me.Label167.Text = "（コメント）"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(111, 20)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(11, 12)
        Me.Label168.TabIndex = 16
        Me.Label168.Text = "%"
        '
        'TextBox20
        '
        Me.TextBox20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox20.Location = New System.Drawing.Point(75, 15)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(33, 19)
        Me.TextBox20.TabIndex = 15
        Me.TextBox20.Tag = "種類65_割引_介護予防通所介護,varchar,10"
        Me.TextBox20.Text = "12.34"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(16, 20)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(41, 12)
        Me.Label169.TabIndex = 13
        Me.Label169.Text = "割引率"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBox4.Location = New System.Drawing.Point(75, 35)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(161, 20)
        Me.ComboBox4.TabIndex = 12
        Me.ComboBox4.Tag = "種類65_コメント_介護予防通所介護,varchar,100"
        Me.ComboBox4.Text = "1.なし"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(16, 40)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(53, 12)
        Me.Label170.TabIndex = 11
        Me.Label170.Text = "適用条件"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Panel275)
        Me.GroupBox35.Controls.Add(Me.Label424)
        Me.GroupBox35.Controls.Add(Me.Panel220)
        Me.GroupBox35.Controls.Add(Me.Label350)
        Me.GroupBox35.Controls.Add(Me.Panel219)
        Me.GroupBox35.Controls.Add(Me.Label349)
        Me.GroupBox35.Controls.Add(Me.Panel148)
        Me.GroupBox35.Controls.Add(Me.Label244)
        Me.GroupBox35.Controls.Add(Me.Panel147)
        Me.GroupBox35.Controls.Add(Me.Label243)
        Me.GroupBox35.Controls.Add(Me.Panel74)
        Me.GroupBox35.Controls.Add(Me.Label171)
        Me.GroupBox35.Controls.Add(Me.Panel102)
        Me.GroupBox35.Controls.Add(Me.Panel103)
        Me.GroupBox35.Controls.Add(Me.Panel104)
        Me.GroupBox35.Controls.Add(Me.Panel105)
        Me.GroupBox35.Controls.Add(Me.Label172)
        Me.GroupBox35.Controls.Add(Me.Label173)
        Me.GroupBox35.Controls.Add(Me.Label174)
        Me.GroupBox35.Controls.Add(Me.Label175)
        Me.GroupBox35.Location = New System.Drawing.Point(350, 15)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(559, 232)
        Me.GroupBox35.TabIndex = 21
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "その他該当する体制等"
        '
        'Panel275
        '
        Me.Panel275.Controls.Add(Me.RadioButton713)
        Me.Panel275.Controls.Add(Me.RadioButton714)
        Me.Panel275.Location = New System.Drawing.Point(180, 135)
        Me.Panel275.Name = "Panel275"
        Me.Panel275.Size = New System.Drawing.Size(297, 20)
        Me.Panel275.TabIndex = 67
        '
        'RadioButton713
        '
        Me.RadioButton713.AutoSize = True
        Me.RadioButton713.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton713.Name = "RadioButton713"
        Me.RadioButton713.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton713.TabIndex = 1
        Me.RadioButton713.TabStop = True
        Me.RadioButton713.Tag = "詳細_介護予防通所介護_選択的サービス複数実施加算,varchar,50,2.あり"
        Me.RadioButton713.Text = "2.あり"
        Me.RadioButton713.UseVisualStyleBackColor = True
        '
        'RadioButton714
        '
        Me.RadioButton714.AutoSize = True
        Me.RadioButton714.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton714.Name = "RadioButton714"
        Me.RadioButton714.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton714.TabIndex = 0
        Me.RadioButton714.TabStop = True
        Me.RadioButton714.Tag = "詳細_介護予防通所介護_選択的サービス複数実施加算,varchar,50,1.なし"
        Me.RadioButton714.Text = "1.なし"
        Me.RadioButton714.UseVisualStyleBackColor = True
        '
        'Label424
        '
        Me.Label424.AutoSize = True
        Me.Label424.Location = New System.Drawing.Point(15, 140)
        Me.Label424.Name = "Label424"
        Me.Label424.Size = New System.Drawing.Size(150, 12)
        Me.Label424.TabIndex = 66
        Me.Label424.Text = "選択的サービス複数実施加算"
        '
        'Panel220
        '
        Me.Panel220.Controls.Add(Me.RadioButton534)
        Me.Panel220.Controls.Add(Me.RadioButton535)
        Me.Panel220.Location = New System.Drawing.Point(180, 55)
        Me.Panel220.Name = "Panel220"
        Me.Panel220.Size = New System.Drawing.Size(297, 20)
        Me.Panel220.TabIndex = 63
        '
        'RadioButton534
        '
        Me.RadioButton534.AutoSize = True
        Me.RadioButton534.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton534.Name = "RadioButton534"
        Me.RadioButton534.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton534.TabIndex = 1
        Me.RadioButton534.TabStop = True
        Me.RadioButton534.Tag = "詳細_介護予防通所介護_生活機能向上グループ活動加算,varchar,50,2.あり"
        Me.RadioButton534.Text = "2.あり"
        Me.RadioButton534.UseVisualStyleBackColor = True
        '
        'RadioButton535
        '
        Me.RadioButton535.AutoSize = True
        Me.RadioButton535.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton535.Name = "RadioButton535"
        Me.RadioButton535.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton535.TabIndex = 0
        Me.RadioButton535.TabStop = True
        Me.RadioButton535.Tag = "詳細_介護予防通所介護_生活機能向上グループ活動加算,varchar,50,1.なし"
        Me.RadioButton535.Text = "1.なし"
        Me.RadioButton535.UseVisualStyleBackColor = True
        '
        'Label350
        '
        Me.Label350.AutoSize = True
        Me.Label350.Location = New System.Drawing.Point(15, 60)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New System.Drawing.Size(163, 12)
        Me.Label350.TabIndex = 62
        Me.Label350.Text = "生活機能向上グループ活動加算"
        '
        'Panel219
        '
        Me.Panel219.Controls.Add(Me.RadioButton811)
        Me.Panel219.Controls.Add(Me.RadioButton716)
        Me.Panel219.Controls.Add(Me.RadioButton530)
        Me.Panel219.Controls.Add(Me.RadioButton531)
        Me.Panel219.Controls.Add(Me.RadioButton532)
        Me.Panel219.Controls.Add(Me.RadioButton533)
        Me.Panel219.Location = New System.Drawing.Point(142, 195)
        Me.Panel219.Name = "Panel219"
        Me.Panel219.Size = New System.Drawing.Size(410, 20)
        Me.Panel219.TabIndex = 61
        '
        'RadioButton811
        '
        Me.RadioButton811.AutoSize = True
        Me.RadioButton811.Location = New System.Drawing.Point(53, 3)
        Me.RadioButton811.Name = "RadioButton811"
        Me.RadioButton811.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton811.TabIndex = 10
        Me.RadioButton811.TabStop = True
        Me.RadioButton811.Tag = "詳細_介護予防通所介護_介護職員処遇改善加算,varchar,10,6.加算Ⅰ"
        Me.RadioButton811.Text = "6.加算Ⅰ"
        Me.RadioButton811.UseVisualStyleBackColor = True
        '
        'RadioButton716
        '
        Me.RadioButton716.AutoSize = True
        Me.RadioButton716.Location = New System.Drawing.Point(120, 3)
        Me.RadioButton716.Name = "RadioButton716"
        Me.RadioButton716.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton716.TabIndex = 9
        Me.RadioButton716.TabStop = True
        Me.RadioButton716.Tag = "詳細_介護予防通所介護_介護職員処遇改善加算,varchar,10,5.加算Ⅱ"
        Me.RadioButton716.Text = "5.加算Ⅱ"
        Me.RadioButton716.UseVisualStyleBackColor = True
        '
        'RadioButton530
        '
        Me.RadioButton530.AutoSize = True
        Me.RadioButton530.Location = New System.Drawing.Point(333, 3)
        Me.RadioButton530.Name = "RadioButton530"
        Me.RadioButton530.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton530.TabIndex = 8
        Me.RadioButton530.TabStop = True
        Me.RadioButton530.Tag = "詳細_介護予防通所介護_介護職員処遇改善加算,varchar,10,4.加算Ⅴ"
        Me.RadioButton530.Text = "4.加算Ⅴ"
        Me.RadioButton530.UseVisualStyleBackColor = True
        '
        'RadioButton531
        '
        Me.RadioButton531.AutoSize = True
        Me.RadioButton531.Location = New System.Drawing.Point(262, 3)
        Me.RadioButton531.Name = "RadioButton531"
        Me.RadioButton531.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton531.TabIndex = 7
        Me.RadioButton531.TabStop = True
        Me.RadioButton531.Tag = "詳細_介護予防通所介護_介護職員処遇改善加算,varchar,10,3.加算Ⅳ"
        Me.RadioButton531.Text = "3.加算Ⅳ"
        Me.RadioButton531.UseVisualStyleBackColor = True
        '
        'RadioButton532
        '
        Me.RadioButton532.AutoSize = True
        Me.RadioButton532.Location = New System.Drawing.Point(191, 3)
        Me.RadioButton532.Name = "RadioButton532"
        Me.RadioButton532.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton532.TabIndex = 6
        Me.RadioButton532.TabStop = True
        Me.RadioButton532.Tag = "詳細_介護予防通所介護_介護職員処遇改善加算,varchar,10,2.加算Ⅲ"
        Me.RadioButton532.Text = "2.加算Ⅲ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RadioButton532.UseVisualStyleBackColor = True
        '
        'RadioButton533
        '
        Me.RadioButton533.AutoSize = True
        Me.RadioButton533.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton533.Name = "RadioButton533"
        Me.RadioButton533.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton533.TabIndex = 5
        Me.RadioButton533.TabStop = True
        Me.RadioButton533.Tag = "詳細_介護予防通所介護_介護職員処遇改善加算,varchar,10,1.なし"
        Me.RadioButton533.Text = "1.なし"
        Me.RadioButton533.UseVisualStyleBackColor = True
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(15, 200)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(125, 12)
        Me.Label349.TabIndex = 60
        Me.Label349.Text = "介護職員処遇改善加算"
        '
        'Panel148
        '
        Me.Panel148.Controls.Add(Me.RadioButton228)
        Me.Panel148.Controls.Add(Me.RadioButton229)
        Me.Panel148.Location = New System.Drawing.Point(180, 35)
        Me.Panel148.Name = "Panel148"
        Me.Panel148.Size = New System.Drawing.Size(297, 20)
        Me.Panel148.TabIndex = 59
        '
        'RadioButton228
        '
        Me.RadioButton228.AutoSize = True
        Me.RadioButton228.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton228.Name = "RadioButton228"
        Me.RadioButton228.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton228.TabIndex = 1
        Me.RadioButton228.TabStop = True
        Me.RadioButton228.Tag = "詳細_介護予防通所介護_若年性認知症利用者受入加算,varchar,50,2.あり"
        Me.RadioButton228.Text = "2.あり"
        Me.RadioButton228.UseVisualStyleBackColor = True
        '
        'RadioButton229
        '
        Me.RadioButton229.AutoSize = True
        Me.RadioButton229.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton229.Name = "RadioButton229"
        Me.RadioButton229.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton229.TabIndex = 0
        Me.RadioButton229.TabStop = True
        Me.RadioButton229.Tag = "詳細_介護予防通所介護_若年性認知症利用者受入加算,varchar,50,1.なし"
        Me.RadioButton229.Text = "1.なし"
        Me.RadioButton229.UseVisualStyleBackColor = True
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(15, 40)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(161, 12)
        Me.Label244.TabIndex = 58
        Me.Label244.Text = "若年性認知症利用者受入体制"
        '
        'Panel147
        '
        Me.Panel147.Controls.Add(Me.RadioButton715)
        Me.Panel147.Controls.Add(Me.RadioButton348)
        Me.Panel147.Controls.Add(Me.RadioButton164)
        Me.Panel147.Controls.Add(Me.RadioButton165)
        Me.Panel147.Location = New System.Drawing.Point(180, 175)
        Me.Panel147.Name = "Panel147"
        Me.Panel147.Size = New System.Drawing.Size(373, 20)
        Me.Panel147.TabIndex = 57
        '
        'RadioButton715
        '
        Me.RadioButton715.AutoSize = True
        Me.RadioButton715.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton715.Name = "RadioButton715"
        Me.RadioButton715.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton715.TabIndex = 3
        Me.RadioButton715.TabStop = True
        Me.RadioButton715.Tag = "詳細_介護予防通所介護_サービス提供体制強化加算,varchar,10,4.加算Ⅰイ"
        Me.RadioButton715.Text = "4.加算Ⅰイ"
        Me.RadioButton715.UseVisualStyleBackColor = True
        '
        'RadioButton348
        '
        Me.RadioButton348.AutoSize = True
        Me.RadioButton348.Location = New System.Drawing.Point(274, 3)
        Me.RadioButton348.Name = "RadioButton348"
        Me.RadioButton348.Size = New System.Drawing.Size(67, 16)
        Me.RadioButton348.TabIndex = 2
        Me.RadioButton348.TabStop = True
        Me.RadioButton348.Tag = "詳細_介護予防通所介護_サービス提供体制強化加算,varchar,10,3.加算Ⅱ"
        Me.RadioButton348.Text = "3.加算Ⅱ"
        Me.RadioButton348.UseVisualStyleBackColor = True
        '
        'RadioButton164
        '
        Me.RadioButton164.AutoSize = True
        Me.RadioButton164.Location = New System.Drawing.Point(184, 3)
        Me.RadioButton164.Name = "RadioButton164"
        Me.RadioButton164.Size = New System.Drawing.Size(76, 16)
        Me.RadioButton164.TabIndex = 1
        Me.RadioButton164.TabStop = True
        Me.RadioButton164.Tag = "詳細_介護予防通所介護_サービス提供体制強化加算,varchar,10,2.加算Ⅰロ"
        Me.RadioButton164.Text = "2.加算Ⅰロ"
        Me.RadioButton164.UseVisualStyleBackColor = True
        '
        'RadioButton165
        '
        Me.RadioButton165.AutoSize = True
        Me.RadioButton165.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton165.Name = "RadioButton165"
        Me.RadioButton165.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton165.TabIndex = 0
        Me.RadioButton165.TabStop = True
        Me.RadioButton165.Tag = "詳細_介護予防通所介護_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton165.Text = "1.なし"
        Me.RadioButton165.UseVisualStyleBackColor = True
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(15, 180)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(138, 12)
        Me.Label243.TabIndex = 56
        Me.Label243.Text = "サービス提供体制強化加算"
        '
        'Panel74
        '
        Me.Panel74.Controls.Add(Me.RadioButton252)
        Me.Panel74.Controls.Add(Me.RadioButton282)
        Me.Panel74.Controls.Add(Me.RadioButton283)
        Me.Panel74.Location = New System.Drawing.Point(180, 15)
        Me.Panel74.Name = "Panel74"
        Me.Panel74.Size = New System.Drawing.Size(297, 20)
        Me.Panel74.TabIndex = 51
        '
        'RadioButton252
        '
        Me.RadioButton252.AutoSize = True
        Me.RadioButton252.Location = New System.Drawing.Point(183, 3)
        Me.RadioButton252.Name = "RadioButton252"
        Me.RadioButton252.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton252.TabIndex = 2
        Me.RadioButton252.TabStop = True
        Me.RadioButton252.Tag = "詳細_介護予防通所介護_職員欠員,varchar,50,3.介護職員"
        Me.RadioButton252.Text = "3.介護職員"
        Me.RadioButton252.UseVisualStyleBackColor = True
        '
        'RadioButton282
        '
        Me.RadioButton282.AutoSize = True
        Me.RadioButton282.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton282.Name = "RadioButton282"
        Me.RadioButton282.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton282.TabIndex = 1
        Me.RadioButton282.TabStop = True
        Me.RadioButton282.Tag = "詳細_介護予防通所介護_職員欠員,varchar,50,2.看護職員"
        Me.RadioButton282.Text = "2.看護職員"
        Me.RadioButton282.UseVisualStyleBackColor = True
        '
        'RadioButton283
        '
        Me.RadioButton283.AutoSize = True
        Me.RadioButton283.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton283.Name = "RadioButton283"
        Me.RadioButton283.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton283.TabIndex = 0
        Me.RadioButton283.TabStop = True
        Me.RadioButton283.Tag = "詳細_介護予防通所介護_職員欠員,varchar,50,1.なし"
        Me.RadioButton283.Text = "1.なし"
        Me.RadioButton283.UseVisualStyleBackColor = True
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(15, 20)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(148, 12)
        Me.Label171.TabIndex = 17
        Me.Label171.Text = "職員の欠員による減算の状況"
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.RadioButton284)
        Me.Panel102.Controls.Add(Me.RadioButton324)
        Me.Panel102.Location = New System.Drawing.Point(180, 75)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(297, 20)
        Me.Panel102.TabIndex = 16
        '
        'RadioButton284
        '
        Me.RadioButton284.AutoSize = True
        Me.RadioButton284.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton284.Name = "RadioButton284"
        Me.RadioButton284.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton284.TabIndex = 1
        Me.RadioButton284.TabStop = True
        Me.RadioButton284.Tag = "詳細_介護予防通所介護_運動器機能,varchar,50,2.あり"
        Me.RadioButton284.Text = "2.あり"
        Me.RadioButton284.UseVisualStyleBackColor = True
        '
        'RadioButton324
        '
        Me.RadioButton324.AutoSize = True
        Me.RadioButton324.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton324.Name = "RadioButton324"
        Me.RadioButton324.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton324.TabIndex = 0
        Me.RadioButton324.TabStop = True
        Me.RadioButton324.Tag = "詳細_介護予防通所介護_運動器機能,varchar,50,1.なし"
        Me.RadioButton324.Text = "1.なし"
        Me.RadioButton324.UseVisualStyleBackColor = True
        '
        'Panel103
        '
        Me.Panel103.Controls.Add(Me.RadioButton325)
        Me.Panel103.Controls.Add(Me.RadioButton326)
        Me.Panel103.Location = New System.Drawing.Point(180, 155)
        Me.Panel103.Name = "Panel103"
        Me.Panel103.Size = New System.Drawing.Size(297, 20)
        Me.Panel103.TabIndex = 13
        '
        'RadioButton325
        '
        Me.RadioButton325.AutoSize = True
        Me.RadioButton325.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton325.Name = "RadioButton325"
        Me.RadioButton325.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton325.TabIndex = 1
        Me.RadioButton325.TabStop = True
        Me.RadioButton325.Tag = "詳細_介護予防通所介護_事業所評価,varchar,50,2.あり"
        Me.RadioButton325.Text = "2.あり"
        Me.RadioButton325.UseVisualStyleBackColor = True
        '
        'RadioButton326
        '
        Me.RadioButton326.AutoSize = True
        Me.RadioButton326.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton326.Name = "RadioButton326"
        Me.RadioButton326.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton326.TabIndex = 0
        Me.RadioButton326.TabStop = True
        Me.RadioButton326.Tag = "詳細_介護予防通所介護_事業所評価,varchar,50,1.なし"
        Me.RadioButton326.Text = "1.なし"
        Me.RadioButton326.UseVisualStyleBackColor = True
        '
        'Panel104
        '
        Me.Panel104.Controls.Add(Me.RadioButton327)
        Me.Panel104.Controls.Add(Me.RadioButton328)
        Me.Panel104.Location = New System.Drawing.Point(180, 115)
        Me.Panel104.Name = "Panel104"
        Me.Panel104.Size = New System.Drawing.Size(297, 20)
        Me.Panel104.TabIndex = 12
        '
        'RadioButton327
        '
        Me.RadioButton327.AutoSize = True
        Me.RadioButton327.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton327.Name = "RadioButton327"
        Me.RadioButton327.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton327.TabIndex = 1
        Me.RadioButton327.TabStop = True
        Me.RadioButton327.Tag = "詳細_介護予防通所介護_口腔機能,varchar,50,2.あり"
        Me.RadioButton327.Text = "2.あり"
        Me.RadioButton327.UseVisualStyleBackColor = True
        '
        'RadioButton328
        '
        Me.RadioButton328.AutoSize = True
        Me.RadioButton328.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton328.Name = "RadioButton328"
        Me.RadioButton328.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton328.TabIndex = 0
        Me.RadioButton328.TabStop = True
        Me.RadioButton328.Tag = "詳細_介護予防通所介護_口腔機能,varchar,50,1.なし"
        Me.RadioButton328.Text = "1.なし"
        Me.RadioButton328.UseVisualStyleBackColor = True
        '
        'Panel105
        '
        Me.Panel105.Controls.Add(Me.RadioButton329)
        Me.Panel105.Controls.Add(Me.RadioButton330)
        Me.Panel105.Location = New System.Drawing.Point(180, 95)
        Me.Panel105.Name = "Panel105"
        Me.Panel105.Size = New System.Drawing.Size(297, 20)
        Me.Panel105.TabIndex = 11
        '
        'RadioButton329
        '
        Me.RadioButton329.AutoSize = True
        Me.RadioButton329.Location = New System.Drawing.Point(93, 3)
        Me.RadioButton329.Name = "RadioButton329"
        Me.RadioButton329.Size = New System.Drawing.Size(49, 16)
        Me.RadioButton329.TabIndex = 1
        Me.RadioButton329.TabStop = True
        Me.RadioButton329.Tag = "詳細_介護予防通所介護_栄養改善体制,varchar,50,2.あり"
        Me.RadioButton329.Text = "2.あり"
        Me.RadioButton329.UseVisualStyleBackColor = True
        '
        'RadioButton330
        '
        Me.RadioButton330.AutoSize = True
        Me.RadioButton330.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton330.Name = "RadioButton330"
        Me.RadioButton330.Size = New System.Drawing.Size(50, 16)
        Me.RadioButton330.TabIndex = 0
        Me.RadioButton330.TabStop = True
        Me.RadioButton330.Tag = "詳細_介護予防通所介護_栄養改善体制,varchar,50,1.なし"
        Me.RadioButton330.Text = "1.なし"
        Me.RadioButton330.UseVisualStyleBackColor = True
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(15, 80)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(113, 12)
        Me.Label172.TabIndex = 8
        Me.Label172.Text = "運動器機能向上体制"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(15, 160)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(155, 12)
        Me.Label173.TabIndex = 5
        Me.Label173.Text = "事業所評価加算[申出]の有無"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(15, 120)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(101, 12)
        Me.Label174.TabIndex = 4
        Me.Label174.Text = "口腔機能向上体制"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(15, 100)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(77, 12)
        Me.Label175.TabIndex = 3
        Me.Label175.Text = "栄養改善体制"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(25, 298)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(221, 16)
        Me.CheckBox7.TabIndex = 29
        Me.CheckBox7.Text = "終了時間からの次フォーカスのためのダミー"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'grpA8_通所型サービス独自定額
        '
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.GroupBox92)
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.MyTime67)
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.Label570)
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.MyTime68)
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.Label571)
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.GroupBox93)
        Me.grpA8_通所型サービス独自定額.Controls.Add(Me.CheckBox18)
        Me.grpA8_通所型サービス独自定額.Location = New System.Drawing.Point(3, 4762)
        Me.grpA8_通所型サービス独自定額.Name = "grpA8_通所型サービス独自定額"
        Me.grpA8_通所型サービス独自定額.Size = New System.Drawing.Size(915, 203)
        Me.grpA8_通所型サービス独自定額.TabIndex = 143
        Me.grpA8_通所型サービス独自定額.TabStop = False
        Me.grpA8_通所型サービス独自定額.Text = "A8.通所型サービス独自／定額"
        '
        'GroupBox92
        '
        Me.GroupBox92.Controls.Add(Me.Panel319)
        Me.GroupBox92.Location = New System.Drawing.Point(174, 15)
        Me.GroupBox92.Name = "GroupBox92"
        Me.GroupBox92.Size = New System.Drawing.Size(167, 92)
        Me.GroupBox92.TabIndex = 2
        Me.GroupBox92.TabStop = False
        Me.GroupBox92.Text = "提供時間"
        '
        'Panel319
        '
        Me.Panel319.Controls.Add(Me.Label564)
        Me.Panel319.Controls.Add(Me.MyTime61)
        Me.Panel319.Controls.Add(Me.MyTime62)
        Me.Panel319.Controls.Add(Me.Label565)
        Me.Panel319.Controls.Add(Me.Label566)
        Me.Panel319.Controls.Add(Me.MyTime63)
        Me.Panel319.Controls.Add(Me.MyTime64)
        Me.Panel319.Controls.Add(Me.Label567)
        Me.Panel319.Controls.Add(Me.Label568)
        Me.Panel319.Controls.Add(Me.MyTime65)
        Me.Panel319.Controls.Add(Me.MyTime66)
        Me.Panel319.Controls.Add(Me.Label569)
        Me.Panel319.Location = New System.Drawing.Point(4, 13)
        Me.Panel319.Name = "Panel319"
        Me.Panel319.Size = New System.Drawing.Size(160, 72)
        Me.Panel319.TabIndex = 2
        '
        'Label564
        '
        Me.Label564.AutoSize = True
        Me.Label564.Location = New System.Drawing.Point(8, 6)
        Me.Label564.Name = "Label564"
        Me.Label564.Size = New System.Drawing.Size(35, 12)
        Me.Label564.TabIndex = 123
        Me.Label564.Text = "単位1"
        '
        'MyTime61
        '
        Me.MyTime61.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime61.Location = New System.Drawing.Point(111, 48)
        Me.MyTime61.Name = "MyTime61"
        Me.MyTime61.Size = New System.Drawing.Size(38, 19)
        Me.MyTime61.TabIndex = 7
        Me.MyTime61.Tag = "詳細_通所型サービスA8_単位3_終了時間,datetime"
        '
        'MyTime62
        '
        Me.MyTime62.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime62.Location = New System.Drawing.Point(48, 3)
        Me.MyTime62.Name = "MyTime62"
        Me.MyTime62.Size = New System.Drawing.Size(38, 19)
        Me.MyTime62.TabIndex = 2
        Me.MyTime62.Tag = "詳細_通所型サービスA8_単位1_開始時間,datetime"
        '
        'Label565
        '
        Me.Label565.AutoSize = True
        Me.Label565.Location = New System.Drawing.Point(90, 52)
        Me.Label565.Name = "Label565"
        Me.Label565.Size = New System.Drawing.Size(17, 12)
        Me.Label565.TabIndex = 133
        Me.Label565.Text = "～"
        '
        'Label566
        '
        Me.Label566.AutoSize = True
        Me.Label566.Location = New System.Drawing.Point(90, 7)
        Me.Label566.Name = "Label566"
        Me.Label566.Size = New System.Drawing.Size(17, 12)
        Me.Label566.TabIndex = 125
        Me.Label566.Text = "～"
        '
        'MyTime63
        '
        Me.MyTime63.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime63.Location = New System.Drawing.Point(48, 48)
        Me.MyTime63.Name = "MyTime63"
        Me.MyTime63.Size = New System.Drawing.Size(38, 19)
        Me.MyTime63.TabIndex = 6
        Me.MyTime63.Tag = "詳細_通所型サービスA8_単位3_開始時間,datetime"
        '
        'MyTime64
        '
        Me.MyTime64.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTime64.Location = New System.Drawing.Point(111, 3)
        Me.MyTime64.Name = "MyTime64"
        Me.MyTime64.Size = New System.Drawing.Size(38, 19)
        Me.MyTime64.TabIndex = 3
    End Sub

End Class
