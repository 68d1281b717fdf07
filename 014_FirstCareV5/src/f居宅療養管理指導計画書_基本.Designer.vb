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
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(12, 88)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        '
        'My居宅療養管理指導_計画書PageButton1
        '
        Me.My居宅療養管理指導_計画書PageButton1.Location = New System.Drawing.Point(240, 88)
        Me.My居宅療養管理指導_計画書PageButton1.Name = "My居宅療養管理指導_計画書PageButton1"
        Me.My居宅療養管理指導_計画書PageButton1.Size = New System.Drawing.Size(200, 24)
        '
        'btn切り替え
        '
        Me.btn切り替え.Location = New System.Drawing.Point(448, 88)
        Me.btn切り替え.Name = "btn切り替え"
        Me.btn切り替え.Size = New System.Drawing.Size(200, 24)
        '
        'cmb主治医_病院名
        '
        Me.cmb主治医_病院名.Location = New System.Drawing.Point(656, 88)
        Me.cmb主治医_病院名.Name = "cmb主治医_病院名"
        Me.cmb主治医_病院名.Size = New System.Drawing.Size(220, 24)
        Me.cmb主治医_病院名.Tag = "病院名,varchar,100"
        '
        'btn複写
        '
        Me.btn複写.Location = New System.Drawing.Point(12, 118)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Size = New System.Drawing.Size(120, 28)
        Me.btn複写.Text = "複写"
        Me.btn複写.UseVisualStyleBackColor = True
        '
        'btn主治医
        '
        Me.btn主治医.Location = New System.Drawing.Point(140, 118)
        Me.btn主治医.Name = "btn主治医"
        Me.btn主治医.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医.Text = "主治医から取得"
        Me.btn主治医.UseVisualStyleBackColor = True
        '
        'btn歯科医
        '
        Me.btn歯科医.Location = New System.Drawing.Point(268, 118)
        Me.btn歯科医.Name = "btn歯科医"
        Me.btn歯科医.Size = New System.Drawing.Size(120, 28)
        Me.btn歯科医.Text = "歯科医から取得"
        Me.btn歯科医.UseVisualStyleBackColor = True
        '
        'cmb担当者
        '
        Me.cmb担当者.Location = New System.Drawing.Point(396, 118)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(220, 24)
        Me.cmb担当者.Tag = "自社_担当者,varchar,50"
        '
        'zip本人
        '
        Me.zip本人.Location = New System.Drawing.Point(624, 118)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Size = New System.Drawing.Size(110, 24)
        Me.zip本人.Tag = "利用者住所_郵便番号,varchar,8"
        '
        'hist都道府県_本人
        '
        Me.hist都道府県_本人.Location = New System.Drawing.Point(12, 152)
        Me.hist都道府県_本人.Name = "hist都道府県_本人"
        Me.hist都道府県_本人.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_本人.Tag = "利用者住所_都道府県,varchar,24"
        '
        'hist市区町村_本人
        '
        Me.hist市区町村_本人.Location = New System.Drawing.Point(280, 152)
        Me.hist市区町村_本人.Name = "hist市区町村_本人"
        Me.hist市区町村_本人.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_本人.Tag = "利用者住所_市区町村,varchar,24"
        '
        'txt本人_住所_その他1
        '
        Me.txt本人_住所_その他1.Location = New System.Drawing.Point(548, 152)
        Me.txt本人_住所_その他1.Name = "txt本人_住所_その他1"
        Me.txt本人_住所_その他1.Size = New System.Drawing.Size(260, 24)
        Me.txt本人_住所_その他1.Tag = "利用者住所_その他,varchar"
        '
        'txt本人_住所_その他2
        '
        Me.txt本人_住所_その他2.Location = New System.Drawing.Point(12, 182)
        Me.txt本人_住所_その他2.Name = "txt本人_住所_その他2"
        Me.txt本人_住所_その他2.Size = New System.Drawing.Size(260, 24)
        Me.txt本人_住所_その他2.Tag = "利用者住所_その他2,varchar"
        '
        'tel本人
        '
        Me.tel本人.Location = New System.Drawing.Point(280, 182)
        Me.tel本人.Name = "tel本人"
        Me.tel本人.Size = New System.Drawing.Size(150, 24)
        Me.tel本人.Tag = "利用者TEL,varchar,20"
        '
        'txt医師名
        '
        Me.txt医師名.Location = New System.Drawing.Point(438, 182)
        Me.txt医師名.Name = "txt医師名"
        Me.txt医師名.Size = New System.Drawing.Size(260, 24)
        Me.txt医師名.Tag = "主治医師名,varchar,50"
        '
        'zip主治医
        '
        Me.zip主治医.Location = New System.Drawing.Point(706, 182)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Size = New System.Drawing.Size(110, 24)
        Me.zip主治医.Tag = "病院住所_郵便番号,varchar,8"
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(12, 212)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_主治医.Tag = "病院住所_都道府県,varchar,24"
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(280, 212)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_主治医.Tag = "病院住所_市区町村,varchar,24"
        '
        'txt住所１_主治医
        '
        Me.txt住所１_主治医.Location = New System.Drawing.Point(548, 212)
        Me.txt住所１_主治医.Name = "txt住所１_主治医"
        Me.txt住所１_主治医.Size = New System.Drawing.Size(260, 24)
        Me.txt住所１_主治医.Tag = "病院住所_その他,varchar"
        '
        'tel主治医
        '
        Me.tel主治医.Location = New System.Drawing.Point(816, 212)
        Me.tel主治医.Name = "tel主治医"
        Me.tel主治医.Size = New System.Drawing.Size(150, 24)
        Me.tel主治医.Tag = "病院TEL,varchar,20"
        '
        'fax主治医
        '
        Me.fax主治医.Location = New System.Drawing.Point(12, 242)
        Me.fax主治医.Name = "fax主治医"
        Me.fax主治医.Size = New System.Drawing.Size(150, 24)
        Me.fax主治医.Tag = "病院FAX,varchar,20"
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Location = New System.Drawing.Point(170, 242)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt被保険者番号.Tag = "被保険者番号,varchar,10"
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.Location = New System.Drawing.Point(438, 242)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Size = New System.Drawing.Size(220, 24)
        Me.cmb支援事業所名.Tag = "支援事業者,varchar,100"
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Location = New System.Drawing.Point(666, 242)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(220, 24)
        Me.Cmb要介護度.Tag = "要介護度,varchar,10"
        '
        'cmb保険者
        '
        Me.cmb保険者.Location = New System.Drawing.Point(12, 272)
        Me.cmb保険者.Name = "cmb保険者"
        Me.cmb保険者.Size = New System.Drawing.Size(220, 24)
        Me.cmb保険者.Tag = "保険者番号,varchar,10"
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Location = New System.Drawing.Point(240, 272)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.Size = New System.Drawing.Size(150, 24)
        Me.Date有効FROM.Tag = "認定有効期間開始,datetime"
        '
        'Date有効TO
        '
        Me.Date有効TO.Location = New System.Drawing.Point(398, 272)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.Size = New System.Drawing.Size(150, 24)
        Me.Date有効TO.Tag = "認定有効期間終了,datetime"
        '
        'cmb事業所情報
        '
        Me.cmb事業所情報.Location = New System.Drawing.Point(556, 272)
        Me.cmb事業所情報.Name = "cmb事業所情報"
        Me.cmb事業所情報.Size = New System.Drawing.Size(220, 24)
        Me.cmb事業所情報.Tag = "自社_事業所番号,varchar,10"
        '
        'zip自社
        '
        Me.zip自社.Location = New System.Drawing.Point(784, 272)
        Me.zip自社.Name = "zip自社"
        Me.zip自社.Size = New System.Drawing.Size(110, 24)
        Me.zip自社.Tag = "自社住所_郵便番号,varchar,8"
        '
        'hist都道府県_自社
        '
        Me.hist都道府県_自社.Location = New System.Drawing.Point(12, 302)
        Me.hist都道府県_自社.Name = "hist都道府県_自社"
        Me.hist都道府県_自社.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_自社.Tag = "自社住所_都道府県,varchar,24"
        '
        'hist市区町村_自社
        '
        Me.hist市区町村_自社.Location = New System.Drawing.Point(280, 302)
        Me.hist市区町村_自社.Name = "hist市区町村_自社"
        Me.hist市区町村_自社.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_自社.Tag = "自社住所_市区町村,varchar,24"
        '
        'txt自社_住所_その他1
        '
        Me.txt自社_住所_その他1.Location = New System.Drawing.Point(548, 302)
        Me.txt自社_住所_その他1.Name = "txt自社_住所_その他1"
        Me.txt自社_住所_その他1.Size = New System.Drawing.Size(260, 24)
        Me.txt自社_住所_その他1.Tag = "自社住所_その他,varchar"
        '
        'txt自社_住所_その他2
        '
        Me.txt自社_住所_その他2.Location = New System.Drawing.Point(12, 332)
        Me.txt自社_住所_その他2.Name = "txt自社_住所_その他2"
        Me.txt自社_住所_その他2.Size = New System.Drawing.Size(260, 24)
        Me.txt自社_住所_その他2.Tag = "自社住所_その他2,varchar"
        '
        'tel自社
        '
        Me.tel自社.Location = New System.Drawing.Point(280, 332)
        Me.tel自社.Name = "tel自社"
        Me.tel自社.Size = New System.Drawing.Size(150, 24)
        Me.tel自社.Tag = "自社_TEL,varchar,20"
        '
        'fax自社
        '
        Me.fax自社.Location = New System.Drawing.Point(438, 332)
        Me.fax自社.Name = "fax自社"
        Me.fax自社.Size = New System.Drawing.Size(150, 24)
        Me.fax自社.Tag = "自社_FAX,varchar,20"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(596, 332)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(120, 28)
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
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 366)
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
        Me.lbl_自社_事業所名称.Text = "自社_事業所名称"
        '
        'txt_自社_事業所名称
        '
        Me.txt_自社_事業所名称.Location = New System.Drawing.Point(614, 140)
        Me.txt_自社_事業所名称.Name = "txt_自社_事業所名称"
        Me.txt_自社_事業所名称.Size = New System.Drawing.Size(260, 24)
        Me.txt_自社_事業所名称.Tag = "自社_事業所名称,varchar"
        '
        'f居宅療養管理指導計画書_基本
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.My居宅療養管理指導_計画書PageButton1)
        Me.Controls.Add(Me.btn切り替え)
        Me.Controls.Add(Me.cmb主治医_病院名)
        Me.Controls.Add(Me.btn複写)
        Me.Controls.Add(Me.btn主治医)
        Me.Controls.Add(Me.btn歯科医)
        Me.Controls.Add(Me.cmb担当者)
        Me.Controls.Add(Me.zip本人)
        Me.Controls.Add(Me.hist都道府県_本人)
        Me.Controls.Add(Me.hist市区町村_本人)
        Me.Controls.Add(Me.txt本人_住所_その他1)
        Me.Controls.Add(Me.txt本人_住所_その他2)
        Me.Controls.Add(Me.tel本人)
        Me.Controls.Add(Me.txt医師名)
        Me.Controls.Add(Me.zip主治医)
        Me.Controls.Add(Me.hist都道府県_主治医)
        Me.Controls.Add(Me.hist市区町村_主治医)
        Me.Controls.Add(Me.txt住所１_主治医)
        Me.Controls.Add(Me.tel主治医)
        Me.Controls.Add(Me.fax主治医)
        Me.Controls.Add(Me.txt被保険者番号)
        Me.Controls.Add(Me.cmb支援事業所名)
        Me.Controls.Add(Me.Cmb要介護度)
        Me.Controls.Add(Me.cmb保険者)
        Me.Controls.Add(Me.Date有効FROM)
        Me.Controls.Add(Me.Date有効TO)
        Me.Controls.Add(Me.cmb事業所情報)
        Me.Controls.Add(Me.zip自社)
        Me.Controls.Add(Me.hist都道府県_自社)
        Me.Controls.Add(Me.hist市区町村_自社)
        Me.Controls.Add(Me.txt自社_住所_その他1)
        Me.Controls.Add(Me.txt自社_住所_その他2)
        Me.Controls.Add(Me.tel自社)
        Me.Controls.Add(Me.fax自社)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.gbその他の項目)
        Me.Name = "f居宅療養管理指導計画書_基本"
        Me.Text = "居宅療養管理指導計画書 基本情報"
        Me.gbその他の項目.ResumeLayout(False)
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
End Class
