Partial Class dlg利用者追加
	Inherits System.Windows.Forms.Form

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.Cancel_Button = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.ComboBox6 = New System.Windows.Forms.ComboBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.ComboBox5 = New System.Windows.Forms.ComboBox()
		Me.CheckBox2 = New System.Windows.Forms.CheckBox()
		Me.ComboBox2 = New System.Windows.Forms.ComboBox()
		Me.CheckBox1 = New System.Windows.Forms.CheckBox()
		Me.ComboBox1 = New System.Windows.Forms.ComboBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.CheckBox3 = New System.Windows.Forms.CheckBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.ComboBox3 = New System.Windows.Forms.ComboBox()
		Me.CheckBox5 = New System.Windows.Forms.CheckBox()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Button4 = New System.Windows.Forms.Button()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.TextBox5 = New System.Windows.Forms.TextBox()
		Me.TextBox4 = New System.Windows.Forms.TextBox()
		Me.TextBox3 = New System.Windows.Forms.TextBox()
		Me.TextBox2 = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.RadioButton3 = New System.Windows.Forms.RadioButton()
		Me.RadioButton2 = New System.Windows.Forms.RadioButton()
		Me.RadioButton1 = New System.Windows.Forms.RadioButton()
		Me.ComboBox4 = New System.Windows.Forms.ComboBox()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.CheckBox15 = New System.Windows.Forms.CheckBox()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.CheckBox14 = New System.Windows.Forms.CheckBox()
		Me.CheckBox13 = New System.Windows.Forms.CheckBox()
		Me.CheckBox12 = New System.Windows.Forms.CheckBox()
		Me.CheckBox11 = New System.Windows.Forms.CheckBox()
		Me.CheckBox10 = New System.Windows.Forms.CheckBox()
		Me.CheckBox9 = New System.Windows.Forms.CheckBox()
		Me.CheckBox8 = New System.Windows.Forms.CheckBox()
		Me.CheckBox7 = New System.Windows.Forms.CheckBox()
		Me.CheckBox6 = New System.Windows.Forms.CheckBox()
		Me.CheckBox4 = New System.Windows.Forms.CheckBox()
		Me.grp特定条件の利用者作成 = New System.Windows.Forms.GroupBox()
		Me.CheckBox22 = New System.Windows.Forms.CheckBox()
		Me.CheckBox21 = New System.Windows.Forms.CheckBox()
		Me.CheckBox20 = New System.Windows.Forms.CheckBox()
		Me.CheckBox19 = New System.Windows.Forms.CheckBox()
		Me.CheckBox18 = New System.Windows.Forms.CheckBox()
		Me.CheckBox17 = New System.Windows.Forms.CheckBox()
		Me.CheckBox16 = New System.Windows.Forms.CheckBox()
		Me.btn複合型サービス = New System.Windows.Forms.Button()
		Me.btn特定条件の利用者を生成 = New System.Windows.Forms.Button()
		Me.GroupBox6 = New System.Windows.Forms.GroupBox()
		Me.CheckBox53 = New System.Windows.Forms.CheckBox()
		Me.CheckBox52 = New System.Windows.Forms.CheckBox()
		Me.CheckBox51 = New System.Windows.Forms.CheckBox()
		Me.CheckBox50 = New System.Windows.Forms.CheckBox()
		Me.CheckBox43 = New System.Windows.Forms.CheckBox()
		Me.CheckBox42 = New System.Windows.Forms.CheckBox()
		Me.CheckBox49 = New System.Windows.Forms.CheckBox()
		Me.CheckBox48 = New System.Windows.Forms.CheckBox()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.CheckBox47 = New System.Windows.Forms.CheckBox()
		Me.CheckBox41 = New System.Windows.Forms.CheckBox()
		Me.CheckBox40 = New System.Windows.Forms.CheckBox()
		Me.CheckBox46 = New System.Windows.Forms.CheckBox()
		Me.CheckBox39 = New System.Windows.Forms.CheckBox()
		Me.CheckBox38 = New System.Windows.Forms.CheckBox()
		Me.CheckBox45 = New System.Windows.Forms.CheckBox()
		Me.CheckBox37 = New System.Windows.Forms.CheckBox()
		Me.CheckBox44 = New System.Windows.Forms.CheckBox()
		Me.CheckBox36 = New System.Windows.Forms.CheckBox()
		Me.CheckBox35 = New System.Windows.Forms.CheckBox()
		Me.CheckBox34 = New System.Windows.Forms.CheckBox()
		Me.CheckBox33 = New System.Windows.Forms.CheckBox()
		Me.CheckBox32 = New System.Windows.Forms.CheckBox()
		Me.CheckBox31 = New System.Windows.Forms.CheckBox()
		Me.CheckBox30 = New System.Windows.Forms.CheckBox()
		Me.CheckBox29 = New System.Windows.Forms.CheckBox()
		Me.CheckBox28 = New System.Windows.Forms.CheckBox()
		Me.CheckBox27 = New System.Windows.Forms.CheckBox()
		Me.CheckBox26 = New System.Windows.Forms.CheckBox()
		Me.CheckBox25 = New System.Windows.Forms.CheckBox()
		Me.CheckBox24 = New System.Windows.Forms.CheckBox()
		Me.Button3 = New System.Windows.Forms.Button()
		Me.CheckBox23 = New System.Windows.Forms.CheckBox()
		Me.btnトータルテストデータ複写 = New System.Windows.Forms.Button()
		Me.grpトータルテスト年月更新 = New System.Windows.Forms.GroupBox()
		Me.chkトータルテスト年月更新_表示 = New System.Windows.Forms.CheckBox()
		Me.btn更新テーブル_全チェック = New System.Windows.Forms.Button()
		Me.chkテーブル名称1 = New System.Windows.Forms.CheckBox()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.lbl実績開始年月 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txt複写月数 = New System.Windows.Forms.TextBox()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.grp特定条件の利用者作成.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.grpトータルテスト年月更新.SuspendLayout()
		Me.SuspendLayout()
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel1.ColumnCount = 2
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(693, 604)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 1
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
		Me.TableLayoutPanel1.TabIndex = 0
		'
		'OK_Button
		'
		Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.OK_Button.Location = New System.Drawing.Point(3, 3)
		Me.OK_Button.Name = "OK_Button"
		Me.OK_Button.Size = New System.Drawing.Size(67, 21)
		Me.OK_Button.TabIndex = 0
		Me.OK_Button.Text = "OK"
		'
		'Cancel_Button
		'
		Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
		Me.Cancel_Button.Name = "Cancel_Button"
		Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
		Me.Cancel_Button.TabIndex = 1
		Me.Cancel_Button.Text = "キャンセル"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.ComboBox6)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.ComboBox5)
		Me.GroupBox1.Controls.Add(Me.CheckBox2)
		Me.GroupBox1.Controls.Add(Me.ComboBox2)
		Me.GroupBox1.Controls.Add(Me.CheckBox1)
		Me.GroupBox1.Controls.Add(Me.ComboBox1)
		Me.GroupBox1.Location = New System.Drawing.Point(27, 91)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(466, 123)
		Me.GroupBox1.TabIndex = 1
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "被保険者証情報"
		'
		'ComboBox6
		'
		Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox6.FormattingEnabled = True
		Me.ComboBox6.Items.AddRange(New Object() {"1割", "2割", "3割(給付制限)"})
		Me.ComboBox6.Location = New System.Drawing.Point(320, 93)
		Me.ComboBox6.Name = "ComboBox6"
		Me.ComboBox6.Size = New System.Drawing.Size(121, 20)
		Me.ComboBox6.TabIndex = 8
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(222, 96)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(89, 12)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "利用者負担割合"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(14, 21)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(113, 12)
		Me.Label8.TabIndex = 6
		Me.Label8.Text = "居宅介護支援事業所"
		'
		'ComboBox5
		'
		Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox5.FormattingEnabled = True
		Me.ComboBox5.Location = New System.Drawing.Point(133, 18)
		Me.ComboBox5.Name = "ComboBox5"
		Me.ComboBox5.Size = New System.Drawing.Size(268, 20)
		Me.ComboBox5.TabIndex = 5
		'
		'CheckBox2
		'
		Me.CheckBox2.AutoSize = True
		Me.CheckBox2.Location = New System.Drawing.Point(15, 44)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.Size = New System.Drawing.Size(268, 16)
		Me.CheckBox2.TabIndex = 3
		Me.CheckBox2.Text = "生保単独(被保険者番号の先頭が'H'で、公費あり)"
		Me.CheckBox2.UseVisualStyleBackColor = True
		'
		'ComboBox2
		'
		Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox2.FormattingEnabled = True
		Me.ComboBox2.Items.AddRange(New Object() {"要支援１", "要支援２", "要介護１", "要介護２", "要介護３", "要介護４", "要介護５"})
		Me.ComboBox2.Location = New System.Drawing.Point(320, 67)
		Me.ComboBox2.Name = "ComboBox2"
		Me.ComboBox2.Size = New System.Drawing.Size(121, 20)
		Me.ComboBox2.TabIndex = 2
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.Location = New System.Drawing.Point(188, 69)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(126, 16)
		Me.CheckBox1.TabIndex = 1
		Me.CheckBox1.Text = "月途中から区分変更"
		Me.CheckBox1.UseVisualStyleBackColor = True
		'
		'ComboBox1
		'
		Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox1.FormattingEnabled = True
		Me.ComboBox1.Items.AddRange(New Object() {"要支援１", "要支援２", "事業対象者", "要介護１", "要介護２", "要介護３", "要介護４", "要介護５"})
		Me.ComboBox1.Location = New System.Drawing.Point(15, 67)
		Me.ComboBox1.Name = "ComboBox1"
		Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
		Me.ComboBox1.TabIndex = 0
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.CheckBox3)
		Me.GroupBox2.Location = New System.Drawing.Point(27, 249)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(466, 50)
		Me.GroupBox2.TabIndex = 2
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "公費情報"
		'
		'CheckBox3
		'
		Me.CheckBox3.AutoSize = True
		Me.CheckBox3.Location = New System.Drawing.Point(15, 22)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.Size = New System.Drawing.Size(180, 16)
		Me.CheckBox3.TabIndex = 3
		Me.CheckBox3.Text = "生活保護の公費(法別番号：12)"
		Me.CheckBox3.UseVisualStyleBackColor = True
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.Controls.Add(Me.ComboBox3)
		Me.GroupBox3.Controls.Add(Me.CheckBox5)
		Me.GroupBox3.Location = New System.Drawing.Point(27, 305)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(466, 50)
		Me.GroupBox3.TabIndex = 3
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "減額認定証"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(178, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(71, 12)
		Me.Label1.TabIndex = 5
		Me.Label1.Text = "食費・居住費"
		'
		'ComboBox3
		'
		Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox3.FormattingEnabled = True
		Me.ComboBox3.Items.AddRange(New Object() {"", "第一段階", "第二段階", "第三段階"})
		Me.ComboBox3.Location = New System.Drawing.Point(264, 20)
		Me.ComboBox3.Name = "ComboBox3"
		Me.ComboBox3.Size = New System.Drawing.Size(121, 20)
		Me.ComboBox3.TabIndex = 4
		'
		'CheckBox5
		'
		Me.CheckBox5.AutoSize = True
		Me.CheckBox5.Location = New System.Drawing.Point(15, 22)
		Me.CheckBox5.Name = "CheckBox5"
		Me.CheckBox5.Size = New System.Drawing.Size(84, 16)
		Me.CheckBox5.TabIndex = 3
		Me.CheckBox5.Text = "給付率100%"
		Me.CheckBox5.UseVisualStyleBackColor = True
		'
		'Button4
		'
		Me.Button4.Location = New System.Drawing.Point(27, 414)
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(166, 23)
		Me.Button4.TabIndex = 19
		Me.Button4.Text = "被保険者証切れを延長する"
		Me.ToolTip1.SetToolTip(Me.Button4, "期限切れのみ当月から6ヶ月後に延長します")
		Me.Button4.UseVisualStyleBackColor = True
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.TextBox5)
		Me.GroupBox4.Controls.Add(Me.TextBox4)
		Me.GroupBox4.Controls.Add(Me.TextBox3)
		Me.GroupBox4.Controls.Add(Me.TextBox2)
		Me.GroupBox4.Controls.Add(Me.Label7)
		Me.GroupBox4.Controls.Add(Me.Label6)
		Me.GroupBox4.Controls.Add(Me.Button1)
		Me.GroupBox4.Controls.Add(Me.RadioButton3)
		Me.GroupBox4.Controls.Add(Me.RadioButton2)
		Me.GroupBox4.Controls.Add(Me.RadioButton1)
		Me.GroupBox4.Controls.Add(Me.ComboBox4)
		Me.GroupBox4.Location = New System.Drawing.Point(27, 23)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(401, 60)
		Me.GroupBox4.TabIndex = 4
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "基本情報"
		'
		'TextBox5
		'
		Me.TextBox5.ForeColor = System.Drawing.Color.Maroon
		Me.TextBox5.ImeMode = System.Windows.Forms.ImeMode.[On]
		Me.TextBox5.Location = New System.Drawing.Point(117, 32)
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Size = New System.Drawing.Size(83, 19)
		Me.TextBox5.TabIndex = 18
		'
		'TextBox4
		'
		Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
		Me.TextBox4.Location = New System.Drawing.Point(117, 13)
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Size = New System.Drawing.Size(83, 19)
		Me.TextBox4.TabIndex = 18
		'
		'TextBox3
		'
		Me.TextBox3.ForeColor = System.Drawing.Color.Maroon
		Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.[On]
		Me.TextBox3.Location = New System.Drawing.Point(11, 32)
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Size = New System.Drawing.Size(100, 19)
		Me.TextBox3.TabIndex = 17
		'
		'TextBox2
		'
		Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
		Me.TextBox2.Location = New System.Drawing.Point(11, 13)
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Size = New System.Drawing.Size(100, 19)
		Me.TextBox2.TabIndex = 17
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(206, 14)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(53, 12)
		Me.Label7.TabIndex = 15
		Me.Label7.Text = "生年月日"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(206, 35)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(29, 12)
		Me.Label6.TabIndex = 14
		Me.Label6.Text = "性別"
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(320, 15)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 9
		Me.Button1.Text = "再設定"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'RadioButton3
		'
		Me.RadioButton3.AutoSize = True
		Me.RadioButton3.Location = New System.Drawing.Point(689, 21)
		Me.RadioButton3.Name = "RadioButton3"
		Me.RadioButton3.Size = New System.Drawing.Size(65, 16)
		Me.RadioButton3.TabIndex = 8
		Me.RadioButton3.TabStop = True
		Me.RadioButton3.Text = "次月から"
		Me.RadioButton3.UseVisualStyleBackColor = True
		'
		'RadioButton2
		'
		Me.RadioButton2.AutoSize = True
		Me.RadioButton2.Location = New System.Drawing.Point(618, 21)
		Me.RadioButton2.Name = "RadioButton2"
		Me.RadioButton2.Size = New System.Drawing.Size(65, 16)
		Me.RadioButton2.TabIndex = 7
		Me.RadioButton2.TabStop = True
		Me.RadioButton2.Text = "前月から"
		Me.RadioButton2.UseVisualStyleBackColor = True
		'
		'RadioButton1
		'
		Me.RadioButton1.AutoSize = True
		Me.RadioButton1.Location = New System.Drawing.Point(547, 21)
		Me.RadioButton1.Name = "RadioButton1"
		Me.RadioButton1.Size = New System.Drawing.Size(65, 16)
		Me.RadioButton1.TabIndex = 6
		Me.RadioButton1.TabStop = True
		Me.RadioButton1.Text = "当月から"
		Me.RadioButton1.UseVisualStyleBackColor = True
		'
		'ComboBox4
		'
		Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox4.FormattingEnabled = True
		Me.ComboBox4.Items.AddRange(New Object() {"", "現金集金", "振込", "自動引落し(ゆうちょ銀行)", "自動引落し(りそな銀行)", "その他(他引落しシステム)"})
		Me.ComboBox4.Location = New System.Drawing.Point(410, 18)
		Me.ComboBox4.Name = "ComboBox4"
		Me.ComboBox4.Size = New System.Drawing.Size(121, 20)
		Me.ComboBox4.TabIndex = 5
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.Label9)
		Me.GroupBox5.Controls.Add(Me.CheckBox15)
		Me.GroupBox5.Controls.Add(Me.Button2)
		Me.GroupBox5.Controls.Add(Me.CheckBox14)
		Me.GroupBox5.Controls.Add(Me.CheckBox13)
		Me.GroupBox5.Controls.Add(Me.CheckBox12)
		Me.GroupBox5.Controls.Add(Me.CheckBox11)
		Me.GroupBox5.Controls.Add(Me.CheckBox10)
		Me.GroupBox5.Controls.Add(Me.CheckBox9)
		Me.GroupBox5.Controls.Add(Me.CheckBox8)
		Me.GroupBox5.Controls.Add(Me.CheckBox7)
		Me.GroupBox5.Controls.Add(Me.CheckBox6)
		Me.GroupBox5.Controls.Add(Me.CheckBox4)
		Me.GroupBox5.Location = New System.Drawing.Point(747, 335)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(809, 73)
		Me.GroupBox5.TabIndex = 5
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "自社サービス種類"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.ForeColor = System.Drawing.Color.Maroon
		Me.Label9.Location = New System.Drawing.Point(750, 23)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(49, 12)
		Me.Label9.TabIndex = 15
		Me.Label9.Text = "(×自社)"
		'
		'CheckBox15
		'
		Me.CheckBox15.AutoSize = True
		Me.CheckBox15.Location = New System.Drawing.Point(644, 22)
		Me.CheckBox15.Name = "CheckBox15"
		Me.CheckBox15.Size = New System.Drawing.Size(110, 16)
		Me.CheckBox15.TabIndex = 14
		Me.CheckBox15.Text = "73.小規模多機能"
		Me.CheckBox15.UseVisualStyleBackColor = True
		'
		'Button2
		'
		Me.Button2.Location = New System.Drawing.Point(644, 44)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(155, 23)
		Me.Button2.TabIndex = 13
		Me.Button2.Text = "全てチェックする"
		Me.Button2.UseVisualStyleBackColor = True
		'
		'CheckBox14
		'
		Me.CheckBox14.AutoSize = True
		Me.CheckBox14.Location = New System.Drawing.Point(441, 44)
		Me.CheckBox14.Name = "CheckBox14"
		Me.CheckBox14.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox14.TabIndex = 12
		Me.CheckBox14.Text = "72.認知通所"
		Me.CheckBox14.UseVisualStyleBackColor = True
		'
		'CheckBox13
		'
		Me.CheckBox13.AutoSize = True
		Me.CheckBox13.Location = New System.Drawing.Point(228, 44)
		Me.CheckBox13.Name = "CheckBox13"
		Me.CheckBox13.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox13.TabIndex = 11
		Me.CheckBox13.Text = "71.夜間訪問"
		Me.CheckBox13.UseVisualStyleBackColor = True
		'
		'CheckBox12
		'
		Me.CheckBox12.AutoSize = True
		Me.CheckBox12.Location = New System.Drawing.Point(122, 44)
		Me.CheckBox12.Name = "CheckBox12"
		Me.CheckBox12.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox12.TabIndex = 10
		Me.CheckBox12.Text = "31.居宅療養"
		Me.CheckBox12.UseVisualStyleBackColor = True
		'
		'CheckBox11
		'
		Me.CheckBox11.AutoSize = True
		Me.CheckBox11.Location = New System.Drawing.Point(15, 44)
		Me.CheckBox11.Name = "CheckBox11"
		Me.CheckBox11.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox11.TabIndex = 9
		Me.CheckBox11.Text = "17.福祉用具"
		Me.CheckBox11.UseVisualStyleBackColor = True
		'
		'CheckBox10
		'
		Me.CheckBox10.AutoSize = True
		Me.CheckBox10.Location = New System.Drawing.Point(547, 22)
		Me.CheckBox10.Name = "CheckBox10"
		Me.CheckBox10.Size = New System.Drawing.Size(79, 16)
		Me.CheckBox10.TabIndex = 8
		Me.CheckBox10.Text = "16.通所リハ"
		Me.CheckBox10.UseVisualStyleBackColor = True
		'
		'CheckBox9
		'
		Me.CheckBox9.AutoSize = True
		Me.CheckBox9.Location = New System.Drawing.Point(441, 22)
		Me.CheckBox9.Name = "CheckBox9"
		Me.CheckBox9.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox9.TabIndex = 7
		Me.CheckBox9.Text = "15.通所介護"
		Me.CheckBox9.UseVisualStyleBackColor = True
		'
		'CheckBox8
		'
		Me.CheckBox8.AutoSize = True
		Me.CheckBox8.Location = New System.Drawing.Point(329, 22)
		Me.CheckBox8.Name = "CheckBox8"
		Me.CheckBox8.Size = New System.Drawing.Size(79, 16)
		Me.CheckBox8.TabIndex = 6
		Me.CheckBox8.Text = "14.訪問リハ"
		Me.CheckBox8.UseVisualStyleBackColor = True
		'
		'CheckBox7
		'
		Me.CheckBox7.AutoSize = True
		Me.CheckBox7.Location = New System.Drawing.Point(228, 22)
		Me.CheckBox7.Name = "CheckBox7"
		Me.CheckBox7.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox7.TabIndex = 5
		Me.CheckBox7.Text = "13.訪問看護"
		Me.CheckBox7.UseVisualStyleBackColor = True
		'
		'CheckBox6
		'
		Me.CheckBox6.AutoSize = True
		Me.CheckBox6.Location = New System.Drawing.Point(122, 22)
		Me.CheckBox6.Name = "CheckBox6"
		Me.CheckBox6.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox6.TabIndex = 4
		Me.CheckBox6.Text = "12.訪問入浴"
		Me.CheckBox6.UseVisualStyleBackColor = True
		'
		'CheckBox4
		'
		Me.CheckBox4.AutoSize = True
		Me.CheckBox4.Location = New System.Drawing.Point(15, 22)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox4.TabIndex = 3
		Me.CheckBox4.Text = "11.訪問介護"
		Me.CheckBox4.UseVisualStyleBackColor = True
		'
		'grp特定条件の利用者作成
		'
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox22)
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox21)
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox20)
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox19)
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox18)
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox17)
		Me.grp特定条件の利用者作成.Controls.Add(Me.CheckBox16)
		Me.grp特定条件の利用者作成.ForeColor = System.Drawing.Color.Green
		Me.grp特定条件の利用者作成.Location = New System.Drawing.Point(730, 101)
		Me.grp特定条件の利用者作成.Name = "grp特定条件の利用者作成"
		Me.grp特定条件の利用者作成.Size = New System.Drawing.Size(288, 228)
		Me.grp特定条件の利用者作成.TabIndex = 6
		Me.grp特定条件の利用者作成.TabStop = False
		Me.grp特定条件の利用者作成.Text = "(非表示中)特定条件の利用者作成"
		Me.grp特定条件の利用者作成.Visible = False
		'
		'CheckBox22
		'
		Me.CheckBox22.AutoSize = True
		Me.CheckBox22.Location = New System.Drawing.Point(142, 0)
		Me.CheckBox22.Name = "CheckBox22"
		Me.CheckBox22.Size = New System.Drawing.Size(85, 16)
		Me.CheckBox22.TabIndex = 7
		Me.CheckBox22.Text = "全てにチェック"
		Me.CheckBox22.UseVisualStyleBackColor = True
		'
		'CheckBox21
		'
		Me.CheckBox21.AutoSize = True
		Me.CheckBox21.Location = New System.Drawing.Point(17, 136)
		Me.CheckBox21.Name = "CheckBox21"
		Me.CheckBox21.Size = New System.Drawing.Size(265, 16)
		Me.CheckBox21.TabIndex = 8
		Me.CheckBox21.Text = "区分変更(要介護２→要介護５)　い介介　ｲｶｲｶｲ"
		Me.CheckBox21.UseVisualStyleBackColor = True
		'
		'CheckBox20
		'
		Me.CheckBox20.AutoSize = True
		Me.CheckBox20.Location = New System.Drawing.Point(17, 114)
		Me.CheckBox20.Name = "CheckBox20"
		Me.CheckBox20.Size = New System.Drawing.Size(258, 16)
		Me.CheckBox20.TabIndex = 7
		Me.CheckBox20.Text = "区分変更(要介護３→要支援１)　い介支　ｲｶｲｼ"
		Me.CheckBox20.UseVisualStyleBackColor = True
		'
		'CheckBox19
		'
		Me.CheckBox19.AutoSize = True
		Me.CheckBox19.Location = New System.Drawing.Point(17, 92)
		Me.CheckBox19.Name = "CheckBox19"
		Me.CheckBox19.Size = New System.Drawing.Size(258, 16)
		Me.CheckBox19.TabIndex = 6
		Me.CheckBox19.Text = "区分変更(要支援２→要介護１)　い支介　ｲｼｶｲ"
		Me.CheckBox19.UseVisualStyleBackColor = True
		'
		'CheckBox18
		'
		Me.CheckBox18.AutoSize = True
		Me.CheckBox18.Location = New System.Drawing.Point(17, 70)
		Me.CheckBox18.Name = "CheckBox18"
		Me.CheckBox18.Size = New System.Drawing.Size(251, 16)
		Me.CheckBox18.TabIndex = 5
		Me.CheckBox18.Text = "区分変更(要支援１→要支援２)　い支支　ｲｼｼ"
		Me.CheckBox18.UseVisualStyleBackColor = True
		'
		'CheckBox17
		'
		Me.CheckBox17.AutoSize = True
		Me.CheckBox17.Location = New System.Drawing.Point(17, 26)
		Me.CheckBox17.Name = "CheckBox17"
		Me.CheckBox17.Size = New System.Drawing.Size(152, 16)
		Me.CheckBox17.TabIndex = 4
		Me.CheckBox17.Text = "生保併用　あ生保　ｱｾｲﾎ"
		Me.CheckBox17.UseVisualStyleBackColor = True
		'
		'CheckBox16
		'
		Me.CheckBox16.AutoSize = True
		Me.CheckBox16.Location = New System.Drawing.Point(17, 48)
		Me.CheckBox16.Name = "CheckBox16"
		Me.CheckBox16.Size = New System.Drawing.Size(225, 16)
		Me.CheckBox16.TabIndex = 3
		Me.CheckBox16.Text = "生保単独(被保先頭'H')　あ単独　ｱｾｲﾀﾝ"
		Me.CheckBox16.UseVisualStyleBackColor = True
		'
		'btn複合型サービス
		'
		Me.btn複合型サービス.Location = New System.Drawing.Point(671, 414)
		Me.btn複合型サービス.Name = "btn複合型サービス"
		Me.btn複合型サービス.Size = New System.Drawing.Size(155, 23)
		Me.btn複合型サービス.TabIndex = 14
		Me.btn複合型サービス.Text = "【複合型サービス】 ケース"
		Me.btn複合型サービス.UseVisualStyleBackColor = True
		'
		'btn特定条件の利用者を生成
		'
		Me.btn特定条件の利用者を生成.Location = New System.Drawing.Point(499, 414)
		Me.btn特定条件の利用者を生成.Name = "btn特定条件の利用者を生成"
		Me.btn特定条件の利用者を生成.Size = New System.Drawing.Size(166, 23)
		Me.btn特定条件の利用者を生成.TabIndex = 15
		Me.btn特定条件の利用者を生成.Text = "【訪問看護(定期巡回)】 ケース"
		Me.btn特定条件の利用者を生成.UseVisualStyleBackColor = True
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.CheckBox53)
		Me.GroupBox6.Controls.Add(Me.CheckBox52)
		Me.GroupBox6.Controls.Add(Me.CheckBox51)
		Me.GroupBox6.Controls.Add(Me.CheckBox50)
		Me.GroupBox6.Controls.Add(Me.CheckBox43)
		Me.GroupBox6.Controls.Add(Me.CheckBox42)
		Me.GroupBox6.Controls.Add(Me.CheckBox49)
		Me.GroupBox6.Controls.Add(Me.CheckBox48)
		Me.GroupBox6.Controls.Add(Me.Panel1)
		Me.GroupBox6.Controls.Add(Me.CheckBox47)
		Me.GroupBox6.Controls.Add(Me.CheckBox41)
		Me.GroupBox6.Controls.Add(Me.CheckBox40)
		Me.GroupBox6.Controls.Add(Me.CheckBox46)
		Me.GroupBox6.Controls.Add(Me.CheckBox39)
		Me.GroupBox6.Controls.Add(Me.CheckBox38)
		Me.GroupBox6.Controls.Add(Me.CheckBox45)
		Me.GroupBox6.Controls.Add(Me.CheckBox37)
		Me.GroupBox6.Controls.Add(Me.CheckBox44)
		Me.GroupBox6.Controls.Add(Me.CheckBox36)
		Me.GroupBox6.Controls.Add(Me.CheckBox35)
		Me.GroupBox6.Controls.Add(Me.CheckBox34)
		Me.GroupBox6.Controls.Add(Me.CheckBox33)
		Me.GroupBox6.Controls.Add(Me.CheckBox32)
		Me.GroupBox6.Controls.Add(Me.CheckBox31)
		Me.GroupBox6.Controls.Add(Me.CheckBox30)
		Me.GroupBox6.Controls.Add(Me.CheckBox29)
		Me.GroupBox6.Controls.Add(Me.CheckBox28)
		Me.GroupBox6.Controls.Add(Me.CheckBox27)
		Me.GroupBox6.Controls.Add(Me.CheckBox26)
		Me.GroupBox6.Controls.Add(Me.CheckBox25)
		Me.GroupBox6.Controls.Add(Me.CheckBox24)
		Me.GroupBox6.Controls.Add(Me.Button3)
		Me.GroupBox6.Controls.Add(Me.CheckBox23)
		Me.GroupBox6.Location = New System.Drawing.Point(27, 443)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(809, 155)
		Me.GroupBox6.TabIndex = 16
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "平成26年度4月版"
		'
		'CheckBox53
		'
		Me.CheckBox53.AutoSize = True
		Me.CheckBox53.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox53.Location = New System.Drawing.Point(224, 131)
		Me.CheckBox53.Name = "CheckBox53"
		Me.CheckBox53.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox53.TabIndex = 47
		Me.CheckBox53.Text = "26.予短期医療"
		Me.CheckBox53.UseVisualStyleBackColor = True
		'
		'CheckBox52
		'
		Me.CheckBox52.AutoSize = True
		Me.CheckBox52.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox52.Location = New System.Drawing.Point(120, 131)
		Me.CheckBox52.Name = "CheckBox52"
		Me.CheckBox52.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox52.TabIndex = 46
		Me.CheckBox52.Text = "25.予短期老健"
		Me.CheckBox52.UseVisualStyleBackColor = True
		'
		'CheckBox51
		'
		Me.CheckBox51.AutoSize = True
		Me.CheckBox51.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox51.Location = New System.Drawing.Point(16, 131)
		Me.CheckBox51.Name = "CheckBox51"
		Me.CheckBox51.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox51.TabIndex = 45
		Me.CheckBox51.Text = "24.予短期生活"
		Me.CheckBox51.UseVisualStyleBackColor = True
		'
		'CheckBox50
		'
		Me.CheckBox50.AutoSize = True
		Me.CheckBox50.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox50.Location = New System.Drawing.Point(224, 111)
		Me.CheckBox50.Name = "CheckBox50"
		Me.CheckBox50.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox50.TabIndex = 44
		Me.CheckBox50.Text = "23.短期医療"
		Me.CheckBox50.UseVisualStyleBackColor = True
		'
		'CheckBox43
		'
		Me.CheckBox43.AutoSize = True
		Me.CheckBox43.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox43.Location = New System.Drawing.Point(120, 111)
		Me.CheckBox43.Name = "CheckBox43"
		Me.CheckBox43.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox43.TabIndex = 43
		Me.CheckBox43.Text = "22.短期老健"
		Me.CheckBox43.UseVisualStyleBackColor = True
		'
		'CheckBox42
		'
		Me.CheckBox42.AutoSize = True
		Me.CheckBox42.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox42.Location = New System.Drawing.Point(15, 111)
		Me.CheckBox42.Name = "CheckBox42"
		Me.CheckBox42.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox42.TabIndex = 42
		Me.CheckBox42.Text = "21.短期生活"
		Me.CheckBox42.UseVisualStyleBackColor = True
		'
		'CheckBox49
		'
		Me.CheckBox49.AutoSize = True
		Me.CheckBox49.Location = New System.Drawing.Point(328, 58)
		Me.CheckBox49.Name = "CheckBox49"
		Me.CheckBox49.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox49.TabIndex = 41
		Me.CheckBox49.Text = "34.予居宅療養"
		Me.CheckBox49.UseVisualStyleBackColor = True
		'
		'CheckBox48
		'
		Me.CheckBox48.AutoSize = True
		Me.CheckBox48.Location = New System.Drawing.Point(224, 58)
		Me.CheckBox48.Name = "CheckBox48"
		Me.CheckBox48.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox48.TabIndex = 40
		Me.CheckBox48.Text = "31.居宅療養"
		Me.CheckBox48.UseVisualStyleBackColor = True
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Panel1.Location = New System.Drawing.Point(14, 102)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(785, 1)
		Me.Panel1.TabIndex = 39
		'
		'CheckBox47
		'
		Me.CheckBox47.AutoSize = True
		Me.CheckBox47.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox47.Location = New System.Drawing.Point(536, 111)
		Me.CheckBox47.Name = "CheckBox47"
		Me.CheckBox47.Size = New System.Drawing.Size(110, 16)
		Me.CheckBox47.TabIndex = 38
		Me.CheckBox47.Text = "28.地域特定短期"
		Me.CheckBox47.UseVisualStyleBackColor = True
		'
		'CheckBox41
		'
		Me.CheckBox41.AutoSize = True
		Me.CheckBox41.Location = New System.Drawing.Point(536, 80)
		Me.CheckBox41.Name = "CheckBox41"
		Me.CheckBox41.Size = New System.Drawing.Size(111, 16)
		Me.CheckBox41.TabIndex = 32
		Me.CheckBox41.Text = "77.複合型サービス"
		Me.CheckBox41.UseVisualStyleBackColor = True
		'
		'CheckBox40
		'
		Me.CheckBox40.AutoSize = True
		Me.CheckBox40.Location = New System.Drawing.Point(345, 80)
		Me.CheckBox40.Name = "CheckBox40"
		Me.CheckBox40.Size = New System.Drawing.Size(122, 16)
		Me.CheckBox40.TabIndex = 31
		Me.CheckBox40.Text = "75.予小規模多機能"
		Me.CheckBox40.UseVisualStyleBackColor = True
		'
		'CheckBox46
		'
		Me.CheckBox46.AutoSize = True
		Me.CheckBox46.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox46.Location = New System.Drawing.Point(432, 111)
		Me.CheckBox46.Name = "CheckBox46"
		Me.CheckBox46.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox46.TabIndex = 37
		Me.CheckBox46.Text = "27.特定短期"
		Me.CheckBox46.UseVisualStyleBackColor = True
		'
		'CheckBox39
		'
		Me.CheckBox39.AutoSize = True
		Me.CheckBox39.Location = New System.Drawing.Point(224, 80)
		Me.CheckBox39.Name = "CheckBox39"
		Me.CheckBox39.Size = New System.Drawing.Size(110, 16)
		Me.CheckBox39.TabIndex = 30
		Me.CheckBox39.Text = "73.小規模多機能"
		Me.CheckBox39.UseVisualStyleBackColor = True
		'
		'CheckBox38
		'
		Me.CheckBox38.AutoSize = True
		Me.CheckBox38.Location = New System.Drawing.Point(120, 80)
		Me.CheckBox38.Name = "CheckBox38"
		Me.CheckBox38.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox38.TabIndex = 29
		Me.CheckBox38.Text = "76.定期巡回"
		Me.CheckBox38.UseVisualStyleBackColor = True
		'
		'CheckBox45
		'
		Me.CheckBox45.AutoSize = True
		Me.CheckBox45.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox45.Location = New System.Drawing.Point(328, 131)
		Me.CheckBox45.Name = "CheckBox45"
		Me.CheckBox45.Size = New System.Drawing.Size(90, 16)
		Me.CheckBox45.TabIndex = 36
		Me.CheckBox45.Text = "39.予GH短期"
		Me.CheckBox45.UseVisualStyleBackColor = True
		'
		'CheckBox37
		'
		Me.CheckBox37.AutoSize = True
		Me.CheckBox37.Location = New System.Drawing.Point(120, 58)
		Me.CheckBox37.Name = "CheckBox37"
		Me.CheckBox37.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox37.TabIndex = 28
		Me.CheckBox37.Text = "74.予認知通所"
		Me.CheckBox37.UseVisualStyleBackColor = True
		'
		'CheckBox44
		'
		Me.CheckBox44.AutoSize = True
		Me.CheckBox44.ForeColor = System.Drawing.Color.Maroon
		Me.CheckBox44.Location = New System.Drawing.Point(328, 109)
		Me.CheckBox44.Name = "CheckBox44"
		Me.CheckBox44.Size = New System.Drawing.Size(78, 16)
		Me.CheckBox44.TabIndex = 35
		Me.CheckBox44.Text = "38.GH短期"
		Me.CheckBox44.UseVisualStyleBackColor = True
		'
		'CheckBox36
		'
		Me.CheckBox36.AutoSize = True
		Me.CheckBox36.Location = New System.Drawing.Point(15, 60)
		Me.CheckBox36.Name = "CheckBox36"
		Me.CheckBox36.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox36.TabIndex = 27
		Me.CheckBox36.Text = "72.認知通所"
		Me.CheckBox36.UseVisualStyleBackColor = True
		'
		'CheckBox35
		'
		Me.CheckBox35.AutoSize = True
		Me.CheckBox35.Location = New System.Drawing.Point(15, 80)
		Me.CheckBox35.Name = "CheckBox35"
		Me.CheckBox35.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox35.TabIndex = 26
		Me.CheckBox35.Text = "71.夜間訪問"
		Me.CheckBox35.UseVisualStyleBackColor = True
		'
		'CheckBox34
		'
		Me.CheckBox34.AutoSize = True
		Me.CheckBox34.Location = New System.Drawing.Point(536, 40)
		Me.CheckBox34.Name = "CheckBox34"
		Me.CheckBox34.Size = New System.Drawing.Size(91, 16)
		Me.CheckBox34.TabIndex = 25
		Me.CheckBox34.Text = "66.予通所リハ"
		Me.CheckBox34.UseVisualStyleBackColor = True
		'
		'CheckBox33
		'
		Me.CheckBox33.AutoSize = True
		Me.CheckBox33.Location = New System.Drawing.Point(432, 40)
		Me.CheckBox33.Name = "CheckBox33"
		Me.CheckBox33.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox33.TabIndex = 24
		Me.CheckBox33.Text = "65.予通所介護"
		Me.CheckBox33.UseVisualStyleBackColor = True
		'
		'CheckBox32
		'
		Me.CheckBox32.AutoSize = True
		Me.CheckBox32.Location = New System.Drawing.Point(328, 40)
		Me.CheckBox32.Name = "CheckBox32"
		Me.CheckBox32.Size = New System.Drawing.Size(91, 16)
		Me.CheckBox32.TabIndex = 23
		Me.CheckBox32.Text = "64.予訪問リハ"
		Me.CheckBox32.UseVisualStyleBackColor = True
		'
		'CheckBox31
		'
		Me.CheckBox31.AutoSize = True
		Me.CheckBox31.Location = New System.Drawing.Point(224, 40)
		Me.CheckBox31.Name = "CheckBox31"
		Me.CheckBox31.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox31.TabIndex = 22
		Me.CheckBox31.Text = "63.予訪問看護"
		Me.CheckBox31.UseVisualStyleBackColor = True
		'
		'CheckBox30
		'
		Me.CheckBox30.AutoSize = True
		Me.CheckBox30.Location = New System.Drawing.Point(120, 40)
		Me.CheckBox30.Name = "CheckBox30"
		Me.CheckBox30.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox30.TabIndex = 21
		Me.CheckBox30.Text = "62.予訪問入浴"
		Me.CheckBox30.UseVisualStyleBackColor = True
		'
		'CheckBox29
		'
		Me.CheckBox29.AutoSize = True
		Me.CheckBox29.Location = New System.Drawing.Point(16, 40)
		Me.CheckBox29.Name = "CheckBox29"
		Me.CheckBox29.Size = New System.Drawing.Size(98, 16)
		Me.CheckBox29.TabIndex = 20
		Me.CheckBox29.Text = "61.予訪問介護"
		Me.CheckBox29.UseVisualStyleBackColor = True
		'
		'CheckBox28
		'
		Me.CheckBox28.AutoSize = True
		Me.CheckBox28.Location = New System.Drawing.Point(536, 22)
		Me.CheckBox28.Name = "CheckBox28"
		Me.CheckBox28.Size = New System.Drawing.Size(79, 16)
		Me.CheckBox28.TabIndex = 19
		Me.CheckBox28.Text = "16.通所リハ"
		Me.CheckBox28.UseVisualStyleBackColor = True
		'
		'CheckBox27
		'
		Me.CheckBox27.AutoSize = True
		Me.CheckBox27.Location = New System.Drawing.Point(432, 22)
		Me.CheckBox27.Name = "CheckBox27"
		Me.CheckBox27.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox27.TabIndex = 18
		Me.CheckBox27.Text = "15.通所介護"
		Me.CheckBox27.UseVisualStyleBackColor = True
		'
		'CheckBox26
		'
		Me.CheckBox26.AutoSize = True
		Me.CheckBox26.Location = New System.Drawing.Point(328, 22)
		Me.CheckBox26.Name = "CheckBox26"
		Me.CheckBox26.Size = New System.Drawing.Size(79, 16)
		Me.CheckBox26.TabIndex = 17
		Me.CheckBox26.Text = "14.訪問リハ"
		Me.CheckBox26.UseVisualStyleBackColor = True
		'
		'CheckBox25
		'
		Me.CheckBox25.AutoSize = True
		Me.CheckBox25.Location = New System.Drawing.Point(224, 22)
		Me.CheckBox25.Name = "CheckBox25"
		Me.CheckBox25.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox25.TabIndex = 16
		Me.CheckBox25.Text = "13.訪問看護"
		Me.CheckBox25.UseVisualStyleBackColor = True
		'
		'CheckBox24
		'
		Me.CheckBox24.AutoSize = True
		Me.CheckBox24.Location = New System.Drawing.Point(120, 22)
		Me.CheckBox24.Name = "CheckBox24"
		Me.CheckBox24.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox24.TabIndex = 15
		Me.CheckBox24.Text = "12.訪問入浴"
		Me.CheckBox24.UseVisualStyleBackColor = True
		'
		'Button3
		'
		Me.Button3.Location = New System.Drawing.Point(644, 11)
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(155, 23)
		Me.Button3.TabIndex = 14
		Me.Button3.Text = "テストデータ自動生成"
		Me.Button3.UseVisualStyleBackColor = True
		'
		'CheckBox23
		'
		Me.CheckBox23.AutoSize = True
		Me.CheckBox23.Location = New System.Drawing.Point(16, 22)
		Me.CheckBox23.Name = "CheckBox23"
		Me.CheckBox23.Size = New System.Drawing.Size(86, 16)
		Me.CheckBox23.TabIndex = 4
		Me.CheckBox23.Text = "11.訪問介護"
		Me.CheckBox23.UseVisualStyleBackColor = True
		'
		'btnトータルテストデータ複写
		'
		Me.btnトータルテストデータ複写.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnトータルテストデータ複写.ForeColor = System.Drawing.Color.Black
		Me.btnトータルテストデータ複写.Location = New System.Drawing.Point(115, 21)
		Me.btnトータルテストデータ複写.Name = "btnトータルテストデータ複写"
		Me.btnトータルテストデータ複写.Size = New System.Drawing.Size(86, 23)
		Me.btnトータルテストデータ複写.TabIndex = 17
		Me.btnトータルテストデータ複写.Text = "更新する"
		Me.btnトータルテストデータ複写.UseVisualStyleBackColor = True
		'
		'grpトータルテスト年月更新
		'
		Me.grpトータルテスト年月更新.Controls.Add(Me.chkトータルテスト年月更新_表示)
		Me.grpトータルテスト年月更新.Controls.Add(Me.btn更新テーブル_全チェック)
		Me.grpトータルテスト年月更新.Controls.Add(Me.chkテーブル名称1)
		Me.grpトータルテスト年月更新.Controls.Add(Me.Panel2)
		Me.grpトータルテスト年月更新.Controls.Add(Me.lbl実績開始年月)
		Me.grpトータルテスト年月更新.Controls.Add(Me.Label3)
		Me.grpトータルテスト年月更新.Controls.Add(Me.Label2)
		Me.grpトータルテスト年月更新.Controls.Add(Me.btnトータルテストデータ複写)
		Me.grpトータルテスト年月更新.Controls.Add(Me.txt複写月数)
		Me.grpトータルテスト年月更新.ForeColor = System.Drawing.Color.Maroon
		Me.grpトータルテスト年月更新.Location = New System.Drawing.Point(514, 27)
		Me.grpトータルテスト年月更新.Name = "grpトータルテスト年月更新"
		Me.grpトータルテスト年月更新.Size = New System.Drawing.Size(322, 302)
		Me.grpトータルテスト年月更新.TabIndex = 18
		Me.grpトータルテスト年月更新.TabStop = False
		Me.grpトータルテスト年月更新.Text = "【トータルテスト】年月更新"
		'
		'chkトータルテスト年月更新_表示
		'
		Me.chkトータルテスト年月更新_表示.AutoSize = True
		Me.chkトータルテスト年月更新_表示.Location = New System.Drawing.Point(6, -1)
		Me.chkトータルテスト年月更新_表示.Name = "chkトータルテスト年月更新_表示"
		Me.chkトータルテスト年月更新_表示.Size = New System.Drawing.Size(146, 16)
		Me.chkトータルテスト年月更新_表示.TabIndex = 44
		Me.chkトータルテスト年月更新_表示.Text = "【トータルテスト】年月更新"
		Me.chkトータルテスト年月更新_表示.UseVisualStyleBackColor = True
		'
		'btn更新テーブル_全チェック
		'
		Me.btn更新テーブル_全チェック.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btn更新テーブル_全チェック.ForeColor = System.Drawing.Color.Black
		Me.btn更新テーブル_全チェック.Location = New System.Drawing.Point(226, 20)
		Me.btn更新テーブル_全チェック.Name = "btn更新テーブル_全チェック"
		Me.btn更新テーブル_全チェック.Size = New System.Drawing.Size(86, 23)
		Me.btn更新テーブル_全チェック.TabIndex = 42
		Me.btn更新テーブル_全チェック.Text = "全チェックなし"
		Me.btn更新テーブル_全チェック.UseVisualStyleBackColor = True
		'
		'chkテーブル名称1
		'
		Me.chkテーブル名称1.AutoSize = True
		Me.chkテーブル名称1.ForeColor = System.Drawing.Color.Black
		Me.chkテーブル名称1.Location = New System.Drawing.Point(15, 82)
		Me.chkテーブル名称1.Name = "chkテーブル名称1"
		Me.chkテーブル名称1.Size = New System.Drawing.Size(312, 16)
		Me.chkテーブル名称1.TabIndex = 41
		Me.chkテーブル名称1.Text = "テーブル名(メソッドで更新テーブル名チェックボックス自動作成)"
		Me.chkテーブル名称1.UseVisualStyleBackColor = True
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
		Me.Panel2.Location = New System.Drawing.Point(15, 72)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(294, 1)
		Me.Panel2.TabIndex = 40
		'
		'lbl実績開始年月
		'
		Me.lbl実績開始年月.AutoSize = True
		Me.lbl実績開始年月.ForeColor = System.Drawing.Color.Black
		Me.lbl実績開始年月.Location = New System.Drawing.Point(100, 53)
		Me.lbl実績開始年月.Name = "lbl実績開始年月"
		Me.lbl実績開始年月.Size = New System.Drawing.Size(103, 12)
		Me.lbl実績開始年月.TabIndex = 22
		Me.lbl実績開始年月.Text = "平成YY年MM月から"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(15, 53)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(83, 12)
		Me.Label3.TabIndex = 21
		Me.Label3.Text = "実績開始年月："
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(66, 26)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(47, 12)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "ヶ月後へ"
		'
		'txt複写月数
		'
		Me.txt複写月数.ForeColor = System.Drawing.Color.Maroon
		Me.txt複写月数.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txt複写月数.Location = New System.Drawing.Point(15, 22)
		Me.txt複写月数.Name = "txt複写月数"
		Me.txt複写月数.Size = New System.Drawing.Size(45, 19)
		Me.txt複写月数.TabIndex = 19
		'
		'dlg利用者追加
		'
		Me.AcceptButton = Me.OK_Button
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.CancelButton = Me.Cancel_Button
		Me.ClientSize = New System.Drawing.Size(851, 642)
		Me.Controls.Add(Me.Button4)
		Me.Controls.Add(Me.grpトータルテスト年月更新)
		Me.Controls.Add(Me.GroupBox6)
		Me.Controls.Add(Me.btn特定条件の利用者を生成)
		Me.Controls.Add(Me.btn複合型サービス)
		Me.Controls.Add(Me.grp特定条件の利用者作成)
		Me.Controls.Add(Me.GroupBox5)
		Me.Controls.Add(Me.GroupBox4)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlg利用者追加"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "利用者追加"
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.grp特定条件の利用者作成.ResumeLayout(False)
		Me.grp特定条件の利用者作成.PerformLayout()
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me.grpトータルテスト年月更新.ResumeLayout(False)
		Me.grpトータルテスト年月更新.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
