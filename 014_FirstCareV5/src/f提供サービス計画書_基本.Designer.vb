<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_基本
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
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.lblTel緊急 = New System.Windows.Forms.Label()
        Me.lblTel緊急_携帯 = New System.Windows.Forms.Label()
        Me.lblTel支援事業所_携帯 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My提供_計画書PageButton1 = New FirstCareV5.My提供_計画書PageButton()
        Me.btnヘルパーアサイン = New System.Windows.Forms.Button()
        Me.grp職業 = New System.Windows.Forms.GroupBox()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.btn複写 = New System.Windows.Forms.Button()
        Me.btn緊急連絡先1 = New System.Windows.Forms.Button()
        Me.btn緊急連絡先2 = New System.Windows.Forms.Button()
        Me.btn主治医 = New System.Windows.Forms.Button()
        Me.btn主治医２ = New System.Windows.Forms.Button()
        Me.btn主治医３ = New System.Windows.Forms.Button()
        Me.cmb支援事業所名 = New System.Windows.Forms.ComboBox()
        Me.hist職業 = New FirstCareV5.MyHistoryCombo()
        Me.cmb担当ケアマネ = New FirstCareV5.MyHistoryCombo()
        Me.txt被保険者番号 = New System.Windows.Forms.TextBox()
        Me.zip本人 = New FirstCareV5.cMy郵便番号()
        Me.hist都道府県_本人連絡先 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_本人連絡先 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_本人連絡先 = New System.Windows.Forms.TextBox()
        Me.MyTel1 = New FirstCareV5.MyTel()
        Me.cmb緊急_氏名 = New FirstCareV5.MyHistoryCombo()
        Me.cmb緊急_続柄 = New FirstCareV5.MyHistoryCombo()
        Me.zip緊急 = New FirstCareV5.MyYubin()
        Me.hist都道府県_緊急 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_緊急 = New FirstCareV5.MyHistoryCombo()
        Me.txt緊急住所 = New System.Windows.Forms.TextBox()
        Me.tel緊急 = New FirstCareV5.MyTel()
        Me.tel緊急_携帯 = New FirstCareV5.MyTel()
        Me.tel支援事業所_携帯 = New FirstCareV5.MyTel()
        Me.tel支援事業所 = New FirstCareV5.MyTel()
        Me.Cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.cmb保険者 = New System.Windows.Forms.ComboBox()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.Date有効TO = New FirstCareV5.MyDate()
        Me.My家族図_画面用1 = New FirstCareV5.My家族図_画面用()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.hist主治医師名 = New FirstCareV5.MyHistoryCombo()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.tel主治医 = New FirstCareV5.MyTel()
        Me.fax主治医 = New FirstCareV5.MyTel()
        Me.zip主治医 = New FirstCareV5.MyYubin()
        Me.hist都道府県_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_主治医 = New System.Windows.Forms.TextBox()
        Me.grp計画作成日 = New System.Windows.Forms.GroupBox()
        Me.lbl選択リスト = New System.Windows.Forms.Label()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_利用者_住所2 = New System.Windows.Forms.Label()
        Me.txt_利用者_住所2 = New System.Windows.Forms.TextBox()
        Me.lbl_支援事業所_名称 = New System.Windows.Forms.Label()
        Me.txt_支援事業所_名称 = New System.Windows.Forms.TextBox()
        Me.lbl_保険者名 = New System.Windows.Forms.Label()
        Me.txt_保険者名 = New System.Windows.Forms.TextBox()
        Me.grp職業.SuspendLayout()
        Me.grp計画作成日.SuspendLayout()
        Me.gbその他の項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(10, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'My提供_計画書PageButton1
        '
        Me.My提供_計画書PageButton1.Location = New System.Drawing.Point(12, 88)
        Me.My提供_計画書PageButton1.Name = "My提供_計画書PageButton1"
        Me.My提供_計画書PageButton1.Size = New System.Drawing.Size(200, 24)
        '
        'btnヘルパーアサイン
        '
        Me.btnヘルパーアサイン.Location = New System.Drawing.Point(220, 88)
        Me.btnヘルパーアサイン.Name = "btnヘルパーアサイン"
        Me.btnヘルパーアサイン.Size = New System.Drawing.Size(120, 28)
        Me.btnヘルパーアサイン.Text = "ヘルパーアサイン"
        Me.btnヘルパーアサイン.UseVisualStyleBackColor = True
        '
        'grp職業
        '
        Me.grp職業.Controls.Add(Me.hist職業)
        Me.grp職業.Location = New System.Drawing.Point(12, 122)
        Me.grp職業.Name = "grp職業"
        Me.grp職業.Size = New System.Drawing.Size(960, 58)
        Me.grp職業.Text = "職業"
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日.Location = New System.Drawing.Point(12, 186)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.Size = New System.Drawing.Size(150, 24)
        Me.DateS計画変更日.Tag = "計画基準日,datetime"
        '
        'btn複写
        '
        Me.btn複写.Location = New System.Drawing.Point(170, 186)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Size = New System.Drawing.Size(120, 28)
        Me.btn複写.Text = "複写"
        Me.btn複写.UseVisualStyleBackColor = True
        '
        'btn緊急連絡先1
        '
        Me.btn緊急連絡先1.Location = New System.Drawing.Point(298, 186)
        Me.btn緊急連絡先1.Name = "btn緊急連絡先1"
        Me.btn緊急連絡先1.Size = New System.Drawing.Size(120, 28)
        Me.btn緊急連絡先1.Text = "緊急連絡先1"
        Me.btn緊急連絡先1.UseVisualStyleBackColor = True
        '
        'btn緊急連絡先2
        '
        Me.btn緊急連絡先2.Location = New System.Drawing.Point(426, 186)
        Me.btn緊急連絡先2.Name = "btn緊急連絡先2"
        Me.btn緊急連絡先2.Size = New System.Drawing.Size(120, 28)
        Me.btn緊急連絡先2.Text = "緊急連絡先2"
        Me.btn緊急連絡先2.UseVisualStyleBackColor = True
        '
        'btn主治医
        '
        Me.btn主治医.Location = New System.Drawing.Point(554, 186)
        Me.btn主治医.Name = "btn主治医"
        Me.btn主治医.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医.Text = "主治医"
        Me.btn主治医.UseVisualStyleBackColor = True
        '
        'btn主治医２
        '
        Me.btn主治医２.Location = New System.Drawing.Point(682, 186)
        Me.btn主治医２.Name = "btn主治医２"
        Me.btn主治医２.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医２.Text = "主治医２"
        Me.btn主治医２.UseVisualStyleBackColor = True
        '
        'btn主治医３
        '
        Me.btn主治医３.Location = New System.Drawing.Point(810, 186)
        Me.btn主治医３.Name = "btn主治医３"
        Me.btn主治医３.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医３.Text = "主治医３"
        Me.btn主治医３.UseVisualStyleBackColor = True
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.Location = New System.Drawing.Point(12, 220)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Size = New System.Drawing.Size(220, 24)
        Me.cmb支援事業所名.Tag = "支援事業所_番号,varchar,10"
        '
        'hist職業
        '
        Me.hist職業.Location = New System.Drawing.Point(10, 20)
        Me.hist職業.Name = "hist職業"
        Me.hist職業.Size = New System.Drawing.Size(260, 24)
        Me.hist職業.Tag = "職業,varchar,50"
        '
        'cmb担当ケアマネ
        '
        Me.cmb担当ケアマネ.Location = New System.Drawing.Point(240, 220)
        Me.cmb担当ケアマネ.Name = "cmb担当ケアマネ"
        Me.cmb担当ケアマネ.Size = New System.Drawing.Size(260, 24)
        Me.cmb担当ケアマネ.Tag = "支援事業所_ケアマネ,varchar,50"
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Location = New System.Drawing.Point(508, 220)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt被保険者番号.Tag = "被保険者番号,varchar,10"
        '
        'zip本人
        '
        Me.zip本人.Location = New System.Drawing.Point(776, 220)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Size = New System.Drawing.Size(110, 24)
        Me.zip本人.Tag = "利用者_郵便番号,varchar,8"
        Me.zip本人._p入力_都道府県 = Me.hist都道府県_本人連絡先
        Me.zip本人._p入力_市区町村 = Me.hist市区町村_本人連絡先
        Me.zip本人._p入力_住所 = Me.txt住所１_本人連絡先
        '
        'hist都道府県_本人連絡先
        '
        Me.hist都道府県_本人連絡先.Location = New System.Drawing.Point(12, 250)
        Me.hist都道府県_本人連絡先.Name = "hist都道府県_本人連絡先"
        Me.hist都道府県_本人連絡先.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_本人連絡先.Tag = "本人連絡先_都道府県,varchar,24"
        '
        'hist市区町村_本人連絡先
        '
        Me.hist市区町村_本人連絡先.Location = New System.Drawing.Point(280, 250)
        Me.hist市区町村_本人連絡先.Name = "hist市区町村_本人連絡先"
        Me.hist市区町村_本人連絡先.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_本人連絡先.Tag = "本人連絡先_市区町村,varchar,24"
        '
        'txt住所１_本人連絡先
        '
        Me.txt住所１_本人連絡先.Location = New System.Drawing.Point(548, 250)
        Me.txt住所１_本人連絡先.Name = "txt住所１_本人連絡先"
        Me.txt住所１_本人連絡先.Size = New System.Drawing.Size(260, 24)
        Me.txt住所１_本人連絡先.Tag = "利用者_住所1,varchar"
        '
        'MyTel1
        '
        Me.MyTel1.Location = New System.Drawing.Point(816, 250)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(150, 24)
        Me.MyTel1.Tag = "利用者_TEL,varchar,20"
        '
        'cmb緊急_氏名
        '
        Me.cmb緊急_氏名.Location = New System.Drawing.Point(12, 280)
        Me.cmb緊急_氏名.Name = "cmb緊急_氏名"
        Me.cmb緊急_氏名.Size = New System.Drawing.Size(260, 24)
        Me.cmb緊急_氏名.Tag = "緊急連絡先_氏名,varchar,50"
        '
        'cmb緊急_続柄
        '
        Me.cmb緊急_続柄.Location = New System.Drawing.Point(280, 280)
        Me.cmb緊急_続柄.Name = "cmb緊急_続柄"
        Me.cmb緊急_続柄.Size = New System.Drawing.Size(260, 24)
        Me.cmb緊急_続柄.Tag = "緊急連絡先_続柄,varchar,20"
        '
        'zip緊急
        '
        Me.zip緊急.Location = New System.Drawing.Point(548, 280)
        Me.zip緊急.Name = "zip緊急"
        Me.zip緊急.Size = New System.Drawing.Size(110, 24)
        Me.zip緊急.Tag = "緊急連絡先_郵便番号,varchar,8"
        '
        'hist都道府県_緊急
        '
        Me.hist都道府県_緊急.Location = New System.Drawing.Point(666, 280)
        Me.hist都道府県_緊急.Name = "hist都道府県_緊急"
        Me.hist都道府県_緊急.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_緊急.Tag = "緊急連絡先_住所1,varchar"
        '
        'hist市区町村_緊急
        '
        Me.hist市区町村_緊急.Location = New System.Drawing.Point(12, 310)
        Me.hist市区町村_緊急.Name = "hist市区町村_緊急"
        Me.hist市区町村_緊急.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_緊急.Tag = "緊急連絡先_住所2,varchar"
        '
        'txt緊急住所
        '
        Me.txt緊急住所.Location = New System.Drawing.Point(280, 310)
        Me.txt緊急住所.Name = "txt緊急住所"
        Me.txt緊急住所.Size = New System.Drawing.Size(260, 24)
        Me.txt緊急住所.Tag = "緊急連絡先_住所3,varchar"
        '
        'tel緊急
        '
        Me.tel緊急.Location = New System.Drawing.Point(548, 310)
        Me.tel緊急.Name = "tel緊急"
        Me.tel緊急.Size = New System.Drawing.Size(150, 24)
        Me.tel緊急.Tag = "緊急連絡先_TEL,varchar,20"
        '
        'tel緊急_携帯
        '
        Me.tel緊急_携帯.Location = New System.Drawing.Point(706, 310)
        Me.tel緊急_携帯.Name = "tel緊急_携帯"
        Me.tel緊急_携帯.Size = New System.Drawing.Size(150, 24)
        Me.tel緊急_携帯.Tag = "緊急連絡先_携帯TEL,varchar,20"
        '
        'tel支援事業所_携帯
        '
        Me.tel支援事業所_携帯.Location = New System.Drawing.Point(12, 340)
        Me.tel支援事業所_携帯.Name = "tel支援事業所_携帯"
        Me.tel支援事業所_携帯.Size = New System.Drawing.Size(150, 24)
        Me.tel支援事業所_携帯.Tag = "支援事業所_携帯TEL,varchar,20"
        '
        'tel支援事業所
        '
        Me.tel支援事業所.Location = New System.Drawing.Point(170, 340)
        Me.tel支援事業所.Name = "tel支援事業所"
        Me.tel支援事業所.Size = New System.Drawing.Size(150, 24)
        Me.tel支援事業所.Tag = "支援事業所_TEL,varchar,20"
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Location = New System.Drawing.Point(328, 340)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(220, 24)
        Me.Cmb要介護度.Tag = "要介護度,varchar,10"
        '
        'cmb保険者
        '
        Me.cmb保険者.Location = New System.Drawing.Point(556, 340)
        Me.cmb保険者.Name = "cmb保険者"
        Me.cmb保険者.Size = New System.Drawing.Size(220, 24)
        Me.cmb保険者.Tag = "保険者番号,varchar,10"
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Location = New System.Drawing.Point(784, 340)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.Size = New System.Drawing.Size(150, 24)
        Me.Date有効FROM.Tag = "認定有効期間開始,datetime"
        '
        'Date有効TO
        '
        Me.Date有効TO.Location = New System.Drawing.Point(12, 370)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.Size = New System.Drawing.Size(150, 24)
        Me.Date有効TO.Tag = "認定有効期間終了,datetime"
        '
        'My家族図_画面用1
        '
        Me.My家族図_画面用1.Location = New System.Drawing.Point(170, 370)
        Me.My家族図_画面用1.Name = "My家族図_画面用1"
        Me.My家族図_画面用1.Size = New System.Drawing.Size(200, 24)
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(378, 370)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(260, 24)
        Me.MyHistoryCombo1.Tag = "主治医_病院名1,varchar,100"
        '
        'hist主治医師名
        '
        Me.hist主治医師名.Location = New System.Drawing.Point(646, 370)
        Me.hist主治医師名.Name = "hist主治医師名"
        Me.hist主治医師名.Size = New System.Drawing.Size(260, 24)
        Me.hist主治医師名.Tag = "主治医_医師名,varchar,50"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(12, 400)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(260, 24)
        Me.TextBox11.Tag = "主治医_病院名2,varchar,100"
        '
        'tel主治医
        '
        Me.tel主治医.Location = New System.Drawing.Point(280, 400)
        Me.tel主治医.Name = "tel主治医"
        Me.tel主治医.Size = New System.Drawing.Size(150, 24)
        Me.tel主治医.Tag = "主治医_TEL,varchar,20"
        '
        'fax主治医
        '
        Me.fax主治医.Location = New System.Drawing.Point(438, 400)
        Me.fax主治医.Name = "fax主治医"
        Me.fax主治医.Size = New System.Drawing.Size(150, 24)
        Me.fax主治医.Tag = "主治医_FAX,varchar,20"
        '
        'zip主治医
        '
        Me.zip主治医.Location = New System.Drawing.Point(596, 400)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Size = New System.Drawing.Size(110, 24)
        Me.zip主治医.Tag = "主治医住所_郵便番号,varchar,8"
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(12, 430)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_主治医.Tag = "主治医住所_都道府県,varchar,24"
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(280, 430)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_主治医.Tag = "主治医住所_市区町村,varchar,24"
        '
        'txt住所１_主治医
        '
        Me.txt住所１_主治医.Location = New System.Drawing.Point(548, 430)
        Me.txt住所１_主治医.Name = "txt住所１_主治医"
        Me.txt住所１_主治医.Size = New System.Drawing.Size(260, 24)
        Me.txt住所１_主治医.Tag = "主治医住所_その他,varchar"
        '
        'grp計画作成日
        '
        Me.grp計画作成日.Controls.Add(Me.cmb計画作成日)
        Me.grp計画作成日.Controls.Add(Me.lbl選択リスト)
        Me.grp計画作成日.Location = New System.Drawing.Point(12, 460)
        Me.grp計画作成日.Name = "grp計画作成日"
        Me.grp計画作成日.Size = New System.Drawing.Size(960, 58)
        Me.grp計画作成日.Text = "計画作成日"
        '
        'lbl選択リスト
        '
        Me.lbl選択リスト.Location = New System.Drawing.Point(238, 20)
        Me.lbl選択リスト.Name = "lbl選択リスト"
        Me.lbl選択リスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl選択リスト.Text = "選択リスト"
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_利用者_住所2)
        Me.gbその他の項目.Controls.Add(Me.txt_利用者_住所2)
        Me.gbその他の項目.Controls.Add(Me.lbl_支援事業所_名称)
        Me.gbその他の項目.Controls.Add(Me.txt_支援事業所_名称)
        Me.gbその他の項目.Controls.Add(Me.lbl_保険者名)
        Me.gbその他の項目.Controls.Add(Me.txt_保険者名)
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 524)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 88)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_利用者_住所2
        '
        Me.lbl_利用者_住所2.Location = New System.Drawing.Point(10, 20)
        Me.lbl_利用者_住所2.Name = "lbl_利用者_住所2"
        Me.lbl_利用者_住所2.Size = New System.Drawing.Size(160, 20)
        Me.lbl_利用者_住所2.Text = "利用者_住所2"
        '
        'txt_利用者_住所2
        '
        Me.txt_利用者_住所2.Location = New System.Drawing.Point(178, 20)
        Me.txt_利用者_住所2.Name = "txt_利用者_住所2"
        Me.txt_利用者_住所2.Size = New System.Drawing.Size(260, 24)
        Me.txt_利用者_住所2.Tag = "利用者_住所2,varchar"
        '
        'lbl_支援事業所_名称
        '
        Me.lbl_支援事業所_名称.Location = New System.Drawing.Point(446, 20)
        Me.lbl_支援事業所_名称.Name = "lbl_支援事業所_名称"
        Me.lbl_支援事業所_名称.Size = New System.Drawing.Size(160, 20)
        Me.lbl_支援事業所_名称.Text = "支援事業所_名称"
        '
        'txt_支援事業所_名称
        '
        Me.txt_支援事業所_名称.Location = New System.Drawing.Point(614, 20)
        Me.txt_支援事業所_名称.Name = "txt_支援事業所_名称"
        Me.txt_支援事業所_名称.Size = New System.Drawing.Size(260, 24)
        Me.txt_支援事業所_名称.Tag = "支援事業所_名称,varchar"
        '
        'lbl_保険者名
        '
        Me.lbl_保険者名.Location = New System.Drawing.Point(10, 50)
        Me.lbl_保険者名.Name = "lbl_保険者名"
        Me.lbl_保険者名.Size = New System.Drawing.Size(160, 20)
        Me.lbl_保険者名.Text = "保険者名"
        '
        'txt_保険者名
        '
        Me.txt_保険者名.Location = New System.Drawing.Point(178, 50)
        Me.txt_保険者名.Name = "txt_保険者名"
        Me.txt_保険者名.Size = New System.Drawing.Size(260, 24)
        Me.txt_保険者名.Tag = "保険者名,varchar"
        '
        'f提供サービス計画書_基本
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(420, 18)
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        Me.btn新規.Name = "btn新規"
        '
        'lblTel緊急
        '
        Me.lblTel緊急.Location = New System.Drawing.Point(548, 292)
        Me.lblTel緊急.Size = New System.Drawing.Size(150, 16)
        Me.lblTel緊急.Text = "TEL"
        Me.lblTel緊急.Name = "lblTel緊急"
        '
        'lblTel緊急_携帯
        '
        Me.lblTel緊急_携帯.Location = New System.Drawing.Point(706, 292)
        Me.lblTel緊急_携帯.Size = New System.Drawing.Size(150, 16)
        Me.lblTel緊急_携帯.Text = "携帯TEL"
        Me.lblTel緊急_携帯.Visible = False
        Me.lblTel緊急_携帯.Name = "lblTel緊急_携帯"
        '
        'lblTel支援事業所_携帯
        '
        Me.lblTel支援事業所_携帯.Location = New System.Drawing.Point(12, 324)
        Me.lblTel支援事業所_携帯.Size = New System.Drawing.Size(150, 16)
        Me.lblTel支援事業所_携帯.Text = "携帯TEL"
        Me.lblTel支援事業所_携帯.Visible = False
        Me.lblTel支援事業所_携帯.Name = "lblTel支援事業所_携帯"
        Me.grp計画作成日.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.lblTel緊急)
        Me.Controls.Add(Me.lblTel緊急_携帯)
        Me.Controls.Add(Me.lblTel支援事業所_携帯)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My提供_計画書PageButton1)
        Me.Controls.Add(Me.btnヘルパーアサイン)
        Me.Controls.Add(Me.grp職業)
        Me.Controls.Add(Me.DateS計画変更日)
        Me.Controls.Add(Me.btn複写)
        Me.Controls.Add(Me.btn緊急連絡先1)
        Me.Controls.Add(Me.btn緊急連絡先2)
        Me.Controls.Add(Me.btn主治医)
        Me.Controls.Add(Me.btn主治医２)
        Me.Controls.Add(Me.btn主治医３)
        Me.Controls.Add(Me.cmb支援事業所名)
        Me.Controls.Add(Me.cmb担当ケアマネ)
        Me.Controls.Add(Me.txt被保険者番号)
        Me.Controls.Add(Me.zip本人)
        Me.Controls.Add(Me.hist都道府県_本人連絡先)
        Me.Controls.Add(Me.hist市区町村_本人連絡先)
        Me.Controls.Add(Me.txt住所１_本人連絡先)
        Me.Controls.Add(Me.MyTel1)
        Me.Controls.Add(Me.cmb緊急_氏名)
        Me.Controls.Add(Me.cmb緊急_続柄)
        Me.Controls.Add(Me.zip緊急)
        Me.Controls.Add(Me.hist都道府県_緊急)
        Me.Controls.Add(Me.hist市区町村_緊急)
        Me.Controls.Add(Me.txt緊急住所)
        Me.Controls.Add(Me.tel緊急)
        Me.Controls.Add(Me.tel緊急_携帯)
        Me.Controls.Add(Me.tel支援事業所_携帯)
        Me.Controls.Add(Me.tel支援事業所)
        Me.Controls.Add(Me.Cmb要介護度)
        Me.Controls.Add(Me.cmb保険者)
        Me.Controls.Add(Me.Date有効FROM)
        Me.Controls.Add(Me.Date有効TO)
        Me.Controls.Add(Me.My家族図_画面用1)
        Me.Controls.Add(Me.MyHistoryCombo1)
        Me.Controls.Add(Me.hist主治医師名)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.tel主治医)
        Me.Controls.Add(Me.fax主治医)
        Me.Controls.Add(Me.zip主治医)
        Me.Controls.Add(Me.hist都道府県_主治医)
        Me.Controls.Add(Me.hist市区町村_主治医)
        Me.Controls.Add(Me.txt住所１_主治医)
        Me.Controls.Add(Me.grp計画作成日)
        Me.Controls.Add(Me.gbその他の項目)
        Me.Name = "f提供サービス計画書_基本"
        Me.Text = "提供サービス計画書 基本情報"
        Me.gbその他の項目.ResumeLayout(False)
        Me.grp計画作成日.ResumeLayout(False)
        Me.grp職業.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My提供_計画書PageButton1 As FirstCareV5.My提供_計画書PageButton
    Friend WithEvents btnヘルパーアサイン As System.Windows.Forms.Button
    Friend WithEvents grp職業 As System.Windows.Forms.GroupBox
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents btn複写 As System.Windows.Forms.Button
    Friend WithEvents btn緊急連絡先1 As System.Windows.Forms.Button
    Friend WithEvents btn緊急連絡先2 As System.Windows.Forms.Button
    Friend WithEvents btn主治医 As System.Windows.Forms.Button
    Friend WithEvents btn主治医２ As System.Windows.Forms.Button
    Friend WithEvents btn主治医３ As System.Windows.Forms.Button
    Friend WithEvents cmb支援事業所名 As System.Windows.Forms.ComboBox
    Friend WithEvents hist職業 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb担当ケアマネ As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents zip本人 As FirstCareV5.cMy郵便番号
    Friend WithEvents hist都道府県_本人連絡先 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_本人連絡先 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_本人連絡先 As System.Windows.Forms.TextBox
    Friend WithEvents MyTel1 As FirstCareV5.MyTel
    Friend WithEvents cmb緊急_氏名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb緊急_続柄 As FirstCareV5.MyHistoryCombo
    Friend WithEvents zip緊急 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_緊急 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_緊急 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt緊急住所 As System.Windows.Forms.TextBox
    Friend WithEvents tel緊急 As FirstCareV5.MyTel
    Friend WithEvents tel緊急_携帯 As FirstCareV5.MyTel
    Friend WithEvents tel支援事業所_携帯 As FirstCareV5.MyTel
    Friend WithEvents tel支援事業所 As FirstCareV5.MyTel
    Friend WithEvents Cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb保険者 As System.Windows.Forms.ComboBox
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents Date有効TO As FirstCareV5.MyDate
    Friend WithEvents My家族図_画面用1 As FirstCareV5.My家族図_画面用
    Friend WithEvents MyHistoryCombo1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist主治医師名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents tel主治医 As FirstCareV5.MyTel
    Friend WithEvents fax主治医 As FirstCareV5.MyTel
    Friend WithEvents zip主治医 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_主治医 As System.Windows.Forms.TextBox
    Friend WithEvents grp計画作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl選択リスト As System.Windows.Forms.Label
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_利用者_住所2 As System.Windows.Forms.Label
    Friend WithEvents txt_利用者_住所2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_支援事業所_名称 As System.Windows.Forms.Label
    Friend WithEvents txt_支援事業所_名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_保険者名 As System.Windows.Forms.Label
    Friend WithEvents txt_保険者名 As System.Windows.Forms.TextBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents lblTel緊急 As System.Windows.Forms.Label
    Friend WithEvents lblTel緊急_携帯 As System.Windows.Forms.Label
    Friend WithEvents lblTel支援事業所_携帯 As System.Windows.Forms.Label
End Class
