<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者_公費画面
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.公費利用者負担額サービス毎BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.pnl一覧 = New System.Windows.Forms.Panel()
        Me.lst公費 = New FirstCareV5.MyGradSelectList()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grp制度 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.radio結核予防_廃止 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.radioその他公費 = New System.Windows.Forms.RadioButton()
        Me.pnl通常の公費 = New System.Windows.Forms.Panel()
        Me.lbl法別番号 = New FirstCareV5.My3Dパネル()
        Me.lbl資格証明等 = New FirstCareV5.My3Dパネル()
        Me.lbl公費の給付率 = New FirstCareV5.My3Dパネル()
        Me.grpその他公費 = New System.Windows.Forms.GroupBox()
        Me.pnlその他公費 = New System.Windows.Forms.Panel()
        Me.histその他公費名称 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.numその他公費_法別番号 = New FirstCareV5.MyNumeric()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.numその他公費_給付率 = New FirstCareV5.MyNumeric()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.grp番号 = New System.Windows.Forms.GroupBox()
        Me.cmb負担者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.cmb受給者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.cmb支払い額 = New System.Windows.Forms.ComboBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.date交付年月日 = New FirstCareV5.MyDate()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.date認定年月日 = New FirstCareV5.MyDate()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.date有効期間_開始 = New FirstCareV5.MyDate()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.date有効期間_終了 = New FirstCareV5.MyDate()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.pnl保険者番号 = New System.Windows.Forms.Panel()
        Me.cmb保険者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.pnl被保険者番号 = New System.Windows.Forms.Panel()
        Me.cmb被保険者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chk訪問介護11 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴12 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護13 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハ14 = New System.Windows.Forms.CheckBox()
        Me.chk通所介護15 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハ16 = New System.Windows.Forms.CheckBox()
        Me.chk福祉用具17 = New System.Windows.Forms.CheckBox()
        Me.chk短期入所21 = New System.Windows.Forms.CheckBox()
        Me.chk短期老健22 = New System.Windows.Forms.CheckBox()
        Me.chk短期医療23 = New System.Windows.Forms.CheckBox()
        Me.chk特定短期27 = New System.Windows.Forms.CheckBox()
        Me.chk地域特定短期28 = New System.Windows.Forms.CheckBox()
        Me.chk居宅療養31 = New System.Windows.Forms.CheckBox()
        Me.chkGH短期38 = New System.Windows.Forms.CheckBox()
        Me.chk夜間訪問71 = New System.Windows.Forms.CheckBox()
        Me.chk認知通所72 = New System.Windows.Forms.CheckBox()
        Me.chk小規模多機能73 = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回76 = New System.Windows.Forms.CheckBox()
        Me.chk複合型サービス77 = New System.Windows.Forms.CheckBox()
        Me.chk地域通所78 = New System.Windows.Forms.CheckBox()
        Me.chk訪問型_独自定率_定額A3A4 = New System.Windows.Forms.CheckBox()
        Me.chk通所型_独自定率_定額A7A8 = New System.Windows.Forms.CheckBox()
        Me.lblサービス毎の支払い額を設定中 = New System.Windows.Forms.Label()
        Me.lblサービス毎の支払額_合計 = New System.Windows.Forms.Label()
        Me.dgvサービス毎の支払い額 = New System.Windows.Forms.DataGridView()
        Me.colサービス名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col負担額_要介護 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col負担額_要支援 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col負担額_みなし = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col負担額_独自 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col負担額_定率 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col負担額_定額 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuspendLayout()
        '
        '公費利用者負担額サービス毎BindingSource
        '
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(10, 2)
        Me.My利用者パネル1.Size = New System.Drawing.Size(600, 36)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(640, 8)
        Me.btn新規作成.Size = New System.Drawing.Size(110, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規作成"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(760, 8)
        Me.btn保存.Size = New System.Drawing.Size(110, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(880, 8)
        Me.btn削除.Size = New System.Drawing.Size(110, 23)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn削除)
        '
        'pnl一覧
        '
        Me.pnl一覧.Location = New System.Drawing.Point(10, 42)
        Me.pnl一覧.Size = New System.Drawing.Size(980, 110)
        Me.pnl一覧.Name = "pnl一覧"
        Me.Controls.Add(Me.pnl一覧)
        '
        'lst公費
        '
        Me.lst公費.Location = New System.Drawing.Point(0, 0)
        Me.lst公費.Size = New System.Drawing.Size(975, 105)
        Me.lst公費.Name = "lst公費"
        Me.pnl一覧.Controls.Add(Me.lst公費)
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(10, 156)
        Me.TabControl1.Size = New System.Drawing.Size(980, 560)
        Me.TabControl1.Name = "TabControl1"
        Me.Controls.Add(Me.TabControl1)
        '
        'TabPage1
        '
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "公費情報"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "サービス毎の支払い額"
        Me.TabPage2.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        '
        'grp制度
        '
        Me.grp制度.Location = New System.Drawing.Point(5, 5)
        Me.grp制度.Size = New System.Drawing.Size(960, 170)
        Me.grp制度.Name = "grp制度"
        Me.grp制度.Text = "制度"
        Me.TabPage1.Controls.Add(Me.grp制度)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton1.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Tag = "制度,varchar,10,10:1"
        Me.RadioButton1.Text = "1.感染症の予防「一般患者に対する医療」"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton1)
        '
        'radio結核予防_廃止
        '
        Me.radio結核予防_廃止.Location = New System.Drawing.Point(325, 18)
        Me.radio結核予防_廃止.Size = New System.Drawing.Size(310, 20)
        Me.radio結核予防_廃止.Name = "radio結核予防_廃止"
        Me.radio結核予防_廃止.Tag = "制度,varchar,10,11:1"
        Me.radio結核予防_廃止.Text = "2.結核予防法「従業禁止、命令入所者の医療」"
        Me.radio結核予防_廃止.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.radio結核予防_廃止)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(640, 18)
        Me.RadioButton3.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Tag = "制度,varchar,10,21:1"
        Me.RadioButton3.Text = "3.障害者自立支援法(平成17年法律第123号)「通院医療」"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton3)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(10, 39)
        Me.RadioButton4.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Tag = "制度,varchar,10,15:1"
        Me.RadioButton4.Text = "4.身体障害者福祉法「更正医療」"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton4)
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(325, 39)
        Me.RadioButton5.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Tag = "制度,varchar,10,19:1"
        Me.RadioButton5.Text = "5.原子爆弾被害者「一般疾病医療費の給付」"
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton5)
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(640, 39)
        Me.RadioButton6.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Tag = "制度,varchar,10,54:1"
        Me.RadioButton6.Text = "6.難病法・・・「難病の患者に対する医療」"
        Me.RadioButton6.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton6)
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(10, 60)
        Me.RadioButton18.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Tag = "制度,varchar,10,86:1"
        Me.RadioButton18.Text = "7.被爆体験者精神影響等調査研究事業実施について"
        Me.RadioButton18.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton18)
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(325, 60)
        Me.RadioButton7.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Tag = "制度,varchar,10,51:1"
        Me.RadioButton7.Text = "8.特定疾患・・・「治療研究に係わる医療の給付」"
        Me.RadioButton7.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton7)
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(640, 60)
        Me.RadioButton8.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Tag = "制度,varchar,10,51:2"
        Me.RadioButton8.Text = "9.先天性血液凝固・・・「治療研究に係わる医療の給付」"
        Me.RadioButton8.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton8)
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(10, 81)
        Me.RadioButton9.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Tag = "制度,varchar,10,88:1"
        Me.RadioButton9.Text = "10.水俣病総合対策・・・「療養費及び研究治療費の支給」"
        Me.RadioButton9.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton9)
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(325, 81)
        Me.RadioButton10.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Tag = "制度,varchar,10,88:2"
        Me.RadioButton10.Text = "11.メチル水銀・・・「研究治療費の支給」"
        Me.RadioButton10.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton10)
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(640, 81)
        Me.RadioButton11.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Tag = "制度,varchar,10,87:1"
        Me.RadioButton11.Text = "12.有機ヒ素化合物・・・「医療費の支給」"
        Me.RadioButton11.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton11)
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(10, 102)
        Me.RadioButton12.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Tag = "制度,varchar,10,66:1"
        Me.RadioButton12.Text = "13.石綿・・・「指定疾病に係る医療」"
        Me.RadioButton12.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton12)
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(325, 102)
        Me.RadioButton13.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Tag = "制度,varchar,10,57:1"
        Me.RadioButton13.Text = "14.特別対策(障害者施策)「経過措置」"
        Me.RadioButton13.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton13)
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(640, 102)
        Me.RadioButton14.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Tag = "制度,varchar,10,58:1"
        Me.RadioButton14.Text = "15.特別対策(障害者施策)「全額免除」"
        Me.RadioButton14.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton14)
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(10, 123)
        Me.RadioButton15.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Tag = "制度,varchar,10,81:1"
        Me.RadioButton15.Text = "16.原爆被害者の訪問介護利用者・・・「介護の給付」"
        Me.RadioButton15.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton15)
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(325, 123)
        Me.RadioButton16.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Tag = "制度,varchar,10,81:2"
        Me.RadioButton16.Text = "17.原爆被害者の介護保険等利用者・・・「介護の給付」"
        Me.RadioButton16.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton16)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(640, 123)
        Me.RadioButton2.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Tag = "制度,varchar,10,25:1"
        Me.RadioButton2.Text = "18.中国残留邦人等・・・「介護支援給付」"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton2)
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(10, 144)
        Me.RadioButton17.Size = New System.Drawing.Size(310, 20)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Tag = "制度,varchar,10,12:1"
        Me.RadioButton17.Text = "19.生活保護法の「介護扶助」"
        Me.RadioButton17.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton17)
        '
        'radioその他公費
        '
        Me.radioその他公費.Location = New System.Drawing.Point(325, 144)
        Me.radioその他公費.Size = New System.Drawing.Size(310, 20)
        Me.radioその他公費.Name = "radioその他公費"
        Me.radioその他公費.Tag = "制度,varchar,10,99"
        Me.radioその他公費.Text = "99.その他公費"
        Me.radioその他公費.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.radioその他公費)
        '
        'pnl通常の公費
        '
        Me.pnl通常の公費.Location = New System.Drawing.Point(5, 180)
        Me.pnl通常の公費.Size = New System.Drawing.Size(960, 30)
        Me.pnl通常の公費.Name = "pnl通常の公費"
        Me.TabPage1.Controls.Add(Me.pnl通常の公費)
        '
        'lbl法別番号
        '
        Me.lbl法別番号.Location = New System.Drawing.Point(0, 2)
        Me.lbl法別番号.Size = New System.Drawing.Size(60, 24)
        Me.lbl法別番号.Name = "lbl法別番号"
        Me.pnl通常の公費.Controls.Add(Me.lbl法別番号)
        '
        'lbl資格証明等
        '
        Me.lbl資格証明等.Location = New System.Drawing.Point(300, 2)
        Me.lbl資格証明等.Size = New System.Drawing.Size(150, 24)
        Me.lbl資格証明等.Name = "lbl資格証明等"
        Me.pnl通常の公費.Controls.Add(Me.lbl資格証明等)
        '
        'lbl公費の給付率
        '
        Me.lbl公費の給付率.Location = New System.Drawing.Point(600, 2)
        Me.lbl公費の給付率.Size = New System.Drawing.Size(60, 24)
        Me.lbl公費の給付率.Name = "lbl公費の給付率"
        Me.pnl通常の公費.Controls.Add(Me.lbl公費の給付率)
        '
        'grpその他公費
        '
        Me.grpその他公費.Location = New System.Drawing.Point(5, 212)
        Me.grpその他公費.Size = New System.Drawing.Size(960, 50)
        Me.grpその他公費.Name = "grpその他公費"
        Me.grpその他公費.Text = "その他公費"
        Me.TabPage1.Controls.Add(Me.grpその他公費)
        '
        'pnlその他公費
        '
        Me.pnlその他公費.Location = New System.Drawing.Point(5, 16)
        Me.pnlその他公費.Size = New System.Drawing.Size(940, 30)
        Me.pnlその他公費.Name = "pnlその他公費"
        Me.grpその他公費.Controls.Add(Me.pnlその他公費)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "名称"
        Me.pnlその他公費.Controls.Add(Me.lbl_1)
        '
        'histその他公費名称
        '
        Me.histその他公費名称.Location = New System.Drawing.Point(120, 22)
        Me.histその他公費名称.Size = New System.Drawing.Size(300, 22)
        Me.histその他公費名称.Name = "histその他公費名称"
        Me.histその他公費名称.Tag = "その他公費_名称,varchar,50"
        Me.pnlその他公費.Controls.Add(Me.histその他公費名称)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(430, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "法別番号"
        Me.pnlその他公費.Controls.Add(Me.lbl_2)
        '
        'numその他公費_法別番号
        '
        Me.numその他公費_法別番号.Location = New System.Drawing.Point(540, 22)
        Me.numその他公費_法別番号.Size = New System.Drawing.Size(40, 22)
        Me.numその他公費_法別番号.Name = "numその他公費_法別番号"
        Me.numその他公費_法別番号.Tag = "その他公費_法別番号,varchar,2"
        Me.pnlその他公費.Controls.Add(Me.numその他公費_法別番号)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(590, 26)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "給付率"
        Me.pnlその他公費.Controls.Add(Me.lbl_3)
        '
        'numその他公費_給付率
        '
        Me.numその他公費_給付率.Location = New System.Drawing.Point(700, 22)
        Me.numその他公費_給付率.Size = New System.Drawing.Size(40, 22)
        Me.numその他公費_給付率.Name = "numその他公費_給付率"
        Me.numその他公費_給付率.Tag = "その他公費_給付率,varchar,3"
        Me.pnlその他公費.Controls.Add(Me.numその他公費_給付率)
        '
        'grp番号
        '
        Me.grp番号.Location = New System.Drawing.Point(5, 266)
        Me.grp番号.Size = New System.Drawing.Size(960, 110)
        Me.grp番号.Name = "grp番号"
        Me.grp番号.Text = "受給者証"
        Me.TabPage1.Controls.Add(Me.grp番号)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(10, 26)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "負担者番号"
        Me.grp番号.Controls.Add(Me.lbl_4)
        '
        'cmb負担者番号
        '
        Me.cmb負担者番号.Location = New System.Drawing.Point(120, 22)
        Me.cmb負担者番号.Size = New System.Drawing.Size(130, 23)
        Me.cmb負担者番号.Name = "cmb負担者番号"
        Me.cmb負担者番号.Tag = "公費負担者番号,varchar,8"
        Me.grp番号.Controls.Add(Me.cmb負担者番号)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(260, 26)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "受給者番号"
        Me.grp番号.Controls.Add(Me.lbl_5)
        '
        'cmb受給者番号
        '
        Me.cmb受給者番号.Location = New System.Drawing.Point(370, 22)
        Me.cmb受給者番号.Size = New System.Drawing.Size(130, 23)
        Me.cmb受給者番号.Name = "cmb受給者番号"
        Me.cmb受給者番号.Tag = "公費受給者番号,varchar,7"
        Me.grp番号.Controls.Add(Me.cmb受給者番号)
        Me.lbl_6.AutoSize = True
        Me.lbl_6.Location = New System.Drawing.Point(510, 26)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Text = "支払い額"
        Me.grp番号.Controls.Add(Me.lbl_6)
        '
        'cmb支払い額
        '
        Me.cmb支払い額.Location = New System.Drawing.Point(620, 22)
        Me.cmb支払い額.Size = New System.Drawing.Size(100, 23)
        Me.cmb支払い額.Name = "cmb支払い額"
        Me.cmb支払い額.Tag = "利用者負担額,int"
        Me.grp番号.Controls.Add(Me.cmb支払い額)
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(730, 22)
        Me.CheckBox1.Size = New System.Drawing.Size(200, 23)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Tag = "支払い額は自社を優先する,varchar,1"
        Me.CheckBox1.Text = "支払い額は自社を優先する"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.grp番号.Controls.Add(Me.CheckBox1)
        Me.lbl_7.AutoSize = True
        Me.lbl_7.Location = New System.Drawing.Point(10, 57)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Text = "交付年月日"
        Me.grp番号.Controls.Add(Me.lbl_7)
        '
        'date交付年月日
        '
        Me.date交付年月日.Location = New System.Drawing.Point(120, 53)
        Me.date交付年月日.Size = New System.Drawing.Size(130, 22)
        Me.date交付年月日.Name = "date交付年月日"
        Me.date交付年月日.Tag = "交付年月日,datetime"
        Me.grp番号.Controls.Add(Me.date交付年月日)
        Me.lbl_8.AutoSize = True
        Me.lbl_8.Location = New System.Drawing.Point(260, 57)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Text = "認定年月日"
        Me.grp番号.Controls.Add(Me.lbl_8)
        '
        'date認定年月日
        '
        Me.date認定年月日.Location = New System.Drawing.Point(370, 53)
        Me.date認定年月日.Size = New System.Drawing.Size(130, 22)
        Me.date認定年月日.Name = "date認定年月日"
        Me.date認定年月日.Tag = "認定年月日,datetime"
        Me.grp番号.Controls.Add(Me.date認定年月日)
        Me.lbl_9.AutoSize = True
        Me.lbl_9.Location = New System.Drawing.Point(510, 57)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Text = "有効期間 開始"
        Me.grp番号.Controls.Add(Me.lbl_9)
        '
        'date有効期間_開始
        '
        Me.date有効期間_開始.Location = New System.Drawing.Point(620, 53)
        Me.date有効期間_開始.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_開始.Name = "date有効期間_開始"
        Me.date有効期間_開始.Tag = "有効期間_開始,datetime"
        Me.grp番号.Controls.Add(Me.date有効期間_開始)
        Me.lbl_10.AutoSize = True
        Me.lbl_10.Location = New System.Drawing.Point(10, 87)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Text = "終了"
        Me.grp番号.Controls.Add(Me.lbl_10)
        '
        'date有効期間_終了
        '
        Me.date有効期間_終了.Location = New System.Drawing.Point(120, 83)
        Me.date有効期間_終了.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_終了.Name = "date有効期間_終了"
        Me.date有効期間_終了.Tag = "有効期間_終了,datetime"
        Me.grp番号.Controls.Add(Me.date有効期間_終了)
        '
        'pnl保険者番号
        '
        Me.pnl保険者番号.Location = New System.Drawing.Point(5, 380)
        Me.pnl保険者番号.Size = New System.Drawing.Size(470, 28)
        Me.pnl保険者番号.Name = "pnl保険者番号"
        Me.TabPage1.Controls.Add(Me.pnl保険者番号)
        Me.lbl_11.AutoSize = True
        Me.lbl_11.Location = New System.Drawing.Point(10, 26)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Text = "保険者番号"
        Me.pnl保険者番号.Controls.Add(Me.lbl_11)
        '
        'cmb保険者番号
        '
        Me.cmb保険者番号.Location = New System.Drawing.Point(120, 22)
        Me.cmb保険者番号.Size = New System.Drawing.Size(250, 23)
        Me.cmb保険者番号.Name = "cmb保険者番号"
        Me.cmb保険者番号.Tag = "保険者番号,varchar,6"
        Me.cmb保険者番号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnl保険者番号.Controls.Add(Me.cmb保険者番号)
        '
        'pnl被保険者番号
        '
        Me.pnl被保険者番号.Location = New System.Drawing.Point(480, 380)
        Me.pnl被保険者番号.Size = New System.Drawing.Size(470, 28)
        Me.pnl被保険者番号.Name = "pnl被保険者番号"
        Me.TabPage1.Controls.Add(Me.pnl被保険者番号)
        Me.lbl_12.AutoSize = True
        Me.lbl_12.Location = New System.Drawing.Point(10, 26)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Text = "被保険者番号"
        Me.pnl被保険者番号.Controls.Add(Me.lbl_12)
        '
        'cmb被保険者番号
        '
        Me.cmb被保険者番号.Location = New System.Drawing.Point(120, 22)
        Me.cmb被保険者番号.Size = New System.Drawing.Size(200, 23)
        Me.cmb被保険者番号.Name = "cmb被保険者番号"
        Me.cmb被保険者番号.Tag = "被保険者番号,varchar,10"
        Me.cmb被保険者番号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnl被保険者番号.Controls.Add(Me.cmb被保険者番号)
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(5, 410)
        Me.GroupBox5.Size = New System.Drawing.Size(960, 118)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "公費対象サービス"
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        '
        'chk訪問介護11
        '
        Me.chk訪問介護11.Location = New System.Drawing.Point(10, 18)
        Me.chk訪問介護11.Size = New System.Drawing.Size(185, 18)
        Me.chk訪問介護11.Name = "chk訪問介護11"
        Me.chk訪問介護11.Tag = "種類11_訪問介護,varchar,1"
        Me.chk訪問介護11.Text = "訪問介護"
        Me.chk訪問介護11.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk訪問介護11)
        '
        'chk訪問入浴12
        '
        Me.chk訪問入浴12.Location = New System.Drawing.Point(198, 18)
        Me.chk訪問入浴12.Size = New System.Drawing.Size(185, 18)
        Me.chk訪問入浴12.Name = "chk訪問入浴12"
        Me.chk訪問入浴12.Tag = "種類12_訪問入浴,varchar,1"
        Me.chk訪問入浴12.Text = "訪問入浴"
        Me.chk訪問入浴12.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk訪問入浴12)
        '
        'chk訪問看護13
        '
        Me.chk訪問看護13.Location = New System.Drawing.Point(386, 18)
        Me.chk訪問看護13.Size = New System.Drawing.Size(185, 18)
        Me.chk訪問看護13.Name = "chk訪問看護13"
        Me.chk訪問看護13.Tag = "種類13_訪問看護,varchar,1"
        Me.chk訪問看護13.Text = "訪問看護"
        Me.chk訪問看護13.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk訪問看護13)
        '
        'chk訪問リハ14
        '
        Me.chk訪問リハ14.Location = New System.Drawing.Point(574, 18)
        Me.chk訪問リハ14.Size = New System.Drawing.Size(185, 18)
        Me.chk訪問リハ14.Name = "chk訪問リハ14"
        Me.chk訪問リハ14.Tag = "種類14_訪問リハ,varchar,1"
        Me.chk訪問リハ14.Text = "訪問リハ"
        Me.chk訪問リハ14.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk訪問リハ14)
        '
        'chk通所介護15
        '
        Me.chk通所介護15.Location = New System.Drawing.Point(762, 18)
        Me.chk通所介護15.Size = New System.Drawing.Size(185, 18)
        Me.chk通所介護15.Name = "chk通所介護15"
        Me.chk通所介護15.Tag = "種類15_通所介護,varchar,1"
        Me.chk通所介護15.Text = "通所介護"
        Me.chk通所介護15.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk通所介護15)
        '
        'chk通所リハ16
        '
        Me.chk通所リハ16.Location = New System.Drawing.Point(10, 37)
        Me.chk通所リハ16.Size = New System.Drawing.Size(185, 18)
        Me.chk通所リハ16.Name = "chk通所リハ16"
        Me.chk通所リハ16.Tag = "種類16_通所リハ,varchar,1"
        Me.chk通所リハ16.Text = "通所リハ"
        Me.chk通所リハ16.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk通所リハ16)
        '
        'chk福祉用具17
        '
        Me.chk福祉用具17.Location = New System.Drawing.Point(198, 37)
        Me.chk福祉用具17.Size = New System.Drawing.Size(185, 18)
        Me.chk福祉用具17.Name = "chk福祉用具17"
        Me.chk福祉用具17.Tag = "種類17_福祉用具,varchar,1"
        Me.chk福祉用具17.Text = "福祉用具"
        Me.chk福祉用具17.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk福祉用具17)
        '
        'chk短期入所21
        '
        Me.chk短期入所21.Location = New System.Drawing.Point(386, 37)
        Me.chk短期入所21.Size = New System.Drawing.Size(185, 18)
        Me.chk短期入所21.Name = "chk短期入所21"
        Me.chk短期入所21.Tag = "種類21_短期生活,varchar,1"
        Me.chk短期入所21.Text = "短期生活"
        Me.chk短期入所21.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk短期入所21)
        '
        'chk短期老健22
        '
        Me.chk短期老健22.Location = New System.Drawing.Point(574, 37)
        Me.chk短期老健22.Size = New System.Drawing.Size(185, 18)
        Me.chk短期老健22.Name = "chk短期老健22"
        Me.chk短期老健22.Tag = "種類22_短期老健,varchar,1"
        Me.chk短期老健22.Text = "短期老健"
        Me.chk短期老健22.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk短期老健22)
        '
        'chk短期医療23
        '
        Me.chk短期医療23.Location = New System.Drawing.Point(762, 37)
        Me.chk短期医療23.Size = New System.Drawing.Size(185, 18)
        Me.chk短期医療23.Name = "chk短期医療23"
        Me.chk短期医療23.Tag = "種類23_短期医療,varchar,1"
        Me.chk短期医療23.Text = "短期医療"
        Me.chk短期医療23.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk短期医療23)
        '
        'chk特定短期27
        '
        Me.chk特定短期27.Location = New System.Drawing.Point(10, 56)
        Me.chk特定短期27.Size = New System.Drawing.Size(185, 18)
        Me.chk特定短期27.Name = "chk特定短期27"
        Me.chk特定短期27.Tag = "種類27_短期特定,varchar,1"
        Me.chk特定短期27.Text = "短期特定"
        Me.chk特定短期27.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk特定短期27)
        '
        'chk地域特定短期28
        '
        Me.chk地域特定短期28.Location = New System.Drawing.Point(198, 56)
        Me.chk地域特定短期28.Size = New System.Drawing.Size(185, 18)
        Me.chk地域特定短期28.Name = "chk地域特定短期28"
        Me.chk地域特定短期28.Tag = "種類28_短期地域特定,varchar,1"
        Me.chk地域特定短期28.Text = "地域特定短期"
        Me.chk地域特定短期28.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk地域特定短期28)
        '
        'chk居宅療養31
        '
        Me.chk居宅療養31.Location = New System.Drawing.Point(386, 56)
        Me.chk居宅療養31.Size = New System.Drawing.Size(185, 18)
        Me.chk居宅療養31.Name = "chk居宅療養31"
        Me.chk居宅療養31.Tag = "種類31_療養指導,varchar,1"
        Me.chk居宅療養31.Text = "居宅療養"
        Me.chk居宅療養31.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk居宅療養31)
        '
        'chkGH短期38
        '
        Me.chkGH短期38.Location = New System.Drawing.Point(574, 56)
        Me.chkGH短期38.Size = New System.Drawing.Size(185, 18)
        Me.chkGH短期38.Name = "chkGH短期38"
        Me.chkGH短期38.Tag = "種類38_短期GH,varchar,1"
        Me.chkGH短期38.Text = "GH短期"
        Me.chkGH短期38.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chkGH短期38)
        '
        'chk夜間訪問71
        '
        Me.chk夜間訪問71.Location = New System.Drawing.Point(762, 56)
        Me.chk夜間訪問71.Size = New System.Drawing.Size(185, 18)
        Me.chk夜間訪問71.Name = "chk夜間訪問71"
        Me.chk夜間訪問71.Tag = "種類71_夜間訪問介護,varchar,1"
        Me.chk夜間訪問71.Text = "夜間訪問"
        Me.chk夜間訪問71.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk夜間訪問71)
        '
        'chk認知通所72
        '
        Me.chk認知通所72.Location = New System.Drawing.Point(10, 75)
        Me.chk認知通所72.Size = New System.Drawing.Size(185, 18)
        Me.chk認知通所72.Name = "chk認知通所72"
        Me.chk認知通所72.Tag = "種類72_認知通所,varchar,1"
        Me.chk認知通所72.Text = "認知通所"
        Me.chk認知通所72.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk認知通所72)
        '
        'chk小規模多機能73
        '
        Me.chk小規模多機能73.Location = New System.Drawing.Point(198, 75)
        Me.chk小規模多機能73.Size = New System.Drawing.Size(185, 18)
        Me.chk小規模多機能73.Name = "chk小規模多機能73"
        Me.chk小規模多機能73.Tag = "種類73_小規模多機能,varchar,1"
        Me.chk小規模多機能73.Text = "小規模多機能"
        Me.chk小規模多機能73.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk小規模多機能73)
        '
        'chk定期巡回76
        '
        Me.chk定期巡回76.Location = New System.Drawing.Point(386, 75)
        Me.chk定期巡回76.Size = New System.Drawing.Size(185, 18)
        Me.chk定期巡回76.Name = "chk定期巡回76"
        Me.chk定期巡回76.Tag = "種類76_定期巡回,varchar,1"
        Me.chk定期巡回76.Text = "定期巡回"
        Me.chk定期巡回76.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk定期巡回76)
        '
        'chk複合型サービス77
        '
        Me.chk複合型サービス77.Location = New System.Drawing.Point(574, 75)
        Me.chk複合型サービス77.Size = New System.Drawing.Size(185, 18)
        Me.chk複合型サービス77.Name = "chk複合型サービス77"
        Me.chk複合型サービス77.Tag = "種類77_看護小規模,varchar,1"
        Me.chk複合型サービス77.Text = "複合型サービス"
        Me.chk複合型サービス77.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk複合型サービス77)
        '
        'chk地域通所78
        '
        Me.chk地域通所78.Location = New System.Drawing.Point(762, 75)
        Me.chk地域通所78.Size = New System.Drawing.Size(185, 18)
        Me.chk地域通所78.Name = "chk地域通所78"
        Me.chk地域通所78.Tag = "種類78_地域通所,varchar,1"
        Me.chk地域通所78.Text = "地域通所"
        Me.chk地域通所78.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk地域通所78)
        '
        'chk訪問型_独自定率_定額A3A4
        '
        Me.chk訪問型_独自定率_定額A3A4.Location = New System.Drawing.Point(10, 94)
        Me.chk訪問型_独自定率_定額A3A4.Size = New System.Drawing.Size(185, 18)
        Me.chk訪問型_独自定率_定額A3A4.Name = "chk訪問型_独自定率_定額A3A4"
        Me.chk訪問型_独自定率_定額A3A4.Tag = "種類A3_A4_訪問型サービス_独自定率定額,varchar,1"
        Me.chk訪問型_独自定率_定額A3A4.Text = "訪問型(独自定率・定額)"
        Me.chk訪問型_独自定率_定額A3A4.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk訪問型_独自定率_定額A3A4)
        '
        'chk通所型_独自定率_定額A7A8
        '
        Me.chk通所型_独自定率_定額A7A8.Location = New System.Drawing.Point(198, 94)
        Me.chk通所型_独自定率_定額A7A8.Size = New System.Drawing.Size(185, 18)
        Me.chk通所型_独自定率_定額A7A8.Name = "chk通所型_独自定率_定額A7A8"
        Me.chk通所型_独自定率_定額A7A8.Tag = "種類A7_A8_通所型サービス_独自定率定額,varchar,1"
        Me.chk通所型_独自定率_定額A7A8.Text = "通所型(独自定率・定額)"
        Me.chk通所型_独自定率_定額A7A8.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.chk通所型_独自定率_定額A7A8)
        '
        'lblサービス毎の支払い額を設定中
        '
        Me.lblサービス毎の支払い額を設定中.Location = New System.Drawing.Point(10, 11)
        Me.lblサービス毎の支払い額を設定中.Size = New System.Drawing.Size(500, 23)
        Me.lblサービス毎の支払い額を設定中.Name = "lblサービス毎の支払い額を設定中"
        Me.lblサービス毎の支払い額を設定中.Text = "サービス毎の支払い額を設定中です"
        Me.lblサービス毎の支払い額を設定中.Visible = False
        Me.TabPage2.Controls.Add(Me.lblサービス毎の支払い額を設定中)
        '
        'lblサービス毎の支払額_合計
        '
        Me.lblサービス毎の支払額_合計.Location = New System.Drawing.Point(700, 11)
        Me.lblサービス毎の支払額_合計.Size = New System.Drawing.Size(250, 23)
        Me.lblサービス毎の支払額_合計.Name = "lblサービス毎の支払額_合計"
        Me.lblサービス毎の支払額_合計.Text = ""
        Me.TabPage2.Controls.Add(Me.lblサービス毎の支払額_合計)
        '
        'dgvサービス毎の支払い額
        '
        Me.dgvサービス毎の支払い額.Location = New System.Drawing.Point(5, 35)
        Me.dgvサービス毎の支払い額.Size = New System.Drawing.Size(960, 490)
        Me.dgvサービス毎の支払い額.Name = "dgvサービス毎の支払い額"
        Me.dgvサービス毎の支払い額.AllowUserToAddRows = False
        Me.dgvサービス毎の支払い額.AllowUserToDeleteRows = False
        Me.dgvサービス毎の支払い額.RowHeadersVisible = False
        Me.dgvサービス毎の支払い額.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvサービス毎の支払い額.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colサービス名称, Me.col負担額_要介護, Me.col負担額_要支援, Me.col負担額_みなし, Me.col負担額_独自, Me.col負担額_定率, Me.col負担額_定額})
        Me.dgvサービス毎の支払い額.AutoGenerateColumns = False
        Me.dgvサービス毎の支払い額.DataSource = Me.公費利用者負担額サービス毎BindingSource
        Me.TabPage2.Controls.Add(Me.dgvサービス毎の支払い額)
        '
        'colサービス名称
        '
        Me.colサービス名称.HeaderText = "サービス"
        Me.colサービス名称.Name = "colサービス名称"
        Me.colサービス名称.Width = 200
        Me.colサービス名称.DataPropertyName = "サービス名称"
        Me.colサービス名称.ReadOnly = True
        '
        'col負担額_要介護
        '
        Me.col負担額_要介護.HeaderText = "要介護"
        Me.col負担額_要介護.Name = "col負担額_要介護"
        Me.col負担額_要介護.Width = 100
        Me.col負担額_要介護.DataPropertyName = "負担額_要介護"
        '
        'col負担額_要支援
        '
        Me.col負担額_要支援.HeaderText = "要支援"
        Me.col負担額_要支援.Name = "col負担額_要支援"
        Me.col負担額_要支援.Width = 100
        Me.col負担額_要支援.DataPropertyName = "負担額_要支援"
        '
        'col負担額_みなし
        '
        Me.col負担額_みなし.HeaderText = "みなし"
        Me.col負担額_みなし.Name = "col負担額_みなし"
        Me.col負担額_みなし.Width = 100
        Me.col負担額_みなし.DataPropertyName = "負担額_みなし"
        '
        'col負担額_独自
        '
        Me.col負担額_独自.HeaderText = "独自"
        Me.col負担額_独自.Name = "col負担額_独自"
        Me.col負担額_独自.Width = 100
        Me.col負担額_独自.DataPropertyName = "負担額_独自"
        '
        'col負担額_定率
        '
        Me.col負担額_定率.HeaderText = "独自定率"
        Me.col負担額_定率.Name = "col負担額_定率"
        Me.col負担額_定率.Width = 100
        Me.col負担額_定率.DataPropertyName = "負担額_定率"
        '
        'col負担額_定額
        '
        Me.col負担額_定額.HeaderText = "独自定額"
        Me.col負担額_定額.Name = "col負担額_定額"
        Me.col負担額_定額.Width = 100
        Me.col負担額_定額.DataPropertyName = "負担額_定額"
        '
        'f利用者_公費画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Name = "f利用者_公費画面"
        Me.Text = "公費"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents 公費利用者負担額サービス毎BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents pnl一覧 As System.Windows.Forms.Panel
    Friend WithEvents lst公費 As FirstCareV5.MyGradSelectList
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grp制度 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents radio結核予防_廃止 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents radioその他公費 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl通常の公費 As System.Windows.Forms.Panel
    Friend WithEvents lbl法別番号 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl資格証明等 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl公費の給付率 As FirstCareV5.My3Dパネル
    Friend WithEvents grpその他公費 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlその他公費 As System.Windows.Forms.Panel
    Friend WithEvents histその他公費名称 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents numその他公費_法別番号 As FirstCareV5.MyNumeric
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents numその他公費_給付率 As FirstCareV5.MyNumeric
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents grp番号 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb負担者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents cmb受給者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents cmb支払い額 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents date交付年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents date認定年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents pnl保険者番号 As System.Windows.Forms.Panel
    Friend WithEvents cmb保険者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents pnl被保険者番号 As System.Windows.Forms.Panel
    Friend WithEvents cmb被保険者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk訪問介護11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問リハ14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハ16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具17 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期入所21 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期老健22 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期医療23 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特定短期27 As System.Windows.Forms.CheckBox
    Friend WithEvents chk地域特定短期28 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居宅療養31 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGH短期38 As System.Windows.Forms.CheckBox
    Friend WithEvents chk夜間訪問71 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知通所72 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模多機能73 As System.Windows.Forms.CheckBox
    Friend WithEvents chk定期巡回76 As System.Windows.Forms.CheckBox
    Friend WithEvents chk複合型サービス77 As System.Windows.Forms.CheckBox
    Friend WithEvents chk地域通所78 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問型_独自定率_定額A3A4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所型_独自定率_定額A7A8 As System.Windows.Forms.CheckBox
    Friend WithEvents lblサービス毎の支払い額を設定中 As System.Windows.Forms.Label
    Friend WithEvents lblサービス毎の支払額_合計 As System.Windows.Forms.Label
    Friend WithEvents dgvサービス毎の支払い額 As System.Windows.Forms.DataGridView
    Friend WithEvents colサービス名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col負担額_要介護 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col負担額_要支援 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col負担額_みなし As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col負担額_独自 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col負担額_定率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col負担額_定額 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
