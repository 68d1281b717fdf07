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
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl_DateS計画変更日 = New System.Windows.Forms.Label()
        Me.lbl_cmb支援事業所名 = New System.Windows.Forms.Label()
        Me.lbl_cmb担当ケアマネ = New System.Windows.Forms.Label()
        Me.lbl_tel支援事業所 = New System.Windows.Forms.Label()
        Me.lbl_txt被保険者番号 = New System.Windows.Forms.Label()
        Me.lbl_cmb保険者 = New System.Windows.Forms.Label()
        Me.lbl_Cmb要介護度 = New System.Windows.Forms.Label()
        Me.lbl_Date有効FROM = New System.Windows.Forms.Label()
        Me.lbl_Date有効TO = New System.Windows.Forms.Label()
        Me.lbl_zip本人 = New System.Windows.Forms.Label()
        Me.lbl_hist都道府県_本人連絡先 = New System.Windows.Forms.Label()
        Me.lbl_hist市区町村_本人連絡先 = New System.Windows.Forms.Label()
        Me.lbl_txt住所１_本人連絡先 = New System.Windows.Forms.Label()
        Me.lbl_MyTel1 = New System.Windows.Forms.Label()
        Me.lbl_My家族図_画面用1 = New System.Windows.Forms.Label()
        Me.lbl_cmb緊急_氏名 = New System.Windows.Forms.Label()
        Me.lbl_cmb緊急_続柄 = New System.Windows.Forms.Label()
        Me.lbl_zip緊急 = New System.Windows.Forms.Label()
        Me.lbl_hist都道府県_緊急 = New System.Windows.Forms.Label()
        Me.lbl_hist市区町村_緊急 = New System.Windows.Forms.Label()
        Me.lbl_txt緊急住所 = New System.Windows.Forms.Label()
        Me.lbl_MyHistoryCombo1 = New System.Windows.Forms.Label()
        Me.lbl_TextBox11 = New System.Windows.Forms.Label()
        Me.lbl_hist主治医師名 = New System.Windows.Forms.Label()
        Me.lbl_tel主治医 = New System.Windows.Forms.Label()
        Me.lbl_fax主治医 = New System.Windows.Forms.Label()
        Me.lbl_zip主治医 = New System.Windows.Forms.Label()
        Me.lbl_hist都道府県_主治医 = New System.Windows.Forms.Label()
        Me.lbl_hist市区町村_主治医 = New System.Windows.Forms.Label()
        Me.lbl_txt住所１_主治医 = New System.Windows.Forms.Label()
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
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'My提供_計画書PageButton1
        '
        Me.My提供_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My提供_計画書PageButton1.Name = "My提供_計画書PageButton1"
        Me.My提供_計画書PageButton1.Size = New System.Drawing.Size(355, 42)
        '
        'btnヘルパーアサイン
        '
        Me.btnヘルパーアサイン.Location = New System.Drawing.Point(380, 112)
        Me.btnヘルパーアサイン.Name = "btnヘルパーアサイン"
        Me.btnヘルパーアサイン.Size = New System.Drawing.Size(120, 28)
        Me.btnヘルパーアサイン.Text = "ヘルパーアサイン"
        Me.btnヘルパーアサイン.UseVisualStyleBackColor = True
        '
        'grp職業
        '
        Me.grp職業.Controls.Add(Me.hist職業)
        Me.grp職業.Location = New System.Drawing.Point(5, 577)
        Me.grp職業.Name = "grp職業"
        Me.grp職業.Size = New System.Drawing.Size(960, 58)
        Me.grp職業.Text = "職業"
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日.Location = New System.Drawing.Point(190, 5)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.Size = New System.Drawing.Size(150, 24)
        Me.DateS計画変更日.Tag = "計画基準日,datetime"
        '
        'btn複写
        '
        Me.btn複写.Location = New System.Drawing.Point(5, 35)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Size = New System.Drawing.Size(120, 28)
        Me.btn複写.Text = "複写"
        Me.btn複写.UseVisualStyleBackColor = True
        '
        'btn緊急連絡先1
        '
        Me.btn緊急連絡先1.Location = New System.Drawing.Point(133, 35)
        Me.btn緊急連絡先1.Name = "btn緊急連絡先1"
        Me.btn緊急連絡先1.Size = New System.Drawing.Size(120, 28)
        Me.btn緊急連絡先1.Text = "緊急連絡先1"
        Me.btn緊急連絡先1.UseVisualStyleBackColor = True
        '
        'btn緊急連絡先2
        '
        Me.btn緊急連絡先2.Location = New System.Drawing.Point(261, 35)
        Me.btn緊急連絡先2.Name = "btn緊急連絡先2"
        Me.btn緊急連絡先2.Size = New System.Drawing.Size(120, 28)
        Me.btn緊急連絡先2.Text = "緊急連絡先2"
        Me.btn緊急連絡先2.UseVisualStyleBackColor = True
        '
        'btn主治医
        '
        Me.btn主治医.Location = New System.Drawing.Point(389, 35)
        Me.btn主治医.Name = "btn主治医"
        Me.btn主治医.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医.Text = "主治医"
        Me.btn主治医.UseVisualStyleBackColor = True
        '
        'btn主治医２
        '
        Me.btn主治医２.Location = New System.Drawing.Point(517, 35)
        Me.btn主治医２.Name = "btn主治医２"
        Me.btn主治医２.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医２.Text = "主治医２"
        Me.btn主治医２.UseVisualStyleBackColor = True
        '
        'btn主治医３
        '
        Me.btn主治医３.Location = New System.Drawing.Point(645, 35)
        Me.btn主治医３.Name = "btn主治医３"
        Me.btn主治医３.Size = New System.Drawing.Size(120, 28)
        Me.btn主治医３.Text = "主治医３"
        Me.btn主治医３.UseVisualStyleBackColor = True
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.Location = New System.Drawing.Point(190, 67)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Size = New System.Drawing.Size(220, 24)
        Me.cmb支援事業所名.Tag = "支援事業所_番号,varchar,10"
        Me.cmb支援事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        Me.cmb担当ケアマネ.Location = New System.Drawing.Point(650, 67)
        Me.cmb担当ケアマネ.Name = "cmb担当ケアマネ"
        Me.cmb担当ケアマネ.Size = New System.Drawing.Size(260, 24)
        Me.cmb担当ケアマネ.Tag = "支援事業所_ケアマネ,varchar,50"
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Location = New System.Drawing.Point(190, 127)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Size = New System.Drawing.Size(260, 24)
        Me.txt被保険者番号.Tag = "被保険者番号,varchar,10"
        '
        'zip本人
        '
        Me.zip本人.Location = New System.Drawing.Point(190, 217)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Size = New System.Drawing.Size(110, 24)
        Me.zip本人.Tag = "利用者_郵便番号,varchar,8"
        Me.zip本人._p入力_都道府県 = Me.hist都道府県_本人連絡先
        Me.zip本人._p入力_市区町村 = Me.hist市区町村_本人連絡先
        Me.zip本人._p入力_住所 = Me.txt住所１_本人連絡先
        '
        'hist都道府県_本人連絡先
        '
        Me.hist都道府県_本人連絡先.Location = New System.Drawing.Point(650, 217)
        Me.hist都道府県_本人連絡先.Name = "hist都道府県_本人連絡先"
        Me.hist都道府県_本人連絡先.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_本人連絡先.Tag = "本人連絡先_都道府県,varchar,24"
        '
        'hist市区町村_本人連絡先
        '
        Me.hist市区町村_本人連絡先.Location = New System.Drawing.Point(190, 247)
        Me.hist市区町村_本人連絡先.Name = "hist市区町村_本人連絡先"
        Me.hist市区町村_本人連絡先.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_本人連絡先.Tag = "本人連絡先_市区町村,varchar,24"
        '
        'txt住所１_本人連絡先
        '
        Me.txt住所１_本人連絡先.Location = New System.Drawing.Point(650, 247)
        Me.txt住所１_本人連絡先.Name = "txt住所１_本人連絡先"
        Me.txt住所１_本人連絡先.Size = New System.Drawing.Size(260, 24)
        Me.txt住所１_本人連絡先.Tag = "利用者_住所1,varchar"
        '
        'MyTel1
        '
        Me.MyTel1.Location = New System.Drawing.Point(190, 277)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(150, 24)
        Me.MyTel1.Tag = "利用者_TEL,varchar,20"
        '
        'cmb緊急_氏名
        '
        Me.cmb緊急_氏名.Location = New System.Drawing.Point(190, 307)
        Me.cmb緊急_氏名.Name = "cmb緊急_氏名"
        Me.cmb緊急_氏名.Size = New System.Drawing.Size(260, 24)
        Me.cmb緊急_氏名.Tag = "緊急連絡先_氏名,varchar,50"
        '
        'cmb緊急_続柄
        '
        Me.cmb緊急_続柄.Location = New System.Drawing.Point(650, 307)
        Me.cmb緊急_続柄.Name = "cmb緊急_続柄"
        Me.cmb緊急_続柄.Size = New System.Drawing.Size(260, 24)
        Me.cmb緊急_続柄.Tag = "緊急連絡先_続柄,varchar,20"
        '
        'zip緊急
        '
        Me.zip緊急.Location = New System.Drawing.Point(190, 337)
        Me.zip緊急.Name = "zip緊急"
        Me.zip緊急.Size = New System.Drawing.Size(110, 24)
        Me.zip緊急.Tag = "緊急連絡先_郵便番号,varchar,8"
        '
        'hist都道府県_緊急
        '
        Me.hist都道府県_緊急.Location = New System.Drawing.Point(650, 337)
        Me.hist都道府県_緊急.Name = "hist都道府県_緊急"
        Me.hist都道府県_緊急.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_緊急.Tag = "緊急連絡先_住所1,varchar"
        '
        'hist市区町村_緊急
        '
        Me.hist市区町村_緊急.Location = New System.Drawing.Point(190, 367)
        Me.hist市区町村_緊急.Name = "hist市区町村_緊急"
        Me.hist市区町村_緊急.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_緊急.Tag = "緊急連絡先_住所2,varchar"
        '
        'txt緊急住所
        '
        Me.txt緊急住所.Location = New System.Drawing.Point(650, 367)
        Me.txt緊急住所.Name = "txt緊急住所"
        Me.txt緊急住所.Size = New System.Drawing.Size(260, 24)
        Me.txt緊急住所.Tag = "緊急連絡先_住所3,varchar"
        '
        'tel緊急
        '
        Me.tel緊急.Location = New System.Drawing.Point(190, 397)
        Me.tel緊急.Name = "tel緊急"
        Me.tel緊急.Size = New System.Drawing.Size(150, 24)
        Me.tel緊急.Tag = "緊急連絡先_TEL,varchar,20"
        '
        'tel緊急_携帯
        '
        Me.tel緊急_携帯.Location = New System.Drawing.Point(650, 397)
        Me.tel緊急_携帯.Name = "tel緊急_携帯"
        Me.tel緊急_携帯.Size = New System.Drawing.Size(150, 24)
        Me.tel緊急_携帯.Tag = "緊急連絡先_携帯TEL,varchar,20"
        '
        'tel支援事業所_携帯
        '
        Me.tel支援事業所_携帯.Location = New System.Drawing.Point(650, 97)
        Me.tel支援事業所_携帯.Name = "tel支援事業所_携帯"
        Me.tel支援事業所_携帯.Size = New System.Drawing.Size(150, 24)
        Me.tel支援事業所_携帯.Tag = "支援事業所_携帯TEL,varchar,20"
        '
        'tel支援事業所
        '
        Me.tel支援事業所.Location = New System.Drawing.Point(190, 97)
        Me.tel支援事業所.Name = "tel支援事業所"
        Me.tel支援事業所.Size = New System.Drawing.Size(150, 24)
        Me.tel支援事業所.Tag = "支援事業所_TEL,varchar,20"
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Location = New System.Drawing.Point(190, 157)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(220, 24)
        Me.Cmb要介護度.Tag = "要介護度,varchar,10"
        '
        'cmb保険者
        '
        Me.cmb保険者.Location = New System.Drawing.Point(650, 127)
        Me.cmb保険者.Name = "cmb保険者"
        Me.cmb保険者.Size = New System.Drawing.Size(220, 24)
        Me.cmb保険者.Tag = "保険者番号,varchar,10"
        Me.cmb保険者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Location = New System.Drawing.Point(190, 187)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.Size = New System.Drawing.Size(150, 24)
        Me.Date有効FROM.Tag = "認定有効期間開始,datetime"
        '
        'Date有効TO
        '
        Me.Date有効TO.Location = New System.Drawing.Point(650, 187)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.Size = New System.Drawing.Size(150, 24)
        Me.Date有効TO.Tag = "認定有効期間終了,datetime"
        '
        'My家族図_画面用1
        '
        Me.My家族図_画面用1.Location = New System.Drawing.Point(650, 277)
        Me.My家族図_画面用1.Name = "My家族図_画面用1"
        Me.My家族図_画面用1.Size = New System.Drawing.Size(200, 24)
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(190, 427)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(260, 24)
        Me.MyHistoryCombo1.Tag = "主治医_病院名1,varchar,100"
        '
        'hist主治医師名
        '
        Me.hist主治医師名.Location = New System.Drawing.Point(190, 457)
        Me.hist主治医師名.Name = "hist主治医師名"
        Me.hist主治医師名.Size = New System.Drawing.Size(260, 24)
        Me.hist主治医師名.Tag = "主治医_医師名,varchar,50"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(650, 427)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(260, 24)
        Me.TextBox11.Tag = "主治医_病院名2,varchar,100"
        '
        'tel主治医
        '
        Me.tel主治医.Location = New System.Drawing.Point(650, 457)
        Me.tel主治医.Name = "tel主治医"
        Me.tel主治医.Size = New System.Drawing.Size(150, 24)
        Me.tel主治医.Tag = "主治医_TEL,varchar,20"
        '
        'fax主治医
        '
        Me.fax主治医.Location = New System.Drawing.Point(190, 487)
        Me.fax主治医.Name = "fax主治医"
        Me.fax主治医.Size = New System.Drawing.Size(150, 24)
        Me.fax主治医.Tag = "主治医_FAX,varchar,20"
        '
        'zip主治医
        '
        Me.zip主治医.Location = New System.Drawing.Point(650, 487)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Size = New System.Drawing.Size(110, 24)
        Me.zip主治医.Tag = "主治医住所_郵便番号,varchar,8"
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(190, 517)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_主治医.Tag = "主治医住所_都道府県,varchar,24"
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(650, 517)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_主治医.Tag = "主治医住所_市区町村,varchar,24"
        '
        'txt住所１_主治医
        '
        Me.txt住所１_主治医.Location = New System.Drawing.Point(190, 547)
        Me.txt住所１_主治医.Name = "txt住所１_主治医"
        Me.txt住所１_主治医.Size = New System.Drawing.Size(260, 24)
        Me.txt住所１_主治医.Tag = "主治医住所_その他,varchar"
        '
        'grp計画作成日
        '
        Me.grp計画作成日.Controls.Add(Me.lbl選択リスト)
        Me.grp計画作成日.Location = New System.Drawing.Point(5, 641)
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
        Me.gbその他の項目.Location = New System.Drawing.Point(5, 705)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 88)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_利用者_住所2
        '
        Me.lbl_利用者_住所2.Location = New System.Drawing.Point(10, 20)
        Me.lbl_利用者_住所2.Name = "lbl_利用者_住所2"
        Me.lbl_利用者_住所2.Size = New System.Drawing.Size(160, 20)
        Me.lbl_利用者_住所2.Text = "住所２"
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
        Me.lbl_支援事業所_名称.Text = "支援事業所 名称"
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
        'Label計画作成日
        '
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Text = "計画作成日"
        Me.Label計画作成日.Name = "Label計画作成日"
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
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.btn印刷.Name = "btn印刷"
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.Location = New System.Drawing.Point(10, 160)
        Me.Panel項目.Size = New System.Drawing.Size(950, 495)
        Me.Panel項目.Name = "Panel項目"
        '
        'lbl_DateS計画変更日
        '
        Me.lbl_DateS計画変更日.Location = New System.Drawing.Point(5, 8)
        Me.lbl_DateS計画変更日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_DateS計画変更日.Text = "計画作成（変更）日"
        Me.lbl_DateS計画変更日.Name = "lbl_DateS計画変更日"
        '
        'lbl_cmb支援事業所名
        '
        Me.lbl_cmb支援事業所名.Location = New System.Drawing.Point(5, 70)
        Me.lbl_cmb支援事業所名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb支援事業所名.Text = "居宅介護支援事業所"
        Me.lbl_cmb支援事業所名.Name = "lbl_cmb支援事業所名"
        '
        'lbl_cmb担当ケアマネ
        '
        Me.lbl_cmb担当ケアマネ.Location = New System.Drawing.Point(465, 70)
        Me.lbl_cmb担当ケアマネ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb担当ケアマネ.Text = "担当ケアマネジャー"
        Me.lbl_cmb担当ケアマネ.Name = "lbl_cmb担当ケアマネ"
        '
        'lbl_tel支援事業所
        '
        Me.lbl_tel支援事業所.Location = New System.Drawing.Point(5, 100)
        Me.lbl_tel支援事業所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel支援事業所.Text = "支援事業所 TEL"
        Me.lbl_tel支援事業所.Name = "lbl_tel支援事業所"
        '
        'lbl_txt被保険者番号
        '
        Me.lbl_txt被保険者番号.Location = New System.Drawing.Point(5, 130)
        Me.lbl_txt被保険者番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt被保険者番号.Text = "被保険者番号"
        Me.lbl_txt被保険者番号.Name = "lbl_txt被保険者番号"
        '
        'lbl_cmb保険者
        '
        Me.lbl_cmb保険者.Location = New System.Drawing.Point(465, 130)
        Me.lbl_cmb保険者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb保険者.Text = "保険者"
        Me.lbl_cmb保険者.Name = "lbl_cmb保険者"
        '
        'lbl_Cmb要介護度
        '
        Me.lbl_Cmb要介護度.Location = New System.Drawing.Point(5, 160)
        Me.lbl_Cmb要介護度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Cmb要介護度.Text = "要介護度"
        Me.lbl_Cmb要介護度.Name = "lbl_Cmb要介護度"
        '
        'lbl_Date有効FROM
        '
        Me.lbl_Date有効FROM.Location = New System.Drawing.Point(5, 190)
        Me.lbl_Date有効FROM.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date有効FROM.Text = "認定有効期間（開始）"
        Me.lbl_Date有効FROM.Name = "lbl_Date有効FROM"
        '
        'lbl_Date有効TO
        '
        Me.lbl_Date有効TO.Location = New System.Drawing.Point(465, 190)
        Me.lbl_Date有効TO.Size = New System.Drawing.Size(180, 18)
        Me.lbl_Date有効TO.Text = "認定有効期間（終了）"
        Me.lbl_Date有効TO.Name = "lbl_Date有効TO"
        '
        'lbl_zip本人
        '
        Me.lbl_zip本人.Location = New System.Drawing.Point(5, 220)
        Me.lbl_zip本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip本人.Text = "郵便番号"
        Me.lbl_zip本人.Name = "lbl_zip本人"
        '
        'lbl_hist都道府県_本人連絡先
        '
        Me.lbl_hist都道府県_本人連絡先.Location = New System.Drawing.Point(465, 220)
        Me.lbl_hist都道府県_本人連絡先.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist都道府県_本人連絡先.Text = "都道府県"
        Me.lbl_hist都道府県_本人連絡先.Name = "lbl_hist都道府県_本人連絡先"
        '
        'lbl_hist市区町村_本人連絡先
        '
        Me.lbl_hist市区町村_本人連絡先.Location = New System.Drawing.Point(5, 250)
        Me.lbl_hist市区町村_本人連絡先.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist市区町村_本人連絡先.Text = "市区町村"
        Me.lbl_hist市区町村_本人連絡先.Name = "lbl_hist市区町村_本人連絡先"
        '
        'lbl_txt住所１_本人連絡先
        '
        Me.lbl_txt住所１_本人連絡先.Location = New System.Drawing.Point(465, 250)
        Me.lbl_txt住所１_本人連絡先.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt住所１_本人連絡先.Text = "住所"
        Me.lbl_txt住所１_本人連絡先.Name = "lbl_txt住所１_本人連絡先"
        '
        'lbl_MyTel1
        '
        Me.lbl_MyTel1.Location = New System.Drawing.Point(5, 280)
        Me.lbl_MyTel1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_MyTel1.Text = "TEL"
        Me.lbl_MyTel1.Name = "lbl_MyTel1"
        '
        'lbl_My家族図_画面用1
        '
        Me.lbl_My家族図_画面用1.Location = New System.Drawing.Point(465, 280)
        Me.lbl_My家族図_画面用1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_My家族図_画面用1.Text = "家族図"
        Me.lbl_My家族図_画面用1.Name = "lbl_My家族図_画面用1"
        '
        'lbl_cmb緊急_氏名
        '
        Me.lbl_cmb緊急_氏名.Location = New System.Drawing.Point(5, 310)
        Me.lbl_cmb緊急_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb緊急_氏名.Text = "緊急連絡先 氏名"
        Me.lbl_cmb緊急_氏名.Name = "lbl_cmb緊急_氏名"
        '
        'lbl_cmb緊急_続柄
        '
        Me.lbl_cmb緊急_続柄.Location = New System.Drawing.Point(465, 310)
        Me.lbl_cmb緊急_続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_cmb緊急_続柄.Text = "緊急連絡先 続柄"
        Me.lbl_cmb緊急_続柄.Name = "lbl_cmb緊急_続柄"
        '
        'lbl_zip緊急
        '
        Me.lbl_zip緊急.Location = New System.Drawing.Point(5, 340)
        Me.lbl_zip緊急.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip緊急.Text = "緊急連絡先 郵便番号"
        Me.lbl_zip緊急.Name = "lbl_zip緊急"
        '
        'lbl_hist都道府県_緊急
        '
        Me.lbl_hist都道府県_緊急.Location = New System.Drawing.Point(465, 340)
        Me.lbl_hist都道府県_緊急.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist都道府県_緊急.Text = "緊急連絡先 都道府県"
        Me.lbl_hist都道府県_緊急.Name = "lbl_hist都道府県_緊急"
        '
        'lbl_hist市区町村_緊急
        '
        Me.lbl_hist市区町村_緊急.Location = New System.Drawing.Point(5, 370)
        Me.lbl_hist市区町村_緊急.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist市区町村_緊急.Text = "緊急連絡先 市区町村"
        Me.lbl_hist市区町村_緊急.Name = "lbl_hist市区町村_緊急"
        '
        'lbl_txt緊急住所
        '
        Me.lbl_txt緊急住所.Location = New System.Drawing.Point(465, 370)
        Me.lbl_txt緊急住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt緊急住所.Text = "緊急連絡先 住所"
        Me.lbl_txt緊急住所.Name = "lbl_txt緊急住所"
        '
        'lbl_MyHistoryCombo1
        '
        Me.lbl_MyHistoryCombo1.Location = New System.Drawing.Point(5, 430)
        Me.lbl_MyHistoryCombo1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_MyHistoryCombo1.Text = "主治医 病院名"
        Me.lbl_MyHistoryCombo1.Name = "lbl_MyHistoryCombo1"
        '
        'lbl_TextBox11
        '
        Me.lbl_TextBox11.Location = New System.Drawing.Point(465, 430)
        Me.lbl_TextBox11.Size = New System.Drawing.Size(180, 18)
        Me.lbl_TextBox11.Text = "主治医 病院名２"
        Me.lbl_TextBox11.Name = "lbl_TextBox11"
        '
        'lbl_hist主治医師名
        '
        Me.lbl_hist主治医師名.Location = New System.Drawing.Point(5, 460)
        Me.lbl_hist主治医師名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist主治医師名.Text = "主治医 医師名"
        Me.lbl_hist主治医師名.Name = "lbl_hist主治医師名"
        '
        'lbl_tel主治医
        '
        Me.lbl_tel主治医.Location = New System.Drawing.Point(465, 460)
        Me.lbl_tel主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel主治医.Text = "主治医 TEL"
        Me.lbl_tel主治医.Name = "lbl_tel主治医"
        '
        'lbl_fax主治医
        '
        Me.lbl_fax主治医.Location = New System.Drawing.Point(5, 490)
        Me.lbl_fax主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_fax主治医.Text = "主治医 FAX"
        Me.lbl_fax主治医.Name = "lbl_fax主治医"
        '
        'lbl_zip主治医
        '
        Me.lbl_zip主治医.Location = New System.Drawing.Point(465, 490)
        Me.lbl_zip主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_zip主治医.Text = "主治医 郵便番号"
        Me.lbl_zip主治医.Name = "lbl_zip主治医"
        '
        'lbl_hist都道府県_主治医
        '
        Me.lbl_hist都道府県_主治医.Location = New System.Drawing.Point(5, 520)
        Me.lbl_hist都道府県_主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist都道府県_主治医.Text = "主治医 都道府県"
        Me.lbl_hist都道府県_主治医.Name = "lbl_hist都道府県_主治医"
        '
        'lbl_hist市区町村_主治医
        '
        Me.lbl_hist市区町村_主治医.Location = New System.Drawing.Point(465, 520)
        Me.lbl_hist市区町村_主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_hist市区町村_主治医.Text = "主治医 市区町村"
        Me.lbl_hist市区町村_主治医.Name = "lbl_hist市区町村_主治医"
        '
        'lbl_txt住所１_主治医
        '
        Me.lbl_txt住所１_主治医.Location = New System.Drawing.Point(5, 550)
        Me.lbl_txt住所１_主治医.Size = New System.Drawing.Size(180, 18)
        Me.lbl_txt住所１_主治医.Text = "主治医 住所"
        Me.lbl_txt住所１_主治医.Name = "lbl_txt住所１_主治医"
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
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        Me.btn新規.Name = "btn新規"
        '
        'lblTel緊急
        '
        Me.lblTel緊急.Location = New System.Drawing.Point(5, 400)
        Me.lblTel緊急.Size = New System.Drawing.Size(180, 18)
        Me.lblTel緊急.Text = "緊急連絡先 TEL"
        Me.lblTel緊急.Name = "lblTel緊急"
        '
        'lblTel緊急_携帯
        '
        Me.lblTel緊急_携帯.Location = New System.Drawing.Point(465, 400)
        Me.lblTel緊急_携帯.Size = New System.Drawing.Size(180, 18)
        Me.lblTel緊急_携帯.Text = "緊急連絡先 携帯TEL"
        Me.lblTel緊急_携帯.Visible = False
        Me.lblTel緊急_携帯.Name = "lblTel緊急_携帯"
        '
        'lblTel支援事業所_携帯
        '
        Me.lblTel支援事業所_携帯.Location = New System.Drawing.Point(465, 100)
        Me.lblTel支援事業所_携帯.Size = New System.Drawing.Size(180, 18)
        Me.lblTel支援事業所_携帯.Text = "支援事業所 携帯TEL"
        Me.lblTel支援事業所_携帯.Visible = False
        Me.lblTel支援事業所_携帯.Name = "lblTel支援事業所_携帯"
        Me.Name = "f提供サービス計画書_基本"
        Me.Text = "提供サービス計画書 基本情報"
        Me.gbその他の項目.ResumeLayout(False)
        Me.grp計画作成日.ResumeLayout(False)
        Me.grp職業.ResumeLayout(False)
        Me.Controls.Add(Me.Label計画作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Panel項目)
        Me.Panel項目.Controls.Add(Me.lbl_DateS計画変更日)
        Me.Panel項目.Controls.Add(Me.lbl_cmb支援事業所名)
        Me.Panel項目.Controls.Add(Me.lbl_cmb担当ケアマネ)
        Me.Panel項目.Controls.Add(Me.lbl_tel支援事業所)
        Me.Panel項目.Controls.Add(Me.lbl_txt被保険者番号)
        Me.Panel項目.Controls.Add(Me.lbl_cmb保険者)
        Me.Panel項目.Controls.Add(Me.lbl_Cmb要介護度)
        Me.Panel項目.Controls.Add(Me.lbl_Date有効FROM)
        Me.Panel項目.Controls.Add(Me.lbl_Date有効TO)
        Me.Panel項目.Controls.Add(Me.lbl_zip本人)
        Me.Panel項目.Controls.Add(Me.lbl_hist都道府県_本人連絡先)
        Me.Panel項目.Controls.Add(Me.lbl_hist市区町村_本人連絡先)
        Me.Panel項目.Controls.Add(Me.lbl_txt住所１_本人連絡先)
        Me.Panel項目.Controls.Add(Me.lbl_MyTel1)
        Me.Panel項目.Controls.Add(Me.lbl_My家族図_画面用1)
        Me.Panel項目.Controls.Add(Me.lbl_cmb緊急_氏名)
        Me.Panel項目.Controls.Add(Me.lbl_cmb緊急_続柄)
        Me.Panel項目.Controls.Add(Me.lbl_zip緊急)
        Me.Panel項目.Controls.Add(Me.lbl_hist都道府県_緊急)
        Me.Panel項目.Controls.Add(Me.lbl_hist市区町村_緊急)
        Me.Panel項目.Controls.Add(Me.lbl_txt緊急住所)
        Me.Panel項目.Controls.Add(Me.lbl_MyHistoryCombo1)
        Me.Panel項目.Controls.Add(Me.lbl_TextBox11)
        Me.Panel項目.Controls.Add(Me.lbl_hist主治医師名)
        Me.Panel項目.Controls.Add(Me.lbl_tel主治医)
        Me.Panel項目.Controls.Add(Me.lbl_fax主治医)
        Me.Panel項目.Controls.Add(Me.lbl_zip主治医)
        Me.Panel項目.Controls.Add(Me.lbl_hist都道府県_主治医)
        Me.Panel項目.Controls.Add(Me.lbl_hist市区町村_主治医)
        Me.Panel項目.Controls.Add(Me.lbl_txt住所１_主治医)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.My提供_計画書PageButton1)
        Me.Controls.Add(Me.btnヘルパーアサイン)
        Me.Panel項目.Controls.Add(Me.DateS計画変更日)
        Me.Panel項目.Controls.Add(Me.btn複写)
        Me.Panel項目.Controls.Add(Me.btn緊急連絡先1)
        Me.Panel項目.Controls.Add(Me.btn緊急連絡先2)
        Me.Panel項目.Controls.Add(Me.btn主治医)
        Me.Panel項目.Controls.Add(Me.btn主治医２)
        Me.Panel項目.Controls.Add(Me.btn主治医３)
        Me.Panel項目.Controls.Add(Me.cmb支援事業所名)
        Me.Panel項目.Controls.Add(Me.cmb担当ケアマネ)
        Me.Panel項目.Controls.Add(Me.tel支援事業所)
        Me.Panel項目.Controls.Add(Me.tel支援事業所_携帯)
        Me.Panel項目.Controls.Add(Me.lblTel支援事業所_携帯)
        Me.Panel項目.Controls.Add(Me.txt被保険者番号)
        Me.Panel項目.Controls.Add(Me.cmb保険者)
        Me.Panel項目.Controls.Add(Me.Cmb要介護度)
        Me.Panel項目.Controls.Add(Me.Date有効FROM)
        Me.Panel項目.Controls.Add(Me.Date有効TO)
        Me.Panel項目.Controls.Add(Me.zip本人)
        Me.Panel項目.Controls.Add(Me.hist都道府県_本人連絡先)
        Me.Panel項目.Controls.Add(Me.hist市区町村_本人連絡先)
        Me.Panel項目.Controls.Add(Me.txt住所１_本人連絡先)
        Me.Panel項目.Controls.Add(Me.MyTel1)
        Me.Panel項目.Controls.Add(Me.My家族図_画面用1)
        Me.Panel項目.Controls.Add(Me.cmb緊急_氏名)
        Me.Panel項目.Controls.Add(Me.cmb緊急_続柄)
        Me.Panel項目.Controls.Add(Me.zip緊急)
        Me.Panel項目.Controls.Add(Me.hist都道府県_緊急)
        Me.Panel項目.Controls.Add(Me.hist市区町村_緊急)
        Me.Panel項目.Controls.Add(Me.txt緊急住所)
        Me.Panel項目.Controls.Add(Me.tel緊急)
        Me.Panel項目.Controls.Add(Me.lblTel緊急)
        Me.Panel項目.Controls.Add(Me.tel緊急_携帯)
        Me.Panel項目.Controls.Add(Me.lblTel緊急_携帯)
        Me.Panel項目.Controls.Add(Me.MyHistoryCombo1)
        Me.Panel項目.Controls.Add(Me.TextBox11)
        Me.Panel項目.Controls.Add(Me.hist主治医師名)
        Me.Panel項目.Controls.Add(Me.tel主治医)
        Me.Panel項目.Controls.Add(Me.fax主治医)
        Me.Panel項目.Controls.Add(Me.zip主治医)
        Me.Panel項目.Controls.Add(Me.hist都道府県_主治医)
        Me.Panel項目.Controls.Add(Me.hist市区町村_主治医)
        Me.Panel項目.Controls.Add(Me.txt住所１_主治医)
        Me.Panel項目.Controls.Add(Me.grp職業)
        Me.Panel項目.Controls.Add(Me.grp計画作成日)
        Me.Panel項目.Controls.Add(Me.gbその他の項目)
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
    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl_DateS計画変更日 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb支援事業所名 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb担当ケアマネ As System.Windows.Forms.Label
    Friend WithEvents lbl_tel支援事業所 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt被保険者番号 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb保険者 As System.Windows.Forms.Label
    Friend WithEvents lbl_Cmb要介護度 As System.Windows.Forms.Label
    Friend WithEvents lbl_Date有効FROM As System.Windows.Forms.Label
    Friend WithEvents lbl_Date有効TO As System.Windows.Forms.Label
    Friend WithEvents lbl_zip本人 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist都道府県_本人連絡先 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist市区町村_本人連絡先 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt住所１_本人連絡先 As System.Windows.Forms.Label
    Friend WithEvents lbl_MyTel1 As System.Windows.Forms.Label
    Friend WithEvents lbl_My家族図_画面用1 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb緊急_氏名 As System.Windows.Forms.Label
    Friend WithEvents lbl_cmb緊急_続柄 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip緊急 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist都道府県_緊急 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist市区町村_緊急 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt緊急住所 As System.Windows.Forms.Label
    Friend WithEvents lbl_MyHistoryCombo1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TextBox11 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist主治医師名 As System.Windows.Forms.Label
    Friend WithEvents lbl_tel主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_fax主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist都道府県_主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_hist市区町村_主治医 As System.Windows.Forms.Label
    Friend WithEvents lbl_txt住所１_主治医 As System.Windows.Forms.Label
End Class
