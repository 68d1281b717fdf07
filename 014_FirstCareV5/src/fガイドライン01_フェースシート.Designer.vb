<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン01_フェースシート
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
        Me.Label作成日 = New System.Windows.Forms.Label()
        Me.cmbアセスメント作成日 = New System.Windows.Forms.ComboBox()
        Me.Label認定調査 = New System.Windows.Forms.Label()
        Me.cmb認定調査実施日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Myガイドラインボタン1 = New FirstCareV5.Myガイドラインボタン()
        Me.NamePanel = New System.Windows.Forms.Label()
        Me.NameKanaPanel = New System.Windows.Forms.Label()
        Me.lbl_本人年齢 = New System.Windows.Forms.Label()
        Me.lbl_連絡先年齢 = New System.Windows.Forms.Label()
        Me.lbl_相談者年齢 = New System.Windows.Forms.Label()
        Me.btn現在情報取得 = New System.Windows.Forms.Button()
        Me.btn連絡先1_連絡先 = New System.Windows.Forms.Button()
        Me.btn連絡先2_連絡先 = New System.Windows.Forms.Button()
        Me.btn連絡先1_相談者 = New System.Windows.Forms.Button()
        Me.btn連絡先2_相談者 = New System.Windows.Forms.Button()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl_連絡先住所_郵便番号 = New System.Windows.Forms.Label()
        Me.zip連絡先 = New FirstCareV5.MyYubin()
        Me.lbl_連絡先住所_都道府県 = New System.Windows.Forms.Label()
        Me.hist連絡先_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_連絡先住所_市区町村 = New System.Windows.Forms.Label()
        Me.hist連絡先_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_相談者住所_郵便番号 = New System.Windows.Forms.Label()
        Me.zip相談者 = New FirstCareV5.MyYubin()
        Me.lbl_相談者住所_都道府県 = New System.Windows.Forms.Label()
        Me.hist相談者_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_相談者住所_市区町村 = New System.Windows.Forms.Label()
        Me.hist相談者_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_本人住所_都道府県 = New System.Windows.Forms.Label()
        Me.hist本人_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_本人住所_市区町村 = New System.Windows.Forms.Label()
        Me.hist本人_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_受付日 = New System.Windows.Forms.Label()
        Me.ctl_受付日 = New FirstCareV5.MyDate()
        Me.lbl_契機 = New System.Windows.Forms.Label()
        Me.ctl_契機 = New System.Windows.Forms.TextBox()
        Me.lbl_契機_その他 = New System.Windows.Forms.Label()
        Me.ctl_契機_その他 = New System.Windows.Forms.TextBox()
        Me.lbl_アセスメント実施日 = New System.Windows.Forms.Label()
        Me.ctl_アセスメント実施日 = New FirstCareV5.MyDate()
        Me.lbl_本人_姓_カナ = New System.Windows.Forms.Label()
        Me.txt姓_かな = New System.Windows.Forms.TextBox()
        Me.lbl_本人_姓 = New System.Windows.Forms.Label()
        Me.txt姓 = New System.Windows.Forms.TextBox()
        Me.lbl_本人_名_カナ = New System.Windows.Forms.Label()
        Me.txt名_かな = New System.Windows.Forms.TextBox()
        Me.lbl_本人_名 = New System.Windows.Forms.Label()
        Me.txt名 = New System.Windows.Forms.TextBox()
        Me.lbl_本人_性別 = New System.Windows.Forms.Label()
        Me.pnl_本人_性別 = New System.Windows.Forms.Panel()
        Me.rb本人_男性 = New System.Windows.Forms.RadioButton()
        Me.rb本人_女性 = New System.Windows.Forms.RadioButton()
        Me.lbl_本人_生年月日 = New System.Windows.Forms.Label()
        Me.MyDate本人 = New FirstCareV5.MyDate()
        Me.lbl_本人_郵便番号 = New System.Windows.Forms.Label()
        Me.zip本人 = New FirstCareV5.MyYubin()
        Me.lbl_本人_住所1 = New System.Windows.Forms.Label()
        Me.txt住所１_本人 = New System.Windows.Forms.TextBox()
        Me.lbl_本人_住所2 = New System.Windows.Forms.Label()
        Me.txt住所2_本人 = New System.Windows.Forms.TextBox()
        Me.lbl_本人_TEL = New System.Windows.Forms.Label()
        Me.MyTel_本人 = New FirstCareV5.MyTel()
        Me.lbl_連絡先_本人との続柄 = New System.Windows.Forms.Label()
        Me.cmb連絡先_続柄 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_連絡先_氏名 = New System.Windows.Forms.Label()
        Me.txt連絡先_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_連絡先_性別 = New System.Windows.Forms.Label()
        Me.ctl_連絡先_性別 = New System.Windows.Forms.TextBox()
        Me.lbl_連絡先_生年月日 = New System.Windows.Forms.Label()
        Me.MyDate連絡先 = New FirstCareV5.MyDate()
        Me.lbl_連絡先_住所 = New System.Windows.Forms.Label()
        Me.txt住所_連絡先 = New System.Windows.Forms.TextBox()
        Me.lbl_連絡先_TEL = New System.Windows.Forms.Label()
        Me.tel連絡先 = New FirstCareV5.MyTel()
        Me.lbl_相談者_本人との続柄 = New System.Windows.Forms.Label()
        Me.cmb相談者_続柄 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_相談者_氏名 = New System.Windows.Forms.Label()
        Me.txt相談者_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_相談者_性別 = New System.Windows.Forms.Label()
        Me.ctl_相談者_性別 = New System.Windows.Forms.TextBox()
        Me.lbl_相談者_生年月日 = New System.Windows.Forms.Label()
        Me.MyDate相談者 = New FirstCareV5.MyDate()
        Me.lbl_相談者_住所 = New System.Windows.Forms.Label()
        Me.txt住所_相談者 = New System.Windows.Forms.TextBox()
        Me.lbl_相談者_TEL = New System.Windows.Forms.Label()
        Me.tel相談者 = New FirstCareV5.MyTel()
        Me.lbl_相談経路 = New System.Windows.Forms.Label()
        Me.ctl_相談経路 = New System.Windows.Forms.TextBox()
        Me.lbl_居宅サービス計画受付日 = New System.Windows.Forms.Label()
        Me.ctl_居宅サービス計画受付日 = New FirstCareV5.MyDate()
        Me.lbl_支援費制度_有無 = New System.Windows.Forms.Label()
        Me.ctl_支援費制度_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_障害程度区分 = New System.Windows.Forms.Label()
        Me.ctl_障害程度区分 = New System.Windows.Forms.ComboBox()
        Me.lbl_相談内容 = New System.Windows.Forms.Label()
        Me.ctl_相談内容 = New System.Windows.Forms.TextBox()
        Me.lbl_これまでの生活の経緯 = New System.Windows.Forms.Label()
        Me.ctl_これまでの生活の経緯 = New System.Windows.Forms.TextBox()
        Me.lbl_相談受付者_担当者ID = New System.Windows.Forms.Label()
        Me.ctl_相談受付者_担当者ID = New System.Windows.Forms.ComboBox()
        Me.lbl_高額介護 = New System.Windows.Forms.Label()
        Me.ctl_高額介護 = New System.Windows.Forms.TextBox()
        Me.lbl_要介護認定_済 = New System.Windows.Forms.Label()
        Me.ctl_要介護認定_済 = New System.Windows.Forms.TextBox()
        Me.lbl_要介護認定_未 = New System.Windows.Forms.Label()
        Me.ctl_要介護認定_未 = New System.Windows.Forms.TextBox()
        Me.lbl_要介護認定_見込み = New System.Windows.Forms.Label()
        Me.ctl_要介護認定_見込み = New System.Windows.Forms.TextBox()
        Me.lbl_要介護認定 = New System.Windows.Forms.Label()
        Me.ctl_要介護認定 = New System.Windows.Forms.TextBox()
        Me.lbl_要介護認定_区分 = New System.Windows.Forms.Label()
        Me.ctl_要介護認定_区分 = New System.Windows.Forms.TextBox()
        Me.lbl_要介護認定_認定日 = New System.Windows.Forms.Label()
        Me.ctl_要介護認定_認定日 = New FirstCareV5.MyDate()
        Me.lbl_身障手帳_有無 = New System.Windows.Forms.Label()
        Me.ctl_身障手帳_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_身障手帳_年月日 = New System.Windows.Forms.Label()
        Me.ctl_身障手帳_年月日 = New FirstCareV5.MyDate()
        Me.lbl_身障手帳_種 = New System.Windows.Forms.Label()
        Me.ctl_身障手帳_種 = New System.Windows.Forms.ComboBox()
        Me.lbl_身障手帳_等級 = New System.Windows.Forms.Label()
        Me.ctl_身障手帳_等級 = New System.Windows.Forms.ComboBox()
        Me.lbl_身障手帳_障害名等 = New System.Windows.Forms.Label()
        Me.ctl_身障手帳_障害名等 = New System.Windows.Forms.ComboBox()
        Me.lbl_療育手帳_有無 = New System.Windows.Forms.Label()
        Me.ctl_療育手帳_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_療育手帳_交付年月日 = New System.Windows.Forms.Label()
        Me.ctl_療育手帳_交付年月日 = New FirstCareV5.MyDate()
        Me.lbl_療育手帳_等級 = New System.Windows.Forms.Label()
        Me.ctl_療育手帳_等級 = New System.Windows.Forms.ComboBox()
        Me.lbl_療育手帳 = New System.Windows.Forms.Label()
        Me.ctl_療育手帳 = New System.Windows.Forms.TextBox()
        Me.lbl_保健福祉手帳_有無 = New System.Windows.Forms.Label()
        Me.ctl_保健福祉手帳_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_保健福祉手帳_交付年月日 = New System.Windows.Forms.Label()
        Me.ctl_保健福祉手帳_交付年月日 = New FirstCareV5.MyDate()
        Me.lbl_保健福祉手帳_等級 = New System.Windows.Forms.Label()
        Me.ctl_保健福祉手帳_等級 = New System.Windows.Forms.ComboBox()
        Me.lbl_保健福祉手帳 = New System.Windows.Forms.Label()
        Me.ctl_保健福祉手帳 = New System.Windows.Forms.TextBox()
        Me.lbl_日常生活_寝たきり = New System.Windows.Forms.Label()
        Me.ctl_日常生活_寝たきり = New System.Windows.Forms.TextBox()
        Me.lbl_日常生活_寝たきり_年月日 = New System.Windows.Forms.Label()
        Me.ctl_日常生活_寝たきり_年月日 = New FirstCareV5.MyDate()
        Me.lbl_日常生活_痴呆 = New System.Windows.Forms.Label()
        Me.ctl_日常生活_痴呆 = New System.Windows.Forms.TextBox()
        Me.lbl_日常生活_痴呆_年月日 = New System.Windows.Forms.Label()
        Me.ctl_日常生活_痴呆_年月日 = New FirstCareV5.MyDate()
        Me.lbl_障害福祉受給者証_有無 = New System.Windows.Forms.Label()
        Me.ctl_障害福祉受給者証_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_自立支援受給者証_有無 = New System.Windows.Forms.Label()
        Me.ctl_自立支援受給者証_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_寝たきり_判定者_氏名 = New System.Windows.Forms.Label()
        Me.ctl_寝たきり_判定者_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_寝たきり_判定者_機関名 = New System.Windows.Forms.Label()
        Me.ctl_寝たきり_判定者_機関名 = New System.Windows.Forms.TextBox()
        Me.lbl_認知症_判定者_氏名 = New System.Windows.Forms.Label()
        Me.ctl_認知症_判定者_氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_認知症_判定者_機関名 = New System.Windows.Forms.Label()
        Me.ctl_認知症_判定者_機関名 = New System.Windows.Forms.TextBox()
        Me.lbl_高額介護サービス費_段階 = New System.Windows.Forms.Label()
        Me.ctl_高額介護サービス費_段階 = New System.Windows.Forms.TextBox()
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
        'Label作成日
        '
        Me.Label作成日.Text = "アセスメント作成日"
        Me.Label作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label作成日.Name = "Label作成日"
        Me.Label作成日.TabIndex = 1
        Me.Controls.Add(Me.Label作成日)
        '
        'cmbアセスメント作成日
        '
        Me.cmbアセスメント作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアセスメント作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmbアセスメント作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmbアセスメント作成日.Name = "cmbアセスメント作成日"
        Me.cmbアセスメント作成日.TabIndex = 2
        Me.Controls.Add(Me.cmbアセスメント作成日)
        '
        'Label認定調査
        '
        Me.Label認定調査.Text = "認定調査実施日"
        Me.Label認定調査.Location = New System.Drawing.Point(520, 68)
        Me.Label認定調査.Size = New System.Drawing.Size(100, 18)
        Me.Label認定調査.Name = "Label認定調査"
        Me.Label認定調査.TabIndex = 3
        Me.Controls.Add(Me.Label認定調査)
        '
        'cmb認定調査実施日
        '
        Me.cmb認定調査実施日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb認定調査実施日.Location = New System.Drawing.Point(625, 65)
        Me.cmb認定調査実施日.Size = New System.Drawing.Size(180, 20)
        Me.cmb認定調査実施日.Name = "cmb認定調査実施日"
        Me.cmb認定調査実施日.TabIndex = 4
        Me.Controls.Add(Me.cmb認定調査実施日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 5
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 6
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 7
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 8
        Me.Controls.Add(Me.btn印刷)
        '
        'Myガイドラインボタン1
        '
        Me.Myガイドラインボタン1.Location = New System.Drawing.Point(10, 108)
        Me.Myガイドラインボタン1.Size = New System.Drawing.Size(940, 25)
        Me.Myガイドラインボタン1.Name = "Myガイドラインボタン1"
        Me.Myガイドラインボタン1.TabIndex = 9
        Me.Controls.Add(Me.Myガイドラインボタン1)
        '
        'NamePanel
        '
        Me.NamePanel.Text = ""
        Me.NamePanel.Location = New System.Drawing.Point(10, 138)
        Me.NamePanel.Size = New System.Drawing.Size(200, 18)
        Me.NamePanel.Name = "NamePanel"
        Me.NamePanel.TabIndex = 10
        Me.Controls.Add(Me.NamePanel)
        '
        'NameKanaPanel
        '
        Me.NameKanaPanel.Text = ""
        Me.NameKanaPanel.Location = New System.Drawing.Point(215, 138)
        Me.NameKanaPanel.Size = New System.Drawing.Size(200, 18)
        Me.NameKanaPanel.Name = "NameKanaPanel"
        Me.NameKanaPanel.TabIndex = 11
        Me.Controls.Add(Me.NameKanaPanel)
        '
        'lbl_本人年齢
        '
        Me.lbl_本人年齢.Text = "  歳"
        Me.lbl_本人年齢.Location = New System.Drawing.Point(420, 138)
        Me.lbl_本人年齢.Size = New System.Drawing.Size(60, 18)
        Me.lbl_本人年齢.Name = "lbl_本人年齢"
        Me.lbl_本人年齢.TabIndex = 12
        Me.Controls.Add(Me.lbl_本人年齢)
        '
        'lbl_連絡先年齢
        '
        Me.lbl_連絡先年齢.Text = "  歳"
        Me.lbl_連絡先年齢.Location = New System.Drawing.Point(485, 138)
        Me.lbl_連絡先年齢.Size = New System.Drawing.Size(60, 18)
        Me.lbl_連絡先年齢.Name = "lbl_連絡先年齢"
        Me.lbl_連絡先年齢.TabIndex = 13
        Me.Controls.Add(Me.lbl_連絡先年齢)
        '
        'lbl_相談者年齢
        '
        Me.lbl_相談者年齢.Text = "  歳"
        Me.lbl_相談者年齢.Location = New System.Drawing.Point(550, 133)
        Me.lbl_相談者年齢.Size = New System.Drawing.Size(60, 18)
        Me.lbl_相談者年齢.Name = "lbl_相談者年齢"
        Me.lbl_相談者年齢.TabIndex = 14
        Me.Controls.Add(Me.lbl_相談者年齢)
        '
        'btn現在情報取得
        '
        Me.btn現在情報取得.Text = "現在情報取得"
        Me.btn現在情報取得.Location = New System.Drawing.Point(10, 160)
        Me.btn現在情報取得.Size = New System.Drawing.Size(110, 24)
        Me.btn現在情報取得.Name = "btn現在情報取得"
        Me.btn現在情報取得.TabIndex = 15
        Me.Controls.Add(Me.btn現在情報取得)
        '
        'btn連絡先1_連絡先
        '
        Me.btn連絡先1_連絡先.Text = "連絡先1→連絡先"
        Me.btn連絡先1_連絡先.Location = New System.Drawing.Point(125, 160)
        Me.btn連絡先1_連絡先.Size = New System.Drawing.Size(130, 24)
        Me.btn連絡先1_連絡先.Name = "btn連絡先1_連絡先"
        Me.btn連絡先1_連絡先.TabIndex = 16
        Me.Controls.Add(Me.btn連絡先1_連絡先)
        '
        'btn連絡先2_連絡先
        '
        Me.btn連絡先2_連絡先.Text = "連絡先2→連絡先"
        Me.btn連絡先2_連絡先.Location = New System.Drawing.Point(260, 160)
        Me.btn連絡先2_連絡先.Size = New System.Drawing.Size(130, 24)
        Me.btn連絡先2_連絡先.Name = "btn連絡先2_連絡先"
        Me.btn連絡先2_連絡先.TabIndex = 17
        Me.Controls.Add(Me.btn連絡先2_連絡先)
        '
        'btn連絡先1_相談者
        '
        Me.btn連絡先1_相談者.Text = "連絡先1→相談者"
        Me.btn連絡先1_相談者.Location = New System.Drawing.Point(395, 160)
        Me.btn連絡先1_相談者.Size = New System.Drawing.Size(130, 24)
        Me.btn連絡先1_相談者.Name = "btn連絡先1_相談者"
        Me.btn連絡先1_相談者.TabIndex = 18
        Me.Controls.Add(Me.btn連絡先1_相談者)
        '
        'btn連絡先2_相談者
        '
        Me.btn連絡先2_相談者.Text = "連絡先2→相談者"
        Me.btn連絡先2_相談者.Location = New System.Drawing.Point(530, 160)
        Me.btn連絡先2_相談者.Size = New System.Drawing.Size(130, 24)
        Me.btn連絡先2_相談者.Name = "btn連絡先2_相談者"
        Me.btn連絡先2_相談者.TabIndex = 19
        Me.Controls.Add(Me.btn連絡先2_相談者)
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel項目.Location = New System.Drawing.Point(10, 190)
        Me.Panel項目.Size = New System.Drawing.Size(940, 470)
        Me.Panel項目.Name = "Panel項目"
        Me.Panel項目.TabIndex = 20
        Me.Controls.Add(Me.Panel項目)
        '
        'lbl_連絡先住所_郵便番号
        '
        Me.lbl_連絡先住所_郵便番号.Text = "連絡先住所_郵便番号"
        Me.lbl_連絡先住所_郵便番号.Location = New System.Drawing.Point(5, 8)
        Me.lbl_連絡先住所_郵便番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先住所_郵便番号.Name = "lbl_連絡先住所_郵便番号"
        Me.lbl_連絡先住所_郵便番号.TabIndex = 0
        Me.Panel項目.Controls.Add(Me.lbl_連絡先住所_郵便番号)
        '
        'zip連絡先
        '
        Me.zip連絡先.Tag = "連絡先住所_郵便番号,varchar"
        Me.zip連絡先.Location = New System.Drawing.Point(190, 5)
        Me.zip連絡先.Size = New System.Drawing.Size(250, 20)
        Me.zip連絡先.Name = "zip連絡先"
        Me.zip連絡先.TabIndex = 1
        Me.Panel項目.Controls.Add(Me.zip連絡先)
        '
        'lbl_連絡先住所_都道府県
        '
        Me.lbl_連絡先住所_都道府県.Text = "連絡先住所_都道府県"
        Me.lbl_連絡先住所_都道府県.Location = New System.Drawing.Point(465, 8)
        Me.lbl_連絡先住所_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先住所_都道府県.Name = "lbl_連絡先住所_都道府県"
        Me.lbl_連絡先住所_都道府県.TabIndex = 2
        Me.Panel項目.Controls.Add(Me.lbl_連絡先住所_都道府県)
        '
        'hist連絡先_都道府県
        '
        Me.hist連絡先_都道府県.Tag = "連絡先住所_都道府県,varchar"
        Me.hist連絡先_都道府県.Location = New System.Drawing.Point(650, 5)
        Me.hist連絡先_都道府県.Size = New System.Drawing.Size(250, 20)
        Me.hist連絡先_都道府県.Name = "hist連絡先_都道府県"
        Me.hist連絡先_都道府県.TabIndex = 3
        Me.Panel項目.Controls.Add(Me.hist連絡先_都道府県)
        '
        'lbl_連絡先住所_市区町村
        '
        Me.lbl_連絡先住所_市区町村.Text = "連絡先住所_市区町村"
        Me.lbl_連絡先住所_市区町村.Location = New System.Drawing.Point(5, 34)
        Me.lbl_連絡先住所_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先住所_市区町村.Name = "lbl_連絡先住所_市区町村"
        Me.lbl_連絡先住所_市区町村.TabIndex = 4
        Me.Panel項目.Controls.Add(Me.lbl_連絡先住所_市区町村)
        '
        'hist連絡先_市区町村
        '
        Me.hist連絡先_市区町村.Tag = "連絡先住所_市区町村,varchar"
        Me.hist連絡先_市区町村.Location = New System.Drawing.Point(190, 31)
        Me.hist連絡先_市区町村.Size = New System.Drawing.Size(250, 20)
        Me.hist連絡先_市区町村.Name = "hist連絡先_市区町村"
        Me.hist連絡先_市区町村.TabIndex = 5
        Me.Panel項目.Controls.Add(Me.hist連絡先_市区町村)
        '
        'lbl_相談者住所_郵便番号
        '
        Me.lbl_相談者住所_郵便番号.Text = "相談者住所_郵便番号"
        Me.lbl_相談者住所_郵便番号.Location = New System.Drawing.Point(465, 34)
        Me.lbl_相談者住所_郵便番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者住所_郵便番号.Name = "lbl_相談者住所_郵便番号"
        Me.lbl_相談者住所_郵便番号.TabIndex = 6
        Me.Panel項目.Controls.Add(Me.lbl_相談者住所_郵便番号)
        '
        'zip相談者
        '
        Me.zip相談者.Tag = "相談者住所_郵便番号,varchar"
        Me.zip相談者.Location = New System.Drawing.Point(650, 31)
        Me.zip相談者.Size = New System.Drawing.Size(250, 20)
        Me.zip相談者.Name = "zip相談者"
        Me.zip相談者.TabIndex = 7
        Me.Panel項目.Controls.Add(Me.zip相談者)
        '
        'lbl_相談者住所_都道府県
        '
        Me.lbl_相談者住所_都道府県.Text = "相談者住所_都道府県"
        Me.lbl_相談者住所_都道府県.Location = New System.Drawing.Point(5, 60)
        Me.lbl_相談者住所_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者住所_都道府県.Name = "lbl_相談者住所_都道府県"
        Me.lbl_相談者住所_都道府県.TabIndex = 8
        Me.Panel項目.Controls.Add(Me.lbl_相談者住所_都道府県)
        '
        'hist相談者_都道府県
        '
        Me.hist相談者_都道府県.Tag = "相談者住所_都道府県,varchar"
        Me.hist相談者_都道府県.Location = New System.Drawing.Point(190, 57)
        Me.hist相談者_都道府県.Size = New System.Drawing.Size(250, 20)
        Me.hist相談者_都道府県.Name = "hist相談者_都道府県"
        Me.hist相談者_都道府県.TabIndex = 9
        Me.Panel項目.Controls.Add(Me.hist相談者_都道府県)
        '
        'lbl_相談者住所_市区町村
        '
        Me.lbl_相談者住所_市区町村.Text = "相談者住所_市区町村"
        Me.lbl_相談者住所_市区町村.Location = New System.Drawing.Point(465, 60)
        Me.lbl_相談者住所_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者住所_市区町村.Name = "lbl_相談者住所_市区町村"
        Me.lbl_相談者住所_市区町村.TabIndex = 10
        Me.Panel項目.Controls.Add(Me.lbl_相談者住所_市区町村)
        '
        'hist相談者_市区町村
        '
        Me.hist相談者_市区町村.Tag = "相談者住所_市区町村,varchar"
        Me.hist相談者_市区町村.Location = New System.Drawing.Point(650, 57)
        Me.hist相談者_市区町村.Size = New System.Drawing.Size(250, 20)
        Me.hist相談者_市区町村.Name = "hist相談者_市区町村"
        Me.hist相談者_市区町村.TabIndex = 11
        Me.Panel項目.Controls.Add(Me.hist相談者_市区町村)
        '
        'lbl_本人住所_都道府県
        '
        Me.lbl_本人住所_都道府県.Text = "本人住所_都道府県"
        Me.lbl_本人住所_都道府県.Location = New System.Drawing.Point(5, 86)
        Me.lbl_本人住所_都道府県.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人住所_都道府県.Name = "lbl_本人住所_都道府県"
        Me.lbl_本人住所_都道府県.TabIndex = 12
        Me.Panel項目.Controls.Add(Me.lbl_本人住所_都道府県)
        '
        'hist本人_都道府県
        '
        Me.hist本人_都道府県.Tag = "本人住所_都道府県,varchar"
        Me.hist本人_都道府県.Location = New System.Drawing.Point(190, 83)
        Me.hist本人_都道府県.Size = New System.Drawing.Size(250, 20)
        Me.hist本人_都道府県.Name = "hist本人_都道府県"
        Me.hist本人_都道府県.TabIndex = 13
        Me.Panel項目.Controls.Add(Me.hist本人_都道府県)
        '
        'lbl_本人住所_市区町村
        '
        Me.lbl_本人住所_市区町村.Text = "本人住所_市区町村"
        Me.lbl_本人住所_市区町村.Location = New System.Drawing.Point(465, 86)
        Me.lbl_本人住所_市区町村.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人住所_市区町村.Name = "lbl_本人住所_市区町村"
        Me.lbl_本人住所_市区町村.TabIndex = 14
        Me.Panel項目.Controls.Add(Me.lbl_本人住所_市区町村)
        '
        'hist本人_市区町村
        '
        Me.hist本人_市区町村.Tag = "本人住所_市区町村,varchar"
        Me.hist本人_市区町村.Location = New System.Drawing.Point(650, 83)
        Me.hist本人_市区町村.Size = New System.Drawing.Size(250, 20)
        Me.hist本人_市区町村.Name = "hist本人_市区町村"
        Me.hist本人_市区町村.TabIndex = 15
        Me.Panel項目.Controls.Add(Me.hist本人_市区町村)
        '
        'lbl_受付日
        '
        Me.lbl_受付日.Text = "受付日"
        Me.lbl_受付日.Location = New System.Drawing.Point(5, 112)
        Me.lbl_受付日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_受付日.Name = "lbl_受付日"
        Me.lbl_受付日.TabIndex = 16
        Me.Panel項目.Controls.Add(Me.lbl_受付日)
        '
        'ctl_受付日
        '
        Me.ctl_受付日.Tag = "受付日,datetime"
        Me.ctl_受付日.Location = New System.Drawing.Point(190, 109)
        Me.ctl_受付日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_受付日.Name = "ctl_受付日"
        Me.ctl_受付日.TabIndex = 17
        Me.Panel項目.Controls.Add(Me.ctl_受付日)
        '
        'lbl_契機
        '
        Me.lbl_契機.Text = "契機"
        Me.lbl_契機.Location = New System.Drawing.Point(465, 112)
        Me.lbl_契機.Size = New System.Drawing.Size(180, 18)
        Me.lbl_契機.Name = "lbl_契機"
        Me.lbl_契機.TabIndex = 18
        Me.Panel項目.Controls.Add(Me.lbl_契機)
        '
        'ctl_契機
        '
        Me.ctl_契機.Tag = "契機,varchar"
        Me.ctl_契機.Location = New System.Drawing.Point(650, 109)
        Me.ctl_契機.Size = New System.Drawing.Size(250, 20)
        Me.ctl_契機.Name = "ctl_契機"
        Me.ctl_契機.TabIndex = 19
        Me.Panel項目.Controls.Add(Me.ctl_契機)
        '
        'lbl_契機_その他
        '
        Me.lbl_契機_その他.Text = "契機_その他"
        Me.lbl_契機_その他.Location = New System.Drawing.Point(5, 138)
        Me.lbl_契機_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_契機_その他.Name = "lbl_契機_その他"
        Me.lbl_契機_その他.TabIndex = 20
        Me.Panel項目.Controls.Add(Me.lbl_契機_その他)
        '
        'ctl_契機_その他
        '
        Me.ctl_契機_その他.Tag = "契機_その他,varchar"
        Me.ctl_契機_その他.Location = New System.Drawing.Point(190, 135)
        Me.ctl_契機_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_契機_その他.Name = "ctl_契機_その他"
        Me.ctl_契機_その他.TabIndex = 21
        Me.Panel項目.Controls.Add(Me.ctl_契機_その他)
        '
        'lbl_アセスメント実施日
        '
        Me.lbl_アセスメント実施日.Text = "アセスメント実施日"
        Me.lbl_アセスメント実施日.Location = New System.Drawing.Point(465, 138)
        Me.lbl_アセスメント実施日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_アセスメント実施日.Name = "lbl_アセスメント実施日"
        Me.lbl_アセスメント実施日.TabIndex = 22
        Me.Panel項目.Controls.Add(Me.lbl_アセスメント実施日)
        '
        'ctl_アセスメント実施日
        '
        Me.ctl_アセスメント実施日.Tag = "アセスメント実施日,datetime"
        Me.ctl_アセスメント実施日.Location = New System.Drawing.Point(650, 135)
        Me.ctl_アセスメント実施日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_アセスメント実施日.Name = "ctl_アセスメント実施日"
        Me.ctl_アセスメント実施日.TabIndex = 23
        Me.Panel項目.Controls.Add(Me.ctl_アセスメント実施日)
        '
        'lbl_本人_姓_カナ
        '
        Me.lbl_本人_姓_カナ.Text = "本人_姓_カナ"
        Me.lbl_本人_姓_カナ.Location = New System.Drawing.Point(5, 164)
        Me.lbl_本人_姓_カナ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_姓_カナ.Name = "lbl_本人_姓_カナ"
        Me.lbl_本人_姓_カナ.TabIndex = 24
        Me.Panel項目.Controls.Add(Me.lbl_本人_姓_カナ)
        '
        'txt姓_かな
        '
        Me.txt姓_かな.Tag = "本人_姓_カナ,varchar"
        Me.txt姓_かな.Location = New System.Drawing.Point(190, 161)
        Me.txt姓_かな.Size = New System.Drawing.Size(250, 20)
        Me.txt姓_かな.Name = "txt姓_かな"
        Me.txt姓_かな.TabIndex = 25
        Me.Panel項目.Controls.Add(Me.txt姓_かな)
        '
        'lbl_本人_姓
        '
        Me.lbl_本人_姓.Text = "本人_姓"
        Me.lbl_本人_姓.Location = New System.Drawing.Point(465, 164)
        Me.lbl_本人_姓.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_姓.Name = "lbl_本人_姓"
        Me.lbl_本人_姓.TabIndex = 26
        Me.Panel項目.Controls.Add(Me.lbl_本人_姓)
        '
        'txt姓
        '
        Me.txt姓.Tag = "本人_姓,varchar"
        Me.txt姓.Location = New System.Drawing.Point(650, 161)
        Me.txt姓.Size = New System.Drawing.Size(250, 20)
        Me.txt姓.Name = "txt姓"
        Me.txt姓.TabIndex = 27
        Me.Panel項目.Controls.Add(Me.txt姓)
        '
        'lbl_本人_名_カナ
        '
        Me.lbl_本人_名_カナ.Text = "本人_名_カナ"
        Me.lbl_本人_名_カナ.Location = New System.Drawing.Point(5, 190)
        Me.lbl_本人_名_カナ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_名_カナ.Name = "lbl_本人_名_カナ"
        Me.lbl_本人_名_カナ.TabIndex = 28
        Me.Panel項目.Controls.Add(Me.lbl_本人_名_カナ)
        '
        'txt名_かな
        '
        Me.txt名_かな.Tag = "本人_名_カナ,varchar"
        Me.txt名_かな.Location = New System.Drawing.Point(190, 187)
        Me.txt名_かな.Size = New System.Drawing.Size(250, 20)
        Me.txt名_かな.Name = "txt名_かな"
        Me.txt名_かな.TabIndex = 29
        Me.Panel項目.Controls.Add(Me.txt名_かな)
        '
        'lbl_本人_名
        '
        Me.lbl_本人_名.Text = "本人_名"
        Me.lbl_本人_名.Location = New System.Drawing.Point(465, 190)
        Me.lbl_本人_名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_名.Name = "lbl_本人_名"
        Me.lbl_本人_名.TabIndex = 30
        Me.Panel項目.Controls.Add(Me.lbl_本人_名)
        '
        'txt名
        '
        Me.txt名.Tag = "本人_名,varchar"
        Me.txt名.Location = New System.Drawing.Point(650, 187)
        Me.txt名.Size = New System.Drawing.Size(250, 20)
        Me.txt名.Name = "txt名"
        Me.txt名.TabIndex = 31
        Me.Panel項目.Controls.Add(Me.txt名)
        '
        'lbl_本人_性別
        '
        Me.lbl_本人_性別.Text = "本人_性別"
        Me.lbl_本人_性別.Location = New System.Drawing.Point(5, 216)
        Me.lbl_本人_性別.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_性別.Name = "lbl_本人_性別"
        Me.lbl_本人_性別.TabIndex = 32
        Me.Panel項目.Controls.Add(Me.lbl_本人_性別)
        '
        'pnl_本人_性別
        '
        Me.pnl_本人_性別.Location = New System.Drawing.Point(190, 213)
        Me.pnl_本人_性別.Size = New System.Drawing.Size(250, 22)
        Me.pnl_本人_性別.Name = "pnl_本人_性別"
        Me.pnl_本人_性別.TabIndex = 33
        Me.Panel項目.Controls.Add(Me.pnl_本人_性別)
        '
        'rb本人_男性
        '
        Me.rb本人_男性.Text = "男性"
        Me.rb本人_男性.Tag = "本人_性別,varchar,10,男性"
        Me.rb本人_男性.Location = New System.Drawing.Point(0, 2)
        Me.rb本人_男性.Size = New System.Drawing.Size(78, 18)
        Me.rb本人_男性.Name = "rb本人_男性"
        Me.rb本人_男性.TabIndex = 0
        Me.pnl_本人_性別.Controls.Add(Me.rb本人_男性)
        '
        'rb本人_女性
        '
        Me.rb本人_女性.Text = "女性"
        Me.rb本人_女性.Tag = "本人_性別,varchar,10,女性"
        Me.rb本人_女性.Location = New System.Drawing.Point(80, 2)
        Me.rb本人_女性.Size = New System.Drawing.Size(78, 18)
        Me.rb本人_女性.Name = "rb本人_女性"
        Me.rb本人_女性.TabIndex = 1
        Me.pnl_本人_性別.Controls.Add(Me.rb本人_女性)
        '
        'lbl_本人_生年月日
        '
        Me.lbl_本人_生年月日.Text = "本人_生年月日"
        Me.lbl_本人_生年月日.Location = New System.Drawing.Point(465, 216)
        Me.lbl_本人_生年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_生年月日.Name = "lbl_本人_生年月日"
        Me.lbl_本人_生年月日.TabIndex = 34
        Me.Panel項目.Controls.Add(Me.lbl_本人_生年月日)
        '
        'MyDate本人
        '
        Me.MyDate本人.Tag = "本人_生年月日,datetime"
        Me.MyDate本人.Location = New System.Drawing.Point(650, 213)
        Me.MyDate本人.Size = New System.Drawing.Size(126, 22)
        Me.MyDate本人.Name = "MyDate本人"
        Me.MyDate本人.TabIndex = 35
        Me.Panel項目.Controls.Add(Me.MyDate本人)
        '
        'lbl_本人_郵便番号
        '
        Me.lbl_本人_郵便番号.Text = "本人_郵便番号"
        Me.lbl_本人_郵便番号.Location = New System.Drawing.Point(5, 242)
        Me.lbl_本人_郵便番号.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_郵便番号.Name = "lbl_本人_郵便番号"
        Me.lbl_本人_郵便番号.TabIndex = 36
        Me.Panel項目.Controls.Add(Me.lbl_本人_郵便番号)
        '
        'zip本人
        '
        Me.zip本人.Tag = "本人_郵便番号,varchar"
        Me.zip本人.Location = New System.Drawing.Point(190, 239)
        Me.zip本人.Size = New System.Drawing.Size(250, 20)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.TabIndex = 37
        Me.Panel項目.Controls.Add(Me.zip本人)
        '
        'lbl_本人_住所1
        '
        Me.lbl_本人_住所1.Text = "本人_住所1"
        Me.lbl_本人_住所1.Location = New System.Drawing.Point(465, 242)
        Me.lbl_本人_住所1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_住所1.Name = "lbl_本人_住所1"
        Me.lbl_本人_住所1.TabIndex = 38
        Me.Panel項目.Controls.Add(Me.lbl_本人_住所1)
        '
        'txt住所１_本人
        '
        Me.txt住所１_本人.MaxLength = 30
        Me.txt住所１_本人.Tag = "本人_住所1,varchar"
        Me.txt住所１_本人.Location = New System.Drawing.Point(650, 239)
        Me.txt住所１_本人.Size = New System.Drawing.Size(250, 20)
        Me.txt住所１_本人.Name = "txt住所１_本人"
        Me.txt住所１_本人.TabIndex = 39
        Me.Panel項目.Controls.Add(Me.txt住所１_本人)
        '
        'lbl_本人_住所2
        '
        Me.lbl_本人_住所2.Text = "本人_住所2"
        Me.lbl_本人_住所2.Location = New System.Drawing.Point(5, 268)
        Me.lbl_本人_住所2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_住所2.Name = "lbl_本人_住所2"
        Me.lbl_本人_住所2.TabIndex = 40
        Me.Panel項目.Controls.Add(Me.lbl_本人_住所2)
        '
        'txt住所2_本人
        '
        Me.txt住所2_本人.MaxLength = 30
        Me.txt住所2_本人.Tag = "本人_住所2,varchar"
        Me.txt住所2_本人.Location = New System.Drawing.Point(190, 265)
        Me.txt住所2_本人.Size = New System.Drawing.Size(250, 20)
        Me.txt住所2_本人.Name = "txt住所2_本人"
        Me.txt住所2_本人.TabIndex = 41
        Me.Panel項目.Controls.Add(Me.txt住所2_本人)
        '
        'lbl_本人_TEL
        '
        Me.lbl_本人_TEL.Text = "本人_TEL"
        Me.lbl_本人_TEL.Location = New System.Drawing.Point(465, 268)
        Me.lbl_本人_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人_TEL.Name = "lbl_本人_TEL"
        Me.lbl_本人_TEL.TabIndex = 42
        Me.Panel項目.Controls.Add(Me.lbl_本人_TEL)
        '
        'MyTel_本人
        '
        Me.MyTel_本人.Tag = "本人_TEL,varchar"
        Me.MyTel_本人.Location = New System.Drawing.Point(650, 265)
        Me.MyTel_本人.Size = New System.Drawing.Size(250, 20)
        Me.MyTel_本人.Name = "MyTel_本人"
        Me.MyTel_本人.TabIndex = 43
        Me.Panel項目.Controls.Add(Me.MyTel_本人)
        '
        'lbl_連絡先_本人との続柄
        '
        Me.lbl_連絡先_本人との続柄.Text = "連絡先_本人との続柄"
        Me.lbl_連絡先_本人との続柄.Location = New System.Drawing.Point(5, 294)
        Me.lbl_連絡先_本人との続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先_本人との続柄.Name = "lbl_連絡先_本人との続柄"
        Me.lbl_連絡先_本人との続柄.TabIndex = 44
        Me.Panel項目.Controls.Add(Me.lbl_連絡先_本人との続柄)
        '
        'cmb連絡先_続柄
        '
        Me.cmb連絡先_続柄.Tag = "連絡先_本人との続柄,varchar"
        Me.cmb連絡先_続柄.Location = New System.Drawing.Point(190, 291)
        Me.cmb連絡先_続柄.Size = New System.Drawing.Size(250, 20)
        Me.cmb連絡先_続柄.Name = "cmb連絡先_続柄"
        Me.cmb連絡先_続柄.TabIndex = 45
        Me.Panel項目.Controls.Add(Me.cmb連絡先_続柄)
        '
        'lbl_連絡先_氏名
        '
        Me.lbl_連絡先_氏名.Text = "連絡先_氏名"
        Me.lbl_連絡先_氏名.Location = New System.Drawing.Point(465, 294)
        Me.lbl_連絡先_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先_氏名.Name = "lbl_連絡先_氏名"
        Me.lbl_連絡先_氏名.TabIndex = 46
        Me.Panel項目.Controls.Add(Me.lbl_連絡先_氏名)
        '
        'txt連絡先_氏名
        '
        Me.txt連絡先_氏名.MaxLength = 30
        Me.txt連絡先_氏名.Tag = "連絡先_氏名,varchar"
        Me.txt連絡先_氏名.Location = New System.Drawing.Point(650, 291)
        Me.txt連絡先_氏名.Size = New System.Drawing.Size(250, 20)
        Me.txt連絡先_氏名.Name = "txt連絡先_氏名"
        Me.txt連絡先_氏名.TabIndex = 47
        Me.Panel項目.Controls.Add(Me.txt連絡先_氏名)
        '
        'lbl_連絡先_性別
        '
        Me.lbl_連絡先_性別.Text = "連絡先_性別"
        Me.lbl_連絡先_性別.Location = New System.Drawing.Point(5, 320)
        Me.lbl_連絡先_性別.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先_性別.Name = "lbl_連絡先_性別"
        Me.lbl_連絡先_性別.TabIndex = 48
        Me.Panel項目.Controls.Add(Me.lbl_連絡先_性別)
        '
        'ctl_連絡先_性別
        '
        Me.ctl_連絡先_性別.Tag = "連絡先_性別,varchar"
        Me.ctl_連絡先_性別.Location = New System.Drawing.Point(190, 317)
        Me.ctl_連絡先_性別.Size = New System.Drawing.Size(250, 20)
        Me.ctl_連絡先_性別.Name = "ctl_連絡先_性別"
        Me.ctl_連絡先_性別.TabIndex = 49
        Me.Panel項目.Controls.Add(Me.ctl_連絡先_性別)
        '
        'lbl_連絡先_生年月日
        '
        Me.lbl_連絡先_生年月日.Text = "連絡先_生年月日"
        Me.lbl_連絡先_生年月日.Location = New System.Drawing.Point(465, 320)
        Me.lbl_連絡先_生年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先_生年月日.Name = "lbl_連絡先_生年月日"
        Me.lbl_連絡先_生年月日.TabIndex = 50
        Me.Panel項目.Controls.Add(Me.lbl_連絡先_生年月日)
        '
        'MyDate連絡先
        '
        Me.MyDate連絡先.Tag = "連絡先_生年月日,datetime"
        Me.MyDate連絡先.Location = New System.Drawing.Point(650, 317)
        Me.MyDate連絡先.Size = New System.Drawing.Size(126, 22)
        Me.MyDate連絡先.Name = "MyDate連絡先"
        Me.MyDate連絡先.TabIndex = 51
        Me.Panel項目.Controls.Add(Me.MyDate連絡先)
        '
        'lbl_連絡先_住所
        '
        Me.lbl_連絡先_住所.Text = "連絡先_住所"
        Me.lbl_連絡先_住所.Location = New System.Drawing.Point(5, 346)
        Me.lbl_連絡先_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先_住所.Name = "lbl_連絡先_住所"
        Me.lbl_連絡先_住所.TabIndex = 52
        Me.Panel項目.Controls.Add(Me.lbl_連絡先_住所)
        '
        'txt住所_連絡先
        '
        Me.txt住所_連絡先.Tag = "連絡先_住所,varchar"
        Me.txt住所_連絡先.Location = New System.Drawing.Point(190, 343)
        Me.txt住所_連絡先.Size = New System.Drawing.Size(250, 20)
        Me.txt住所_連絡先.Name = "txt住所_連絡先"
        Me.txt住所_連絡先.TabIndex = 53
        Me.Panel項目.Controls.Add(Me.txt住所_連絡先)
        '
        'lbl_連絡先_TEL
        '
        Me.lbl_連絡先_TEL.Text = "連絡先_TEL"
        Me.lbl_連絡先_TEL.Location = New System.Drawing.Point(465, 346)
        Me.lbl_連絡先_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_連絡先_TEL.Name = "lbl_連絡先_TEL"
        Me.lbl_連絡先_TEL.TabIndex = 54
        Me.Panel項目.Controls.Add(Me.lbl_連絡先_TEL)
        '
        'tel連絡先
        '
        Me.tel連絡先.Tag = "連絡先_TEL,varchar"
        Me.tel連絡先.Location = New System.Drawing.Point(650, 343)
        Me.tel連絡先.Size = New System.Drawing.Size(250, 20)
        Me.tel連絡先.Name = "tel連絡先"
        Me.tel連絡先.TabIndex = 55
        Me.Panel項目.Controls.Add(Me.tel連絡先)
        '
        'lbl_相談者_本人との続柄
        '
        Me.lbl_相談者_本人との続柄.Text = "相談者_本人との続柄"
        Me.lbl_相談者_本人との続柄.Location = New System.Drawing.Point(5, 372)
        Me.lbl_相談者_本人との続柄.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者_本人との続柄.Name = "lbl_相談者_本人との続柄"
        Me.lbl_相談者_本人との続柄.TabIndex = 56
        Me.Panel項目.Controls.Add(Me.lbl_相談者_本人との続柄)
        '
        'cmb相談者_続柄
        '
        Me.cmb相談者_続柄.Tag = "相談者_本人との続柄,varchar"
        Me.cmb相談者_続柄.Location = New System.Drawing.Point(190, 369)
        Me.cmb相談者_続柄.Size = New System.Drawing.Size(250, 20)
        Me.cmb相談者_続柄.Name = "cmb相談者_続柄"
        Me.cmb相談者_続柄.TabIndex = 57
        Me.Panel項目.Controls.Add(Me.cmb相談者_続柄)
        '
        'lbl_相談者_氏名
        '
        Me.lbl_相談者_氏名.Text = "相談者_氏名"
        Me.lbl_相談者_氏名.Location = New System.Drawing.Point(465, 372)
        Me.lbl_相談者_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者_氏名.Name = "lbl_相談者_氏名"
        Me.lbl_相談者_氏名.TabIndex = 58
        Me.Panel項目.Controls.Add(Me.lbl_相談者_氏名)
        '
        'txt相談者_氏名
        '
        Me.txt相談者_氏名.MaxLength = 30
        Me.txt相談者_氏名.Tag = "相談者_氏名,varchar"
        Me.txt相談者_氏名.Location = New System.Drawing.Point(650, 369)
        Me.txt相談者_氏名.Size = New System.Drawing.Size(250, 20)
        Me.txt相談者_氏名.Name = "txt相談者_氏名"
        Me.txt相談者_氏名.TabIndex = 59
        Me.Panel項目.Controls.Add(Me.txt相談者_氏名)
        '
        'lbl_相談者_性別
        '
        Me.lbl_相談者_性別.Text = "相談者_性別"
        Me.lbl_相談者_性別.Location = New System.Drawing.Point(5, 398)
        Me.lbl_相談者_性別.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者_性別.Name = "lbl_相談者_性別"
        Me.lbl_相談者_性別.TabIndex = 60
        Me.Panel項目.Controls.Add(Me.lbl_相談者_性別)
        '
        'ctl_相談者_性別
        '
        Me.ctl_相談者_性別.Tag = "相談者_性別,varchar"
        Me.ctl_相談者_性別.Location = New System.Drawing.Point(190, 395)
        Me.ctl_相談者_性別.Size = New System.Drawing.Size(250, 20)
        Me.ctl_相談者_性別.Name = "ctl_相談者_性別"
        Me.ctl_相談者_性別.TabIndex = 61
        Me.Panel項目.Controls.Add(Me.ctl_相談者_性別)
        '
        'lbl_相談者_生年月日
        '
        Me.lbl_相談者_生年月日.Text = "相談者_生年月日"
        Me.lbl_相談者_生年月日.Location = New System.Drawing.Point(465, 398)
        Me.lbl_相談者_生年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者_生年月日.Name = "lbl_相談者_生年月日"
        Me.lbl_相談者_生年月日.TabIndex = 62
        Me.Panel項目.Controls.Add(Me.lbl_相談者_生年月日)
        '
        'MyDate相談者
        '
        Me.MyDate相談者.Tag = "相談者_生年月日,datetime"
        Me.MyDate相談者.Location = New System.Drawing.Point(650, 395)
        Me.MyDate相談者.Size = New System.Drawing.Size(126, 22)
        Me.MyDate相談者.Name = "MyDate相談者"
        Me.MyDate相談者.TabIndex = 63
        Me.Panel項目.Controls.Add(Me.MyDate相談者)
        '
        'lbl_相談者_住所
        '
        Me.lbl_相談者_住所.Text = "相談者_住所"
        Me.lbl_相談者_住所.Location = New System.Drawing.Point(5, 424)
        Me.lbl_相談者_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者_住所.Name = "lbl_相談者_住所"
        Me.lbl_相談者_住所.TabIndex = 64
        Me.Panel項目.Controls.Add(Me.lbl_相談者_住所)
        '
        'txt住所_相談者
        '
        Me.txt住所_相談者.Tag = "相談者_住所,varchar"
        Me.txt住所_相談者.Location = New System.Drawing.Point(190, 421)
        Me.txt住所_相談者.Size = New System.Drawing.Size(250, 20)
        Me.txt住所_相談者.Name = "txt住所_相談者"
        Me.txt住所_相談者.TabIndex = 65
        Me.Panel項目.Controls.Add(Me.txt住所_相談者)
        '
        'lbl_相談者_TEL
        '
        Me.lbl_相談者_TEL.Text = "相談者_TEL"
        Me.lbl_相談者_TEL.Location = New System.Drawing.Point(465, 424)
        Me.lbl_相談者_TEL.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談者_TEL.Name = "lbl_相談者_TEL"
        Me.lbl_相談者_TEL.TabIndex = 66
        Me.Panel項目.Controls.Add(Me.lbl_相談者_TEL)
        '
        'tel相談者
        '
        Me.tel相談者.Tag = "相談者_TEL,varchar"
        Me.tel相談者.Location = New System.Drawing.Point(650, 421)
        Me.tel相談者.Size = New System.Drawing.Size(250, 20)
        Me.tel相談者.Name = "tel相談者"
        Me.tel相談者.TabIndex = 67
        Me.Panel項目.Controls.Add(Me.tel相談者)
        '
        'lbl_相談経路
        '
        Me.lbl_相談経路.Text = "相談経路"
        Me.lbl_相談経路.Location = New System.Drawing.Point(5, 450)
        Me.lbl_相談経路.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談経路.Name = "lbl_相談経路"
        Me.lbl_相談経路.TabIndex = 68
        Me.Panel項目.Controls.Add(Me.lbl_相談経路)
        '
        'ctl_相談経路
        '
        Me.ctl_相談経路.Tag = "相談経路,varchar"
        Me.ctl_相談経路.Location = New System.Drawing.Point(190, 447)
        Me.ctl_相談経路.Size = New System.Drawing.Size(250, 20)
        Me.ctl_相談経路.Name = "ctl_相談経路"
        Me.ctl_相談経路.TabIndex = 69
        Me.Panel項目.Controls.Add(Me.ctl_相談経路)
        '
        'lbl_居宅サービス計画受付日
        '
        Me.lbl_居宅サービス計画受付日.Text = "居宅サービス計画受付日"
        Me.lbl_居宅サービス計画受付日.Location = New System.Drawing.Point(465, 450)
        Me.lbl_居宅サービス計画受付日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居宅サービス計画受付日.Name = "lbl_居宅サービス計画受付日"
        Me.lbl_居宅サービス計画受付日.TabIndex = 70
        Me.Panel項目.Controls.Add(Me.lbl_居宅サービス計画受付日)
        '
        'ctl_居宅サービス計画受付日
        '
        Me.ctl_居宅サービス計画受付日.Tag = "居宅サービス計画受付日,datetime"
        Me.ctl_居宅サービス計画受付日.Location = New System.Drawing.Point(650, 447)
        Me.ctl_居宅サービス計画受付日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_居宅サービス計画受付日.Name = "ctl_居宅サービス計画受付日"
        Me.ctl_居宅サービス計画受付日.TabIndex = 71
        Me.Panel項目.Controls.Add(Me.ctl_居宅サービス計画受付日)
        '
        'lbl_支援費制度_有無
        '
        Me.lbl_支援費制度_有無.Text = "支援費制度_有無"
        Me.lbl_支援費制度_有無.Location = New System.Drawing.Point(5, 476)
        Me.lbl_支援費制度_有無.Size = New System.Drawing.Size(180, 18)
        Me.lbl_支援費制度_有無.Name = "lbl_支援費制度_有無"
        Me.lbl_支援費制度_有無.TabIndex = 72
        Me.Panel項目.Controls.Add(Me.lbl_支援費制度_有無)
        '
        'ctl_支援費制度_有無
        '
        Me.ctl_支援費制度_有無.Tag = "支援費制度_有無,varchar"
        Me.ctl_支援費制度_有無.Location = New System.Drawing.Point(190, 473)
        Me.ctl_支援費制度_有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_支援費制度_有無.Name = "ctl_支援費制度_有無"
        Me.ctl_支援費制度_有無.TabIndex = 73
        Me.Panel項目.Controls.Add(Me.ctl_支援費制度_有無)
        '
        'lbl_障害程度区分
        '
        Me.lbl_障害程度区分.Text = "障害程度区分"
        Me.lbl_障害程度区分.Location = New System.Drawing.Point(465, 476)
        Me.lbl_障害程度区分.Size = New System.Drawing.Size(180, 18)
        Me.lbl_障害程度区分.Name = "lbl_障害程度区分"
        Me.lbl_障害程度区分.TabIndex = 74
        Me.Panel項目.Controls.Add(Me.lbl_障害程度区分)
        '
        'ctl_障害程度区分
        '
        Me.ctl_障害程度区分.Tag = "障害程度区分,varchar"
        Me.ctl_障害程度区分.Location = New System.Drawing.Point(650, 473)
        Me.ctl_障害程度区分.Size = New System.Drawing.Size(250, 20)
        Me.ctl_障害程度区分.Name = "ctl_障害程度区分"
        Me.ctl_障害程度区分.TabIndex = 75
        Me.Panel項目.Controls.Add(Me.ctl_障害程度区分)
        '
        'lbl_相談内容
        '
        Me.lbl_相談内容.Text = "相談内容"
        Me.lbl_相談内容.Location = New System.Drawing.Point(5, 502)
        Me.lbl_相談内容.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談内容.Name = "lbl_相談内容"
        Me.lbl_相談内容.TabIndex = 76
        Me.Panel項目.Controls.Add(Me.lbl_相談内容)
        '
        'ctl_相談内容
        '
        Me.ctl_相談内容.Tag = "相談内容,varchar"
        Me.ctl_相談内容.Location = New System.Drawing.Point(190, 499)
        Me.ctl_相談内容.Size = New System.Drawing.Size(250, 20)
        Me.ctl_相談内容.Name = "ctl_相談内容"
        Me.ctl_相談内容.TabIndex = 77
        Me.Panel項目.Controls.Add(Me.ctl_相談内容)
        '
        'lbl_これまでの生活の経緯
        '
        Me.lbl_これまでの生活の経緯.Text = "これまでの生活の経緯"
        Me.lbl_これまでの生活の経緯.Location = New System.Drawing.Point(465, 502)
        Me.lbl_これまでの生活の経緯.Size = New System.Drawing.Size(180, 18)
        Me.lbl_これまでの生活の経緯.Name = "lbl_これまでの生活の経緯"
        Me.lbl_これまでの生活の経緯.TabIndex = 78
        Me.Panel項目.Controls.Add(Me.lbl_これまでの生活の経緯)
        '
        'ctl_これまでの生活の経緯
        '
        Me.ctl_これまでの生活の経緯.Tag = "これまでの生活の経緯,varchar"
        Me.ctl_これまでの生活の経緯.Location = New System.Drawing.Point(650, 499)
        Me.ctl_これまでの生活の経緯.Size = New System.Drawing.Size(250, 20)
        Me.ctl_これまでの生活の経緯.Name = "ctl_これまでの生活の経緯"
        Me.ctl_これまでの生活の経緯.TabIndex = 79
        Me.Panel項目.Controls.Add(Me.ctl_これまでの生活の経緯)
        '
        'lbl_相談受付者_担当者ID
        '
        Me.lbl_相談受付者_担当者ID.Text = "相談受付者_担当者ID"
        Me.lbl_相談受付者_担当者ID.Location = New System.Drawing.Point(5, 528)
        Me.lbl_相談受付者_担当者ID.Size = New System.Drawing.Size(180, 18)
        Me.lbl_相談受付者_担当者ID.Name = "lbl_相談受付者_担当者ID"
        Me.lbl_相談受付者_担当者ID.TabIndex = 80
        Me.Panel項目.Controls.Add(Me.lbl_相談受付者_担当者ID)
        '
        'ctl_相談受付者_担当者ID
        '
        Me.ctl_相談受付者_担当者ID.Tag = "相談受付者_担当者ID,varchar"
        Me.ctl_相談受付者_担当者ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ctl_相談受付者_担当者ID.Location = New System.Drawing.Point(190, 525)
        Me.ctl_相談受付者_担当者ID.Size = New System.Drawing.Size(250, 20)
        Me.ctl_相談受付者_担当者ID.Name = "ctl_相談受付者_担当者ID"
        Me.ctl_相談受付者_担当者ID.TabIndex = 81
        Me.Panel項目.Controls.Add(Me.ctl_相談受付者_担当者ID)
        '
        'lbl_高額介護
        '
        Me.lbl_高額介護.Text = "高額介護"
        Me.lbl_高額介護.Location = New System.Drawing.Point(465, 528)
        Me.lbl_高額介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_高額介護.Name = "lbl_高額介護"
        Me.lbl_高額介護.TabIndex = 82
        Me.Panel項目.Controls.Add(Me.lbl_高額介護)
        '
        'ctl_高額介護
        '
        Me.ctl_高額介護.Tag = "高額介護,varchar"
        Me.ctl_高額介護.Location = New System.Drawing.Point(650, 525)
        Me.ctl_高額介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_高額介護.Name = "ctl_高額介護"
        Me.ctl_高額介護.TabIndex = 83
        Me.Panel項目.Controls.Add(Me.ctl_高額介護)
        '
        'lbl_要介護認定_済
        '
        Me.lbl_要介護認定_済.Text = "要介護認定_済"
        Me.lbl_要介護認定_済.Location = New System.Drawing.Point(5, 554)
        Me.lbl_要介護認定_済.Size = New System.Drawing.Size(180, 18)
        Me.lbl_要介護認定_済.Name = "lbl_要介護認定_済"
        Me.lbl_要介護認定_済.TabIndex = 84
        Me.Panel項目.Controls.Add(Me.lbl_要介護認定_済)
        '
        'ctl_要介護認定_済
        '
        Me.ctl_要介護認定_済.Tag = "要介護認定_済,varchar"
        Me.ctl_要介護認定_済.Location = New System.Drawing.Point(190, 551)
        Me.ctl_要介護認定_済.Size = New System.Drawing.Size(250, 20)
        Me.ctl_要介護認定_済.Name = "ctl_要介護認定_済"
        Me.ctl_要介護認定_済.TabIndex = 85
        Me.Panel項目.Controls.Add(Me.ctl_要介護認定_済)
        '
        'lbl_要介護認定_未
        '
        Me.lbl_要介護認定_未.Text = "要介護認定_未"
        Me.lbl_要介護認定_未.Location = New System.Drawing.Point(465, 554)
        Me.lbl_要介護認定_未.Size = New System.Drawing.Size(180, 18)
        Me.lbl_要介護認定_未.Name = "lbl_要介護認定_未"
        Me.lbl_要介護認定_未.TabIndex = 86
        Me.Panel項目.Controls.Add(Me.lbl_要介護認定_未)
        '
        'ctl_要介護認定_未
        '
        Me.ctl_要介護認定_未.Tag = "要介護認定_未,varchar"
        Me.ctl_要介護認定_未.Location = New System.Drawing.Point(650, 551)
        Me.ctl_要介護認定_未.Size = New System.Drawing.Size(250, 20)
        Me.ctl_要介護認定_未.Name = "ctl_要介護認定_未"
        Me.ctl_要介護認定_未.TabIndex = 87
        Me.Panel項目.Controls.Add(Me.ctl_要介護認定_未)
        '
        'lbl_要介護認定_見込み
        '
        Me.lbl_要介護認定_見込み.Text = "要介護認定_見込み"
        Me.lbl_要介護認定_見込み.Location = New System.Drawing.Point(5, 580)
        Me.lbl_要介護認定_見込み.Size = New System.Drawing.Size(180, 18)
        Me.lbl_要介護認定_見込み.Name = "lbl_要介護認定_見込み"
        Me.lbl_要介護認定_見込み.TabIndex = 88
        Me.Panel項目.Controls.Add(Me.lbl_要介護認定_見込み)
        '
        'ctl_要介護認定_見込み
        '
        Me.ctl_要介護認定_見込み.Tag = "要介護認定_見込み,varchar"
        Me.ctl_要介護認定_見込み.Location = New System.Drawing.Point(190, 577)
        Me.ctl_要介護認定_見込み.Size = New System.Drawing.Size(250, 20)
        Me.ctl_要介護認定_見込み.Name = "ctl_要介護認定_見込み"
        Me.ctl_要介護認定_見込み.TabIndex = 89
        Me.Panel項目.Controls.Add(Me.ctl_要介護認定_見込み)
        '
        'lbl_要介護認定
        '
        Me.lbl_要介護認定.Text = "要介護認定"
        Me.lbl_要介護認定.Location = New System.Drawing.Point(465, 580)
        Me.lbl_要介護認定.Size = New System.Drawing.Size(180, 18)
        Me.lbl_要介護認定.Name = "lbl_要介護認定"
        Me.lbl_要介護認定.TabIndex = 90
        Me.Panel項目.Controls.Add(Me.lbl_要介護認定)
        '
        'ctl_要介護認定
        '
        Me.ctl_要介護認定.Tag = "要介護認定,varchar"
        Me.ctl_要介護認定.Location = New System.Drawing.Point(650, 577)
        Me.ctl_要介護認定.Size = New System.Drawing.Size(250, 20)
        Me.ctl_要介護認定.Name = "ctl_要介護認定"
        Me.ctl_要介護認定.TabIndex = 91
        Me.Panel項目.Controls.Add(Me.ctl_要介護認定)
        '
        'lbl_要介護認定_区分
        '
        Me.lbl_要介護認定_区分.Text = "要介護認定_区分"
        Me.lbl_要介護認定_区分.Location = New System.Drawing.Point(5, 606)
        Me.lbl_要介護認定_区分.Size = New System.Drawing.Size(180, 18)
        Me.lbl_要介護認定_区分.Name = "lbl_要介護認定_区分"
        Me.lbl_要介護認定_区分.TabIndex = 92
        Me.Panel項目.Controls.Add(Me.lbl_要介護認定_区分)
        '
        'ctl_要介護認定_区分
        '
        Me.ctl_要介護認定_区分.Tag = "要介護認定_区分,varchar"
        Me.ctl_要介護認定_区分.Location = New System.Drawing.Point(190, 603)
        Me.ctl_要介護認定_区分.Size = New System.Drawing.Size(250, 20)
        Me.ctl_要介護認定_区分.Name = "ctl_要介護認定_区分"
        Me.ctl_要介護認定_区分.TabIndex = 93
        Me.Panel項目.Controls.Add(Me.ctl_要介護認定_区分)
        '
        'lbl_要介護認定_認定日
        '
        Me.lbl_要介護認定_認定日.Text = "要介護認定_認定日"
        Me.lbl_要介護認定_認定日.Location = New System.Drawing.Point(465, 606)
        Me.lbl_要介護認定_認定日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_要介護認定_認定日.Name = "lbl_要介護認定_認定日"
        Me.lbl_要介護認定_認定日.TabIndex = 94
        Me.Panel項目.Controls.Add(Me.lbl_要介護認定_認定日)
        '
        'ctl_要介護認定_認定日
        '
        Me.ctl_要介護認定_認定日.Tag = "要介護認定_認定日,datetime"
        Me.ctl_要介護認定_認定日.Location = New System.Drawing.Point(650, 603)
        Me.ctl_要介護認定_認定日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_要介護認定_認定日.Name = "ctl_要介護認定_認定日"
        Me.ctl_要介護認定_認定日.TabIndex = 95
        Me.Panel項目.Controls.Add(Me.ctl_要介護認定_認定日)
        '
        'lbl_身障手帳_有無
        '
        Me.lbl_身障手帳_有無.Text = "身障手帳_有無"
        Me.lbl_身障手帳_有無.Location = New System.Drawing.Point(5, 632)
        Me.lbl_身障手帳_有無.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障手帳_有無.Name = "lbl_身障手帳_有無"
        Me.lbl_身障手帳_有無.TabIndex = 96
        Me.Panel項目.Controls.Add(Me.lbl_身障手帳_有無)
        '
        'ctl_身障手帳_有無
        '
        Me.ctl_身障手帳_有無.Tag = "身障手帳_有無,varchar"
        Me.ctl_身障手帳_有無.Location = New System.Drawing.Point(190, 629)
        Me.ctl_身障手帳_有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障手帳_有無.Name = "ctl_身障手帳_有無"
        Me.ctl_身障手帳_有無.TabIndex = 97
        Me.Panel項目.Controls.Add(Me.ctl_身障手帳_有無)
        '
        'lbl_身障手帳_年月日
        '
        Me.lbl_身障手帳_年月日.Text = "身障手帳_年月日"
        Me.lbl_身障手帳_年月日.Location = New System.Drawing.Point(465, 632)
        Me.lbl_身障手帳_年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障手帳_年月日.Name = "lbl_身障手帳_年月日"
        Me.lbl_身障手帳_年月日.TabIndex = 98
        Me.Panel項目.Controls.Add(Me.lbl_身障手帳_年月日)
        '
        'ctl_身障手帳_年月日
        '
        Me.ctl_身障手帳_年月日.Tag = "身障手帳_年月日,datetime"
        Me.ctl_身障手帳_年月日.Location = New System.Drawing.Point(650, 629)
        Me.ctl_身障手帳_年月日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_身障手帳_年月日.Name = "ctl_身障手帳_年月日"
        Me.ctl_身障手帳_年月日.TabIndex = 99
        Me.Panel項目.Controls.Add(Me.ctl_身障手帳_年月日)
        '
        'lbl_身障手帳_種
        '
        Me.lbl_身障手帳_種.Text = "身障手帳_種"
        Me.lbl_身障手帳_種.Location = New System.Drawing.Point(5, 658)
        Me.lbl_身障手帳_種.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障手帳_種.Name = "lbl_身障手帳_種"
        Me.lbl_身障手帳_種.TabIndex = 100
        Me.Panel項目.Controls.Add(Me.lbl_身障手帳_種)
        '
        'ctl_身障手帳_種
        '
        Me.ctl_身障手帳_種.Tag = "身障手帳_種,varchar"
        Me.ctl_身障手帳_種.Location = New System.Drawing.Point(190, 655)
        Me.ctl_身障手帳_種.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障手帳_種.Name = "ctl_身障手帳_種"
        Me.ctl_身障手帳_種.TabIndex = 101
        Me.Panel項目.Controls.Add(Me.ctl_身障手帳_種)
        '
        'lbl_身障手帳_等級
        '
        Me.lbl_身障手帳_等級.Text = "身障手帳_等級"
        Me.lbl_身障手帳_等級.Location = New System.Drawing.Point(465, 658)
        Me.lbl_身障手帳_等級.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障手帳_等級.Name = "lbl_身障手帳_等級"
        Me.lbl_身障手帳_等級.TabIndex = 102
        Me.Panel項目.Controls.Add(Me.lbl_身障手帳_等級)
        '
        'ctl_身障手帳_等級
        '
        Me.ctl_身障手帳_等級.Tag = "身障手帳_等級,varchar"
        Me.ctl_身障手帳_等級.Location = New System.Drawing.Point(650, 655)
        Me.ctl_身障手帳_等級.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障手帳_等級.Name = "ctl_身障手帳_等級"
        Me.ctl_身障手帳_等級.TabIndex = 103
        Me.Panel項目.Controls.Add(Me.ctl_身障手帳_等級)
        '
        'lbl_身障手帳_障害名等
        '
        Me.lbl_身障手帳_障害名等.Text = "身障手帳_障害名等"
        Me.lbl_身障手帳_障害名等.Location = New System.Drawing.Point(5, 684)
        Me.lbl_身障手帳_障害名等.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障手帳_障害名等.Name = "lbl_身障手帳_障害名等"
        Me.lbl_身障手帳_障害名等.TabIndex = 104
        Me.Panel項目.Controls.Add(Me.lbl_身障手帳_障害名等)
        '
        'ctl_身障手帳_障害名等
        '
        Me.ctl_身障手帳_障害名等.Tag = "身障手帳_障害名等,varchar"
        Me.ctl_身障手帳_障害名等.Location = New System.Drawing.Point(190, 681)
        Me.ctl_身障手帳_障害名等.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障手帳_障害名等.Name = "ctl_身障手帳_障害名等"
        Me.ctl_身障手帳_障害名等.TabIndex = 105
        Me.Panel項目.Controls.Add(Me.ctl_身障手帳_障害名等)
        '
        'lbl_療育手帳_有無
        '
        Me.lbl_療育手帳_有無.Text = "療育手帳_有無"
        Me.lbl_療育手帳_有無.Location = New System.Drawing.Point(465, 684)
        Me.lbl_療育手帳_有無.Size = New System.Drawing.Size(180, 18)
        Me.lbl_療育手帳_有無.Name = "lbl_療育手帳_有無"
        Me.lbl_療育手帳_有無.TabIndex = 106
        Me.Panel項目.Controls.Add(Me.lbl_療育手帳_有無)
        '
        'ctl_療育手帳_有無
        '
        Me.ctl_療育手帳_有無.Tag = "療育手帳_有無,varchar"
        Me.ctl_療育手帳_有無.Location = New System.Drawing.Point(650, 681)
        Me.ctl_療育手帳_有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_療育手帳_有無.Name = "ctl_療育手帳_有無"
        Me.ctl_療育手帳_有無.TabIndex = 107
        Me.Panel項目.Controls.Add(Me.ctl_療育手帳_有無)
        '
        'lbl_療育手帳_交付年月日
        '
        Me.lbl_療育手帳_交付年月日.Text = "療育手帳_交付年月日"
        Me.lbl_療育手帳_交付年月日.Location = New System.Drawing.Point(5, 710)
        Me.lbl_療育手帳_交付年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_療育手帳_交付年月日.Name = "lbl_療育手帳_交付年月日"
        Me.lbl_療育手帳_交付年月日.TabIndex = 108
        Me.Panel項目.Controls.Add(Me.lbl_療育手帳_交付年月日)
        '
        'ctl_療育手帳_交付年月日
        '
        Me.ctl_療育手帳_交付年月日.Tag = "療育手帳_交付年月日,datetime"
        Me.ctl_療育手帳_交付年月日.Location = New System.Drawing.Point(190, 707)
        Me.ctl_療育手帳_交付年月日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_療育手帳_交付年月日.Name = "ctl_療育手帳_交付年月日"
        Me.ctl_療育手帳_交付年月日.TabIndex = 109
        Me.Panel項目.Controls.Add(Me.ctl_療育手帳_交付年月日)
        '
        'lbl_療育手帳_等級
        '
        Me.lbl_療育手帳_等級.Text = "療育手帳_等級"
        Me.lbl_療育手帳_等級.Location = New System.Drawing.Point(465, 710)
        Me.lbl_療育手帳_等級.Size = New System.Drawing.Size(180, 18)
        Me.lbl_療育手帳_等級.Name = "lbl_療育手帳_等級"
        Me.lbl_療育手帳_等級.TabIndex = 110
        Me.Panel項目.Controls.Add(Me.lbl_療育手帳_等級)
        '
        'ctl_療育手帳_等級
        '
        Me.ctl_療育手帳_等級.Tag = "療育手帳_等級,varchar"
        Me.ctl_療育手帳_等級.Location = New System.Drawing.Point(650, 707)
        Me.ctl_療育手帳_等級.Size = New System.Drawing.Size(250, 20)
        Me.ctl_療育手帳_等級.Name = "ctl_療育手帳_等級"
        Me.ctl_療育手帳_等級.TabIndex = 111
        Me.Panel項目.Controls.Add(Me.ctl_療育手帳_等級)
        '
        'lbl_療育手帳
        '
        Me.lbl_療育手帳.Text = "療育手帳"
        Me.lbl_療育手帳.Location = New System.Drawing.Point(5, 736)
        Me.lbl_療育手帳.Size = New System.Drawing.Size(180, 18)
        Me.lbl_療育手帳.Name = "lbl_療育手帳"
        Me.lbl_療育手帳.TabIndex = 112
        Me.Panel項目.Controls.Add(Me.lbl_療育手帳)
        '
        'ctl_療育手帳
        '
        Me.ctl_療育手帳.Tag = "療育手帳,varchar"
        Me.ctl_療育手帳.Location = New System.Drawing.Point(190, 733)
        Me.ctl_療育手帳.Size = New System.Drawing.Size(250, 20)
        Me.ctl_療育手帳.Name = "ctl_療育手帳"
        Me.ctl_療育手帳.TabIndex = 113
        Me.Panel項目.Controls.Add(Me.ctl_療育手帳)
        '
        'lbl_保健福祉手帳_有無
        '
        Me.lbl_保健福祉手帳_有無.Text = "保健福祉手帳_有無"
        Me.lbl_保健福祉手帳_有無.Location = New System.Drawing.Point(465, 736)
        Me.lbl_保健福祉手帳_有無.Size = New System.Drawing.Size(180, 18)
        Me.lbl_保健福祉手帳_有無.Name = "lbl_保健福祉手帳_有無"
        Me.lbl_保健福祉手帳_有無.TabIndex = 114
        Me.Panel項目.Controls.Add(Me.lbl_保健福祉手帳_有無)
        '
        'ctl_保健福祉手帳_有無
        '
        Me.ctl_保健福祉手帳_有無.Tag = "保健福祉手帳_有無,varchar"
        Me.ctl_保健福祉手帳_有無.Location = New System.Drawing.Point(650, 733)
        Me.ctl_保健福祉手帳_有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_保健福祉手帳_有無.Name = "ctl_保健福祉手帳_有無"
        Me.ctl_保健福祉手帳_有無.TabIndex = 115
        Me.Panel項目.Controls.Add(Me.ctl_保健福祉手帳_有無)
        '
        'lbl_保健福祉手帳_交付年月日
        '
        Me.lbl_保健福祉手帳_交付年月日.Text = "保健福祉手帳_交付年月日"
        Me.lbl_保健福祉手帳_交付年月日.Location = New System.Drawing.Point(5, 762)
        Me.lbl_保健福祉手帳_交付年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_保健福祉手帳_交付年月日.Name = "lbl_保健福祉手帳_交付年月日"
        Me.lbl_保健福祉手帳_交付年月日.TabIndex = 116
        Me.Panel項目.Controls.Add(Me.lbl_保健福祉手帳_交付年月日)
        '
        'ctl_保健福祉手帳_交付年月日
        '
        Me.ctl_保健福祉手帳_交付年月日.Tag = "保健福祉手帳_交付年月日,datetime"
        Me.ctl_保健福祉手帳_交付年月日.Location = New System.Drawing.Point(190, 759)
        Me.ctl_保健福祉手帳_交付年月日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_保健福祉手帳_交付年月日.Name = "ctl_保健福祉手帳_交付年月日"
        Me.ctl_保健福祉手帳_交付年月日.TabIndex = 117
        Me.Panel項目.Controls.Add(Me.ctl_保健福祉手帳_交付年月日)
        '
        'lbl_保健福祉手帳_等級
        '
        Me.lbl_保健福祉手帳_等級.Text = "保健福祉手帳_等級"
        Me.lbl_保健福祉手帳_等級.Location = New System.Drawing.Point(465, 762)
        Me.lbl_保健福祉手帳_等級.Size = New System.Drawing.Size(180, 18)
        Me.lbl_保健福祉手帳_等級.Name = "lbl_保健福祉手帳_等級"
        Me.lbl_保健福祉手帳_等級.TabIndex = 118
        Me.Panel項目.Controls.Add(Me.lbl_保健福祉手帳_等級)
        '
        'ctl_保健福祉手帳_等級
        '
        Me.ctl_保健福祉手帳_等級.Tag = "保健福祉手帳_等級,varchar"
        Me.ctl_保健福祉手帳_等級.Location = New System.Drawing.Point(650, 759)
        Me.ctl_保健福祉手帳_等級.Size = New System.Drawing.Size(250, 20)
        Me.ctl_保健福祉手帳_等級.Name = "ctl_保健福祉手帳_等級"
        Me.ctl_保健福祉手帳_等級.TabIndex = 119
        Me.Panel項目.Controls.Add(Me.ctl_保健福祉手帳_等級)
        '
        'lbl_保健福祉手帳
        '
        Me.lbl_保健福祉手帳.Text = "保健福祉手帳"
        Me.lbl_保健福祉手帳.Location = New System.Drawing.Point(5, 788)
        Me.lbl_保健福祉手帳.Size = New System.Drawing.Size(180, 18)
        Me.lbl_保健福祉手帳.Name = "lbl_保健福祉手帳"
        Me.lbl_保健福祉手帳.TabIndex = 120
        Me.Panel項目.Controls.Add(Me.lbl_保健福祉手帳)
        '
        'ctl_保健福祉手帳
        '
        Me.ctl_保健福祉手帳.Tag = "保健福祉手帳,varchar"
        Me.ctl_保健福祉手帳.Location = New System.Drawing.Point(190, 785)
        Me.ctl_保健福祉手帳.Size = New System.Drawing.Size(250, 20)
        Me.ctl_保健福祉手帳.Name = "ctl_保健福祉手帳"
        Me.ctl_保健福祉手帳.TabIndex = 121
        Me.Panel項目.Controls.Add(Me.ctl_保健福祉手帳)
        '
        'lbl_日常生活_寝たきり
        '
        Me.lbl_日常生活_寝たきり.Text = "日常生活_寝たきり"
        Me.lbl_日常生活_寝たきり.Location = New System.Drawing.Point(465, 788)
        Me.lbl_日常生活_寝たきり.Size = New System.Drawing.Size(180, 18)
        Me.lbl_日常生活_寝たきり.Name = "lbl_日常生活_寝たきり"
        Me.lbl_日常生活_寝たきり.TabIndex = 122
        Me.Panel項目.Controls.Add(Me.lbl_日常生活_寝たきり)
        '
        'ctl_日常生活_寝たきり
        '
        Me.ctl_日常生活_寝たきり.Tag = "日常生活_寝たきり,varchar"
        Me.ctl_日常生活_寝たきり.Location = New System.Drawing.Point(650, 785)
        Me.ctl_日常生活_寝たきり.Size = New System.Drawing.Size(250, 20)
        Me.ctl_日常生活_寝たきり.Name = "ctl_日常生活_寝たきり"
        Me.ctl_日常生活_寝たきり.TabIndex = 123
        Me.Panel項目.Controls.Add(Me.ctl_日常生活_寝たきり)
        '
        'lbl_日常生活_寝たきり_年月日
        '
        Me.lbl_日常生活_寝たきり_年月日.Text = "日常生活_寝たきり_年月日"
        Me.lbl_日常生活_寝たきり_年月日.Location = New System.Drawing.Point(5, 814)
        Me.lbl_日常生活_寝たきり_年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_日常生活_寝たきり_年月日.Name = "lbl_日常生活_寝たきり_年月日"
        Me.lbl_日常生活_寝たきり_年月日.TabIndex = 124
        Me.Panel項目.Controls.Add(Me.lbl_日常生活_寝たきり_年月日)
        '
        'ctl_日常生活_寝たきり_年月日
        '
        Me.ctl_日常生活_寝たきり_年月日.Tag = "日常生活_寝たきり_年月日,datetime"
        Me.ctl_日常生活_寝たきり_年月日.Location = New System.Drawing.Point(190, 811)
        Me.ctl_日常生活_寝たきり_年月日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_日常生活_寝たきり_年月日.Name = "ctl_日常生活_寝たきり_年月日"
        Me.ctl_日常生活_寝たきり_年月日.TabIndex = 125
        Me.Panel項目.Controls.Add(Me.ctl_日常生活_寝たきり_年月日)
        '
        'lbl_日常生活_痴呆
        '
        Me.lbl_日常生活_痴呆.Text = "日常生活_痴呆"
        Me.lbl_日常生活_痴呆.Location = New System.Drawing.Point(465, 814)
        Me.lbl_日常生活_痴呆.Size = New System.Drawing.Size(180, 18)
        Me.lbl_日常生活_痴呆.Name = "lbl_日常生活_痴呆"
        Me.lbl_日常生活_痴呆.TabIndex = 126
        Me.Panel項目.Controls.Add(Me.lbl_日常生活_痴呆)
        '
        'ctl_日常生活_痴呆
        '
        Me.ctl_日常生活_痴呆.Tag = "日常生活_痴呆,varchar"
        Me.ctl_日常生活_痴呆.Location = New System.Drawing.Point(650, 811)
        Me.ctl_日常生活_痴呆.Size = New System.Drawing.Size(250, 20)
        Me.ctl_日常生活_痴呆.Name = "ctl_日常生活_痴呆"
        Me.ctl_日常生活_痴呆.TabIndex = 127
        Me.Panel項目.Controls.Add(Me.ctl_日常生活_痴呆)
        '
        'lbl_日常生活_痴呆_年月日
        '
        Me.lbl_日常生活_痴呆_年月日.Text = "日常生活_痴呆_年月日"
        Me.lbl_日常生活_痴呆_年月日.Location = New System.Drawing.Point(5, 840)
        Me.lbl_日常生活_痴呆_年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_日常生活_痴呆_年月日.Name = "lbl_日常生活_痴呆_年月日"
        Me.lbl_日常生活_痴呆_年月日.TabIndex = 128
        Me.Panel項目.Controls.Add(Me.lbl_日常生活_痴呆_年月日)
        '
        'ctl_日常生活_痴呆_年月日
        '
        Me.ctl_日常生活_痴呆_年月日.Tag = "日常生活_痴呆_年月日,datetime"
        Me.ctl_日常生活_痴呆_年月日.Location = New System.Drawing.Point(190, 837)
        Me.ctl_日常生活_痴呆_年月日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_日常生活_痴呆_年月日.Name = "ctl_日常生活_痴呆_年月日"
        Me.ctl_日常生活_痴呆_年月日.TabIndex = 129
        Me.Panel項目.Controls.Add(Me.ctl_日常生活_痴呆_年月日)
        '
        'lbl_障害福祉受給者証_有無
        '
        Me.lbl_障害福祉受給者証_有無.Text = "障害福祉受給者証_有無"
        Me.lbl_障害福祉受給者証_有無.Location = New System.Drawing.Point(465, 840)
        Me.lbl_障害福祉受給者証_有無.Size = New System.Drawing.Size(180, 18)
        Me.lbl_障害福祉受給者証_有無.Name = "lbl_障害福祉受給者証_有無"
        Me.lbl_障害福祉受給者証_有無.TabIndex = 130
        Me.Panel項目.Controls.Add(Me.lbl_障害福祉受給者証_有無)
        '
        'ctl_障害福祉受給者証_有無
        '
        Me.ctl_障害福祉受給者証_有無.Tag = "障害福祉受給者証_有無,varchar"
        Me.ctl_障害福祉受給者証_有無.Location = New System.Drawing.Point(650, 837)
        Me.ctl_障害福祉受給者証_有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_障害福祉受給者証_有無.Name = "ctl_障害福祉受給者証_有無"
        Me.ctl_障害福祉受給者証_有無.TabIndex = 131
        Me.Panel項目.Controls.Add(Me.ctl_障害福祉受給者証_有無)
        '
        'lbl_自立支援受給者証_有無
        '
        Me.lbl_自立支援受給者証_有無.Text = "自立支援受給者証_有無"
        Me.lbl_自立支援受給者証_有無.Location = New System.Drawing.Point(5, 866)
        Me.lbl_自立支援受給者証_有無.Size = New System.Drawing.Size(180, 18)
        Me.lbl_自立支援受給者証_有無.Name = "lbl_自立支援受給者証_有無"
        Me.lbl_自立支援受給者証_有無.TabIndex = 132
        Me.Panel項目.Controls.Add(Me.lbl_自立支援受給者証_有無)
        '
        'ctl_自立支援受給者証_有無
        '
        Me.ctl_自立支援受給者証_有無.Tag = "自立支援受給者証_有無,varchar"
        Me.ctl_自立支援受給者証_有無.Location = New System.Drawing.Point(190, 863)
        Me.ctl_自立支援受給者証_有無.Size = New System.Drawing.Size(250, 20)
        Me.ctl_自立支援受給者証_有無.Name = "ctl_自立支援受給者証_有無"
        Me.ctl_自立支援受給者証_有無.TabIndex = 133
        Me.Panel項目.Controls.Add(Me.ctl_自立支援受給者証_有無)
        '
        'lbl_寝たきり_判定者_氏名
        '
        Me.lbl_寝たきり_判定者_氏名.Text = "寝たきり_判定者_氏名"
        Me.lbl_寝たきり_判定者_氏名.Location = New System.Drawing.Point(465, 866)
        Me.lbl_寝たきり_判定者_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_寝たきり_判定者_氏名.Name = "lbl_寝たきり_判定者_氏名"
        Me.lbl_寝たきり_判定者_氏名.TabIndex = 134
        Me.Panel項目.Controls.Add(Me.lbl_寝たきり_判定者_氏名)
        '
        'ctl_寝たきり_判定者_氏名
        '
        Me.ctl_寝たきり_判定者_氏名.Tag = "寝たきり_判定者_氏名,varchar"
        Me.ctl_寝たきり_判定者_氏名.Location = New System.Drawing.Point(650, 863)
        Me.ctl_寝たきり_判定者_氏名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_寝たきり_判定者_氏名.Name = "ctl_寝たきり_判定者_氏名"
        Me.ctl_寝たきり_判定者_氏名.TabIndex = 135
        Me.Panel項目.Controls.Add(Me.ctl_寝たきり_判定者_氏名)
        '
        'lbl_寝たきり_判定者_機関名
        '
        Me.lbl_寝たきり_判定者_機関名.Text = "寝たきり_判定者_機関名"
        Me.lbl_寝たきり_判定者_機関名.Location = New System.Drawing.Point(5, 892)
        Me.lbl_寝たきり_判定者_機関名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_寝たきり_判定者_機関名.Name = "lbl_寝たきり_判定者_機関名"
        Me.lbl_寝たきり_判定者_機関名.TabIndex = 136
        Me.Panel項目.Controls.Add(Me.lbl_寝たきり_判定者_機関名)
        '
        'ctl_寝たきり_判定者_機関名
        '
        Me.ctl_寝たきり_判定者_機関名.Tag = "寝たきり_判定者_機関名,varchar"
        Me.ctl_寝たきり_判定者_機関名.Location = New System.Drawing.Point(190, 889)
        Me.ctl_寝たきり_判定者_機関名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_寝たきり_判定者_機関名.Name = "ctl_寝たきり_判定者_機関名"
        Me.ctl_寝たきり_判定者_機関名.TabIndex = 137
        Me.Panel項目.Controls.Add(Me.ctl_寝たきり_判定者_機関名)
        '
        'lbl_認知症_判定者_氏名
        '
        Me.lbl_認知症_判定者_氏名.Text = "認知症_判定者_氏名"
        Me.lbl_認知症_判定者_氏名.Location = New System.Drawing.Point(465, 892)
        Me.lbl_認知症_判定者_氏名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_認知症_判定者_氏名.Name = "lbl_認知症_判定者_氏名"
        Me.lbl_認知症_判定者_氏名.TabIndex = 138
        Me.Panel項目.Controls.Add(Me.lbl_認知症_判定者_氏名)
        '
        'ctl_認知症_判定者_氏名
        '
        Me.ctl_認知症_判定者_氏名.Tag = "認知症_判定者_氏名,varchar"
        Me.ctl_認知症_判定者_氏名.Location = New System.Drawing.Point(650, 889)
        Me.ctl_認知症_判定者_氏名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_認知症_判定者_氏名.Name = "ctl_認知症_判定者_氏名"
        Me.ctl_認知症_判定者_氏名.TabIndex = 139
        Me.Panel項目.Controls.Add(Me.ctl_認知症_判定者_氏名)
        '
        'lbl_認知症_判定者_機関名
        '
        Me.lbl_認知症_判定者_機関名.Text = "認知症_判定者_機関名"
        Me.lbl_認知症_判定者_機関名.Location = New System.Drawing.Point(5, 918)
        Me.lbl_認知症_判定者_機関名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_認知症_判定者_機関名.Name = "lbl_認知症_判定者_機関名"
        Me.lbl_認知症_判定者_機関名.TabIndex = 140
        Me.Panel項目.Controls.Add(Me.lbl_認知症_判定者_機関名)
        '
        'ctl_認知症_判定者_機関名
        '
        Me.ctl_認知症_判定者_機関名.Tag = "認知症_判定者_機関名,varchar"
        Me.ctl_認知症_判定者_機関名.Location = New System.Drawing.Point(190, 915)
        Me.ctl_認知症_判定者_機関名.Size = New System.Drawing.Size(250, 20)
        Me.ctl_認知症_判定者_機関名.Name = "ctl_認知症_判定者_機関名"
        Me.ctl_認知症_判定者_機関名.TabIndex = 141
        Me.Panel項目.Controls.Add(Me.ctl_認知症_判定者_機関名)
        '
        'lbl_高額介護サービス費_段階
        '
        Me.lbl_高額介護サービス費_段階.Text = "高額介護サービス費_段階"
        Me.lbl_高額介護サービス費_段階.Location = New System.Drawing.Point(465, 918)
        Me.lbl_高額介護サービス費_段階.Size = New System.Drawing.Size(180, 18)
        Me.lbl_高額介護サービス費_段階.Name = "lbl_高額介護サービス費_段階"
        Me.lbl_高額介護サービス費_段階.TabIndex = 142
        Me.Panel項目.Controls.Add(Me.lbl_高額介護サービス費_段階)
        '
        'ctl_高額介護サービス費_段階
        '
        Me.ctl_高額介護サービス費_段階.Tag = "高額介護サービス費_段階,varchar"
        Me.ctl_高額介護サービス費_段階.Location = New System.Drawing.Point(650, 915)
        Me.ctl_高額介護サービス費_段階.Size = New System.Drawing.Size(250, 20)
        Me.ctl_高額介護サービス費_段階.Name = "ctl_高額介護サービス費_段階"
        Me.ctl_高額介護サービス費_段階.TabIndex = 143
        Me.Panel項目.Controls.Add(Me.ctl_高額介護サービス費_段階)
        '
        'fガイドライン01_フェースシート
        '
        Me.ClientSize = New System.Drawing.Size(960, 662)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "ガイドライン01_フェースシート"
        Me.Name = "fガイドライン01_フェースシート"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label作成日 As System.Windows.Forms.Label
    Friend WithEvents cmbアセスメント作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents Label認定調査 As System.Windows.Forms.Label
    Friend WithEvents cmb認定調査実施日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Myガイドラインボタン1 As FirstCareV5.Myガイドラインボタン
    Friend WithEvents NamePanel As System.Windows.Forms.Label
    Friend WithEvents NameKanaPanel As System.Windows.Forms.Label
    Friend WithEvents lbl_本人年齢 As System.Windows.Forms.Label
    Friend WithEvents lbl_連絡先年齢 As System.Windows.Forms.Label
    Friend WithEvents lbl_相談者年齢 As System.Windows.Forms.Label
    Friend WithEvents btn現在情報取得 As System.Windows.Forms.Button
    Friend WithEvents btn連絡先1_連絡先 As System.Windows.Forms.Button
    Friend WithEvents btn連絡先2_連絡先 As System.Windows.Forms.Button
    Friend WithEvents btn連絡先1_相談者 As System.Windows.Forms.Button
    Friend WithEvents btn連絡先2_相談者 As System.Windows.Forms.Button
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl_連絡先住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents zip連絡先 As FirstCareV5.MyYubin
    Friend WithEvents lbl_連絡先住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist連絡先_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_連絡先住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist連絡先_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_相談者住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents zip相談者 As FirstCareV5.MyYubin
    Friend WithEvents lbl_相談者住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist相談者_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_相談者住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist相談者_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_本人住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents hist本人_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_本人住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents hist本人_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_受付日 As System.Windows.Forms.Label
    Friend WithEvents ctl_受付日 As FirstCareV5.MyDate
    Friend WithEvents lbl_契機 As System.Windows.Forms.Label
    Friend WithEvents ctl_契機 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_契機_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_契機_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_アセスメント実施日 As System.Windows.Forms.Label
    Friend WithEvents ctl_アセスメント実施日 As FirstCareV5.MyDate
    Friend WithEvents lbl_本人_姓_カナ As System.Windows.Forms.Label
    Friend WithEvents txt姓_かな As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人_姓 As System.Windows.Forms.Label
    Friend WithEvents txt姓 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人_名_カナ As System.Windows.Forms.Label
    Friend WithEvents txt名_かな As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人_名 As System.Windows.Forms.Label
    Friend WithEvents txt名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人_性別 As System.Windows.Forms.Label
    Friend WithEvents pnl_本人_性別 As System.Windows.Forms.Panel
    Friend WithEvents rb本人_男性 As System.Windows.Forms.RadioButton
    Friend WithEvents rb本人_女性 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_本人_生年月日 As System.Windows.Forms.Label
    Friend WithEvents MyDate本人 As FirstCareV5.MyDate
    Friend WithEvents lbl_本人_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents zip本人 As FirstCareV5.MyYubin
    Friend WithEvents lbl_本人_住所1 As System.Windows.Forms.Label
    Friend WithEvents txt住所１_本人 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人_住所2 As System.Windows.Forms.Label
    Friend WithEvents txt住所2_本人 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人_TEL As System.Windows.Forms.Label
    Friend WithEvents MyTel_本人 As FirstCareV5.MyTel
    Friend WithEvents lbl_連絡先_本人との続柄 As System.Windows.Forms.Label
    Friend WithEvents cmb連絡先_続柄 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_連絡先_氏名 As System.Windows.Forms.Label
    Friend WithEvents txt連絡先_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_連絡先_性別 As System.Windows.Forms.Label
    Friend WithEvents ctl_連絡先_性別 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_連絡先_生年月日 As System.Windows.Forms.Label
    Friend WithEvents MyDate連絡先 As FirstCareV5.MyDate
    Friend WithEvents lbl_連絡先_住所 As System.Windows.Forms.Label
    Friend WithEvents txt住所_連絡先 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_連絡先_TEL As System.Windows.Forms.Label
    Friend WithEvents tel連絡先 As FirstCareV5.MyTel
    Friend WithEvents lbl_相談者_本人との続柄 As System.Windows.Forms.Label
    Friend WithEvents cmb相談者_続柄 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_相談者_氏名 As System.Windows.Forms.Label
    Friend WithEvents txt相談者_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_相談者_性別 As System.Windows.Forms.Label
    Friend WithEvents ctl_相談者_性別 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_相談者_生年月日 As System.Windows.Forms.Label
    Friend WithEvents MyDate相談者 As FirstCareV5.MyDate
    Friend WithEvents lbl_相談者_住所 As System.Windows.Forms.Label
    Friend WithEvents txt住所_相談者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_相談者_TEL As System.Windows.Forms.Label
    Friend WithEvents tel相談者 As FirstCareV5.MyTel
    Friend WithEvents lbl_相談経路 As System.Windows.Forms.Label
    Friend WithEvents ctl_相談経路 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居宅サービス計画受付日 As System.Windows.Forms.Label
    Friend WithEvents ctl_居宅サービス計画受付日 As FirstCareV5.MyDate
    Friend WithEvents lbl_支援費制度_有無 As System.Windows.Forms.Label
    Friend WithEvents ctl_支援費制度_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_障害程度区分 As System.Windows.Forms.Label
    Friend WithEvents ctl_障害程度区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_相談内容 As System.Windows.Forms.Label
    Friend WithEvents ctl_相談内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_これまでの生活の経緯 As System.Windows.Forms.Label
    Friend WithEvents ctl_これまでの生活の経緯 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_相談受付者_担当者ID As System.Windows.Forms.Label
    Friend WithEvents ctl_相談受付者_担当者ID As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_高額介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_高額介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_要介護認定_済 As System.Windows.Forms.Label
    Friend WithEvents ctl_要介護認定_済 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_要介護認定_未 As System.Windows.Forms.Label
    Friend WithEvents ctl_要介護認定_未 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_要介護認定_見込み As System.Windows.Forms.Label
    Friend WithEvents ctl_要介護認定_見込み As System.Windows.Forms.TextBox
    Friend WithEvents lbl_要介護認定 As System.Windows.Forms.Label
    Friend WithEvents ctl_要介護認定 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_要介護認定_区分 As System.Windows.Forms.Label
    Friend WithEvents ctl_要介護認定_区分 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_要介護認定_認定日 As System.Windows.Forms.Label
    Friend WithEvents ctl_要介護認定_認定日 As FirstCareV5.MyDate
    Friend WithEvents lbl_身障手帳_有無 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障手帳_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_身障手帳_年月日 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障手帳_年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_身障手帳_種 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障手帳_種 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_身障手帳_等級 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障手帳_等級 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_身障手帳_障害名等 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障手帳_障害名等 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_療育手帳_有無 As System.Windows.Forms.Label
    Friend WithEvents ctl_療育手帳_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_療育手帳_交付年月日 As System.Windows.Forms.Label
    Friend WithEvents ctl_療育手帳_交付年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_療育手帳_等級 As System.Windows.Forms.Label
    Friend WithEvents ctl_療育手帳_等級 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_療育手帳 As System.Windows.Forms.Label
    Friend WithEvents ctl_療育手帳 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_保健福祉手帳_有無 As System.Windows.Forms.Label
    Friend WithEvents ctl_保健福祉手帳_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_保健福祉手帳_交付年月日 As System.Windows.Forms.Label
    Friend WithEvents ctl_保健福祉手帳_交付年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_保健福祉手帳_等級 As System.Windows.Forms.Label
    Friend WithEvents ctl_保健福祉手帳_等級 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_保健福祉手帳 As System.Windows.Forms.Label
    Friend WithEvents ctl_保健福祉手帳 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_日常生活_寝たきり As System.Windows.Forms.Label
    Friend WithEvents ctl_日常生活_寝たきり As System.Windows.Forms.TextBox
    Friend WithEvents lbl_日常生活_寝たきり_年月日 As System.Windows.Forms.Label
    Friend WithEvents ctl_日常生活_寝たきり_年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_日常生活_痴呆 As System.Windows.Forms.Label
    Friend WithEvents ctl_日常生活_痴呆 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_日常生活_痴呆_年月日 As System.Windows.Forms.Label
    Friend WithEvents ctl_日常生活_痴呆_年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_障害福祉受給者証_有無 As System.Windows.Forms.Label
    Friend WithEvents ctl_障害福祉受給者証_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_自立支援受給者証_有無 As System.Windows.Forms.Label
    Friend WithEvents ctl_自立支援受給者証_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_寝たきり_判定者_氏名 As System.Windows.Forms.Label
    Friend WithEvents ctl_寝たきり_判定者_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_寝たきり_判定者_機関名 As System.Windows.Forms.Label
    Friend WithEvents ctl_寝たきり_判定者_機関名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_認知症_判定者_氏名 As System.Windows.Forms.Label
    Friend WithEvents ctl_認知症_判定者_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_認知症_判定者_機関名 As System.Windows.Forms.Label
    Friend WithEvents ctl_認知症_判定者_機関名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_高額介護サービス費_段階 As System.Windows.Forms.Label
    Friend WithEvents ctl_高額介護サービス費_段階 As System.Windows.Forms.TextBox
End Class
