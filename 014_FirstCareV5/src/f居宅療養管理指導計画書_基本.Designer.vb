<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f居宅療養管理指導計画書_基本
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl_cmb主治医_病院名 = New System.Windows.Forms.Label()
        Me.lbl_txt医師名 = New System.Windows.Forms.Label()
        Me.lbl_zip主治医 = New System.Windows.Forms.Label()
        Me.lbl_hist都道府県_主治医 = New System.Windows.Forms.Label()
        Me.lbl_hist市区町村_主治医 = New System.Windows.Forms.Label()
        Me.lbl_txt住所１_主治医 = New System.Windows.Forms.Label()
        Me.lbl_tel主治医 = New System.Windows.Forms.Label()
        Me.lbl_fax主治医 = New System.Windows.Forms.Label()
        Me.lbl_cmb担当者 = New System.Windows.Forms.Label()
        Me.lbl_txt被保険者番号 = New System.Windows.Forms.Label()
        Me.lbl_zip本人 = New System.Windows.Forms.Label()
        Me.lbl_hist都道府県_本人 = New System.Windows.Forms.Label()
        Me.lbl_hist市区町村_本人 = New System.Windows.Forms.Label()
        Me.lbl_txt本人_住所_その他1 = New System.Windows.Forms.Label()
        Me.lbl_txt本人_住所_その他2 = New System.Windows.Forms.Label()
        Me.lbl_tel本人 = New System.Windows.Forms.Label()
        Me.lbl_cmb支援事業所名 = New System.Windows.Forms.Label()
        Me.lbl_Cmb要介護度 = New System.Windows.Forms.Label()
        Me.lbl_cmb保険者 = New System.Windows.Forms.Label()
        Me.lbl_Date有効FROM = New System.Windows.Forms.Label()
        Me.lbl_Date有効TO = New System.Windows.Forms.Label()
        Me.lbl_cmb事業所情報 = New System.Windows.Forms.Label()
        Me.lbl_zip自社 = New System.Windows.Forms.Label()
        Me.lbl_hist都道府県_自社 = New System.Windows.Forms.Label()
        Me.lbl_hist市区町村_自社 = New System.Windows.Forms.Label()
        Me.lbl_txt自社_住所_その他1 = New System.Windows.Forms.Label()
        Me.lbl_txt自社_住所_その他2 = New System.Windows.Forms.Label()
        Me.lbl_tel自社 = New System.Windows.Forms.Label()
        Me.lbl_fax自社 = New System.Windows.Forms.Label()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My居宅療養管理指導_計画書PageButton1 = New FirstCareV5.My居宅療養管理指導_計画書PageButton()
        Me.btn切り替え = New FirstCareV5.MyButton()
        Me.cmb主治医_病院名 = New System.Windows.Forms.ComboBox()
        Me.btn複写 = New System.Windows.Forms.Button()
        Me.btn主治医 = New System.Windows.Forms.Button()
        Me.btn歯科医 = New System.Windows.Forms.Button()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.zip本人 = New FirstCareV5.MyYubin()
        Me.hist都道府県_本人 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_本人 = New FirstCareV5.MyHistoryCombo()
        Me.txt本人_住所_その他1 = New System.Windows.Forms.TextBox()
        Me.txt本人_住所_その他2 = New System.Windows.Forms.TextBox()
        Me.tel本人 = New FirstCareV5.MyTel()
        Me.txt医師名 = New System.Windows.Forms.TextBox()
        Me.zip主治医 = New FirstCareV5.MyYubin()
        Me.hist都道府県_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_主治医 = New System.Windows.Forms.TextBox()
        Me.tel主治医 = New FirstCareV5.MyTel()
        Me.fax主治医 = New FirstCareV5.MyTel()
        Me.txt被保険者番号 = New System.Windows.Forms.TextBox()
        Me.cmb支援事業所名 = New System.Windows.Forms.ComboBox()
        Me.Cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.cmb保険者 = New System.Windows.Forms.ComboBox()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.Date有効TO = New FirstCareV5.MyDate()
        Me.cmb事業所情報 = New System.Windows.Forms.ComboBox()
        Me.zip自社 = New FirstCareV5.MyYubin()
        Me.hist都道府県_自社 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_自社 = New FirstCareV5.MyHistoryCombo()
        Me.txt自社_住所_その他1 = New System.Windows.Forms.TextBox()
        Me.txt自社_住所_その他2 = New System.Windows.Forms.TextBox()
        Me.tel自社 = New FirstCareV5.MyTel()
        Me.fax自社 = New FirstCareV5.MyTel()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_所属介護支援事業所 = New System.Windows.Forms.Label()
        Me.txt_所属介護支援事業所 = New System.Windows.Forms.TextBox()
        Me.lbl_医療保険番号 = New System.Windows.Forms.Label()
        Me.txt_医療保険番号 = New System.Windows.Forms.TextBox()
        Me.lbl_医療保険記号 = New System.Windows.Forms.Label()
        Me.txt_医療保険記号 = New System.Windows.Forms.TextBox()
        Me.lbl_老人負担者番号 = New System.Windows.Forms.Label()
        Me.txt_老人負担者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_受給者番号 = New System.Windows.Forms.Label()
        Me.txt_受給者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_第1公費負担者番号 = New System.Windows.Forms.Label()
        Me.txt_第1公費負担者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_第1公費受給者番号 = New System.Windows.Forms.Label()
        Me.txt_第1公費受給者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_第2公費負担者番号 = New System.Windows.Forms.Label()
        Me.txt_第2公費負担者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_第2公費受給者番号 = New System.Windows.Forms.Label()
        Me.txt_第2公費受給者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_自社_事業所名称 = New System.Windows.Forms.Label()
        Me.txt_自社_事業所名称 = New System.Windows.Forms.TextBox()
        Me.gbその他の項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        '
        'My居宅療養管理指導_計画書PageButton1
        '
        Me.My居宅療養管理指導_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My居宅療養管理指導_計画書PageButton1.Name = "My居宅療養管理指導_計画書PageButton1"
        Me.My居宅療養管理指導_計画書PageButton1.Size = New System.Drawing.Size(940, 42)
        '
        'btn切り替え
        '
        Me.btn切り替え.Location = New System.Drawing.Point(520, 66)
        Me.btn切り替え.Name = "btn切り替え"
        Me.btn切り替え.Size = New System.Drawing.Size(200, 24)
        '
        'cmb主治医_病院名
        '
        Me.cmb主治医_病院名.Location = New System.Drawing.Point(190, 37)
        Me.cmb主治医_病院名.Name = "cmb主治医_病院名"
        Me.cmb主治医_病院名.Size = New System.Drawing.Size(220, 24)
        Me.cmb主治医_病院名.Tag = "病院名,varchar,100"
        '
        'btn複写
        '
        Me.btn複写.Location = New System.Drawing.Point(5, 5)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Size = New System.Drawing.Size(120, 28)
        Me.btn複写.Text = "複写"
        Me.btn複写.UseVisualStyleBackColor = True
        '
        'btn主治医
        '
        Me.btn主治医.Location = New System.Drawing.Point(133, 5)
        Me.btn主治医.Name = "btn主治医"
        Me.btn主治医.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医.Text = "主治医から取得"
        Me.btn主治医.UseVisualStyleBackColor = True
        '
        'btn歯科医
        '
        Me.btn歯科医.Location = New System.Drawing.Point(261, 5)
        Me.btn歯科医.Name = "btn歯科医"
        Me.btn歯科医.Size = New System.Drawing.Size(120, 28)
        Me.btn歯科医.Text = "歯科医から取得"
        Me.btn歯科医.UseVisualStyleBackColor = True
        '
        'cmb担当者
        '
        Me.cmb担当者.Location = New System.Drawing.Point(190, 157)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(220, 24)
        Me.cmb担当者.Tag = "自社_担当者,varchar,50"
        '
        'zip本人
        '
        Me.zip本人.Location = New System.Drawing.Point(190, 187)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Size = New System.Drawing.Size(110, 24)
        Me.zip本人.Tag = "利用者住所_郵便番号,varchar,8"
        '
        'hist都道府県_本人
        '
        Me.hist都道府県_本人.Location = New System.Drawing.Point(650, 187)
        Me.hist都道府県_本人.Name = "hist都道府県_本人"
        Me.hist都道府県_本人.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_本人.Tag = "利用者住所_都道府県,varchar,24"
        '
        'hist市区町村_本人
        '
        Me.hist市区町村_本人.Location = New System.Drawing.Point(190, 217)
        Me.hist市区町村_本人.Name = "hist市区町村_本人"
        Me.hist市区町村_本人.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_本人.Tag = "利用者住所_市区町村,varchar,24"
        '
        'txt本人_住所_その他1
        '
        Me.txt本人_住所_その他1.Location = New System.Drawing.Point(650, 217)
        Me.txt本人_住所_その他1.Name = "txt本人_住所_その他1"
        Me.txt本人_住所_その他1.Size = New System.Drawing.Size(260, 24)
        Me.txt本人_住所_その他1.Tag = "利用者住所_その他,varchar"
        '
        'txt本人_住所_その他2
        '
        Me.txt本人_住所_その他2.Location = New System.Drawing.Point(190, 247)
        Me.txt本人_住所_その他2.Name = "txt本人_住所_その他2"
        Me.txt本人_住所_その他2.Size = New System.Drawing.Size(260, 24)
        Me.txt本人_住所_その他2.Tag = "利用者住所_その他2,varchar"
        '
        'tel本人
        '
        Me.tel本人.Location = New System.Drawing.Point(650, 247)
        Me.tel本人.Name = "tel本人"
        Me.tel本人.Size = New System.Drawing.Size(150, 24)
        Me.tel本人.Tag = "利用者TEL,varchar,20"
        '
        'txt医師名
        '
        Me.txt医師名.Location = New System.Drawing.Point(650, 37)
        Me.txt医師名.Name = "txt医師名"
        Me.txt医師名.Size = New System.Drawing.Size(260, 24)
        Me.txt医師名.Tag = "主治医師名,varchar,50"
        '
        'zip主治医
        '
        Me.zip主治医.Location = New System.Drawing.Point(190, 67)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Size = New System.Drawing.Size(110, 24)
        Me.zip主治医.Tag = "病院住所_郵便番号,varchar,8"
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(650, 67)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_主治医.Tag = "病院住所_都道府県,varchar,24"
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(190, 97)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_主治医.Tag = "病院住所_市区町村,varchar,24"
        '
        'txt住所１_主治医
        '
        Me.txt住所１_主治医.Location = New System.Drawing.Point(650, 97)
        Me.txt住所１_主治医.Name = "txt住所１_主治医"
        Me.txt住所１_主治医.Size = New System.Drawing.Size(260, 24)
        Me.txt住所１_主治医.Tag = "病院住所_その他,varchar"
        '
        'tel主治医
        '
        Me.tel主治医.Location = New System.Drawing.Point(190, 127)
        Me.tel主治医.Name = "tel主治医"
        Me.tel主治医.Size = New System.Drawing.Size(150, 24)
        Me.tel主治医.Tag = "病院TEL,varchar,20"
        '
        'fax主治医
        '
        Me.fax主治医.Location = New System.Drawing.Point(650, 127)
        Me.fax主治医.Name = "fax主治医"
        Me.fax主治医.Size = New System.Drawing.Size(150, 24)
        Me.fax主治医.Tag = "病院FAX,varchar,20"
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Location = New System.Drawing.Point(650, 157)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt被保険者番号.Tag = "被保険者番号,varchar,10"
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.Location = New System.Drawing.Point(190, 277)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Size = New System.Drawing.Size(220, 24)
        Me.cmb支援事業所名.Tag = "支援事業者,varchar,100"
        Me.cmb支援事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Location = New System.Drawing.Point(650, 277)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(220, 24)
        Me.Cmb要介護度.Tag = "要介護度,varchar,10"
        '
        'cmb保険者
        '
        Me.cmb保険者.Location = New System.Drawing.Point(190, 307)
        Me.cmb保険者.Name = "cmb保険者"
        Me.cmb保険者.Size = New System.Drawing.Size(220, 24)
        Me.cmb保険者.Tag = "保険者番号,varchar,10"
        Me.cmb保険者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Location = New System.Drawing.Point(190, 337)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.Size = New System.Drawing.Size(150, 24)
        Me.Date有効FROM.Tag = "認定有効期間開始,datetime"
        '
        'Date有効TO
        '
        Me.Date有効TO.Location = New System.Drawing.Point(650, 337)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.Size = New System.Drawing.Size(150, 24)
        Me.Date有効TO.Tag = "認定有効期間終了,datetime"
        '
        'cmb事業所情報
        '
        Me.cmb事業所情報.Location = New System.Drawing.Point(190, 367)
        Me.cmb事業所情報.Name = "cmb事業所情報"
        Me.cmb事業所情報.Size = New System.Drawing.Size(220, 24)
        Me.cmb事業所情報.Tag = "自社_事業所番号,varchar,10"
        Me.cmb事業所情報.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'zip自社
        '
        Me.zip自社.Location = New System.Drawing.Point(650, 367)
        Me.zip自社.Name = "zip自社"
        Me.zip自社.Size = New System.Drawing.Size(110, 24)
        Me.zip自社.Tag = "自社住所_郵便番号,varchar,8"
        '
        'hist都道府県_自社
        '
        Me.hist都道府県_自社.Location = New System.Drawing.Point(190, 397)
        Me.hist都道府県_自社.Name = "hist都道府県_自社"
        Me.hist都道府県_自社.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_自社.Tag = "自社住所_都道府県,varchar,24"
        '
        'hist市区町村_自社
        '
        Me.hist市区町村_自社.Location = New System.Drawing.Point(650, 397)
        Me.hist市区町村_自社.Name = "hist市区町村_自社"
        Me.hist市区町村_自社.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_自社.Tag = "自社住所_市区町村,varchar,24"
        '
        'txt自社_住所_その他1
        '
        Me.txt自社_住所_その他1.Location = New System.Drawing.Point(190, 427)
        Me.txt自社_住所_その他1.Name = "txt自社_住所_その他1"
        Me.txt自社_住所_その他1.Size = New System.Drawing.Size(260, 24)
        Me.txt自社_住所_その他1.Tag = "自社住所_その他,varchar"
        '
        'txt自社_住所_その他2
        '
        Me.txt自社_住所_その他2.Location = New System.Drawing.Point(650, 427)
        Me.txt自社_住所_その他2.Name = "txt自社_住所_その他2"
        Me.txt自社_住所_その他2.Size = New System.Drawing.Size(260, 24)
        Me.txt自社_住所_その他2.Tag = "自社住所_その他2,varchar"
        '
        'tel自社
        '
        Me.tel自社.Location = New System.Drawing.Point(190, 457)
        Me.tel自社.Name = "tel自社"
        Me.tel自社.Size = New System.Drawing.Size(150, 24)
        Me.tel自社.Tag = "自社_TEL,varchar,20"
        '
        'fax自社
        '
        Me.fax自社.Location = New System.Drawing.Point(650, 457)
        Me.fax自社.Name = "fax自社"
        Me.fax自社.Size = New System.Drawing.Size(150, 24)
        Me.fax自社.Tag = "自社_FAX,varchar,20"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.btn印刷.Tag = "印刷"
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_所属介護支援事業所)
        Me.gbその他の項目.Controls.Add(Me.txt_所属介護支援事業所)
        Me.gbその他の項目.Controls.Add(Me.lbl_医療保険番号)
        Me.gbその他の項目.Controls.Add(Me.txt_医療保険番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_医療保険記号)
        Me.gbその他の項目.Controls.Add(Me.txt_医療保険記号)
        Me.gbその他の項目.Controls.Add(Me.lbl_老人負担者番号)
        Me.gbその他の項目.Controls.Add(Me.txt_老人負担者番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_受給者番号)
        Me.gbその他の項目.Controls.Add(Me.txt_受給者番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_第1公費負担者番号)
        Me.gbその他の項目.Controls.Add(Me.txt_第1公費負担者番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_第1公費受給者番号)
        Me.gbその他の項目.Controls.Add(Me.txt_第1公費受給者番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_第2公費負担者番号)
        Me.gbその他の項目.Controls.Add(Me.txt_第2公費負担者番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_第2公費受給者番号)
        Me.gbその他の項目.Controls.Add(Me.txt_第2公費受給者番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_自社_事業所名称)
        Me.gbその他の項目.Controls.Add(Me.txt_自社_事業所名称)
        Me.gbその他の項目.Location = New System.Drawing.Point(5, 487)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 178)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_所属介護支援事業所
        '
        Me.lbl_所属介護支援事業所.Location = New System.Drawing.Point(10, 20)
        Me.lbl_所属介護支援事業所.Name = "lbl_所属介護支援事業所"
        Me.lbl_所属介護支援事業所.Size = New System.Drawing.Size(160, 20)
        Me.lbl_所属介護支援事業所.Text = "所属介護支援事業所"
        '
        'txt_所属介護支援事業所
        '
        Me.txt_所属介護支援事業所.Location = New System.Drawing.Point(178, 20)
        Me.txt_所属介護支援事業所.Name = "txt_所属介護支援事業所"
        Me.txt_所属介護支援事業所.Size = New System.Drawing.Size(260, 24)
        Me.txt_所属介護支援事業所.Tag = "所属介護支援事業所,varchar"
        '
        'lbl_医療保険番号
        '
        Me.lbl_医療保険番号.Location = New System.Drawing.Point(446, 20)
        Me.lbl_医療保険番号.Name = "lbl_医療保険番号"
        Me.lbl_医療保険番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_医療保険番号.Text = "医療保険番号"
        '
        'txt_医療保険番号
        '
        Me.txt_医療保険番号.Location = New System.Drawing.Point(614, 20)
        Me.txt_医療保険番号.Name = "txt_医療保険番号"
        Me.txt_医療保険番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_医療保険番号.Tag = "医療保険番号,varchar"
        '
        'lbl_医療保険記号
        '
        Me.lbl_医療保険記号.Location = New System.Drawing.Point(10, 50)
        Me.lbl_医療保険記号.Name = "lbl_医療保険記号"
        Me.lbl_医療保険記号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_医療保険記号.Text = "医療保険記号"
        '
        'txt_医療保険記号
        '
        Me.txt_医療保険記号.Location = New System.Drawing.Point(178, 50)
        Me.txt_医療保険記号.Name = "txt_医療保険記号"
        Me.txt_医療保険記号.Size = New System.Drawing.Size(260, 24)
        Me.txt_医療保険記号.Tag = "医療保険記号,varchar"
        '
        'lbl_老人負担者番号
        '
        Me.lbl_老人負担者番号.Location = New System.Drawing.Point(446, 50)
        Me.lbl_老人負担者番号.Name = "lbl_老人負担者番号"
        Me.lbl_老人負担者番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_老人負担者番号.Text = "老人負担者番号"
        '
        'txt_老人負担者番号
        '
        Me.txt_老人負担者番号.Location = New System.Drawing.Point(614, 50)
        Me.txt_老人負担者番号.Name = "txt_老人負担者番号"
        Me.txt_老人負担者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_老人負担者番号.Tag = "老人負担者番号,varchar"
        '
        'lbl_受給者番号
        '
        Me.lbl_受給者番号.Location = New System.Drawing.Point(10, 80)
        Me.lbl_受給者番号.Name = "lbl_受給者番号"
        Me.lbl_受給者番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_受給者番号.Text = "受給者番号"
        '
        'txt_受給者番号
        '
        Me.txt_受給者番号.Location = New System.Drawing.Point(178, 80)
        Me.txt_受給者番号.Name = "txt_受給者番号"
        Me.txt_受給者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_受給者番号.Tag = "受給者番号,varchar"
        '
        'lbl_第1公費負担者番号
        '
        Me.lbl_第1公費負担者番号.Location = New System.Drawing.Point(446, 80)
        Me.lbl_第1公費負担者番号.Name = "lbl_第1公費負担者番号"
        Me.lbl_第1公費負担者番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_第1公費負担者番号.Text = "第1公費負担者番号"
        '
        'txt_第1公費負担者番号
        '
        Me.txt_第1公費負担者番号.Location = New System.Drawing.Point(614, 80)
        Me.txt_第1公費負担者番号.Name = "txt_第1公費負担者番号"
        Me.txt_第1公費負担者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_第1公費負担者番号.Tag = "第1公費負担者番号,varchar"
        '
        'lbl_第1公費受給者番号
        '
        Me.lbl_第1公費受給者番号.Location = New System.Drawing.Point(10, 110)
        Me.lbl_第1公費受給者番号.Name = "lbl_第1公費受給者番号"
        Me.lbl_第1公費受給者番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_第1公費受給者番号.Text = "第1公費受給者番号"
        '
        'txt_第1公費受給者番号
        '
        Me.txt_第1公費受給者番号.Location = New System.Drawing.Point(178, 110)
        Me.txt_第1公費受給者番号.Name = "txt_第1公費受給者番号"
        Me.txt_第1公費受給者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_第1公費受給者番号.Tag = "第1公費受給者番号,varchar"
        '
        'lbl_第2公費負担者番号
        '
        Me.lbl_第2公費負担者番号.Location = New System.Drawing.Point(446, 110)
        Me.lbl_第2公費負担者番号.Name = "lbl_第2公費負担者番号"
        Me.lbl_第2公費負担者番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_第2公費負担者番号.Text = "第2公費負担者番号"
        '
        'txt_第2公費負担者番号
        '
        Me.txt_第2公費負担者番号.Location = New System.Drawing.Point(614, 110)
        Me.txt_第2公費負担者番号.Name = "txt_第2公費負担者番号"
        Me.txt_第2公費負担者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_第2公費負担者番号.Tag = "第2公費負担者番号,varchar"
        '
        'lbl_第2公費受給者番号
        '
        Me.lbl_第2公費受給者番号.Location = New System.Drawing.Point(10, 140)
        Me.lbl_第2公費受給者番号.Name = "lbl_第2公費受給者番号"
        Me.lbl_第2公費受給者番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_第2公費受給者番号.Text = "第2公費受給者番号"
        '
        'txt_第2公費受給者番号
        '
        Me.txt_第2公費受給者番号.Location = New System.Drawing.Point(178, 140)
        Me.txt_第2公費受給者番号.Name = "txt_第2公費受給者番号"
        Me.txt_第2公費受給者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_第2公費受給者番号.Tag = "第2公費受給者番号,varchar"
        '
        'lbl_自社_事業所名称
        '
        Me.lbl_自社_事業所名称.Location = New System.Drawing.Point(446, 140)
        Me.lbl_自社_事業所名称.Name = "lbl_自社_事業所名称"
        Me.lbl_自社_事業所名称.Size = New System.Drawing.Size(160, 20)
        Me.lbl_自社_事業所名称.Text = "事業所名称"
        '
        'txt_自社_事業所名称
        '
        Me.txt_自社_事業所名称.Location = New System.Drawing.Point(614, 140)
        Me.txt_自社_事業所名称.Name = "txt_自社_事業所名称"
        Me.txt_自社_事業所名称.Size = New System.Drawing.Size(260, 24)
        Me.txt_自社_事業所名称.Tag = "自社_事業所名称,varchar"
        '
        'Label計画作成日
        '
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Text = "計画作成日"
        Me.Label計画作成日.Name = "Label計画作成日"
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        Me.btn新規.Name = "btn新規"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.btn保存.Name = "btn保存"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.btn削除.Name = "btn削除"
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.Location = New System.Drawing.Point(10, 160)
        Me.Panel項目.Size = New System.Drawing.Size(950, 495)
        Me.Panel項目.Name = "Panel項目"
        '
        'lbl_cmb主治医_病院名
        '
        Me.lbl_cmb主治医_病院名.Location = New System.Drawing.Point(5, 40)
        Me.lbl_cmb主治医_病院名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb主治医_病院名.Text = "病院名"
        Me.lbl_cmb主治医_病院名.Name = "lbl_cmb主治医_病院名"
        '
        'lbl_txt医師名
        '
        Me.lbl_txt医師名.Location = New System.Drawing.Point(465, 40)
        Me.lbl_txt医師名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt医師名.Text = "主治医 医師名"
        Me.lbl_txt医師名.Name = "lbl_txt医師名"
        '
        'lbl_zip主治医
        '
        Me.lbl_zip主治医.Location = New System.Drawing.Point(5, 70)
        Me.lbl_zip主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip主治医.Text = "病院 郵便番号"
        Me.lbl_zip主治医.Name = "lbl_zip主治医"
        '
        'lbl_hist都道府県_主治医
        '
        Me.lbl_hist都道府県_主治医.Location = New System.Drawing.Point(465, 70)
        Me.lbl_hist都道府県_主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist都道府県_主治医.Text = "病院 都道府県"
        Me.lbl_hist都道府県_主治医.Name = "lbl_hist都道府県_主治医"
        '
        'lbl_hist市区町村_主治医
        '
        Me.lbl_hist市区町村_主治医.Location = New System.Drawing.Point(5, 100)
        Me.lbl_hist市区町村_主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist市区町村_主治医.Text = "病院 市区町村"
        Me.lbl_hist市区町村_主治医.Name = "lbl_hist市区町村_主治医"
        '
        'lbl_txt住所１_主治医
        '
        Me.lbl_txt住所１_主治医.Location = New System.Drawing.Point(465, 100)
        Me.lbl_txt住所１_主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt住所１_主治医.Text = "病院 住所"
        Me.lbl_txt住所１_主治医.Name = "lbl_txt住所１_主治医"
        '
        'lbl_tel主治医
        '
        Me.lbl_tel主治医.Location = New System.Drawing.Point(5, 130)
        Me.lbl_tel主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel主治医.Text = "病院 TEL"
        Me.lbl_tel主治医.Name = "lbl_tel主治医"
        '
        'lbl_fax主治医
        '
        Me.lbl_fax主治医.Location = New System.Drawing.Point(465, 130)
        Me.lbl_fax主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_fax主治医.Text = "病院 FAX"
        Me.lbl_fax主治医.Name = "lbl_fax主治医"
        '
        'lbl_cmb担当者
        '
        Me.lbl_cmb担当者.Location = New System.Drawing.Point(5, 160)
        Me.lbl_cmb担当者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb担当者.Text = "担当者"
        Me.lbl_cmb担当者.Name = "lbl_cmb担当者"
        '
        'lbl_txt被保険者番号
        '
        Me.lbl_txt被保険者番号.Location = New System.Drawing.Point(465, 160)
        Me.lbl_txt被保険者番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt被保険者番号.Text = "被保険者番号"
        Me.lbl_txt被保険者番号.Name = "lbl_txt被保険者番号"
        '
        'lbl_zip本人
        '
        Me.lbl_zip本人.Location = New System.Drawing.Point(5, 190)
        Me.lbl_zip本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip本人.Text = "利用者 郵便番号"
        Me.lbl_zip本人.Name = "lbl_zip本人"
        '
        'lbl_hist都道府県_本人
        '
        Me.lbl_hist都道府県_本人.Location = New System.Drawing.Point(465, 190)
        Me.lbl_hist都道府県_本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist都道府県_本人.Text = "利用者 都道府県"
        Me.lbl_hist都道府県_本人.Name = "lbl_hist都道府県_本人"
        '
        'lbl_hist市区町村_本人
        '
        Me.lbl_hist市区町村_本人.Location = New System.Drawing.Point(5, 220)
        Me.lbl_hist市区町村_本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist市区町村_本人.Text = "利用者 市区町村"
        Me.lbl_hist市区町村_本人.Name = "lbl_hist市区町村_本人"
        '
        'lbl_txt本人_住所_その他1
        '
        Me.lbl_txt本人_住所_その他1.Location = New System.Drawing.Point(465, 220)
        Me.lbl_txt本人_住所_その他1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt本人_住所_その他1.Text = "利用者 住所"
        Me.lbl_txt本人_住所_その他1.Name = "lbl_txt本人_住所_その他1"
        '
        'lbl_txt本人_住所_その他2
        '
        Me.lbl_txt本人_住所_その他2.Location = New System.Drawing.Point(5, 250)
        Me.lbl_txt本人_住所_その他2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt本人_住所_その他2.Text = "利用者 住所２"
        Me.lbl_txt本人_住所_その他2.Name = "lbl_txt本人_住所_その他2"
        '
        'lbl_tel本人
        '
        Me.lbl_tel本人.Location = New System.Drawing.Point(465, 250)
        Me.lbl_tel本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel本人.Text = "利用者 TEL"
        Me.lbl_tel本人.Name = "lbl_tel本人"
        '
        'lbl_cmb支援事業所名
        '
        Me.lbl_cmb支援事業所名.Location = New System.Drawing.Point(5, 280)
        Me.lbl_cmb支援事業所名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb支援事業所名.Text = "居宅介護支援事業者"
        Me.lbl_cmb支援事業所名.Name = "lbl_cmb支援事業所名"
        '
        'lbl_Cmb要介護度
        '
        Me.lbl_Cmb要介護度.Location = New System.Drawing.Point(465, 280)
        Me.lbl_Cmb要介護度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Cmb要介護度.Text = "要介護度"
        Me.lbl_Cmb要介護度.Name = "lbl_Cmb要介護度"
        '
        'lbl_cmb保険者
        '
        Me.lbl_cmb保険者.Location = New System.Drawing.Point(5, 310)
        Me.lbl_cmb保険者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb保険者.Text = "保険者"
        Me.lbl_cmb保険者.Name = "lbl_cmb保険者"
        '
        'lbl_Date有効FROM
        '
        Me.lbl_Date有効FROM.Location = New System.Drawing.Point(5, 340)
        Me.lbl_Date有効FROM.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date有効FROM.Text = "認定有効期間（開始）"
        Me.lbl_Date有効FROM.Name = "lbl_Date有効FROM"
        '
        'lbl_Date有効TO
        '
        Me.lbl_Date有効TO.Location = New System.Drawing.Point(465, 340)
        Me.lbl_Date有効TO.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date有効TO.Text = "認定有効期間（終了）"
        Me.lbl_Date有効TO.Name = "lbl_Date有効TO"
        '
        'lbl_cmb事業所情報
        '
        Me.lbl_cmb事業所情報.Location = New System.Drawing.Point(5, 370)
        Me.lbl_cmb事業所情報.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb事業所情報.Text = "事業所"
        Me.lbl_cmb事業所情報.Name = "lbl_cmb事業所情報"
        '
        'lbl_zip自社
        '
        Me.lbl_zip自社.Location = New System.Drawing.Point(465, 370)
        Me.lbl_zip自社.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip自社.Text = "事業所 郵便番号"
        Me.lbl_zip自社.Name = "lbl_zip自社"
        '
        'lbl_hist都道府県_自社
        '
        Me.lbl_hist都道府県_自社.Location = New System.Drawing.Point(5, 400)
        Me.lbl_hist都道府県_自社.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist都道府県_自社.Text = "事業所 都道府県"
        Me.lbl_hist都道府県_自社.Name = "lbl_hist都道府県_自社"
        '
        'lbl_hist市区町村_自社
        '
        Me.lbl_hist市区町村_自社.Location = New System.Drawing.Point(465, 400)
        Me.lbl_hist市区町村_自社.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist市区町村_自社.Text = "事業所 市区町村"
        Me.lbl_hist市区町村_自社.Name = "lbl_hist市区町村_自社"
        '
        'lbl_txt自社_住所_その他1
        '
        Me.lbl_txt自社_住所_その他1.Location = New System.Drawing.Point(5, 430)
        Me.lbl_txt自社_住所_その他1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt自社_住所_その他1.Text = "事業所 住所"
        Me.lbl_txt自社_住所_その他1.Name = "lbl_txt自社_住所_その他1"
        '
        'lbl_txt自社_住所_その他2
        '
        Me.lbl_txt自社_住所_その他2.Location = New System.Drawing.Point(465, 430)
        Me.lbl_txt自社_住所_その他2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt自社_住所_その他2.Text = "事業所 住所２"
        Me.lbl_txt自社_住所_その他2.Name = "lbl_txt自社_住所_その他2"
        '
        'lbl_tel自社
        '
        Me.lbl_tel自社.Location = New System.Drawing.Point(5, 460)
        Me.lbl_tel自社.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel自社.Text = "事業所 TEL"
        Me.lbl_tel自社.Name = "lbl_tel自社"
        '
        'lbl_fax自社
        '
        Me.lbl_fax自社.Location = New System.Drawing.Point(465, 460)
        Me.lbl_fax自社.Size = New System.Drawing.Size(180, 18)
        Me.lbl_fax自社.Text = "事業所 FAX"
        Me.lbl_fax自社.Name = "lbl_fax自社"
        '
        'f居宅療養管理指導計画書_基本
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f居宅療養管理指導計画書_基本"
        Me.Text = "居宅療養管理指導計画書 基本情報"
        Me.gbその他の項目.ResumeLayout(False)
        Me.Controls.Add(Me.Label計画作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.Panel項目)
        Me.Panel項目.Controls.Add(Me.lbl_cmb主治医_病院名)
        Me.Panel項目.Controls.Add(Me.lbl_txt医師名)
        Me.Panel項目.Controls.Add(Me.lbl_zip主治医)
        Me.Panel項目.Controls.Add(Me.lbl_hist都道府県_主治医)
        Me.Panel項目.Controls.Add(Me.lbl_hist市区町村_主治医)
        Me.Panel項目.Controls.Add(Me.lbl_txt住所１_主治医)
        Me.Panel項目.Controls.Add(Me.lbl_tel主治医)
        Me.Panel項目.Controls.Add(Me.lbl_fax主治医)
        Me.Panel項目.Controls.Add(Me.lbl_cmb担当者)
        Me.Panel項目.Controls.Add(Me.lbl_txt被保険者番号)
        Me.Panel項目.Controls.Add(Me.lbl_zip本人)
        Me.Panel項目.Controls.Add(Me.lbl_hist都道府県_本人)
        Me.Panel項目.Controls.Add(Me.lbl_hist市区町村_本人)
        Me.Panel項目.Controls.Add(Me.lbl_txt本人_住所_その他1)
        Me.Panel項目.Controls.Add(Me.lbl_txt本人_住所_その他2)
        Me.Panel項目.Controls.Add(Me.lbl_tel本人)
        Me.Panel項目.Controls.Add(Me.lbl_cmb支援事業所名)
        Me.Panel項目.Controls.Add(Me.lbl_Cmb要介護度)
        Me.Panel項目.Controls.Add(Me.lbl_cmb保険者)
        Me.Panel項目.Controls.Add(Me.lbl_Date有効FROM)
        Me.Panel項目.Controls.Add(Me.lbl_Date有効TO)
        Me.Panel項目.Controls.Add(Me.lbl_cmb事業所情報)
        Me.Panel項目.Controls.Add(Me.lbl_zip自社)
        Me.Panel項目.Controls.Add(Me.lbl_hist都道府県_自社)
        Me.Panel項目.Controls.Add(Me.lbl_hist市区町村_自社)
        Me.Panel項目.Controls.Add(Me.lbl_txt自社_住所_その他1)
        Me.Panel項目.Controls.Add(Me.lbl_txt自社_住所_その他2)
        Me.Panel項目.Controls.Add(Me.lbl_tel自社)
        Me.Panel項目.Controls.Add(Me.lbl_fax自社)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My居宅療養管理指導_計画書PageButton1)
        Me.Controls.Add(Me.btn切り替え)
        Me.Panel項目.Controls.Add(Me.btn複写)
        Me.Panel項目.Controls.Add(Me.btn主治医)
        Me.Panel項目.Controls.Add(Me.btn歯科医)
        Me.Panel項目.Controls.Add(Me.cmb主治医_病院名)
        Me.Panel項目.Controls.Add(Me.txt医師名)
        Me.Panel項目.Controls.Add(Me.zip主治医)
        Me.Panel項目.Controls.Add(Me.hist都道府県_主治医)
        Me.Panel項目.Controls.Add(Me.hist市区町村_主治医)
        Me.Panel項目.Controls.Add(Me.txt住所１_主治医)
        Me.Panel項目.Controls.Add(Me.tel主治医)
        Me.Panel項目.Controls.Add(Me.fax主治医)
        Me.Panel項目.Controls.Add(Me.cmb担当者)
        Me.Panel項目.Controls.Add(Me.txt被保険者番号)
        Me.Panel項目.Controls.Add(Me.zip本人)
        Me.Panel項目.Controls.Add(Me.hist都道府県_本人)
        Me.Panel項目.Controls.Add(Me.hist市区町村_本人)
        Me.Panel項目.Controls.Add(Me.txt本人_住所_その他1)
        Me.Panel項目.Controls.Add(Me.txt本人_住所_その他2)
        Me.Panel項目.Controls.Add(Me.tel本人)
        Me.Panel項目.Controls.Add(Me.cmb支援事業所名)
        Me.Panel項目.Controls.Add(Me.Cmb要介護度)
        Me.Panel項目.Controls.Add(Me.cmb保険者)
        Me.Panel項目.Controls.Add(Me.Date有効FROM)
        Me.Panel項目.Controls.Add(Me.Date有効TO)
        Me.Panel項目.Controls.Add(Me.cmb事業所情報)
        Me.Panel項目.Controls.Add(Me.zip自社)
        Me.Panel項目.Controls.Add(Me.hist都道府県_自社)
        Me.Panel項目.Controls.Add(Me.hist市区町村_自社)
        Me.Panel項目.Controls.Add(Me.txt自社_住所_その他1)
        Me.Panel項目.Controls.Add(Me.txt自社_住所_その他2)
        Me.Panel項目.Controls.Add(Me.tel自社)
        Me.Panel項目.Controls.Add(Me.fax自社)
        Me.Panel項目.Controls.Add(Me.gbその他の項目)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My居宅療養管理指導_計画書PageButton1 As FirstCareV5.My居宅療養管理指導_計画書PageButton
    Friend WithEvents btn切り替え As FirstCareV5.MyButton
    Friend WithEvents cmb主治医_病院名 As System.Windows.Forms.ComboBox
    Friend WithEvents btn複写 As System.Windows.Forms.Button
    Friend WithEvents btn主治医 As System.Windows.Forms.Button
    Friend WithEvents btn歯科医 As System.Windows.Forms.Button
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents zip本人 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_本人 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_本人 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt本人_住所_その他1 As System.Windows.Forms.TextBox
    Friend WithEvents txt本人_住所_その他2 As System.Windows.Forms.TextBox
    Friend WithEvents tel本人 As FirstCareV5.MyTel
    Friend WithEvents txt医師名 As System.Windows.Forms.TextBox
    Friend WithEvents zip主治医 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_主治医 As System.Windows.Forms.TextBox
    Friend WithEvents tel主治医 As FirstCareV5.MyTel
    Friend WithEvents fax主治医 As FirstCareV5.MyTel
    Friend WithEvents txt被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents cmb支援事業所名 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb保険者 As System.Windows.Forms.ComboBox
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents Date有効TO As FirstCareV5.MyDate
    Friend WithEvents cmb事業所情報 As System.Windows.Forms.ComboBox
    Friend WithEvents zip自社 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_自社 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_自社 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt自社_住所_その他1 As System.Windows.Forms.TextBox
    Friend WithEvents txt自社_住所_その他2 As System.Windows.Forms.TextBox
    Friend WithEvents tel自社 As FirstCareV5.MyTel
    Friend WithEvents fax自社 As FirstCareV5.MyTel
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_所属介護支援事業所 As System.Windows.Forms.Label
    Friend WithEvents txt_所属介護支援事業所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_医療保険番号 As System.Windows.Forms.Label
    Friend WithEvents txt_医療保険番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_医療保険記号 As System.Windows.Forms.Label
    Friend WithEvents txt_医療保険記号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_老人負担者番号 As System.Windows.Forms.Label
    Friend WithEvents txt_老人負担者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_受給者番号 As System.Windows.Forms.Label
    Friend WithEvents txt_受給者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_第1公費負担者番号 As System.Windows.Forms.Label
    Friend WithEvents txt_第1公費負担者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_第1公費受給者番号 As System.Windows.Forms.Label
    Friend WithEvents txt_第1公費受給者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_第2公費負担者番号 As System.Windows.Forms.Label
    Friend WithEvents txt_第2公費負担者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_第2公費受給者番号 As System.Windows.Forms.Label
    Friend WithEvents txt_第2公費受給者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_自社_事業所名称 As System.Windows.Forms.Label
    Friend WithEvents txt_自社_事業所名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl_cmb主治医_病院名 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt医師名 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist都道府県_主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist市区町村_主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt住所１_主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_tel主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_fax主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb担当者 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt被保険者番号 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip本人 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist都道府県_本人 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist市区町村_本人 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt本人_住所_その他1 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt本人_住所_その他2 As System.Windows.Forms.Label
    Friend WithEvents lbl_tel本人 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb支援事業所名 As System.Windows.Forms.Label
    Friend WithEvents lbl_Cmb要介護度 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb保険者 As System.Windows.Forms.Label
    Friend WithEvents lbl_Date有効FROM As System.Windows.Forms.Label
    Friend WithEvents lbl_Date有効TO As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb事業所情報 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip自社 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist都道府県_自社 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist市区町村_自社 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt自社_住所_その他1 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt自社_住所_その他2 As System.Windows.Forms.Label
    Friend WithEvents lbl_tel自社 As System.Windows.Forms.Label
    Friend WithEvents lbl_fax自社 As System.Windows.Forms.Label
End Class
