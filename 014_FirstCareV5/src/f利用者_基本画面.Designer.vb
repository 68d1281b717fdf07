<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f利用者_基本画面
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
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn新規登録_TM = New System.Windows.Forms.Button()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage基本 = New System.Windows.Forms.TabPage()
        Me.TabPage連絡先 = New System.Windows.Forms.TabPage()
        Me.TabPage医療 = New System.Windows.Forms.TabPage()
        Me.TabPageお支払い = New System.Windows.Forms.TabPage()
        Me.TabPageサービス = New System.Windows.Forms.TabPage()
        Me.TabPage統合利用者コード = New System.Windows.Forms.TabPage()
        Me.grp氏名 = New System.Windows.Forms.GroupBox()
        Me.lbl氏名 = New System.Windows.Forms.Label()
        Me.lblふりがな = New System.Windows.Forms.Label()
        Me.txt姓 = New System.Windows.Forms.TextBox()
        Me.txt名 = New System.Windows.Forms.TextBox()
        Me.txt姓_かな = New System.Windows.Forms.TextBox()
        Me.txt名_かな = New System.Windows.Forms.TextBox()
        Me.lbl生年月日 = New System.Windows.Forms.Label()
        Me.date生年月日 = New FirstCareV5.MyDate()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.lbl担当者 = New System.Windows.Forms.Label()
        Me.MyCombo職員情報1 = New FirstCareV5.MyCombo職員情報()
        Me.lbl世帯類型 = New System.Windows.Forms.Label()
        Me.cmb世帯類型 = New System.Windows.Forms.ComboBox()
        Me.txt写真Key名 = New System.Windows.Forms.TextBox()
        Me.MyImage1 = New FirstCareV5.MyImage()
        Me.grp住所 = New System.Windows.Forms.GroupBox()
        Me.zip本人 = New FirstCareV5.MyYubin()
        Me.hist都道府県_本人 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_本人 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_本人 = New System.Windows.Forms.TextBox()
        Me.txt住所2_本人 = New System.Windows.Forms.TextBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.btn施設住所から複写 = New System.Windows.Forms.Button()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.lbl電話 = New System.Windows.Forms.Label()
        Me.MyTel1 = New FirstCareV5.MyTel()
        Me.lbl携帯 = New System.Windows.Forms.Label()
        Me.MyTel2 = New FirstCareV5.MyTel()
        Me.lblFAX = New System.Windows.Forms.Label()
        Me.MyTel3 = New FirstCareV5.MyTel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.btnEmail_本人 = New System.Windows.Forms.Button()
        Me.chk定期巡回の利用者 = New System.Windows.Forms.CheckBox()
        Me.chk旧措置入所者 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.grpサービス開始_中止情報 = New System.Windows.Forms.GroupBox()
        Me.lblサービス開始日 = New System.Windows.Forms.Label()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.lbl小規模系_開始日ガイダンス = New System.Windows.Forms.Label()
        Me.lblサービス終了日 = New System.Windows.Forms.Label()
        Me.dateサービス終了日 = New FirstCareV5.MyDate()
        Me.cmbサービス終了理由 = New System.Windows.Forms.ComboBox()
        Me.lbl入所 = New System.Windows.Forms.Label()
        Me.date施設入所_年月日 = New FirstCareV5.MyDate()
        Me.lbl退所 = New System.Windows.Forms.Label()
        Me.date施設退所_年月日 = New FirstCareV5.MyDate()
        Me.cmb退所後の状況 = New System.Windows.Forms.ComboBox()
        Me.lbl備考 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.grp連絡先1 = New System.Windows.Forms.GroupBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.MyHistoryCombo5 = New FirstCareV5.MyHistoryCombo()
        Me.zip連絡先1 = New FirstCareV5.MyYubin()
        Me.hist都道府県_連絡先1 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_連絡先1 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_連絡先1 = New System.Windows.Forms.TextBox()
        Me.txt住所2_連絡先1 = New System.Windows.Forms.TextBox()
        Me.tel連絡先1_TEL = New FirstCareV5.MyTel()
        Me.tel連絡先1_携帯 = New FirstCareV5.MyTel()
        Me.tel連絡先1_FAX = New FirstCareV5.MyTel()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.btnEmail_連絡先1 = New System.Windows.Forms.Button()
        Me.grp連絡先2 = New System.Windows.Forms.GroupBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.MyHistoryCombo7 = New FirstCareV5.MyHistoryCombo()
        Me.zip連絡先2 = New FirstCareV5.MyYubin()
        Me.hist都道府県_連絡先2 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_連絡先2 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_連絡先2 = New System.Windows.Forms.TextBox()
        Me.txt住所2_連絡先2 = New System.Windows.Forms.TextBox()
        Me.tel連絡先2_TEL = New FirstCareV5.MyTel()
        Me.tel連絡先2_携帯 = New FirstCareV5.MyTel()
        Me.tel連絡先2_FAX = New FirstCareV5.MyTel()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.btnEmail_連絡先2 = New System.Windows.Forms.Button()
        Me.grp連絡先3 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MyHistoryCombo8 = New FirstCareV5.MyHistoryCombo()
        Me.zip連絡先3 = New FirstCareV5.MyYubin()
        Me.hist都道府県_連絡先3 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_連絡先3 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１_連絡先3 = New System.Windows.Forms.TextBox()
        Me.txt住所2_連絡先3 = New System.Windows.Forms.TextBox()
        Me.tel連絡先3_TEL = New FirstCareV5.MyTel()
        Me.tel連絡先3_携帯 = New FirstCareV5.MyTel()
        Me.tel連絡先3_FAX = New FirstCareV5.MyTel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.btnEmail_連絡先3 = New System.Windows.Forms.Button()
        Me.lbl請求書送付先 = New System.Windows.Forms.Label()
        Me.cmb請求書送付先 = New System.Windows.Forms.ComboBox()
        Me.lbl送付先指定_郵便番号 = New System.Windows.Forms.Label()
        Me.lbl送付先指定_住所と氏名情報 = New System.Windows.Forms.Label()
        Me.grp主治医 = New System.Windows.Forms.GroupBox()
        Me.cmb主治医_病院名 = New System.Windows.Forms.ComboBox()
        Me.txt主治医_科名 = New System.Windows.Forms.TextBox()
        Me.txt主治医_氏名 = New System.Windows.Forms.TextBox()
        Me.zip主治医_ = New FirstCareV5.MyYubin()
        Me.hist主治医_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist主治医_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt主治医_住所 = New System.Windows.Forms.TextBox()
        Me.tel主治医_TEL = New FirstCareV5.MyTel()
        Me.tel主治医_FAX = New FirstCareV5.MyTel()
        Me.grp歯科医 = New System.Windows.Forms.GroupBox()
        Me.cmb歯科医_病院名 = New System.Windows.Forms.ComboBox()
        Me.txt歯科医_科名 = New System.Windows.Forms.TextBox()
        Me.txt歯科医_氏名 = New System.Windows.Forms.TextBox()
        Me.zip歯科医_ = New FirstCareV5.MyYubin()
        Me.hist歯科医_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist歯科医_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt歯科医_住所 = New System.Windows.Forms.TextBox()
        Me.tel歯科医_TEL = New FirstCareV5.MyTel()
        Me.tel歯科医_FAX = New FirstCareV5.MyTel()
        Me.grp医療情報3 = New System.Windows.Forms.GroupBox()
        Me.cmb医療情報3_病院名 = New System.Windows.Forms.ComboBox()
        Me.txt医療情報3_科名 = New System.Windows.Forms.TextBox()
        Me.txt医療情報3_氏名 = New System.Windows.Forms.TextBox()
        Me.zip医療情報3_ = New FirstCareV5.MyYubin()
        Me.hist医療情報3_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist医療情報3_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt医療情報3_住所 = New System.Windows.Forms.TextBox()
        Me.tel医療情報3_TEL = New FirstCareV5.MyTel()
        Me.tel医療情報3_FAX = New FirstCareV5.MyTel()
        Me.grp薬局 = New System.Windows.Forms.GroupBox()
        Me.cmb薬局名 = New System.Windows.Forms.ComboBox()
        Me.lbl薬局_ = New System.Windows.Forms.Label()
        Me.txt薬局_担当者名 = New System.Windows.Forms.TextBox()
        Me.zip薬局_ = New FirstCareV5.MyYubin()
        Me.hist薬局_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist薬局_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt薬局_住所 = New System.Windows.Forms.TextBox()
        Me.tel薬局_TEL = New FirstCareV5.MyTel()
        Me.tel薬局_FAX = New FirstCareV5.MyTel()
        Me.grpお支払い方法 = New System.Windows.Forms.GroupBox()
        Me.radioお支払い方法_集金 = New System.Windows.Forms.RadioButton()
        Me.radioお支払い方法_指定口座振込 = New System.Windows.Forms.RadioButton()
        Me.radioお支払い方法_口座自動引落 = New System.Windows.Forms.RadioButton()
        Me.radioお支払い方法_その他 = New System.Windows.Forms.RadioButton()
        Me.histお支払い方法_その他 = New FirstCareV5.MyHistoryCombo()
        Me.btn設定のクリア = New System.Windows.Forms.Button()
        Me.MyButton1 = New FirstCareV5.MyButton()
        Me.zBase口座振替 = New System.Windows.Forms.Panel()
        Me.lbl銀行 = New System.Windows.Forms.Label()
        Me.MyHistoryCombo4 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo3 = New FirstCareV5.MyHistoryCombo()
        Me.lbl支店 = New System.Windows.Forms.Label()
        Me.MyHistoryCombo6 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo2 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo9 = New FirstCareV5.MyHistoryCombo()
        Me.lbl預金科目 = New System.Windows.Forms.Label()
        Me.cmb預金科目 = New System.Windows.Forms.ComboBox()
        Me.lbl口座番号 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.lbl預金者名 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.lbl期間 = New System.Windows.Forms.Label()
        Me.MyDate5 = New FirstCareV5.MyDate()
        Me.MyDate6 = New FirstCareV5.MyDate()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.chk引落し必須項目チェックなし = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.chk種類11_訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk種類12_訪問入浴 = New System.Windows.Forms.CheckBox()
        Me.chk種類13_訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk種類14_訪問リハ = New System.Windows.Forms.CheckBox()
        Me.chk種類15_通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk種類16_通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk種類17_用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk種類21_短期生活 = New System.Windows.Forms.CheckBox()
        Me.chk種類22_短期老健 = New System.Windows.Forms.CheckBox()
        Me.chk種類23_短期医療 = New System.Windows.Forms.CheckBox()
        Me.chk種類31_療養指導 = New System.Windows.Forms.CheckBox()
        Me.chk種類32_痴呆共同 = New System.Windows.Forms.CheckBox()
        Me.chk種類33_特定施設 = New System.Windows.Forms.CheckBox()
        Me.chk種類43_サービス計画 = New System.Windows.Forms.CheckBox()
        Me.chk種類51_老人福祉施設 = New System.Windows.Forms.CheckBox()
        Me.chk種類52_老人保健施設 = New System.Windows.Forms.CheckBox()
        Me.chk種類53_療養医療施設 = New System.Windows.Forms.CheckBox()
        Me.chk種類71_地域密着夜間対応訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk種類72_地域密着通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk種類73_小規模多機能 = New System.Windows.Forms.CheckBox()
        Me.chk種類76_定期巡回 = New System.Windows.Forms.CheckBox()
        Me.chk種類77_複合型サービス = New System.Windows.Forms.CheckBox()
        Me.chk種類78_地域密着型通所介護 = New System.Windows.Forms.CheckBox()
        Me.lbl新規コード = New System.Windows.Forms.Label()
        Me.txt新規コード = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ToolTip2
        '
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(10, 2)
        Me.My利用者パネル1.Size = New System.Drawing.Size(520, 36)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'btn新規登録_TM
        '
        Me.btn新規登録_TM.Location = New System.Drawing.Point(540, 8)
        Me.btn新規登録_TM.Size = New System.Drawing.Size(90, 23)
        Me.btn新規登録_TM.Name = "btn新規登録_TM"
        Me.btn新規登録_TM.Text = "TMSから登録"
        Me.btn新規登録_TM.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規登録_TM)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(600, 8)
        Me.btn新規作成.Size = New System.Drawing.Size(90, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規作成"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(700, 8)
        Me.btn保存.Size = New System.Drawing.Size(90, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(800, 8)
        Me.btn削除.Size = New System.Drawing.Size(90, 23)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn削除)
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(10, 80)
        Me.TabControl1.Size = New System.Drawing.Size(980, 632)
        Me.TabControl1.Name = "TabControl1"
        Me.Controls.Add(Me.TabControl1)
        '
        'TabPage基本
        '
        Me.TabPage基本.Name = "TabPage基本"
        Me.TabPage基本.Text = "基本情報"
        Me.TabPage基本.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage基本)
        '
        'TabPage連絡先
        '
        Me.TabPage連絡先.Name = "TabPage連絡先"
        Me.TabPage連絡先.Text = "連絡先"
        Me.TabPage連絡先.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage連絡先)
        '
        'TabPage医療
        '
        Me.TabPage医療.Name = "TabPage医療"
        Me.TabPage医療.Text = "医療機関"
        Me.TabPage医療.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage医療)
        '
        'TabPageお支払い
        '
        Me.TabPageお支払い.Name = "TabPageお支払い"
        Me.TabPageお支払い.Text = "お支払い方法"
        Me.TabPageお支払い.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPageお支払い)
        '
        'TabPageサービス
        '
        Me.TabPageサービス.Name = "TabPageサービス"
        Me.TabPageサービス.Text = "ご利用サービス"
        Me.TabPageサービス.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPageサービス)
        '
        'TabPage統合利用者コード
        '
        Me.TabPage統合利用者コード.Name = "TabPage統合利用者コード"
        Me.TabPage統合利用者コード.Text = "統合利用者コード"
        Me.TabPage統合利用者コード.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage統合利用者コード)
        '
        'grp氏名
        '
        Me.grp氏名.Location = New System.Drawing.Point(5, 5)
        Me.grp氏名.Size = New System.Drawing.Size(740, 110)
        Me.grp氏名.Name = "grp氏名"
        Me.grp氏名.Text = "氏名"
        Me.TabPage基本.Controls.Add(Me.grp氏名)
        '
        'lbl氏名
        '
        Me.lbl氏名.Location = New System.Drawing.Point(10, 24)
        Me.lbl氏名.Name = "lbl氏名"
        Me.lbl氏名.Text = "氏名"
        Me.lbl氏名.AutoSize = True
        Me.grp氏名.Controls.Add(Me.lbl氏名)
        '
        'lblふりがな
        '
        Me.lblふりがな.Location = New System.Drawing.Point(10, 52)
        Me.lblふりがな.Name = "lblふりがな"
        Me.lblふりがな.Text = "ふりがな"
        Me.lblふりがな.AutoSize = True
        Me.grp氏名.Controls.Add(Me.lblふりがな)
        '
        'txt姓
        '
        Me.txt姓.Location = New System.Drawing.Point(70, 20)
        Me.txt姓.Size = New System.Drawing.Size(125, 23)
        Me.txt姓.Name = "txt姓"
        Me.txt姓.Tag = "姓,varchar,20"
        Me.grp氏名.Controls.Add(Me.txt姓)
        '
        'txt名
        '
        Me.txt名.Location = New System.Drawing.Point(205, 20)
        Me.txt名.Size = New System.Drawing.Size(125, 23)
        Me.txt名.Name = "txt名"
        Me.txt名.Tag = "名,varchar,20"
        Me.grp氏名.Controls.Add(Me.txt名)
        '
        'txt姓_かな
        '
        Me.txt姓_かな.Location = New System.Drawing.Point(70, 48)
        Me.txt姓_かな.Size = New System.Drawing.Size(125, 23)
        Me.txt姓_かな.Name = "txt姓_かな"
        Me.txt姓_かな.Tag = "姓_ﾌﾘｶﾞﾅ,varchar,40"
        Me.grp氏名.Controls.Add(Me.txt姓_かな)
        '
        'txt名_かな
        '
        Me.txt名_かな.Location = New System.Drawing.Point(205, 48)
        Me.txt名_かな.Size = New System.Drawing.Size(125, 23)
        Me.txt名_かな.Name = "txt名_かな"
        Me.txt名_かな.Tag = "名_ﾌﾘｶﾞﾅ,varchar,40"
        Me.grp氏名.Controls.Add(Me.txt名_かな)
        '
        'lbl生年月日
        '
        Me.lbl生年月日.Location = New System.Drawing.Point(340, 24)
        Me.lbl生年月日.Size = New System.Drawing.Size(120, 23)
        Me.lbl生年月日.Name = "lbl生年月日"
        Me.lbl生年月日.Text = "生年月日"
        Me.lbl生年月日.AutoSize = True
        Me.grp氏名.Controls.Add(Me.lbl生年月日)
        '
        'date生年月日
        '
        Me.date生年月日.Location = New System.Drawing.Point(400, 20)
        Me.date生年月日.Size = New System.Drawing.Size(130, 22)
        Me.date生年月日.Name = "date生年月日"
        Me.date生年月日.Tag = "生年月日,datetime"
        Me.grp氏名.Controls.Add(Me.date生年月日)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(550, 20)
        Me.RadioButton1.Size = New System.Drawing.Size(60, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Tag = "性別,varchar,4,男性"
        Me.RadioButton1.Text = "男性"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.grp氏名.Controls.Add(Me.RadioButton1)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(620, 20)
        Me.RadioButton2.Size = New System.Drawing.Size(60, 23)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Tag = "性別,varchar,4,女性"
        Me.RadioButton2.Text = "女性"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.grp氏名.Controls.Add(Me.RadioButton2)
        '
        'chk無効
        '
        Me.chk無効.Location = New System.Drawing.Point(340, 50)
        Me.chk無効.Size = New System.Drawing.Size(60, 23)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Tag = "有効フラグ,varchar,1,反"
        Me.chk無効.Text = "無効"
        Me.chk無効.UseVisualStyleBackColor = True
        Me.grp氏名.Controls.Add(Me.chk無効)
        '
        'lbl担当者
        '
        Me.lbl担当者.Location = New System.Drawing.Point(410, 54)
        Me.lbl担当者.Size = New System.Drawing.Size(120, 23)
        Me.lbl担当者.Name = "lbl担当者"
        Me.lbl担当者.Text = "担当者"
        Me.lbl担当者.AutoSize = True
        Me.grp氏名.Controls.Add(Me.lbl担当者)
        '
        'MyCombo職員情報1
        '
        Me.MyCombo職員情報1.Location = New System.Drawing.Point(460, 50)
        Me.MyCombo職員情報1.Size = New System.Drawing.Size(200, 23)
        Me.MyCombo職員情報1.Name = "MyCombo職員情報1"
        Me.MyCombo職員情報1.Tag = "担当者コード_利用者,varchar,20"
        Me.MyCombo職員情報1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp氏名.Controls.Add(Me.MyCombo職員情報1)
        '
        'lbl世帯類型
        '
        Me.lbl世帯類型.Location = New System.Drawing.Point(10, 82)
        Me.lbl世帯類型.Size = New System.Drawing.Size(120, 23)
        Me.lbl世帯類型.Name = "lbl世帯類型"
        Me.lbl世帯類型.Text = "世帯類型"
        Me.lbl世帯類型.AutoSize = True
        Me.grp氏名.Controls.Add(Me.lbl世帯類型)
        '
        'cmb世帯類型
        '
        Me.cmb世帯類型.Location = New System.Drawing.Point(70, 78)
        Me.cmb世帯類型.Size = New System.Drawing.Size(200, 23)
        Me.cmb世帯類型.Name = "cmb世帯類型"
        Me.cmb世帯類型.Tag = "世帯類型,varchar,30"
        Me.cmb世帯類型.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grp氏名.Controls.Add(Me.cmb世帯類型)
        '
        'txt写真Key名
        '
        Me.txt写真Key名.Location = New System.Drawing.Point(300, 78)
        Me.txt写真Key名.Size = New System.Drawing.Size(100, 23)
        Me.txt写真Key名.Name = "txt写真Key名"
        Me.txt写真Key名.Tag = "写真データKey,varchar,100"
        Me.grp氏名.Controls.Add(Me.txt写真Key名)
        '
        'MyImage1
        '
        Me.MyImage1.Location = New System.Drawing.Point(755, 10)
        Me.MyImage1.Size = New System.Drawing.Size(200, 200)
        Me.MyImage1.Name = "MyImage1"
        Me.TabPage基本.Controls.Add(Me.MyImage1)
        '
        'grp住所
        '
        Me.grp住所.Location = New System.Drawing.Point(5, 120)
        Me.grp住所.Size = New System.Drawing.Size(740, 110)
        Me.grp住所.Name = "grp住所"
        Me.grp住所.Text = "住所"
        Me.TabPage基本.Controls.Add(Me.grp住所)
        '
        'zip本人
        '
        Me.zip本人.Location = New System.Drawing.Point(10, 20)
        Me.zip本人.Size = New System.Drawing.Size(90, 22)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Tag = "住所_郵便番号,varchar,8"
        Me.grp住所.Controls.Add(Me.zip本人)
        '
        'hist都道府県_本人
        '
        Me.hist都道府県_本人.Location = New System.Drawing.Point(105, 20)
        Me.hist都道府県_本人.Size = New System.Drawing.Size(90, 22)
        Me.hist都道府県_本人.Name = "hist都道府県_本人"
        Me.hist都道府県_本人.Tag = "住所_都道府県,varchar,10"
        Me.grp住所.Controls.Add(Me.hist都道府県_本人)
        '
        'hist市区町村_本人
        '
        Me.hist市区町村_本人.Location = New System.Drawing.Point(200, 20)
        Me.hist市区町村_本人.Size = New System.Drawing.Size(140, 22)
        Me.hist市区町村_本人.Name = "hist市区町村_本人"
        Me.hist市区町村_本人.Tag = "住所_市区町村,varchar,30"
        Me.grp住所.Controls.Add(Me.hist市区町村_本人)
        '
        'txt住所１_本人
        '
        Me.txt住所１_本人.Location = New System.Drawing.Point(345, 20)
        Me.txt住所１_本人.Size = New System.Drawing.Size(385, 23)
        Me.txt住所１_本人.Name = "txt住所１_本人"
        Me.txt住所１_本人.Tag = "住所_その他,varchar,50"
        Me.grp住所.Controls.Add(Me.txt住所１_本人)
        '
        'txt住所2_本人
        '
        Me.txt住所2_本人.Location = New System.Drawing.Point(345, 48)
        Me.txt住所2_本人.Size = New System.Drawing.Size(385, 23)
        Me.txt住所2_本人.Name = "txt住所2_本人"
        Me.txt住所2_本人.Tag = "住所_その他2,varchar,50"
        Me.grp住所.Controls.Add(Me.txt住所2_本人)
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(10, 48)
        Me.CheckBox24.Size = New System.Drawing.Size(140, 23)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Tag = "高齢者住宅版_入居の利用者,varchar,1"
        Me.CheckBox24.Text = "入居の利用者"
        Me.CheckBox24.UseVisualStyleBackColor = True
        Me.grp住所.Controls.Add(Me.CheckBox24)
        '
        'btn施設住所から複写
        '
        Me.btn施設住所から複写.Location = New System.Drawing.Point(155, 46)
        Me.btn施設住所から複写.Size = New System.Drawing.Size(150, 23)
        Me.btn施設住所から複写.Name = "btn施設住所から複写"
        Me.btn施設住所から複写.Text = "施設住所から複写"
        Me.btn施設住所から複写.UseVisualStyleBackColor = True
        Me.grp住所.Controls.Add(Me.btn施設住所から複写)
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(10, 78)
        Me.CheckBox4.Size = New System.Drawing.Size(150, 23)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Tag = "中山間地域に居住,varchar,1"
        Me.CheckBox4.Text = "中山間地域に居住"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.grp住所.Controls.Add(Me.CheckBox4)
        '
        'lbl電話
        '
        Me.lbl電話.Location = New System.Drawing.Point(10, 240)
        Me.lbl電話.Size = New System.Drawing.Size(120, 23)
        Me.lbl電話.Name = "lbl電話"
        Me.lbl電話.Text = "電話"
        Me.lbl電話.AutoSize = True
        Me.TabPage基本.Controls.Add(Me.lbl電話)
        '
        'MyTel1
        '
        Me.MyTel1.Location = New System.Drawing.Point(60, 236)
        Me.MyTel1.Size = New System.Drawing.Size(120, 22)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Tag = "電話番号,varchar,20"
        Me.TabPage基本.Controls.Add(Me.MyTel1)
        '
        'lbl携帯
        '
        Me.lbl携帯.Location = New System.Drawing.Point(190, 240)
        Me.lbl携帯.Size = New System.Drawing.Size(120, 23)
        Me.lbl携帯.Name = "lbl携帯"
        Me.lbl携帯.Text = "携帯"
        Me.lbl携帯.AutoSize = True
        Me.TabPage基本.Controls.Add(Me.lbl携帯)
        '
        'MyTel2
        '
        Me.MyTel2.Location = New System.Drawing.Point(230, 236)
        Me.MyTel2.Size = New System.Drawing.Size(120, 22)
        Me.MyTel2.Name = "MyTel2"
        Me.MyTel2.Tag = "携帯番号,varchar,20"
        Me.TabPage基本.Controls.Add(Me.MyTel2)
        '
        'lblFAX
        '
        Me.lblFAX.Location = New System.Drawing.Point(360, 240)
        Me.lblFAX.Size = New System.Drawing.Size(120, 23)
        Me.lblFAX.Name = "lblFAX"
        Me.lblFAX.Text = "FAX"
        Me.lblFAX.AutoSize = True
        Me.TabPage基本.Controls.Add(Me.lblFAX)
        '
        'MyTel3
        '
        Me.MyTel3.Location = New System.Drawing.Point(400, 236)
        Me.MyTel3.Size = New System.Drawing.Size(120, 22)
        Me.MyTel3.Name = "MyTel3"
        Me.MyTel3.Tag = "FAX番号,varchar,20"
        Me.TabPage基本.Controls.Add(Me.MyTel3)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(530, 236)
        Me.TextBox2.Size = New System.Drawing.Size(170, 23)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "Email,varchar,100"
        Me.TabPage基本.Controls.Add(Me.TextBox2)
        '
        'btnEmail_本人
        '
        Me.btnEmail_本人.Location = New System.Drawing.Point(705, 235)
        Me.btnEmail_本人.Size = New System.Drawing.Size(40, 23)
        Me.btnEmail_本人.Name = "btnEmail_本人"
        Me.btnEmail_本人.Text = "✉"
        Me.btnEmail_本人.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.btnEmail_本人)
        '
        'chk定期巡回の利用者
        '
        Me.chk定期巡回の利用者.Location = New System.Drawing.Point(10, 268)
        Me.chk定期巡回の利用者.Size = New System.Drawing.Size(160, 23)
        Me.chk定期巡回の利用者.Name = "chk定期巡回の利用者"
        Me.chk定期巡回の利用者.Tag = "定期巡回の利用者,varchar,1"
        Me.chk定期巡回の利用者.Text = "定期巡回の利用者"
        Me.chk定期巡回の利用者.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk定期巡回の利用者)
        '
        'chk旧措置入所者
        '
        Me.chk旧措置入所者.Location = New System.Drawing.Point(180, 268)
        Me.chk旧措置入所者.Size = New System.Drawing.Size(120, 23)
        Me.chk旧措置入所者.Name = "chk旧措置入所者"
        Me.chk旧措置入所者.Tag = "旧措置入所者,varchar,1"
        Me.chk旧措置入所者.Text = "旧措置入所者"
        Me.chk旧措置入所者.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk旧措置入所者)
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(310, 268)
        Me.CheckBox14.Size = New System.Drawing.Size(120, 23)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Tag = "独居高齢者,varchar,1"
        Me.CheckBox14.Text = "独居高齢者"
        Me.CheckBox14.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.CheckBox14)
        '
        'grpサービス開始_中止情報
        '
        Me.grpサービス開始_中止情報.Location = New System.Drawing.Point(5, 295)
        Me.grpサービス開始_中止情報.Size = New System.Drawing.Size(740, 150)
        Me.grpサービス開始_中止情報.Name = "grpサービス開始_中止情報"
        Me.grpサービス開始_中止情報.Text = "サービス開始・中止"
        Me.TabPage基本.Controls.Add(Me.grpサービス開始_中止情報)
        '
        'lblサービス開始日
        '
        Me.lblサービス開始日.Location = New System.Drawing.Point(10, 24)
        Me.lblサービス開始日.Size = New System.Drawing.Size(120, 23)
        Me.lblサービス開始日.Name = "lblサービス開始日"
        Me.lblサービス開始日.Text = "開始日"
        Me.lblサービス開始日.AutoSize = True
        Me.grpサービス開始_中止情報.Controls.Add(Me.lblサービス開始日)
        '
        'MyDate2
        '
        Me.MyDate2.Location = New System.Drawing.Point(80, 20)
        Me.MyDate2.Size = New System.Drawing.Size(130, 22)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.Tag = "サービス開始日,datetime"
        Me.grpサービス開始_中止情報.Controls.Add(Me.MyDate2)
        '
        'lbl小規模系_開始日ガイダンス
        '
        Me.lbl小規模系_開始日ガイダンス.Location = New System.Drawing.Point(220, 24)
        Me.lbl小規模系_開始日ガイダンス.Size = New System.Drawing.Size(300, 23)
        Me.lbl小規模系_開始日ガイダンス.Name = "lbl小規模系_開始日ガイダンス"
        Me.lbl小規模系_開始日ガイダンス.Text = "（訪問サービスの開始日）"
        Me.grpサービス開始_中止情報.Controls.Add(Me.lbl小規模系_開始日ガイダンス)
        '
        'lblサービス終了日
        '
        Me.lblサービス終了日.Location = New System.Drawing.Point(10, 52)
        Me.lblサービス終了日.Size = New System.Drawing.Size(120, 23)
        Me.lblサービス終了日.Name = "lblサービス終了日"
        Me.lblサービス終了日.Text = "中止日"
        Me.lblサービス終了日.AutoSize = True
        Me.grpサービス開始_中止情報.Controls.Add(Me.lblサービス終了日)
        '
        'dateサービス終了日
        '
        Me.dateサービス終了日.Location = New System.Drawing.Point(80, 48)
        Me.dateサービス終了日.Size = New System.Drawing.Size(130, 22)
        Me.dateサービス終了日.Name = "dateサービス終了日"
        Me.dateサービス終了日.Tag = "サービス終了日,datetime"
        Me.grpサービス開始_中止情報.Controls.Add(Me.dateサービス終了日)
        '
        'cmbサービス終了理由
        '
        Me.cmbサービス終了理由.Location = New System.Drawing.Point(220, 48)
        Me.cmbサービス終了理由.Size = New System.Drawing.Size(250, 23)
        Me.cmbサービス終了理由.Name = "cmbサービス終了理由"
        Me.cmbサービス終了理由.Tag = "サービス終了理由,varchar,50"
        Me.cmbサービス終了理由.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpサービス開始_中止情報.Controls.Add(Me.cmbサービス終了理由)
        '
        'lbl入所
        '
        Me.lbl入所.Location = New System.Drawing.Point(10, 80)
        Me.lbl入所.Size = New System.Drawing.Size(120, 23)
        Me.lbl入所.Name = "lbl入所"
        Me.lbl入所.Text = "入所日"
        Me.lbl入所.AutoSize = True
        Me.grpサービス開始_中止情報.Controls.Add(Me.lbl入所)
        '
        'date施設入所_年月日
        '
        Me.date施設入所_年月日.Location = New System.Drawing.Point(80, 76)
        Me.date施設入所_年月日.Size = New System.Drawing.Size(130, 22)
        Me.date施設入所_年月日.Name = "date施設入所_年月日"
        Me.date施設入所_年月日.Tag = "施設入所_年月日,datetime"
        Me.grpサービス開始_中止情報.Controls.Add(Me.date施設入所_年月日)
        '
        'lbl退所
        '
        Me.lbl退所.Location = New System.Drawing.Point(220, 80)
        Me.lbl退所.Size = New System.Drawing.Size(120, 23)
        Me.lbl退所.Name = "lbl退所"
        Me.lbl退所.Text = "退所日"
        Me.lbl退所.AutoSize = True
        Me.grpサービス開始_中止情報.Controls.Add(Me.lbl退所)
        '
        'date施設退所_年月日
        '
        Me.date施設退所_年月日.Location = New System.Drawing.Point(270, 76)
        Me.date施設退所_年月日.Size = New System.Drawing.Size(130, 22)
        Me.date施設退所_年月日.Name = "date施設退所_年月日"
        Me.date施設退所_年月日.Tag = "施設退所_年月日,datetime"
        Me.grpサービス開始_中止情報.Controls.Add(Me.date施設退所_年月日)
        '
        'cmb退所後の状況
        '
        Me.cmb退所後の状況.Location = New System.Drawing.Point(410, 76)
        Me.cmb退所後の状況.Size = New System.Drawing.Size(250, 23)
        Me.cmb退所後の状況.Name = "cmb退所後の状況"
        Me.cmb退所後の状況.Tag = "退所後の状況,varchar,50"
        Me.cmb退所後の状況.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grpサービス開始_中止情報.Controls.Add(Me.cmb退所後の状況)
        '
        'lbl備考
        '
        Me.lbl備考.Location = New System.Drawing.Point(10, 455)
        Me.lbl備考.Size = New System.Drawing.Size(120, 23)
        Me.lbl備考.Name = "lbl備考"
        Me.lbl備考.Text = "備考"
        Me.lbl備考.AutoSize = True
        Me.TabPage基本.Controls.Add(Me.lbl備考)
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(60, 451)
        Me.txt備考.Size = New System.Drawing.Size(685, 60)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Tag = "備考,varchar,400"
        Me.txt備考.Multiline = True
        Me.TabPage基本.Controls.Add(Me.txt備考)
        '
        'grp連絡先1
        '
        Me.grp連絡先1.Location = New System.Drawing.Point(5, 5)
        Me.grp連絡先1.Size = New System.Drawing.Size(960, 130)
        Me.grp連絡先1.Name = "grp連絡先1"
        Me.grp連絡先1.Text = "連絡先1"
        Me.TabPage連絡先.Controls.Add(Me.grp連絡先1)
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(10, 20)
        Me.TextBox13.Size = New System.Drawing.Size(200, 23)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "連絡先1_氏名,varchar,30"
        Me.grp連絡先1.Controls.Add(Me.TextBox13)
        '
        'MyHistoryCombo5
        '
        Me.MyHistoryCombo5.Location = New System.Drawing.Point(220, 20)
        Me.MyHistoryCombo5.Size = New System.Drawing.Size(120, 22)
        Me.MyHistoryCombo5.Name = "MyHistoryCombo5"
        Me.MyHistoryCombo5.Tag = "連絡先1_関係,varchar,20"
        Me.grp連絡先1.Controls.Add(Me.MyHistoryCombo5)
        '
        'zip連絡先1
        '
        Me.zip連絡先1.Location = New System.Drawing.Point(10, 48)
        Me.zip連絡先1.Size = New System.Drawing.Size(90, 22)
        Me.zip連絡先1.Name = "zip連絡先1"
        Me.zip連絡先1.Tag = "連絡先1_郵便番号,varchar,8"
        Me.grp連絡先1.Controls.Add(Me.zip連絡先1)
        '
        'hist都道府県_連絡先1
        '
        Me.hist都道府県_連絡先1.Location = New System.Drawing.Point(105, 48)
        Me.hist都道府県_連絡先1.Size = New System.Drawing.Size(90, 22)
        Me.hist都道府県_連絡先1.Name = "hist都道府県_連絡先1"
        Me.hist都道府県_連絡先1.Tag = "連絡先1_都道府県,varchar,10"
        Me.grp連絡先1.Controls.Add(Me.hist都道府県_連絡先1)
        '
        'hist市区町村_連絡先1
        '
        Me.hist市区町村_連絡先1.Location = New System.Drawing.Point(200, 48)
        Me.hist市区町村_連絡先1.Size = New System.Drawing.Size(140, 22)
        Me.hist市区町村_連絡先1.Name = "hist市区町村_連絡先1"
        Me.hist市区町村_連絡先1.Tag = "連絡先1_市区町村,varchar,30"
        Me.grp連絡先1.Controls.Add(Me.hist市区町村_連絡先1)
        '
        'txt住所１_連絡先1
        '
        Me.txt住所１_連絡先1.Location = New System.Drawing.Point(345, 48)
        Me.txt住所１_連絡先1.Size = New System.Drawing.Size(300, 23)
        Me.txt住所１_連絡先1.Name = "txt住所１_連絡先1"
        Me.txt住所１_連絡先1.Tag = "連絡先1_住所,varchar,50"
        Me.grp連絡先1.Controls.Add(Me.txt住所１_連絡先1)
        '
        'txt住所2_連絡先1
        '
        Me.txt住所2_連絡先1.Location = New System.Drawing.Point(650, 48)
        Me.txt住所2_連絡先1.Size = New System.Drawing.Size(300, 23)
        Me.txt住所2_連絡先1.Name = "txt住所2_連絡先1"
        Me.txt住所2_連絡先1.Tag = "連絡先1_住所2,varchar,50"
        Me.grp連絡先1.Controls.Add(Me.txt住所2_連絡先1)
        '
        'tel連絡先1_TEL
        '
        Me.tel連絡先1_TEL.Location = New System.Drawing.Point(10, 78)
        Me.tel連絡先1_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先1_TEL.Name = "tel連絡先1_TEL"
        Me.tel連絡先1_TEL.Tag = "連絡先1_TEL,varchar,20"
        Me.grp連絡先1.Controls.Add(Me.tel連絡先1_TEL)
        '
        'tel連絡先1_携帯
        '
        Me.tel連絡先1_携帯.Location = New System.Drawing.Point(140, 78)
        Me.tel連絡先1_携帯.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先1_携帯.Name = "tel連絡先1_携帯"
        Me.tel連絡先1_携帯.Tag = "連絡先1_携帯,varchar,20"
        Me.grp連絡先1.Controls.Add(Me.tel連絡先1_携帯)
        '
        'tel連絡先1_FAX
        '
        Me.tel連絡先1_FAX.Location = New System.Drawing.Point(270, 78)
        Me.tel連絡先1_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先1_FAX.Name = "tel連絡先1_FAX"
        Me.tel連絡先1_FAX.Tag = "連絡先1_FAX,varchar,20"
        Me.grp連絡先1.Controls.Add(Me.tel連絡先1_FAX)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(400, 78)
        Me.TextBox8.Size = New System.Drawing.Size(250, 23)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "連絡先1_EMail,varchar,100"
        Me.grp連絡先1.Controls.Add(Me.TextBox8)
        '
        'btnEmail_連絡先1
        '
        Me.btnEmail_連絡先1.Location = New System.Drawing.Point(655, 77)
        Me.btnEmail_連絡先1.Size = New System.Drawing.Size(40, 23)
        Me.btnEmail_連絡先1.Name = "btnEmail_連絡先1"
        Me.btnEmail_連絡先1.Text = "✉"
        Me.btnEmail_連絡先1.UseVisualStyleBackColor = True
        Me.grp連絡先1.Controls.Add(Me.btnEmail_連絡先1)
        '
        'grp連絡先2
        '
        Me.grp連絡先2.Location = New System.Drawing.Point(5, 140)
        Me.grp連絡先2.Size = New System.Drawing.Size(960, 130)
        Me.grp連絡先2.Name = "grp連絡先2"
        Me.grp連絡先2.Text = "連絡先2"
        Me.TabPage連絡先.Controls.Add(Me.grp連絡先2)
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(10, 20)
        Me.TextBox19.Size = New System.Drawing.Size(200, 23)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Tag = "連絡先2_氏名,varchar,30"
        Me.grp連絡先2.Controls.Add(Me.TextBox19)
        '
        'MyHistoryCombo7
        '
        Me.MyHistoryCombo7.Location = New System.Drawing.Point(220, 20)
        Me.MyHistoryCombo7.Size = New System.Drawing.Size(120, 22)
        Me.MyHistoryCombo7.Name = "MyHistoryCombo7"
        Me.MyHistoryCombo7.Tag = "連絡先2_関係,varchar,20"
        Me.grp連絡先2.Controls.Add(Me.MyHistoryCombo7)
        '
        'zip連絡先2
        '
        Me.zip連絡先2.Location = New System.Drawing.Point(10, 48)
        Me.zip連絡先2.Size = New System.Drawing.Size(90, 22)
        Me.zip連絡先2.Name = "zip連絡先2"
        Me.zip連絡先2.Tag = "連絡先2_郵便番号,varchar,8"
        Me.grp連絡先2.Controls.Add(Me.zip連絡先2)
        '
        'hist都道府県_連絡先2
        '
        Me.hist都道府県_連絡先2.Location = New System.Drawing.Point(105, 48)
        Me.hist都道府県_連絡先2.Size = New System.Drawing.Size(90, 22)
        Me.hist都道府県_連絡先2.Name = "hist都道府県_連絡先2"
        Me.hist都道府県_連絡先2.Tag = "連絡先2_都道府県,varchar,10"
        Me.grp連絡先2.Controls.Add(Me.hist都道府県_連絡先2)
        '
        'hist市区町村_連絡先2
        '
        Me.hist市区町村_連絡先2.Location = New System.Drawing.Point(200, 48)
        Me.hist市区町村_連絡先2.Size = New System.Drawing.Size(140, 22)
        Me.hist市区町村_連絡先2.Name = "hist市区町村_連絡先2"
        Me.hist市区町村_連絡先2.Tag = "連絡先2_市区町村,varchar,30"
        Me.grp連絡先2.Controls.Add(Me.hist市区町村_連絡先2)
        '
        'txt住所１_連絡先2
        '
        Me.txt住所１_連絡先2.Location = New System.Drawing.Point(345, 48)
        Me.txt住所１_連絡先2.Size = New System.Drawing.Size(300, 23)
        Me.txt住所１_連絡先2.Name = "txt住所１_連絡先2"
        Me.txt住所１_連絡先2.Tag = "連絡先2_住所,varchar,50"
        Me.grp連絡先2.Controls.Add(Me.txt住所１_連絡先2)
        '
        'txt住所2_連絡先2
        '
        Me.txt住所2_連絡先2.Location = New System.Drawing.Point(650, 48)
        Me.txt住所2_連絡先2.Size = New System.Drawing.Size(300, 23)
        Me.txt住所2_連絡先2.Name = "txt住所2_連絡先2"
        Me.txt住所2_連絡先2.Tag = "連絡先2_住所2,varchar,50"
        Me.grp連絡先2.Controls.Add(Me.txt住所2_連絡先2)
        '
        'tel連絡先2_TEL
        '
        Me.tel連絡先2_TEL.Location = New System.Drawing.Point(10, 78)
        Me.tel連絡先2_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先2_TEL.Name = "tel連絡先2_TEL"
        Me.tel連絡先2_TEL.Tag = "連絡先2_TEL,varchar,20"
        Me.grp連絡先2.Controls.Add(Me.tel連絡先2_TEL)
        '
        'tel連絡先2_携帯
        '
        Me.tel連絡先2_携帯.Location = New System.Drawing.Point(140, 78)
        Me.tel連絡先2_携帯.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先2_携帯.Name = "tel連絡先2_携帯"
        Me.tel連絡先2_携帯.Tag = "連絡先2_携帯,varchar,20"
        Me.grp連絡先2.Controls.Add(Me.tel連絡先2_携帯)
        '
        'tel連絡先2_FAX
        '
        Me.tel連絡先2_FAX.Location = New System.Drawing.Point(270, 78)
        Me.tel連絡先2_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先2_FAX.Name = "tel連絡先2_FAX"
        Me.tel連絡先2_FAX.Tag = "連絡先2_FAX,varchar,20"
        Me.grp連絡先2.Controls.Add(Me.tel連絡先2_FAX)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(400, 78)
        Me.TextBox10.Size = New System.Drawing.Size(250, 23)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "連絡先2_EMail,varchar,100"
        Me.grp連絡先2.Controls.Add(Me.TextBox10)
        '
        'btnEmail_連絡先2
        '
        Me.btnEmail_連絡先2.Location = New System.Drawing.Point(655, 77)
        Me.btnEmail_連絡先2.Size = New System.Drawing.Size(40, 23)
        Me.btnEmail_連絡先2.Name = "btnEmail_連絡先2"
        Me.btnEmail_連絡先2.Text = "✉"
        Me.btnEmail_連絡先2.UseVisualStyleBackColor = True
        Me.grp連絡先2.Controls.Add(Me.btnEmail_連絡先2)
        '
        'grp連絡先3
        '
        Me.grp連絡先3.Location = New System.Drawing.Point(5, 275)
        Me.grp連絡先3.Size = New System.Drawing.Size(960, 130)
        Me.grp連絡先3.Name = "grp連絡先3"
        Me.grp連絡先3.Text = "連絡先3"
        Me.TabPage連絡先.Controls.Add(Me.grp連絡先3)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(10, 20)
        Me.TextBox1.Size = New System.Drawing.Size(200, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "連絡先3_氏名,varchar,30"
        Me.grp連絡先3.Controls.Add(Me.TextBox1)
        '
        'MyHistoryCombo8
        '
        Me.MyHistoryCombo8.Location = New System.Drawing.Point(220, 20)
        Me.MyHistoryCombo8.Size = New System.Drawing.Size(120, 22)
        Me.MyHistoryCombo8.Name = "MyHistoryCombo8"
        Me.MyHistoryCombo8.Tag = "連絡先3_関係,varchar,20"
        Me.grp連絡先3.Controls.Add(Me.MyHistoryCombo8)
        '
        'zip連絡先3
        '
        Me.zip連絡先3.Location = New System.Drawing.Point(10, 48)
        Me.zip連絡先3.Size = New System.Drawing.Size(90, 22)
        Me.zip連絡先3.Name = "zip連絡先3"
        Me.zip連絡先3.Tag = "連絡先3_郵便番号,varchar,8"
        Me.grp連絡先3.Controls.Add(Me.zip連絡先3)
        '
        'hist都道府県_連絡先3
        '
        Me.hist都道府県_連絡先3.Location = New System.Drawing.Point(105, 48)
        Me.hist都道府県_連絡先3.Size = New System.Drawing.Size(90, 22)
        Me.hist都道府県_連絡先3.Name = "hist都道府県_連絡先3"
        Me.hist都道府県_連絡先3.Tag = "連絡先3_都道府県,varchar,10"
        Me.grp連絡先3.Controls.Add(Me.hist都道府県_連絡先3)
        '
        'hist市区町村_連絡先3
        '
        Me.hist市区町村_連絡先3.Location = New System.Drawing.Point(200, 48)
        Me.hist市区町村_連絡先3.Size = New System.Drawing.Size(140, 22)
        Me.hist市区町村_連絡先3.Name = "hist市区町村_連絡先3"
        Me.hist市区町村_連絡先3.Tag = "連絡先3_市区町村,varchar,30"
        Me.grp連絡先3.Controls.Add(Me.hist市区町村_連絡先3)
        '
        'txt住所１_連絡先3
        '
        Me.txt住所１_連絡先3.Location = New System.Drawing.Point(345, 48)
        Me.txt住所１_連絡先3.Size = New System.Drawing.Size(300, 23)
        Me.txt住所１_連絡先3.Name = "txt住所１_連絡先3"
        Me.txt住所１_連絡先3.Tag = "連絡先3_住所,varchar,50"
        Me.grp連絡先3.Controls.Add(Me.txt住所１_連絡先3)
        '
        'txt住所2_連絡先3
        '
        Me.txt住所2_連絡先3.Location = New System.Drawing.Point(650, 48)
        Me.txt住所2_連絡先3.Size = New System.Drawing.Size(300, 23)
        Me.txt住所2_連絡先3.Name = "txt住所2_連絡先3"
        Me.txt住所2_連絡先3.Tag = "連絡先3_住所2,varchar,50"
        Me.grp連絡先3.Controls.Add(Me.txt住所2_連絡先3)
        '
        'tel連絡先3_TEL
        '
        Me.tel連絡先3_TEL.Location = New System.Drawing.Point(10, 78)
        Me.tel連絡先3_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先3_TEL.Name = "tel連絡先3_TEL"
        Me.tel連絡先3_TEL.Tag = "連絡先3_TEL,varchar,20"
        Me.grp連絡先3.Controls.Add(Me.tel連絡先3_TEL)
        '
        'tel連絡先3_携帯
        '
        Me.tel連絡先3_携帯.Location = New System.Drawing.Point(140, 78)
        Me.tel連絡先3_携帯.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先3_携帯.Name = "tel連絡先3_携帯"
        Me.tel連絡先3_携帯.Tag = "連絡先3_携帯,varchar,20"
        Me.grp連絡先3.Controls.Add(Me.tel連絡先3_携帯)
        '
        'tel連絡先3_FAX
        '
        Me.tel連絡先3_FAX.Location = New System.Drawing.Point(270, 78)
        Me.tel連絡先3_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel連絡先3_FAX.Name = "tel連絡先3_FAX"
        Me.tel連絡先3_FAX.Tag = "連絡先3_FAX,varchar,20"
        Me.grp連絡先3.Controls.Add(Me.tel連絡先3_FAX)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(400, 78)
        Me.TextBox9.Size = New System.Drawing.Size(250, 23)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "連絡先3_EMail,varchar,100"
        Me.grp連絡先3.Controls.Add(Me.TextBox9)
        '
        'btnEmail_連絡先3
        '
        Me.btnEmail_連絡先3.Location = New System.Drawing.Point(655, 77)
        Me.btnEmail_連絡先3.Size = New System.Drawing.Size(40, 23)
        Me.btnEmail_連絡先3.Name = "btnEmail_連絡先3"
        Me.btnEmail_連絡先3.Text = "✉"
        Me.btnEmail_連絡先3.UseVisualStyleBackColor = True
        Me.grp連絡先3.Controls.Add(Me.btnEmail_連絡先3)
        '
        'lbl請求書送付先
        '
        Me.lbl請求書送付先.Location = New System.Drawing.Point(10, 415)
        Me.lbl請求書送付先.Size = New System.Drawing.Size(120, 23)
        Me.lbl請求書送付先.Name = "lbl請求書送付先"
        Me.lbl請求書送付先.Text = "請求書送付先"
        Me.lbl請求書送付先.AutoSize = True
        Me.TabPage連絡先.Controls.Add(Me.lbl請求書送付先)
        '
        'cmb請求書送付先
        '
        Me.cmb請求書送付先.Location = New System.Drawing.Point(100, 411)
        Me.cmb請求書送付先.Size = New System.Drawing.Size(150, 23)
        Me.cmb請求書送付先.Name = "cmb請求書送付先"
        Me.cmb請求書送付先.Tag = "請求書住所区分,varchar,20"
        Me.cmb請求書送付先.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage連絡先.Controls.Add(Me.cmb請求書送付先)
        '
        'lbl送付先指定_郵便番号
        '
        Me.lbl送付先指定_郵便番号.Location = New System.Drawing.Point(260, 415)
        Me.lbl送付先指定_郵便番号.Size = New System.Drawing.Size(100, 23)
        Me.lbl送付先指定_郵便番号.Name = "lbl送付先指定_郵便番号"
        Me.lbl送付先指定_郵便番号.Text = ""
        Me.TabPage連絡先.Controls.Add(Me.lbl送付先指定_郵便番号)
        '
        'lbl送付先指定_住所と氏名情報
        '
        Me.lbl送付先指定_住所と氏名情報.Location = New System.Drawing.Point(360, 415)
        Me.lbl送付先指定_住所と氏名情報.Size = New System.Drawing.Size(600, 23)
        Me.lbl送付先指定_住所と氏名情報.Name = "lbl送付先指定_住所と氏名情報"
        Me.lbl送付先指定_住所と氏名情報.Text = ""
        Me.TabPage連絡先.Controls.Add(Me.lbl送付先指定_住所と氏名情報)
        '
        'grp主治医
        '
        Me.grp主治医.Location = New System.Drawing.Point(5, 5)
        Me.grp主治医.Size = New System.Drawing.Size(960, 145)
        Me.grp主治医.Name = "grp主治医"
        Me.grp主治医.Text = "主治医"
        Me.TabPage医療.Controls.Add(Me.grp主治医)
        '
        'cmb主治医_病院名
        '
        Me.cmb主治医_病院名.Location = New System.Drawing.Point(10, 20)
        Me.cmb主治医_病院名.Size = New System.Drawing.Size(300, 23)
        Me.cmb主治医_病院名.Name = "cmb主治医_病院名"
        Me.cmb主治医_病院名.Tag = "主治医_病院名,varchar,50"
        Me.grp主治医.Controls.Add(Me.cmb主治医_病院名)
        '
        'txt主治医_科名
        '
        Me.txt主治医_科名.Location = New System.Drawing.Point(320, 20)
        Me.txt主治医_科名.Size = New System.Drawing.Size(150, 23)
        Me.txt主治医_科名.Name = "txt主治医_科名"
        Me.txt主治医_科名.Tag = "主治医_科名,varchar,30"
        Me.grp主治医.Controls.Add(Me.txt主治医_科名)
        '
        'txt主治医_氏名
        '
        Me.txt主治医_氏名.Location = New System.Drawing.Point(480, 20)
        Me.txt主治医_氏名.Size = New System.Drawing.Size(200, 23)
        Me.txt主治医_氏名.Name = "txt主治医_氏名"
        Me.txt主治医_氏名.Tag = "主治医_氏名,varchar,30"
        Me.grp主治医.Controls.Add(Me.txt主治医_氏名)
        '
        'zip主治医_
        '
        Me.zip主治医_.Location = New System.Drawing.Point(10, 50)
        Me.zip主治医_.Size = New System.Drawing.Size(90, 22)
        Me.zip主治医_.Name = "zip主治医_"
        Me.zip主治医_.Tag = "主治医_郵便番号,varchar,8"
        Me.grp主治医.Controls.Add(Me.zip主治医_)
        '
        'hist主治医_都道府県
        '
        Me.hist主治医_都道府県.Location = New System.Drawing.Point(105, 50)
        Me.hist主治医_都道府県.Size = New System.Drawing.Size(90, 22)
        Me.hist主治医_都道府県.Name = "hist主治医_都道府県"
        Me.hist主治医_都道府県.Tag = "主治医_都道府県,varchar,10"
        Me.grp主治医.Controls.Add(Me.hist主治医_都道府県)
        '
        'hist主治医_市区町村
        '
        Me.hist主治医_市区町村.Location = New System.Drawing.Point(200, 50)
        Me.hist主治医_市区町村.Size = New System.Drawing.Size(140, 22)
        Me.hist主治医_市区町村.Name = "hist主治医_市区町村"
        Me.hist主治医_市区町村.Tag = "主治医_市区町村,varchar,30"
        Me.grp主治医.Controls.Add(Me.hist主治医_市区町村)
        '
        'txt主治医_住所
        '
        Me.txt主治医_住所.Location = New System.Drawing.Point(345, 50)
        Me.txt主治医_住所.Size = New System.Drawing.Size(400, 23)
        Me.txt主治医_住所.Name = "txt主治医_住所"
        Me.txt主治医_住所.Tag = "主治医_住所,varchar,50"
        Me.grp主治医.Controls.Add(Me.txt主治医_住所)
        '
        'tel主治医_TEL
        '
        Me.tel主治医_TEL.Location = New System.Drawing.Point(10, 80)
        Me.tel主治医_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel主治医_TEL.Name = "tel主治医_TEL"
        Me.tel主治医_TEL.Tag = "主治医_TEL,varchar,20"
        Me.grp主治医.Controls.Add(Me.tel主治医_TEL)
        '
        'tel主治医_FAX
        '
        Me.tel主治医_FAX.Location = New System.Drawing.Point(140, 80)
        Me.tel主治医_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel主治医_FAX.Name = "tel主治医_FAX"
        Me.tel主治医_FAX.Tag = "主治医_FAX,varchar,20"
        Me.grp主治医.Controls.Add(Me.tel主治医_FAX)
        '
        'grp歯科医
        '
        Me.grp歯科医.Location = New System.Drawing.Point(5, 155)
        Me.grp歯科医.Size = New System.Drawing.Size(960, 145)
        Me.grp歯科医.Name = "grp歯科医"
        Me.grp歯科医.Text = "歯科医"
        Me.TabPage医療.Controls.Add(Me.grp歯科医)
        '
        'cmb歯科医_病院名
        '
        Me.cmb歯科医_病院名.Location = New System.Drawing.Point(10, 20)
        Me.cmb歯科医_病院名.Size = New System.Drawing.Size(300, 23)
        Me.cmb歯科医_病院名.Name = "cmb歯科医_病院名"
        Me.cmb歯科医_病院名.Tag = "歯科医_病院名,varchar,50"
        Me.grp歯科医.Controls.Add(Me.cmb歯科医_病院名)
        '
        'txt歯科医_科名
        '
        Me.txt歯科医_科名.Location = New System.Drawing.Point(320, 20)
        Me.txt歯科医_科名.Size = New System.Drawing.Size(150, 23)
        Me.txt歯科医_科名.Name = "txt歯科医_科名"
        Me.txt歯科医_科名.Tag = "歯科医_科名,varchar,30"
        Me.grp歯科医.Controls.Add(Me.txt歯科医_科名)
        '
        'txt歯科医_氏名
        '
        Me.txt歯科医_氏名.Location = New System.Drawing.Point(480, 20)
        Me.txt歯科医_氏名.Size = New System.Drawing.Size(200, 23)
        Me.txt歯科医_氏名.Name = "txt歯科医_氏名"
        Me.txt歯科医_氏名.Tag = "歯科医_氏名,varchar,30"
        Me.grp歯科医.Controls.Add(Me.txt歯科医_氏名)
        '
        'zip歯科医_
        '
        Me.zip歯科医_.Location = New System.Drawing.Point(10, 50)
        Me.zip歯科医_.Size = New System.Drawing.Size(90, 22)
        Me.zip歯科医_.Name = "zip歯科医_"
        Me.zip歯科医_.Tag = "歯科医_郵便番号,varchar,8"
        Me.grp歯科医.Controls.Add(Me.zip歯科医_)
        '
        'hist歯科医_都道府県
        '
        Me.hist歯科医_都道府県.Location = New System.Drawing.Point(105, 50)
        Me.hist歯科医_都道府県.Size = New System.Drawing.Size(90, 22)
        Me.hist歯科医_都道府県.Name = "hist歯科医_都道府県"
        Me.hist歯科医_都道府県.Tag = "歯科医_都道府県,varchar,10"
        Me.grp歯科医.Controls.Add(Me.hist歯科医_都道府県)
        '
        'hist歯科医_市区町村
        '
        Me.hist歯科医_市区町村.Location = New System.Drawing.Point(200, 50)
        Me.hist歯科医_市区町村.Size = New System.Drawing.Size(140, 22)
        Me.hist歯科医_市区町村.Name = "hist歯科医_市区町村"
        Me.hist歯科医_市区町村.Tag = "歯科医_市区町村,varchar,30"
        Me.grp歯科医.Controls.Add(Me.hist歯科医_市区町村)
        '
        'txt歯科医_住所
        '
        Me.txt歯科医_住所.Location = New System.Drawing.Point(345, 50)
        Me.txt歯科医_住所.Size = New System.Drawing.Size(400, 23)
        Me.txt歯科医_住所.Name = "txt歯科医_住所"
        Me.txt歯科医_住所.Tag = "歯科医_住所,varchar,50"
        Me.grp歯科医.Controls.Add(Me.txt歯科医_住所)
        '
        'tel歯科医_TEL
        '
        Me.tel歯科医_TEL.Location = New System.Drawing.Point(10, 80)
        Me.tel歯科医_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel歯科医_TEL.Name = "tel歯科医_TEL"
        Me.tel歯科医_TEL.Tag = "歯科医_TEL,varchar,20"
        Me.grp歯科医.Controls.Add(Me.tel歯科医_TEL)
        '
        'tel歯科医_FAX
        '
        Me.tel歯科医_FAX.Location = New System.Drawing.Point(140, 80)
        Me.tel歯科医_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel歯科医_FAX.Name = "tel歯科医_FAX"
        Me.tel歯科医_FAX.Tag = "歯科医_FAX,varchar,20"
        Me.grp歯科医.Controls.Add(Me.tel歯科医_FAX)
        '
        'grp医療情報3
        '
        Me.grp医療情報3.Location = New System.Drawing.Point(5, 305)
        Me.grp医療情報3.Size = New System.Drawing.Size(960, 145)
        Me.grp医療情報3.Name = "grp医療情報3"
        Me.grp医療情報3.Text = "医療情報3"
        Me.TabPage医療.Controls.Add(Me.grp医療情報3)
        '
        'cmb医療情報3_病院名
        '
        Me.cmb医療情報3_病院名.Location = New System.Drawing.Point(10, 20)
        Me.cmb医療情報3_病院名.Size = New System.Drawing.Size(300, 23)
        Me.cmb医療情報3_病院名.Name = "cmb医療情報3_病院名"
        Me.cmb医療情報3_病院名.Tag = "医療情報3_病院名,varchar,50"
        Me.grp医療情報3.Controls.Add(Me.cmb医療情報3_病院名)
        '
        'txt医療情報3_科名
        '
        Me.txt医療情報3_科名.Location = New System.Drawing.Point(320, 20)
        Me.txt医療情報3_科名.Size = New System.Drawing.Size(150, 23)
        Me.txt医療情報3_科名.Name = "txt医療情報3_科名"
        Me.txt医療情報3_科名.Tag = "医療情報3_科名,varchar,30"
        Me.grp医療情報3.Controls.Add(Me.txt医療情報3_科名)
        '
        'txt医療情報3_氏名
        '
        Me.txt医療情報3_氏名.Location = New System.Drawing.Point(480, 20)
        Me.txt医療情報3_氏名.Size = New System.Drawing.Size(200, 23)
        Me.txt医療情報3_氏名.Name = "txt医療情報3_氏名"
        Me.txt医療情報3_氏名.Tag = "医療情報3_氏名,varchar,30"
        Me.grp医療情報3.Controls.Add(Me.txt医療情報3_氏名)
        '
        'zip医療情報3_
        '
        Me.zip医療情報3_.Location = New System.Drawing.Point(10, 50)
        Me.zip医療情報3_.Size = New System.Drawing.Size(90, 22)
        Me.zip医療情報3_.Name = "zip医療情報3_"
        Me.zip医療情報3_.Tag = "医療情報3_郵便番号,varchar,8"
        Me.grp医療情報3.Controls.Add(Me.zip医療情報3_)
        '
        'hist医療情報3_都道府県
        '
        Me.hist医療情報3_都道府県.Location = New System.Drawing.Point(105, 50)
        Me.hist医療情報3_都道府県.Size = New System.Drawing.Size(90, 22)
        Me.hist医療情報3_都道府県.Name = "hist医療情報3_都道府県"
        Me.hist医療情報3_都道府県.Tag = "医療情報3_都道府県,varchar,10"
        Me.grp医療情報3.Controls.Add(Me.hist医療情報3_都道府県)
        '
        'hist医療情報3_市区町村
        '
        Me.hist医療情報3_市区町村.Location = New System.Drawing.Point(200, 50)
        Me.hist医療情報3_市区町村.Size = New System.Drawing.Size(140, 22)
        Me.hist医療情報3_市区町村.Name = "hist医療情報3_市区町村"
        Me.hist医療情報3_市区町村.Tag = "医療情報3_市区町村,varchar,30"
        Me.grp医療情報3.Controls.Add(Me.hist医療情報3_市区町村)
        '
        'txt医療情報3_住所
        '
        Me.txt医療情報3_住所.Location = New System.Drawing.Point(345, 50)
        Me.txt医療情報3_住所.Size = New System.Drawing.Size(400, 23)
        Me.txt医療情報3_住所.Name = "txt医療情報3_住所"
        Me.txt医療情報3_住所.Tag = "医療情報3_住所,varchar,50"
        Me.grp医療情報3.Controls.Add(Me.txt医療情報3_住所)
        '
        'tel医療情報3_TEL
        '
        Me.tel医療情報3_TEL.Location = New System.Drawing.Point(10, 80)
        Me.tel医療情報3_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel医療情報3_TEL.Name = "tel医療情報3_TEL"
        Me.tel医療情報3_TEL.Tag = "医療情報3_TEL,varchar,20"
        Me.grp医療情報3.Controls.Add(Me.tel医療情報3_TEL)
        '
        'tel医療情報3_FAX
        '
        Me.tel医療情報3_FAX.Location = New System.Drawing.Point(140, 80)
        Me.tel医療情報3_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel医療情報3_FAX.Name = "tel医療情報3_FAX"
        Me.tel医療情報3_FAX.Tag = "医療情報3_FAX,varchar,20"
        Me.grp医療情報3.Controls.Add(Me.tel医療情報3_FAX)
        '
        'grp薬局
        '
        Me.grp薬局.Location = New System.Drawing.Point(5, 455)
        Me.grp薬局.Size = New System.Drawing.Size(960, 145)
        Me.grp薬局.Name = "grp薬局"
        Me.grp薬局.Text = "薬局"
        Me.TabPage医療.Controls.Add(Me.grp薬局)
        '
        'cmb薬局名
        '
        Me.cmb薬局名.Location = New System.Drawing.Point(10, 20)
        Me.cmb薬局名.Size = New System.Drawing.Size(300, 23)
        Me.cmb薬局名.Name = "cmb薬局名"
        Me.cmb薬局名.Tag = "薬局_薬局名,varchar,50"
        Me.grp薬局.Controls.Add(Me.cmb薬局名)
        '
        'lbl薬局_
        '
        Me.lbl薬局_.Location = New System.Drawing.Point(320, 24)
        Me.lbl薬局_.Size = New System.Drawing.Size(120, 23)
        Me.lbl薬局_.Name = "lbl薬局_"
        Me.lbl薬局_.Text = ""
        Me.lbl薬局_.AutoSize = True
        Me.grp薬局.Controls.Add(Me.lbl薬局_)
        '
        'txt薬局_担当者名
        '
        Me.txt薬局_担当者名.Location = New System.Drawing.Point(480, 20)
        Me.txt薬局_担当者名.Size = New System.Drawing.Size(200, 23)
        Me.txt薬局_担当者名.Name = "txt薬局_担当者名"
        Me.txt薬局_担当者名.Tag = "薬局_担当者名,varchar,30"
        Me.grp薬局.Controls.Add(Me.txt薬局_担当者名)
        '
        'zip薬局_
        '
        Me.zip薬局_.Location = New System.Drawing.Point(10, 50)
        Me.zip薬局_.Size = New System.Drawing.Size(90, 22)
        Me.zip薬局_.Name = "zip薬局_"
        Me.zip薬局_.Tag = "薬局_郵便番号,varchar,8"
        Me.grp薬局.Controls.Add(Me.zip薬局_)
        '
        'hist薬局_都道府県
        '
        Me.hist薬局_都道府県.Location = New System.Drawing.Point(105, 50)
        Me.hist薬局_都道府県.Size = New System.Drawing.Size(90, 22)
        Me.hist薬局_都道府県.Name = "hist薬局_都道府県"
        Me.hist薬局_都道府県.Tag = "薬局_都道府県,varchar,10"
        Me.grp薬局.Controls.Add(Me.hist薬局_都道府県)
        '
        'hist薬局_市区町村
        '
        Me.hist薬局_市区町村.Location = New System.Drawing.Point(200, 50)
        Me.hist薬局_市区町村.Size = New System.Drawing.Size(140, 22)
        Me.hist薬局_市区町村.Name = "hist薬局_市区町村"
        Me.hist薬局_市区町村.Tag = "薬局_市区町村,varchar,30"
        Me.grp薬局.Controls.Add(Me.hist薬局_市区町村)
        '
        'txt薬局_住所
        '
        Me.txt薬局_住所.Location = New System.Drawing.Point(345, 50)
        Me.txt薬局_住所.Size = New System.Drawing.Size(400, 23)
        Me.txt薬局_住所.Name = "txt薬局_住所"
        Me.txt薬局_住所.Tag = "薬局_住所,varchar,50"
        Me.grp薬局.Controls.Add(Me.txt薬局_住所)
        '
        'tel薬局_TEL
        '
        Me.tel薬局_TEL.Location = New System.Drawing.Point(10, 80)
        Me.tel薬局_TEL.Size = New System.Drawing.Size(120, 22)
        Me.tel薬局_TEL.Name = "tel薬局_TEL"
        Me.tel薬局_TEL.Tag = "薬局_TEL,varchar,20"
        Me.grp薬局.Controls.Add(Me.tel薬局_TEL)
        '
        'tel薬局_FAX
        '
        Me.tel薬局_FAX.Location = New System.Drawing.Point(140, 80)
        Me.tel薬局_FAX.Size = New System.Drawing.Size(120, 22)
        Me.tel薬局_FAX.Name = "tel薬局_FAX"
        Me.tel薬局_FAX.Tag = "薬局_FAX,varchar,20"
        Me.grp薬局.Controls.Add(Me.tel薬局_FAX)
        '
        'grpお支払い方法
        '
        Me.grpお支払い方法.Location = New System.Drawing.Point(5, 5)
        Me.grpお支払い方法.Size = New System.Drawing.Size(960, 50)
        Me.grpお支払い方法.Name = "grpお支払い方法"
        Me.grpお支払い方法.Text = "お支払い方法"
        Me.TabPageお支払い.Controls.Add(Me.grpお支払い方法)
        '
        'radioお支払い方法_集金
        '
        Me.radioお支払い方法_集金.Location = New System.Drawing.Point(10, 20)
        Me.radioお支払い方法_集金.Size = New System.Drawing.Size(100, 23)
        Me.radioお支払い方法_集金.Name = "radioお支払い方法_集金"
        Me.radioお支払い方法_集金.Tag = "支払方法,varchar,20,現金集金"
        Me.radioお支払い方法_集金.Text = "現金集金"
        Me.radioお支払い方法_集金.UseVisualStyleBackColor = True
        Me.grpお支払い方法.Controls.Add(Me.radioお支払い方法_集金)
        '
        'radioお支払い方法_指定口座振込
        '
        Me.radioお支払い方法_指定口座振込.Location = New System.Drawing.Point(120, 20)
        Me.radioお支払い方法_指定口座振込.Size = New System.Drawing.Size(120, 23)
        Me.radioお支払い方法_指定口座振込.Name = "radioお支払い方法_指定口座振込"
        Me.radioお支払い方法_指定口座振込.Tag = "支払方法,varchar,20,指定口座振込"
        Me.radioお支払い方法_指定口座振込.Text = "指定口座振込"
        Me.radioお支払い方法_指定口座振込.UseVisualStyleBackColor = True
        Me.grpお支払い方法.Controls.Add(Me.radioお支払い方法_指定口座振込)
        '
        'radioお支払い方法_口座自動引落
        '
        Me.radioお支払い方法_口座自動引落.Location = New System.Drawing.Point(250, 20)
        Me.radioお支払い方法_口座自動引落.Size = New System.Drawing.Size(120, 23)
        Me.radioお支払い方法_口座自動引落.Name = "radioお支払い方法_口座自動引落"
        Me.radioお支払い方法_口座自動引落.Tag = "支払方法,varchar,20,口座自動引落"
        Me.radioお支払い方法_口座自動引落.Text = "口座自動引落"
        Me.radioお支払い方法_口座自動引落.UseVisualStyleBackColor = True
        Me.grpお支払い方法.Controls.Add(Me.radioお支払い方法_口座自動引落)
        '
        'radioお支払い方法_その他
        '
        Me.radioお支払い方法_その他.Location = New System.Drawing.Point(380, 20)
        Me.radioお支払い方法_その他.Size = New System.Drawing.Size(70, 23)
        Me.radioお支払い方法_その他.Name = "radioお支払い方法_その他"
        Me.radioお支払い方法_その他.Tag = "支払方法,varchar,20,その他"
        Me.radioお支払い方法_その他.Text = "その他"
        Me.radioお支払い方法_その他.UseVisualStyleBackColor = True
        Me.grpお支払い方法.Controls.Add(Me.radioお支払い方法_その他)
        '
        'histお支払い方法_その他
        '
        Me.histお支払い方法_その他.Location = New System.Drawing.Point(455, 18)
        Me.histお支払い方法_その他.Size = New System.Drawing.Size(250, 22)
        Me.histお支払い方法_その他.Name = "histお支払い方法_その他"
        Me.histお支払い方法_その他.Tag = "支払方法_その他,varchar,50"
        Me.grpお支払い方法.Controls.Add(Me.histお支払い方法_その他)
        '
        'btn設定のクリア
        '
        Me.btn設定のクリア.Location = New System.Drawing.Point(720, 17)
        Me.btn設定のクリア.Size = New System.Drawing.Size(120, 23)
        Me.btn設定のクリア.Name = "btn設定のクリア"
        Me.btn設定のクリア.Text = "設定のクリア"
        Me.btn設定のクリア.UseVisualStyleBackColor = True
        Me.grpお支払い方法.Controls.Add(Me.btn設定のクリア)
        '
        'MyButton1
        '
        Me.MyButton1.Location = New System.Drawing.Point(850, 17)
        Me.MyButton1.Size = New System.Drawing.Size(100, 24)
        Me.MyButton1.Name = "MyButton1"
        Me.MyButton1._My文字列 = "銀行マスター"
        Me.grpお支払い方法.Controls.Add(Me.MyButton1)
        '
        'zBase口座振替
        '
        Me.zBase口座振替.Location = New System.Drawing.Point(5, 60)
        Me.zBase口座振替.Size = New System.Drawing.Size(960, 200)
        Me.zBase口座振替.Name = "zBase口座振替"
        Me.TabPageお支払い.Controls.Add(Me.zBase口座振替)
        '
        'lbl銀行
        '
        Me.lbl銀行.Location = New System.Drawing.Point(10, 10)
        Me.lbl銀行.Size = New System.Drawing.Size(120, 23)
        Me.lbl銀行.Name = "lbl銀行"
        Me.lbl銀行.Text = "金融機関"
        Me.lbl銀行.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.lbl銀行)
        '
        'MyHistoryCombo4
        '
        Me.MyHistoryCombo4.Location = New System.Drawing.Point(80, 6)
        Me.MyHistoryCombo4.Size = New System.Drawing.Size(60, 22)
        Me.MyHistoryCombo4.Name = "MyHistoryCombo4"
        Me.MyHistoryCombo4.Tag = "引落とし銀行番号,varchar,4"
        Me.zBase口座振替.Controls.Add(Me.MyHistoryCombo4)
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(145, 6)
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(200, 22)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Tag = "引落とし銀行名,varchar,30"
        Me.zBase口座振替.Controls.Add(Me.MyHistoryCombo1)
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(350, 6)
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(200, 22)
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Tag = "引落とし銀行名_カナ,varchar,30"
        Me.zBase口座振替.Controls.Add(Me.MyHistoryCombo3)
        '
        'lbl支店
        '
        Me.lbl支店.Location = New System.Drawing.Point(10, 38)
        Me.lbl支店.Size = New System.Drawing.Size(120, 23)
        Me.lbl支店.Name = "lbl支店"
        Me.lbl支店.Text = "支店"
        Me.lbl支店.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.lbl支店)
        '
        'MyHistoryCombo6
        '
        Me.MyHistoryCombo6.Location = New System.Drawing.Point(80, 34)
        Me.MyHistoryCombo6.Size = New System.Drawing.Size(60, 22)
        Me.MyHistoryCombo6.Name = "MyHistoryCombo6"
        Me.MyHistoryCombo6.Tag = "引落とし銀行支店番号,varchar,3"
        Me.zBase口座振替.Controls.Add(Me.MyHistoryCombo6)
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(145, 34)
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(200, 22)
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Tag = "引落とし銀行支店名,varchar,30"
        Me.zBase口座振替.Controls.Add(Me.MyHistoryCombo2)
        '
        'MyHistoryCombo9
        '
        Me.MyHistoryCombo9.Location = New System.Drawing.Point(350, 34)
        Me.MyHistoryCombo9.Size = New System.Drawing.Size(200, 22)
        Me.MyHistoryCombo9.Name = "MyHistoryCombo9"
        Me.MyHistoryCombo9.Tag = "引落とし銀行支店名_カナ,varchar,30"
        Me.zBase口座振替.Controls.Add(Me.MyHistoryCombo9)
        '
        'lbl預金科目
        '
        Me.lbl預金科目.Location = New System.Drawing.Point(10, 66)
        Me.lbl預金科目.Size = New System.Drawing.Size(120, 23)
        Me.lbl預金科目.Name = "lbl預金科目"
        Me.lbl預金科目.Text = "預金科目"
        Me.lbl預金科目.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.lbl預金科目)
        '
        'cmb預金科目
        '
        Me.cmb預金科目.Location = New System.Drawing.Point(80, 62)
        Me.cmb預金科目.Size = New System.Drawing.Size(120, 23)
        Me.cmb預金科目.Name = "cmb預金科目"
        Me.cmb預金科目.Tag = "預金科目,varchar,10"
        Me.cmb預金科目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zBase口座振替.Controls.Add(Me.cmb預金科目)
        '
        'lbl口座番号
        '
        Me.lbl口座番号.Location = New System.Drawing.Point(210, 66)
        Me.lbl口座番号.Size = New System.Drawing.Size(120, 23)
        Me.lbl口座番号.Name = "lbl口座番号"
        Me.lbl口座番号.Text = "口座番号"
        Me.lbl口座番号.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.lbl口座番号)
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(270, 62)
        Me.TextBox15.Size = New System.Drawing.Size(80, 23)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "口座番号,varchar,7"
        Me.zBase口座振替.Controls.Add(Me.TextBox15)
        '
        'lbl預金者名
        '
        Me.lbl預金者名.Location = New System.Drawing.Point(10, 94)
        Me.lbl預金者名.Size = New System.Drawing.Size(120, 23)
        Me.lbl預金者名.Name = "lbl預金者名"
        Me.lbl預金者名.Text = "口座名義"
        Me.lbl預金者名.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.lbl預金者名)
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(80, 90)
        Me.TextBox16.Size = New System.Drawing.Size(200, 23)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "預金者名,varchar,30"
        Me.zBase口座振替.Controls.Add(Me.TextBox16)
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(290, 90)
        Me.TextBox20.Size = New System.Drawing.Size(200, 23)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Tag = "預金者名_カナ,varchar,30"
        Me.zBase口座振替.Controls.Add(Me.TextBox20)
        '
        'lbl期間
        '
        Me.lbl期間.Location = New System.Drawing.Point(10, 122)
        Me.lbl期間.Size = New System.Drawing.Size(120, 23)
        Me.lbl期間.Name = "lbl期間"
        Me.lbl期間.Text = "利用期間"
        Me.lbl期間.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.lbl期間)
        '
        'MyDate5
        '
        Me.MyDate5.Location = New System.Drawing.Point(80, 118)
        Me.MyDate5.Size = New System.Drawing.Size(130, 22)
        Me.MyDate5.Name = "MyDate5"
        Me.MyDate5.Tag = "口座振替_開始日,datetime"
        Me.zBase口座振替.Controls.Add(Me.MyDate5)
        '
        'MyDate6
        '
        Me.MyDate6.Location = New System.Drawing.Point(220, 118)
        Me.MyDate6.Size = New System.Drawing.Size(130, 22)
        Me.MyDate6.Name = "MyDate6"
        Me.MyDate6.Tag = "口座振替_終了日,datetime"
        Me.zBase口座振替.Controls.Add(Me.MyDate6)
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(10, 150)
        Me.Label62.Size = New System.Drawing.Size(120, 23)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "顧客番号"
        Me.Label62.AutoSize = True
        Me.zBase口座振替.Controls.Add(Me.Label62)
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(80, 146)
        Me.TextBox21.Size = New System.Drawing.Size(200, 23)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Tag = "顧客番号,varchar,20"
        Me.zBase口座振替.Controls.Add(Me.TextBox21)
        '
        'chk引落し必須項目チェックなし
        '
        Me.chk引落し必須項目チェックなし.Location = New System.Drawing.Point(300, 146)
        Me.chk引落し必須項目チェックなし.Size = New System.Drawing.Size(250, 23)
        Me.chk引落し必須項目チェックなし.Name = "chk引落し必須項目チェックなし"
        Me.chk引落し必須項目チェックなし.Tag = "引落し必須項目チェックなし,varchar,1"
        Me.chk引落し必須項目チェックなし.Text = "引落しの必須項目をチェックしない"
        Me.chk引落し必須項目チェックなし.UseVisualStyleBackColor = True
        Me.zBase口座振替.Controls.Add(Me.chk引落し必須項目チェックなし)
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox13.Size = New System.Drawing.Size(960, 220)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Text = "ご利用サービス"
        Me.TabPageサービス.Controls.Add(Me.GroupBox13)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton3.Size = New System.Drawing.Size(200, 23)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "全てのサービスを利用"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.RadioButton3)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(220, 20)
        Me.RadioButton4.Size = New System.Drawing.Size(200, 23)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "指定のサービスを利用"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.RadioButton4)
        '
        'chk種類11_訪問介護
        '
        Me.chk種類11_訪問介護.Location = New System.Drawing.Point(10, 48)
        Me.chk種類11_訪問介護.Size = New System.Drawing.Size(230, 23)
        Me.chk種類11_訪問介護.Name = "chk種類11_訪問介護"
        Me.chk種類11_訪問介護.Tag = "種類11_訪問介護,varchar,1"
        Me.chk種類11_訪問介護.Text = "訪問介護"
        Me.chk種類11_訪問介護.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類11_訪問介護)
        '
        'chk種類12_訪問入浴
        '
        Me.chk種類12_訪問入浴.Location = New System.Drawing.Point(245, 48)
        Me.chk種類12_訪問入浴.Size = New System.Drawing.Size(230, 23)
        Me.chk種類12_訪問入浴.Name = "chk種類12_訪問入浴"
        Me.chk種類12_訪問入浴.Tag = "種類12_訪問入浴,varchar,1"
        Me.chk種類12_訪問入浴.Text = "訪問入浴"
        Me.chk種類12_訪問入浴.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類12_訪問入浴)
        '
        'chk種類13_訪問看護
        '
        Me.chk種類13_訪問看護.Location = New System.Drawing.Point(480, 48)
        Me.chk種類13_訪問看護.Size = New System.Drawing.Size(230, 23)
        Me.chk種類13_訪問看護.Name = "chk種類13_訪問看護"
        Me.chk種類13_訪問看護.Tag = "種類13_訪問看護,varchar,1"
        Me.chk種類13_訪問看護.Text = "訪問看護"
        Me.chk種類13_訪問看護.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類13_訪問看護)
        '
        'chk種類14_訪問リハ
        '
        Me.chk種類14_訪問リハ.Location = New System.Drawing.Point(715, 48)
        Me.chk種類14_訪問リハ.Size = New System.Drawing.Size(230, 23)
        Me.chk種類14_訪問リハ.Name = "chk種類14_訪問リハ"
        Me.chk種類14_訪問リハ.Tag = "種類14_訪問リハ,varchar,1"
        Me.chk種類14_訪問リハ.Text = "訪問リハ"
        Me.chk種類14_訪問リハ.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類14_訪問リハ)
        '
        'chk種類15_通所介護
        '
        Me.chk種類15_通所介護.Location = New System.Drawing.Point(10, 74)
        Me.chk種類15_通所介護.Size = New System.Drawing.Size(230, 23)
        Me.chk種類15_通所介護.Name = "chk種類15_通所介護"
        Me.chk種類15_通所介護.Tag = "種類15_通所介護,varchar,1"
        Me.chk種類15_通所介護.Text = "通所介護"
        Me.chk種類15_通所介護.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類15_通所介護)
        '
        'chk種類16_通所リハ
        '
        Me.chk種類16_通所リハ.Location = New System.Drawing.Point(245, 74)
        Me.chk種類16_通所リハ.Size = New System.Drawing.Size(230, 23)
        Me.chk種類16_通所リハ.Name = "chk種類16_通所リハ"
        Me.chk種類16_通所リハ.Tag = "種類16_通所リハ,varchar,1"
        Me.chk種類16_通所リハ.Text = "通所リハ"
        Me.chk種類16_通所リハ.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類16_通所リハ)
        '
        'chk種類17_用具貸与
        '
        Me.chk種類17_用具貸与.Location = New System.Drawing.Point(480, 74)
        Me.chk種類17_用具貸与.Size = New System.Drawing.Size(230, 23)
        Me.chk種類17_用具貸与.Name = "chk種類17_用具貸与"
        Me.chk種類17_用具貸与.Tag = "種類17_用具貸与,varchar,1"
        Me.chk種類17_用具貸与.Text = "用具貸与"
        Me.chk種類17_用具貸与.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類17_用具貸与)
        '
        'chk種類21_短期生活
        '
        Me.chk種類21_短期生活.Location = New System.Drawing.Point(715, 74)
        Me.chk種類21_短期生活.Size = New System.Drawing.Size(230, 23)
        Me.chk種類21_短期生活.Name = "chk種類21_短期生活"
        Me.chk種類21_短期生活.Tag = "種類21_短期生活,varchar,1"
        Me.chk種類21_短期生活.Text = "短期生活"
        Me.chk種類21_短期生活.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類21_短期生活)
        '
        'chk種類22_短期老健
        '
        Me.chk種類22_短期老健.Location = New System.Drawing.Point(10, 100)
        Me.chk種類22_短期老健.Size = New System.Drawing.Size(230, 23)
        Me.chk種類22_短期老健.Name = "chk種類22_短期老健"
        Me.chk種類22_短期老健.Tag = "種類22_短期老健,varchar,1"
        Me.chk種類22_短期老健.Text = "短期老健"
        Me.chk種類22_短期老健.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類22_短期老健)
        '
        'chk種類23_短期医療
        '
        Me.chk種類23_短期医療.Location = New System.Drawing.Point(245, 100)
        Me.chk種類23_短期医療.Size = New System.Drawing.Size(230, 23)
        Me.chk種類23_短期医療.Name = "chk種類23_短期医療"
        Me.chk種類23_短期医療.Tag = "種類23_短期医療,varchar,1"
        Me.chk種類23_短期医療.Text = "短期医療"
        Me.chk種類23_短期医療.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類23_短期医療)
        '
        'chk種類31_療養指導
        '
        Me.chk種類31_療養指導.Location = New System.Drawing.Point(480, 100)
        Me.chk種類31_療養指導.Size = New System.Drawing.Size(230, 23)
        Me.chk種類31_療養指導.Name = "chk種類31_療養指導"
        Me.chk種類31_療養指導.Tag = "種類31_療養指導,varchar,1"
        Me.chk種類31_療養指導.Text = "療養指導"
        Me.chk種類31_療養指導.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類31_療養指導)
        '
        'chk種類32_痴呆共同
        '
        Me.chk種類32_痴呆共同.Location = New System.Drawing.Point(715, 100)
        Me.chk種類32_痴呆共同.Size = New System.Drawing.Size(230, 23)
        Me.chk種類32_痴呆共同.Name = "chk種類32_痴呆共同"
        Me.chk種類32_痴呆共同.Tag = "種類32_痴呆共同,varchar,1"
        Me.chk種類32_痴呆共同.Text = "痴呆共同"
        Me.chk種類32_痴呆共同.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類32_痴呆共同)
        '
        'chk種類33_特定施設
        '
        Me.chk種類33_特定施設.Location = New System.Drawing.Point(10, 126)
        Me.chk種類33_特定施設.Size = New System.Drawing.Size(230, 23)
        Me.chk種類33_特定施設.Name = "chk種類33_特定施設"
        Me.chk種類33_特定施設.Tag = "種類33_特定施設,varchar,1"
        Me.chk種類33_特定施設.Text = "特定施設"
        Me.chk種類33_特定施設.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類33_特定施設)
        '
        'chk種類43_サービス計画
        '
        Me.chk種類43_サービス計画.Location = New System.Drawing.Point(245, 126)
        Me.chk種類43_サービス計画.Size = New System.Drawing.Size(230, 23)
        Me.chk種類43_サービス計画.Name = "chk種類43_サービス計画"
        Me.chk種類43_サービス計画.Tag = "種類43_サービス計画,varchar,1"
        Me.chk種類43_サービス計画.Text = "サービス計画"
        Me.chk種類43_サービス計画.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類43_サービス計画)
        '
        'chk種類51_老人福祉施設
        '
        Me.chk種類51_老人福祉施設.Location = New System.Drawing.Point(480, 126)
        Me.chk種類51_老人福祉施設.Size = New System.Drawing.Size(230, 23)
        Me.chk種類51_老人福祉施設.Name = "chk種類51_老人福祉施設"
        Me.chk種類51_老人福祉施設.Tag = "種類51_老人福祉施設,varchar,1"
        Me.chk種類51_老人福祉施設.Text = "老人福祉施設"
        Me.chk種類51_老人福祉施設.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類51_老人福祉施設)
        '
        'chk種類52_老人保健施設
        '
        Me.chk種類52_老人保健施設.Location = New System.Drawing.Point(715, 126)
        Me.chk種類52_老人保健施設.Size = New System.Drawing.Size(230, 23)
        Me.chk種類52_老人保健施設.Name = "chk種類52_老人保健施設"
        Me.chk種類52_老人保健施設.Tag = "種類52_老人保健施設,varchar,1"
        Me.chk種類52_老人保健施設.Text = "老人保健施設"
        Me.chk種類52_老人保健施設.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類52_老人保健施設)
        '
        'chk種類53_療養医療施設
        '
        Me.chk種類53_療養医療施設.Location = New System.Drawing.Point(10, 152)
        Me.chk種類53_療養医療施設.Size = New System.Drawing.Size(230, 23)
        Me.chk種類53_療養医療施設.Name = "chk種類53_療養医療施設"
        Me.chk種類53_療養医療施設.Tag = "種類53_療養医療施設,varchar,1"
        Me.chk種類53_療養医療施設.Text = "療養医療施設"
        Me.chk種類53_療養医療施設.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類53_療養医療施設)
        '
        'chk種類71_地域密着夜間対応訪問介護
        '
        Me.chk種類71_地域密着夜間対応訪問介護.Location = New System.Drawing.Point(245, 152)
        Me.chk種類71_地域密着夜間対応訪問介護.Size = New System.Drawing.Size(230, 23)
        Me.chk種類71_地域密着夜間対応訪問介護.Name = "chk種類71_地域密着夜間対応訪問介護"
        Me.chk種類71_地域密着夜間対応訪問介護.Tag = "種類71_地域密着夜間対応訪問介護,varchar,1"
        Me.chk種類71_地域密着夜間対応訪問介護.Text = "地域密着夜間対応訪問介護"
        Me.chk種類71_地域密着夜間対応訪問介護.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類71_地域密着夜間対応訪問介護)
        '
        'chk種類72_地域密着通所介護
        '
        Me.chk種類72_地域密着通所介護.Location = New System.Drawing.Point(480, 152)
        Me.chk種類72_地域密着通所介護.Size = New System.Drawing.Size(230, 23)
        Me.chk種類72_地域密着通所介護.Name = "chk種類72_地域密着通所介護"
        Me.chk種類72_地域密着通所介護.Tag = "種類72_地域密着通所介護,varchar,1"
        Me.chk種類72_地域密着通所介護.Text = "地域密着通所介護"
        Me.chk種類72_地域密着通所介護.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類72_地域密着通所介護)
        '
        'chk種類73_小規模多機能
        '
        Me.chk種類73_小規模多機能.Location = New System.Drawing.Point(715, 152)
        Me.chk種類73_小規模多機能.Size = New System.Drawing.Size(230, 23)
        Me.chk種類73_小規模多機能.Name = "chk種類73_小規模多機能"
        Me.chk種類73_小規模多機能.Tag = "種類73_小規模多機能,varchar,1"
        Me.chk種類73_小規模多機能.Text = "小規模多機能"
        Me.chk種類73_小規模多機能.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類73_小規模多機能)
        '
        'chk種類76_定期巡回
        '
        Me.chk種類76_定期巡回.Location = New System.Drawing.Point(10, 178)
        Me.chk種類76_定期巡回.Size = New System.Drawing.Size(230, 23)
        Me.chk種類76_定期巡回.Name = "chk種類76_定期巡回"
        Me.chk種類76_定期巡回.Tag = "種類76_定期巡回,varchar,1"
        Me.chk種類76_定期巡回.Text = "定期巡回"
        Me.chk種類76_定期巡回.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類76_定期巡回)
        '
        'chk種類77_複合型サービス
        '
        Me.chk種類77_複合型サービス.Location = New System.Drawing.Point(245, 178)
        Me.chk種類77_複合型サービス.Size = New System.Drawing.Size(230, 23)
        Me.chk種類77_複合型サービス.Name = "chk種類77_複合型サービス"
        Me.chk種類77_複合型サービス.Tag = "種類77_複合型サービス,varchar,1"
        Me.chk種類77_複合型サービス.Text = "複合型サービス"
        Me.chk種類77_複合型サービス.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類77_複合型サービス)
        '
        'chk種類78_地域密着型通所介護
        '
        Me.chk種類78_地域密着型通所介護.Location = New System.Drawing.Point(480, 178)
        Me.chk種類78_地域密着型通所介護.Size = New System.Drawing.Size(230, 23)
        Me.chk種類78_地域密着型通所介護.Name = "chk種類78_地域密着型通所介護"
        Me.chk種類78_地域密着型通所介護.Tag = "種類78_地域密着型通所介護,varchar,1"
        Me.chk種類78_地域密着型通所介護.Text = "地域密着型通所介護"
        Me.chk種類78_地域密着型通所介護.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.chk種類78_地域密着型通所介護)
        '
        'lbl新規コード
        '
        Me.lbl新規コード.Location = New System.Drawing.Point(10, 14)
        Me.lbl新規コード.Size = New System.Drawing.Size(120, 23)
        Me.lbl新規コード.Name = "lbl新規コード"
        Me.lbl新規コード.Text = "統合利用者コード"
        Me.lbl新規コード.AutoSize = True
        Me.TabPage統合利用者コード.Controls.Add(Me.lbl新規コード)
        '
        'txt新規コード
        '
        Me.txt新規コード.Location = New System.Drawing.Point(120, 10)
        Me.txt新規コード.Size = New System.Drawing.Size(200, 23)
        Me.txt新規コード.Name = "txt新規コード"
        Me.txt新規コード.Tag = "新規コード,varchar,20"
        Me.TabPage統合利用者コード.Controls.Add(Me.txt新規コード)
        '
        'f利用者_基本画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Name = "f利用者_基本画面"
        Me.Text = "利用者基本情報"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規登録_TM As System.Windows.Forms.Button
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage基本 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage連絡先 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage医療 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageお支払い As System.Windows.Forms.TabPage
    Friend WithEvents TabPageサービス As System.Windows.Forms.TabPage
    Friend WithEvents TabPage統合利用者コード As System.Windows.Forms.TabPage
    Friend WithEvents grp氏名 As System.Windows.Forms.GroupBox
    Friend WithEvents txt姓 As System.Windows.Forms.TextBox
    Friend WithEvents txt名 As System.Windows.Forms.TextBox
    Friend WithEvents txt姓_かな As System.Windows.Forms.TextBox
    Friend WithEvents txt名_かな As System.Windows.Forms.TextBox
    Friend WithEvents lbl氏名 As System.Windows.Forms.Label
    Friend WithEvents lblふりがな As System.Windows.Forms.Label
    Friend WithEvents lbl生年月日 As System.Windows.Forms.Label
    Friend WithEvents date生年月日 As FirstCareV5.MyDate
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl担当者 As System.Windows.Forms.Label
    Friend WithEvents MyCombo職員情報1 As FirstCareV5.MyCombo職員情報
    Friend WithEvents lbl世帯類型 As System.Windows.Forms.Label
    Friend WithEvents cmb世帯類型 As System.Windows.Forms.ComboBox
    Friend WithEvents txt写真Key名 As System.Windows.Forms.TextBox
    Friend WithEvents MyImage1 As FirstCareV5.MyImage
    Friend WithEvents grp住所 As System.Windows.Forms.GroupBox
    Friend WithEvents zip本人 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_本人 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_本人 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_本人 As System.Windows.Forms.TextBox
    Friend WithEvents txt住所2_本人 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents btn施設住所から複写 As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl電話 As System.Windows.Forms.Label
    Friend WithEvents MyTel1 As FirstCareV5.MyTel
    Friend WithEvents lbl携帯 As System.Windows.Forms.Label
    Friend WithEvents MyTel2 As FirstCareV5.MyTel
    Friend WithEvents lblFAX As System.Windows.Forms.Label
    Friend WithEvents MyTel3 As FirstCareV5.MyTel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail_本人 As System.Windows.Forms.Button
    Friend WithEvents chk定期巡回の利用者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk旧措置入所者 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents grpサービス開始_中止情報 As System.Windows.Forms.GroupBox
    Friend WithEvents lblサービス開始日 As System.Windows.Forms.Label
    Friend WithEvents MyDate2 As FirstCareV5.MyDate
    Friend WithEvents lbl小規模系_開始日ガイダンス As System.Windows.Forms.Label
    Friend WithEvents lblサービス終了日 As System.Windows.Forms.Label
    Friend WithEvents dateサービス終了日 As FirstCareV5.MyDate
    Friend WithEvents cmbサービス終了理由 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl入所 As System.Windows.Forms.Label
    Friend WithEvents date施設入所_年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl退所 As System.Windows.Forms.Label
    Friend WithEvents date施設退所_年月日 As FirstCareV5.MyDate
    Friend WithEvents cmb退所後の状況 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl備考 As System.Windows.Forms.Label
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
    Friend WithEvents grp連絡先1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents MyHistoryCombo5 As FirstCareV5.MyHistoryCombo
    Friend WithEvents zip連絡先1 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_連絡先1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_連絡先1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_連絡先1 As System.Windows.Forms.TextBox
    Friend WithEvents txt住所2_連絡先1 As System.Windows.Forms.TextBox
    Friend WithEvents tel連絡先1_TEL As FirstCareV5.MyTel
    Friend WithEvents tel連絡先1_携帯 As FirstCareV5.MyTel
    Friend WithEvents tel連絡先1_FAX As FirstCareV5.MyTel
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail_連絡先1 As System.Windows.Forms.Button
    Friend WithEvents grp連絡先2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents MyHistoryCombo7 As FirstCareV5.MyHistoryCombo
    Friend WithEvents zip連絡先2 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_連絡先2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_連絡先2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_連絡先2 As System.Windows.Forms.TextBox
    Friend WithEvents txt住所2_連絡先2 As System.Windows.Forms.TextBox
    Friend WithEvents tel連絡先2_TEL As FirstCareV5.MyTel
    Friend WithEvents tel連絡先2_携帯 As FirstCareV5.MyTel
    Friend WithEvents tel連絡先2_FAX As FirstCareV5.MyTel
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail_連絡先2 As System.Windows.Forms.Button
    Friend WithEvents grp連絡先3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MyHistoryCombo8 As FirstCareV5.MyHistoryCombo
    Friend WithEvents zip連絡先3 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_連絡先3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_連絡先3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１_連絡先3 As System.Windows.Forms.TextBox
    Friend WithEvents txt住所2_連絡先3 As System.Windows.Forms.TextBox
    Friend WithEvents tel連絡先3_TEL As FirstCareV5.MyTel
    Friend WithEvents tel連絡先3_携帯 As FirstCareV5.MyTel
    Friend WithEvents tel連絡先3_FAX As FirstCareV5.MyTel
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail_連絡先3 As System.Windows.Forms.Button
    Friend WithEvents lbl請求書送付先 As System.Windows.Forms.Label
    Friend WithEvents cmb請求書送付先 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl送付先指定_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents lbl送付先指定_住所と氏名情報 As System.Windows.Forms.Label
    Friend WithEvents grp主治医 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb主治医_病院名 As System.Windows.Forms.ComboBox
    Friend WithEvents txt主治医_科名 As System.Windows.Forms.TextBox
    Friend WithEvents txt主治医_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents zip主治医_ As FirstCareV5.MyYubin
    Friend WithEvents hist主治医_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist主治医_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt主治医_住所 As System.Windows.Forms.TextBox
    Friend WithEvents tel主治医_TEL As FirstCareV5.MyTel
    Friend WithEvents tel主治医_FAX As FirstCareV5.MyTel
    Friend WithEvents grp歯科医 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb歯科医_病院名 As System.Windows.Forms.ComboBox
    Friend WithEvents txt歯科医_科名 As System.Windows.Forms.TextBox
    Friend WithEvents txt歯科医_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents zip歯科医_ As FirstCareV5.MyYubin
    Friend WithEvents hist歯科医_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist歯科医_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt歯科医_住所 As System.Windows.Forms.TextBox
    Friend WithEvents tel歯科医_TEL As FirstCareV5.MyTel
    Friend WithEvents tel歯科医_FAX As FirstCareV5.MyTel
    Friend WithEvents grp医療情報3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb医療情報3_病院名 As System.Windows.Forms.ComboBox
    Friend WithEvents txt医療情報3_科名 As System.Windows.Forms.TextBox
    Friend WithEvents txt医療情報3_氏名 As System.Windows.Forms.TextBox
    Friend WithEvents zip医療情報3_ As FirstCareV5.MyYubin
    Friend WithEvents hist医療情報3_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist医療情報3_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt医療情報3_住所 As System.Windows.Forms.TextBox
    Friend WithEvents tel医療情報3_TEL As FirstCareV5.MyTel
    Friend WithEvents tel医療情報3_FAX As FirstCareV5.MyTel
    Friend WithEvents grp薬局 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb薬局名 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl薬局_ As System.Windows.Forms.Label
    Friend WithEvents txt薬局_担当者名 As System.Windows.Forms.TextBox
    Friend WithEvents zip薬局_ As FirstCareV5.MyYubin
    Friend WithEvents hist薬局_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist薬局_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt薬局_住所 As System.Windows.Forms.TextBox
    Friend WithEvents tel薬局_TEL As FirstCareV5.MyTel
    Friend WithEvents tel薬局_FAX As FirstCareV5.MyTel
    Friend WithEvents grpお支払い方法 As System.Windows.Forms.GroupBox
    Friend WithEvents radioお支払い方法_集金 As System.Windows.Forms.RadioButton
    Friend WithEvents radioお支払い方法_指定口座振込 As System.Windows.Forms.RadioButton
    Friend WithEvents radioお支払い方法_口座自動引落 As System.Windows.Forms.RadioButton
    Friend WithEvents radioお支払い方法_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents histお支払い方法_その他 As FirstCareV5.MyHistoryCombo
    Friend WithEvents btn設定のクリア As System.Windows.Forms.Button
    Friend WithEvents MyButton1 As FirstCareV5.MyButton
    Friend WithEvents zBase口座振替 As System.Windows.Forms.Panel
    Friend WithEvents lbl銀行 As System.Windows.Forms.Label
    Friend WithEvents MyHistoryCombo4 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl支店 As System.Windows.Forms.Label
    Friend WithEvents MyHistoryCombo6 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo9 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl預金科目 As System.Windows.Forms.Label
    Friend WithEvents cmb預金科目 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl口座番号 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents lbl預金者名 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents lbl期間 As System.Windows.Forms.Label
    Friend WithEvents MyDate5 As FirstCareV5.MyDate
    Friend WithEvents MyDate6 As FirstCareV5.MyDate
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents chk引落し必須項目チェックなし As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents chk種類11_訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類12_訪問入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類13_訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類14_訪問リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類15_通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類16_通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類17_用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類21_短期生活 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類22_短期老健 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類23_短期医療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類31_療養指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類32_痴呆共同 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類33_特定施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類43_サービス計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類51_老人福祉施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類52_老人保健施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類53_療養医療施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類71_地域密着夜間対応訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類72_地域密着通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類73_小規模多機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類76_定期巡回 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類77_複合型サービス As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類78_地域密着型通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl新規コード As System.Windows.Forms.Label
    Friend WithEvents txt新規コード As System.Windows.Forms.TextBox
End Class
