Partial Class fサービス計画_提供サービス計画書_福祉用具
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.grp福祉用具専門相談員 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Tab福祉用具計画書 = New System.Windows.Forms.TabControl()
        Me.Tab利用者情報 = New System.Windows.Forms.TabPage()
        Me.btn複写 = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmb支援事業所名 = New System.Windows.Forms.ComboBox()
        Me.cmb担当ケアマネ = New FirstCareV5.MyHistoryCombo()
        Me.lbl居宅介護支援事業所名 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.MyTel2 = New FirstCareV5.MyTel()
        Me.lblFAX = New System.Windows.Forms.Label()
        Me.hist市区町村_本人 = New FirstCareV5.MyHistoryCombo()
        Me.hist都道府県_本人 = New FirstCareV5.MyHistoryCombo()
        Me.zip本人 = New FirstCareV5.cMy郵便番号()
        Me.txt利用者_住所_番地以下 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MyTel1 = New FirstCareV5.MyTel()
        Me.lblTEL = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Date有効TO = New FirstCareV5.MyDate()
        Me.lbl介護度 = New System.Windows.Forms.Label()
        Me.Tab相談内容 = New System.Windows.Forms.TabPage()
        Me.cmb緊急_ご本人との続柄 = New FirstCareV5.MyHistoryCombo()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt相談者 = New System.Windows.Forms.TextBox()
        Me.txtケアマネジャーとの相談記録 = New System.Windows.Forms.TextBox()
        Me.lbl相談者 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl本人との続柄 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtご相談内容 = New System.Windows.Forms.TextBox()
        Me.lbl相談内容 = New System.Windows.Forms.Label()
        Me.dateケアマネジャーとの相談日 = New FirstCareV5.MyDate()
        Me.date相談日 = New FirstCareV5.MyDate()
        Me.Tab身体状況ADL = New System.Windows.Forms.TabPage()
        Me.pnl身体状況ADL = New System.Windows.Forms.Panel()
        Me.pnl身体状況_ADL_固定 = New System.Windows.Forms.Panel()
        Me.cmb身長_小数点第一位 = New System.Windows.Forms.ComboBox()
        Me.cmb体重_小数点第一位 = New System.Windows.Forms.ComboBox()
        Me.lbl日付 = New System.Windows.Forms.Label()
        Me.lbl体重 = New System.Windows.Forms.Label()
        Me.lblCM = New System.Windows.Forms.Label()
        Me.lblKg = New System.Windows.Forms.Label()
        Me.lbl身長 = New System.Windows.Forms.Label()
        Me.lbl現在 = New System.Windows.Forms.Label()
        Me.cmb体重 = New System.Windows.Forms.ComboBox()
        Me.lblDot2 = New System.Windows.Forms.Label()
        Me.cmb身長 = New System.Windows.Forms.ComboBox()
        Me.lblDot = New System.Windows.Forms.Label()
        Me.date身体状況ADL_現在日付_年月日 = New FirstCareV5.MyDate()
        Me.grp日常生活自立度判定基準 = New System.Windows.Forms.GroupBox()
        Me.cmb日常生活自立度_認知症_New = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmb日常生活自立度_障害_New = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt身体状況ADL_特記事項 = New System.Windows.Forms.TextBox()
        Me.lbl特記事項 = New System.Windows.Forms.Label()
        Me.txt身体状況ADL_視覚聴覚 = New System.Windows.Forms.TextBox()
        Me.lbl視覚聴覚 = New System.Windows.Forms.Label()
        Me.lbl意思の伝達 = New System.Windows.Forms.Label()
        Me.pnl意思の伝達 = New System.Windows.Forms.Panel()
        Me.MyRadioButton19 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton17 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton18 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton20 = New FirstCareV5.MyRadioButton()
        Me.lbl更衣 = New System.Windows.Forms.Label()
        Me.pnl更衣 = New System.Windows.Forms.Panel()
        Me.MyRadioButton15 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton13 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton14 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton16 = New FirstCareV5.MyRadioButton()
        Me.lbl食事 = New System.Windows.Forms.Label()
        Me.pnl食事 = New System.Windows.Forms.Panel()
        Me.MyRadioButton11 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton9 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton10 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton12 = New FirstCareV5.MyRadioButton()
        Me.lbl屋外歩行 = New System.Windows.Forms.Label()
        Me.pnl屋外歩行 = New System.Windows.Forms.Panel()
        Me.MyRadioButton7 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton5 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton6 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton8 = New FirstCareV5.MyRadioButton()
        Me.lbl屋内歩行 = New System.Windows.Forms.Label()
        Me.p_屋内歩行 = New System.Windows.Forms.Panel()
        Me.MyRadioButton3 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton1 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton2 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton4 = New FirstCareV5.MyRadioButton()
        Me.lbl歩行 = New System.Windows.Forms.Label()
        Me.p_歩行 = New System.Windows.Forms.Panel()
        Me.rb_歩行_一部介助 = New FirstCareV5.MyRadioButton()
        Me.RadioButton10 = New FirstCareV5.MyRadioButton()
        Me.RadioButton11 = New FirstCareV5.MyRadioButton()
        Me.RadioButton12 = New FirstCareV5.MyRadioButton()
        Me.p_立ち上がり = New System.Windows.Forms.Panel()
        Me.rb_立ち上がり_一部介助 = New FirstCareV5.MyRadioButton()
        Me.RadioButton7 = New FirstCareV5.MyRadioButton()
        Me.RadioButton8 = New FirstCareV5.MyRadioButton()
        Me.RadioButton9 = New FirstCareV5.MyRadioButton()
        Me.lbl移乗 = New System.Windows.Forms.Label()
        Me.lbl立ち上がり = New System.Windows.Forms.Label()
        Me.txt身体状況ADL_麻痺 = New System.Windows.Forms.TextBox()
        Me.p_移乗 = New System.Windows.Forms.Panel()
        Me.RadioButton28 = New FirstCareV5.MyRadioButton()
        Me.RadioButton13 = New FirstCareV5.MyRadioButton()
        Me.RadioButton14 = New FirstCareV5.MyRadioButton()
        Me.RadioButton15 = New FirstCareV5.MyRadioButton()
        Me.lbl麻痺 = New System.Windows.Forms.Label()
        Me.p_起き上がり = New System.Windows.Forms.Panel()
        Me.rb_起き上がり_一部介助 = New FirstCareV5.MyRadioButton()
        Me.RadioButton4 = New FirstCareV5.MyRadioButton()
        Me.RadioButton5 = New FirstCareV5.MyRadioButton()
        Me.RadioButton6 = New FirstCareV5.MyRadioButton()
        Me.lbl座位 = New System.Windows.Forms.Label()
        Me.txt身体状況ADL_疾病 = New System.Windows.Forms.TextBox()
        Me.lbl起き上がり = New System.Windows.Forms.Label()
        Me.lbl疾病 = New System.Windows.Forms.Label()
        Me.lbl移動 = New System.Windows.Forms.Label()
        Me.p_寝返り = New System.Windows.Forms.Panel()
        Me.rb_寝返り_一部介助 = New FirstCareV5.MyRadioButton()
        Me.RadioButton3 = New FirstCareV5.MyRadioButton()
        Me.RadioButton33 = New FirstCareV5.MyRadioButton()
        Me.RadioButton36 = New FirstCareV5.MyRadioButton()
        Me.txt身体状況ADL_その他 = New System.Windows.Forms.TextBox()
        Me.lbl排泄 = New System.Windows.Forms.Label()
        Me.lbl寝返り = New System.Windows.Forms.Label()
        Me.lblその他 = New System.Windows.Forms.Label()
        Me.lbl入浴 = New System.Windows.Forms.Label()
        Me.p_入浴 = New System.Windows.Forms.Panel()
        Me.RadioButton29 = New FirstCareV5.MyRadioButton()
        Me.RadioButton30 = New FirstCareV5.MyRadioButton()
        Me.RadioButton31 = New FirstCareV5.MyRadioButton()
        Me.RadioButton32 = New FirstCareV5.MyRadioButton()
        Me.p_座位 = New System.Windows.Forms.Panel()
        Me.RadioButton16 = New FirstCareV5.MyRadioButton()
        Me.RadioButton17 = New FirstCareV5.MyRadioButton()
        Me.RadioButton18 = New FirstCareV5.MyRadioButton()
        Me.RadioButton19 = New FirstCareV5.MyRadioButton()
        Me.p_排泄 = New System.Windows.Forms.Panel()
        Me.RadioButton24 = New FirstCareV5.MyRadioButton()
        Me.RadioButton25 = New FirstCareV5.MyRadioButton()
        Me.RadioButton26 = New FirstCareV5.MyRadioButton()
        Me.RadioButton27 = New FirstCareV5.MyRadioButton()
        Me.p_移動 = New System.Windows.Forms.Panel()
        Me.RadioButton20 = New FirstCareV5.MyRadioButton()
        Me.RadioButton21 = New FirstCareV5.MyRadioButton()
        Me.RadioButton22 = New FirstCareV5.MyRadioButton()
        Me.RadioButton23 = New FirstCareV5.MyRadioButton()
        Me.Tab介護環境 = New System.Windows.Forms.TabPage()
        Me.gb_本人の気持ち = New System.Windows.Forms.GroupBox()
        Me.p_本人の気持ち = New System.Windows.Forms.Panel()
        Me.RadioButton37 = New FirstCareV5.MyRadioButton()
        Me.RadioButton38 = New FirstCareV5.MyRadioButton()
        Me.RadioButton39 = New FirstCareV5.MyRadioButton()
        Me.txtご本人の気持ち_内容 = New System.Windows.Forms.TextBox()
        Me.gb_特記事項 = New System.Windows.Forms.GroupBox()
        Me.lbl特記事項_注意 = New System.Windows.Forms.Label()
        Me.txt特記事項 = New System.Windows.Forms.TextBox()
        Me.grp他のサービス利用状況 = New System.Windows.Forms.GroupBox()
        Me.cmb他のサービス利用状況8 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況4 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況7 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況3 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況6 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況2 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況5 = New FirstCareV5.MyHistoryCombo()
        Me.cmb他のサービス利用状況1 = New FirstCareV5.MyHistoryCombo()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.gb_利用福祉用具 = New System.Windows.Forms.GroupBox()
        Me.txt利用している福祉用具 = New System.Windows.Forms.TextBox()
        Me.gb_自立度 = New System.Windows.Forms.GroupBox()
        Me.cmb日常生活自立度_認知症 = New System.Windows.Forms.ComboBox()
        Me.cmb日常生活自立度_障害 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.gb_家族主介護者 = New System.Windows.Forms.GroupBox()
        Me.txt家族構成_主介護者 = New System.Windows.Forms.TextBox()
        Me.Tab意欲意向 = New System.Windows.Forms.TabPage()
        Me.gb_利用者の意欲意向 = New System.Windows.Forms.GroupBox()
        Me.p_本人の気持ち_new = New System.Windows.Forms.Panel()
        Me.MyRadioButton25 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton27 = New FirstCareV5.MyRadioButton()
        Me.txt_意欲意向_ご本人の気持ち_内容 = New System.Windows.Forms.TextBox()
        Me.Tab居宅サービス計画 = New System.Windows.Forms.TabPage()
        Me.gb_生活全般の解決すべき課題 = New System.Windows.Forms.GroupBox()
        Me.txt生活全般の解決すべき課題 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txt総合的な援助方針 = New System.Windows.Forms.TextBox()
        Me.gp_居住サービス計画_本人家族生活意向 = New System.Windows.Forms.GroupBox()
        Me.txt生活に対する意向_ご家族 = New System.Windows.Forms.TextBox()
        Me.lbl居住サービス計画_家族 = New System.Windows.Forms.Label()
        Me.txt生活に対する意向_ご本人 = New System.Windows.Forms.TextBox()
        Me.lbl居住サービス計画_本人 = New System.Windows.Forms.Label()
        Me.Tab住環境 = New System.Windows.Forms.TabPage()
        Me.p_エレベーター有無 = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.rdoエレベーター無 = New FirstCareV5.MyRadioButton()
        Me.rdoエレベーター有 = New FirstCareV5.MyRadioButton()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.p_住居 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Txt階数 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Rdo集合住宅 = New FirstCareV5.MyRadioButton()
        Me.Rdo戸館 = New FirstCareV5.MyRadioButton()
        Me.txt住環境_備考 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Tab必要な理由 = New System.Windows.Forms.TabPage()
        Me.pnl必要な理由 = New System.Windows.Forms.Panel()
        Me.btn必要な理由_下へ移動 = New System.Windows.Forms.Button()
        Me.tlp福祉用具が必要な理由Header = New System.Windows.Forms.Panel()
        Me.pnl必要な理由_必要な理由 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.btn必要な理由_行削除 = New System.Windows.Forms.Button()
        Me.Pnl福祉用具が必要な理由一覧 = New System.Windows.Forms.Panel()
        Me.Tbl福祉用具が必要な理由一覧 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn必要な理由_上へ移動 = New System.Windows.Forms.Button()
        Me.btn必要な理由_行追加 = New System.Windows.Forms.Button()
        Me.Tab提案福祉用具 = New System.Windows.Forms.TabPage()
        Me.pnl提案福祉用具 = New System.Windows.Forms.Panel()
        Me.lbl提案福祉用具の注意点 = New System.Windows.Forms.Label()
        Me.tlp提案福祉用具Header = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_補記 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_品目選択 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_採否 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_説明方法 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_全国平均貸与価格 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_コード = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_種目 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_貸与価格 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_提案する理由 = New System.Windows.Forms.Label()
        Me.pnl提案福祉用具_提案品目 = New System.Windows.Forms.Label()
        Me.Pnl提案福祉用具一覧 = New System.Windows.Forms.Panel()
        Me.Tbl提案福祉用具一覧 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn提案福祉用具_行追加 = New System.Windows.Forms.Button()
        Me.btn提案福祉用具_上へ移動 = New System.Windows.Forms.Button()
        Me.btn提案福祉用具_下へ移動 = New System.Windows.Forms.Button()
        Me.btn提案福祉用具_行削除 = New System.Windows.Forms.Button()
        Me.Tab課題目標 = New System.Windows.Forms.TabPage()
        Me.pnl課題目標 = New System.Windows.Forms.Panel()
        Me.tlp課題目標Header = New System.Windows.Forms.Panel()
        Me.pnl課題目標_課題 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnl課題目標_福祉用具利用目標 = New System.Windows.Forms.Label()
        Me.pnl課題目標_達成状況詳細 = New System.Windows.Forms.Label()
        Me.pnl課題目標_達成度 = New System.Windows.Forms.Label()
        Me.pnl課題目標_目標達成状況 = New System.Windows.Forms.Label()
        Me.Pnl課題と目標一覧 = New System.Windows.Forms.Panel()
        Me.Tbl課題と目標一覧 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn課題目標_行追加 = New System.Windows.Forms.Button()
        Me.btn課題目標_上へ移動 = New System.Windows.Forms.Button()
        Me.btn課題目標_下へ移動 = New System.Windows.Forms.Button()
        Me.btn課題目標_行削除 = New System.Windows.Forms.Button()
        Me.Tab選定福祉用具 = New System.Windows.Forms.TabPage()
        Me.lbl選定福祉用具の注意点 = New System.Windows.Forms.Label()
        Me.Btn提案福祉用具取り込み = New System.Windows.Forms.Button()
        Me.tlp選定福祉用具Header = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btn下移動 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.btn上移動 = New System.Windows.Forms.Button()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.Pnl選定福祉用具一覧 = New System.Windows.Forms.Panel()
        Me.Tbl選定福祉用具一覧 = New System.Windows.Forms.TableLayoutPanel()
        Me.grp納入予定日 = New System.Windows.Forms.GroupBox()
        Me.date納入予定日 = New FirstCareV5.MyDate()
        Me.Btn最新の予定からの複写 = New System.Windows.Forms.Button()
        Me.Tab福祉用具利用目標 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt福祉用具利用目標 = New System.Windows.Forms.TextBox()
        Me.Tab留意点 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt留意点 = New System.Windows.Forms.TextBox()
        Me.txt留意事項_New = New System.Windows.Forms.TextBox()
        Me.Tabモニタリング = New System.Windows.Forms.TabPage()
        Me.dateモニタリング実施日 = New FirstCareV5.MyDate()
        Me.date次回実施予定日 = New FirstCareV5.MyDate()
        Me.date前回実施日 = New FirstCareV5.MyDate()
        Me.p_見直しの必要性 = New System.Windows.Forms.Panel()
        Me.MyRadioButton36 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton37 = New FirstCareV5.MyRadioButton()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txt介護環境2の変化 = New System.Windows.Forms.TextBox()
        Me.p_介護環境2の変化 = New System.Windows.Forms.Panel()
        Me.MyRadioButton34 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton35 = New FirstCareV5.MyRadioButton()
        Me.p_介護環境1の変化 = New System.Windows.Forms.Panel()
        Me.MyRadioButton32 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton33 = New FirstCareV5.MyRadioButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt意欲意向等の変化 = New System.Windows.Forms.TextBox()
        Me.p_意欲意向等の変化 = New System.Windows.Forms.Panel()
        Me.MyRadioButton30 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton31 = New FirstCareV5.MyRadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.p_身体状況ADLの変化 = New System.Windows.Forms.Panel()
        Me.MyRadioButton22 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton29 = New FirstCareV5.MyRadioButton()
        Me.txt介護環境1の変化 = New System.Windows.Forms.TextBox()
        Me.txt身体状況ADLの変化 = New System.Windows.Forms.TextBox()
        Me.txt見直しの必要性 = New System.Windows.Forms.TextBox()
        Me.p_確認手段 = New System.Windows.Forms.Panel()
        Me.MyRadioButton26 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton28 = New FirstCareV5.MyRadioButton()
        Me.p_お話を伺った人 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Rdo他 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton23 = New FirstCareV5.MyRadioButton()
        Me.MyRadioButton24 = New FirstCareV5.MyRadioButton()
        Me.txtお話を伺った人他 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grp説明日 = New System.Windows.Forms.GroupBox()
        Me.Date説明日 = New FirstCareV5.MyDate()
        Me.grp説明担当者名 = New System.Windows.Forms.GroupBox()
        Me.cmb説明担当者名 = New System.Windows.Forms.ComboBox()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.lblTitle3 = New System.Windows.Forms.Label()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.gb基準年月 = New System.Windows.Forms.GroupBox()
        Me.cmb福祉用具基準年月 = New System.Windows.Forms.ComboBox()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.grp福祉用具専門相談員.SuspendLayout()
        Me.Tab福祉用具計画書.SuspendLayout()
        Me.Tab利用者情報.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Tab相談内容.SuspendLayout()
        Me.Tab身体状況ADL.SuspendLayout()
        Me.pnl身体状況ADL.SuspendLayout()
        Me.pnl身体状況_ADL_固定.SuspendLayout()
        Me.grp日常生活自立度判定基準.SuspendLayout()
        Me.pnl意思の伝達.SuspendLayout()
        Me.pnl更衣.SuspendLayout()
        Me.pnl食事.SuspendLayout()
        Me.pnl屋外歩行.SuspendLayout()
        Me.p_屋内歩行.SuspendLayout()
        Me.p_歩行.SuspendLayout()
        Me.p_立ち上がり.SuspendLayout()
        Me.p_移乗.SuspendLayout()
        Me.p_起き上がり.SuspendLayout()
        Me.p_寝返り.SuspendLayout()
        Me.p_入浴.SuspendLayout()
        Me.p_座位.SuspendLayout()
        Me.p_排泄.SuspendLayout()
        Me.p_移動.SuspendLayout()
        Me.Tab介護環境.SuspendLayout()
        Me.gb_本人の気持ち.SuspendLayout()
        Me.p_本人の気持ち.SuspendLayout()
        Me.gb_特記事項.SuspendLayout()
        Me.grp他のサービス利用状況.SuspendLayout()
        Me.gb_利用福祉用具.SuspendLayout()
        Me.gb_自立度.SuspendLayout()
        Me.gb_家族主介護者.SuspendLayout()
        Me.Tab意欲意向.SuspendLayout()
        Me.gb_利用者の意欲意向.SuspendLayout()
        Me.p_本人の気持ち_new.SuspendLayout()
        Me.Tab居宅サービス計画.SuspendLayout()
        Me.gb_生活全般の解決すべき課題.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gp_居住サービス計画_本人家族生活意向.SuspendLayout()
        Me.Tab住環境.SuspendLayout()
        Me.p_エレベーター有無.SuspendLayout()
        Me.p_住居.SuspendLayout()
        Me.Tab必要な理由.SuspendLayout()
        Me.pnl必要な理由.SuspendLayout()
        Me.tlp福祉用具が必要な理由Header.SuspendLayout()
        Me.Pnl福祉用具が必要な理由一覧.SuspendLayout()
        Me.Tab提案福祉用具.SuspendLayout()
        Me.pnl提案福祉用具.SuspendLayout()
        Me.tlp提案福祉用具Header.SuspendLayout()
        Me.Pnl提案福祉用具一覧.SuspendLayout()
        Me.Tab課題目標.SuspendLayout()
        Me.pnl課題目標.SuspendLayout()
        Me.tlp課題目標Header.SuspendLayout()
        Me.Pnl課題と目標一覧.SuspendLayout()
        Me.Tab選定福祉用具.SuspendLayout()
        Me.tlp選定福祉用具Header.SuspendLayout()
        Me.Pnl選定福祉用具一覧.SuspendLayout()
        Me.grp納入予定日.SuspendLayout()
        Me.Tab福祉用具利用目標.SuspendLayout()
        Me.Tab留意点.SuspendLayout()
        Me.Tabモニタリング.SuspendLayout()
        Me.p_見直しの必要性.SuspendLayout()
        Me.p_介護環境2の変化.SuspendLayout()
        Me.p_介護環境1の変化.SuspendLayout()
        Me.p_意欲意向等の変化.SuspendLayout()
        Me.p_身体状況ADLの変化.SuspendLayout()
        Me.p_確認手段.SuspendLayout()
        Me.p_お話を伺った人.SuspendLayout()
        Me.grp説明日.SuspendLayout()
        Me.grp説明担当者名.SuspendLayout()
        Me.gb基準年月.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(794, 88)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 12)
        Me.Label34.TabIndex = 10
        Me.Label34.Text = "作成日"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 2
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.FormattingEnabled = True
        Me.cmb計画作成日.Location = New System.Drawing.Point(837, 83)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(145, 20)
        Me.cmb計画作成日.TabIndex = 5
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 3
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateS計画変更日)
        Me.GroupBox3.Location = New System.Drawing.Point(149, 119)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(140, 46)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "作成日"
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日._MyIsReadOnly = False
        Me.DateS計画変更日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.DateS計画変更日._MyIsボタン表示 = True
        Me.DateS計画変更日._My日付 = New Date(CType(0, Long))
        Me.DateS計画変更日.BackColor = System.Drawing.Color.White
        Me.DateS計画変更日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DateS計画変更日.Location = New System.Drawing.Point(6, 18)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.NotChanging = False
        Me.DateS計画変更日.Size = New System.Drawing.Size(125, 19)
        Me.DateS計画変更日.TabIndex = 0
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'grp福祉用具専門相談員
        '
        Me.grp福祉用具専門相談員.Controls.Add(Me.ComboBox1)
        Me.grp福祉用具専門相談員.Location = New System.Drawing.Point(295, 119)
        Me.grp福祉用具専門相談員.Name = "grp福祉用具専門相談員"
        Me.grp福祉用具専門相談員.Size = New System.Drawing.Size(139, 46)
        Me.grp福祉用具専門相談員.TabIndex = 7
        Me.grp福祉用具専門相談員.TabStop = False
        Me.grp福祉用具専門相談員.Text = "福祉用具専門相談員名"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 17)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Tag = "作成者,varchar,25"
        '
        'Tab福祉用具計画書
        '
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab利用者情報)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab相談内容)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab身体状況ADL)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab介護環境)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab意欲意向)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab居宅サービス計画)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab住環境)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab必要な理由)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab提案福祉用具)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab課題目標)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab選定福祉用具)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab福祉用具利用目標)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tab留意点)
        Me.Tab福祉用具計画書.Controls.Add(Me.Tabモニタリング)
        Me.Tab福祉用具計画書.Location = New System.Drawing.Point(28, 175)
        Me.Tab福祉用具計画書.Name = "Tab福祉用具計画書"
        Me.Tab福祉用具計画書.SelectedIndex = 0
        Me.Tab福祉用具計画書.Size = New System.Drawing.Size(954, 464)
        Me.Tab福祉用具計画書.TabIndex = 10
        '
        'Tab利用者情報
        '
        Me.Tab利用者情報.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab利用者情報.Controls.Add(Me.btn複写)
        Me.Tab利用者情報.Controls.Add(Me.GroupBox7)
        Me.Tab利用者情報.Controls.Add(Me.GroupBox5)
        Me.Tab利用者情報.Controls.Add(Me.GroupBox4)
        Me.Tab利用者情報.Location = New System.Drawing.Point(4, 22)
        Me.Tab利用者情報.Name = "Tab利用者情報"
        Me.Tab利用者情報.Size = New System.Drawing.Size(946, 438)
        Me.Tab利用者情報.TabIndex = 8
        Me.Tab利用者情報.Text = "利用者情報"
        '
        'btn複写
        '
        Me.btn複写.Location = New System.Drawing.Point(15, 7)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Size = New System.Drawing.Size(125, 24)
        Me.btn複写.TabIndex = 0
        Me.btn複写.Text = "利用者情報から複写"
        Me.btn複写.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmb支援事業所名)
        Me.GroupBox7.Controls.Add(Me.cmb担当ケアマネ)
        Me.GroupBox7.Controls.Add(Me.lbl居宅介護支援事業所名)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 271)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(485, 77)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb支援事業所名.FormattingEnabled = True
        Me.cmb支援事業所名.Location = New System.Drawing.Point(141, 18)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Size = New System.Drawing.Size(304, 20)
        Me.cmb支援事業所名.TabIndex = 1
        Me.cmb支援事業所名.Tag = "支援事業所_PK_事業所キー,varchar,50"
        '
        'cmb担当ケアマネ
        '
        Me.cmb担当ケアマネ._MyMax漢字文字数 = 10
        Me.cmb担当ケアマネ._Myかな漢字モード = True
        Me.cmb担当ケアマネ._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb担当ケアマネ._Myツールチップ = Nothing
        Me.cmb担当ケアマネ._Myデータ取得または設定 = ""
        Me.cmb担当ケアマネ._Myヒストリ項目名 = "支援事業所_ケアマネ"
        Me.cmb担当ケアマネ.BackColor = System.Drawing.Color.White
        Me.cmb担当ケアマネ.Location = New System.Drawing.Point(141, 51)
        Me.cmb担当ケアマネ.Name = "cmb担当ケアマネ"
        Me.cmb担当ケアマネ.Size = New System.Drawing.Size(121, 20)
        Me.cmb担当ケアマネ.TabIndex = 3
        Me.cmb担当ケアマネ.Tag = "担当ケアマネジャー,varchar,25"
        '
        'lbl居宅介護支援事業所名
        '
        Me.lbl居宅介護支援事業所名.AutoSize = True
        Me.lbl居宅介護支援事業所名.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl居宅介護支援事業所名.Location = New System.Drawing.Point(12, 21)
        Me.lbl居宅介護支援事業所名.Name = "lbl居宅介護支援事業所名"
        Me.lbl居宅介護支援事業所名.Size = New System.Drawing.Size(65, 12)
        Me.lbl居宅介護支援事業所名.TabIndex = 0
        Me.lbl居宅介護支援事業所名.Text = "支援事業所"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(12, 56)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(113, 12)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "担当ケアマネジャー"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.MyTel2)
        Me.GroupBox5.Controls.Add(Me.lblFAX)
        Me.GroupBox5.Controls.Add(Me.hist市区町村_本人)
        Me.GroupBox5.Controls.Add(Me.hist都道府県_本人)
        Me.GroupBox5.Controls.Add(Me.zip本人)
        Me.GroupBox5.Controls.Add(Me.txt利用者_住所_番地以下)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.MyTel1)
        Me.GroupBox5.Controls.Add(Me.lblTEL)
        Me.GroupBox5.Location = New System.Drawing.Point(15, 121)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 144)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'MyTel2
        '
        Me.MyTel2._My電話番号 = ""
        Me.MyTel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel2.Location = New System.Drawing.Point(69, 116)
        Me.MyTel2.Name = "MyTel2"
        Me.MyTel2.Size = New System.Drawing.Size(85, 23)
        Me.MyTel2.TabIndex = 9
        Me.MyTel2.Tag = "利用者_FAX,varchar,18"
        '
        'lblFAX
        '
        Me.lblFAX.AutoSize = True
        Me.lblFAX.Location = New System.Drawing.Point(19, 119)
        Me.lblFAX.Name = "lblFAX"
        Me.lblFAX.Size = New System.Drawing.Size(41, 12)
        Me.lblFAX.TabIndex = 8
        Me.lblFAX.Text = "ＦＡＸ"
        '
        'hist市区町村_本人
        '
        Me.hist市区町村_本人._MyMax漢字文字数 = 0
        Me.hist市区町村_本人._Myかな漢字モード = True
        Me.hist市区町村_本人._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist市区町村_本人._Myツールチップ = Nothing
        Me.hist市区町村_本人._Myデータ取得または設定 = ""
        Me.hist市区町村_本人._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村_本人.BackColor = System.Drawing.Color.White
        Me.hist市区町村_本人.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist市区町村_本人.Location = New System.Drawing.Point(158, 41)
        Me.hist市区町村_本人.Name = "hist市区町村_本人"
        Me.hist市区町村_本人.Size = New System.Drawing.Size(137, 20)
        Me.hist市区町村_本人.TabIndex = 4
        Me.hist市区町村_本人.Tag = "利用者_住所_市区町村,varchar,24"
        '
        'hist都道府県_本人
        '
        Me.hist都道府県_本人._MyMax漢字文字数 = 0
        Me.hist都道府県_本人._Myかな漢字モード = True
        Me.hist都道府県_本人._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist都道府県_本人._Myツールチップ = Nothing
        Me.hist都道府県_本人._Myデータ取得または設定 = ""
        Me.hist都道府県_本人._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県_本人.BackColor = System.Drawing.Color.White
        Me.hist都道府県_本人.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist都道府県_本人.Location = New System.Drawing.Point(69, 41)
        Me.hist都道府県_本人.Name = "hist都道府県_本人"
        Me.hist都道府県_本人.Size = New System.Drawing.Size(86, 20)
        Me.hist都道府県_本人.TabIndex = 3
        Me.hist都道府県_本人.Tag = "利用者_住所_都道府県,varchar,24"
        '
        'zip本人
        '
        Me.zip本人._My郵便番号 = ""
        Me.zip本人._p入力_住所 = Me.txt利用者_住所_番地以下
        Me.zip本人._p入力_市区町村 = Me.hist市区町村_本人
        Me.zip本人._p入力_都道府県 = Me.hist都道府県_本人
        Me.zip本人.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.zip本人.is郵便番号住所取得可能 = False
        Me.zip本人.Location = New System.Drawing.Point(69, 18)
        Me.zip本人.Name = "zip本人"
        Me.zip本人.Size = New System.Drawing.Size(63, 20)
        Me.zip本人.TabIndex = 2
        Me.zip本人.Tag = "利用者_住所_郵便番号,varchar,50"
        '
        'txt利用者_住所_番地以下
        '
        Me.txt利用者_住所_番地以下.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt利用者_住所_番地以下.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt利用者_住所_番地以下.Location = New System.Drawing.Point(69, 66)
        Me.txt利用者_住所_番地以下.Name = "txt利用者_住所_番地以下"
        Me.txt利用者_住所_番地以下.Size = New System.Drawing.Size(359, 20)
        Me.txt利用者_住所_番地以下.TabIndex = 5
        Me.txt利用者_住所_番地以下.Tag = "利用者_住所_番地以下,varchar,100"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "〒"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "住所"
        '
        'MyTel1
        '
        Me.MyTel1._My電話番号 = ""
        Me.MyTel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel1.Location = New System.Drawing.Point(69, 92)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(85, 23)
        Me.MyTel1.TabIndex = 7
        Me.MyTel1.Tag = "利用者_TEL,varchar,18"
        '
        'lblTEL
        '
        Me.lblTEL.AutoSize = True
        Me.lblTEL.Location = New System.Drawing.Point(19, 95)
        Me.lblTEL.Name = "lblTEL"
        Me.lblTEL.Size = New System.Drawing.Size(41, 12)
        Me.lblTEL.TabIndex = 6
        Me.lblTEL.Text = "ＴＥＬ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmb要介護度)
        Me.GroupBox4.Controls.Add(Me.Date有効FROM)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.Date有効TO)
        Me.GroupBox4.Controls.Add(Me.lbl介護度)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 32)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(488, 83)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'cmb要介護度
        '
        Me.cmb要介護度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb要介護度.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb要介護度.FormattingEnabled = True
        Me.cmb要介護度.Location = New System.Drawing.Point(81, 22)
        Me.cmb要介護度.Name = "cmb要介護度"
        Me.cmb要介護度.Size = New System.Drawing.Size(93, 21)
        Me.cmb要介護度.TabIndex = 1
        Me.cmb要介護度.Tag = "介護度,varchar,50"
        '
        'Date有効FROM
        '
        Me.Date有効FROM._MyIsReadOnly = False
        Me.Date有効FROM._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date有効FROM._MyIsボタン表示 = True
        Me.Date有効FROM._My日付 = New Date(CType(0, Long))
        Me.Date有効FROM.BackColor = System.Drawing.Color.White
        Me.Date有効FROM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date有効FROM.Location = New System.Drawing.Point(79, 51)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.NotChanging = False
        Me.Date有効FROM.Size = New System.Drawing.Size(125, 19)
        Me.Date有効FROM.TabIndex = 3
        Me.Date有効FROM.Tag = "認定期間_開始_年月日,datetime"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(210, 56)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(17, 12)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "～"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(12, 55)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(53, 12)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "認定期間"
        '
        'Date有効TO
        '
        Me.Date有効TO._MyIsReadOnly = False
        Me.Date有効TO._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date有効TO._MyIsボタン表示 = True
        Me.Date有効TO._My日付 = New Date(CType(0, Long))
        Me.Date有効TO.BackColor = System.Drawing.Color.White
        Me.Date有効TO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date有効TO.Location = New System.Drawing.Point(233, 51)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.NotChanging = False
        Me.Date有効TO.Size = New System.Drawing.Size(125, 19)
        Me.Date有効TO.TabIndex = 5
        Me.Date有効TO.Tag = "認定期間_終了_年月日,datetime"
        '
        'lbl介護度
        '
        Me.lbl介護度.AutoSize = True
        Me.lbl介護度.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl介護度.Location = New System.Drawing.Point(12, 26)
        Me.lbl介護度.Name = "lbl介護度"
        Me.lbl介護度.Size = New System.Drawing.Size(41, 12)
        Me.lbl介護度.TabIndex = 0
        Me.lbl介護度.Text = "介護度"
        '
        'Tab相談内容
        '
        Me.Tab相談内容.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab相談内容.Controls.Add(Me.cmb緊急_ご本人との続柄)
        Me.Tab相談内容.Controls.Add(Me.Label8)
        Me.Tab相談内容.Controls.Add(Me.Label9)
        Me.Tab相談内容.Controls.Add(Me.txt相談者)
        Me.Tab相談内容.Controls.Add(Me.txtケアマネジャーとの相談記録)
        Me.Tab相談内容.Controls.Add(Me.lbl相談者)
        Me.Tab相談内容.Controls.Add(Me.Label10)
        Me.Tab相談内容.Controls.Add(Me.lbl本人との続柄)
        Me.Tab相談内容.Controls.Add(Me.Label11)
        Me.Tab相談内容.Controls.Add(Me.Label13)
        Me.Tab相談内容.Controls.Add(Me.txtご相談内容)
        Me.Tab相談内容.Controls.Add(Me.lbl相談内容)
        Me.Tab相談内容.Controls.Add(Me.dateケアマネジャーとの相談日)
        Me.Tab相談内容.Controls.Add(Me.date相談日)
        Me.Tab相談内容.Location = New System.Drawing.Point(4, 22)
        Me.Tab相談内容.Name = "Tab相談内容"
        Me.Tab相談内容.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab相談内容.Size = New System.Drawing.Size(946, 438)
        Me.Tab相談内容.TabIndex = 3
        Me.Tab相談内容.Text = "相談内容"
        '
        'cmb緊急_ご本人との続柄
        '
        Me.cmb緊急_ご本人との続柄._MyMax漢字文字数 = 7
        Me.cmb緊急_ご本人との続柄._Myかな漢字モード = True
        Me.cmb緊急_ご本人との続柄._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb緊急_ご本人との続柄._Myツールチップ = Nothing
        Me.cmb緊急_ご本人との続柄._Myデータ取得または設定 = ""
        Me.cmb緊急_ご本人との続柄._Myヒストリ項目名 = "本人との関係"
        Me.cmb緊急_ご本人との続柄.BackColor = System.Drawing.Color.White
        Me.cmb緊急_ご本人との続柄.Location = New System.Drawing.Point(364, 24)
        Me.cmb緊急_ご本人との続柄.Name = "cmb緊急_ご本人との続柄"
        Me.cmb緊急_ご本人との続柄.Size = New System.Drawing.Size(106, 20)
        Me.cmb緊急_ご本人との続柄.TabIndex = 3
        Me.cmb緊急_ご本人との続柄.Tag = "ご本人との続柄,varchar,14"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "との相談記録"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 157)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "との相談日"
        '
        'txt相談者
        '
        Me.txt相談者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt相談者.Location = New System.Drawing.Point(94, 24)
        Me.txt相談者.Name = "txt相談者"
        Me.txt相談者.Size = New System.Drawing.Size(150, 19)
        Me.txt相談者.TabIndex = 1
        Me.txt相談者.Tag = "相談者,varchar,24"
        Me.txt相談者.Text = "１２３４５６７８９０１２"
        '
        'txtケアマネジャーとの相談記録
        '
        Me.txtケアマネジャーとの相談記録.Location = New System.Drawing.Point(94, 181)
        Me.txtケアマネジャーとの相談記録.Multiline = True
        Me.txtケアマネジャーとの相談記録.Name = "txtケアマネジャーとの相談記録"
        Me.txtケアマネジャーとの相談記録.Size = New System.Drawing.Size(538, 57)
        Me.txtケアマネジャーとの相談記録.TabIndex = 12
        Me.txtケアマネジャーとの相談記録.Tag = "ケアマネジャーとの相談記録,varchar,352,L4"
        Me.txtケアマネジャーとの相談記録.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５" &
    "６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl相談者
        '
        Me.lbl相談者.AutoSize = True
        Me.lbl相談者.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl相談者.Location = New System.Drawing.Point(15, 27)
        Me.lbl相談者.Name = "lbl相談者"
        Me.lbl相談者.Size = New System.Drawing.Size(41, 12)
        Me.lbl相談者.TabIndex = 0
        Me.lbl相談者.Text = "相談者"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 12)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "ケアマネジャー"
        '
        'lbl本人との続柄
        '
        Me.lbl本人との続柄.AutoSize = True
        Me.lbl本人との続柄.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl本人との続柄.Location = New System.Drawing.Point(270, 27)
        Me.lbl本人との続柄.Name = "lbl本人との続柄"
        Me.lbl本人との続柄.Size = New System.Drawing.Size(80, 12)
        Me.lbl本人との続柄.TabIndex = 2
        Me.lbl本人との続柄.Text = "ご本人との続柄"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 12)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "ケアマネジャー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "相談日"
        '
        'txtご相談内容
        '
        Me.txtご相談内容.Location = New System.Drawing.Point(94, 84)
        Me.txtご相談内容.Multiline = True
        Me.txtご相談内容.Name = "txtご相談内容"
        Me.txtご相談内容.Size = New System.Drawing.Size(682, 42)
        Me.txtご相談内容.TabIndex = 7
        Me.txtご相談内容.Tag = "ご相談内容,varchar,336,L3"
        Me.txtご相談内容.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１２３４５６７８９０１２３４５６７８９" &
    "０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        '
        'lbl相談内容
        '
        Me.lbl相談内容.AutoSize = True
        Me.lbl相談内容.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl相談内容.Location = New System.Drawing.Point(15, 87)
        Me.lbl相談内容.Name = "lbl相談内容"
        Me.lbl相談内容.Size = New System.Drawing.Size(62, 12)
        Me.lbl相談内容.TabIndex = 6
        Me.lbl相談内容.Text = "ご相談内容"
        '
        'dateケアマネジャーとの相談日
        '
        Me.dateケアマネジャーとの相談日._MyIsReadOnly = False
        Me.dateケアマネジャーとの相談日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.dateケアマネジャーとの相談日._MyIsボタン表示 = True
        Me.dateケアマネジャーとの相談日._My日付 = New Date(CType(0, Long))
        Me.dateケアマネジャーとの相談日.BackColor = System.Drawing.Color.White
        Me.dateケアマネジャーとの相談日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dateケアマネジャーとの相談日.Location = New System.Drawing.Point(94, 146)
        Me.dateケアマネジャーとの相談日.Name = "dateケアマネジャーとの相談日"
        Me.dateケアマネジャーとの相談日.NotChanging = False
        Me.dateケアマネジャーとの相談日.Size = New System.Drawing.Size(126, 19)
        Me.dateケアマネジャーとの相談日.TabIndex = 9
        Me.dateケアマネジャーとの相談日.Tag = "ケアマネジャーとの相談日,datetime"
        '
        'date相談日
        '
        Me.date相談日._MyIsReadOnly = False
        Me.date相談日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date相談日._MyIsボタン表示 = True
        Me.date相談日._My日付 = New Date(CType(0, Long))
        Me.date相談日.BackColor = System.Drawing.Color.White
        Me.date相談日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date相談日.Location = New System.Drawing.Point(94, 50)
        Me.date相談日.Name = "date相談日"
        Me.date相談日.NotChanging = False
        Me.date相談日.Size = New System.Drawing.Size(126, 19)
        Me.date相談日.TabIndex = 5
        Me.date相談日.Tag = "相談日"
        '
        'Tab身体状況ADL
        '
        Me.Tab身体状況ADL.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab身体状況ADL.Controls.Add(Me.pnl身体状況ADL)
        Me.Tab身体状況ADL.Location = New System.Drawing.Point(4, 22)
        Me.Tab身体状況ADL.Name = "Tab身体状況ADL"
        Me.Tab身体状況ADL.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab身体状況ADL.Size = New System.Drawing.Size(946, 438)
        Me.Tab身体状況ADL.TabIndex = 4
        Me.Tab身体状況ADL.Text = "身体状況・ＡＤＬ"
        '
        'pnl身体状況ADL
        '
        Me.pnl身体状況ADL.AutoScroll = True
        Me.pnl身体状況ADL.Controls.Add(Me.pnl身体状況_ADL_固定)
        Me.pnl身体状況ADL.Controls.Add(Me.grp日常生活自立度判定基準)
        Me.pnl身体状況ADL.Controls.Add(Me.txt身体状況ADL_特記事項)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl特記事項)
        Me.pnl身体状況ADL.Controls.Add(Me.txt身体状況ADL_視覚聴覚)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl視覚聴覚)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl意思の伝達)
        Me.pnl身体状況ADL.Controls.Add(Me.pnl意思の伝達)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl更衣)
        Me.pnl身体状況ADL.Controls.Add(Me.pnl更衣)
        Me.pnl身体状況ADL.Controls.Add(Me.lbl食事)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
