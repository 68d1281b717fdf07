<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f予防計画書_基本情報1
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
        Me.My予防_計画書PageButton1 = New FirstCareV5.My予防_計画書PageButton()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl_Date計画基準日 = New System.Windows.Forms.Label()
        Me.Date計画基準日 = New FirstCareV5.MyDate()
        Me.lbl_原案作成日 = New System.Windows.Forms.Label()
        Me.ctl_原案作成日 = New FirstCareV5.MyDate()
        Me.btn現在情報複写 = New System.Windows.Forms.Button()
        Me.lbl_cmb申請区分 = New System.Windows.Forms.Label()
        Me.cmb申請区分 = New System.Windows.Forms.ComboBox()
        Me.lbl_保険者番号 = New System.Windows.Forms.Label()
        Me.ctl_保険者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_被保険者番号 = New System.Windows.Forms.Label()
        Me.ctl_被保険者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_利用者氏名 = New System.Windows.Forms.Label()
        Me.ctl_利用者氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_フリガナ = New System.Windows.Forms.Label()
        Me.ctl_フリガナ = New System.Windows.Forms.TextBox()
        Me.lbl_Date生年月日 = New System.Windows.Forms.Label()
        Me.Date生年月日 = New FirstCareV5.MyDate()
        Me.lbl_txt年齢 = New System.Windows.Forms.Label()
        Me.txt年齢 = New System.Windows.Forms.TextBox()
        Me.rb男性 = New System.Windows.Forms.RadioButton()
        Me.rb女性 = New System.Windows.Forms.RadioButton()
        Me.lbl_zip本人 = New System.Windows.Forms.Label()
        Me.zip本人 = New FirstCareV5.MyYubin()
        Me.lbl_hist本人_都道府県 = New System.Windows.Forms.Label()
        Me.hist本人_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_hist本人_市区町村 = New System.Windows.Forms.Label()
        Me.hist本人_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_txt利用者住所 = New System.Windows.Forms.Label()
        Me.txt利用者住所 = New System.Windows.Forms.TextBox()
        Me.lbl_txt利用者TEL = New System.Windows.Forms.Label()
        Me.txt利用者TEL = New System.Windows.Forms.TextBox()
        Me.lbl_txt利用者FAX = New System.Windows.Forms.Label()
        Me.txt利用者FAX = New System.Windows.Forms.TextBox()
        Me.lbl_cmb作成担当者 = New System.Windows.Forms.Label()
        Me.cmb作成担当者 = New System.Windows.Forms.ComboBox()
        Me.lbl_計画作成者_職種 = New System.Windows.Forms.Label()
        Me.ctl_計画作成者_職種 = New System.Windows.Forms.TextBox()
        Me.lbl_cmb地域包括 = New System.Windows.Forms.Label()
        Me.cmb地域包括 = New System.Windows.Forms.ComboBox()
        Me.lbl_包括_電話番号 = New System.Windows.Forms.Label()
        Me.ctl_包括_電話番号 = New System.Windows.Forms.TextBox()
        Me.ctl_地域支援事業 = New System.Windows.Forms.CheckBox()
        Me.lbl_支援事業所_名称 = New System.Windows.Forms.Label()
        Me.ctl_支援事業所_名称 = New System.Windows.Forms.TextBox()
        Me.lbl_cmb計画作成事業所 = New System.Windows.Forms.Label()
        Me.cmb計画作成事業所 = New System.Windows.Forms.ComboBox()
        Me.lbl_支援事業所_住所 = New System.Windows.Forms.Label()
        Me.ctl_支援事業所_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_支援事事業所_電話番号 = New System.Windows.Forms.Label()
        Me.ctl_支援事事業所_電話番号 = New System.Windows.Forms.TextBox()
        Me.lbl_支援事事業所_FAX = New System.Windows.Forms.Label()
        Me.ctl_支援事事業所_FAX = New System.Windows.Forms.TextBox()
        Me.lbl_有効アセスメント方式 = New System.Windows.Forms.Label()
        Me.ctl_有効アセスメント方式 = New System.Windows.Forms.TextBox()
        Me.lbl_アセスメント作成更新日 = New System.Windows.Forms.Label()
        Me.ctl_アセスメント作成更新日 = New FirstCareV5.MyDate()
        Me.ctl_初回 = New System.Windows.Forms.CheckBox()
        Me.ctl_紹介 = New System.Windows.Forms.CheckBox()
        Me.ctl_継続 = New System.Windows.Forms.CheckBox()
        Me.lbl_初回作成日 = New System.Windows.Forms.Label()
        Me.ctl_初回作成日 = New FirstCareV5.MyDate()
        Me.lbl_date認定年月日 = New System.Windows.Forms.Label()
        Me.date認定年月日 = New FirstCareV5.MyDate()
        Me.lbl_相談日 = New System.Windows.Forms.Label()
        Me.ctl_相談日 = New FirstCareV5.MyDate()
        Me.lbl_契機 = New System.Windows.Forms.Label()
        Me.ctl_契機 = New System.Windows.Forms.TextBox()
        Me.lbl_契機_その他 = New System.Windows.Forms.Label()
        Me.ctl_契機_その他 = New System.Windows.Forms.TextBox()
        Me.lbl_受付 = New System.Windows.Forms.Label()
        Me.ctl_受付 = New System.Windows.Forms.TextBox()
        Me.lbl_作成担当者 = New System.Windows.Forms.Label()
        Me.ctl_作成担当者 = New System.Windows.Forms.TextBox()
        Me.lbl_本人の現況 = New System.Windows.Forms.Label()
        Me.ctl_本人の現況 = New System.Windows.Forms.TextBox()
        Me.lbl_本人の現況_その他 = New System.Windows.Forms.Label()
        Me.ctl_本人の現況_その他 = New System.Windows.Forms.TextBox()
        Me.lbl_前回受付日 = New System.Windows.Forms.Label()
        Me.ctl_前回受付日 = New FirstCareV5.MyDate()
        Me.lbl_障害_自立度 = New System.Windows.Forms.Label()
        Me.ctl_障害_自立度 = New System.Windows.Forms.TextBox()
        Me.lbl_認知_自立度 = New System.Windows.Forms.Label()
        Me.ctl_認知_自立度 = New System.Windows.Forms.TextBox()
        Me.lbl_cmb要介護度 = New System.Windows.Forms.Label()
        Me.cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.lbl_前回介護度 = New System.Windows.Forms.Label()
        Me.ctl_前回介護度 = New System.Windows.Forms.ComboBox()
        Me.lbl_Date有効FROM = New System.Windows.Forms.Label()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.lbl_Date有効TO = New System.Windows.Forms.Label()
        Me.Date有効TO = New FirstCareV5.MyDate()
        Me.lbl_身障_種 = New System.Windows.Forms.Label()
        Me.ctl_身障_種 = New System.Windows.Forms.ComboBox()
        Me.lbl_身障_等級 = New System.Windows.Forms.Label()
        Me.ctl_身障_等級 = New System.Windows.Forms.ComboBox()
        Me.lbl_療育 = New System.Windows.Forms.Label()
        Me.ctl_療育 = New System.Windows.Forms.ComboBox()
        Me.lbl_精神 = New System.Windows.Forms.Label()
        Me.ctl_精神 = New System.Windows.Forms.ComboBox()
        Me.lbl_難病 = New System.Windows.Forms.Label()
        Me.ctl_難病 = New System.Windows.Forms.TextBox()
        Me.lbl_障害_その他 = New System.Windows.Forms.Label()
        Me.ctl_障害_その他 = New System.Windows.Forms.TextBox()
        Me.lbl_住居環境 = New System.Windows.Forms.Label()
        Me.ctl_住居環境 = New System.Windows.Forms.TextBox()
        Me.lbl_住居状況 = New System.Windows.Forms.Label()
        Me.ctl_住居状況 = New System.Windows.Forms.TextBox()
        Me.ctl_自室の有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_階数 = New System.Windows.Forms.Label()
        Me.ctl_階数 = New System.Windows.Forms.TextBox()
        Me.ctl_住宅改修の有無 = New System.Windows.Forms.CheckBox()
        Me.ctl_国民年金 = New System.Windows.Forms.CheckBox()
        Me.ctl_厚生年金 = New System.Windows.Forms.CheckBox()
        Me.ctl_障害年金 = New System.Windows.Forms.CheckBox()
        Me.ctl_生活保護 = New System.Windows.Forms.CheckBox()
        Me.lbl_経済状況_その他 = New System.Windows.Forms.Label()
        Me.ctl_経済状況_その他 = New System.Windows.Forms.TextBox()
        Me.btn連絡先1から複写_1 = New System.Windows.Forms.Button()
        Me.lbl_txt来所者氏名 = New System.Windows.Forms.Label()
        Me.txt来所者氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_txt来所者続柄 = New System.Windows.Forms.Label()
        Me.txt来所者続柄 = New System.Windows.Forms.TextBox()
        Me.lbl_zip来所者 = New System.Windows.Forms.Label()
        Me.zip来所者 = New FirstCareV5.MyYubin()
        Me.lbl_hist来所者_都道府県 = New System.Windows.Forms.Label()
        Me.hist来所者_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_hist来所者_市区町村 = New System.Windows.Forms.Label()
        Me.hist来所者_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_txt来所者住所 = New System.Windows.Forms.Label()
        Me.txt来所者住所 = New System.Windows.Forms.TextBox()
        Me.lbl_txt来所者TEL = New System.Windows.Forms.Label()
        Me.txt来所者TEL = New System.Windows.Forms.TextBox()
        Me.btn連絡先1から複写_2 = New System.Windows.Forms.Button()
        Me.lbl_txt連絡先1_氏名 = New System.Windows.Forms.Label()
        Me.txt連絡先1_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_txt連絡先1_続柄 = New System.Windows.Forms.Label()
        Me.txt連絡先1_続柄 = New System.Windows.Forms.TextBox()
        Me.lbl_zip緊急連絡先1 = New System.Windows.Forms.Label()
        Me.zip緊急連絡先1 = New FirstCareV5.MyYubin()
        Me.lbl_hist緊急連絡先1_都道府県 = New System.Windows.Forms.Label()
        Me.hist緊急連絡先1_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_hist緊急連絡先1_市区町村 = New System.Windows.Forms.Label()
        Me.hist緊急連絡先1_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_txt連絡先1_住所 = New System.Windows.Forms.Label()
        Me.txt連絡先1_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_txt連絡先1_TEL = New System.Windows.Forms.Label()
        Me.txt連絡先1_TEL = New System.Windows.Forms.TextBox()
        Me.btn連絡先2から複写 = New System.Windows.Forms.Button()
        Me.lbl_txt連絡先2_氏名 = New System.Windows.Forms.Label()
        Me.txt連絡先2_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_txt連絡先2_続柄 = New System.Windows.Forms.Label()
        Me.txt連絡先2_続柄 = New System.Windows.Forms.TextBox()
        Me.lbl_zip緊急連絡先2 = New System.Windows.Forms.Label()
        Me.zip緊急連絡先2 = New FirstCareV5.MyYubin()
        Me.lbl_hist緊急連絡先2_都道府県 = New System.Windows.Forms.Label()
        Me.hist緊急連絡先2_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_hist緊急連絡先2_市区町村 = New System.Windows.Forms.Label()
        Me.hist緊急連絡先2_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_txt連絡先2_住所 = New System.Windows.Forms.Label()
        Me.txt連絡先2_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_txt連絡先2_TEL = New System.Windows.Forms.Label()
        Me.txt連絡先2_TEL = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3_氏名 = New System.Windows.Forms.Label()
        Me.ctl_緊急3_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3_続柄 = New System.Windows.Forms.Label()
        Me.ctl_緊急3_続柄 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3住所_郵便番号 = New System.Windows.Forms.Label()
        Me.ctl_緊急3住所_郵便番号 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3住所_都道府県 = New System.Windows.Forms.Label()
        Me.ctl_緊急3住所_都道府県 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3住所_市区町村 = New System.Windows.Forms.Label()
        Me.ctl_緊急3住所_市区町村 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3_住所 = New System.Windows.Forms.Label()
        Me.ctl_緊急3_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急3_TEL = New System.Windows.Forms.Label()
        Me.ctl_緊急3_TEL = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4_氏名 = New System.Windows.Forms.Label()
        Me.ctl_緊急4_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4_続柄 = New System.Windows.Forms.Label()
        Me.ctl_緊急4_続柄 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4住所_郵便番号 = New System.Windows.Forms.Label()
        Me.ctl_緊急4住所_郵便番号 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4住所_都道府県 = New System.Windows.Forms.Label()
        Me.ctl_緊急4住所_都道府県 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4住所_市区町村 = New System.Windows.Forms.Label()
        Me.ctl_緊急4住所_市区町村 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4_住所 = New System.Windows.Forms.Label()
        Me.ctl_緊急4_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_緊急4_TEL = New System.Windows.Forms.Label()
        Me.ctl_緊急4_TEL = New System.Windows.Forms.TextBox()
        Me.lbl_家族関係 = New System.Windows.Forms.Label()
        Me.ctl_家族関係 = New System.Windows.Forms.TextBox()
        Me.lbl_家族図 = New System.Windows.Forms.Label()
        Me.My家族図_画面用1 = New FirstCareV5.My家族図_画面用()
        Me.Panel項目.SuspendLayout()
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
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.TabIndex = 2
        Me.Controls.Add(Me.cmb計画作成日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 3
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 4
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 5
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 6
        Me.Controls.Add(Me.btn印刷)
        '
        'My予防_計画書PageButton1
        '
        Me.My予防_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My予防_計画書PageButton1.Size = New System.Drawing.Size(620, 42)
        Me.My予防_計画書PageButton1.Name = "My予防_計画書PageButton1"
        Me.My予防_計画書PageButton1.TabIndex = 7
        Me.Controls.Add(Me.My予防_計画書PageButton1)
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel項目.Location = New System.Drawing.Point(10, 160)
        Me.Panel項目.Size = New System.Drawing.Size(940, 500)
        Me.Panel項目.Name = "Panel項目"
        Me.Panel項目.TabIndex = 8
        Me.Controls.Add(Me.Panel項目)
        '
        'lbl_Date計画基準日
        '
        Me.lbl_Date計画基準日.Text = "計画作成（変更）日"
        Me.lbl_Date計画基準日.Location = New System.Drawing.Point(5, 8)
        Me.lbl_Date計画基準日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date計画基準日.Name = "lbl_Date計画基準日"
        Me.lbl_Date計画基準日.TabIndex = 0
        Me.Panel項目.Controls.Add(Me.lbl_Date計画基準日)
        '
        'Date計画基準日
        '
        Me.Date計画基準日.Tag = "計画基準日,datetime"
        Me.Date計画基準日.Location = New System.Drawing.Point(190, 5)
        Me.Date計画基準日.Size = New System.Drawing.Size(150, 24)
        Me.Date計画基準日.Name = "Date計画基準日"
        Me.Date計画基準日.TabIndex = 1
        Me.Panel項目.Controls.Add(Me.Date計画基準日)
        '
        'lbl_原案作成日
        '
        Me.lbl_原案作成日.Text = "原案作成日"
        Me.lbl_原案作成日.Location = New System.Drawing.Point(465, 8)
        Me.lbl_原案作成日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_原案作成日.Name = "lbl_原案作成日"
        Me.lbl_原案作成日.TabIndex = 2
        Me.Panel項目.Controls.Add(Me.lbl_原案作成日)
        '
        'ctl_原案作成日
        '
        Me.ctl_原案作成日.Tag = "原案作成日,datetime"
        Me.ctl_原案作成日.Location = New System.Drawing.Point(650, 5)
        Me.ctl_原案作成日.Size = New System.Drawing.Size(150, 24)
        Me.ctl_原案作成日.Name = "ctl_原案作成日"
        Me.ctl_原案作成日.TabIndex = 3
        Me.Panel項目.Controls.Add(Me.ctl_原案作成日)
        '
        'btn現在情報複写
        '
        Me.btn現在情報複写.Text = "現在の情報を複写"
        Me.btn現在情報複写.Location = New System.Drawing.Point(5, 35)
        Me.btn現在情報複写.Size = New System.Drawing.Size(180, 24)
        Me.btn現在情報複写.Name = "btn現在情報複写"
        Me.btn現在情報複写.TabIndex = 4
        Me.Panel項目.Controls.Add(Me.btn現在情報複写)
        '
        'lbl_cmb申請区分
        '
        Me.lbl_cmb申請区分.Text = "申請区分"
        Me.lbl_cmb申請区分.Location = New System.Drawing.Point(465, 38)
        Me.lbl_cmb申請区分.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb申請区分.Name = "lbl_cmb申請区分"
        Me.lbl_cmb申請区分.TabIndex = 5
        Me.Panel項目.Controls.Add(Me.lbl_cmb申請区分)
        '
        'cmb申請区分
        '
        Me.cmb申請区分.Tag = "申請区分,varchar"
        Me.cmb申請区分.Location = New System.Drawing.Point(650, 35)
        Me.cmb申請区分.Size = New System.Drawing.Size(250, 20)
        Me.cmb申請区分.Name = "cmb申請区分"
        Me.cmb申請区分.TabIndex = 6
        Me.Panel項目.Controls.Add(Me.cmb申請区分)
        '
        'lbl_保険者番号
        '
        Me.lbl_保険者番号.Text = "保険者番号"
        Me.lbl_保険者番号.Location = New System.Drawing.Point(5, 68)
        Me.lbl_保険者番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_保険者番号.Name = "lbl_保険者番号"
        Me.lbl_保険者番号.TabIndex = 7
        Me.Panel項目.Controls.Add(Me.lbl_保険者番号)
        '
        'ctl_保険者番号
        '
        Me.ctl_保険者番号.Tag = "保険者番号,varchar"
        Me.ctl_保険者番号.Location = New System.Drawing.Point(190, 65)
        Me.ctl_保険者番号.Size = New System.Drawing.Size(250, 20)
        Me.ctl_保険者番号.Name = "ctl_保険者番号"
        Me.ctl_保険者番号.TabIndex = 8
        Me.Panel項目.Controls.Add(Me.ctl_保険者番号)
        '
        'lbl_被保険者番号
        '
        Me.lbl_被保険者番号.Text = "被保険者番号"
        Me.lbl_被保険者番号.Location = New System.Drawing.Point(465, 68)
        Me.lbl_被保険者番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_被保険者番号.Name = "lbl_被保険者番号"
        Me.lbl_被保険者番号.TabIndex = 9
        Me.Panel項目.Controls.Add(Me.lbl_被保険者番号)
        '
        'ctl_被保険者番号
        '
        Me.ctl_被保険者番号.Tag = "被保険者番号,varchar"
        Me.ctl_被保険者番号.Location = New System.Drawing.Point(650, 65)
        Me.ctl_被保険者番号.Size = New System.Drawing.Size(250, 20)
        Me.ctl_被保険者番号.Name = "ctl_被保険者番号"
        Me.ctl_被保険者番号.TabIndex = 10
        Me.Panel項目.Controls.Add(Me.ctl_被保険者番号)
        '
        'lbl_利用者氏名
        '
        Me.lbl_利用者氏名.Text = "利用者氏名"
        Me.lbl_利用者氏名.Location = New System.Drawing.Point(5, 98)
        Me.lbl_利用者氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_利用者氏名.Name = "lbl_利用者氏名"
        Me.lbl_利用者氏名.TabIndex = 11
        Me.Panel項目.Controls.Add(Me.lbl_利用者氏名)
        '
        'ctl_利用者氏名
        '
        Me.ctl_利用者氏名.Tag = "利用者氏名,varchar"
        Me.ctl_利用者氏名.Location = New System.Drawing.Point(190, 95)
        Me.ctl_利用者氏名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_利用者氏名.Name = "ctl_利用者氏名"
        Me.ctl_利用者氏名.TabIndex = 12
        Me.Panel項目.Controls.Add(Me.ctl_利用者氏名)
        '
        'lbl_フリガナ
        '
        Me.lbl_フリガナ.Text = "フリガナ"
        Me.lbl_フリガナ.Location = New System.Drawing.Point(465, 98)
        Me.lbl_フリガナ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_フリガナ.Name = "lbl_フリガナ"
        Me.lbl_フリガナ.TabIndex = 13
        Me.Panel項目.Controls.Add(Me.lbl_フリガナ)
        '
        'ctl_フリガナ
        '
        Me.ctl_フリガナ.Tag = "フリガナ,varchar"
        Me.ctl_フリガナ.Location = New System.Drawing.Point(650, 95)
        Me.ctl_フリガナ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_フリガナ.Name = "ctl_フリガナ"
        Me.ctl_フリガナ.TabIndex = 14
        Me.Panel項目.Controls.Add(Me.ctl_フリガナ)
        '
        'lbl_Date生年月日
        '
        Me.lbl_Date生年月日.Text = "生年月日"
        Me.lbl_Date生年月日.Location = New System.Drawing.Point(5, 128)
        Me.lbl_Date生年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date生年月日.Name = "lbl_Date生年月日"
        Me.lbl_Date生年月日.TabIndex = 15
        Me.Panel項目.Controls.Add(Me.lbl_Date生年月日)
        '
        'Date生年月日
        '
        Me.Date生年月日.Tag = "利用者生年月日,datetime"
        Me.Date生年月日.Location = New System.Drawing.Point(190, 125)
        Me.Date生年月日.Size = New System.Drawing.Size(150, 24)
        Me.Date生年月日.Name = "Date生年月日"
        Me.Date生年月日.TabIndex = 16
        Me.Panel項目.Controls.Add(Me.Date生年月日)
        '
        'lbl_txt年齢
        '
        Me.lbl_txt年齢.Text = "年齢"
        Me.lbl_txt年齢.Location = New System.Drawing.Point(465, 128)
        Me.lbl_txt年齢.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt年齢.Name = "lbl_txt年齢"
        Me.lbl_txt年齢.TabIndex = 17
        Me.Panel項目.Controls.Add(Me.lbl_txt年齢)
        '
        'txt年齢
        '
        Me.txt年齢.Tag = "利用者年齢,varchar"
        Me.txt年齢.Location = New System.Drawing.Point(650, 125)
        Me.txt年齢.Size = New System.Drawing.Size(250, 20)
        Me.txt年齢.Name = "txt年齢"
        Me.txt年齢.TabIndex = 18
        Me.Panel項目.Controls.Add(Me.txt年齢)
        '
        'rb男性
        '
        Me.rb男性.Text = "男性"
        Me.rb男性.Tag = "利用者性別,varchar,10,男性"
        Me.rb男性.Location = New System.Drawing.Point(190, 155)
        Me.rb男性.Size = New System.Drawing.Size(250, 20)
        Me.rb男性.Name = "rb男性"
        Me.rb男性.TabIndex = 19
        Me.Panel項目.Controls.Add(Me.rb男性)
        '
        'rb女性
        '
        Me.rb女性.Text = "女性"
        Me.rb女性.Tag = "利用者性別,varchar,10,女性"
        Me.rb女性.Location = New System.Drawing.Point(650, 155)
        Me.rb女性.Size = New System.Drawing.Size(250, 20)
        Me.rb女性.Name = "rb女性"
        Me.rb女性.TabIndex = 20
        Me.Panel項目.Controls.Add(Me.rb女性)
        '
        'lbl_zip本人
        '
        Me.lbl_zip本人.Text = "郵便番号"
        Me.lbl_zip本人.Location = New System.Drawing.Point(5, 188)
        Me.lbl_zip本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip本人.Name = "lbl_zip本人"
        Me.lbl_zip本人.TabIndex = 21
        Me.Panel項目.Controls.Add(Me.lbl_zip本人)
        '
        'zip本人
        '
        Me.zip本人.Tag = "本人住所_郵便番号,varchar"
        Me.zip本人.Location = New System.Drawing.Point(190, 185)
        Me.zip本人.Size = New System.Drawing.Size(150, 24)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.TabIndex = 22
        Me.Panel項目.Controls.Add(Me.zip本人)
        '
        'lbl_hist本人_都道府県
        '
        Me.lbl_hist本人_都道府県.Text = "都道府県"
        Me.lbl_hist本人_都道府県.Location = New System.Drawing.Point(465, 188)
        Me.lbl_hist本人_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist本人_都道府県.Name = "lbl_hist本人_都道府県"
        Me.lbl_hist本人_都道府県.TabIndex = 23
        Me.Panel項目.Controls.Add(Me.lbl_hist本人_都道府県)
        '
        'hist本人_都道府県
        '
        Me.hist本人_都道府県.Tag = "本人住所_都道府県,varchar"
        Me.hist本人_都道府県.Location = New System.Drawing.Point(650, 185)
        Me.hist本人_都道府県.Size = New System.Drawing.Size(250, 24)
        Me.hist本人_都道府県.Name = "hist本人_都道府県"
        Me.hist本人_都道府県.TabIndex = 24
        Me.Panel項目.Controls.Add(Me.hist本人_都道府県)
        '
        'lbl_hist本人_市区町村
        '
        Me.lbl_hist本人_市区町村.Text = "市区町村"
        Me.lbl_hist本人_市区町村.Location = New System.Drawing.Point(5, 218)
        Me.lbl_hist本人_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist本人_市区町村.Name = "lbl_hist本人_市区町村"
        Me.lbl_hist本人_市区町村.TabIndex = 25
        Me.Panel項目.Controls.Add(Me.lbl_hist本人_市区町村)
        '
        'hist本人_市区町村
        '
        Me.hist本人_市区町村.Tag = "本人住所_市区町村,varchar"
        Me.hist本人_市区町村.Location = New System.Drawing.Point(190, 215)
        Me.hist本人_市区町村.Size = New System.Drawing.Size(250, 24)
        Me.hist本人_市区町村.Name = "hist本人_市区町村"
        Me.hist本人_市区町村.TabIndex = 26
        Me.Panel項目.Controls.Add(Me.hist本人_市区町村)
        '
        'lbl_txt利用者住所
        '
        Me.lbl_txt利用者住所.Text = "住所"
        Me.lbl_txt利用者住所.Location = New System.Drawing.Point(465, 218)
        Me.lbl_txt利用者住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt利用者住所.Name = "lbl_txt利用者住所"
        Me.lbl_txt利用者住所.TabIndex = 27
        Me.Panel項目.Controls.Add(Me.lbl_txt利用者住所)
        '
        'txt利用者住所
        '
        Me.txt利用者住所.Tag = "利用者住所,varchar"
        Me.txt利用者住所.Location = New System.Drawing.Point(650, 215)
        Me.txt利用者住所.Size = New System.Drawing.Size(250, 20)
        Me.txt利用者住所.Name = "txt利用者住所"
        Me.txt利用者住所.TabIndex = 28
        Me.Panel項目.Controls.Add(Me.txt利用者住所)
        '
        'lbl_txt利用者TEL
        '
        Me.lbl_txt利用者TEL.Text = "TEL"
        Me.lbl_txt利用者TEL.Location = New System.Drawing.Point(5, 248)
        Me.lbl_txt利用者TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt利用者TEL.Name = "lbl_txt利用者TEL"
        Me.lbl_txt利用者TEL.TabIndex = 29
        Me.Panel項目.Controls.Add(Me.lbl_txt利用者TEL)
        '
        'txt利用者TEL
        '
        Me.txt利用者TEL.Tag = "利用者TEL,varchar"
        Me.txt利用者TEL.Location = New System.Drawing.Point(190, 245)
        Me.txt利用者TEL.Size = New System.Drawing.Size(250, 20)
        Me.txt利用者TEL.Name = "txt利用者TEL"
        Me.txt利用者TEL.TabIndex = 30
        Me.Panel項目.Controls.Add(Me.txt利用者TEL)
        '
        'lbl_txt利用者FAX
        '
        Me.lbl_txt利用者FAX.Text = "FAX"
        Me.lbl_txt利用者FAX.Location = New System.Drawing.Point(465, 248)
        Me.lbl_txt利用者FAX.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt利用者FAX.Name = "lbl_txt利用者FAX"
        Me.lbl_txt利用者FAX.TabIndex = 31
        Me.Panel項目.Controls.Add(Me.lbl_txt利用者FAX)
        '
        'txt利用者FAX
        '
        Me.txt利用者FAX.Tag = "利用者FAX,varchar"
        Me.txt利用者FAX.Location = New System.Drawing.Point(650, 245)
        Me.txt利用者FAX.Size = New System.Drawing.Size(250, 20)
        Me.txt利用者FAX.Name = "txt利用者FAX"
        Me.txt利用者FAX.TabIndex = 32
        Me.Panel項目.Controls.Add(Me.txt利用者FAX)
        '
        'lbl_cmb作成担当者
        '
        Me.lbl_cmb作成担当者.Text = "計画作成者"
        Me.lbl_cmb作成担当者.Location = New System.Drawing.Point(5, 278)
        Me.lbl_cmb作成担当者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb作成担当者.Name = "lbl_cmb作成担当者"
        Me.lbl_cmb作成担当者.TabIndex = 33
        Me.Panel項目.Controls.Add(Me.lbl_cmb作成担当者)
        '
        'cmb作成担当者
        '
        Me.cmb作成担当者.Tag = "計画作成者コード,varchar"
        Me.cmb作成担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成担当者.Location = New System.Drawing.Point(190, 275)
        Me.cmb作成担当者.Size = New System.Drawing.Size(250, 20)
        Me.cmb作成担当者.Name = "cmb作成担当者"
        Me.cmb作成担当者.TabIndex = 34
        Me.Panel項目.Controls.Add(Me.cmb作成担当者)
        '
        'lbl_計画作成者_職種
        '
        Me.lbl_計画作成者_職種.Text = "計画作成者 職種"
        Me.lbl_計画作成者_職種.Location = New System.Drawing.Point(465, 278)
        Me.lbl_計画作成者_職種.Size = New System.Drawing.Size(180, 18)
        Me.lbl_計画作成者_職種.Name = "lbl_計画作成者_職種"
        Me.lbl_計画作成者_職種.TabIndex = 35
        Me.Panel項目.Controls.Add(Me.lbl_計画作成者_職種)
        '
        'ctl_計画作成者_職種
        '
        Me.ctl_計画作成者_職種.Tag = "計画作成者_職種,varchar"
        Me.ctl_計画作成者_職種.Location = New System.Drawing.Point(650, 275)
        Me.ctl_計画作成者_職種.Size = New System.Drawing.Size(250, 20)
        Me.ctl_計画作成者_職種.Name = "ctl_計画作成者_職種"
        Me.ctl_計画作成者_職種.TabIndex = 36
        Me.Panel項目.Controls.Add(Me.ctl_計画作成者_職種)
        '
        'lbl_cmb地域包括
        '
        Me.lbl_cmb地域包括.Text = "地域包括支援センター"
        Me.lbl_cmb地域包括.Location = New System.Drawing.Point(5, 308)
        Me.lbl_cmb地域包括.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb地域包括.Name = "lbl_cmb地域包括"
        Me.lbl_cmb地域包括.TabIndex = 37
        Me.Panel項目.Controls.Add(Me.lbl_cmb地域包括)
        '
        'cmb地域包括
        '
        Me.cmb地域包括.Tag = "包括_名称,varchar"
        Me.cmb地域包括.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb地域包括.Location = New System.Drawing.Point(190, 305)
        Me.cmb地域包括.Size = New System.Drawing.Size(250, 20)
        Me.cmb地域包括.Name = "cmb地域包括"
        Me.cmb地域包括.TabIndex = 38
        Me.Panel項目.Controls.Add(Me.cmb地域包括)
        '
        'lbl_包括_電話番号
        '
        Me.lbl_包括_電話番号.Text = "地域包括 電話番号"
        Me.lbl_包括_電話番号.Location = New System.Drawing.Point(465, 308)
        Me.lbl_包括_電話番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_包括_電話番号.Name = "lbl_包括_電話番号"
        Me.lbl_包括_電話番号.TabIndex = 39
        Me.Panel項目.Controls.Add(Me.lbl_包括_電話番号)
        '
        'ctl_包括_電話番号
        '
        Me.ctl_包括_電話番号.Tag = "包括_電話番号,varchar"
        Me.ctl_包括_電話番号.Location = New System.Drawing.Point(650, 305)
        Me.ctl_包括_電話番号.Size = New System.Drawing.Size(250, 20)
        Me.ctl_包括_電話番号.Name = "ctl_包括_電話番号"
        Me.ctl_包括_電話番号.TabIndex = 40
        Me.Panel項目.Controls.Add(Me.ctl_包括_電話番号)
        '
        'ctl_地域支援事業
        '
        Me.ctl_地域支援事業.Text = "地域支援事業"
        Me.ctl_地域支援事業.Tag = "地域支援事業,bit"
        Me.ctl_地域支援事業.Location = New System.Drawing.Point(190, 335)
        Me.ctl_地域支援事業.Size = New System.Drawing.Size(250, 20)
        Me.ctl_地域支援事業.Name = "ctl_地域支援事業"
        Me.ctl_地域支援事業.TabIndex = 41
        Me.Panel項目.Controls.Add(Me.ctl_地域支援事業)
        '
        'lbl_支援事業所_名称
        '
        Me.lbl_支援事業所_名称.Text = "支援事業所 名称"
        Me.lbl_支援事業所_名称.Location = New System.Drawing.Point(465, 338)
        Me.lbl_支援事業所_名称.Size = New System.Drawing.Size(180, 18)
        Me.lbl_支援事業所_名称.Name = "lbl_支援事業所_名称"
        Me.lbl_支援事業所_名称.TabIndex = 42
        Me.Panel項目.Controls.Add(Me.lbl_支援事業所_名称)
        '
        'ctl_支援事業所_名称
        '
        Me.ctl_支援事業所_名称.Tag = "支援事業所_名称,varchar"
        Me.ctl_支援事業所_名称.Location = New System.Drawing.Point(650, 335)
        Me.ctl_支援事業所_名称.Size = New System.Drawing.Size(250, 20)
        Me.ctl_支援事業所_名称.Name = "ctl_支援事業所_名称"
        Me.ctl_支援事業所_名称.TabIndex = 43
        Me.Panel項目.Controls.Add(Me.ctl_支援事業所_名称)
        '
        'lbl_cmb計画作成事業所
        '
        Me.lbl_cmb計画作成事業所.Text = "計画作成事業所"
        Me.lbl_cmb計画作成事業所.Location = New System.Drawing.Point(5, 368)
        Me.lbl_cmb計画作成事業所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb計画作成事業所.Name = "lbl_cmb計画作成事業所"
        Me.lbl_cmb計画作成事業所.TabIndex = 44
        Me.Panel項目.Controls.Add(Me.lbl_cmb計画作成事業所)
        '
        'cmb計画作成事業所
        '
        Me.cmb計画作成事業所.Tag = "支援事業所_番号,varchar"
        Me.cmb計画作成事業所.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成事業所.Location = New System.Drawing.Point(190, 365)
        Me.cmb計画作成事業所.Size = New System.Drawing.Size(250, 20)
        Me.cmb計画作成事業所.Name = "cmb計画作成事業所"
        Me.cmb計画作成事業所.TabIndex = 45
        Me.Panel項目.Controls.Add(Me.cmb計画作成事業所)
        '
        'lbl_支援事業所_住所
        '
        Me.lbl_支援事業所_住所.Text = "支援事業所 住所"
        Me.lbl_支援事業所_住所.Location = New System.Drawing.Point(465, 368)
        Me.lbl_支援事業所_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_支援事業所_住所.Name = "lbl_支援事業所_住所"
        Me.lbl_支援事業所_住所.TabIndex = 46
        Me.Panel項目.Controls.Add(Me.lbl_支援事業所_住所)
        '
        'ctl_支援事業所_住所
        '
        Me.ctl_支援事業所_住所.Tag = "支援事業所_住所,varchar"
        Me.ctl_支援事業所_住所.Location = New System.Drawing.Point(650, 365)
        Me.ctl_支援事業所_住所.Size = New System.Drawing.Size(250, 20)
        Me.ctl_支援事業所_住所.Name = "ctl_支援事業所_住所"
        Me.ctl_支援事業所_住所.TabIndex = 47
        Me.Panel項目.Controls.Add(Me.ctl_支援事業所_住所)
        '
        'lbl_支援事事業所_電話番号
        '
        Me.lbl_支援事事業所_電話番号.Text = "支援事業所 電話番号"
        Me.lbl_支援事事業所_電話番号.Location = New System.Drawing.Point(5, 398)
        Me.lbl_支援事事業所_電話番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_支援事事業所_電話番号.Name = "lbl_支援事事業所_電話番号"
        Me.lbl_支援事事業所_電話番号.TabIndex = 48
        Me.Panel項目.Controls.Add(Me.lbl_支援事事業所_電話番号)
        '
        'ctl_支援事事業所_電話番号
        '
        Me.ctl_支援事事業所_電話番号.Tag = "支援事事業所_電話番号,varchar"
        Me.ctl_支援事事業所_電話番号.Location = New System.Drawing.Point(190, 395)
        Me.ctl_支援事事業所_電話番号.Size = New System.Drawing.Size(250, 20)
        Me.ctl_支援事事業所_電話番号.Name = "ctl_支援事事業所_電話番号"
        Me.ctl_支援事事業所_電話番号.TabIndex = 49
        Me.Panel項目.Controls.Add(Me.ctl_支援事事業所_電話番号)
        '
        'lbl_支援事事業所_FAX
        '
        Me.lbl_支援事事業所_FAX.Text = "支援事業所 FAX"
        Me.lbl_支援事事業所_FAX.Location = New System.Drawing.Point(465, 398)
        Me.lbl_支援事事業所_FAX.Size = New System.Drawing.Size(180, 18)
        Me.lbl_支援事事業所_FAX.Name = "lbl_支援事事業所_FAX"
        Me.lbl_支援事事業所_FAX.TabIndex = 50
        Me.Panel項目.Controls.Add(Me.lbl_支援事事業所_FAX)
        '
        'ctl_支援事事業所_FAX
        '
        Me.ctl_支援事事業所_FAX.Tag = "支援事事業所_FAX,varchar"
        Me.ctl_支援事事業所_FAX.Location = New System.Drawing.Point(650, 395)
        Me.ctl_支援事事業所_FAX.Size = New System.Drawing.Size(250, 20)
        Me.ctl_支援事事業所_FAX.Name = "ctl_支援事事業所_FAX"
        Me.ctl_支援事事業所_FAX.TabIndex = 51
        Me.Panel項目.Controls.Add(Me.ctl_支援事事業所_FAX)
        '
        'lbl_有効アセスメント方式
        '
        Me.lbl_有効アセスメント方式.Text = "アセスメント方式"
        Me.lbl_有効アセスメント方式.Location = New System.Drawing.Point(5, 428)
        Me.lbl_有効アセスメント方式.Size = New System.Drawing.Size(180, 18)
        Me.lbl_有効アセスメント方式.Name = "lbl_有効アセスメント方式"
        Me.lbl_有効アセスメント方式.TabIndex = 52
        Me.Panel項目.Controls.Add(Me.lbl_有効アセスメント方式)
        '
        'ctl_有効アセスメント方式
        '
        Me.ctl_有効アセスメント方式.Tag = "有効アセスメント方式,varchar"
        Me.ctl_有効アセスメント方式.Location = New System.Drawing.Point(190, 425)
        Me.ctl_有効アセスメント方式.Size = New System.Drawing.Size(250, 20)
        Me.ctl_有効アセスメント方式.Name = "ctl_有効アセスメント方式"
        Me.ctl_有効アセスメント方式.TabIndex = 53
        Me.Panel項目.Controls.Add(Me.ctl_有効アセスメント方式)
        '
        'lbl_アセスメント作成更新日
        '
        Me.lbl_アセスメント作成更新日.Text = "アセスメント作成更新日"
        Me.lbl_アセスメント作成更新日.Location = New System.Drawing.Point(465, 428)
        Me.lbl_アセスメント作成更新日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_アセスメント作成更新日.Name = "lbl_アセスメント作成更新日"
        Me.lbl_アセスメント作成更新日.TabIndex = 54
        Me.Panel項目.Controls.Add(Me.lbl_アセスメント作成更新日)
        '
        'ctl_アセスメント作成更新日
        '
        Me.ctl_アセスメント作成更新日.Tag = "アセスメント作成更新日,datetime"
        Me.ctl_アセスメント作成更新日.Location = New System.Drawing.Point(650, 425)
        Me.ctl_アセスメント作成更新日.Size = New System.Drawing.Size(150, 24)
        Me.ctl_アセスメント作成更新日.Name = "ctl_アセスメント作成更新日"
        Me.ctl_アセスメント作成更新日.TabIndex = 55
        Me.Panel項目.Controls.Add(Me.ctl_アセスメント作成更新日)
        '
        'ctl_初回
        '
        Me.ctl_初回.Text = "初回"
        Me.ctl_初回.Tag = "初回,bit"
        Me.ctl_初回.Location = New System.Drawing.Point(190, 455)
        Me.ctl_初回.Size = New System.Drawing.Size(250, 20)
        Me.ctl_初回.Name = "ctl_初回"
        Me.ctl_初回.TabIndex = 56
        Me.Panel項目.Controls.Add(Me.ctl_初回)
        '
        'ctl_紹介
        '
        Me.ctl_紹介.Text = "紹介"
        Me.ctl_紹介.Tag = "紹介,bit"
        Me.ctl_紹介.Location = New System.Drawing.Point(650, 455)
        Me.ctl_紹介.Size = New System.Drawing.Size(250, 20)
        Me.ctl_紹介.Name = "ctl_紹介"
        Me.ctl_紹介.TabIndex = 57
        Me.Panel項目.Controls.Add(Me.ctl_紹介)
        '
        'ctl_継続
        '
        Me.ctl_継続.Text = "継続"
        Me.ctl_継続.Tag = "継続,bit"
        Me.ctl_継続.Location = New System.Drawing.Point(190, 485)
        Me.ctl_継続.Size = New System.Drawing.Size(250, 20)
        Me.ctl_継続.Name = "ctl_継続"
        Me.ctl_継続.TabIndex = 58
        Me.Panel項目.Controls.Add(Me.ctl_継続)
        '
        'lbl_初回作成日
        '
        Me.lbl_初回作成日.Text = "初回作成日"
        Me.lbl_初回作成日.Location = New System.Drawing.Point(465, 488)
        Me.lbl_初回作成日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_初回作成日.Name = "lbl_初回作成日"
        Me.lbl_初回作成日.TabIndex = 59
        Me.Panel項目.Controls.Add(Me.lbl_初回作成日)
        '
        'ctl_初回作成日
        '
        Me.ctl_初回作成日.Tag = "初回作成日,datetime"
        Me.ctl_初回作成日.Location = New System.Drawing.Point(650, 485)
        Me.ctl_初回作成日.Size = New System.Drawing.Size(150, 24)
        Me.ctl_初回作成日.Name = "ctl_初回作成日"
        Me.ctl_初回作成日.TabIndex = 60
        Me.Panel項目.Controls.Add(Me.ctl_初回作成日)
        '
        'lbl_date認定年月日
        '
        Me.lbl_date認定年月日.Text = "認定日"
        Me.lbl_date認定年月日.Location = New System.Drawing.Point(5, 518)
        Me.lbl_date認定年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_date認定年月日.Name = "lbl_date認定年月日"
        Me.lbl_date認定年月日.TabIndex = 61
        Me.Panel項目.Controls.Add(Me.lbl_date認定年月日)
        '
        'date認定年月日
        '
        Me.date認定年月日.Tag = "認定日,datetime"
        Me.date認定年月日.Location = New System.Drawing.Point(190, 515)
        Me.date認定年月日.Size = New System.Drawing.Size(150, 24)
        Me.date認定年月日.Name = "date認定年月日"
        Me.date認定年月日.TabIndex = 62
        Me.Panel項目.Controls.Add(Me.date認定年月日)
        '
        'lbl_相談日
        '
        Me.lbl_相談日.Text = "相談日"
        Me.lbl_相談日.Location = New System.Drawing.Point(465, 518)
        Me.lbl_相談日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談日.Name = "lbl_相談日"
        Me.lbl_相談日.TabIndex = 63
        Me.Panel項目.Controls.Add(Me.lbl_相談日)
        '
        'ctl_相談日
        '
        Me.ctl_相談日.Tag = "相談日,datetime"
        Me.ctl_相談日.Location = New System.Drawing.Point(650, 515)
        Me.ctl_相談日.Size = New System.Drawing.Size(150, 24)
        Me.ctl_相談日.Name = "ctl_相談日"
        Me.ctl_相談日.TabIndex = 64
        Me.Panel項目.Controls.Add(Me.ctl_相談日)
        '
        'lbl_契機
        '
        Me.lbl_契機.Text = "契機"
        Me.lbl_契機.Location = New System.Drawing.Point(5, 548)
        Me.lbl_契機.Size = New System.Drawing.Size(180, 18)
        Me.lbl_契機.Name = "lbl_契機"
        Me.lbl_契機.TabIndex = 65
        Me.Panel項目.Controls.Add(Me.lbl_契機)
        '
        'ctl_契機
        '
        Me.ctl_契機.Tag = "契機,varchar"
        Me.ctl_契機.Location = New System.Drawing.Point(190, 545)
        Me.ctl_契機.Size = New System.Drawing.Size(250, 20)
        Me.ctl_契機.Name = "ctl_契機"
        Me.ctl_契機.TabIndex = 66
        Me.Panel項目.Controls.Add(Me.ctl_契機)
        '
        'lbl_契機_その他
        '
        Me.lbl_契機_その他.Text = "契機 その他"
        Me.lbl_契機_その他.Location = New System.Drawing.Point(465, 548)
        Me.lbl_契機_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_契機_その他.Name = "lbl_契機_その他"
        Me.lbl_契機_その他.TabIndex = 67
        Me.Panel項目.Controls.Add(Me.lbl_契機_その他)
        '
        'ctl_契機_その他
        '
        Me.ctl_契機_その他.Tag = "契機_その他,varchar"
        Me.ctl_契機_その他.Location = New System.Drawing.Point(650, 545)
        Me.ctl_契機_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_契機_その他.Name = "ctl_契機_その他"
        Me.ctl_契機_その他.TabIndex = 68
        Me.Panel項目.Controls.Add(Me.ctl_契機_その他)
        '
        'lbl_受付
        '
        Me.lbl_受付.Text = "受付"
        Me.lbl_受付.Location = New System.Drawing.Point(5, 578)
        Me.lbl_受付.Size = New System.Drawing.Size(180, 18)
        Me.lbl_受付.Name = "lbl_受付"
        Me.lbl_受付.TabIndex = 69
        Me.Panel項目.Controls.Add(Me.lbl_受付)
        '
        'ctl_受付
        '
        Me.ctl_受付.Tag = "受付,varchar"
        Me.ctl_受付.Location = New System.Drawing.Point(190, 575)
        Me.ctl_受付.Size = New System.Drawing.Size(250, 20)
        Me.ctl_受付.Name = "ctl_受付"
        Me.ctl_受付.TabIndex = 70
        Me.Panel項目.Controls.Add(Me.ctl_受付)
        '
        'lbl_作成担当者
        '
        Me.lbl_作成担当者.Text = "作成担当者"
        Me.lbl_作成担当者.Location = New System.Drawing.Point(465, 578)
        Me.lbl_作成担当者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_作成担当者.Name = "lbl_作成担当者"
        Me.lbl_作成担当者.TabIndex = 71
        Me.Panel項目.Controls.Add(Me.lbl_作成担当者)
        '
        'ctl_作成担当者
        '
        Me.ctl_作成担当者.Tag = "作成担当者,varchar"
        Me.ctl_作成担当者.Location = New System.Drawing.Point(650, 575)
        Me.ctl_作成担当者.Size = New System.Drawing.Size(250, 20)
        Me.ctl_作成担当者.Name = "ctl_作成担当者"
        Me.ctl_作成担当者.TabIndex = 72
        Me.Panel項目.Controls.Add(Me.ctl_作成担当者)
        '
        'lbl_本人の現況
        '
        Me.lbl_本人の現況.Text = "本人の現況"
        Me.lbl_本人の現況.Location = New System.Drawing.Point(5, 608)
        Me.lbl_本人の現況.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人の現況.Name = "lbl_本人の現況"
        Me.lbl_本人の現況.TabIndex = 73
        Me.Panel項目.Controls.Add(Me.lbl_本人の現況)
        '
        'ctl_本人の現況
        '
        Me.ctl_本人の現況.Tag = "本人の現況,varchar"
        Me.ctl_本人の現況.Location = New System.Drawing.Point(190, 605)
        Me.ctl_本人の現況.Size = New System.Drawing.Size(250, 20)
        Me.ctl_本人の現況.Name = "ctl_本人の現況"
        Me.ctl_本人の現況.TabIndex = 74
        Me.Panel項目.Controls.Add(Me.ctl_本人の現況)
        '
        'lbl_本人の現況_その他
        '
        Me.lbl_本人の現況_その他.Text = "本人の現況 その他"
        Me.lbl_本人の現況_その他.Location = New System.Drawing.Point(465, 608)
        Me.lbl_本人の現況_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人の現況_その他.Name = "lbl_本人の現況_その他"
        Me.lbl_本人の現況_その他.TabIndex = 75
        Me.Panel項目.Controls.Add(Me.lbl_本人の現況_その他)
        '
        'ctl_本人の現況_その他
        '
        Me.ctl_本人の現況_その他.Tag = "本人の現況_その他,varchar"
        Me.ctl_本人の現況_その他.Location = New System.Drawing.Point(650, 605)
        Me.ctl_本人の現況_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_本人の現況_その他.Name = "ctl_本人の現況_その他"
        Me.ctl_本人の現況_その他.TabIndex = 76
        Me.Panel項目.Controls.Add(Me.ctl_本人の現況_その他)
        '
        'lbl_前回受付日
        '
        Me.lbl_前回受付日.Text = "前回受付日"
        Me.lbl_前回受付日.Location = New System.Drawing.Point(5, 638)
        Me.lbl_前回受付日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_前回受付日.Name = "lbl_前回受付日"
        Me.lbl_前回受付日.TabIndex = 77
        Me.Panel項目.Controls.Add(Me.lbl_前回受付日)
        '
        'ctl_前回受付日
        '
        Me.ctl_前回受付日.Tag = "前回受付日,datetime"
        Me.ctl_前回受付日.Location = New System.Drawing.Point(190, 635)
        Me.ctl_前回受付日.Size = New System.Drawing.Size(150, 24)
        Me.ctl_前回受付日.Name = "ctl_前回受付日"
        Me.ctl_前回受付日.TabIndex = 78
        Me.Panel項目.Controls.Add(Me.ctl_前回受付日)
        '
        'lbl_障害_自立度
        '
        Me.lbl_障害_自立度.Text = "障害高齢者の日常生活自立度"
        Me.lbl_障害_自立度.Location = New System.Drawing.Point(465, 638)
        Me.lbl_障害_自立度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_障害_自立度.Name = "lbl_障害_自立度"
        Me.lbl_障害_自立度.TabIndex = 79
        Me.Panel項目.Controls.Add(Me.lbl_障害_自立度)
        '
        'ctl_障害_自立度
        '
        Me.ctl_障害_自立度.Tag = "障害_自立度,varchar"
        Me.ctl_障害_自立度.Location = New System.Drawing.Point(650, 635)
        Me.ctl_障害_自立度.Size = New System.Drawing.Size(250, 20)
        Me.ctl_障害_自立度.Name = "ctl_障害_自立度"
        Me.ctl_障害_自立度.TabIndex = 80
        Me.Panel項目.Controls.Add(Me.ctl_障害_自立度)
        '
        'lbl_認知_自立度
        '
        Me.lbl_認知_自立度.Text = "認知症高齢者の日常生活自立度"
        Me.lbl_認知_自立度.Location = New System.Drawing.Point(5, 668)
        Me.lbl_認知_自立度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_認知_自立度.Name = "lbl_認知_自立度"
        Me.lbl_認知_自立度.TabIndex = 81
        Me.Panel項目.Controls.Add(Me.lbl_認知_自立度)
        '
        'ctl_認知_自立度
        '
        Me.ctl_認知_自立度.Tag = "認知_自立度,varchar"
        Me.ctl_認知_自立度.Location = New System.Drawing.Point(190, 665)
        Me.ctl_認知_自立度.Size = New System.Drawing.Size(250, 20)
        Me.ctl_認知_自立度.Name = "ctl_認知_自立度"
        Me.ctl_認知_自立度.TabIndex = 82
        Me.Panel項目.Controls.Add(Me.ctl_認知_自立度)
        '
        'lbl_cmb要介護度
        '
        Me.lbl_cmb要介護度.Text = "要介護度"
        Me.lbl_cmb要介護度.Location = New System.Drawing.Point(465, 668)
        Me.lbl_cmb要介護度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb要介護度.Name = "lbl_cmb要介護度"
        Me.lbl_cmb要介護度.TabIndex = 83
        Me.Panel項目.Controls.Add(Me.lbl_cmb要介護度)
        '
        'cmb要介護度
        '
        Me.cmb要介護度.Tag = "要介護度,varchar"
        Me.cmb要介護度.Location = New System.Drawing.Point(650, 665)
        Me.cmb要介護度.Size = New System.Drawing.Size(250, 20)
        Me.cmb要介護度.Name = "cmb要介護度"
        Me.cmb要介護度.TabIndex = 84
        Me.Panel項目.Controls.Add(Me.cmb要介護度)
        '
        'lbl_前回介護度
        '
        Me.lbl_前回介護度.Text = "前回介護度"
        Me.lbl_前回介護度.Location = New System.Drawing.Point(5, 698)
        Me.lbl_前回介護度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_前回介護度.Name = "lbl_前回介護度"
        Me.lbl_前回介護度.TabIndex = 85
        Me.Panel項目.Controls.Add(Me.lbl_前回介護度)
        '
        'ctl_前回介護度
        '
        Me.ctl_前回介護度.Tag = "前回介護度,varchar"
        Me.ctl_前回介護度.Location = New System.Drawing.Point(190, 695)
        Me.ctl_前回介護度.Size = New System.Drawing.Size(250, 20)
        Me.ctl_前回介護度.Name = "ctl_前回介護度"
        Me.ctl_前回介護度.TabIndex = 86
        Me.Panel項目.Controls.Add(Me.ctl_前回介護度)
        '
        'lbl_Date有効FROM
        '
        Me.lbl_Date有効FROM.Text = "有効期間 開始"
        Me.lbl_Date有効FROM.Location = New System.Drawing.Point(465, 698)
        Me.lbl_Date有効FROM.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date有効FROM.Name = "lbl_Date有効FROM"
        Me.lbl_Date有効FROM.TabIndex = 87
        Me.Panel項目.Controls.Add(Me.lbl_Date有効FROM)
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Tag = "有効FROM,datetime"
        Me.Date有効FROM.Location = New System.Drawing.Point(650, 695)
        Me.Date有効FROM.Size = New System.Drawing.Size(150, 24)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.TabIndex = 88
        Me.Panel項目.Controls.Add(Me.Date有効FROM)
        '
        'lbl_Date有効TO
        '
        Me.lbl_Date有効TO.Text = "有効期間 終了"
        Me.lbl_Date有効TO.Location = New System.Drawing.Point(5, 728)
        Me.lbl_Date有効TO.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date有効TO.Name = "lbl_Date有効TO"
        Me.lbl_Date有効TO.TabIndex = 89
        Me.Panel項目.Controls.Add(Me.lbl_Date有効TO)
        '
        'Date有効TO
        '
        Me.Date有効TO.Tag = "有効TO,datetime"
        Me.Date有効TO.Location = New System.Drawing.Point(190, 725)
        Me.Date有効TO.Size = New System.Drawing.Size(150, 24)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.TabIndex = 90
        Me.Panel項目.Controls.Add(Me.Date有効TO)
        '
        'lbl_身障_種
        '
        Me.lbl_身障_種.Text = "身体障害 種"
        Me.lbl_身障_種.Location = New System.Drawing.Point(465, 728)
        Me.lbl_身障_種.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障_種.Name = "lbl_身障_種"
        Me.lbl_身障_種.TabIndex = 91
        Me.Panel項目.Controls.Add(Me.lbl_身障_種)
        '
        'ctl_身障_種
        '
        Me.ctl_身障_種.Tag = "身障_種,varchar"
        Me.ctl_身障_種.Location = New System.Drawing.Point(650, 725)
        Me.ctl_身障_種.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障_種.Name = "ctl_身障_種"
        Me.ctl_身障_種.TabIndex = 92
        Me.Panel項目.Controls.Add(Me.ctl_身障_種)
        '
        'lbl_身障_等級
        '
        Me.lbl_身障_等級.Text = "身体障害 等級"
        Me.lbl_身障_等級.Location = New System.Drawing.Point(5, 758)
        Me.lbl_身障_等級.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障_等級.Name = "lbl_身障_等級"
        Me.lbl_身障_等級.TabIndex = 93
        Me.Panel項目.Controls.Add(Me.lbl_身障_等級)
        '
        'ctl_身障_等級
        '
        Me.ctl_身障_等級.Tag = "身障_等級,varchar"
        Me.ctl_身障_等級.Location = New System.Drawing.Point(190, 755)
        Me.ctl_身障_等級.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障_等級.Name = "ctl_身障_等級"
        Me.ctl_身障_等級.TabIndex = 94
        Me.Panel項目.Controls.Add(Me.ctl_身障_等級)
        '
        'lbl_療育
        '
        Me.lbl_療育.Text = "療育"
        Me.lbl_療育.Location = New System.Drawing.Point(465, 758)
        Me.lbl_療育.Size = New System.Drawing.Size(180, 18)
        Me.lbl_療育.Name = "lbl_療育"
        Me.lbl_療育.TabIndex = 95
        Me.Panel項目.Controls.Add(Me.lbl_療育)
        '
        'ctl_療育
        '
        Me.ctl_療育.Tag = "療育,varchar"
        Me.ctl_療育.Location = New System.Drawing.Point(650, 755)
        Me.ctl_療育.Size = New System.Drawing.Size(250, 20)
        Me.ctl_療育.Name = "ctl_療育"
        Me.ctl_療育.TabIndex = 96
        Me.Panel項目.Controls.Add(Me.ctl_療育)
        '
        'lbl_精神
        '
        Me.lbl_精神.Text = "精神"
        Me.lbl_精神.Location = New System.Drawing.Point(5, 788)
        Me.lbl_精神.Size = New System.Drawing.Size(180, 18)
        Me.lbl_精神.Name = "lbl_精神"
        Me.lbl_精神.TabIndex = 97
        Me.Panel項目.Controls.Add(Me.lbl_精神)
        '
        'ctl_精神
        '
        Me.ctl_精神.Tag = "精神,varchar"
        Me.ctl_精神.Location = New System.Drawing.Point(190, 785)
        Me.ctl_精神.Size = New System.Drawing.Size(250, 20)
        Me.ctl_精神.Name = "ctl_精神"
        Me.ctl_精神.TabIndex = 98
        Me.Panel項目.Controls.Add(Me.ctl_精神)
        '
        'lbl_難病
        '
        Me.lbl_難病.Text = "難病"
        Me.lbl_難病.Location = New System.Drawing.Point(465, 788)
        Me.lbl_難病.Size = New System.Drawing.Size(180, 18)
        Me.lbl_難病.Name = "lbl_難病"
        Me.lbl_難病.TabIndex = 99
        Me.Panel項目.Controls.Add(Me.lbl_難病)
        '
        'ctl_難病
        '
        Me.ctl_難病.Tag = "難病,varchar"
        Me.ctl_難病.Location = New System.Drawing.Point(650, 785)
        Me.ctl_難病.Size = New System.Drawing.Size(250, 20)
        Me.ctl_難病.Name = "ctl_難病"
        Me.ctl_難病.TabIndex = 100
        Me.Panel項目.Controls.Add(Me.ctl_難病)
        '
        'lbl_障害_その他
        '
        Me.lbl_障害_その他.Text = "障害 その他"
        Me.lbl_障害_その他.Location = New System.Drawing.Point(5, 818)
        Me.lbl_障害_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_障害_その他.Name = "lbl_障害_その他"
        Me.lbl_障害_その他.TabIndex = 101
        Me.Panel項目.Controls.Add(Me.lbl_障害_その他)
        '
        'ctl_障害_その他
        '
        Me.ctl_障害_その他.Tag = "障害_その他,varchar"
        Me.ctl_障害_その他.Location = New System.Drawing.Point(190, 815)
        Me.ctl_障害_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_障害_その他.Name = "ctl_障害_その他"
        Me.ctl_障害_その他.TabIndex = 102
        Me.Panel項目.Controls.Add(Me.ctl_障害_その他)
        '
        'lbl_住居環境
        '
        Me.lbl_住居環境.Text = "住居環境"
        Me.lbl_住居環境.Location = New System.Drawing.Point(465, 818)
        Me.lbl_住居環境.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住居環境.Name = "lbl_住居環境"
        Me.lbl_住居環境.TabIndex = 103
        Me.Panel項目.Controls.Add(Me.lbl_住居環境)
        '
        'ctl_住居環境
        '
        Me.ctl_住居環境.Tag = "住居環境,varchar"
        Me.ctl_住居環境.Location = New System.Drawing.Point(650, 815)
        Me.ctl_住居環境.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住居環境.Name = "ctl_住居環境"
        Me.ctl_住居環境.TabIndex = 104
        Me.Panel項目.Controls.Add(Me.ctl_住居環境)
        '
        'lbl_住居状況
        '
        Me.lbl_住居状況.Text = "住居状況"
        Me.lbl_住居状況.Location = New System.Drawing.Point(5, 848)
        Me.lbl_住居状況.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住居状況.Name = "lbl_住居状況"
        Me.lbl_住居状況.TabIndex = 105
        Me.Panel項目.Controls.Add(Me.lbl_住居状況)
        '
        'ctl_住居状況
        '
        Me.ctl_住居状況.Tag = "住居状況,varchar"
        Me.ctl_住居状況.Location = New System.Drawing.Point(190, 845)
        Me.ctl_住居状況.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住居状況.Name = "ctl_住居状況"
        Me.ctl_住居状況.TabIndex = 106
        Me.Panel項目.Controls.Add(Me.ctl_住居状況)
        '
        'ctl_自室の有無
        '
        Me.ctl_自室の有無.Text = "自室あり"
        Me.ctl_自室の有無.Tag = "自室の有無,bit"
        Me.ctl_自室の有無.Location = New System.Drawing.Point(650, 845)
        Me.ctl_自室の有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_自室の有無.Name = "ctl_自室の有無"
        Me.ctl_自室の有無.TabIndex = 107
        Me.Panel項目.Controls.Add(Me.ctl_自室の有無)
        '
        'lbl_階数
        '
        Me.lbl_階数.Text = "階数"
        Me.lbl_階数.Location = New System.Drawing.Point(5, 878)
        Me.lbl_階数.Size = New System.Drawing.Size(180, 18)
        Me.lbl_階数.Name = "lbl_階数"
        Me.lbl_階数.TabIndex = 108
        Me.Panel項目.Controls.Add(Me.lbl_階数)
        '
        'ctl_階数
        '
        Me.ctl_階数.Tag = "階数,varchar"
        Me.ctl_階数.Location = New System.Drawing.Point(190, 875)
        Me.ctl_階数.Size = New System.Drawing.Size(250, 20)
        Me.ctl_階数.Name = "ctl_階数"
        Me.ctl_階数.TabIndex = 109
        Me.Panel項目.Controls.Add(Me.ctl_階数)
        '
        'ctl_住宅改修の有無
        '
        Me.ctl_住宅改修の有無.Text = "住宅改修あり"
        Me.ctl_住宅改修の有無.Tag = "住宅改修の有無,bit"
        Me.ctl_住宅改修の有無.Location = New System.Drawing.Point(650, 875)
        Me.ctl_住宅改修の有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住宅改修の有無.Name = "ctl_住宅改修の有無"
        Me.ctl_住宅改修の有無.TabIndex = 110
        Me.Panel項目.Controls.Add(Me.ctl_住宅改修の有無)
        '
        'ctl_国民年金
        '
        Me.ctl_国民年金.Text = "国民年金"
        Me.ctl_国民年金.Tag = "国民年金,bit"
        Me.ctl_国民年金.Location = New System.Drawing.Point(190, 905)
        Me.ctl_国民年金.Size = New System.Drawing.Size(250, 20)
        Me.ctl_国民年金.Name = "ctl_国民年金"
        Me.ctl_国民年金.TabIndex = 111
        Me.Panel項目.Controls.Add(Me.ctl_国民年金)
        '
        'ctl_厚生年金
        '
        Me.ctl_厚生年金.Text = "厚生年金"
        Me.ctl_厚生年金.Tag = "厚生年金,bit"
        Me.ctl_厚生年金.Location = New System.Drawing.Point(650, 905)
        Me.ctl_厚生年金.Size = New System.Drawing.Size(250, 20)
        Me.ctl_厚生年金.Name = "ctl_厚生年金"
        Me.ctl_厚生年金.TabIndex = 112
        Me.Panel項目.Controls.Add(Me.ctl_厚生年金)
        '
        'ctl_障害年金
        '
        Me.ctl_障害年金.Text = "障害年金"
        Me.ctl_障害年金.Tag = "障害年金,bit"
        Me.ctl_障害年金.Location = New System.Drawing.Point(190, 935)
        Me.ctl_障害年金.Size = New System.Drawing.Size(250, 20)
        Me.ctl_障害年金.Name = "ctl_障害年金"
        Me.ctl_障害年金.TabIndex = 113
        Me.Panel項目.Controls.Add(Me.ctl_障害年金)
        '
        'ctl_生活保護
        '
        Me.ctl_生活保護.Text = "生活保護"
        Me.ctl_生活保護.Tag = "生活保護,bit"
        Me.ctl_生活保護.Location = New System.Drawing.Point(650, 935)
        Me.ctl_生活保護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_生活保護.Name = "ctl_生活保護"
        Me.ctl_生活保護.TabIndex = 114
        Me.Panel項目.Controls.Add(Me.ctl_生活保護)
        '
        'lbl_経済状況_その他
        '
        Me.lbl_経済状況_その他.Text = "経済状況 その他"
        Me.lbl_経済状況_その他.Location = New System.Drawing.Point(5, 968)
        Me.lbl_経済状況_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_経済状況_その他.Name = "lbl_経済状況_その他"
        Me.lbl_経済状況_その他.TabIndex = 115
        Me.Panel項目.Controls.Add(Me.lbl_経済状況_その他)
        '
        'ctl_経済状況_その他
        '
        Me.ctl_経済状況_その他.Tag = "経済状況_その他,varchar"
        Me.ctl_経済状況_その他.Location = New System.Drawing.Point(190, 965)
        Me.ctl_経済状況_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_経済状況_その他.Name = "ctl_経済状況_その他"
        Me.ctl_経済状況_その他.TabIndex = 116
        Me.Panel項目.Controls.Add(Me.ctl_経済状況_その他)
        '
        'btn連絡先1から複写_1
        '
        Me.btn連絡先1から複写_1.Text = "連絡先1から複写"
        Me.btn連絡先1から複写_1.Location = New System.Drawing.Point(465, 965)
        Me.btn連絡先1から複写_1.Size = New System.Drawing.Size(180, 24)
        Me.btn連絡先1から複写_1.Name = "btn連絡先1から複写_1"
        Me.btn連絡先1から複写_1.TabIndex = 117
        Me.Panel項目.Controls.Add(Me.btn連絡先1から複写_1)
        '
        'lbl_txt来所者氏名
        '
        Me.lbl_txt来所者氏名.Text = "来所者 氏名"
        Me.lbl_txt来所者氏名.Location = New System.Drawing.Point(5, 998)
        Me.lbl_txt来所者氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt来所者氏名.Name = "lbl_txt来所者氏名"
        Me.lbl_txt来所者氏名.TabIndex = 118
        Me.Panel項目.Controls.Add(Me.lbl_txt来所者氏名)
        '
        'txt来所者氏名
        '
        Me.txt来所者氏名.Tag = "来所者_氏名,varchar"
        Me.txt来所者氏名.Location = New System.Drawing.Point(190, 995)
        Me.txt来所者氏名.Size = New System.Drawing.Size(250, 20)
        Me.txt来所者氏名.Name = "txt来所者氏名"
        Me.txt来所者氏名.TabIndex = 119
        Me.Panel項目.Controls.Add(Me.txt来所者氏名)
        '
        'lbl_txt来所者続柄
        '
        Me.lbl_txt来所者続柄.Text = "来所者 続柄"
        Me.lbl_txt来所者続柄.Location = New System.Drawing.Point(465, 998)
        Me.lbl_txt来所者続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt来所者続柄.Name = "lbl_txt来所者続柄"
        Me.lbl_txt来所者続柄.TabIndex = 120
        Me.Panel項目.Controls.Add(Me.lbl_txt来所者続柄)
        '
        'txt来所者続柄
        '
        Me.txt来所者続柄.Tag = "来所者_続柄,varchar"
        Me.txt来所者続柄.Location = New System.Drawing.Point(650, 995)
        Me.txt来所者続柄.Size = New System.Drawing.Size(250, 20)
        Me.txt来所者続柄.Name = "txt来所者続柄"
        Me.txt来所者続柄.TabIndex = 121
        Me.Panel項目.Controls.Add(Me.txt来所者続柄)
        '
        'lbl_zip来所者
        '
        Me.lbl_zip来所者.Text = "来所者 郵便番号"
        Me.lbl_zip来所者.Location = New System.Drawing.Point(5, 1028)
        Me.lbl_zip来所者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip来所者.Name = "lbl_zip来所者"
        Me.lbl_zip来所者.TabIndex = 122
        Me.Panel項目.Controls.Add(Me.lbl_zip来所者)
        '
        'zip来所者
        '
        Me.zip来所者.Tag = "来所者住所_郵便番号,varchar"
        Me.zip来所者.Location = New System.Drawing.Point(190, 1025)
        Me.zip来所者.Size = New System.Drawing.Size(150, 24)
        Me.zip来所者.Name = "zip来所者"
        Me.zip来所者.TabIndex = 123
        Me.Panel項目.Controls.Add(Me.zip来所者)
        '
        'lbl_hist来所者_都道府県
        '
        Me.lbl_hist来所者_都道府県.Text = "来所者 都道府県"
        Me.lbl_hist来所者_都道府県.Location = New System.Drawing.Point(465, 1028)
        Me.lbl_hist来所者_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist来所者_都道府県.Name = "lbl_hist来所者_都道府県"
        Me.lbl_hist来所者_都道府県.TabIndex = 124
        Me.Panel項目.Controls.Add(Me.lbl_hist来所者_都道府県)
        '
        'hist来所者_都道府県
        '
        Me.hist来所者_都道府県.Tag = "来所者住所_都道府県,varchar"
        Me.hist来所者_都道府県.Location = New System.Drawing.Point(650, 1025)
        Me.hist来所者_都道府県.Size = New System.Drawing.Size(250, 24)
        Me.hist来所者_都道府県.Name = "hist来所者_都道府県"
        Me.hist来所者_都道府県.TabIndex = 125
        Me.Panel項目.Controls.Add(Me.hist来所者_都道府県)
        '
        'lbl_hist来所者_市区町村
        '
        Me.lbl_hist来所者_市区町村.Text = "来所者 市区町村"
        Me.lbl_hist来所者_市区町村.Location = New System.Drawing.Point(5, 1058)
        Me.lbl_hist来所者_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist来所者_市区町村.Name = "lbl_hist来所者_市区町村"
        Me.lbl_hist来所者_市区町村.TabIndex = 126
        Me.Panel項目.Controls.Add(Me.lbl_hist来所者_市区町村)
        '
        'hist来所者_市区町村
        '
        Me.hist来所者_市区町村.Tag = "来所者住所_市区町村,varchar"
        Me.hist来所者_市区町村.Location = New System.Drawing.Point(190, 1055)
        Me.hist来所者_市区町村.Size = New System.Drawing.Size(250, 24)
        Me.hist来所者_市区町村.Name = "hist来所者_市区町村"
        Me.hist来所者_市区町村.TabIndex = 127
        Me.Panel項目.Controls.Add(Me.hist来所者_市区町村)
        '
        'lbl_txt来所者住所
        '
        Me.lbl_txt来所者住所.Text = "来所者 住所"
        Me.lbl_txt来所者住所.Location = New System.Drawing.Point(465, 1058)
        Me.lbl_txt来所者住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt来所者住所.Name = "lbl_txt来所者住所"
        Me.lbl_txt来所者住所.TabIndex = 128
        Me.Panel項目.Controls.Add(Me.lbl_txt来所者住所)
        '
        'txt来所者住所
        '
        Me.txt来所者住所.Tag = "来所者_住所,varchar"
        Me.txt来所者住所.Location = New System.Drawing.Point(650, 1055)
        Me.txt来所者住所.Size = New System.Drawing.Size(250, 20)
        Me.txt来所者住所.Name = "txt来所者住所"
        Me.txt来所者住所.TabIndex = 129
        Me.Panel項目.Controls.Add(Me.txt来所者住所)
        '
        'lbl_txt来所者TEL
        '
        Me.lbl_txt来所者TEL.Text = "来所者 TEL"
        Me.lbl_txt来所者TEL.Location = New System.Drawing.Point(5, 1088)
        Me.lbl_txt来所者TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt来所者TEL.Name = "lbl_txt来所者TEL"
        Me.lbl_txt来所者TEL.TabIndex = 130
        Me.Panel項目.Controls.Add(Me.lbl_txt来所者TEL)
        '
        'txt来所者TEL
        '
        Me.txt来所者TEL.Tag = "来所者_TEL,varchar"
        Me.txt来所者TEL.Location = New System.Drawing.Point(190, 1085)
        Me.txt来所者TEL.Size = New System.Drawing.Size(250, 20)
        Me.txt来所者TEL.Name = "txt来所者TEL"
        Me.txt来所者TEL.TabIndex = 131
        Me.Panel項目.Controls.Add(Me.txt来所者TEL)
        '
        'btn連絡先1から複写_2
        '
        Me.btn連絡先1から複写_2.Text = "連絡先1から複写"
        Me.btn連絡先1から複写_2.Location = New System.Drawing.Point(465, 1085)
        Me.btn連絡先1から複写_2.Size = New System.Drawing.Size(180, 24)
        Me.btn連絡先1から複写_2.Name = "btn連絡先1から複写_2"
        Me.btn連絡先1から複写_2.TabIndex = 132
        Me.Panel項目.Controls.Add(Me.btn連絡先1から複写_2)
        '
        'lbl_txt連絡先1_氏名
        '
        Me.lbl_txt連絡先1_氏名.Text = "緊急連絡先1 氏名"
        Me.lbl_txt連絡先1_氏名.Location = New System.Drawing.Point(5, 1118)
        Me.lbl_txt連絡先1_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先1_氏名.Name = "lbl_txt連絡先1_氏名"
        Me.lbl_txt連絡先1_氏名.TabIndex = 133
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先1_氏名)
        '
        'txt連絡先1_氏名
        '
        Me.txt連絡先1_氏名.Tag = "緊急1_氏名,varchar"
        Me.txt連絡先1_氏名.Location = New System.Drawing.Point(190, 1115)
        Me.txt連絡先1_氏名.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先1_氏名.Name = "txt連絡先1_氏名"
        Me.txt連絡先1_氏名.TabIndex = 134
        Me.Panel項目.Controls.Add(Me.txt連絡先1_氏名)
        '
        'lbl_txt連絡先1_続柄
        '
        Me.lbl_txt連絡先1_続柄.Text = "緊急連絡先1 続柄"
        Me.lbl_txt連絡先1_続柄.Location = New System.Drawing.Point(465, 1118)
        Me.lbl_txt連絡先1_続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先1_続柄.Name = "lbl_txt連絡先1_続柄"
        Me.lbl_txt連絡先1_続柄.TabIndex = 135
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先1_続柄)
        '
        'txt連絡先1_続柄
        '
        Me.txt連絡先1_続柄.Tag = "緊急1_続柄,varchar"
        Me.txt連絡先1_続柄.Location = New System.Drawing.Point(650, 1115)
        Me.txt連絡先1_続柄.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先1_続柄.Name = "txt連絡先1_続柄"
        Me.txt連絡先1_続柄.TabIndex = 136
        Me.Panel項目.Controls.Add(Me.txt連絡先1_続柄)
        '
        'lbl_zip緊急連絡先1
        '
        Me.lbl_zip緊急連絡先1.Text = "緊急連絡先1 郵便番号"
        Me.lbl_zip緊急連絡先1.Location = New System.Drawing.Point(5, 1148)
        Me.lbl_zip緊急連絡先1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip緊急連絡先1.Name = "lbl_zip緊急連絡先1"
        Me.lbl_zip緊急連絡先1.TabIndex = 137
        Me.Panel項目.Controls.Add(Me.lbl_zip緊急連絡先1)
        '
        'zip緊急連絡先1
        '
        Me.zip緊急連絡先1.Tag = "緊急1住所_郵便番号,varchar"
        Me.zip緊急連絡先1.Location = New System.Drawing.Point(190, 1145)
        Me.zip緊急連絡先1.Size = New System.Drawing.Size(150, 24)
        Me.zip緊急連絡先1.Name = "zip緊急連絡先1"
        Me.zip緊急連絡先1.TabIndex = 138
        Me.Panel項目.Controls.Add(Me.zip緊急連絡先1)
        '
        'lbl_hist緊急連絡先1_都道府県
        '
        Me.lbl_hist緊急連絡先1_都道府県.Text = "緊急連絡先1 都道府県"
        Me.lbl_hist緊急連絡先1_都道府県.Location = New System.Drawing.Point(465, 1148)
        Me.lbl_hist緊急連絡先1_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist緊急連絡先1_都道府県.Name = "lbl_hist緊急連絡先1_都道府県"
        Me.lbl_hist緊急連絡先1_都道府県.TabIndex = 139
        Me.Panel項目.Controls.Add(Me.lbl_hist緊急連絡先1_都道府県)
        '
        'hist緊急連絡先1_都道府県
        '
        Me.hist緊急連絡先1_都道府県.Tag = "緊急1住所_都道府県,varchar"
        Me.hist緊急連絡先1_都道府県.Location = New System.Drawing.Point(650, 1145)
        Me.hist緊急連絡先1_都道府県.Size = New System.Drawing.Size(250, 24)
        Me.hist緊急連絡先1_都道府県.Name = "hist緊急連絡先1_都道府県"
        Me.hist緊急連絡先1_都道府県.TabIndex = 140
        Me.Panel項目.Controls.Add(Me.hist緊急連絡先1_都道府県)
        '
        'lbl_hist緊急連絡先1_市区町村
        '
        Me.lbl_hist緊急連絡先1_市区町村.Text = "緊急連絡先1 市区町村"
        Me.lbl_hist緊急連絡先1_市区町村.Location = New System.Drawing.Point(5, 1178)
        Me.lbl_hist緊急連絡先1_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist緊急連絡先1_市区町村.Name = "lbl_hist緊急連絡先1_市区町村"
        Me.lbl_hist緊急連絡先1_市区町村.TabIndex = 141
        Me.Panel項目.Controls.Add(Me.lbl_hist緊急連絡先1_市区町村)
        '
        'hist緊急連絡先1_市区町村
        '
        Me.hist緊急連絡先1_市区町村.Tag = "緊急1住所_市区町村,varchar"
        Me.hist緊急連絡先1_市区町村.Location = New System.Drawing.Point(190, 1175)
        Me.hist緊急連絡先1_市区町村.Size = New System.Drawing.Size(250, 24)
        Me.hist緊急連絡先1_市区町村.Name = "hist緊急連絡先1_市区町村"
        Me.hist緊急連絡先1_市区町村.TabIndex = 142
        Me.Panel項目.Controls.Add(Me.hist緊急連絡先1_市区町村)
        '
        'lbl_txt連絡先1_住所
        '
        Me.lbl_txt連絡先1_住所.Text = "緊急連絡先1 住所"
        Me.lbl_txt連絡先1_住所.Location = New System.Drawing.Point(465, 1178)
        Me.lbl_txt連絡先1_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先1_住所.Name = "lbl_txt連絡先1_住所"
        Me.lbl_txt連絡先1_住所.TabIndex = 143
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先1_住所)
        '
        'txt連絡先1_住所
        '
        Me.txt連絡先1_住所.Tag = "緊急1_住所,varchar"
        Me.txt連絡先1_住所.Location = New System.Drawing.Point(650, 1175)
        Me.txt連絡先1_住所.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先1_住所.Name = "txt連絡先1_住所"
        Me.txt連絡先1_住所.TabIndex = 144
        Me.Panel項目.Controls.Add(Me.txt連絡先1_住所)
        '
        'lbl_txt連絡先1_TEL
        '
        Me.lbl_txt連絡先1_TEL.Text = "緊急連絡先1 TEL"
        Me.lbl_txt連絡先1_TEL.Location = New System.Drawing.Point(5, 1208)
        Me.lbl_txt連絡先1_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先1_TEL.Name = "lbl_txt連絡先1_TEL"
        Me.lbl_txt連絡先1_TEL.TabIndex = 145
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先1_TEL)
        '
        'txt連絡先1_TEL
        '
        Me.txt連絡先1_TEL.Tag = "緊急1_TEL,varchar"
        Me.txt連絡先1_TEL.Location = New System.Drawing.Point(190, 1205)
        Me.txt連絡先1_TEL.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先1_TEL.Name = "txt連絡先1_TEL"
        Me.txt連絡先1_TEL.TabIndex = 146
        Me.Panel項目.Controls.Add(Me.txt連絡先1_TEL)
        '
        'btn連絡先2から複写
        '
        Me.btn連絡先2から複写.Text = "連絡先2から複写"
        Me.btn連絡先2から複写.Location = New System.Drawing.Point(465, 1205)
        Me.btn連絡先2から複写.Size = New System.Drawing.Size(180, 24)
        Me.btn連絡先2から複写.Name = "btn連絡先2から複写"
        Me.btn連絡先2から複写.TabIndex = 147
        Me.Panel項目.Controls.Add(Me.btn連絡先2から複写)
        '
        'lbl_txt連絡先2_氏名
        '
        Me.lbl_txt連絡先2_氏名.Text = "緊急連絡先2 氏名"
        Me.lbl_txt連絡先2_氏名.Location = New System.Drawing.Point(5, 1238)
        Me.lbl_txt連絡先2_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先2_氏名.Name = "lbl_txt連絡先2_氏名"
        Me.lbl_txt連絡先2_氏名.TabIndex = 148
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先2_氏名)
        '
        'txt連絡先2_氏名
        '
        Me.txt連絡先2_氏名.Tag = "緊急2_氏名,varchar"
        Me.txt連絡先2_氏名.Location = New System.Drawing.Point(190, 1235)
        Me.txt連絡先2_氏名.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先2_氏名.Name = "txt連絡先2_氏名"
        Me.txt連絡先2_氏名.TabIndex = 149
        Me.Panel項目.Controls.Add(Me.txt連絡先2_氏名)
        '
        'lbl_txt連絡先2_続柄
        '
        Me.lbl_txt連絡先2_続柄.Text = "緊急連絡先2 続柄"
        Me.lbl_txt連絡先2_続柄.Location = New System.Drawing.Point(465, 1238)
        Me.lbl_txt連絡先2_続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先2_続柄.Name = "lbl_txt連絡先2_続柄"
        Me.lbl_txt連絡先2_続柄.TabIndex = 150
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先2_続柄)
        '
        'txt連絡先2_続柄
        '
        Me.txt連絡先2_続柄.Tag = "緊急2_続柄,varchar"
        Me.txt連絡先2_続柄.Location = New System.Drawing.Point(650, 1235)
        Me.txt連絡先2_続柄.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先2_続柄.Name = "txt連絡先2_続柄"
        Me.txt連絡先2_続柄.TabIndex = 151
        Me.Panel項目.Controls.Add(Me.txt連絡先2_続柄)
        '
        'lbl_zip緊急連絡先2
        '
        Me.lbl_zip緊急連絡先2.Text = "緊急連絡先2 郵便番号"
        Me.lbl_zip緊急連絡先2.Location = New System.Drawing.Point(5, 1268)
        Me.lbl_zip緊急連絡先2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip緊急連絡先2.Name = "lbl_zip緊急連絡先2"
        Me.lbl_zip緊急連絡先2.TabIndex = 152
        Me.Panel項目.Controls.Add(Me.lbl_zip緊急連絡先2)
        '
        'zip緊急連絡先2
        '
        Me.zip緊急連絡先2.Tag = "緊急2住所_郵便番号,varchar"
        Me.zip緊急連絡先2.Location = New System.Drawing.Point(190, 1265)
        Me.zip緊急連絡先2.Size = New System.Drawing.Size(150, 24)
        Me.zip緊急連絡先2.Name = "zip緊急連絡先2"
        Me.zip緊急連絡先2.TabIndex = 153
        Me.Panel項目.Controls.Add(Me.zip緊急連絡先2)
        '
        'lbl_hist緊急連絡先2_都道府県
        '
        Me.lbl_hist緊急連絡先2_都道府県.Text = "緊急連絡先2 都道府県"
        Me.lbl_hist緊急連絡先2_都道府県.Location = New System.Drawing.Point(465, 1268)
        Me.lbl_hist緊急連絡先2_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist緊急連絡先2_都道府県.Name = "lbl_hist緊急連絡先2_都道府県"
        Me.lbl_hist緊急連絡先2_都道府県.TabIndex = 154
        Me.Panel項目.Controls.Add(Me.lbl_hist緊急連絡先2_都道府県)
        '
        'hist緊急連絡先2_都道府県
        '
        Me.hist緊急連絡先2_都道府県.Tag = "緊急2住所_都道府県,varchar"
        Me.hist緊急連絡先2_都道府県.Location = New System.Drawing.Point(650, 1265)
        Me.hist緊急連絡先2_都道府県.Size = New System.Drawing.Size(250, 24)
        Me.hist緊急連絡先2_都道府県.Name = "hist緊急連絡先2_都道府県"
        Me.hist緊急連絡先2_都道府県.TabIndex = 155
        Me.Panel項目.Controls.Add(Me.hist緊急連絡先2_都道府県)
        '
        'lbl_hist緊急連絡先2_市区町村
        '
        Me.lbl_hist緊急連絡先2_市区町村.Text = "緊急連絡先2 市区町村"
        Me.lbl_hist緊急連絡先2_市区町村.Location = New System.Drawing.Point(5, 1298)
        Me.lbl_hist緊急連絡先2_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist緊急連絡先2_市区町村.Name = "lbl_hist緊急連絡先2_市区町村"
        Me.lbl_hist緊急連絡先2_市区町村.TabIndex = 156
        Me.Panel項目.Controls.Add(Me.lbl_hist緊急連絡先2_市区町村)
        '
        'hist緊急連絡先2_市区町村
        '
        Me.hist緊急連絡先2_市区町村.Tag = "緊急2住所_市区町村,varchar"
        Me.hist緊急連絡先2_市区町村.Location = New System.Drawing.Point(190, 1295)
        Me.hist緊急連絡先2_市区町村.Size = New System.Drawing.Size(250, 24)
        Me.hist緊急連絡先2_市区町村.Name = "hist緊急連絡先2_市区町村"
        Me.hist緊急連絡先2_市区町村.TabIndex = 157
        Me.Panel項目.Controls.Add(Me.hist緊急連絡先2_市区町村)
        '
        'lbl_txt連絡先2_住所
        '
        Me.lbl_txt連絡先2_住所.Text = "緊急連絡先2 住所"
        Me.lbl_txt連絡先2_住所.Location = New System.Drawing.Point(465, 1298)
        Me.lbl_txt連絡先2_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先2_住所.Name = "lbl_txt連絡先2_住所"
        Me.lbl_txt連絡先2_住所.TabIndex = 158
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先2_住所)
        '
        'txt連絡先2_住所
        '
        Me.txt連絡先2_住所.Tag = "緊急2_住所,varchar"
        Me.txt連絡先2_住所.Location = New System.Drawing.Point(650, 1295)
        Me.txt連絡先2_住所.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先2_住所.Name = "txt連絡先2_住所"
        Me.txt連絡先2_住所.TabIndex = 159
        Me.Panel項目.Controls.Add(Me.txt連絡先2_住所)
        '
        'lbl_txt連絡先2_TEL
        '
        Me.lbl_txt連絡先2_TEL.Text = "緊急連絡先2 TEL"
        Me.lbl_txt連絡先2_TEL.Location = New System.Drawing.Point(5, 1328)
        Me.lbl_txt連絡先2_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt連絡先2_TEL.Name = "lbl_txt連絡先2_TEL"
        Me.lbl_txt連絡先2_TEL.TabIndex = 160
        Me.Panel項目.Controls.Add(Me.lbl_txt連絡先2_TEL)
        '
        'txt連絡先2_TEL
        '
        Me.txt連絡先2_TEL.Tag = "緊急2_TEL,varchar"
        Me.txt連絡先2_TEL.Location = New System.Drawing.Point(190, 1325)
        Me.txt連絡先2_TEL.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先2_TEL.Name = "txt連絡先2_TEL"
        Me.txt連絡先2_TEL.TabIndex = 161
        Me.Panel項目.Controls.Add(Me.txt連絡先2_TEL)
        '
        'lbl_緊急3_氏名
        '
        Me.lbl_緊急3_氏名.Text = "緊急連絡先3 氏名"
        Me.lbl_緊急3_氏名.Location = New System.Drawing.Point(465, 1328)
        Me.lbl_緊急3_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3_氏名.Name = "lbl_緊急3_氏名"
        Me.lbl_緊急3_氏名.TabIndex = 162
        Me.Panel項目.Controls.Add(Me.lbl_緊急3_氏名)
        '
        'ctl_緊急3_氏名
        '
        Me.ctl_緊急3_氏名.Tag = "緊急3_氏名,varchar"
        Me.ctl_緊急3_氏名.Location = New System.Drawing.Point(650, 1325)
        Me.ctl_緊急3_氏名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3_氏名.Name = "ctl_緊急3_氏名"
        Me.ctl_緊急3_氏名.TabIndex = 163
        Me.Panel項目.Controls.Add(Me.ctl_緊急3_氏名)
        '
        'lbl_緊急3_続柄
        '
        Me.lbl_緊急3_続柄.Text = "緊急連絡先3 続柄"
        Me.lbl_緊急3_続柄.Location = New System.Drawing.Point(5, 1358)
        Me.lbl_緊急3_続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3_続柄.Name = "lbl_緊急3_続柄"
        Me.lbl_緊急3_続柄.TabIndex = 164
        Me.Panel項目.Controls.Add(Me.lbl_緊急3_続柄)
        '
        'ctl_緊急3_続柄
        '
        Me.ctl_緊急3_続柄.Tag = "緊急3_続柄,varchar"
        Me.ctl_緊急3_続柄.Location = New System.Drawing.Point(190, 1355)
        Me.ctl_緊急3_続柄.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3_続柄.Name = "ctl_緊急3_続柄"
        Me.ctl_緊急3_続柄.TabIndex = 165
        Me.Panel項目.Controls.Add(Me.ctl_緊急3_続柄)
        '
        'lbl_緊急3住所_郵便番号
        '
        Me.lbl_緊急3住所_郵便番号.Text = "緊急連絡先3 郵便番号"
        Me.lbl_緊急3住所_郵便番号.Location = New System.Drawing.Point(465, 1358)
        Me.lbl_緊急3住所_郵便番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3住所_郵便番号.Name = "lbl_緊急3住所_郵便番号"
        Me.lbl_緊急3住所_郵便番号.TabIndex = 166
        Me.Panel項目.Controls.Add(Me.lbl_緊急3住所_郵便番号)
        '
        'ctl_緊急3住所_郵便番号
        '
        Me.ctl_緊急3住所_郵便番号.Tag = "緊急3住所_郵便番号,varchar"
        Me.ctl_緊急3住所_郵便番号.Location = New System.Drawing.Point(650, 1355)
        Me.ctl_緊急3住所_郵便番号.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3住所_郵便番号.Name = "ctl_緊急3住所_郵便番号"
        Me.ctl_緊急3住所_郵便番号.TabIndex = 167
        Me.Panel項目.Controls.Add(Me.ctl_緊急3住所_郵便番号)
        '
        'lbl_緊急3住所_都道府県
        '
        Me.lbl_緊急3住所_都道府県.Text = "緊急連絡先3 都道府県"
        Me.lbl_緊急3住所_都道府県.Location = New System.Drawing.Point(5, 1388)
        Me.lbl_緊急3住所_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3住所_都道府県.Name = "lbl_緊急3住所_都道府県"
        Me.lbl_緊急3住所_都道府県.TabIndex = 168
        Me.Panel項目.Controls.Add(Me.lbl_緊急3住所_都道府県)
        '
        'ctl_緊急3住所_都道府県
        '
        Me.ctl_緊急3住所_都道府県.Tag = "緊急3住所_都道府県,varchar"
        Me.ctl_緊急3住所_都道府県.Location = New System.Drawing.Point(190, 1385)
        Me.ctl_緊急3住所_都道府県.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3住所_都道府県.Name = "ctl_緊急3住所_都道府県"
        Me.ctl_緊急3住所_都道府県.TabIndex = 169
        Me.Panel項目.Controls.Add(Me.ctl_緊急3住所_都道府県)
        '
        'lbl_緊急3住所_市区町村
        '
        Me.lbl_緊急3住所_市区町村.Text = "緊急連絡先3 市区町村"
        Me.lbl_緊急3住所_市区町村.Location = New System.Drawing.Point(465, 1388)
        Me.lbl_緊急3住所_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3住所_市区町村.Name = "lbl_緊急3住所_市区町村"
        Me.lbl_緊急3住所_市区町村.TabIndex = 170
        Me.Panel項目.Controls.Add(Me.lbl_緊急3住所_市区町村)
        '
        'ctl_緊急3住所_市区町村
        '
        Me.ctl_緊急3住所_市区町村.Tag = "緊急3住所_市区町村,varchar"
        Me.ctl_緊急3住所_市区町村.Location = New System.Drawing.Point(650, 1385)
        Me.ctl_緊急3住所_市区町村.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3住所_市区町村.Name = "ctl_緊急3住所_市区町村"
        Me.ctl_緊急3住所_市区町村.TabIndex = 171
        Me.Panel項目.Controls.Add(Me.ctl_緊急3住所_市区町村)
        '
        'lbl_緊急3_住所
        '
        Me.lbl_緊急3_住所.Text = "緊急連絡先3 住所"
        Me.lbl_緊急3_住所.Location = New System.Drawing.Point(5, 1418)
        Me.lbl_緊急3_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3_住所.Name = "lbl_緊急3_住所"
        Me.lbl_緊急3_住所.TabIndex = 172
        Me.Panel項目.Controls.Add(Me.lbl_緊急3_住所)
        '
        'ctl_緊急3_住所
        '
        Me.ctl_緊急3_住所.Tag = "緊急3_住所,varchar"
        Me.ctl_緊急3_住所.Location = New System.Drawing.Point(190, 1415)
        Me.ctl_緊急3_住所.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3_住所.Name = "ctl_緊急3_住所"
        Me.ctl_緊急3_住所.TabIndex = 173
        Me.Panel項目.Controls.Add(Me.ctl_緊急3_住所)
        '
        'lbl_緊急3_TEL
        '
        Me.lbl_緊急3_TEL.Text = "緊急連絡先3 TEL"
        Me.lbl_緊急3_TEL.Location = New System.Drawing.Point(465, 1418)
        Me.lbl_緊急3_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急3_TEL.Name = "lbl_緊急3_TEL"
        Me.lbl_緊急3_TEL.TabIndex = 174
        Me.Panel項目.Controls.Add(Me.lbl_緊急3_TEL)
        '
        'ctl_緊急3_TEL
        '
        Me.ctl_緊急3_TEL.Tag = "緊急3_TEL,varchar"
        Me.ctl_緊急3_TEL.Location = New System.Drawing.Point(650, 1415)
        Me.ctl_緊急3_TEL.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急3_TEL.Name = "ctl_緊急3_TEL"
        Me.ctl_緊急3_TEL.TabIndex = 175
        Me.Panel項目.Controls.Add(Me.ctl_緊急3_TEL)
        '
        'lbl_緊急4_氏名
        '
        Me.lbl_緊急4_氏名.Text = "緊急連絡先4 氏名"
        Me.lbl_緊急4_氏名.Location = New System.Drawing.Point(5, 1448)
        Me.lbl_緊急4_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4_氏名.Name = "lbl_緊急4_氏名"
        Me.lbl_緊急4_氏名.TabIndex = 176
        Me.Panel項目.Controls.Add(Me.lbl_緊急4_氏名)
        '
        'ctl_緊急4_氏名
        '
        Me.ctl_緊急4_氏名.Tag = "緊急4_氏名,varchar"
        Me.ctl_緊急4_氏名.Location = New System.Drawing.Point(190, 1445)
        Me.ctl_緊急4_氏名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4_氏名.Name = "ctl_緊急4_氏名"
        Me.ctl_緊急4_氏名.TabIndex = 177
        Me.Panel項目.Controls.Add(Me.ctl_緊急4_氏名)
        '
        'lbl_緊急4_続柄
        '
        Me.lbl_緊急4_続柄.Text = "緊急連絡先4 続柄"
        Me.lbl_緊急4_続柄.Location = New System.Drawing.Point(465, 1448)
        Me.lbl_緊急4_続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4_続柄.Name = "lbl_緊急4_続柄"
        Me.lbl_緊急4_続柄.TabIndex = 178
        Me.Panel項目.Controls.Add(Me.lbl_緊急4_続柄)
        '
        'ctl_緊急4_続柄
        '
        Me.ctl_緊急4_続柄.Tag = "緊急4_続柄,varchar"
        Me.ctl_緊急4_続柄.Location = New System.Drawing.Point(650, 1445)
        Me.ctl_緊急4_続柄.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4_続柄.Name = "ctl_緊急4_続柄"
        Me.ctl_緊急4_続柄.TabIndex = 179
        Me.Panel項目.Controls.Add(Me.ctl_緊急4_続柄)
        '
        'lbl_緊急4住所_郵便番号
        '
        Me.lbl_緊急4住所_郵便番号.Text = "緊急連絡先4 郵便番号"
        Me.lbl_緊急4住所_郵便番号.Location = New System.Drawing.Point(5, 1478)
        Me.lbl_緊急4住所_郵便番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4住所_郵便番号.Name = "lbl_緊急4住所_郵便番号"
        Me.lbl_緊急4住所_郵便番号.TabIndex = 180
        Me.Panel項目.Controls.Add(Me.lbl_緊急4住所_郵便番号)
        '
        'ctl_緊急4住所_郵便番号
        '
        Me.ctl_緊急4住所_郵便番号.Tag = "緊急4住所_郵便番号,varchar"
        Me.ctl_緊急4住所_郵便番号.Location = New System.Drawing.Point(190, 1475)
        Me.ctl_緊急4住所_郵便番号.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4住所_郵便番号.Name = "ctl_緊急4住所_郵便番号"
        Me.ctl_緊急4住所_郵便番号.TabIndex = 181
        Me.Panel項目.Controls.Add(Me.ctl_緊急4住所_郵便番号)
        '
        'lbl_緊急4住所_都道府県
        '
        Me.lbl_緊急4住所_都道府県.Text = "緊急連絡先4 都道府県"
        Me.lbl_緊急4住所_都道府県.Location = New System.Drawing.Point(465, 1478)
        Me.lbl_緊急4住所_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4住所_都道府県.Name = "lbl_緊急4住所_都道府県"
        Me.lbl_緊急4住所_都道府県.TabIndex = 182
        Me.Panel項目.Controls.Add(Me.lbl_緊急4住所_都道府県)
        '
        'ctl_緊急4住所_都道府県
        '
        Me.ctl_緊急4住所_都道府県.Tag = "緊急4住所_都道府県,varchar"
        Me.ctl_緊急4住所_都道府県.Location = New System.Drawing.Point(650, 1475)
        Me.ctl_緊急4住所_都道府県.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4住所_都道府県.Name = "ctl_緊急4住所_都道府県"
        Me.ctl_緊急4住所_都道府県.TabIndex = 183
        Me.Panel項目.Controls.Add(Me.ctl_緊急4住所_都道府県)
        '
        'lbl_緊急4住所_市区町村
        '
        Me.lbl_緊急4住所_市区町村.Text = "緊急連絡先4 市区町村"
        Me.lbl_緊急4住所_市区町村.Location = New System.Drawing.Point(5, 1508)
        Me.lbl_緊急4住所_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4住所_市区町村.Name = "lbl_緊急4住所_市区町村"
        Me.lbl_緊急4住所_市区町村.TabIndex = 184
        Me.Panel項目.Controls.Add(Me.lbl_緊急4住所_市区町村)
        '
        'ctl_緊急4住所_市区町村
        '
        Me.ctl_緊急4住所_市区町村.Tag = "緊急4住所_市区町村,varchar"
        Me.ctl_緊急4住所_市区町村.Location = New System.Drawing.Point(190, 1505)
        Me.ctl_緊急4住所_市区町村.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4住所_市区町村.Name = "ctl_緊急4住所_市区町村"
        Me.ctl_緊急4住所_市区町村.TabIndex = 185
        Me.Panel項目.Controls.Add(Me.ctl_緊急4住所_市区町村)
        '
        'lbl_緊急4_住所
        '
        Me.lbl_緊急4_住所.Text = "緊急連絡先4 住所"
        Me.lbl_緊急4_住所.Location = New System.Drawing.Point(465, 1508)
        Me.lbl_緊急4_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4_住所.Name = "lbl_緊急4_住所"
        Me.lbl_緊急4_住所.TabIndex = 186
        Me.Panel項目.Controls.Add(Me.lbl_緊急4_住所)
        '
        'ctl_緊急4_住所
        '
        Me.ctl_緊急4_住所.Tag = "緊急4_住所,varchar"
        Me.ctl_緊急4_住所.Location = New System.Drawing.Point(650, 1505)
        Me.ctl_緊急4_住所.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4_住所.Name = "ctl_緊急4_住所"
        Me.ctl_緊急4_住所.TabIndex = 187
        Me.Panel項目.Controls.Add(Me.ctl_緊急4_住所)
        '
        'lbl_緊急4_TEL
        '
        Me.lbl_緊急4_TEL.Text = "緊急連絡先4 TEL"
        Me.lbl_緊急4_TEL.Location = New System.Drawing.Point(5, 1538)
        Me.lbl_緊急4_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_緊急4_TEL.Name = "lbl_緊急4_TEL"
        Me.lbl_緊急4_TEL.TabIndex = 188
        Me.Panel項目.Controls.Add(Me.lbl_緊急4_TEL)
        '
        'ctl_緊急4_TEL
        '
        Me.ctl_緊急4_TEL.Tag = "緊急4_TEL,varchar"
        Me.ctl_緊急4_TEL.Location = New System.Drawing.Point(190, 1535)
        Me.ctl_緊急4_TEL.Size = New System.Drawing.Size(250, 20)
        Me.ctl_緊急4_TEL.Name = "ctl_緊急4_TEL"
        Me.ctl_緊急4_TEL.TabIndex = 189
        Me.Panel項目.Controls.Add(Me.ctl_緊急4_TEL)
        '
        'lbl_家族関係
        '
        Me.lbl_家族関係.Text = "家族関係"
        Me.lbl_家族関係.Location = New System.Drawing.Point(465, 1538)
        Me.lbl_家族関係.Size = New System.Drawing.Size(180, 18)
        Me.lbl_家族関係.Name = "lbl_家族関係"
        Me.lbl_家族関係.TabIndex = 190
        Me.Panel項目.Controls.Add(Me.lbl_家族関係)
        '
        'ctl_家族関係
        '
        Me.ctl_家族関係.Tag = "家族関係,varchar"
        Me.ctl_家族関係.Location = New System.Drawing.Point(650, 1535)
        Me.ctl_家族関係.Size = New System.Drawing.Size(250, 20)
        Me.ctl_家族関係.Name = "ctl_家族関係"
        Me.ctl_家族関係.TabIndex = 191
        Me.Panel項目.Controls.Add(Me.ctl_家族関係)
        '
        'lbl_家族図
        '
        Me.lbl_家族図.Text = "家族図"
        Me.lbl_家族図.Location = New System.Drawing.Point(5, 1568)
        Me.lbl_家族図.Size = New System.Drawing.Size(180, 18)
        Me.lbl_家族図.Name = "lbl_家族図"
        Me.lbl_家族図.TabIndex = 192
        Me.Panel項目.Controls.Add(Me.lbl_家族図)
        '
        'My家族図_画面用1
        '
        Me.My家族図_画面用1.Tag = "家族図,varchar"
        Me.My家族図_画面用1.Location = New System.Drawing.Point(190, 1565)
        Me.My家族図_画面用1.Size = New System.Drawing.Size(400, 280)
        Me.My家族図_画面用1.Name = "My家族図_画面用1"
        Me.My家族図_画面用1.TabIndex = 193
        Me.Panel項目.Controls.Add(Me.My家族図_画面用1)
        '
        'f予防計画書_基本情報1
        '
        Me.ClientSize = New System.Drawing.Size(960, 615)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予防計画書_基本情報1"
        Me.Text = "介護予防サービス・支援計画書 基本情報1"
        Me.Panel項目.ResumeLayout(False)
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
    Friend WithEvents My予防_計画書PageButton1 As FirstCareV5.My予防_計画書PageButton
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Date計画基準日 As System.Windows.Forms.Label
    Friend WithEvents Date計画基準日 As FirstCareV5.MyDate
    Friend WithEvents lbl_原案作成日 As System.Windows.Forms.Label
    Friend WithEvents ctl_原案作成日 As FirstCareV5.MyDate
    Friend WithEvents btn現在情報複写 As System.Windows.Forms.Button
    Friend WithEvents lbl_cmb申請区分 As System.Windows.Forms.Label
    Friend WithEvents cmb申請区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_保険者番号 As System.Windows.Forms.Label
    Friend WithEvents ctl_保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_被保険者番号 As System.Windows.Forms.Label
    Friend WithEvents ctl_被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_利用者氏名 As System.Windows.Forms.Label
    Friend WithEvents ctl_利用者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_フリガナ As System.Windows.Forms.Label
    Friend WithEvents ctl_フリガナ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Date生年月日 As System.Windows.Forms.Label
    Friend WithEvents Date生年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_txt年齢 As System.Windows.Forms.Label
    Friend WithEvents txt年齢 As System.Windows.Forms.TextBox
    Friend WithEvents rb男性 As System.Windows.Forms.RadioButton
    Friend WithEvents rb女性 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_zip本人 As System.Windows.Forms.Label
    Friend WithEvents zip本人 As FirstCareV5.MyYubin
    Friend WithEvents lbl_hist本人_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist本人_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_hist本人_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist本人_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_txt利用者住所 As System.Windows.Forms.Label
    Friend WithEvents txt利用者住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt利用者TEL As System.Windows.Forms.Label
    Friend WithEvents txt利用者TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt利用者FAX As System.Windows.Forms.Label
    Friend WithEvents txt利用者FAX As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmb作成担当者 As System.Windows.Forms.Label
    Friend WithEvents cmb作成担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_計画作成者_職種 As System.Windows.Forms.Label
    Friend WithEvents ctl_計画作成者_職種 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmb地域包括 As System.Windows.Forms.Label
    Friend WithEvents cmb地域包括 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_包括_電話番号 As System.Windows.Forms.Label
    Friend WithEvents ctl_包括_電話番号 As System.Windows.Forms.TextBox
    Friend WithEvents ctl_地域支援事業 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_支援事業所_名称 As System.Windows.Forms.Label
    Friend WithEvents ctl_支援事業所_名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmb計画作成事業所 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成事業所 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_支援事業所_住所 As System.Windows.Forms.Label
    Friend WithEvents ctl_支援事業所_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_支援事事業所_電話番号 As System.Windows.Forms.Label
    Friend WithEvents ctl_支援事事業所_電話番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_支援事事業所_FAX As System.Windows.Forms.Label
    Friend WithEvents ctl_支援事事業所_FAX As System.Windows.Forms.TextBox
    Friend WithEvents lbl_有効アセスメント方式 As System.Windows.Forms.Label
    Friend WithEvents ctl_有効アセスメント方式 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_アセスメント作成更新日 As System.Windows.Forms.Label
    Friend WithEvents ctl_アセスメント作成更新日 As FirstCareV5.MyDate
    Friend WithEvents ctl_初回 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_紹介 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_継続 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_初回作成日 As System.Windows.Forms.Label
    Friend WithEvents ctl_初回作成日 As FirstCareV5.MyDate
    Friend WithEvents lbl_date認定年月日 As System.Windows.Forms.Label
    Friend WithEvents date認定年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_相談日 As System.Windows.Forms.Label
    Friend WithEvents ctl_相談日 As FirstCareV5.MyDate
    Friend WithEvents lbl_契機 As System.Windows.Forms.Label
    Friend WithEvents ctl_契機 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_契機_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_契機_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_受付 As System.Windows.Forms.Label
    Friend WithEvents ctl_受付 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_作成担当者 As System.Windows.Forms.Label
    Friend WithEvents ctl_作成担当者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人の現況 As System.Windows.Forms.Label
    Friend WithEvents ctl_本人の現況 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人の現況_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_本人の現況_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_前回受付日 As System.Windows.Forms.Label
    Friend WithEvents ctl_前回受付日 As FirstCareV5.MyDate
    Friend WithEvents lbl_障害_自立度 As System.Windows.Forms.Label
    Friend WithEvents ctl_障害_自立度 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_認知_自立度 As System.Windows.Forms.Label
    Friend WithEvents ctl_認知_自立度 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cmb要介護度 As System.Windows.Forms.Label
    Friend WithEvents cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_前回介護度 As System.Windows.Forms.Label
    Friend WithEvents ctl_前回介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Date有効FROM As System.Windows.Forms.Label
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents lbl_Date有効TO As System.Windows.Forms.Label
    Friend WithEvents Date有効TO As FirstCareV5.MyDate
    Friend WithEvents lbl_身障_種 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障_種 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_身障_等級 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障_等級 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_療育 As System.Windows.Forms.Label
    Friend WithEvents ctl_療育 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_精神 As System.Windows.Forms.Label
    Friend WithEvents ctl_精神 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_難病 As System.Windows.Forms.Label
    Friend WithEvents ctl_難病 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_障害_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_障害_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_住居環境 As System.Windows.Forms.Label
    Friend WithEvents ctl_住居環境 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_住居状況 As System.Windows.Forms.Label
    Friend WithEvents ctl_住居状況 As System.Windows.Forms.TextBox
    Friend WithEvents ctl_自室の有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_階数 As System.Windows.Forms.Label
    Friend WithEvents ctl_階数 As System.Windows.Forms.TextBox
    Friend WithEvents ctl_住宅改修の有無 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_国民年金 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_厚生年金 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_障害年金 As System.Windows.Forms.CheckBox
    Friend WithEvents ctl_生活保護 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_経済状況_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_経済状況_その他 As System.Windows.Forms.TextBox
    Friend WithEvents btn連絡先1から複写_1 As System.Windows.Forms.Button
    Friend WithEvents lbl_txt来所者氏名 As System.Windows.Forms.Label
    Friend WithEvents txt来所者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt来所者続柄 As System.Windows.Forms.Label
    Friend WithEvents txt来所者続柄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_zip来所者 As System.Windows.Forms.Label
    Friend WithEvents zip来所者 As FirstCareV5.MyYubin
    Friend WithEvents lbl_hist来所者_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist来所者_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_hist来所者_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist来所者_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_txt来所者住所 As System.Windows.Forms.Label
    Friend WithEvents txt来所者住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt来所者TEL As System.Windows.Forms.Label
    Friend WithEvents txt来所者TEL As System.Windows.Forms.TextBox
    Friend WithEvents btn連絡先1から複写_2 As System.Windows.Forms.Button
    Friend WithEvents lbl_txt連絡先1_氏名 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先1_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt連絡先1_続柄 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先1_続柄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_zip緊急連絡先1 As System.Windows.Forms.Label
    Friend WithEvents zip緊急連絡先1 As FirstCareV5.MyYubin
    Friend WithEvents lbl_hist緊急連絡先1_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist緊急連絡先1_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_hist緊急連絡先1_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist緊急連絡先1_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_txt連絡先1_住所 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先1_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt連絡先1_TEL As System.Windows.Forms.Label
    Friend WithEvents txt連絡先1_TEL As System.Windows.Forms.TextBox
    Friend WithEvents btn連絡先2から複写 As System.Windows.Forms.Button
    Friend WithEvents lbl_txt連絡先2_氏名 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先2_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt連絡先2_続柄 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先2_続柄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_zip緊急連絡先2 As System.Windows.Forms.Label
    Friend WithEvents zip緊急連絡先2 As FirstCareV5.MyYubin
    Friend WithEvents lbl_hist緊急連絡先2_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist緊急連絡先2_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_hist緊急連絡先2_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist緊急連絡先2_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_txt連絡先2_住所 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先2_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txt連絡先2_TEL As System.Windows.Forms.Label
    Friend WithEvents txt連絡先2_TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3_氏名 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3_続柄 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3_続柄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3住所_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3住所_都道府県 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3住所_市区町村 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3_住所 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急3_TEL As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急3_TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4_氏名 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4_続柄 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4_続柄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4住所_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4住所_都道府県 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4住所_市区町村 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4_住所 As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_緊急4_TEL As System.Windows.Forms.Label
    Friend WithEvents ctl_緊急4_TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_家族関係 As System.Windows.Forms.Label
    Friend WithEvents ctl_家族関係 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_家族図 As System.Windows.Forms.Label
    Friend WithEvents My家族図_画面用1 As FirstCareV5.My家族図_画面用
End Class
