<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_計画書1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn複写 = New System.Windows.Forms.Button()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.My居宅_計画書PageButton1 = New FirstCareV5.My居宅_計画書PageButton()
        Me.Panelメイン = New System.Windows.Forms.Panel()
        Me.Label作成日 = New System.Windows.Forms.Label()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.Label初回 = New System.Windows.Forms.Label()
        Me.Date初回計画作成日 = New FirstCareV5.MyDate()
        Me.Chk初回 = New System.Windows.Forms.CheckBox()
        Me.chk紹介 = New System.Windows.Forms.CheckBox()
        Me.chk継続 = New System.Windows.Forms.CheckBox()
        Me.Panel区分認定状況 = New System.Windows.Forms.Panel()
        Me.op認定済 = New System.Windows.Forms.RadioButton()
        Me.Op申請中 = New System.Windows.Forms.RadioButton()
        Me.Label氏名 = New System.Windows.Forms.Label()
        Me.txt利用者氏名 = New System.Windows.Forms.TextBox()
        Me.Panel性別 = New System.Windows.Forms.Panel()
        Me.rb男性 = New System.Windows.Forms.RadioButton()
        Me.rb女性 = New System.Windows.Forms.RadioButton()
        Me.Label生年月日 = New System.Windows.Forms.Label()
        Me.date生年月日 = New FirstCareV5.MyDate()
        Me.Label被保番号 = New System.Windows.Forms.Label()
        Me.txt被保険者番号 = New System.Windows.Forms.TextBox()
        Me.Label認定日 = New System.Windows.Forms.Label()
        Me.Date認定日 = New FirstCareV5.MyDate()
        Me.Label要介護度 = New System.Windows.Forms.Label()
        Me.Cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.Label有効 = New System.Windows.Forms.Label()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.Label有効から = New System.Windows.Forms.Label()
        Me.Date有効TO = New FirstCareV5.MyDate()
        Me.Label利用者住所 = New System.Windows.Forms.Label()
        Me.zip利用者住所 = New FirstCareV5.MyYubin()
        Me.hist都道府県_利用者住所 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_利用者住所 = New FirstCareV5.MyHistoryCombo()
        Me.txt利用者_住所 = New System.Windows.Forms.TextBox()
        Me.Label作成者 = New System.Windows.Forms.Label()
        Me.cmb計画作成者 = New System.Windows.Forms.ComboBox()
        Me.Label職種 = New System.Windows.Forms.Label()
        Me.txt計画作成者_職種 = New System.Windows.Forms.TextBox()
        Me.Label原案 = New System.Windows.Forms.Label()
        Me.Date原案作成日 = New FirstCareV5.MyDate()
        Me.Label支援事業所 = New System.Windows.Forms.Label()
        Me.cmb支援事業所名 = New System.Windows.Forms.ComboBox()
        Me.Label事業所住所 = New System.Windows.Forms.Label()
        Me.zip支援事業所 = New FirstCareV5.MyYubin()
        Me.hist支援事業所_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist支援事業所_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所 = New System.Windows.Forms.TextBox()
        Me.Label生活援助 = New System.Windows.Forms.Label()
        Me.txt生活援助中心 = New System.Windows.Forms.TextBox()
        Me.txt生活援助中心その他 = New System.Windows.Forms.TextBox()
        Me.gb意向 = New System.Windows.Forms.GroupBox()
        Me.txt居宅S計画1_意向 = New FirstCareV5.TransTextbox()
        Me.gb意見 = New System.Windows.Forms.GroupBox()
        Me.txt居宅S計画1_意見 = New FirstCareV5.TransTextbox()
        Me.gb方針 = New System.Windows.Forms.GroupBox()
        Me.txt居宅S計画1_方針 = New FirstCareV5.TransTextbox()
        Me.gb特記事項 = New System.Windows.Forms.GroupBox()
        Me.txt居宅S計画1_ケアマネ特記 = New FirstCareV5.TransTextbox()
        Me.gb小規模多機能 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.TabIndex = 0
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'Label計画作成日
        '
        Me.Label計画作成日.Text = "計画作成日"
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Name = "Label計画作成日"
        Me.Label計画作成日.TabIndex = 1
        Me.Controls.Add(Me.Label計画作成日)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Size = New System.Drawing.Size(200, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.TabIndex = 2
        Me.Controls.Add(Me.cmb計画作成日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(835, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 3
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(900, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 4
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(835, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 5
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(900, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 6
        Me.Controls.Add(Me.btn印刷)
        '
        'btn複写
        '
        Me.btn複写.Text = "利用者情報を取得"
        Me.btn複写.Location = New System.Drawing.Point(520, 68)
        Me.btn複写.Size = New System.Drawing.Size(150, 24)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.TabIndex = 7
        Me.Controls.Add(Me.btn複写)
        '
        'lbl_Name
        '
        Me.lbl_Name.Text = ""
        Me.lbl_Name.Location = New System.Drawing.Point(680, 73)
        Me.lbl_Name.Size = New System.Drawing.Size(150, 18)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.TabIndex = 8
        Me.Controls.Add(Me.lbl_Name)
        '
        'My居宅_計画書PageButton1
        '
        Me.My居宅_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My居宅_計画書PageButton1.Size = New System.Drawing.Size(647, 42)
        Me.My居宅_計画書PageButton1.Name = "My居宅_計画書PageButton1"
        Me.My居宅_計画書PageButton1.TabIndex = 9
        Me.Controls.Add(Me.My居宅_計画書PageButton1)
        '
        'Panelメイン
        '
        Me.Panelメイン.AutoScroll = True
        Me.Panelメイン.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelメイン.Location = New System.Drawing.Point(10, 155)
        Me.Panelメイン.Size = New System.Drawing.Size(955, 505)
        Me.Panelメイン.Name = "Panelメイン"
        Me.Panelメイン.TabIndex = 10
        Me.Controls.Add(Me.Panelメイン)
        '
        'Label作成日
        '
        Me.Label作成日.Text = "計画作成(変更)日"
        Me.Label作成日.Location = New System.Drawing.Point(5, 8)
        Me.Label作成日.Size = New System.Drawing.Size(110, 18)
        Me.Label作成日.Name = "Label作成日"
        Me.Label作成日.TabIndex = 0
        Me.Panelメイン.Controls.Add(Me.Label作成日)
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日.Tag = "S計画変更日,datetime"
        Me.DateS計画変更日.Location = New System.Drawing.Point(120, 5)
        Me.DateS計画変更日.Size = New System.Drawing.Size(126, 22)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.TabIndex = 1
        Me.Panelメイン.Controls.Add(Me.DateS計画変更日)
        '
        'Label初回
        '
        Me.Label初回.Text = "初回作成日"
        Me.Label初回.Location = New System.Drawing.Point(251, 8)
        Me.Label初回.Size = New System.Drawing.Size(110, 18)
        Me.Label初回.Name = "Label初回"
        Me.Label初回.TabIndex = 2
        Me.Panelメイン.Controls.Add(Me.Label初回)
        '
        'Date初回計画作成日
        '
        Me.Date初回計画作成日.Tag = "初回計画作成日,datetime"
        Me.Date初回計画作成日.Location = New System.Drawing.Point(366, 5)
        Me.Date初回計画作成日.Size = New System.Drawing.Size(126, 22)
        Me.Date初回計画作成日.Name = "Date初回計画作成日"
        Me.Date初回計画作成日.TabIndex = 3
        Me.Panelメイン.Controls.Add(Me.Date初回計画作成日)
        '
        'Chk初回
        '
        Me.Chk初回.Tag = "介護利用状況_初回,bit"
        Me.Chk初回.Text = "初回"
        Me.Chk初回.Location = New System.Drawing.Point(5, 33)
        Me.Chk初回.Size = New System.Drawing.Size(75, 18)
        Me.Chk初回.Name = "Chk初回"
        Me.Chk初回.TabIndex = 4
        Me.Panelメイン.Controls.Add(Me.Chk初回)
        '
        'chk紹介
        '
        Me.chk紹介.Tag = "介護利用状況_紹介,bit"
        Me.chk紹介.Text = "紹介"
        Me.chk紹介.Location = New System.Drawing.Point(85, 33)
        Me.chk紹介.Size = New System.Drawing.Size(75, 18)
        Me.chk紹介.Name = "chk紹介"
        Me.chk紹介.TabIndex = 5
        Me.Panelメイン.Controls.Add(Me.chk紹介)
        '
        'chk継続
        '
        Me.chk継続.Tag = "介護利用状況_継続,bit"
        Me.chk継続.Text = "継続"
        Me.chk継続.Location = New System.Drawing.Point(165, 33)
        Me.chk継続.Size = New System.Drawing.Size(75, 18)
        Me.chk継続.Name = "chk継続"
        Me.chk継続.TabIndex = 6
        Me.Panelメイン.Controls.Add(Me.chk継続)
        '
        'Panel区分認定状況 (a pair of radios of its own: one container checks one radio only)
        '
        Me.Panel区分認定状況.Location = New System.Drawing.Point(245, 33)
        Me.Panel区分認定状況.Size = New System.Drawing.Size(155, 18)
        Me.Panel区分認定状況.Name = "Panel区分認定状況"
        Me.Panel区分認定状況.TabIndex = 7
        Me.Panelメイン.Controls.Add(Me.Panel区分認定状況)
        '
        'op認定済
        '
        Me.op認定済.Tag = "区分認定状況,varchar,10,認定済"
        Me.op認定済.Text = "認定済"
        Me.op認定済.Location = New System.Drawing.Point(0, 0)
        Me.op認定済.Size = New System.Drawing.Size(75, 18)
        Me.op認定済.Name = "op認定済"
        Me.op認定済.TabIndex = 0
        Me.Panel区分認定状況.Controls.Add(Me.op認定済)
        '
        'Op申請中
        '
        Me.Op申請中.Tag = "区分認定状況,varchar,10,申請中"
        Me.Op申請中.Text = "申請中"
        Me.Op申請中.Location = New System.Drawing.Point(80, 0)
        Me.Op申請中.Size = New System.Drawing.Size(75, 18)
        Me.Op申請中.Name = "Op申請中"
        Me.Op申請中.TabIndex = 1
        Me.Panel区分認定状況.Controls.Add(Me.Op申請中)
        '
        'Label氏名
        '
        Me.Label氏名.Text = "利用者名"
        Me.Label氏名.Location = New System.Drawing.Point(5, 64)
        Me.Label氏名.Size = New System.Drawing.Size(110, 18)
        Me.Label氏名.Name = "Label氏名"
        Me.Label氏名.TabIndex = 9
        Me.Panelメイン.Controls.Add(Me.Label氏名)
        '
        'txt利用者氏名
        '
        Me.txt利用者氏名.Tag = "利用者_氏名,varchar"
        Me.txt利用者氏名.MaxLength = 60
        Me.txt利用者氏名.Location = New System.Drawing.Point(120, 61)
        Me.txt利用者氏名.Size = New System.Drawing.Size(200, 20)
        Me.txt利用者氏名.Name = "txt利用者氏名"
        Me.txt利用者氏名.TabIndex = 10
        Me.Panelメイン.Controls.Add(Me.txt利用者氏名)
        '
        'Panel性別
        '
        Me.Panel性別.Location = New System.Drawing.Point(325, 61)
        Me.Panel性別.Size = New System.Drawing.Size(155, 18)
        Me.Panel性別.Name = "Panel性別"
        Me.Panel性別.TabIndex = 11
        Me.Panelメイン.Controls.Add(Me.Panel性別)
        '
        'rb男性
        '
        Me.rb男性.Tag = "利用者_性別,varchar,10,男性"
        Me.rb男性.Text = "男性"
        Me.rb男性.Location = New System.Drawing.Point(0, 0)
        Me.rb男性.Size = New System.Drawing.Size(75, 18)
        Me.rb男性.Name = "rb男性"
        Me.rb男性.TabIndex = 0
        Me.Panel性別.Controls.Add(Me.rb男性)
        '
        'rb女性
        '
        Me.rb女性.Tag = "利用者_性別,varchar,10,女性"
        Me.rb女性.Text = "女性"
        Me.rb女性.Location = New System.Drawing.Point(80, 0)
        Me.rb女性.Size = New System.Drawing.Size(75, 18)
        Me.rb女性.Name = "rb女性"
        Me.rb女性.TabIndex = 1
        Me.Panel性別.Controls.Add(Me.rb女性)
        '
        'Label生年月日
        '
        Me.Label生年月日.Text = "生年月日"
        Me.Label生年月日.Location = New System.Drawing.Point(485, 64)
        Me.Label生年月日.Size = New System.Drawing.Size(110, 18)
        Me.Label生年月日.Name = "Label生年月日"
        Me.Label生年月日.TabIndex = 13
        Me.Panelメイン.Controls.Add(Me.Label生年月日)
        '
        'date生年月日
        '
        Me.date生年月日.Tag = "利用者_生年月日,datetime"
        Me.date生年月日.Location = New System.Drawing.Point(600, 61)
        Me.date生年月日.Size = New System.Drawing.Size(126, 22)
        Me.date生年月日.Name = "date生年月日"
        Me.date生年月日.TabIndex = 14
        Me.Panelメイン.Controls.Add(Me.date生年月日)
        '
        'Label被保番号
        '
        Me.Label被保番号.Text = "被保険者番号"
        Me.Label被保番号.Location = New System.Drawing.Point(5, 92)
        Me.Label被保番号.Size = New System.Drawing.Size(110, 18)
        Me.Label被保番号.Name = "Label被保番号"
        Me.Label被保番号.TabIndex = 15
        Me.Panelメイン.Controls.Add(Me.Label被保番号)
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Tag = "被保険者番号,varchar"
        Me.txt被保険者番号.MaxLength = 60
        Me.txt被保険者番号.Location = New System.Drawing.Point(120, 89)
        Me.txt被保険者番号.Size = New System.Drawing.Size(200, 20)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.TabIndex = 16
        Me.Panelメイン.Controls.Add(Me.txt被保険者番号)
        '
        'Label認定日
        '
        Me.Label認定日.Text = "認定日"
        Me.Label認定日.Location = New System.Drawing.Point(325, 92)
        Me.Label認定日.Size = New System.Drawing.Size(110, 18)
        Me.Label認定日.Name = "Label認定日"
        Me.Label認定日.TabIndex = 17
        Me.Panelメイン.Controls.Add(Me.Label認定日)
        '
        'Date認定日
        '
        Me.Date認定日.Tag = "認定日,datetime"
        Me.Date認定日.Location = New System.Drawing.Point(440, 89)
        Me.Date認定日.Size = New System.Drawing.Size(126, 22)
        Me.Date認定日.Name = "Date認定日"
        Me.Date認定日.TabIndex = 18
        Me.Panelメイン.Controls.Add(Me.Date認定日)
        '
        'Label要介護度
        '
        Me.Label要介護度.Text = "要介護度"
        Me.Label要介護度.Location = New System.Drawing.Point(571, 92)
        Me.Label要介護度.Size = New System.Drawing.Size(110, 18)
        Me.Label要介護度.Name = "Label要介護度"
        Me.Label要介護度.TabIndex = 19
        Me.Panelメイン.Controls.Add(Me.Label要介護度)
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Tag = "介護区分,varchar"
        Me.Cmb要介護度.Location = New System.Drawing.Point(686, 89)
        Me.Cmb要介護度.Size = New System.Drawing.Size(150, 20)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.TabIndex = 20
        Me.Panelメイン.Controls.Add(Me.Cmb要介護度)
        '
        'Label有効
        '
        Me.Label有効.Text = "認定の有効期間"
        Me.Label有効.Location = New System.Drawing.Point(5, 120)
        Me.Label有効.Size = New System.Drawing.Size(110, 18)
        Me.Label有効.Name = "Label有効"
        Me.Label有効.TabIndex = 21
        Me.Panelメイン.Controls.Add(Me.Label有効)
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Tag = "有効FROM,datetime"
        Me.Date有効FROM.Location = New System.Drawing.Point(120, 117)
        Me.Date有効FROM.Size = New System.Drawing.Size(126, 22)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.TabIndex = 22
        Me.Panelメイン.Controls.Add(Me.Date有効FROM)
        '
        'Label有効から
        '
        Me.Label有効から.Text = "～"
        Me.Label有効から.Location = New System.Drawing.Point(251, 120)
        Me.Label有効から.Size = New System.Drawing.Size(110, 18)
        Me.Label有効から.Name = "Label有効から"
        Me.Label有効から.TabIndex = 23
        Me.Panelメイン.Controls.Add(Me.Label有効から)
        '
        'Date有効TO
        '
        Me.Date有効TO.Tag = "有効TO,datetime"
        Me.Date有効TO.Location = New System.Drawing.Point(366, 117)
        Me.Date有効TO.Size = New System.Drawing.Size(126, 22)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.TabIndex = 24
        Me.Panelメイン.Controls.Add(Me.Date有効TO)
        '
        'Label利用者住所
        '
        Me.Label利用者住所.Text = "住所"
        Me.Label利用者住所.Location = New System.Drawing.Point(5, 148)
        Me.Label利用者住所.Size = New System.Drawing.Size(110, 18)
        Me.Label利用者住所.Name = "Label利用者住所"
        Me.Label利用者住所.TabIndex = 25
        Me.Panelメイン.Controls.Add(Me.Label利用者住所)
        '
        'zip利用者住所
        '
        Me.zip利用者住所.Tag = "利用者_郵便番号,varchar"
        Me.zip利用者住所.Location = New System.Drawing.Point(120, 145)
        Me.zip利用者住所.Size = New System.Drawing.Size(150, 22)
        Me.zip利用者住所.Name = "zip利用者住所"
        Me.zip利用者住所.TabIndex = 26
        Me.Panelメイン.Controls.Add(Me.zip利用者住所)
        '
        'hist都道府県_利用者住所
        '
        Me.hist都道府県_利用者住所.Tag = "利用者住所_都道府県,varchar"
        Me.hist都道府県_利用者住所.Location = New System.Drawing.Point(275, 145)
        Me.hist都道府県_利用者住所.Size = New System.Drawing.Size(150, 22)
        Me.hist都道府県_利用者住所.Name = "hist都道府県_利用者住所"
        Me.hist都道府県_利用者住所.TabIndex = 27
        Me.Panelメイン.Controls.Add(Me.hist都道府県_利用者住所)
        '
        'hist市区町村_利用者住所
        '
        Me.hist市区町村_利用者住所.Tag = "利用者住所_市区町村,varchar"
        Me.hist市区町村_利用者住所.Location = New System.Drawing.Point(430, 145)
        Me.hist市区町村_利用者住所.Size = New System.Drawing.Size(150, 22)
        Me.hist市区町村_利用者住所.Name = "hist市区町村_利用者住所"
        Me.hist市区町村_利用者住所.TabIndex = 28
        Me.Panelメイン.Controls.Add(Me.hist市区町村_利用者住所)
        '
        'txt利用者_住所
        '
        Me.txt利用者_住所.Tag = "利用者_住所,varchar"
        Me.txt利用者_住所.MaxLength = 60
        Me.txt利用者_住所.Location = New System.Drawing.Point(585, 145)
        Me.txt利用者_住所.Size = New System.Drawing.Size(200, 20)
        Me.txt利用者_住所.Name = "txt利用者_住所"
        Me.txt利用者_住所.TabIndex = 29
        Me.Panelメイン.Controls.Add(Me.txt利用者_住所)
        '
        'Label作成者
        '
        Me.Label作成者.Text = "計画作成者"
        Me.Label作成者.Location = New System.Drawing.Point(5, 176)
        Me.Label作成者.Size = New System.Drawing.Size(110, 18)
        Me.Label作成者.Name = "Label作成者"
        Me.Label作成者.TabIndex = 30
        Me.Panelメイン.Controls.Add(Me.Label作成者)
        '
        'cmb計画作成者
        '
        Me.cmb計画作成者.Tag = "計画作成者コード,varchar"
        Me.cmb計画作成者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成者.Location = New System.Drawing.Point(120, 173)
        Me.cmb計画作成者.Size = New System.Drawing.Size(150, 20)
        Me.cmb計画作成者.Name = "cmb計画作成者"
        Me.cmb計画作成者.TabIndex = 31
        Me.Panelメイン.Controls.Add(Me.cmb計画作成者)
        '
        'Label職種
        '
        Me.Label職種.Text = "職種"
        Me.Label職種.Location = New System.Drawing.Point(275, 176)
        Me.Label職種.Size = New System.Drawing.Size(110, 18)
        Me.Label職種.Name = "Label職種"
        Me.Label職種.TabIndex = 32
        Me.Panelメイン.Controls.Add(Me.Label職種)
        '
        'txt計画作成者_職種
        '
        Me.txt計画作成者_職種.Tag = "計画作成者_職種,varchar"
        Me.txt計画作成者_職種.MaxLength = 60
        Me.txt計画作成者_職種.Location = New System.Drawing.Point(390, 173)
        Me.txt計画作成者_職種.Size = New System.Drawing.Size(200, 20)
        Me.txt計画作成者_職種.Name = "txt計画作成者_職種"
        Me.txt計画作成者_職種.TabIndex = 33
        Me.Panelメイン.Controls.Add(Me.txt計画作成者_職種)
        '
        'Label原案
        '
        Me.Label原案.Text = "原案作成日"
        Me.Label原案.Location = New System.Drawing.Point(595, 176)
        Me.Label原案.Size = New System.Drawing.Size(110, 18)
        Me.Label原案.Name = "Label原案"
        Me.Label原案.TabIndex = 34
        Me.Panelメイン.Controls.Add(Me.Label原案)
        '
        'Date原案作成日
        '
        Me.Date原案作成日.Tag = "原案作成日,datetime"
        Me.Date原案作成日.Location = New System.Drawing.Point(710, 173)
        Me.Date原案作成日.Size = New System.Drawing.Size(126, 22)
        Me.Date原案作成日.Name = "Date原案作成日"
        Me.Date原案作成日.TabIndex = 35
        Me.Panelメイン.Controls.Add(Me.Date原案作成日)
        '
        'Label支援事業所
        '
        Me.Label支援事業所.Text = "居宅介護支援事業所"
        Me.Label支援事業所.Location = New System.Drawing.Point(5, 204)
        Me.Label支援事業所.Size = New System.Drawing.Size(110, 18)
        Me.Label支援事業所.Name = "Label支援事業所"
        Me.Label支援事業所.TabIndex = 36
        Me.Panelメイン.Controls.Add(Me.Label支援事業所)
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.Tag = "支援事業所_番号,varchar"
        Me.cmb支援事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb支援事業所名.Location = New System.Drawing.Point(120, 201)
        Me.cmb支援事業所名.Size = New System.Drawing.Size(150, 20)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.TabIndex = 37
        Me.Panelメイン.Controls.Add(Me.cmb支援事業所名)
        '
        'Label事業所住所
        '
        Me.Label事業所住所.Text = "事業所住所"
        Me.Label事業所住所.Location = New System.Drawing.Point(5, 232)
        Me.Label事業所住所.Size = New System.Drawing.Size(110, 18)
        Me.Label事業所住所.Name = "Label事業所住所"
        Me.Label事業所住所.TabIndex = 38
        Me.Panelメイン.Controls.Add(Me.Label事業所住所)
        '
        'zip支援事業所
        '
        Me.zip支援事業所.Tag = "支援事業所_郵便番号,varchar"
        Me.zip支援事業所.Location = New System.Drawing.Point(120, 229)
        Me.zip支援事業所.Size = New System.Drawing.Size(150, 22)
        Me.zip支援事業所.Name = "zip支援事業所"
        Me.zip支援事業所.TabIndex = 39
        Me.Panelメイン.Controls.Add(Me.zip支援事業所)
        '
        'hist支援事業所_都道府県
        '
        Me.hist支援事業所_都道府県.Tag = "支援事業所_都道府県,varchar"
        Me.hist支援事業所_都道府県.Location = New System.Drawing.Point(275, 229)
        Me.hist支援事業所_都道府県.Size = New System.Drawing.Size(150, 22)
        Me.hist支援事業所_都道府県.Name = "hist支援事業所_都道府県"
        Me.hist支援事業所_都道府県.TabIndex = 40
        Me.Panelメイン.Controls.Add(Me.hist支援事業所_都道府県)
        '
        'hist支援事業所_市区町村
        '
        Me.hist支援事業所_市区町村.Tag = "支援事業所_市区町村,varchar"
        Me.hist支援事業所_市区町村.Location = New System.Drawing.Point(430, 229)
        Me.hist支援事業所_市区町村.Size = New System.Drawing.Size(150, 22)
        Me.hist支援事業所_市区町村.Name = "hist支援事業所_市区町村"
        Me.hist支援事業所_市区町村.TabIndex = 41
        Me.Panelメイン.Controls.Add(Me.hist支援事業所_市区町村)
        '
        'txt住所
        '
        Me.txt住所.Tag = "支援事業所_住所,varchar"
        Me.txt住所.MaxLength = 60
        Me.txt住所.Location = New System.Drawing.Point(585, 229)
        Me.txt住所.Size = New System.Drawing.Size(200, 20)
        Me.txt住所.Name = "txt住所"
        Me.txt住所.TabIndex = 42
        Me.Panelメイン.Controls.Add(Me.txt住所)
        '
        'Label生活援助
        '
        Me.Label生活援助.Text = "生活援助中心の理由"
        Me.Label生活援助.Location = New System.Drawing.Point(5, 260)
        Me.Label生活援助.Size = New System.Drawing.Size(110, 18)
        Me.Label生活援助.Name = "Label生活援助"
        Me.Label生活援助.TabIndex = 43
        Me.Panelメイン.Controls.Add(Me.Label生活援助)
        '
        'txt生活援助中心
        '
        Me.txt生活援助中心.Tag = "生活援助中心,varchar"
        Me.txt生活援助中心.MaxLength = 60
        Me.txt生活援助中心.Location = New System.Drawing.Point(120, 257)
        Me.txt生活援助中心.Size = New System.Drawing.Size(200, 20)
        Me.txt生活援助中心.Name = "txt生活援助中心"
        Me.txt生活援助中心.TabIndex = 44
        Me.Panelメイン.Controls.Add(Me.txt生活援助中心)
        '
        'txt生活援助中心その他
        '
        Me.txt生活援助中心その他.Tag = "生活援助中心その他,varchar"
        Me.txt生活援助中心その他.MaxLength = 60
        Me.txt生活援助中心その他.Location = New System.Drawing.Point(325, 257)
        Me.txt生活援助中心その他.Size = New System.Drawing.Size(200, 20)
        Me.txt生活援助中心その他.Name = "txt生活援助中心その他"
        Me.txt生活援助中心その他.TabIndex = 45
        Me.Panelメイン.Controls.Add(Me.txt生活援助中心その他)
        '
        'gb意向
        '
        Me.gb意向.Text = "利用者及び家族の生活に対する意向"
        Me.gb意向.Location = New System.Drawing.Point(5, 285)
        Me.gb意向.Size = New System.Drawing.Size(900, 95)
        Me.gb意向.Name = "gb意向"
        Me.gb意向.TabIndex = 46
        Me.Panelメイン.Controls.Add(Me.gb意向)
        '
        'txt居宅S計画1_意向
        '
        Me.txt居宅S計画1_意向.Tag = "意向,varchar"
        Me.txt居宅S計画1_意向.Location = New System.Drawing.Point(8, 15)
        Me.txt居宅S計画1_意向.Size = New System.Drawing.Size(884, 75)
        Me.txt居宅S計画1_意向.行数 = 6
        Me.txt居宅S計画1_意向.Name = "txt居宅S計画1_意向"
        Me.txt居宅S計画1_意向.TabIndex = 0
        Me.gb意向.Controls.Add(Me.txt居宅S計画1_意向)
        '
        'gb意見
        '
        Me.gb意見.Text = "介護認定審査会の意見及びサービスの種類の指定"
        Me.gb意見.Location = New System.Drawing.Point(5, 385)
        Me.gb意見.Size = New System.Drawing.Size(900, 95)
        Me.gb意見.Name = "gb意見"
        Me.gb意見.TabIndex = 47
        Me.Panelメイン.Controls.Add(Me.gb意見)
        '
        'txt居宅S計画1_意見
        '
        Me.txt居宅S計画1_意見.Tag = "意見,varchar"
        Me.txt居宅S計画1_意見.Location = New System.Drawing.Point(8, 15)
        Me.txt居宅S計画1_意見.Size = New System.Drawing.Size(884, 75)
        Me.txt居宅S計画1_意見.行数 = 6
        Me.txt居宅S計画1_意見.Name = "txt居宅S計画1_意見"
        Me.txt居宅S計画1_意見.TabIndex = 0
        Me.gb意見.Controls.Add(Me.txt居宅S計画1_意見)
        '
        'gb方針
        '
        Me.gb方針.Text = "総合的な援助の方針"
        Me.gb方針.Location = New System.Drawing.Point(5, 485)
        Me.gb方針.Size = New System.Drawing.Size(900, 95)
        Me.gb方針.Name = "gb方針"
        Me.gb方針.TabIndex = 48
        Me.Panelメイン.Controls.Add(Me.gb方針)
        '
        'txt居宅S計画1_方針
        '
        Me.txt居宅S計画1_方針.Tag = "方針,varchar"
        Me.txt居宅S計画1_方針.Location = New System.Drawing.Point(8, 15)
        Me.txt居宅S計画1_方針.Size = New System.Drawing.Size(884, 75)
        Me.txt居宅S計画1_方針.行数 = 6
        Me.txt居宅S計画1_方針.Name = "txt居宅S計画1_方針"
        Me.txt居宅S計画1_方針.TabIndex = 0
        Me.gb方針.Controls.Add(Me.txt居宅S計画1_方針)
        '
        'gb特記事項
        '
        Me.gb特記事項.Text = "特記事項"
        Me.gb特記事項.Location = New System.Drawing.Point(5, 585)
        Me.gb特記事項.Size = New System.Drawing.Size(900, 95)
        Me.gb特記事項.Name = "gb特記事項"
        Me.gb特記事項.TabIndex = 49
        Me.Panelメイン.Controls.Add(Me.gb特記事項)
        '
        'txt居宅S計画1_ケアマネ特記
        '
        Me.txt居宅S計画1_ケアマネ特記.Tag = "ケアマネ特記,varchar"
        Me.txt居宅S計画1_ケアマネ特記.Location = New System.Drawing.Point(8, 15)
        Me.txt居宅S計画1_ケアマネ特記.Size = New System.Drawing.Size(884, 75)
        Me.txt居宅S計画1_ケアマネ特記.行数 = 6
        Me.txt居宅S計画1_ケアマネ特記.Name = "txt居宅S計画1_ケアマネ特記"
        Me.txt居宅S計画1_ケアマネ特記.TabIndex = 0
        Me.gb特記事項.Controls.Add(Me.txt居宅S計画1_ケアマネ特記)
        '
        'gb小規模多機能
        '
        Me.gb小規模多機能.Text = "小規模多機能"
        Me.gb小規模多機能.Location = New System.Drawing.Point(5, 685)
        Me.gb小規模多機能.Size = New System.Drawing.Size(400, 45)
        Me.gb小規模多機能.Name = "gb小規模多機能"
        Me.gb小規模多機能.TabIndex = 50
        Me.Panelメイン.Controls.Add(Me.gb小規模多機能)
        '
        'CheckBox1
        '
        Me.CheckBox1.Text = "小規模多機能型居宅介護の計画"
        Me.CheckBox1.Tag = "Is小規模多機能計画,bit"
        Me.CheckBox1.Location = New System.Drawing.Point(8, 18)
        Me.CheckBox1.Size = New System.Drawing.Size(380, 18)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 0
        Me.gb小規模多機能.Controls.Add(Me.CheckBox1)
        '
        'f計画書_計画書1
        '
        Me.ClientSize = New System.Drawing.Size(975, 630)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "居宅サービス計画書(1)"
        Me.Name = "f計画書_計画書1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn複写 As System.Windows.Forms.Button
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents My居宅_計画書PageButton1 As FirstCareV5.My居宅_計画書PageButton
    Friend WithEvents Panelメイン As System.Windows.Forms.Panel
    Friend WithEvents Label作成日 As System.Windows.Forms.Label
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents Label初回 As System.Windows.Forms.Label
    Friend WithEvents Date初回計画作成日 As FirstCareV5.MyDate
    Friend WithEvents Chk初回 As System.Windows.Forms.CheckBox
    Friend WithEvents chk紹介 As System.Windows.Forms.CheckBox
    Friend WithEvents chk継続 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel区分認定状況 As System.Windows.Forms.Panel
    Friend WithEvents op認定済 As System.Windows.Forms.RadioButton
    Friend WithEvents Op申請中 As System.Windows.Forms.RadioButton
    Friend WithEvents Label氏名 As System.Windows.Forms.Label
    Friend WithEvents txt利用者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents Panel性別 As System.Windows.Forms.Panel
    Friend WithEvents rb男性 As System.Windows.Forms.RadioButton
    Friend WithEvents rb女性 As System.Windows.Forms.RadioButton
    Friend WithEvents Label生年月日 As System.Windows.Forms.Label
    Friend WithEvents date生年月日 As FirstCareV5.MyDate
    Friend WithEvents Label被保番号 As System.Windows.Forms.Label
    Friend WithEvents txt被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label認定日 As System.Windows.Forms.Label
    Friend WithEvents Date認定日 As FirstCareV5.MyDate
    Friend WithEvents Label要介護度 As System.Windows.Forms.Label
    Friend WithEvents Cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents Label有効 As System.Windows.Forms.Label
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents Label有効から As System.Windows.Forms.Label
    Friend WithEvents Date有効TO As FirstCareV5.MyDate
    Friend WithEvents Label利用者住所 As System.Windows.Forms.Label
    Friend WithEvents zip利用者住所 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_利用者住所 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_利用者住所 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt利用者_住所 As System.Windows.Forms.TextBox
    Friend WithEvents Label作成者 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents Label職種 As System.Windows.Forms.Label
    Friend WithEvents txt計画作成者_職種 As System.Windows.Forms.TextBox
    Friend WithEvents Label原案 As System.Windows.Forms.Label
    Friend WithEvents Date原案作成日 As FirstCareV5.MyDate
    Friend WithEvents Label支援事業所 As System.Windows.Forms.Label
    Friend WithEvents cmb支援事業所名 As System.Windows.Forms.ComboBox
    Friend WithEvents Label事業所住所 As System.Windows.Forms.Label
    Friend WithEvents zip支援事業所 As FirstCareV5.MyYubin
    Friend WithEvents hist支援事業所_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist支援事業所_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所 As System.Windows.Forms.TextBox
    Friend WithEvents Label生活援助 As System.Windows.Forms.Label
    Friend WithEvents txt生活援助中心 As System.Windows.Forms.TextBox
    Friend WithEvents txt生活援助中心その他 As System.Windows.Forms.TextBox
    Friend WithEvents gb意向 As System.Windows.Forms.GroupBox
    Friend WithEvents txt居宅S計画1_意向 As FirstCareV5.TransTextbox
    Friend WithEvents gb意見 As System.Windows.Forms.GroupBox
    Friend WithEvents txt居宅S計画1_意見 As FirstCareV5.TransTextbox
    Friend WithEvents gb方針 As System.Windows.Forms.GroupBox
    Friend WithEvents txt居宅S計画1_方針 As FirstCareV5.TransTextbox
    Friend WithEvents gb特記事項 As System.Windows.Forms.GroupBox
    Friend WithEvents txt居宅S計画1_ケアマネ特記 As FirstCareV5.TransTextbox
    Friend WithEvents gb小規模多機能 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
