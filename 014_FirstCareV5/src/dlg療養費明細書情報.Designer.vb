Partial Class dlg療養費明細書情報
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbl精神指示期間 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tbl指示期間 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt主治医の氏名 = New System.Windows.Forms.TextBox()
        Me.txt主治医の属する医療機関の名称 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btn疾病コード一覧 = New System.Windows.Forms.Button()
        Me.txt心身の状態 = New System.Windows.Forms.TextBox()
        Me.txt該当する疾病等 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.rdo基準告示第２の１に規定する疾病等の有無_1 = New System.Windows.Forms.RadioButton()
        Me.rdo基準告示第２の１に規定する疾病等の有無_3 = New System.Windows.Forms.RadioButton()
        Me.rdo基準告示第２の１に規定する疾病等の有無_2 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rdo基準告示第２の１に規定する疾病等の有無_0 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt主たる傷病名_別途 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chk特記_30区オ = New System.Windows.Forms.CheckBox()
        Me.chk特記_29区エ = New System.Windows.Forms.CheckBox()
        Me.chk特記_28区ウ = New System.Windows.Forms.CheckBox()
        Me.chk特記_27区イ = New System.Windows.Forms.CheckBox()
        Me.chk特記_26区ア = New System.Windows.Forms.CheckBox()
        Me.chk特記_21高半 = New System.Windows.Forms.CheckBox()
        Me.chk特記_20二割 = New System.Windows.Forms.CheckBox()
        Me.txt特記_その他 = New System.Windows.Forms.TextBox()
        Me.chk特記_19低所 = New System.Windows.Forms.CheckBox()
        Me.chk特記_18一般 = New System.Windows.Forms.CheckBox()
        Me.chk特記_17上位 = New System.Windows.Forms.CheckBox()
        Me.chk特記_16長２ = New System.Windows.Forms.CheckBox()
        Me.chk特記_10第三 = New System.Windows.Forms.CheckBox()
        Me.chk特記_04後保 = New System.Windows.Forms.CheckBox()
        Me.chk特記_02長 = New System.Windows.Forms.CheckBox()
        Me.chk特記_01公 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdo職務上の事由_3 = New System.Windows.Forms.RadioButton()
        Me.rdo職務上の事由_2 = New System.Windows.Forms.RadioButton()
        Me.rdo職務上の事由_1 = New System.Windows.Forms.RadioButton()
        Me.rdo職務上の事由_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rdo特別地域訪問看護加算_1 = New System.Windows.Forms.RadioButton()
        Me.rdo特別地域訪問看護加算_0 = New System.Windows.Forms.RadioButton()
        Me.textbox999 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.grp訪問終了の状況 = New System.Windows.Forms.GroupBox()
        Me.btnクリア_訪問終了の状況 = New System.Windows.Forms.Button()
        Me.rdo訪問終了の状況_5 = New System.Windows.Forms.RadioButton()
        Me.rdo訪問終了の状況_4 = New System.Windows.Forms.RadioButton()
        Me.rdo訪問終了の状況_3 = New System.Windows.Forms.RadioButton()
        Me.rdo訪問終了の状況_2 = New System.Windows.Forms.RadioButton()
        Me.rdo訪問終了の状況_1 = New System.Windows.Forms.RadioButton()
        Me.txt訪問終了の状況_その他 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.pnl特記注釈 = New System.Windows.Forms.Panel()
        Me.pnl特記_GAF = New System.Windows.Forms.Panel()
        Me.chk特記事項１０_GAF家族への訪問 = New System.Windows.Forms.CheckBox()
        Me.lblGAF判定値 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txt特記事項１０_GAF判定値 = New System.Windows.Forms.TextBox()
        Me.lblGAF判定日 = New System.Windows.Forms.Label()
        Me.chk特記事項１０_GAF = New System.Windows.Forms.CheckBox()
        Me.lbl特記10 = New System.Windows.Forms.Label()
        Me.lbl特記9 = New System.Windows.Forms.Label()
        Me.lbl特記8 = New System.Windows.Forms.Label()
        Me.lbl特記7 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btn住所取得 = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl特地１ = New System.Windows.Forms.Label()
        Me.lbl特地２ = New System.Windows.Forms.Label()
        Me.txt特記事項４_特地_片道時間 = New System.Windows.Forms.TextBox()
        Me.chk特記事項６_支援 = New System.Windows.Forms.CheckBox()
        Me.chk特記事項５_介 = New System.Windows.Forms.CheckBox()
        Me.chk特記事項３_従 = New System.Windows.Forms.CheckBox()
        Me.chk特記事項２_他２ = New System.Windows.Forms.CheckBox()
        Me.chk特記事項４_特地 = New System.Windows.Forms.CheckBox()
        Me.chk特記事項１_他１ = New System.Windows.Forms.CheckBox()
        Me.txt特記事項２_他２_所在地及び名称 = New System.Windows.Forms.TextBox()
        Me.txt特記事項１_他１_所在地及び名称 = New System.Windows.Forms.TextBox()
        Me.txt特記事項４_特地_利用者の住所 = New System.Windows.Forms.TextBox()
        Me.txt特記事項 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Clear_Button = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbl利用者名 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.grp高額療養費 = New System.Windows.Forms.GroupBox()
        Me.lbl公費負担額編集_設定状況 = New System.Windows.Forms.Label()
        Me.btn公費負担額編集 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txt負担金額_公費分 = New System.Windows.Forms.TextBox()
        Me.txt負担金額_一部負担金 = New System.Windows.Forms.TextBox()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.MyD特記事項１０_GAF判定日 = New FirstCareV5.MyDate()
        Me.MyD精神指示期間_前月跨ぎ_終了 = New FirstCareV5.MyDate()
        Me.MyD精神指示期間_前月跨ぎ_開始 = New FirstCareV5.MyDate()
        Me.MyD指示期間_前月跨ぎ_終了 = New FirstCareV5.MyDate()
        Me.MyD指示期間_前月跨ぎ_開始 = New FirstCareV5.MyDate()
        Me.MyD訪問開始年月日 = New FirstCareV5.MyDate()
        Me.MyT訪問終了時刻 = New FirstCareV5.MyTime()
        Me.MyD訪問終了年月日 = New FirstCareV5.MyDate()
        Me.MyD主治医への直近報告年月日 = New FirstCareV5.MyDate()
        Me.MyD精神指示期間1_終了 = New FirstCareV5.MyDate()
        Me.MyD精神指示期間1_開始 = New FirstCareV5.MyDate()
        Me.MyD精神指示期間2_開始 = New FirstCareV5.MyDate()
        Me.MyD精神指示期間2_終了 = New FirstCareV5.MyDate()
        Me.MyD精神特別指示1_開始 = New FirstCareV5.MyDate()
        Me.MyD精神特別指示1_終了 = New FirstCareV5.MyDate()
        Me.MyD精神特別指示2_開始 = New FirstCareV5.MyDate()
        Me.MyD精神特別指示2_終了 = New FirstCareV5.MyDate()
        Me.MyD指示期間2_終了 = New FirstCareV5.MyDate()
        Me.MyD特別指示２_終了 = New FirstCareV5.MyDate()
        Me.MyD指示期間2_開始 = New FirstCareV5.MyDate()
        Me.MyD指示期間_開始 = New FirstCareV5.MyDate()
        Me.MyD特別指示２_開始 = New FirstCareV5.MyDate()
        Me.MyD指示期間_終了 = New FirstCareV5.MyDate()
        Me.MyD特別指示１_開始 = New FirstCareV5.MyDate()
        Me.MyD特別指示１_終了 = New FirstCareV5.MyDate()
        Me.hist主たる傷病名３ = New FirstCareV5.MyHistoryCombo()
        Me.hist主たる傷病名２ = New FirstCareV5.MyHistoryCombo()
        Me.hist主たる傷病名１ = New FirstCareV5.MyHistoryCombo()
        Me.GroupBox1.SuspendLayout()
        Me.tbl精神指示期間.SuspendLayout()
        Me.tbl指示期間.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grp訪問終了の状況.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.pnl特記注釈.SuspendLayout()
        Me.pnl特記_GAF.SuspendLayout()
        Me.grp高額療養費.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(820, 665)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(94, 21)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(926, 665)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "キャンセル"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbl精神指示期間)
        Me.GroupBox1.Controls.Add(Me.tbl指示期間)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txt主治医の氏名)
        Me.GroupBox1.Controls.Add(Me.txt主治医の属する医療機関の名称)
        Me.GroupBox1.Controls.Add(Me.hist主たる傷病名３)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.hist主たる傷病名２)
        Me.GroupBox1.Controls.Add(Me.hist主たる傷病名１)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt主たる傷病名_別途)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 589)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "指示書"
        '
        'tbl精神指示期間
        '
        Me.tbl精神指示期間.ColumnCount = 4
        Me.tbl精神指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.tbl精神指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 131.0!))
        Me.tbl精神指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tbl精神指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神指示期間1_終了, 3, 0)
        Me.tbl精神指示期間.Controls.Add(Me.Label33, 0, 2)
        Me.tbl精神指示期間.Controls.Add(Me.Label34, 2, 0)
        Me.tbl精神指示期間.Controls.Add(Me.Label32, 0, 0)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神指示期間1_開始, 1, 0)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神指示期間2_開始, 1, 1)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神指示期間2_終了, 3, 1)
        Me.tbl精神指示期間.Controls.Add(Me.Label36, 2, 1)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神特別指示1_開始, 1, 2)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神特別指示1_終了, 3, 2)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神特別指示2_開始, 1, 3)
        Me.tbl精神指示期間.Controls.Add(Me.MyD精神特別指示2_終了, 3, 3)
        Me.tbl精神指示期間.Controls.Add(Me.Label35, 2, 2)
        Me.tbl精神指示期間.Controls.Add(Me.Label37, 2, 3)
        Me.tbl精神指示期間.Location = New System.Drawing.Point(6, 425)
        Me.tbl精神指示期間.Name = "tbl精神指示期間"
        Me.tbl精神指示期間.RowCount = 4
        Me.tbl精神指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl精神指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl精神指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl精神指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl精神指示期間.Size = New System.Drawing.Size(395, 102)
        Me.tbl精神指示期間.TabIndex = 23
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Location = New System.Drawing.Point(3, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 25)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "精神特別指示期間"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label34.Location = New System.Drawing.Point(244, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(19, 24)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "～"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(104, 24)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "精神指示期間"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Location = New System.Drawing.Point(244, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(19, 25)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "～"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Location = New System.Drawing.Point(244, 49)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 25)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "～"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Location = New System.Drawing.Point(244, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(19, 28)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "～"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbl指示期間
        '
        Me.tbl指示期間.ColumnCount = 4
        Me.tbl指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.tbl指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl指示期間.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.tbl指示期間.Controls.Add(Me.Label18, 0, 0)
        Me.tbl指示期間.Controls.Add(Me.MyD指示期間2_終了, 3, 1)
        Me.tbl指示期間.Controls.Add(Me.Label17, 0, 2)
        Me.tbl指示期間.Controls.Add(Me.MyD特別指示２_終了, 3, 3)
        Me.tbl指示期間.Controls.Add(Me.Label22, 2, 1)
        Me.tbl指示期間.Controls.Add(Me.MyD指示期間2_開始, 1, 1)
        Me.tbl指示期間.Controls.Add(Me.MyD指示期間_開始, 1, 0)
        Me.tbl指示期間.Controls.Add(Me.Label19, 2, 0)
        Me.tbl指示期間.Controls.Add(Me.MyD特別指示２_開始, 1, 3)
        Me.tbl指示期間.Controls.Add(Me.MyD指示期間_終了, 3, 0)
        Me.tbl指示期間.Controls.Add(Me.MyD特別指示１_開始, 1, 2)
        Me.tbl指示期間.Controls.Add(Me.MyD特別指示１_終了, 3, 2)
        Me.tbl指示期間.Controls.Add(Me.Label20, 2, 2)
        Me.tbl指示期間.Controls.Add(Me.Label14, 2, 3)
        Me.tbl指示期間.Location = New System.Drawing.Point(6, 321)
        Me.tbl指示期間.Name = "tbl指示期間"
        Me.tbl指示期間.RowCount = 4
        Me.tbl指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl指示期間.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl指示期間.Size = New System.Drawing.Size(395, 100)
        Me.tbl指示期間.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 25)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "指示期間"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(3, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 25)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "特別指示期間　　"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Location = New System.Drawing.Point(245, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(17, 25)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "～"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Location = New System.Drawing.Point(245, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 25)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "～"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Location = New System.Drawing.Point(245, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 25)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "～"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(245, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 25)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "～"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 532)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 28)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "主治医の属する医療機関の名称"
        '
        'txt主治医の氏名
        '
        Me.txt主治医の氏名.BackColor = System.Drawing.Color.Honeydew
        Me.txt主治医の氏名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt主治医の氏名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt主治医の氏名.Location = New System.Drawing.Point(117, 557)
        Me.txt主治医の氏名.MaxLength = 29
        Me.txt主治医の氏名.Name = "txt主治医の氏名"
        Me.txt主治医の氏名.Size = New System.Drawing.Size(354, 19)
        Me.txt主治医の氏名.TabIndex = 8
        Me.txt主治医の氏名.Tag = "主治医の氏名,varchar,200"
        '
        'txt主治医の属する医療機関の名称
        '
        Me.txt主治医の属する医療機関の名称.BackColor = System.Drawing.Color.Honeydew
        Me.txt主治医の属する医療機関の名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt主治医の属する医療機関の名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt主治医の属する医療機関の名称.Location = New System.Drawing.Point(117, 532)
        Me.txt主治医の属する医療機関の名称.MaxLength = 29
        Me.txt主治医の属する医療機関の名称.Name = "txt主治医の属する医療機関の名称"
        Me.txt主治医の属する医療機関の名称.Size = New System.Drawing.Size(354, 19)
        Me.txt主治医の属する医療機関の名称.TabIndex = 7
        Me.txt主治医の属する医療機関の名称.Tag = "主治医の属する医療機関の名称,varchar,200"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 560)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "主治医の氏名："
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btn疾病コード一覧)
        Me.GroupBox4.Controls.Add(Me.txt心身の状態)
        Me.GroupBox4.Controls.Add(Me.txt該当する疾病等)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.rdo基準告示第２の１に規定する疾病等の有無_1)
        Me.GroupBox4.Controls.Add(Me.rdo基準告示第２の１に規定する疾病等の有無_3)
        Me.GroupBox4.Controls.Add(Me.rdo基準告示第２の１に規定する疾病等の有無_2)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.rdo基準告示第２の１に規定する疾病等の有無_0)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 128)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(479, 187)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "心身の状態"
        '
        'btn疾病コード一覧
        '
        Me.btn疾病コード一覧.AllowDrop = True
        Me.btn疾病コード一覧.CausesValidation = False
        Me.btn疾病コード一覧.Location = New System.Drawing.Point(99, 36)
        Me.btn疾病コード一覧.Name = "btn疾病コード一覧"
        Me.btn疾病コード一覧.Size = New System.Drawing.Size(89, 21)
        Me.btn疾病コード一覧.TabIndex = 29
        Me.btn疾病コード一覧.Text = "疾病コード一覧"
        Me.btn疾病コード一覧.UseVisualStyleBackColor = True
        '
        'txt心身の状態
        '
        Me.txt心身の状態.BackColor = System.Drawing.Color.Honeydew
        Me.txt心身の状態.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt心身の状態.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt心身の状態.Location = New System.Drawing.Point(10, 115)
        Me.txt心身の状態.MaxLength = 190
        Me.txt心身の状態.Multiline = True
        Me.txt心身の状態.Name = "txt心身の状態"
        Me.txt心身の状態.Size = New System.Drawing.Size(466, 66)
        Me.txt心身の状態.TabIndex = 28
        Me.txt心身の状態.Tag = "心身の状態,varchar,500"
        '
        'txt該当する疾病等
        '
        Me.txt該当する疾病等.BackColor = System.Drawing.SystemColors.Window
        Me.txt該当する疾病等.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt該当する疾病等.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt該当する疾病等.Location = New System.Drawing.Point(10, 62)
        Me.txt該当する疾病等.MaxLength = 200
        Me.txt該当する疾病等.Multiline = True
        Me.txt該当する疾病等.Name = "txt該当する疾病等"
        Me.txt該当する疾病等.Size = New System.Drawing.Size(423, 47)
        Me.txt該当する疾病等.TabIndex = 27
        Me.txt該当する疾病等.Tag = "該当する疾病等,varchar,200"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 41)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(84, 12)
        Me.Label42.TabIndex = 26
        Me.Label42.Text = "該当する疾病等"
        '
        'rdo基準告示第２の１に規定する疾病等の有無_1
        '
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.AutoSize = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.Location = New System.Drawing.Point(285, 18)
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.Name = "rdo基準告示第２の１に規定する疾病等の有無_1"
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.Size = New System.Drawing.Size(61, 16)
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.TabIndex = 1
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.TabStop = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.Tag = ""
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.Text = "2.別表8"
        Me.rdo基準告示第２の１に規定する疾病等の有無_1.UseVisualStyleBackColor = True
        '
        'rdo基準告示第２の１に規定する疾病等の有無_3
        '
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.AutoSize = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.Location = New System.Drawing.Point(397, 18)
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.Name = "rdo基準告示第２の１に規定する疾病等の有無_3"
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.Size = New System.Drawing.Size(75, 16)
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.TabIndex = 7
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.TabStop = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.Text = "4.別表7と8"
        Me.rdo基準告示第２の１に規定する疾病等の有無_3.UseVisualStyleBackColor = True
        '
        'rdo基準告示第２の１に規定する疾病等の有無_2
        '
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.AutoSize = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.Location = New System.Drawing.Point(351, 18)
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.Name = "rdo基準告示第２の１に規定する疾病等の有無_2"
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.Size = New System.Drawing.Size(43, 16)
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.TabIndex = 6
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.TabStop = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.Text = "3.無"
        Me.rdo基準告示第２の１に規定する疾病等の有無_2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(219, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "基準告示第２の１に規定する疾病等の有無："
        '
        'rdo基準告示第２の１に規定する疾病等の有無_0
        '
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.AutoSize = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.Location = New System.Drawing.Point(225, 18)
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.Name = "rdo基準告示第２の１に規定する疾病等の有無_0"
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.Size = New System.Drawing.Size(61, 16)
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.TabIndex = 2
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.TabStop = True
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.Tag = ""
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.Text = "1.別表7"
        Me.rdo基準告示第２の１に規定する疾病等の有無_0.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "３"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "２"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, wInt一行の文字数)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "１"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "主たる傷病名"
        '
        'txt主たる傷病名_別途
        '
        Me.txt主たる傷病名_別途.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt主たる傷病名_別途.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt主たる傷病名_別途.Location = New System.Drawing.Point(19, 102)
        Me.txt主たる傷病名_別途.MaxLength = 33
        Me.txt主たる傷病名_別途.Name = "txt主たる傷病名_別途"
        Me.txt主たる傷病名_別途.Size = New System.Drawing.Size(466, 20)
        Me.txt主たる傷病名_別途.TabIndex = 4
        Me.txt主たる傷病名_別途.Tag = "主たる傷病名_別途,varchar,200"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chk特記_30区オ)
        Me.GroupBox9.Controls.Add(Me.chk特記_29区エ)
        Me.GroupBox9.Controls.Add(Me.chk特記_28区ウ)
        Me.GroupBox9.Controls.Add(Me.chk特記_27区イ)
        Me.GroupBox9.Controls.Add(Me.chk特記_26区ア)
        Me.GroupBox9.Controls.Add(Me.chk特記_21高半)
        Me.GroupBox9.Controls.Add(Me.chk特記_20二割)
        Me.GroupBox9.Controls.Add(Me.txt特記_その他)
        Me.GroupBox9.Controls.Add(Me.chk特記_19低所)
        Me.GroupBox9.Controls.Add(Me.chk特記_18一般)
        Me.GroupBox9.Controls.Add(Me.chk特記_17上位)
        Me.GroupBox9.Controls.Add(Me.chk特記_16長２)
        Me.GroupBox9.Controls.Add(Me.chk特記_10第三)
        Me.GroupBox9.Controls.Add(Me.chk特記_04後保)
        Me.GroupBox9.Controls.Add(Me.chk特記_02長)
        Me.GroupBox9.Controls.Add(Me.chk特記_01公)
        Me.GroupBox9.Location = New System.Drawing.Point(237, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(262, 103)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "特記"
        '
        'chk特記_30区オ
        '
        Me.chk特記_30区オ.AutoSize = True
        Me.chk特記_30区オ.Location = New System.Drawing.Point(132, 80)
        Me.chk特記_30区オ.Name = "chk特記_30区オ"
        Me.chk特記_30区オ.Size = New System.Drawing.Size(57, 16)
        Me.chk特記_30区オ.TabIndex = 21
        Me.chk特記_30区オ.Tag = "特記_30区オ,varchar,1"
        Me.chk特記_30区オ.Text = "30区オ"
        Me.chk特記_30区オ.UseVisualStyleBackColor = True
        '
        'chk特記_29区エ
        '
        Me.chk特記_29区エ.AutoSize = True
        Me.chk特記_29区エ.Location = New System.Drawing.Point(68, 80)
        Me.chk特記_29区エ.Name = "chk特記_29区エ"
        Me.chk特記_29区エ.Size = New System.Drawing.Size(57, 16)
        Me.chk特記_29区エ.TabIndex = 20
        Me.chk特記_29区エ.Tag = "特記_29区エ,varchar,1"
        Me.chk特記_29区エ.Text = "29区エ"
        Me.chk特記_29区エ.UseVisualStyleBackColor = True
        '
        'chk特記_28区ウ
        '
        Me.chk特記_28区ウ.AutoSize = True
        Me.chk特記_28区ウ.Location = New System.Drawing.Point(5, 80)
        Me.chk特記_28区ウ.Name = "chk特記_28区ウ"
        Me.chk特記_28区ウ.Size = New System.Drawing.Size(57, 16)
        Me.chk特記_28区ウ.TabIndex = 19
        Me.chk特記_28区ウ.Tag = "特記_28区ウ,varchar,1"
        Me.chk特記_28区ウ.Text = "28区ウ"
        Me.chk特記_28区ウ.UseVisualStyleBackColor = True
        '
        'chk特記_27区イ
        '
        Me.chk特記_27区イ.AutoSize = True
        Me.chk特記_27区イ.Location = New System.Drawing.Point(196, 58)
        Me.chk特記_27区イ.Name = "chk特記_27区イ"
        Me.chk特記_27区イ.Size = New System.Drawing.Size(57, 16)
        Me.chk特記_27区イ.TabIndex = 18
        Me.chk特記_27区イ.Tag = "特記_27区イ,varchar,1"
        Me.chk特記_27区イ.Text = "27区イ"
        Me.chk特記_27区イ.UseVisualStyleBackColor = True
        '
        'chk特記_26区ア
        '
        Me.chk特記_26区ア.AutoSize = True
        Me.chk特記_26区ア.Location = New System.Drawing.Point(132, 58)
        Me.chk特記_26区ア.Name = "chk特記_26区ア"
        Me.chk特記_26区ア.Size = New System.Drawing.Size(57, 16)
        Me.chk特記_26区ア.TabIndex = 17
        Me.chk特記_26区ア.Tag = "特記_26区ア,varchar,1"
        Me.chk特記_26区ア.Text = "26区ア"
        Me.chk特記_26区ア.UseVisualStyleBackColor = True
        '
        'chk特記_21高半
        '
        Me.chk特記_21高半.AutoSize = True
        Me.chk特記_21高半.Location = New System.Drawing.Point(68, 58)
        Me.chk特記_21高半.Name = "chk特記_21高半"
        Me.chk特記_21高半.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_21高半.TabIndex = 10
        Me.chk特記_21高半.Tag = "特記_21高半,varchar,1"
        Me.chk特記_21高半.Text = "21高半"
        Me.chk特記_21高半.UseVisualStyleBackColor = True
        '
        'chk特記_20二割
        '
        Me.chk特記_20二割.AutoSize = True
        Me.chk特記_20二割.Location = New System.Drawing.Point(6, 58)
        Me.chk特記_20二割.Name = "chk特記_20二割"
        Me.chk特記_20二割.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_20二割.TabIndex = 9
        Me.chk特記_20二割.Tag = "特記_20二割,varchar,1"
        Me.chk特記_20二割.Text = "20二割"
        Me.chk特記_20二割.UseVisualStyleBackColor = True
        '
        'txt特記_その他
        '
        Me.txt特記_その他.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt特記_その他.Location = New System.Drawing.Point(195, 76)
        Me.txt特記_その他.MaxLength = 6
        Me.txt特記_その他.Name = "txt特記_その他"
        Me.txt特記_その他.Size = New System.Drawing.Size(62, 19)
        Me.txt特記_その他.TabIndex = 11
        Me.txt特記_その他.Tag = "特記_その他,varchar,50"
        '
        'chk特記_19低所
        '
        Me.chk特記_19低所.AutoSize = True
        Me.chk特記_19低所.Location = New System.Drawing.Point(196, 36)
        Me.chk特記_19低所.Name = "chk特記_19低所"
        Me.chk特記_19低所.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_19低所.TabIndex = 8
        Me.chk特記_19低所.Tag = "特記_19低所,varchar,1"
        Me.chk特記_19低所.Text = "19低所"
        Me.chk特記_19低所.UseVisualStyleBackColor = True
        '
        'chk特記_18一般
        '
        Me.chk特記_18一般.AutoSize = True
        Me.chk特記_18一般.Location = New System.Drawing.Point(132, 36)
        Me.chk特記_18一般.Name = "chk特記_18一般"
        Me.chk特記_18一般.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_18一般.TabIndex = 7
        Me.chk特記_18一般.Tag = "特記_18一般,varchar,1"
        Me.chk特記_18一般.Text = "18一般"
        Me.chk特記_18一般.UseVisualStyleBackColor = True
        '
        'chk特記_17上位
        '
        Me.chk特記_17上位.AutoSize = True
        Me.chk特記_17上位.Location = New System.Drawing.Point(68, 36)
        Me.chk特記_17上位.Name = "chk特記_17上位"
        Me.chk特記_17上位.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_17上位.TabIndex = 6
        Me.chk特記_17上位.Tag = "特記_17上位,varchar,1"
        Me.chk特記_17上位.Text = "17上位"
        Me.chk特記_17上位.UseVisualStyleBackColor = True
        '
        'chk特記_16長２
        '
        Me.chk特記_16長２.AutoSize = True
        Me.chk特記_16長２.Location = New System.Drawing.Point(6, 36)
        Me.chk特記_16長２.Name = "chk特記_16長２"
        Me.chk特記_16長２.Size = New System.Drawing.Size(56, 16)
        Me.chk特記_16長２.TabIndex = 5
        Me.chk特記_16長２.Tag = "特記_16長２,varchar,1"
        Me.chk特記_16長２.Text = "16長２"
        Me.chk特記_16長２.UseVisualStyleBackColor = True
        '
        'chk特記_10第三
        '
        Me.chk特記_10第三.AutoSize = True
        Me.chk特記_10第三.Location = New System.Drawing.Point(196, 15)
        Me.chk特記_10第三.Name = "chk特記_10第三"
        Me.chk特記_10第三.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_10第三.TabIndex = 4
        Me.chk特記_10第三.Tag = "特記_10第三,varchar,1"
        Me.chk特記_10第三.Text = "10第三"
        Me.chk特記_10第三.UseVisualStyleBackColor = True
        '
        'chk特記_04後保
        '
        Me.chk特記_04後保.AutoSize = True
        Me.chk特記_04後保.Location = New System.Drawing.Point(132, wInt一行の文字数_R02)
        Me.chk特記_04後保.Name = "chk特記_04後保"
        Me.chk特記_04後保.Size = New System.Drawing.Size(60, 16)
        Me.chk特記_04後保.TabIndex = 3
        Me.chk特記_04後保.Tag = "特記_04後保,varchar,1"
        Me.chk特記_04後保.Text = "04後保"
        Me.chk特記_04後保.UseVisualStyleBackColor = True
        '
        'chk特記_02長
        '
        Me.chk特記_02長.AutoSize = True
        Me.chk特記_02長.Location = New System.Drawing.Point(68, 15)
        Me.chk特記_02長.Name = "chk特記_02長"
        Me.chk特記_02長.Size = New System.Drawing.Size(48, 16)
        Me.chk特記_02長.TabIndex = 2
        Me.chk特記_02長.Tag = "特記_02長,varchar,1"
        Me.chk特記_02長.Text = "02長"
        Me.chk特記_02長.UseVisualStyleBackColor = True
        '
        'chk特記_01公
        '
        Me.chk特記_01公.AutoSize = True
        Me.chk特記_01公.Location = New System.Drawing.Point(6, 15)
        Me.chk特記_01公.Name = "chk特記_01公"
        Me.chk特記_01公.Size = New System.Drawing.Size(48, 16)
        Me.chk特記_01公.TabIndex = 1
        Me.chk特記_01公.Tag = "特記_01公,varchar,1"
        Me.chk特記_01公.Text = "01公"
        Me.chk特記_01公.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdo職務上の事由_3)
        Me.GroupBox2.Controls.Add(Me.rdo職務上の事由_2)
        Me.GroupBox2.Controls.Add(Me.rdo職務上の事由_1)
        Me.GroupBox2.Controls.Add(Me.rdo職務上の事由_0)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(226, 37)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "職務上の事由"
        '
        'rdo職務上の事由_3
        '
        Me.rdo職務上の事由_3.AutoSize = True
        Me.rdo職務上の事由_3.Location = New System.Drawing.Point(167, 15)
        Me.rdo職務上の事由_3.Name = "rdo職務上の事由_3"
        Me.rdo職務上の事由_3.Size = New System.Drawing.Size(55, 16)
        Me.rdo職務上の事由_3.TabIndex = 4
        Me.rdo職務上の事由_3.TabStop = True
        Me.rdo職務上の事由_3.Tag = "職務上の事由,varchar,50,3.通災"
        Me.rdo職務上の事由_3.Text = "3.通災"
        Me.rdo職務上の事由_3.UseVisualStyleBackColor = True
        '
        'rdo職務上の事由_2
        '
        Me.rdo職務上の事由_2.AutoSize = True
        Me.rdo職務上の事由_2.Location = New System.Drawing.Point(113, 15)
        Me.rdo職務上の事由_2.Name = "rdo職務上の事由_2"
        Me.rdo職務上の事由_2.Size = New System.Drawing.Size(51, 16)
        Me.rdo職務上の事由_2.TabIndex = 3
        Me.rdo職務上の事由_2.TabStop = True
        Me.rdo職務上の事由_2.Tag = "職務上の事由,varchar,50,2.下３"
        Me.rdo職務上の事由_2.Text = "2.下３"
        Me.rdo職務上の事由_2.UseVisualStyleBackColor = True
        '
        'rdo職務上の事由_1
        '
        Me.rdo職務上の事由_1.AutoSize = True
        Me.rdo職務上の事由_1.Location = New System.Drawing.Point(55, 15)
        Me.rdo職務上の事由_1.Name = "rdo職務上の事由_1"
        Me.rdo職務上の事由_1.Size = New System.Drawing.Size(55, 16)
        Me.rdo職務上の事由_1.TabIndex = 2
        Me.rdo職務上の事由_1.TabStop = True
        Me.rdo職務上の事由_1.Tag = "職務上の事由,varchar,50,1.職上"
        Me.rdo職務上の事由_1.Text = "1.職上"
        Me.rdo職務上の事由_1.UseVisualStyleBackColor = True
        '
        'rdo職務上の事由_0
        '
        Me.rdo職務上の事由_0.AutoSize = True
        Me.rdo職務上の事由_0.Location = New System.Drawing.Point(7, 15)
        Me.rdo職務上の事由_0.Name = "rdo職務上の事由_0"
        Me.rdo職務上の事由_0.Size = New System.Drawing.Size(42, 16)
        Me.rdo職務上の事由_0.TabIndex = 1
        Me.rdo職務上の事由_0.TabStop = True
        Me.rdo職務上の事由_0.Tag = "職務上の事由,varchar,50,0.なし"
        Me.rdo職務上の事由_0.Text = "なし"
        Me.rdo職務上の事由_0.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.rdo特別地域訪問看護加算_1)
        Me.GroupBox3.Controls.Add(Me.rdo特別地域訪問看護加算_0)
        Me.GroupBox3.Controls.Add(Me.textbox999)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 724)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(347, 37)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "特別地域加算の有無"
        Me.GroupBox3.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(149, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "訪問に要する時間"
        '
        'rdo特別地域訪問看護加算_1
        '
        Me.rdo特別地域訪問看護加算_1.AutoSize = True
        Me.rdo特別地域訪問看護加算_1.Enabled = False
        Me.rdo特別地域訪問看護加算_1.Location = New System.Drawing.Point(80, 15)
        Me.rdo特別地域訪問看護加算_1.Name = "rdo特別地域訪問看護加算_1"
        Me.rdo特別地域訪問看護加算_1.Size = New System.Drawing.Size(43, 16)
        Me.rdo特別地域訪問看護加算_1.TabIndex = 2
        Me.rdo特別地域訪問看護加算_1.Tag = "特別地域訪問看護加算,varchar,16,1.有"
        Me.rdo特別地域訪問看護加算_1.Text = "1.有"
        Me.rdo特別地域訪問看護加算_1.UseVisualStyleBackColor = True
        Me.rdo特別地域訪問看護加算_1.Visible = False
        '
        'rdo特別地域訪問看護加算_0
        '
        Me.rdo特別地域訪問看護加算_0.AutoSize = True
        Me.rdo特別地域訪問看護加算_0.Enabled = False
        Me.rdo特別地域訪問看護加算_0.Location = New System.Drawing.Point(13, 15)
        Me.rdo特別地域訪問看護加算_0.Name = "rdo特別地域訪問看護加算_0"
        Me.rdo特別地域訪問看護加算_0.Size = New System.Drawing.Size(42, 16)
        Me.rdo特別地域訪問看護加算_0.TabIndex = 1
        Me.rdo特別地域訪問看護加算_0.Tag = "特別地域訪問看護加算,varchar,16,0.なし"
        Me.rdo特別地域訪問看護加算_0.Text = "なし"
        Me.rdo特別地域訪問看護加算_0.UseVisualStyleBackColor = True
        Me.rdo特別地域訪問看護加算_0.Visible = False
        '
        'textbox999
        '
        Me.textbox999.Enabled = False
        Me.textbox999.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.textbox999.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.textbox999.Location = New System.Drawing.Point(248, 11)
        Me.textbox999.Multiline = True
        Me.textbox999.Name = "textbox999"
        Me.textbox999.Size = New System.Drawing.Size(79, 22)
        Me.textbox999.TabIndex = 3
        Me.textbox999.TabStop = False
        Me.textbox999.Tag = ""
        Me.textbox999.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Location = New System.Drawing.Point(492, 717)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(121, wInt一行の文字数)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "指示書"
        Me.GroupBox6.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Location = New System.Drawing.Point(378, 717)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(108, 44)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "医療機関情報"
        Me.GroupBox7.Visible = False
        '
        'grp訪問終了の状況
        '
        Me.grp訪問終了の状況.BackColor = System.Drawing.SystemColors.Control
        Me.grp訪問終了の状況.Controls.Add(Me.btnクリア_訪問終了の状況)
        Me.grp訪問終了の状況.Controls.Add(Me.rdo訪問終了の状況_5)
        Me.grp訪問終了の状況.Controls.Add(Me.rdo訪問終了の状況_4)
        Me.grp訪問終了の状況.Controls.Add(Me.rdo訪問終了の状況_3)
        Me.grp訪問終了の状況.Controls.Add(Me.rdo訪問終了の状況_2)
        Me.grp訪問終了の状況.Controls.Add(Me.rdo訪問終了の状況_1)
        Me.grp訪問終了の状況.Controls.Add(Me.txt訪問終了の状況_その他)
        Me.grp訪問終了の状況.Location = New System.Drawing.Point(504, 64)
        Me.grp訪問終了の状況.Name = "grp訪問終了の状況"
        Me.grp訪問終了の状況.Size = New System.Drawing.Size(498, 66)
        Me.grp訪問終了の状況.TabIndex = 4
        Me.grp訪問終了の状況.TabStop = False
        Me.grp訪問終了の状況.Text = "訪問終了の状況"
        '
        'btnクリア_訪問終了の状況
        '
        Me.btnクリア_訪問終了の状況.Location = New System.Drawing.Point(20, 22)
        Me.btnクリア_訪問終了の状況.Name = "btnクリア_訪問終了の状況"
        Me.btnクリア_訪問終了の状況.Size = New System.Drawing.Size(46, 21)
        Me.btnクリア_訪問終了の状況.TabIndex = 7
        Me.btnクリア_訪問終了の状況.Text = "クリア"
        Me.btnクリア_訪問終了の状況.UseVisualStyleBackColor = True
        '
        'rdo訪問終了の状況_5
        '
        Me.rdo訪問終了の状況_5.AutoSize = True
        Me.rdo訪問終了の状況_5.Location = New System.Drawing.Point(165, wInt許可する行数_R02)
        Me.rdo訪問終了の状況_5.Name = "rdo訪問終了の状況_5"
        Me.rdo訪問終了の状況_5.Size = New System.Drawing.Size(62, 16)
        Me.rdo訪問終了の状況_5.TabIndex = 5
        Me.rdo訪問終了の状況_5.TabStop = True
        Me.rdo訪問終了の状況_5.Tag = "訪問終了の状況,varchar,50,5.その他"
        Me.rdo訪問終了の状況_5.Text = "5.その他"
        Me.rdo訪問終了の状況_5.UseVisualStyleBackColor = True
        '
        'rdo訪問終了の状況_4
        '
        Me.rdo訪問終了の状況_4.AutoSize = True
        Me.rdo訪問終了の状況_4.Location = New System.Drawing.Point(94, wInt許可する行数_R02)
        Me.rdo訪問終了の状況_4.Name = "rdo訪問終了の状況_4"
        Me.rdo訪問終了の状況_4.Size = New System.Drawing.Size(55, 16)
        Me.rdo訪問終了の状況_4.TabIndex = 4
        Me.rdo訪問終了の状況_4.TabStop = True
        Me.rdo訪問終了の状況_4.Tag = "訪問終了の状況,varchar,50,4.死亡"
        Me.rdo訪問終了の状況_4.Text = "4.死亡"
        Me.rdo訪問終了の状況_4.UseVisualStyleBackColor = True
        '
        'rdo訪問終了の状況_3
        '
        Me.rdo訪問終了の状況_3.AutoSize = True
        Me.rdo訪問終了の状況_3.Location = New System.Drawing.Point(244, wInt一行の文字数_R02)
        Me.rdo訪問終了の状況_3.Name = "rdo訪問終了の状況_3"
        Me.rdo訪問終了の状況_3.Size = New System.Drawing.Size(79, 16)
        Me.rdo訪問終了の状況_3.TabIndex = 3
        Me.rdo訪問終了の状況_3.TabStop = True
        Me.rdo訪問終了の状況_3.Tag = "訪問終了の状況,varchar,50,3.医療機関"
        Me.rdo訪問終了の状況_3.Text = "3.医療機関"
        Me.rdo訪問終了の状況_3.UseVisualStyleBackColor = True
        '
        'rdo訪問終了の状況_2
        '
        Me.rdo訪問終了の状況_2.AutoSize = True
        Me.rdo訪問終了の状況_2.Location = New System.Drawing.Point(165, wInt一行の文字数_R02)
        Me.rdo訪問終了の状況_2.Name = "rdo訪問終了の状況_2"
        Me.rdo訪問終了の状況_2.Size = New System.Drawing.Size(55, 16)
        Me.rdo訪問終了の状況_2.TabIndex = 2
        Me.rdo訪問終了の状況_2.TabStop = True
        Me.rdo訪問終了の状況_2.Tag = "訪問終了の状況,varchar,50,2.施設"
        Me.rdo訪問終了の状況_2.Text = "2.施設"
        Me.rdo訪問終了の状況_2.UseVisualStyleBackColor = True
        '
        'rdo訪問終了の状況_1
        '
        Me.rdo訪問終了の状況_1.AutoSize = True
        Me.rdo訪問終了の状況_1.Location = New System.Drawing.Point(94, wInt一行の文字数_R02)
        Me.rdo訪問終了の状況_1.Name = "rdo訪問終了の状況_1"
        Me.rdo訪問終了の状況_1.Size = New System.Drawing.Size(55, 16)
        Me.rdo訪問終了の状況_1.TabIndex = 1
        Me.rdo訪問終了の状況_1.TabStop = True
        Me.rdo訪問終了の状況_1.Tag = "訪問終了の状況,varchar,50,1.軽快"
        Me.rdo訪問終了の状況_1.Text = "1.軽快"
        Me.rdo訪問終了の状況_1.UseVisualStyleBackColor = True
        '
        'txt訪問終了の状況_その他
        '
        Me.txt訪問終了の状況_その他.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt訪問終了の状況_その他.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt訪問終了の状況_その他.Location = New System.Drawing.Point(233, wInt許可する行数_R02)
        Me.txt訪問終了の状況_その他.MaxLength = 13
        Me.txt訪問終了の状況_その他.Name = "txt訪問終了の状況_その他"
        Me.txt訪問終了の状況_その他.Size = New System.Drawing.Size(162, 19)
        Me.txt訪問終了の状況_その他.TabIndex = 6
        Me.txt訪問終了の状況_その他.Tag = "訪問終了の状況_その他,varchar,200"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(510, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 12)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "訪問終了年月日："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(510, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 12)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "訪問開始年月日："
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me.pnl特記注釈)
        Me.GroupBox11.Controls.Add(Me.MyD精神指示期間_前月跨ぎ_終了)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.MyD精神指示期間_前月跨ぎ_開始)
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.MyD指示期間_前月跨ぎ_終了)
        Me.GroupBox11.Controls.Add(Me.MyD指示期間_前月跨ぎ_開始)
        Me.GroupBox11.Controls.Add(Me.btn住所取得)
        Me.GroupBox11.Controls.Add(Me.Label30)
        Me.GroupBox11.Controls.Add(Me.lbl特地１)
        Me.GroupBox11.Controls.Add(Me.lbl特地２)
        Me.GroupBox11.Controls.Add(Me.txt特記事項４_特地_片道時間)
        Me.GroupBox11.Controls.Add(Me.chk特記事項６_支援)
        Me.GroupBox11.Controls.Add(Me.chk特記事項５_介)
        Me.GroupBox11.Controls.Add(Me.chk特記事項３_従)
        Me.GroupBox11.Controls.Add(Me.chk特記事項２_他２)
        Me.GroupBox11.Controls.Add(Me.chk特記事項４_特地)
        Me.GroupBox11.Controls.Add(Me.chk特記事項１_他１)
        Me.GroupBox11.Controls.Add(Me.txt特記事項２_他２_所在地及び名称)
        Me.GroupBox11.Controls.Add(Me.txt特記事項１_他１_所在地及び名称)
        Me.GroupBox11.Controls.Add(Me.txt特記事項４_特地_利用者の住所)
        Me.GroupBox11.Controls.Add(Me.txt特記事項)
        Me.GroupBox11.Location = New System.Drawing.Point(504, 164)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(503, 375)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "特記事項"
        '
        'pnl特記注釈
        '
        Me.pnl特記注釈.Controls.Add(Me.pnl特記_GAF)
        Me.pnl特記注釈.Controls.Add(Me.lbl特記10)
        Me.pnl特記注釈.Controls.Add(Me.lbl特記9)
        Me.pnl特記注釈.Controls.Add(Me.lbl特記8)
        Me.pnl特記注釈.Controls.Add(Me.lbl特記7)
        Me.pnl特記注釈.Location = New System.Drawing.Point(4, 175)
        Me.pnl特記注釈.Name = "pnl特記注釈"
        Me.pnl特記注釈.Size = New System.Drawing.Size(493, 72)
        Me.pnl特記注釈.TabIndex = 13
        '
        'pnl特記_GAF
        '
        Me.pnl特記_GAF.Controls.Add(Me.chk特記事項１０_GAF家族への訪問)
        Me.pnl特記_GAF.Controls.Add(Me.lblGAF判定値)
        Me.pnl特記_GAF.Controls.Add(Me.Label45)
        Me.pnl特記_GAF.Controls.Add(Me.txt特記事項１０_GAF判定値)
        Me.pnl特記_GAF.Controls.Add(Me.lblGAF判定日)
        Me.pnl特記_GAF.Controls.Add(Me.MyD特記事項１０_GAF判定日)
        Me.pnl特記_GAF.Controls.Add(Me.chk特記事項１０_GAF)
        Me.pnl特記_GAF.Location = New System.Drawing.Point(0, 51)
        Me.pnl特記_GAF.Name = "pnl特記_GAF"
        Me.pnl特記_GAF.Size = New System.Drawing.Size(493, 21)
        Me.pnl特記_GAF.TabIndex = 13
        '
        'chk特記事項１０_GAF家族への訪問
        '
        Me.chk特記事項１０_GAF家族への訪問.AutoSize = True
        Me.chk特記事項１０_GAF家族への訪問.Location = New System.Drawing.Point(391, 4)
        Me.chk特記事項１０_GAF家族への訪問.Name = "chk特記事項１０_GAF家族への訪問"
        Me.chk特記事項１０_GAF家族への訪問.Size = New System.Drawing.Size(92, 16)
        Me.chk特記事項１０_GAF家族への訪問.TabIndex = 3
        Me.chk特記事項１０_GAF家族への訪問.Tag = ""
        Me.chk特記事項１０_GAF家族への訪問.Text = "家族への訪問"
        Me.chk特記事項１０_GAF家族への訪問.UseVisualStyleBackColor = True
        '
        'lblGAF判定値
        '
        Me.lblGAF判定値.AutoSize = True
        Me.lblGAF判定値.Location = New System.Drawing.Point(79, 5)
        Me.lblGAF判定値.Name = "lblGAF判定値"
        Me.lblGAF判定値.Size = New System.Drawing.Size(41, 12)
        Me.lblGAF判定値.TabIndex = 42
        Me.lblGAF判定値.Text = "判定値"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Location = New System.Drawing.Point(166, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(25, 12)
        Me.Label45.TabIndex = 41
        Me.Label45.Text = "(点)"
        '
        'txt特記事項１０_GAF判定値
        '
        Me.txt特記事項１０_GAF判定値.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項１０_GAF判定値.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt特記事項１０_GAF判定値.Location = New System.Drawing.Point(126, 1)
        Me.txt特記事項１０_GAF判定値.MaxLength = 3
        Me.txt特記事項１０_GAF判定値.Name = "txt特記事項１０_GAF判定値"
        Me.txt特記事項１０_GAF判定値.Size = New System.Drawing.Size(wInt許可する行数_R02, 19)
        Me.txt特記事項１０_GAF判定値.TabIndex = 1
        Me.txt特記事項１０_GAF判定値.Tag = "GAF判定値,varchar,50"
        '
        'lblGAF判定日
        '
        Me.lblGAF判定日.AutoSize = True
        Me.lblGAF判定日.Location = New System.Drawing.Point(201, 5)
        Me.lblGAF判定日.Name = "lblGAF判定日"
        Me.lblGAF判定日.Size = New System.Drawing.Size(41, 12)
        Me.lblGAF判定日.TabIndex = wInt一行の文字数
        Me.lblGAF判定日.Text = "判定日"
        '
        'chk特記事項１０_GAF
        '
        Me.chk特記事項１０_GAF.AutoSize = True
        Me.chk特記事項１０_GAF.Location = New System.Drawing.Point(0, 4)
        Me.chk特記事項１０_GAF.Name = "chk特記事項１０_GAF"
        Me.chk特記事項１０_GAF.Size = New System.Drawing.Size(63, 16)
        Me.chk特記事項１０_GAF.TabIndex = 0
        Me.chk特記事項１０_GAF.Tag = "特記事項１０_GAF,varchar,1"
        Me.chk特記事項１０_GAF.Text = "10 GAF"
        Me.chk特記事項１０_GAF.UseVisualStyleBackColor = True
        '
        'lbl特記10
        '
        Me.lbl特記10.AutoSize = True
        Me.lbl特記10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl特記10.ForeColor = System.Drawing.Color.Gray
        Me.lbl特記10.Location = New System.Drawing.Point(5, 52)
        Me.lbl特記10.Name = "lbl特記10"
        Me.lbl特記10.Size = New System.Drawing.Size(29, 12)
        Me.lbl特記10.TabIndex = 43
        Me.lbl特記10.Text = "※10"
        '
        'lbl特記9
        '
        Me.lbl特記9.AutoSize = True
        Me.lbl特記9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl特記9.ForeColor = System.Drawing.Color.Gray
        Me.lbl特記9.Location = New System.Drawing.Point(5, 36)
        Me.lbl特記9.Name = "lbl特記9"
        Me.lbl特記9.Size = New System.Drawing.Size(353, 12)
        Me.lbl特記9.TabIndex = wInt許可する行数_R02
        Me.lbl特記9.Text = "※9 連：看護・介護職員連携強化加算　訪問日は自動反映します"
        '
        'lbl特記8
        '
        Me.lbl特記8.AutoSize = True
        Me.lbl特記8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl特記8.ForeColor = System.Drawing.Color.Gray
        Me.lbl特記8.Location = New System.Drawing.Point(5, 20)
        Me.lbl特記8.Name = "lbl特記8"
        Me.lbl特記8.Size = New System.Drawing.Size(449, 12)
        Me.lbl特記8.TabIndex = 33
        Me.lbl特記8.Text = "※8 退支：退院支援指導加算　死亡日または再入院日は算定日より自動反映します"
        '
        'lbl特記7
        '
        Me.lbl特記7.AutoSize = True
        Me.lbl特記7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl特記7.ForeColor = System.Drawing.Color.Gray
        Me.lbl特記7.Location = New System.Drawing.Point(5, 4)
        Me.lbl特記7.Name = "lbl特記7"
        Me.lbl特記7.Size = New System.Drawing.Size(485, 12)
        Me.lbl特記7.TabIndex = 32
        Me.lbl特記7.Text = "※7 同一緊急：緊急訪問看護加算のみ算定時には加算算定の詳細情報より自動反映します"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(344, 351)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(17, 12)
        Me.Label39.TabIndex = 28
        Me.Label39.Text = "～"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(44, 352)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(164, 12)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "前月から跨る精神特別指示期間"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(44, 324)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(140, 12)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "前月から跨る特別指示期間"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn住所取得
        '
        Me.btn住所取得.Location = New System.Drawing.Point(62, 109)
        Me.btn住所取得.Name = "btn住所取得"
        Me.btn住所取得.Size = New System.Drawing.Size(87, 21)
        Me.btn住所取得.TabIndex = wInt一行の文字数_R02
        Me.btn住所取得.Text = "住所の取得"
        Me.btn住所取得.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(343, 322)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(17, 12)
        Me.Label30.TabIndex = 16
        Me.Label30.Text = "～"
        '
        'lbl特地１
        '
        Me.lbl特地１.AutoSize = True
        Me.lbl特地１.Location = New System.Drawing.Point(301, 113)
        Me.lbl特地１.Name = "lbl特地１"
        Me.lbl特地１.Size = New System.Drawing.Size(129, 12)
        Me.lbl特地１.TabIndex = 6
        Me.lbl特地１.Text = "訪問に要する時間 (片道)"
        '
        'lbl特地２
        '
        Me.lbl特地２.AutoSize = True
        Me.lbl特地２.BackColor = System.Drawing.SystemColors.Control
        Me.lbl特地２.Location = New System.Drawing.Point(467, 113)
        Me.lbl特地２.Name = "lbl特地２"
        Me.lbl特地２.Size = New System.Drawing.Size(25, 12)
        Me.lbl特地２.TabIndex = wInt一行の文字数_R02
        Me.lbl特地２.Text = "(分)"
        '
        'txt特記事項４_特地_片道時間
        '
        Me.txt特記事項４_特地_片道時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項４_特地_片道時間.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt特記事項４_特地_片道時間.Location = New System.Drawing.Point(438, 109)
        Me.txt特記事項４_特地_片道時間.MaxLength = 3
        Me.txt特記事項４_特地_片道時間.Name = "txt特記事項４_特地_片道時間"
        Me.txt特記事項４_特地_片道時間.Size = New System.Drawing.Size(23, 19)
        Me.txt特記事項４_特地_片道時間.TabIndex = 5
        Me.txt特記事項４_特地_片道時間.Tag = "特別地域訪問看護加算_時間,varchar,50"
        '
        'chk特記事項６_支援
        '
        Me.chk特記事項６_支援.AutoSize = True
        Me.chk特記事項６_支援.Location = New System.Drawing.Point(4, 155)
        Me.chk特記事項６_支援.Name = "chk特記事項６_支援"
        Me.chk特記事項６_支援.Size = New System.Drawing.Size(58, 16)
        Me.chk特記事項６_支援.TabIndex = 12
        Me.chk特記事項６_支援.Tag = "特記事項６_支援,varchar,1"
        Me.chk特記事項６_支援.Text = "6 支援"
        Me.chk特記事項６_支援.UseVisualStyleBackColor = True
        '
        'chk特記事項５_介
        '
        Me.chk特記事項５_介.AutoSize = True
        Me.chk特記事項５_介.Location = New System.Drawing.Point(4, 133)
        Me.chk特記事項５_介.Name = "chk特記事項５_介"
        Me.chk特記事項５_介.Size = New System.Drawing.Size(46, 16)
        Me.chk特記事項５_介.TabIndex = 11
        Me.chk特記事項５_介.Tag = "特記事項５_介,varchar,1"
        Me.chk特記事項５_介.Text = "5 介"
        Me.chk特記事項５_介.UseVisualStyleBackColor = True
        '
        'chk特記事項３_従
        '
        Me.chk特記事項３_従.AutoSize = True
        Me.chk特記事項３_従.Location = New System.Drawing.Point(4, 64)
        Me.chk特記事項３_従.Name = "chk特記事項３_従"
        Me.chk特記事項３_従.Size = New System.Drawing.Size(46, 16)
        Me.chk特記事項３_従.TabIndex = 8
        Me.chk特記事項３_従.Tag = "特記事項３_従,varchar,1"
        Me.chk特記事項３_従.Text = "3 従"
        Me.chk特記事項３_従.UseVisualStyleBackColor = True
        '
        'chk特記事項２_他２
        '
        Me.chk特記事項２_他２.AutoSize = True
        Me.chk特記事項２_他２.Location = New System.Drawing.Point(4, 42)
        Me.chk特記事項２_他２.Name = "chk特記事項２_他２"
        Me.chk特記事項２_他２.Size = New System.Drawing.Size(58, 16)
        Me.chk特記事項２_他２.TabIndex = 6
        Me.chk特記事項２_他２.Tag = "特記事項２_他２,varchar,1"
        Me.chk特記事項２_他２.Text = "2 他②"
        Me.chk特記事項２_他２.UseVisualStyleBackColor = True
        '
        'chk特記事項４_特地
        '
        Me.chk特記事項４_特地.AutoSize = True
        Me.chk特記事項４_特地.Location = New System.Drawing.Point(4, 86)
        Me.chk特記事項４_特地.Name = "chk特記事項４_特地"
        Me.chk特記事項４_特地.Size = New System.Drawing.Size(58, 16)
        Me.chk特記事項４_特地.TabIndex = 9
        Me.chk特記事項４_特地.Tag = "特記事項４_特地,varchar,1"
        Me.chk特記事項４_特地.Text = "4 特地"
        Me.chk特記事項４_特地.UseVisualStyleBackColor = True
        '
        'chk特記事項１_他１
        '
        Me.chk特記事項１_他１.AutoSize = True
        Me.chk特記事項１_他１.Location = New System.Drawing.Point(4, 20)
        Me.chk特記事項１_他１.Name = "chk特記事項１_他１"
        Me.chk特記事項１_他１.Size = New System.Drawing.Size(58, 16)
        Me.chk特記事項１_他１.TabIndex = 4
        Me.chk特記事項１_他１.Tag = "特記事項１_他１,varchar,1"
        Me.chk特記事項１_他１.Text = "1 他①"
        Me.chk特記事項１_他１.UseVisualStyleBackColor = True
        '
        'txt特記事項２_他２_所在地及び名称
        '
        Me.txt特記事項２_他２_所在地及び名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項２_他２_所在地及び名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt特記事項２_他２_所在地及び名称.Location = New System.Drawing.Point(63, 41)
        Me.txt特記事項２_他２_所在地及び名称.MaxLength = 36
        Me.txt特記事項２_他２_所在地及び名称.Name = "txt特記事項２_他２_所在地及び名称"
        Me.txt特記事項２_他２_所在地及び名称.Size = New System.Drawing.Size(436, 19)
        Me.txt特記事項２_他２_所在地及び名称.TabIndex = 7
        Me.txt特記事項２_他２_所在地及び名称.Tag = "特記事項２_他２_所在地及び名称,varchar,200"
        '
        'txt特記事項１_他１_所在地及び名称
        '
        Me.txt特記事項１_他１_所在地及び名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項１_他１_所在地及び名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt特記事項１_他１_所在地及び名称.Location = New System.Drawing.Point(63, 19)
        Me.txt特記事項１_他１_所在地及び名称.MaxLength = 36
        Me.txt特記事項１_他１_所在地及び名称.Name = "txt特記事項１_他１_所在地及び名称"
        Me.txt特記事項１_他１_所在地及び名称.Size = New System.Drawing.Size(436, 19)
        Me.txt特記事項１_他１_所在地及び名称.TabIndex = 5
        Me.txt特記事項１_他１_所在地及び名称.Tag = "特記事項１_他１_所在地及び名称,varchar,200"
        '
        'txt特記事項４_特地_利用者の住所
        '
        Me.txt特記事項４_特地_利用者の住所.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項４_特地_利用者の住所.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt特記事項４_特地_利用者の住所.Location = New System.Drawing.Point(63, 83)
        Me.txt特記事項４_特地_利用者の住所.MaxLength = 100
        Me.txt特記事項４_特地_利用者の住所.Name = "txt特記事項４_特地_利用者の住所"
        Me.txt特記事項４_特地_利用者の住所.Size = New System.Drawing.Size(436, 19)
        Me.txt特記事項４_特地_利用者の住所.TabIndex = 10
        Me.txt特記事項４_特地_利用者の住所.Tag = "特記事項４_特地_利用者の住所及び片道時間,varchar,200"
        '
        'txt特記事項
        '
        Me.txt特記事項.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特記事項.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt特記事項.Location = New System.Drawing.Point(5, 250)
        Me.txt特記事項.MaxLength = 200
        Me.txt特記事項.Multiline = True
        Me.txt特記事項.Name = "txt特記事項"
        Me.txt特記事項.Size = New System.Drawing.Size(487, 66)
        Me.txt特記事項.TabIndex = wInt一行の文字数_R02
        Me.txt特記事項.Tag = "特記事項,varchar,500"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1148, 378)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "特記事項"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(510, 139)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "主治医への直近報告年月日："
        '
        'Clear_Button
        '
        Me.Clear_Button.Location = New System.Drawing.Point(702, 665)
        Me.Clear_Button.Name = "Clear_Button"
        Me.Clear_Button.Size = New System.Drawing.Size(75, 21)
        Me.Clear_Button.TabIndex = 12
        Me.Clear_Button.Text = "全クリア"
        Me.Clear_Button.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(742, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "時刻："
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "利用者名"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(78, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 12)
        Me.Label21.TabIndex = 17
        '
        'lbl利用者名
        '
        Me.lbl利用者名.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl利用者名.Location = New System.Drawing.Point(62, 18)
        Me.lbl利用者名.Name = "lbl利用者名"
        Me.lbl利用者名.Size = New System.Drawing.Size(172, 15)
        Me.lbl利用者名.TabIndex = 18
        Me.lbl利用者名.Text = "利用者名表示用スペース"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(161, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "公費負担分"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(9, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 12)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "一部負担金"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label25.Location = New System.Drawing.Point(49, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(431, 12)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "※公費負担分は、一部負担金の一部を公費負担医療が給付する場合に設定してください"
        '
        'grp高額療養費
        '
        Me.grp高額療養費.Controls.Add(Me.lbl公費負担額編集_設定状況)
        Me.grp高額療養費.Controls.Add(Me.btn公費負担額編集)
        Me.grp高額療養費.Controls.Add(Me.Label28)
        Me.grp高額療養費.Controls.Add(Me.Label27)
        Me.grp高額療養費.Controls.Add(Me.txt負担金額_公費分)
        Me.grp高額療養費.Controls.Add(Me.txt負担金額_一部負担金)
        Me.grp高額療養費.Controls.Add(Me.Label25)
        Me.grp高額療養費.Controls.Add(Me.Label24)
        Me.grp高額療養費.Controls.Add(Me.Label23)
        Me.grp高額療養費.Location = New System.Drawing.Point(504, 545)
        Me.grp高額療養費.Name = "grp高額療養費"
        Me.grp高額療養費.Size = New System.Drawing.Size(503, 62)
        Me.grp高額療養費.TabIndex = 19
        Me.grp高額療養費.TabStop = False
        Me.grp高額療養費.Text = "負担金額　(様式四「負担金額」欄に記載されます)"
        '
        'lbl公費負担額編集_設定状況
        '
        Me.lbl公費負担額編集_設定状況.AutoSize = True
        Me.lbl公費負担額編集_設定状況.ForeColor = System.Drawing.Color.Red
        Me.lbl公費負担額編集_設定状況.Location = New System.Drawing.Point(434, 21)
        Me.lbl公費負担額編集_設定状況.Name = "lbl公費負担額編集_設定状況"
        Me.lbl公費負担額編集_設定状況.Size = New System.Drawing.Size(49, 12)
        Me.lbl公費負担額編集_設定状況.TabIndex = 11
        Me.lbl公費負担額編集_設定状況.Text = "設定有り"
        '
        'btn公費負担額編集
        '
        Me.btn公費負担額編集.Location = New System.Drawing.Point(316, 15)
        Me.btn公費負担額編集.Name = "btn公費負担額編集"
        Me.btn公費負担額編集.Size = New System.Drawing.Size(115, 23)
        Me.btn公費負担額編集.TabIndex = 10
        Me.btn公費負担額編集.Text = "公費負担額編集"
        Me.btn公費負担額編集.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(282, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(17, 12)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "円"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(130, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 12)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "円"
        '
        'txt負担金額_公費分
        '
        Me.txt負担金額_公費分.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt負担金額_公費分.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt負担金額_公費分.Location = New System.Drawing.Point(232, 18)
        Me.txt負担金額_公費分.MaxLength = 6
        Me.txt負担金額_公費分.Name = "txt負担金額_公費分"
        Me.txt負担金額_公費分.Size = New System.Drawing.Size(44, 19)
        Me.txt負担金額_公費分.TabIndex = 7
        Me.txt負担金額_公費分.Tag = "負担金額_公費分,varchar,20"
        '
        'txt負担金額_一部負担金
        '
        Me.txt負担金額_一部負担金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt負担金額_一部負担金.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt負担金額_一部負担金.Location = New System.Drawing.Point(80, 18)
        Me.txt負担金額_一部負担金.MaxLength = 6
        Me.txt負担金額_一部負担金.Name = "txt負担金額_一部負担金"
        Me.txt負担金額_一部負担金.Size = New System.Drawing.Size(44, 19)
        Me.txt負担金額_一部負担金.TabIndex = 6
        Me.txt負担金額_一部負担金.Tag = "負担金額_一部負担金,varchar,20"
        '
        'txt備考
        '
        Me.txt備考.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt備考.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt備考.Location = New System.Drawing.Point(556, 612)
        Me.txt備考.MaxLength = 50
        Me.txt備考.Multiline = True
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Size = New System.Drawing.Size(150, 42)
        Me.txt備考.TabIndex = 15
        Me.txt備考.Tag = "備考,varchar,72,L3"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(518, 619)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 12)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "備考："
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label29.Location = New System.Drawing.Point(710, 615)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(299, 36)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "※負担額減額認定証等で「低所得Ⅰ」「低所得Ⅱ」の場合で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　 高額療養費の現物給付" &
    "があった場合、備考欄にそれぞれ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   「低所得Ⅰ」「低所得Ⅱ」と入力してください"
        '
        'MyD特記事項１０_GAF判定日
        '
        Me.MyD特記事項１０_GAF判定日._MyIsReadOnly = False
        Me.MyD特記事項１０_GAF判定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD特記事項１０_GAF判定日._MyIsボタン表示 = True
        Me.MyD特記事項１０_GAF判定日._My日付 = New Date(0)
        Me.MyD特記事項１０_GAF判定日.BackColor = System.Drawing.Color.White
        Me.MyD特記事項１０_GAF判定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD特記事項１０_GAF判定日.Location = New System.Drawing.Point(249, 1)
        Me.MyD特記事項１０_GAF判定日.Name = "MyD特記事項１０_GAF判定日"
        Me.MyD特記事項１０_GAF判定日.NotChanging = False
        Me.MyD特記事項１０_GAF判定日.Size = New System.Drawing.Size(126, 19)
        Me.MyD特記事項１０_GAF判定日.TabIndex = 2
        Me.MyD特記事項１０_GAF判定日.Tag = "GAF判定日,datetime"
        '
        'MyD精神指示期間_前月跨ぎ_終了
        '
        Me.MyD精神指示期間_前月跨ぎ_終了._MyIsReadOnly = False
        Me.MyD精神指示期間_前月跨ぎ_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神指示期間_前月跨ぎ_終了._MyIsボタン表示 = True
        Me.MyD精神指示期間_前月跨ぎ_終了._My日付 = New Date(0)
        Me.MyD精神指示期間_前月跨ぎ_終了.BackColor = System.Drawing.Color.White
        Me.MyD精神指示期間_前月跨ぎ_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神指示期間_前月跨ぎ_終了.Location = New System.Drawing.Point(366, 348)
        Me.MyD精神指示期間_前月跨ぎ_終了.Name = "MyD精神指示期間_前月跨ぎ_終了"
        Me.MyD精神指示期間_前月跨ぎ_終了.NotChanging = False
        Me.MyD精神指示期間_前月跨ぎ_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD精神指示期間_前月跨ぎ_終了.TabIndex = 29
        '
        'MyD精神指示期間_前月跨ぎ_開始
        '
        Me.MyD精神指示期間_前月跨ぎ_開始._MyIsReadOnly = False
        Me.MyD精神指示期間_前月跨ぎ_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神指示期間_前月跨ぎ_開始._MyIsボタン表示 = True
        Me.MyD精神指示期間_前月跨ぎ_開始._My日付 = New Date(0)
        Me.MyD精神指示期間_前月跨ぎ_開始.BackColor = System.Drawing.Color.White
        Me.MyD精神指示期間_前月跨ぎ_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神指示期間_前月跨ぎ_開始.Location = New System.Drawing.Point(212, 348)
        Me.MyD精神指示期間_前月跨ぎ_開始.Name = "MyD精神指示期間_前月跨ぎ_開始"
        Me.MyD精神指示期間_前月跨ぎ_開始.NotChanging = False
        Me.MyD精神指示期間_前月跨ぎ_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD精神指示期間_前月跨ぎ_開始.TabIndex = 27
        '
        'MyD指示期間_前月跨ぎ_終了
        '
        Me.MyD指示期間_前月跨ぎ_終了._MyIsReadOnly = False
        Me.MyD指示期間_前月跨ぎ_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間_前月跨ぎ_終了._MyIsボタン表示 = True
        Me.MyD指示期間_前月跨ぎ_終了._My日付 = New Date(0)
        Me.MyD指示期間_前月跨ぎ_終了.BackColor = System.Drawing.Color.White
        Me.MyD指示期間_前月跨ぎ_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間_前月跨ぎ_終了.Location = New System.Drawing.Point(366, 320)
        Me.MyD指示期間_前月跨ぎ_終了.Name = "MyD指示期間_前月跨ぎ_終了"
        Me.MyD指示期間_前月跨ぎ_終了.NotChanging = False
        Me.MyD指示期間_前月跨ぎ_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間_前月跨ぎ_終了.TabIndex = 18
        Me.MyD指示期間_前月跨ぎ_終了.Tag = "特別指示１_終了,datetime"
        '
        'MyD指示期間_前月跨ぎ_開始
        '
        Me.MyD指示期間_前月跨ぎ_開始._MyIsReadOnly = False
        Me.MyD指示期間_前月跨ぎ_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間_前月跨ぎ_開始._MyIsボタン表示 = True
        Me.MyD指示期間_前月跨ぎ_開始._My日付 = New Date(0)
        Me.MyD指示期間_前月跨ぎ_開始.BackColor = System.Drawing.Color.White
        Me.MyD指示期間_前月跨ぎ_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間_前月跨ぎ_開始.Location = New System.Drawing.Point(211, 320)
        Me.MyD指示期間_前月跨ぎ_開始.Name = "MyD指示期間_前月跨ぎ_開始"
        Me.MyD指示期間_前月跨ぎ_開始.NotChanging = False
        Me.MyD指示期間_前月跨ぎ_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間_前月跨ぎ_開始.TabIndex = 17
        Me.MyD指示期間_前月跨ぎ_開始.Tag = "特別指示１_開始,datetime"
        '
        'MyD訪問開始年月日
        '
        Me.MyD訪問開始年月日._MyIsReadOnly = False
        Me.MyD訪問開始年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD訪問開始年月日._MyIsボタン表示 = True
        Me.MyD訪問開始年月日._My日付 = New Date(0)
        Me.MyD訪問開始年月日.BackColor = System.Drawing.Color.Honeydew
        Me.MyD訪問開始年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD訪問開始年月日.Location = New System.Drawing.Point(610, wInt一行の文字数_R02)
        Me.MyD訪問開始年月日.Name = "MyD訪問開始年月日"
        Me.MyD訪問開始年月日.NotChanging = False
        Me.MyD訪問開始年月日.Size = New System.Drawing.Size(126, 19)
        Me.MyD訪問開始年月日.TabIndex = 1
        Me.MyD訪問開始年月日.Tag = "訪問開始年月日,datetime"
        '
        'MyT訪問終了時刻
        '
        Me.MyT訪問終了時刻.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyT訪問終了時刻.Location = New System.Drawing.Point(786, 38)
        Me.MyT訪問終了時刻.Name = "MyT訪問終了時刻"
        Me.MyT訪問終了時刻.Size = New System.Drawing.Size(38, 19)
        Me.MyT訪問終了時刻.TabIndex = 3
        Me.MyT訪問終了時刻.Tag = "訪問終了時刻,datetime"
        '
        'MyD訪問終了年月日
        '
        Me.MyD訪問終了年月日._MyIsReadOnly = False
        Me.MyD訪問終了年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD訪問終了年月日._MyIsボタン表示 = True
        Me.MyD訪問終了年月日._My日付 = New Date(0)
        Me.MyD訪問終了年月日.BackColor = System.Drawing.Color.White
        Me.MyD訪問終了年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD訪問終了年月日.Location = New System.Drawing.Point(610, 39)
        Me.MyD訪問終了年月日.Name = "MyD訪問終了年月日"
        Me.MyD訪問終了年月日.NotChanging = False
        Me.MyD訪問終了年月日.Size = New System.Drawing.Size(126, 19)
        Me.MyD訪問終了年月日.TabIndex = 2
        Me.MyD訪問終了年月日.Tag = "訪問終了年月日,datetime"
        '
        'MyD主治医への直近報告年月日
        '
        Me.MyD主治医への直近報告年月日._MyIsReadOnly = False
        Me.MyD主治医への直近報告年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD主治医への直近報告年月日._MyIsボタン表示 = True
        Me.MyD主治医への直近報告年月日._My日付 = New Date(0)
        Me.MyD主治医への直近報告年月日.BackColor = System.Drawing.Color.White
        Me.MyD主治医への直近報告年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD主治医への直近報告年月日.Location = New System.Drawing.Point(667, 139)
        Me.MyD主治医への直近報告年月日.Name = "MyD主治医への直近報告年月日"
        Me.MyD主治医への直近報告年月日.NotChanging = False
        Me.MyD主治医への直近報告年月日.Size = New System.Drawing.Size(126, 19)
        Me.MyD主治医への直近報告年月日.TabIndex = 3
        Me.MyD主治医への直近報告年月日.Tag = "主治医への直近報告年月日,datetime"
        '
        'MyD精神指示期間1_終了
        '
        Me.MyD精神指示期間1_終了._MyIsReadOnly = False
        Me.MyD精神指示期間1_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神指示期間1_終了._MyIsボタン表示 = True
        Me.MyD精神指示期間1_終了._My日付 = New Date(0)
        Me.MyD精神指示期間1_終了.BackColor = System.Drawing.Color.Honeydew
        Me.MyD精神指示期間1_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神指示期間1_終了.Location = New System.Drawing.Point(269, 3)
        Me.MyD精神指示期間1_終了.Name = "MyD精神指示期間1_終了"
        Me.MyD精神指示期間1_終了.NotChanging = False
        Me.MyD精神指示期間1_終了.Size = New System.Drawing.Size(126, 18)
        Me.MyD精神指示期間1_終了.TabIndex = 20
        '
        'MyD精神指示期間1_開始
        '
        Me.MyD精神指示期間1_開始._MyIsReadOnly = False
        Me.MyD精神指示期間1_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神指示期間1_開始._MyIsボタン表示 = True
        Me.MyD精神指示期間1_開始._My日付 = New Date(0)
        Me.MyD精神指示期間1_開始.BackColor = System.Drawing.Color.Honeydew
        Me.MyD精神指示期間1_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神指示期間1_開始.Location = New System.Drawing.Point(113, 3)
        Me.MyD精神指示期間1_開始.Name = "MyD精神指示期間1_開始"
        Me.MyD精神指示期間1_開始.NotChanging = False
        Me.MyD精神指示期間1_開始.Size = New System.Drawing.Size(125, 18)
        Me.MyD精神指示期間1_開始.TabIndex = 18
        '
        'MyD精神指示期間2_開始
        '
        Me.MyD精神指示期間2_開始._MyIsReadOnly = False
        Me.MyD精神指示期間2_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神指示期間2_開始._MyIsボタン表示 = True
        Me.MyD精神指示期間2_開始._My日付 = New Date(0)
        Me.MyD精神指示期間2_開始.BackColor = System.Drawing.Color.White
        Me.MyD精神指示期間2_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神指示期間2_開始.Location = New System.Drawing.Point(113, 27)
        Me.MyD精神指示期間2_開始.Name = "MyD精神指示期間2_開始"
        Me.MyD精神指示期間2_開始.NotChanging = False
        Me.MyD精神指示期間2_開始.Size = New System.Drawing.Size(125, 19)
        Me.MyD精神指示期間2_開始.TabIndex = 21
        '
        'MyD精神指示期間2_終了
        '
        Me.MyD精神指示期間2_終了._MyIsReadOnly = False
        Me.MyD精神指示期間2_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神指示期間2_終了._MyIsボタン表示 = True
        Me.MyD精神指示期間2_終了._My日付 = New Date(0)
        Me.MyD精神指示期間2_終了.BackColor = System.Drawing.Color.White
        Me.MyD精神指示期間2_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神指示期間2_終了.Location = New System.Drawing.Point(269, 27)
        Me.MyD精神指示期間2_終了.Name = "MyD精神指示期間2_終了"
        Me.MyD精神指示期間2_終了.NotChanging = False
        Me.MyD精神指示期間2_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD精神指示期間2_終了.TabIndex = 22
        '
        'MyD精神特別指示1_開始
        '
        Me.MyD精神特別指示1_開始._MyIsReadOnly = False
        Me.MyD精神特別指示1_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神特別指示1_開始._MyIsボタン表示 = True
        Me.MyD精神特別指示1_開始._My日付 = New Date(0)
        Me.MyD精神特別指示1_開始.BackColor = System.Drawing.Color.White
        Me.MyD精神特別指示1_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神特別指示1_開始.Location = New System.Drawing.Point(113, 52)
        Me.MyD精神特別指示1_開始.Name = "MyD精神特別指示1_開始"
        Me.MyD精神特別指示1_開始.NotChanging = False
        Me.MyD精神特別指示1_開始.Size = New System.Drawing.Size(125, 19)
        Me.MyD精神特別指示1_開始.TabIndex = 24
        '
        'MyD精神特別指示1_終了
        '
        Me.MyD精神特別指示1_終了._MyIsReadOnly = False
        Me.MyD精神特別指示1_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神特別指示1_終了._MyIsボタン表示 = True
        Me.MyD精神特別指示1_終了._My日付 = New Date(0)
        Me.MyD精神特別指示1_終了.BackColor = System.Drawing.Color.White
        Me.MyD精神特別指示1_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神特別指示1_終了.Location = New System.Drawing.Point(269, 52)
        Me.MyD精神特別指示1_終了.Name = "MyD精神特別指示1_終了"
        Me.MyD精神特別指示1_終了.NotChanging = False
        Me.MyD精神特別指示1_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD精神特別指示1_終了.TabIndex = 25
        '
        'MyD精神特別指示2_開始
        '
        Me.MyD精神特別指示2_開始._MyIsReadOnly = False
        Me.MyD精神特別指示2_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神特別指示2_開始._MyIsボタン表示 = True
        Me.MyD精神特別指示2_開始._My日付 = New Date(0)
        Me.MyD精神特別指示2_開始.BackColor = System.Drawing.Color.White
        Me.MyD精神特別指示2_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神特別指示2_開始.Location = New System.Drawing.Point(113, 77)
        Me.MyD精神特別指示2_開始.Name = "MyD精神特別指示2_開始"
        Me.MyD精神特別指示2_開始.NotChanging = False
        Me.MyD精神特別指示2_開始.Size = New System.Drawing.Size(125, 19)
        Me.MyD精神特別指示2_開始.TabIndex = 26
        '
        'MyD精神特別指示2_終了
        '
        Me.MyD精神特別指示2_終了._MyIsReadOnly = False
        Me.MyD精神特別指示2_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD精神特別指示2_終了._MyIsボタン表示 = True
        Me.MyD精神特別指示2_終了._My日付 = New Date(0)
        Me.MyD精神特別指示2_終了.BackColor = System.Drawing.Color.White
        Me.MyD精神特別指示2_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD精神特別指示2_終了.Location = New System.Drawing.Point(269, 77)
        Me.MyD精神特別指示2_終了.Name = "MyD精神特別指示2_終了"
        Me.MyD精神特別指示2_終了.NotChanging = False
        Me.MyD精神特別指示2_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD精神特別指示2_終了.TabIndex = 27
        '
        'MyD指示期間2_終了
        '
        Me.MyD指示期間2_終了._MyIsReadOnly = False
        Me.MyD指示期間2_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間2_終了._MyIsボタン表示 = True
        Me.MyD指示期間2_終了._My日付 = New Date(0)
        Me.MyD指示期間2_終了.BackColor = System.Drawing.Color.White
        Me.MyD指示期間2_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間2_終了.Location = New System.Drawing.Point(268, 28)
        Me.MyD指示期間2_終了.Name = "MyD指示期間2_終了"
        Me.MyD指示期間2_終了.NotChanging = False
        Me.MyD指示期間2_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間2_終了.TabIndex = 15
        Me.MyD指示期間2_終了.Tag = "指示期間2_終了,datetime"
        '
        'MyD特別指示２_終了
        '
        Me.MyD特別指示２_終了._MyIsReadOnly = False
        Me.MyD特別指示２_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD特別指示２_終了._MyIsボタン表示 = True
        Me.MyD特別指示２_終了._My日付 = New Date(0)
        Me.MyD特別指示２_終了.BackColor = System.Drawing.Color.White
        Me.MyD特別指示２_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD特別指示２_終了.Location = New System.Drawing.Point(268, 78)
        Me.MyD特別指示２_終了.Name = "MyD特別指示２_終了"
        Me.MyD特別指示２_終了.NotChanging = False
        Me.MyD特別指示２_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD特別指示２_終了.TabIndex = 6
        Me.MyD特別指示２_終了.Tag = "特別指示２_終了,datetime"
        '
        'MyD指示期間2_開始
        '
        Me.MyD指示期間2_開始._MyIsReadOnly = False
        Me.MyD指示期間2_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間2_開始._MyIsボタン表示 = True
        Me.MyD指示期間2_開始._My日付 = New Date(0)
        Me.MyD指示期間2_開始.BackColor = System.Drawing.Color.White
        Me.MyD指示期間2_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間2_開始.Location = New System.Drawing.Point(113, 28)
        Me.MyD指示期間2_開始.Name = "MyD指示期間2_開始"
        Me.MyD指示期間2_開始.NotChanging = False
        Me.MyD指示期間2_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間2_開始.TabIndex = wInt一行の文字数_R02
        Me.MyD指示期間2_開始.Tag = "指示期間2_開始,datetime"
        '
        'MyD指示期間_開始
        '
        Me.MyD指示期間_開始._MyIsReadOnly = False
        Me.MyD指示期間_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間_開始._MyIsボタン表示 = True
        Me.MyD指示期間_開始._My日付 = New Date(0)
        Me.MyD指示期間_開始.BackColor = System.Drawing.Color.Honeydew
        Me.MyD指示期間_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間_開始.Location = New System.Drawing.Point(113, 3)
        Me.MyD指示期間_開始.Name = "MyD指示期間_開始"
        Me.MyD指示期間_開始.NotChanging = False
        Me.MyD指示期間_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間_開始.TabIndex = 1
        Me.MyD指示期間_開始.Tag = "指示期間_開始,datetime"
        '
        'MyD特別指示２_開始
        '
        Me.MyD特別指示２_開始._MyIsReadOnly = False
        Me.MyD特別指示２_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD特別指示２_開始._MyIsボタン表示 = True
        Me.MyD特別指示２_開始._My日付 = New Date(0)
        Me.MyD特別指示２_開始.BackColor = System.Drawing.Color.White
        Me.MyD特別指示２_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD特別指示２_開始.Location = New System.Drawing.Point(113, 78)
        Me.MyD特別指示２_開始.Name = "MyD特別指示２_開始"
        Me.MyD特別指示２_開始.NotChanging = False
        Me.MyD特別指示２_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD特別指示２_開始.TabIndex = 5
        Me.MyD特別指示２_開始.Tag = "特別指示２_開始,datetime"
        '
        'MyD指示期間_終了
        '
        Me.MyD指示期間_終了._MyIsReadOnly = False
        Me.MyD指示期間_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD指示期間_終了._MyIsボタン表示 = True
        Me.MyD指示期間_終了._My日付 = New Date(0)
        Me.MyD指示期間_終了.BackColor = System.Drawing.Color.Honeydew
        Me.MyD指示期間_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD指示期間_終了.Location = New System.Drawing.Point(268, 3)
        Me.MyD指示期間_終了.Name = "MyD指示期間_終了"
        Me.MyD指示期間_終了.NotChanging = False
        Me.MyD指示期間_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD指示期間_終了.TabIndex = 2
        Me.MyD指示期間_終了.Tag = "指示期間_終了,datetime"
        '
        'MyD特別指示１_開始
        '
        Me.MyD特別指示１_開始._MyIsReadOnly = False
        Me.MyD特別指示１_開始._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD特別指示１_開始._MyIsボタン表示 = True
        Me.MyD特別指示１_開始._My日付 = New Date(0)
        Me.MyD特別指示１_開始.BackColor = System.Drawing.Color.White
        Me.MyD特別指示１_開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD特別指示１_開始.Location = New System.Drawing.Point(113, 53)
        Me.MyD特別指示１_開始.Name = "MyD特別指示１_開始"
        Me.MyD特別指示１_開始.NotChanging = False
        Me.MyD特別指示１_開始.Size = New System.Drawing.Size(126, 19)
        Me.MyD特別指示１_開始.TabIndex = 3
        Me.MyD特別指示１_開始.Tag = "特別指示１_開始,datetime"
        '
        'MyD特別指示１_終了
        '
        Me.MyD特別指示１_終了._MyIsReadOnly = False
        Me.MyD特別指示１_終了._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD特別指示１_終了._MyIsボタン表示 = True
        Me.MyD特別指示１_終了._My日付 = New Date(0)
        Me.MyD特別指示１_終了.BackColor = System.Drawing.Color.White
        Me.MyD特別指示１_終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD特別指示１_終了.Location = New System.Drawing.Point(268, 53)
        Me.MyD特別指示１_終了.Name = "MyD特別指示１_終了"
        Me.MyD特別指示１_終了.NotChanging = False
        Me.MyD特別指示１_終了.Size = New System.Drawing.Size(126, 19)
        Me.MyD特別指示１_終了.TabIndex = 4
        Me.MyD特別指示１_終了.Tag = "特別指示１_終了,datetime"
        '
        'hist主たる傷病名３
        '
        Me.hist主たる傷病名３._MyMax漢字文字数 = 32
        Me.hist主たる傷病名３._Myかな漢字モード = True
        Me.hist主たる傷病名３._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist主たる傷病名３._Myツールチップ = Nothing
        Me.hist主たる傷病名３._Myデータ取得または設定 = ""
        Me.hist主たる傷病名３._Myヒストリ項目名 = "主たる傷病"
        Me.hist主たる傷病名３.BackColor = System.Drawing.Color.White
        Me.hist主たる傷病名３.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hist主たる傷病名３.Location = New System.Drawing.Point(19, 80)
        Me.hist主たる傷病名３.Name = "hist主たる傷病名３"
        Me.hist主たる傷病名３.Size = New System.Drawing.Size(465, 20)
        Me.hist主たる傷病名３.TabIndex = 12
        Me.hist主たる傷病名３.Tag = "主たる傷病名３,varchar,200"
        '
        'hist主たる傷病名２
        '
        Me.hist主たる傷病名２._MyMax漢字文字数 = 32
        Me.hist主たる傷病名２._Myかな漢字モード = True
        Me.hist主たる傷病名２._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist主たる傷病名２._Myツールチップ = Nothing
        Me.hist主たる傷病名２._Myデータ取得または設定 = ""
        Me.hist主たる傷病名２._Myヒストリ項目名 = "主たる傷病"
        Me.hist主たる傷病名２.BackColor = System.Drawing.Color.White
        Me.hist主たる傷病名２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.hist主たる傷病名２.Location = New System.Drawing.Point(19, 58)
        Me.hist主たる傷病名２.Name = "hist主たる傷病名２"
        Me.hist主たる傷病名２.Size = New System.Drawing.Size(466, 20)
        Me.hist主たる傷病名２.TabIndex = 11
        Me.hist主たる傷病名２.Tag = "主たる傷病名２,varchar,200"
        '
        'hist主たる傷病名１
        '
        Me.hist主たる傷病名１._MyMax漢字文字数 = 32
        Me.hist主たる傷病名１._Myかな漢字モード = True
        Me.hist主たる傷病名１._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist主たる傷病名１._Myツールチップ = Nothing
        Me.hist主たる傷病名１._Myデータ取得または設定 = ""
        Me.hist主たる傷病名１._Myヒストリ項目名 = "主たる傷病"
        Me.hist主たる傷病名１.BackColor = System.Drawing.Color.Honeydew
        Me.hist主たる傷病名１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.hist主たる傷病名１.Location = New System.Drawing.Point(19, 36)
        Me.hist主たる傷病名１.Name = "hist主たる傷病名１"
        Me.hist主たる傷病名１.Size = New System.Drawing.Size(466, 20)
        Me.hist主たる傷病名１.TabIndex = 10
        Me.hist主たる傷病名１.Tag = "主たる傷病名１,varchar,200"
        '
        'dlg療養費明細書情報
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 698)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txt備考)
        Me.Controls.Add(Me.grp高額療養費)
        Me.Controls.Add(Me.lbl利用者名)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.grp訪問終了の状況)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Clear_Button)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.MyD訪問開始年月日)
        Me.Controls.Add(Me.MyT訪問終了時刻)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.MyD訪問終了年月日)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.MyD主治医への直近報告年月日)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg療養費明細書情報"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "療養費明細書情報"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tbl精神指示期間.ResumeLayout(False)
        Me.tbl精神指示期間.PerformLayout()
        Me.tbl指示期間.ResumeLayout(False)
        Me.tbl指示期間.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grp訪問終了の状況.ResumeLayout(False)
        Me.grp訪問終了の状況.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.pnl特記注釈.ResumeLayout(False)
        Me.pnl特記注釈.PerformLayout()
        Me.pnl特記_GAF.ResumeLayout(False)
        Me.pnl特記_GAF.PerformLayout()
        Me.grp高額療養費.ResumeLayout(False)
        Me.grp高額療養費.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
