<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者_被保画面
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.pnl一覧 = New System.Windows.Forms.Panel()
        Me.lst被保険者証 = New FirstCareV5.MyGradSelectList()
        Me.grp被保険者証 = New System.Windows.Forms.GroupBox()
        Me.cmb保険者 = New System.Windows.Forms.ComboBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt被保番号 = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.cmb申請区分 = New System.Windows.Forms.ComboBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.date有効期間_開始 = New FirstCareV5.MyDate()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.date有効期間_終了 = New FirstCareV5.MyDate()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.btn被保険者証_記載期間の設定 = New System.Windows.Forms.Button()
        Me.lbl表示期間_開始 = New System.Windows.Forms.Label()
        Me.lbl表示期間_から = New System.Windows.Forms.Label()
        Me.lbl表示期間_終了 = New System.Windows.Forms.Label()
        Me.grp住所 = New System.Windows.Forms.GroupBox()
        Me.zip住所 = New FirstCareV5.MyYubin()
        Me.hist都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１ = New System.Windows.Forms.TextBox()
        Me.txt住所2 = New System.Windows.Forms.TextBox()
        Me.grp支援事業者 = New System.Windows.Forms.GroupBox()
        Me.lbl自社給付管理 = New System.Windows.Forms.Label()
        Me.lbl自社給付管理Line = New System.Windows.Forms.Label()
        Me.cmb支援事業者1 = New System.Windows.Forms.ComboBox()
        Me.date支援事業者_届出年月日1 = New FirstCareV5.MyDate()
        Me.hist支援事業者_担当者1 = New FirstCareV5.MyHistoryCombo()
        Me.cmb支援事業者2 = New System.Windows.Forms.ComboBox()
        Me.date支援事業者_届出年月日2 = New FirstCareV5.MyDate()
        Me.hist支援事業者_担当者2 = New FirstCareV5.MyHistoryCombo()
        Me.cmb支援事業者3 = New System.Windows.Forms.ComboBox()
        Me.date支援事業者_届出年月日3 = New FirstCareV5.MyDate()
        Me.hist支援事業者_担当者3 = New FirstCareV5.MyHistoryCombo()
        Me.chk自社給付管理_1_2 = New System.Windows.Forms.CheckBox()
        Me.chk自社給付管理_2_3 = New System.Windows.Forms.CheckBox()
        Me.grp包括 = New System.Windows.Forms.GroupBox()
        Me.cmb包括支援センター = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.grp区分 = New System.Windows.Forms.GroupBox()
        Me.cmb区分_訪問通所_サービス種類1 = New System.Windows.Forms.ComboBox()
        Me.num区分_訪問通所_サービス種類1限度額 = New FirstCareV5.MyNumeric()
        Me.cmb区分_訪問通所_サービス種類2 = New System.Windows.Forms.ComboBox()
        Me.num区分_訪問通所_サービス種類2限度額 = New FirstCareV5.MyNumeric()
        Me.cmb区分_訪問通所_サービス種類3 = New System.Windows.Forms.ComboBox()
        Me.num区分_訪問通所_サービス種類3限度額 = New FirstCareV5.MyNumeric()
        Me.grp施設 = New System.Windows.Forms.GroupBox()
        Me.cmb介護保険施設_1種類 = New System.Windows.Forms.ComboBox()
        Me.txt介護保険施設_1名称 = New System.Windows.Forms.TextBox()
        Me.date介護保険施設_1入所年月日 = New FirstCareV5.MyDate()
        Me.date介護保険施設_1退所年月日 = New FirstCareV5.MyDate()
        Me.cmb介護保険施設_2種類 = New System.Windows.Forms.ComboBox()
        Me.txt介護保険施設_2名称 = New System.Windows.Forms.TextBox()
        Me.date介護保険施設_2入所年月日 = New FirstCareV5.MyDate()
        Me.date介護保険施設_2退所年月日 = New FirstCareV5.MyDate()
        Me.grp給付制限 = New System.Windows.Forms.GroupBox()
        Me.cmb給付制限_内容1 = New FirstCareV5.MyHistoryCombo()
        Me.pnl給付制限_区分1 = New System.Windows.Forms.Panel()
        Me.rb給付制限_区分1なし = New System.Windows.Forms.RadioButton()
        Me.rb給付制限_区分1償還払い = New System.Windows.Forms.RadioButton()
        Me.rb給付制限_区分1給付減額等 = New System.Windows.Forms.RadioButton()
        Me.cmb給付制限給付率1 = New System.Windows.Forms.ComboBox()
        Me.date給付制限_内容1開始日付 = New FirstCareV5.MyDate()
        Me.date給付制限_内容1終了日付 = New FirstCareV5.MyDate()
        Me.cmb給付制限_内容2 = New FirstCareV5.MyHistoryCombo()
        Me.pnl給付制限_区分2 = New System.Windows.Forms.Panel()
        Me.rb給付制限_区分2なし = New System.Windows.Forms.RadioButton()
        Me.rb給付制限_区分2償還払い = New System.Windows.Forms.RadioButton()
        Me.rb給付制限_区分2給付減額等 = New System.Windows.Forms.RadioButton()
        Me.cmb給付制限給付率2 = New System.Windows.Forms.ComboBox()
        Me.date給付制限_内容2開始日付 = New FirstCareV5.MyDate()
        Me.date給付制限_内容2終了日付 = New FirstCareV5.MyDate()
        Me.cmb給付制限_内容3 = New FirstCareV5.MyHistoryCombo()
        Me.pnl給付制限_区分3 = New System.Windows.Forms.Panel()
        Me.rb給付制限_区分3なし = New System.Windows.Forms.RadioButton()
        Me.rb給付制限_区分3償還払い = New System.Windows.Forms.RadioButton()
        Me.rb給付制限_区分3給付減額等 = New System.Windows.Forms.RadioButton()
        Me.cmb給付制限給付率3 = New System.Windows.Forms.ComboBox()
        Me.date給付制限_内容3開始日付 = New FirstCareV5.MyDate()
        Me.date給付制限_内容3終了日付 = New FirstCareV5.MyDate()
        Me.lbl認定審査会の意見 = New System.Windows.Forms.Label()
        Me.txt認定審査会の意見 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(10, 2)
        Me.My利用者パネル1.Size = New System.Drawing.Size(520, 36)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(540, 8)
        Me.btn印刷.Size = New System.Drawing.Size(80, 23)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn印刷)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(630, 8)
        Me.btn新規作成.Size = New System.Drawing.Size(110, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規作成"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(750, 8)
        Me.btn保存.Size = New System.Drawing.Size(110, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(870, 8)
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
        Me.pnl一覧.Size = New System.Drawing.Size(980, 100)
        Me.pnl一覧.Name = "pnl一覧"
        Me.Controls.Add(Me.pnl一覧)
        '
        'lst被保険者証
        '
        Me.lst被保険者証.Location = New System.Drawing.Point(0, 0)
        Me.lst被保険者証.Size = New System.Drawing.Size(975, 95)
        Me.lst被保険者証.Name = "lst被保険者証"
        Me.pnl一覧.Controls.Add(Me.lst被保険者証)
        '
        'grp被保険者証
        '
        Me.grp被保険者証.Location = New System.Drawing.Point(10, 146)
        Me.grp被保険者証.Size = New System.Drawing.Size(980, 140)
        Me.grp被保険者証.Name = "grp被保険者証"
        Me.grp被保険者証.Text = "被保険者証"
        Me.Controls.Add(Me.grp被保険者証)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "保険者番号"
        Me.grp被保険者証.Controls.Add(Me.lbl_1)
        '
        'cmb保険者
        '
        Me.cmb保険者.Location = New System.Drawing.Point(120, 22)
        Me.cmb保険者.Size = New System.Drawing.Size(250, 23)
        Me.cmb保険者.Name = "cmb保険者"
        Me.cmb保険者.Tag = "保険者番号,varchar,6"
        Me.cmb保険者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp被保険者証.Controls.Add(Me.cmb保険者)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(380, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "被保険者番号"
        Me.grp被保険者証.Controls.Add(Me.lbl_2)
        '
        'txt被保番号
        '
        Me.txt被保番号.Location = New System.Drawing.Point(490, 22)
        Me.txt被保番号.Size = New System.Drawing.Size(120, 23)
        Me.txt被保番号.Name = "txt被保番号"
        Me.txt被保番号.Tag = "被保険者番号,varchar,10"
        Me.grp被保険者証.Controls.Add(Me.txt被保番号)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(620, 26)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "認定申請"
        Me.grp被保険者証.Controls.Add(Me.lbl_3)
        '
        'cmb申請区分
        '
        Me.cmb申請区分.Location = New System.Drawing.Point(730, 22)
        Me.cmb申請区分.Size = New System.Drawing.Size(150, 23)
        Me.cmb申請区分.Name = "cmb申請区分"
        Me.cmb申請区分.Tag = "認定申請_状態,varchar,20"
        Me.cmb申請区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp被保険者証.Controls.Add(Me.cmb申請区分)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(10, 57)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "要介護状態区分"
        Me.grp被保険者証.Controls.Add(Me.lbl_4)
        '
        'cmb要介護度
        '
        Me.cmb要介護度.Location = New System.Drawing.Point(120, 53)
        Me.cmb要介護度.Size = New System.Drawing.Size(120, 23)
        Me.cmb要介護度.Name = "cmb要介護度"
        Me.cmb要介護度.Tag = "要介護状態区分等,varchar,10"
        Me.cmb要介護度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp被保険者証.Controls.Add(Me.cmb要介護度)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(250, 57)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "認定の有効期間"
        Me.grp被保険者証.Controls.Add(Me.lbl_5)
        '
        'date有効期間_開始
        '
        Me.date有効期間_開始.Location = New System.Drawing.Point(360, 53)
        Me.date有効期間_開始.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_開始.Name = "date有効期間_開始"
        Me.date有効期間_開始.Tag = "表示_有効期間_開始,datetime"
        Me.grp被保険者証.Controls.Add(Me.date有効期間_開始)
        Me.lbl_6.AutoSize = True
        Me.lbl_6.Location = New System.Drawing.Point(500, 57)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Text = "～"
        Me.grp被保険者証.Controls.Add(Me.lbl_6)
        '
        'date有効期間_終了
        '
        Me.date有効期間_終了.Location = New System.Drawing.Point(610, 53)
        Me.date有効期間_終了.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_終了.Name = "date有効期間_終了"
        Me.date有効期間_終了.Tag = "表示_有効期間_終了,datetime"
        Me.grp被保険者証.Controls.Add(Me.date有効期間_終了)
        Me.lbl_7.AutoSize = True
        Me.lbl_7.Location = New System.Drawing.Point(10, 88)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Text = "交付年月日"
        Me.grp被保険者証.Controls.Add(Me.lbl_7)
        '
        'MyDate2
        '
        Me.MyDate2.Location = New System.Drawing.Point(120, 84)
        Me.MyDate2.Size = New System.Drawing.Size(130, 22)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.Tag = "交付年月日,datetime"
        Me.grp被保険者証.Controls.Add(Me.MyDate2)
        Me.lbl_8.AutoSize = True
        Me.lbl_8.Location = New System.Drawing.Point(260, 88)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Text = "認定年月日"
        Me.grp被保険者証.Controls.Add(Me.lbl_8)
        '
        'MyDate1
        '
        Me.MyDate1.Location = New System.Drawing.Point(370, 84)
        Me.MyDate1.Size = New System.Drawing.Size(130, 22)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Tag = "認定年月日,datetime"
        Me.grp被保険者証.Controls.Add(Me.MyDate1)
        Me.lbl_9.AutoSize = True
        Me.lbl_9.Location = New System.Drawing.Point(510, 88)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Text = "認知症"
        Me.grp被保険者証.Controls.Add(Me.lbl_9)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(620, 84)
        Me.ComboBox1.Size = New System.Drawing.Size(80, 23)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Tag = "認知症,varchar,10"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp被保険者証.Controls.Add(Me.ComboBox1)
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(710, 84)
        Me.LinkLabel2.Size = New System.Drawing.Size(120, 23)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Text = "負担割合について"
        Me.grp被保険者証.Controls.Add(Me.LinkLabel2)
        '
        'btn被保険者証_記載期間の設定
        '
        Me.btn被保険者証_記載期間の設定.Location = New System.Drawing.Point(10, 110)
        Me.btn被保険者証_記載期間の設定.Size = New System.Drawing.Size(160, 23)
        Me.btn被保険者証_記載期間の設定.Name = "btn被保険者証_記載期間の設定"
        Me.btn被保険者証_記載期間の設定.Text = "記載期間の設定"
        Me.btn被保険者証_記載期間の設定.UseVisualStyleBackColor = True
        Me.grp被保険者証.Controls.Add(Me.btn被保険者証_記載期間の設定)
        '
        'lbl表示期間_開始
        '
        Me.lbl表示期間_開始.Location = New System.Drawing.Point(180, 115)
        Me.lbl表示期間_開始.Size = New System.Drawing.Size(250, 23)
        Me.lbl表示期間_開始.Name = "lbl表示期間_開始"
        Me.lbl表示期間_開始.Text = ""
        Me.grp被保険者証.Controls.Add(Me.lbl表示期間_開始)
        '
        'lbl表示期間_から
        '
        Me.lbl表示期間_から.Location = New System.Drawing.Point(435, 115)
        Me.lbl表示期間_から.Size = New System.Drawing.Size(20, 23)
        Me.lbl表示期間_から.Name = "lbl表示期間_から"
        Me.lbl表示期間_から.Text = ""
        Me.grp被保険者証.Controls.Add(Me.lbl表示期間_から)
        '
        'lbl表示期間_終了
        '
        Me.lbl表示期間_終了.Location = New System.Drawing.Point(460, 115)
        Me.lbl表示期間_終了.Size = New System.Drawing.Size(150, 23)
        Me.lbl表示期間_終了.Name = "lbl表示期間_終了"
        Me.lbl表示期間_終了.Text = ""
        Me.grp被保険者証.Controls.Add(Me.lbl表示期間_終了)
        '
        'grp住所
        '
        Me.grp住所.Location = New System.Drawing.Point(10, 290)
        Me.grp住所.Size = New System.Drawing.Size(980, 54)
        Me.grp住所.Name = "grp住所"
        Me.grp住所.Text = "住所"
        Me.Controls.Add(Me.grp住所)
        '
        'zip住所
        '
        Me.zip住所.Location = New System.Drawing.Point(10, 20)
        Me.zip住所.Size = New System.Drawing.Size(90, 22)
        Me.zip住所.Name = "zip住所"
        Me.zip住所.Tag = "住所_郵便番号,varchar,8"
        Me.grp住所.Controls.Add(Me.zip住所)
        '
        'hist都道府県
        '
        Me.hist都道府県.Location = New System.Drawing.Point(105, 20)
        Me.hist都道府県.Size = New System.Drawing.Size(90, 22)
        Me.hist都道府県.Name = "hist都道府県"
        Me.hist都道府県.Tag = "住所_都道府県,varchar,10"
        Me.grp住所.Controls.Add(Me.hist都道府県)
        '
        'hist市区町村
        '
        Me.hist市区町村.Location = New System.Drawing.Point(200, 20)
        Me.hist市区町村.Size = New System.Drawing.Size(150, 22)
        Me.hist市区町村.Name = "hist市区町村"
        Me.hist市区町村.Tag = "住所_市区町村,varchar,30"
        Me.grp住所.Controls.Add(Me.hist市区町村)
        '
        'txt住所１
        '
        Me.txt住所１.Location = New System.Drawing.Point(355, 20)
        Me.txt住所１.Size = New System.Drawing.Size(300, 23)
        Me.txt住所１.Name = "txt住所１"
        Me.txt住所１.Tag = "住所_その他,varchar,50"
        Me.grp住所.Controls.Add(Me.txt住所１)
        '
        'txt住所2
        '
        Me.txt住所2.Location = New System.Drawing.Point(660, 20)
        Me.txt住所2.Size = New System.Drawing.Size(300, 23)
        Me.txt住所2.Name = "txt住所2"
        Me.txt住所2.Tag = "住所_その他2,varchar,50"
        Me.grp住所.Controls.Add(Me.txt住所2)
        '
        'grp支援事業者
        '
        Me.grp支援事業者.Location = New System.Drawing.Point(10, 348)
        Me.grp支援事業者.Size = New System.Drawing.Size(980, 128)
        Me.grp支援事業者.Name = "grp支援事業者"
        Me.grp支援事業者.Text = "居宅介護支援事業者"
        Me.Controls.Add(Me.grp支援事業者)
        '
        'lbl自社給付管理
        '
        Me.lbl自社給付管理.Location = New System.Drawing.Point(870, 14)
        Me.lbl自社給付管理.Size = New System.Drawing.Size(120, 23)
        Me.lbl自社給付管理.Name = "lbl自社給付管理"
        Me.lbl自社給付管理.Text = "自社給付管理"
        Me.lbl自社給付管理.AutoSize = True
        Me.grp支援事業者.Controls.Add(Me.lbl自社給付管理)
        '
        'lbl自社給付管理Line
        '
        Me.lbl自社給付管理Line.Location = New System.Drawing.Point(870, 30)
        Me.lbl自社給付管理Line.Size = New System.Drawing.Size(2, 50)
        Me.lbl自社給付管理Line.Name = "lbl自社給付管理Line"
        Me.lbl自社給付管理Line.Text = ""
        Me.lbl自社給付管理Line.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grp支援事業者.Controls.Add(Me.lbl自社給付管理Line)
        '
        'cmb支援事業者1
        '
        Me.cmb支援事業者1.Location = New System.Drawing.Point(10, 30)
        Me.cmb支援事業者1.Size = New System.Drawing.Size(420, 23)
        Me.cmb支援事業者1.Name = "cmb支援事業者1"
        Me.cmb支援事業者1.Tag = "支援事業者_番号1,varchar,10"
        Me.cmb支援事業者1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp支援事業者.Controls.Add(Me.cmb支援事業者1)
        '
        'date支援事業者_届出年月日1
        '
        Me.date支援事業者_届出年月日1.Location = New System.Drawing.Point(440, 30)
        Me.date支援事業者_届出年月日1.Size = New System.Drawing.Size(130, 22)
        Me.date支援事業者_届出年月日1.Name = "date支援事業者_届出年月日1"
        Me.date支援事業者_届出年月日1.Tag = "支援事業者_名称1_届出年月日,datetime"
        Me.grp支援事業者.Controls.Add(Me.date支援事業者_届出年月日1)
        '
        'hist支援事業者_担当者1
        '
        Me.hist支援事業者_担当者1.Location = New System.Drawing.Point(580, 30)
        Me.hist支援事業者_担当者1.Size = New System.Drawing.Size(200, 22)
        Me.hist支援事業者_担当者1.Name = "hist支援事業者_担当者1"
        Me.hist支援事業者_担当者1.Tag = "支援事業者_担当者1,varchar,30"
        Me.grp支援事業者.Controls.Add(Me.hist支援事業者_担当者1)
        '
        'cmb支援事業者2
        '
        Me.cmb支援事業者2.Location = New System.Drawing.Point(10, 58)
        Me.cmb支援事業者2.Size = New System.Drawing.Size(420, 23)
        Me.cmb支援事業者2.Name = "cmb支援事業者2"
        Me.cmb支援事業者2.Tag = "支援事業者_番号2,varchar,10"
        Me.cmb支援事業者2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp支援事業者.Controls.Add(Me.cmb支援事業者2)
        '
        'date支援事業者_届出年月日2
        '
        Me.date支援事業者_届出年月日2.Location = New System.Drawing.Point(440, 58)
        Me.date支援事業者_届出年月日2.Size = New System.Drawing.Size(130, 22)
        Me.date支援事業者_届出年月日2.Name = "date支援事業者_届出年月日2"
        Me.date支援事業者_届出年月日2.Tag = "支援事業者_名称2_届出年月日,datetime"
        Me.grp支援事業者.Controls.Add(Me.date支援事業者_届出年月日2)
        '
        'hist支援事業者_担当者2
        '
        Me.hist支援事業者_担当者2.Location = New System.Drawing.Point(580, 58)
        Me.hist支援事業者_担当者2.Size = New System.Drawing.Size(200, 22)
        Me.hist支援事業者_担当者2.Name = "hist支援事業者_担当者2"
        Me.hist支援事業者_担当者2.Tag = "支援事業者_担当者2,varchar,30"
        Me.grp支援事業者.Controls.Add(Me.hist支援事業者_担当者2)
        '
        'cmb支援事業者3
        '
        Me.cmb支援事業者3.Location = New System.Drawing.Point(10, 86)
        Me.cmb支援事業者3.Size = New System.Drawing.Size(420, 23)
        Me.cmb支援事業者3.Name = "cmb支援事業者3"
        Me.cmb支援事業者3.Tag = "支援事業者_番号3,varchar,10"
        Me.cmb支援事業者3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp支援事業者.Controls.Add(Me.cmb支援事業者3)
        '
        'date支援事業者_届出年月日3
        '
        Me.date支援事業者_届出年月日3.Location = New System.Drawing.Point(440, 86)
        Me.date支援事業者_届出年月日3.Size = New System.Drawing.Size(130, 22)
        Me.date支援事業者_届出年月日3.Name = "date支援事業者_届出年月日3"
        Me.date支援事業者_届出年月日3.Tag = "支援事業者_名称3_届出年月日,datetime"
        Me.grp支援事業者.Controls.Add(Me.date支援事業者_届出年月日3)
        '
        'hist支援事業者_担当者3
        '
        Me.hist支援事業者_担当者3.Location = New System.Drawing.Point(580, 86)
        Me.hist支援事業者_担当者3.Size = New System.Drawing.Size(200, 22)
        Me.hist支援事業者_担当者3.Name = "hist支援事業者_担当者3"
        Me.hist支援事業者_担当者3.Tag = "支援事業者_担当者3,varchar,30"
        Me.grp支援事業者.Controls.Add(Me.hist支援事業者_担当者3)
        '
        'chk自社給付管理_1_2
        '
        Me.chk自社給付管理_1_2.Location = New System.Drawing.Point(880, 44)
        Me.chk自社給付管理_1_2.Size = New System.Drawing.Size(90, 23)
        Me.chk自社給付管理_1_2.Name = "chk自社給付管理_1_2"
        Me.chk自社給付管理_1_2.Tag = "自社給付管理_1_2,varchar,1"
        Me.chk自社給付管理_1_2.Text = "1→2"
        Me.chk自社給付管理_1_2.UseVisualStyleBackColor = True
        Me.grp支援事業者.Controls.Add(Me.chk自社給付管理_1_2)
        '
        'chk自社給付管理_2_3
        '
        Me.chk自社給付管理_2_3.Location = New System.Drawing.Point(880, 72)
        Me.chk自社給付管理_2_3.Size = New System.Drawing.Size(90, 23)
        Me.chk自社給付管理_2_3.Name = "chk自社給付管理_2_3"
        Me.chk自社給付管理_2_3.Tag = "自社給付管理_2_3,varchar,1"
        Me.chk自社給付管理_2_3.Text = "2→3"
        Me.chk自社給付管理_2_3.UseVisualStyleBackColor = True
        Me.grp支援事業者.Controls.Add(Me.chk自社給付管理_2_3)
        '
        'grp包括
        '
        Me.grp包括.Location = New System.Drawing.Point(10, 480)
        Me.grp包括.Size = New System.Drawing.Size(980, 50)
        Me.grp包括.Name = "grp包括"
        Me.grp包括.Text = "地域包括支援センター"
        Me.Controls.Add(Me.grp包括)
        '
        'cmb包括支援センター
        '
        Me.cmb包括支援センター.Location = New System.Drawing.Point(10, 22)
        Me.cmb包括支援センター.Size = New System.Drawing.Size(420, 23)
        Me.cmb包括支援センター.Name = "cmb包括支援センター"
        Me.cmb包括支援センター.Tag = "地域包括支援センター事業者番号,varchar,20"
        Me.cmb包括支援センター.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp包括.Controls.Add(Me.cmb包括支援センター)
        Me.lbl_10.AutoSize = True
        Me.lbl_10.Location = New System.Drawing.Point(440, 26)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Text = "担当者専門員番号"
        Me.grp包括.Controls.Add(Me.lbl_10)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(550, 22)
        Me.TextBox6.Size = New System.Drawing.Size(120, 23)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "地域包括支援センター担当者専門員番号,varchar,8"
        Me.grp包括.Controls.Add(Me.TextBox6)
        '
        'grp区分
        '
        Me.grp区分.Location = New System.Drawing.Point(10, 534)
        Me.grp区分.Size = New System.Drawing.Size(480, 100)
        Me.grp区分.Name = "grp区分"
        Me.grp区分.Text = "サービスの種類と支給限度基準額"
        Me.Controls.Add(Me.grp区分)
        '
        'cmb区分_訪問通所_サービス種類1
        '
        Me.cmb区分_訪問通所_サービス種類1.Location = New System.Drawing.Point(10, 20)
        Me.cmb区分_訪問通所_サービス種類1.Size = New System.Drawing.Size(250, 23)
        Me.cmb区分_訪問通所_サービス種類1.Name = "cmb区分_訪問通所_サービス種類1"
        Me.cmb区分_訪問通所_サービス種類1.Tag = "区分_訪問通所_サービス種類1,varchar,40"
        Me.cmb区分_訪問通所_サービス種類1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp区分.Controls.Add(Me.cmb区分_訪問通所_サービス種類1)
        '
        'num区分_訪問通所_サービス種類1限度額
        '
        Me.num区分_訪問通所_サービス種類1限度額.Location = New System.Drawing.Point(270, 20)
        Me.num区分_訪問通所_サービス種類1限度額.Size = New System.Drawing.Size(80, 22)
        Me.num区分_訪問通所_サービス種類1限度額.Name = "num区分_訪問通所_サービス種類1限度額"
        Me.num区分_訪問通所_サービス種類1限度額.Tag = "区分_訪問通所_サービス種類1限度額,int"
        Me.grp区分.Controls.Add(Me.num区分_訪問通所_サービス種類1限度額)
        '
        'cmb区分_訪問通所_サービス種類2
        '
        Me.cmb区分_訪問通所_サービス種類2.Location = New System.Drawing.Point(10, 46)
        Me.cmb区分_訪問通所_サービス種類2.Size = New System.Drawing.Size(250, 23)
        Me.cmb区分_訪問通所_サービス種類2.Name = "cmb区分_訪問通所_サービス種類2"
        Me.cmb区分_訪問通所_サービス種類2.Tag = "区分_訪問通所_サービス種類2,varchar,40"
        Me.cmb区分_訪問通所_サービス種類2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp区分.Controls.Add(Me.cmb区分_訪問通所_サービス種類2)
        '
        'num区分_訪問通所_サービス種類2限度額
        '
        Me.num区分_訪問通所_サービス種類2限度額.Location = New System.Drawing.Point(270, 46)
        Me.num区分_訪問通所_サービス種類2限度額.Size = New System.Drawing.Size(80, 22)
        Me.num区分_訪問通所_サービス種類2限度額.Name = "num区分_訪問通所_サービス種類2限度額"
        Me.num区分_訪問通所_サービス種類2限度額.Tag = "区分_訪問通所_サービス種類2限度額,int"
        Me.grp区分.Controls.Add(Me.num区分_訪問通所_サービス種類2限度額)
        '
        'cmb区分_訪問通所_サービス種類3
        '
        Me.cmb区分_訪問通所_サービス種類3.Location = New System.Drawing.Point(10, 72)
        Me.cmb区分_訪問通所_サービス種類3.Size = New System.Drawing.Size(250, 23)
        Me.cmb区分_訪問通所_サービス種類3.Name = "cmb区分_訪問通所_サービス種類3"
        Me.cmb区分_訪問通所_サービス種類3.Tag = "区分_訪問通所_サービス種類3,varchar,40"
        Me.cmb区分_訪問通所_サービス種類3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp区分.Controls.Add(Me.cmb区分_訪問通所_サービス種類3)
        '
        'num区分_訪問通所_サービス種類3限度額
        '
        Me.num区分_訪問通所_サービス種類3限度額.Location = New System.Drawing.Point(270, 72)
        Me.num区分_訪問通所_サービス種類3限度額.Size = New System.Drawing.Size(80, 22)
        Me.num区分_訪問通所_サービス種類3限度額.Name = "num区分_訪問通所_サービス種類3限度額"
        Me.num区分_訪問通所_サービス種類3限度額.Tag = "区分_訪問通所_サービス種類3限度額,int"
        Me.grp区分.Controls.Add(Me.num区分_訪問通所_サービス種類3限度額)
        '
        'grp施設
        '
        Me.grp施設.Location = New System.Drawing.Point(500, 534)
        Me.grp施設.Size = New System.Drawing.Size(490, 100)
        Me.grp施設.Name = "grp施設"
        Me.grp施設.Text = "介護保険施設"
        Me.Controls.Add(Me.grp施設)
        '
        'cmb介護保険施設_1種類
        '
        Me.cmb介護保険施設_1種類.Location = New System.Drawing.Point(10, 20)
        Me.cmb介護保険施設_1種類.Size = New System.Drawing.Size(110, 23)
        Me.cmb介護保険施設_1種類.Name = "cmb介護保険施設_1種類"
        Me.cmb介護保険施設_1種類.Tag = "介護保険施設_1種類,varchar,20"
        Me.cmb介護保険施設_1種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp施設.Controls.Add(Me.cmb介護保険施設_1種類)
        '
        'txt介護保険施設_1名称
        '
        Me.txt介護保険施設_1名称.Location = New System.Drawing.Point(125, 20)
        Me.txt介護保険施設_1名称.Size = New System.Drawing.Size(160, 23)
        Me.txt介護保険施設_1名称.Name = "txt介護保険施設_1名称"
        Me.txt介護保険施設_1名称.Tag = "介護保険施設_1名称,varchar,50"
        Me.grp施設.Controls.Add(Me.txt介護保険施設_1名称)
        '
        'date介護保険施設_1入所年月日
        '
        Me.date介護保険施設_1入所年月日.Location = New System.Drawing.Point(290, 20)
        Me.date介護保険施設_1入所年月日.Size = New System.Drawing.Size(95, 22)
        Me.date介護保険施設_1入所年月日.Name = "date介護保険施設_1入所年月日"
        Me.date介護保険施設_1入所年月日.Tag = "介護保険施設_1入所年月日,datetime"
        Me.grp施設.Controls.Add(Me.date介護保険施設_1入所年月日)
        '
        'date介護保険施設_1退所年月日
        '
        Me.date介護保険施設_1退所年月日.Location = New System.Drawing.Point(390, 20)
        Me.date介護保険施設_1退所年月日.Size = New System.Drawing.Size(95, 22)
        Me.date介護保険施設_1退所年月日.Name = "date介護保険施設_1退所年月日"
        Me.date介護保険施設_1退所年月日.Tag = "介護保険施設_1退所年月日,datetime"
        Me.grp施設.Controls.Add(Me.date介護保険施設_1退所年月日)
        '
        'cmb介護保険施設_2種類
        '
        Me.cmb介護保険施設_2種類.Location = New System.Drawing.Point(10, 58)
        Me.cmb介護保険施設_2種類.Size = New System.Drawing.Size(110, 23)
        Me.cmb介護保険施設_2種類.Name = "cmb介護保険施設_2種類"
        Me.cmb介護保険施設_2種類.Tag = "介護保険施設_2種類,varchar,20"
        Me.cmb介護保険施設_2種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp施設.Controls.Add(Me.cmb介護保険施設_2種類)
        '
        'txt介護保険施設_2名称
        '
        Me.txt介護保険施設_2名称.Location = New System.Drawing.Point(125, 58)
        Me.txt介護保険施設_2名称.Size = New System.Drawing.Size(160, 23)
        Me.txt介護保険施設_2名称.Name = "txt介護保険施設_2名称"
        Me.txt介護保険施設_2名称.Tag = "介護保険施設_2名称,varchar,50"
        Me.grp施設.Controls.Add(Me.txt介護保険施設_2名称)
        '
        'date介護保険施設_2入所年月日
        '
        Me.date介護保険施設_2入所年月日.Location = New System.Drawing.Point(290, 58)
        Me.date介護保険施設_2入所年月日.Size = New System.Drawing.Size(95, 22)
        Me.date介護保険施設_2入所年月日.Name = "date介護保険施設_2入所年月日"
        Me.date介護保険施設_2入所年月日.Tag = "介護保険施設_2入所年月日,datetime"
        Me.grp施設.Controls.Add(Me.date介護保険施設_2入所年月日)
        '
        'date介護保険施設_2退所年月日
        '
        Me.date介護保険施設_2退所年月日.Location = New System.Drawing.Point(390, 58)
        Me.date介護保険施設_2退所年月日.Size = New System.Drawing.Size(95, 22)
        Me.date介護保険施設_2退所年月日.Name = "date介護保険施設_2退所年月日"
        Me.date介護保険施設_2退所年月日.Tag = "介護保険施設_2退所年月日,datetime"
        Me.grp施設.Controls.Add(Me.date介護保険施設_2退所年月日)
        '
        'grp給付制限
        '
        Me.grp給付制限.Location = New System.Drawing.Point(10, 638)
        Me.grp給付制限.Size = New System.Drawing.Size(980, 110)
        Me.grp給付制限.Name = "grp給付制限"
        Me.grp給付制限.Text = "給付制限"
        Me.Controls.Add(Me.grp給付制限)
        '
        'cmb給付制限_内容1
        '
        Me.cmb給付制限_内容1.Location = New System.Drawing.Point(10, 18)
        Me.cmb給付制限_内容1.Size = New System.Drawing.Size(200, 22)
        Me.cmb給付制限_内容1.Name = "cmb給付制限_内容1"
        Me.cmb給付制限_内容1.Tag = "給付制限_内容1,varchar,50"
        Me.grp給付制限.Controls.Add(Me.cmb給付制限_内容1)
        '
        'pnl給付制限_区分1
        '
        Me.pnl給付制限_区分1.Location = New System.Drawing.Point(215, 16)
        Me.pnl給付制限_区分1.Size = New System.Drawing.Size(300, 26)
        Me.pnl給付制限_区分1.Name = "pnl給付制限_区分1"
        Me.grp給付制限.Controls.Add(Me.pnl給付制限_区分1)
        '
        'rb給付制限_区分1なし
        '
        Me.rb給付制限_区分1なし.Location = New System.Drawing.Point(0, 3)
        Me.rb給付制限_区分1なし.Size = New System.Drawing.Size(60, 23)
        Me.rb給付制限_区分1なし.Name = "rb給付制限_区分1なし"
        Me.rb給付制限_区分1なし.Tag = "給付制限_区分1,varchar,20,なし"
        Me.rb給付制限_区分1なし.Text = "なし"
        Me.rb給付制限_区分1なし.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分1.Controls.Add(Me.rb給付制限_区分1なし)
        '
        'rb給付制限_区分1償還払い
        '
        Me.rb給付制限_区分1償還払い.Location = New System.Drawing.Point(65, 3)
        Me.rb給付制限_区分1償還払い.Size = New System.Drawing.Size(90, 23)
        Me.rb給付制限_区分1償還払い.Name = "rb給付制限_区分1償還払い"
        Me.rb給付制限_区分1償還払い.Tag = "給付制限_区分1,varchar,20,償還払い"
        Me.rb給付制限_区分1償還払い.Text = "償還払い"
        Me.rb給付制限_区分1償還払い.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分1.Controls.Add(Me.rb給付制限_区分1償還払い)
        '
        'rb給付制限_区分1給付減額等
        '
        Me.rb給付制限_区分1給付減額等.Location = New System.Drawing.Point(160, 3)
        Me.rb給付制限_区分1給付減額等.Size = New System.Drawing.Size(130, 23)
        Me.rb給付制限_区分1給付減額等.Name = "rb給付制限_区分1給付減額等"
        Me.rb給付制限_区分1給付減額等.Tag = "給付制限_区分1,varchar,20,給付額減額等"
        Me.rb給付制限_区分1給付減額等.Text = "給付額減額等"
        Me.rb給付制限_区分1給付減額等.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分1.Controls.Add(Me.rb給付制限_区分1給付減額等)
        '
        'cmb給付制限給付率1
        '
        Me.cmb給付制限給付率1.Location = New System.Drawing.Point(520, 18)
        Me.cmb給付制限給付率1.Size = New System.Drawing.Size(120, 23)
        Me.cmb給付制限給付率1.Name = "cmb給付制限給付率1"
        Me.cmb給付制限給付率1.Tag = "給付制限_給付率1,int"
        Me.cmb給付制限給付率1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp給付制限.Controls.Add(Me.cmb給付制限給付率1)
        '
        'date給付制限_内容1開始日付
        '
        Me.date給付制限_内容1開始日付.Location = New System.Drawing.Point(650, 18)
        Me.date給付制限_内容1開始日付.Size = New System.Drawing.Size(130, 22)
        Me.date給付制限_内容1開始日付.Name = "date給付制限_内容1開始日付"
        Me.date給付制限_内容1開始日付.Tag = "給付制限_内容1開始日付,datetime"
        Me.grp給付制限.Controls.Add(Me.date給付制限_内容1開始日付)
        '
        'date給付制限_内容1終了日付
        '
        Me.date給付制限_内容1終了日付.Location = New System.Drawing.Point(790, 18)
        Me.date給付制限_内容1終了日付.Size = New System.Drawing.Size(130, 22)
        Me.date給付制限_内容1終了日付.Name = "date給付制限_内容1終了日付"
        Me.date給付制限_内容1終了日付.Tag = "給付制限_内容1終了日付,datetime"
        Me.grp給付制限.Controls.Add(Me.date給付制限_内容1終了日付)
        '
        'cmb給付制限_内容2
        '
        Me.cmb給付制限_内容2.Location = New System.Drawing.Point(10, 48)
        Me.cmb給付制限_内容2.Size = New System.Drawing.Size(200, 22)
        Me.cmb給付制限_内容2.Name = "cmb給付制限_内容2"
        Me.cmb給付制限_内容2.Tag = "給付制限_内容2,varchar,50"
        Me.grp給付制限.Controls.Add(Me.cmb給付制限_内容2)
        '
        'pnl給付制限_区分2
        '
        Me.pnl給付制限_区分2.Location = New System.Drawing.Point(215, 46)
        Me.pnl給付制限_区分2.Size = New System.Drawing.Size(300, 26)
        Me.pnl給付制限_区分2.Name = "pnl給付制限_区分2"
        Me.grp給付制限.Controls.Add(Me.pnl給付制限_区分2)
        '
        'rb給付制限_区分2なし
        '
        Me.rb給付制限_区分2なし.Location = New System.Drawing.Point(0, 3)
        Me.rb給付制限_区分2なし.Size = New System.Drawing.Size(60, 23)
        Me.rb給付制限_区分2なし.Name = "rb給付制限_区分2なし"
        Me.rb給付制限_区分2なし.Tag = "給付制限_区分2,varchar,20,なし"
        Me.rb給付制限_区分2なし.Text = "なし"
        Me.rb給付制限_区分2なし.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分2.Controls.Add(Me.rb給付制限_区分2なし)
        '
        'rb給付制限_区分2償還払い
        '
        Me.rb給付制限_区分2償還払い.Location = New System.Drawing.Point(65, 3)
        Me.rb給付制限_区分2償還払い.Size = New System.Drawing.Size(90, 23)
        Me.rb給付制限_区分2償還払い.Name = "rb給付制限_区分2償還払い"
        Me.rb給付制限_区分2償還払い.Tag = "給付制限_区分2,varchar,20,償還払い"
        Me.rb給付制限_区分2償還払い.Text = "償還払い"
        Me.rb給付制限_区分2償還払い.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分2.Controls.Add(Me.rb給付制限_区分2償還払い)
        '
        'rb給付制限_区分2給付減額等
        '
        Me.rb給付制限_区分2給付減額等.Location = New System.Drawing.Point(160, 3)
        Me.rb給付制限_区分2給付減額等.Size = New System.Drawing.Size(130, 23)
        Me.rb給付制限_区分2給付減額等.Name = "rb給付制限_区分2給付減額等"
        Me.rb給付制限_区分2給付減額等.Tag = "給付制限_区分2,varchar,20,給付額減額等"
        Me.rb給付制限_区分2給付減額等.Text = "給付額減額等"
        Me.rb給付制限_区分2給付減額等.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分2.Controls.Add(Me.rb給付制限_区分2給付減額等)
        '
        'cmb給付制限給付率2
        '
        Me.cmb給付制限給付率2.Location = New System.Drawing.Point(520, 48)
        Me.cmb給付制限給付率2.Size = New System.Drawing.Size(120, 23)
        Me.cmb給付制限給付率2.Name = "cmb給付制限給付率2"
        Me.cmb給付制限給付率2.Tag = "給付制限_給付率2,int"
        Me.cmb給付制限給付率2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp給付制限.Controls.Add(Me.cmb給付制限給付率2)
        '
        'date給付制限_内容2開始日付
        '
        Me.date給付制限_内容2開始日付.Location = New System.Drawing.Point(650, 48)
        Me.date給付制限_内容2開始日付.Size = New System.Drawing.Size(130, 22)
        Me.date給付制限_内容2開始日付.Name = "date給付制限_内容2開始日付"
        Me.date給付制限_内容2開始日付.Tag = "給付制限_内容2開始日付,datetime"
        Me.grp給付制限.Controls.Add(Me.date給付制限_内容2開始日付)
        '
        'date給付制限_内容2終了日付
        '
        Me.date給付制限_内容2終了日付.Location = New System.Drawing.Point(790, 48)
        Me.date給付制限_内容2終了日付.Size = New System.Drawing.Size(130, 22)
        Me.date給付制限_内容2終了日付.Name = "date給付制限_内容2終了日付"
        Me.date給付制限_内容2終了日付.Tag = "給付制限_内容2終了日付,datetime"
        Me.grp給付制限.Controls.Add(Me.date給付制限_内容2終了日付)
        '
        'cmb給付制限_内容3
        '
        Me.cmb給付制限_内容3.Location = New System.Drawing.Point(10, 78)
        Me.cmb給付制限_内容3.Size = New System.Drawing.Size(200, 22)
        Me.cmb給付制限_内容3.Name = "cmb給付制限_内容3"
        Me.cmb給付制限_内容3.Tag = "給付制限_内容3,varchar,50"
        Me.grp給付制限.Controls.Add(Me.cmb給付制限_内容3)
        '
        'pnl給付制限_区分3
        '
        Me.pnl給付制限_区分3.Location = New System.Drawing.Point(215, 76)
        Me.pnl給付制限_区分3.Size = New System.Drawing.Size(300, 26)
        Me.pnl給付制限_区分3.Name = "pnl給付制限_区分3"
        Me.grp給付制限.Controls.Add(Me.pnl給付制限_区分3)
        '
        'rb給付制限_区分3なし
        '
        Me.rb給付制限_区分3なし.Location = New System.Drawing.Point(0, 3)
        Me.rb給付制限_区分3なし.Size = New System.Drawing.Size(60, 23)
        Me.rb給付制限_区分3なし.Name = "rb給付制限_区分3なし"
        Me.rb給付制限_区分3なし.Tag = "給付制限_区分3,varchar,20,なし"
        Me.rb給付制限_区分3なし.Text = "なし"
        Me.rb給付制限_区分3なし.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分3.Controls.Add(Me.rb給付制限_区分3なし)
        '
        'rb給付制限_区分3償還払い
        '
        Me.rb給付制限_区分3償還払い.Location = New System.Drawing.Point(65, 3)
        Me.rb給付制限_区分3償還払い.Size = New System.Drawing.Size(90, 23)
        Me.rb給付制限_区分3償還払い.Name = "rb給付制限_区分3償還払い"
        Me.rb給付制限_区分3償還払い.Tag = "給付制限_区分3,varchar,20,償還払い"
        Me.rb給付制限_区分3償還払い.Text = "償還払い"
        Me.rb給付制限_区分3償還払い.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分3.Controls.Add(Me.rb給付制限_区分3償還払い)
        '
        'rb給付制限_区分3給付減額等
        '
        Me.rb給付制限_区分3給付減額等.Location = New System.Drawing.Point(160, 3)
        Me.rb給付制限_区分3給付減額等.Size = New System.Drawing.Size(130, 23)
        Me.rb給付制限_区分3給付減額等.Name = "rb給付制限_区分3給付減額等"
        Me.rb給付制限_区分3給付減額等.Tag = "給付制限_区分3,varchar,20,給付額減額等"
        Me.rb給付制限_区分3給付減額等.Text = "給付額減額等"
        Me.rb給付制限_区分3給付減額等.UseVisualStyleBackColor = True
        Me.pnl給付制限_区分3.Controls.Add(Me.rb給付制限_区分3給付減額等)
        '
        'cmb給付制限給付率3
        '
        Me.cmb給付制限給付率3.Location = New System.Drawing.Point(520, 78)
        Me.cmb給付制限給付率3.Size = New System.Drawing.Size(120, 23)
        Me.cmb給付制限給付率3.Name = "cmb給付制限給付率3"
        Me.cmb給付制限給付率3.Tag = "給付制限_給付率3,int"
        Me.cmb給付制限給付率3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp給付制限.Controls.Add(Me.cmb給付制限給付率3)
        '
        'date給付制限_内容3開始日付
        '
        Me.date給付制限_内容3開始日付.Location = New System.Drawing.Point(650, 78)
        Me.date給付制限_内容3開始日付.Size = New System.Drawing.Size(130, 22)
        Me.date給付制限_内容3開始日付.Name = "date給付制限_内容3開始日付"
        Me.date給付制限_内容3開始日付.Tag = "給付制限_内容3開始日付,datetime"
        Me.grp給付制限.Controls.Add(Me.date給付制限_内容3開始日付)
        '
        'date給付制限_内容3終了日付
        '
        Me.date給付制限_内容3終了日付.Location = New System.Drawing.Point(790, 78)
        Me.date給付制限_内容3終了日付.Size = New System.Drawing.Size(130, 22)
        Me.date給付制限_内容3終了日付.Name = "date給付制限_内容3終了日付"
        Me.date給付制限_内容3終了日付.Tag = "給付制限_内容3終了日付,datetime"
        Me.grp給付制限.Controls.Add(Me.date給付制限_内容3終了日付)
        '
        'lbl認定審査会の意見
        '
        Me.lbl認定審査会の意見.Location = New System.Drawing.Point(10, 756)
        Me.lbl認定審査会の意見.Size = New System.Drawing.Size(120, 23)
        Me.lbl認定審査会の意見.Name = "lbl認定審査会の意見"
        Me.lbl認定審査会の意見.Text = "認定審査会の意見"
        Me.lbl認定審査会の意見.AutoSize = True
        Me.Controls.Add(Me.lbl認定審査会の意見)
        '
        'txt認定審査会の意見
        '
        Me.txt認定審査会の意見.Location = New System.Drawing.Point(120, 752)
        Me.txt認定審査会の意見.Size = New System.Drawing.Size(870, 23)
        Me.txt認定審査会の意見.Name = "txt認定審査会の意見"
        Me.txt認定審査会の意見.Tag = "認定審査会の意見,varchar,200"
        Me.Controls.Add(Me.txt認定審査会の意見)
        '
        'f利用者_被保画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 785)
        Me.Name = "f利用者_被保画面"
        Me.Text = "被保険者証"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents pnl一覧 As System.Windows.Forms.Panel
    Friend WithEvents lst被保険者証 As FirstCareV5.MyGradSelectList
    Friend WithEvents grp被保険者証 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb保険者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt被保番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents cmb申請区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents MyDate2 As FirstCareV5.MyDate
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents btn被保険者証_記載期間の設定 As System.Windows.Forms.Button
    Friend WithEvents lbl表示期間_開始 As System.Windows.Forms.Label
    Friend WithEvents lbl表示期間_から As System.Windows.Forms.Label
    Friend WithEvents lbl表示期間_終了 As System.Windows.Forms.Label
    Friend WithEvents grp住所 As System.Windows.Forms.GroupBox
    Friend WithEvents zip住所 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１ As System.Windows.Forms.TextBox
    Friend WithEvents txt住所2 As System.Windows.Forms.TextBox
    Friend WithEvents grp支援事業者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl自社給付管理 As System.Windows.Forms.Label
    Friend WithEvents lbl自社給付管理Line As System.Windows.Forms.Label
    Friend WithEvents cmb支援事業者1 As System.Windows.Forms.ComboBox
    Friend WithEvents date支援事業者_届出年月日1 As FirstCareV5.MyDate
    Friend WithEvents hist支援事業者_担当者1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb支援事業者2 As System.Windows.Forms.ComboBox
    Friend WithEvents date支援事業者_届出年月日2 As FirstCareV5.MyDate
    Friend WithEvents hist支援事業者_担当者2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb支援事業者3 As System.Windows.Forms.ComboBox
    Friend WithEvents date支援事業者_届出年月日3 As FirstCareV5.MyDate
    Friend WithEvents hist支援事業者_担当者3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents chk自社給付管理_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk自社給付管理_2_3 As System.Windows.Forms.CheckBox
    Friend WithEvents grp包括 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb包括支援センター As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents grp区分 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb区分_訪問通所_サービス種類1 As System.Windows.Forms.ComboBox
    Friend WithEvents num区分_訪問通所_サービス種類1限度額 As FirstCareV5.MyNumeric
    Friend WithEvents cmb区分_訪問通所_サービス種類2 As System.Windows.Forms.ComboBox
    Friend WithEvents num区分_訪問通所_サービス種類2限度額 As FirstCareV5.MyNumeric
    Friend WithEvents cmb区分_訪問通所_サービス種類3 As System.Windows.Forms.ComboBox
    Friend WithEvents num区分_訪問通所_サービス種類3限度額 As FirstCareV5.MyNumeric
    Friend WithEvents grp施設 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb介護保険施設_1種類 As System.Windows.Forms.ComboBox
    Friend WithEvents txt介護保険施設_1名称 As System.Windows.Forms.TextBox
    Friend WithEvents date介護保険施設_1入所年月日 As FirstCareV5.MyDate
    Friend WithEvents date介護保険施設_1退所年月日 As FirstCareV5.MyDate
    Friend WithEvents cmb介護保険施設_2種類 As System.Windows.Forms.ComboBox
    Friend WithEvents txt介護保険施設_2名称 As System.Windows.Forms.TextBox
    Friend WithEvents date介護保険施設_2入所年月日 As FirstCareV5.MyDate
    Friend WithEvents date介護保険施設_2退所年月日 As FirstCareV5.MyDate
    Friend WithEvents grp給付制限 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb給付制限_内容1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents pnl給付制限_区分1 As System.Windows.Forms.Panel
    Friend WithEvents rb給付制限_区分1なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb給付制限_区分1償還払い As System.Windows.Forms.RadioButton
    Friend WithEvents rb給付制限_区分1給付減額等 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb給付制限給付率1 As System.Windows.Forms.ComboBox
    Friend WithEvents date給付制限_内容1開始日付 As FirstCareV5.MyDate
    Friend WithEvents date給付制限_内容1終了日付 As FirstCareV5.MyDate
    Friend WithEvents cmb給付制限_内容2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents pnl給付制限_区分2 As System.Windows.Forms.Panel
    Friend WithEvents rb給付制限_区分2なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb給付制限_区分2償還払い As System.Windows.Forms.RadioButton
    Friend WithEvents rb給付制限_区分2給付減額等 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb給付制限給付率2 As System.Windows.Forms.ComboBox
    Friend WithEvents date給付制限_内容2開始日付 As FirstCareV5.MyDate
    Friend WithEvents date給付制限_内容2終了日付 As FirstCareV5.MyDate
    Friend WithEvents cmb給付制限_内容3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents pnl給付制限_区分3 As System.Windows.Forms.Panel
    Friend WithEvents rb給付制限_区分3なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb給付制限_区分3償還払い As System.Windows.Forms.RadioButton
    Friend WithEvents rb給付制限_区分3給付減額等 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb給付制限給付率3 As System.Windows.Forms.ComboBox
    Friend WithEvents date給付制限_内容3開始日付 As FirstCareV5.MyDate
    Friend WithEvents date給付制限_内容3終了日付 As FirstCareV5.MyDate
    Friend WithEvents lbl認定審査会の意見 As System.Windows.Forms.Label
    Friend WithEvents txt認定審査会の意見 As System.Windows.Forms.TextBox
End Class
