<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f基本調査票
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb調査票作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn複写 = New System.Windows.Forms.Button()
        Me.NamePanel = New System.Windows.Forms.Label()
        Me.NameKanaPanel = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage基本 = New System.Windows.Forms.TabPage()
        Me.TabPage状況 = New System.Windows.Forms.TabPage()
        Me.TabPageチェック = New System.Windows.Forms.TabPage()
        Me.TabPage家族図 = New System.Windows.Forms.TabPage()
        Me.My家族図_画面用1 = New FirstCareV5.My家族図_画面用()
        Me.pnl性別 = New System.Windows.Forms.Panel()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.rb男性 = New System.Windows.Forms.RadioButton()
        Me.rb女性 = New System.Windows.Forms.RadioButton()
        Me.MyDate3 = New FirstCareV5.MyDate()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.Date有効TO = New FirstCareV5.MyDate()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.date初回計画作成日 = New FirstCareV5.MyDate()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.dateS計画変更日 = New FirstCareV5.MyDate()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.cmb介護区分 = New System.Windows.Forms.ComboBox()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.txtフリガナ = New System.Windows.Forms.TextBox()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.txt被保険者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.txt利用者氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.date生年月日 = New FirstCareV5.MyDate()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.txt利用者_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.txt利用者TEL = New System.Windows.Forms.TextBox()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.cmb作成担当者 = New System.Windows.Forms.ComboBox()
        Me.lbl_14 = New System.Windows.Forms.Label()
        Me.cmb支援事業所名 = New System.Windows.Forms.ComboBox()
        Me.lbl_15 = New System.Windows.Forms.Label()
        Me.txt緊急氏名 = New System.Windows.Forms.TextBox()
        Me.lbl_16 = New System.Windows.Forms.Label()
        Me.txt緊急住所 = New System.Windows.Forms.TextBox()
        Me.lbl_17 = New System.Windows.Forms.Label()
        Me.txt緊急TEL = New System.Windows.Forms.TextBox()
        Me.lbl_18 = New System.Windows.Forms.Label()
        Me.cmb主治医施設 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_19 = New System.Windows.Forms.Label()
        Me.txt主治医住所 = New System.Windows.Forms.TextBox()
        Me.lbl_20 = New System.Windows.Forms.Label()
        Me.cmb主治医名 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_21 = New System.Windows.Forms.Label()
        Me.txt主治医TEL = New System.Windows.Forms.TextBox()
        Me.lbl_22 = New System.Windows.Forms.Label()
        Me.txt既往症 = New System.Windows.Forms.TextBox()
        Me.lbl_23 = New System.Windows.Forms.Label()
        Me.txt服用薬 = New System.Windows.Forms.TextBox()
        Me.lbl_24 = New System.Windows.Forms.Label()
        Me.txt希望サービス = New System.Windows.Forms.TextBox()
        Me.lbl_25 = New System.Windows.Forms.Label()
        Me.txt介護保険外 = New System.Windows.Forms.TextBox()
        Me.lbl_26 = New System.Windows.Forms.Label()
        Me.txt午前1 = New System.Windows.Forms.TextBox()
        Me.lbl_27 = New System.Windows.Forms.Label()
        Me.txt午前2 = New System.Windows.Forms.TextBox()
        Me.lbl_28 = New System.Windows.Forms.Label()
        Me.txt午前3 = New System.Windows.Forms.TextBox()
        Me.lbl_29 = New System.Windows.Forms.Label()
        Me.txt午前4 = New System.Windows.Forms.TextBox()
        Me.lbl_30 = New System.Windows.Forms.Label()
        Me.txt午前5 = New System.Windows.Forms.TextBox()
        Me.lbl_31 = New System.Windows.Forms.Label()
        Me.txt午前6 = New System.Windows.Forms.TextBox()
        Me.lbl_32 = New System.Windows.Forms.Label()
        Me.txt午前7 = New System.Windows.Forms.TextBox()
        Me.lbl_33 = New System.Windows.Forms.Label()
        Me.txt午後1 = New System.Windows.Forms.TextBox()
        Me.lbl_34 = New System.Windows.Forms.Label()
        Me.txt午後2 = New System.Windows.Forms.TextBox()
        Me.lbl_35 = New System.Windows.Forms.Label()
        Me.txt午後3 = New System.Windows.Forms.TextBox()
        Me.lbl_36 = New System.Windows.Forms.Label()
        Me.txt午後4 = New System.Windows.Forms.TextBox()
        Me.lbl_37 = New System.Windows.Forms.Label()
        Me.txt午後5 = New System.Windows.Forms.TextBox()
        Me.lbl_38 = New System.Windows.Forms.Label()
        Me.txt午後6 = New System.Windows.Forms.TextBox()
        Me.lbl_39 = New System.Windows.Forms.Label()
        Me.txt午後7 = New System.Windows.Forms.TextBox()
        Me.lbl_40 = New System.Windows.Forms.Label()
        Me.txt補足 = New System.Windows.Forms.TextBox()
        Me.lbl_41 = New System.Windows.Forms.Label()
        Me.chk種類_トイレ = New System.Windows.Forms.CheckBox()
        Me.chk種類_紙おむつ = New System.Windows.Forms.CheckBox()
        Me.chk種類_パット = New System.Windows.Forms.CheckBox()
        Me.chk種類_ポータブルトイレ = New System.Windows.Forms.CheckBox()
        Me.chk種類_尿器 = New System.Windows.Forms.CheckBox()
        Me.chk器具_杖 = New System.Windows.Forms.CheckBox()
        Me.chk器具_歩行器 = New System.Windows.Forms.CheckBox()
        Me.chk器具_装具 = New System.Windows.Forms.CheckBox()
        Me.chk器具_移動リフト = New System.Windows.Forms.CheckBox()
        Me.chk器具_車椅子 = New System.Windows.Forms.CheckBox()
        Me.txt備考_食事 = New System.Windows.Forms.TextBox()
        Me.lbl_42 = New System.Windows.Forms.Label()
        Me.txt備考_嚥下など = New System.Windows.Forms.TextBox()
        Me.lbl_43 = New System.Windows.Forms.Label()
        Me.txt備考_主食 = New System.Windows.Forms.TextBox()
        Me.lbl_44 = New System.Windows.Forms.Label()
        Me.txt備考_副食 = New System.Windows.Forms.TextBox()
        Me.lbl_45 = New System.Windows.Forms.Label()
        Me.txt備考_排泄 = New System.Windows.Forms.TextBox()
        Me.lbl_46 = New System.Windows.Forms.Label()
        Me.txt備考_尿意 = New System.Windows.Forms.TextBox()
        Me.lbl_47 = New System.Windows.Forms.Label()
        Me.txt備考_便意 = New System.Windows.Forms.TextBox()
        Me.lbl_48 = New System.Windows.Forms.Label()
        Me.txt備考_種類 = New System.Windows.Forms.TextBox()
        Me.lbl_49 = New System.Windows.Forms.Label()
        Me.txt備考_入浴 = New System.Windows.Forms.TextBox()
        Me.lbl_50 = New System.Windows.Forms.Label()
        Me.txt備考_歩行 = New System.Windows.Forms.TextBox()
        Me.lbl_51 = New System.Windows.Forms.Label()
        Me.txt備考_起立 = New System.Windows.Forms.TextBox()
        Me.lbl_52 = New System.Windows.Forms.Label()
        Me.txt備考_器具 = New System.Windows.Forms.TextBox()
        Me.lbl_53 = New System.Windows.Forms.Label()
        Me.txt備考_睡眠と更衣 = New System.Windows.Forms.TextBox()
        Me.lbl_54 = New System.Windows.Forms.Label()
        Me.txt備考_視力と聴力 = New System.Windows.Forms.TextBox()
        Me.lbl_55 = New System.Windows.Forms.Label()
        Me.txt備考_言語 = New System.Windows.Forms.TextBox()
        Me.lbl_56 = New System.Windows.Forms.Label()
        Me.txt備考_嗜好 = New System.Windows.Forms.TextBox()
        Me.lbl_57 = New System.Windows.Forms.Label()
        Me.txt備考_認知症と問題行動 = New System.Windows.Forms.TextBox()
        Me.lbl_58 = New System.Windows.Forms.Label()
        Me.txt備考_買物と調理 = New System.Windows.Forms.TextBox()
        Me.lbl_59 = New System.Windows.Forms.Label()
        Me.txt備考_掃除と洗濯 = New System.Windows.Forms.TextBox()
        Me.lbl_60 = New System.Windows.Forms.Label()
        Me.txt嚥下 = New System.Windows.Forms.TextBox()
        Me.lbl_61 = New System.Windows.Forms.Label()
        Me.txt義歯 = New System.Windows.Forms.TextBox()
        Me.lbl_62 = New System.Windows.Forms.Label()
        Me.txt治療食 = New System.Windows.Forms.TextBox()
        Me.lbl_63 = New System.Windows.Forms.Label()
        Me.txt喫煙量 = New System.Windows.Forms.TextBox()
        Me.lbl_64 = New System.Windows.Forms.Label()
        Me.txt飲酒量 = New System.Windows.Forms.TextBox()
        Me.lbl_65 = New System.Windows.Forms.Label()
        Me.txtその他 = New System.Windows.Forms.TextBox()
        Me.lbl_66 = New System.Windows.Forms.Label()
        Me.txt医療保険 = New System.Windows.Forms.TextBox()
        Me.lbl_67 = New System.Windows.Forms.Label()
        Me.txt身体障害者手帳_種 = New System.Windows.Forms.TextBox()
        Me.lbl_68 = New System.Windows.Forms.Label()
        Me.txt身体障害者手帳_級 = New System.Windows.Forms.TextBox()
        Me.lbl_69 = New System.Windows.Forms.Label()
        Me.txt生活保護 = New System.Windows.Forms.TextBox()
        Me.lbl_70 = New System.Windows.Forms.Label()
        Me.cmb寝たきり度 = New System.Windows.Forms.ComboBox()
        Me.lbl_71 = New System.Windows.Forms.Label()
        Me.cmb認知症度 = New System.Windows.Forms.ComboBox()
        Me.lbl_72 = New System.Windows.Forms.Label()
        Me.zip利用者住所 = New FirstCareV5.MyYubin()
        Me.lbl_73 = New System.Windows.Forms.Label()
        Me.hist都道府県_利用者住所 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_74 = New System.Windows.Forms.Label()
        Me.hist市区町村_利用者住所 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_75 = New System.Windows.Forms.Label()
        Me.Zip緊急連絡先 = New FirstCareV5.MyYubin()
        Me.lbl_76 = New System.Windows.Forms.Label()
        Me.hist都道府県_緊急 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_77 = New System.Windows.Forms.Label()
        Me.hist市区町村_緊急 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_78 = New System.Windows.Forms.Label()
        Me.zip主治医 = New FirstCareV5.MyYubin()
        Me.lbl_79 = New System.Windows.Forms.Label()
        Me.hist都道府県_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_80 = New System.Windows.Forms.Label()
        Me.hist市区町村_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_81 = New System.Windows.Forms.Label()
        Me.pnl食事 = New System.Windows.Forms.Panel()
        Me.lbl_82 = New System.Windows.Forms.Label()
        Me.rb食事_1 = New System.Windows.Forms.RadioButton()
        Me.rb食事_2 = New System.Windows.Forms.RadioButton()
        Me.rb食事_3 = New System.Windows.Forms.RadioButton()
        Me.rb食事_4 = New System.Windows.Forms.RadioButton()
        Me.rb食事_5 = New System.Windows.Forms.RadioButton()
        Me.pnl主食 = New System.Windows.Forms.Panel()
        Me.lbl_83 = New System.Windows.Forms.Label()
        Me.rb主食_1 = New System.Windows.Forms.RadioButton()
        Me.rb主食_2 = New System.Windows.Forms.RadioButton()
        Me.rb主食_3 = New System.Windows.Forms.RadioButton()
        Me.pnl副食 = New System.Windows.Forms.Panel()
        Me.lbl_84 = New System.Windows.Forms.Label()
        Me.rb副食_1 = New System.Windows.Forms.RadioButton()
        Me.rb副食_2 = New System.Windows.Forms.RadioButton()
        Me.rb副食_3 = New System.Windows.Forms.RadioButton()
        Me.pnl排泄 = New System.Windows.Forms.Panel()
        Me.lbl_85 = New System.Windows.Forms.Label()
        Me.rb排泄_1 = New System.Windows.Forms.RadioButton()
        Me.rb排泄_2 = New System.Windows.Forms.RadioButton()
        Me.rb排泄_3 = New System.Windows.Forms.RadioButton()
        Me.pnl尿意 = New System.Windows.Forms.Panel()
        Me.lbl_86 = New System.Windows.Forms.Label()
        Me.rb尿意_1 = New System.Windows.Forms.RadioButton()
        Me.rb尿意_2 = New System.Windows.Forms.RadioButton()
        Me.rb尿意_3 = New System.Windows.Forms.RadioButton()
        Me.pnl便意 = New System.Windows.Forms.Panel()
        Me.lbl_87 = New System.Windows.Forms.Label()
        Me.rb便意_1 = New System.Windows.Forms.RadioButton()
        Me.rb便意_2 = New System.Windows.Forms.RadioButton()
        Me.rb便意_3 = New System.Windows.Forms.RadioButton()
        Me.pnl入浴 = New System.Windows.Forms.Panel()
        Me.lbl_88 = New System.Windows.Forms.Label()
        Me.rb入浴_1 = New System.Windows.Forms.RadioButton()
        Me.rb入浴_2 = New System.Windows.Forms.RadioButton()
        Me.rb入浴_3 = New System.Windows.Forms.RadioButton()
        Me.pnl歩行 = New System.Windows.Forms.Panel()
        Me.lbl_89 = New System.Windows.Forms.Label()
        Me.rb歩行_1 = New System.Windows.Forms.RadioButton()
        Me.rb歩行_2 = New System.Windows.Forms.RadioButton()
        Me.rb歩行_3 = New System.Windows.Forms.RadioButton()
        Me.pnl起立 = New System.Windows.Forms.Panel()
        Me.lbl_90 = New System.Windows.Forms.Label()
        Me.rb起立_1 = New System.Windows.Forms.RadioButton()
        Me.rb起立_2 = New System.Windows.Forms.RadioButton()
        Me.rb起立_3 = New System.Windows.Forms.RadioButton()
        Me.pnl車椅子 = New System.Windows.Forms.Panel()
        Me.lbl_91 = New System.Windows.Forms.Label()
        Me.rb車椅子_1 = New System.Windows.Forms.RadioButton()
        Me.rb車椅子_2 = New System.Windows.Forms.RadioButton()
        Me.pnl睡眠 = New System.Windows.Forms.Panel()
        Me.lbl_92 = New System.Windows.Forms.Label()
        Me.rb睡眠_1 = New System.Windows.Forms.RadioButton()
        Me.rb睡眠_2 = New System.Windows.Forms.RadioButton()
        Me.pnl更衣 = New System.Windows.Forms.Panel()
        Me.lbl_93 = New System.Windows.Forms.Label()
        Me.rb更衣_1 = New System.Windows.Forms.RadioButton()
        Me.rb更衣_2 = New System.Windows.Forms.RadioButton()
        Me.rb更衣_3 = New System.Windows.Forms.RadioButton()
        Me.pnl視力 = New System.Windows.Forms.Panel()
        Me.lbl_94 = New System.Windows.Forms.Label()
        Me.rb視力_1 = New System.Windows.Forms.RadioButton()
        Me.rb視力_2 = New System.Windows.Forms.RadioButton()
        Me.pnl聴力 = New System.Windows.Forms.Panel()
        Me.lbl_95 = New System.Windows.Forms.Label()
        Me.rb聴力_1 = New System.Windows.Forms.RadioButton()
        Me.rb聴力_2 = New System.Windows.Forms.RadioButton()
        Me.pnl言語 = New System.Windows.Forms.Panel()
        Me.lbl_96 = New System.Windows.Forms.Label()
        Me.rb言語_1 = New System.Windows.Forms.RadioButton()
        Me.rb言語_2 = New System.Windows.Forms.RadioButton()
        Me.pnl喫煙 = New System.Windows.Forms.Panel()
        Me.lbl_97 = New System.Windows.Forms.Label()
        Me.rb喫煙_1 = New System.Windows.Forms.RadioButton()
        Me.rb喫煙_2 = New System.Windows.Forms.RadioButton()
        Me.pnl飲酒 = New System.Windows.Forms.Panel()
        Me.lbl_98 = New System.Windows.Forms.Label()
        Me.rb飲酒_1 = New System.Windows.Forms.RadioButton()
        Me.rb飲酒_2 = New System.Windows.Forms.RadioButton()
        Me.pnl認知症 = New System.Windows.Forms.Panel()
        Me.lbl_99 = New System.Windows.Forms.Label()
        Me.rb認知症_1 = New System.Windows.Forms.RadioButton()
        Me.rb認知症_2 = New System.Windows.Forms.RadioButton()
        Me.pnl問題行動 = New System.Windows.Forms.Panel()
        Me.lbl_100 = New System.Windows.Forms.Label()
        Me.rb問題行動_1 = New System.Windows.Forms.RadioButton()
        Me.rb問題行動_2 = New System.Windows.Forms.RadioButton()
        Me.pnl買物 = New System.Windows.Forms.Panel()
        Me.lbl_101 = New System.Windows.Forms.Label()
        Me.rb買物_1 = New System.Windows.Forms.RadioButton()
        Me.rb買物_2 = New System.Windows.Forms.RadioButton()
        Me.rb買物_3 = New System.Windows.Forms.RadioButton()
        Me.pnl調理 = New System.Windows.Forms.Panel()
        Me.lbl_102 = New System.Windows.Forms.Label()
        Me.rb調理_1 = New System.Windows.Forms.RadioButton()
        Me.rb調理_2 = New System.Windows.Forms.RadioButton()
        Me.rb調理_3 = New System.Windows.Forms.RadioButton()
        Me.pnl掃除 = New System.Windows.Forms.Panel()
        Me.lbl_103 = New System.Windows.Forms.Label()
        Me.rb掃除_1 = New System.Windows.Forms.RadioButton()
        Me.rb掃除_2 = New System.Windows.Forms.RadioButton()
        Me.rb掃除_3 = New System.Windows.Forms.RadioButton()
        Me.pnl洗濯 = New System.Windows.Forms.Panel()
        Me.lbl_104 = New System.Windows.Forms.Label()
        Me.rb洗濯_1 = New System.Windows.Forms.RadioButton()
        Me.rb洗濯_2 = New System.Windows.Forms.RadioButton()
        Me.rb洗濯_3 = New System.Windows.Forms.RadioButton()
        Me.chkチェック1 = New System.Windows.Forms.CheckBox()
        Me.chkチェック2 = New System.Windows.Forms.CheckBox()
        Me.chkチェック3 = New System.Windows.Forms.CheckBox()
        Me.chkチェック4 = New System.Windows.Forms.CheckBox()
        Me.chkチェック5 = New System.Windows.Forms.CheckBox()
        Me.chkチェック6 = New System.Windows.Forms.CheckBox()
        Me.chkチェック7 = New System.Windows.Forms.CheckBox()
        Me.chkチェック8_0 = New System.Windows.Forms.CheckBox()
        Me.chkチェック8_1 = New System.Windows.Forms.CheckBox()
        Me.chkチェック8_2 = New System.Windows.Forms.CheckBox()
        Me.chkチェック8_3 = New System.Windows.Forms.CheckBox()
        Me.chkチェック8_4 = New System.Windows.Forms.CheckBox()
        Me.chkチェック9 = New System.Windows.Forms.CheckBox()
        Me.chkチェック10 = New System.Windows.Forms.CheckBox()
        Me.chkチェック11 = New System.Windows.Forms.CheckBox()
        Me.chkチェック12 = New System.Windows.Forms.CheckBox()
        Me.chkチェック13_0 = New System.Windows.Forms.CheckBox()
        Me.chkチェック13_1 = New System.Windows.Forms.CheckBox()
        Me.chkチェック13_2 = New System.Windows.Forms.CheckBox()
        Me.chkチェック13_3 = New System.Windows.Forms.CheckBox()
        Me.chkチェック13_4 = New System.Windows.Forms.CheckBox()
        Me.chkチェック14 = New System.Windows.Forms.CheckBox()
        Me.chkチェック15 = New System.Windows.Forms.CheckBox()
        Me.chkチェック16 = New System.Windows.Forms.CheckBox()
        Me.chkチェック17 = New System.Windows.Forms.CheckBox()
        Me.chkチェック18 = New System.Windows.Forms.CheckBox()
        Me.chkチェック19 = New System.Windows.Forms.CheckBox()
        Me.chkチェック20 = New System.Windows.Forms.CheckBox()
        Me.chkチェック21 = New System.Windows.Forms.CheckBox()
        Me.chkチェック22 = New System.Windows.Forms.CheckBox()
        Me.chkチェック23 = New System.Windows.Forms.CheckBox()
        Me.chkチェック24 = New System.Windows.Forms.CheckBox()
        Me.chkチェック25 = New System.Windows.Forms.CheckBox()
        Me.chkチェック26 = New System.Windows.Forms.CheckBox()
        Me.chkチェック27 = New System.Windows.Forms.CheckBox()
        Me.chkチェック28 = New System.Windows.Forms.CheckBox()
        Me.txt備考1 = New System.Windows.Forms.TextBox()
        Me.lbl_105 = New System.Windows.Forms.Label()
        Me.txt備考2 = New System.Windows.Forms.TextBox()
        Me.lbl_106 = New System.Windows.Forms.Label()
        Me.txt備考3 = New System.Windows.Forms.TextBox()
        Me.lbl_107 = New System.Windows.Forms.Label()
        Me.txt備考4 = New System.Windows.Forms.TextBox()
        Me.lbl_108 = New System.Windows.Forms.Label()
        Me.txt備考5 = New System.Windows.Forms.TextBox()
        Me.lbl_109 = New System.Windows.Forms.Label()
        Me.txt備考6 = New System.Windows.Forms.TextBox()
        Me.lbl_110 = New System.Windows.Forms.Label()
        Me.txt備考7 = New System.Windows.Forms.TextBox()
        Me.lbl_111 = New System.Windows.Forms.Label()
        Me.txt備考8 = New System.Windows.Forms.TextBox()
        Me.lbl_112 = New System.Windows.Forms.Label()
        Me.txt備考9 = New System.Windows.Forms.TextBox()
        Me.lbl_113 = New System.Windows.Forms.Label()
        Me.txt備考10 = New System.Windows.Forms.TextBox()
        Me.lbl_114 = New System.Windows.Forms.Label()
        Me.txt備考11 = New System.Windows.Forms.TextBox()
        Me.lbl_115 = New System.Windows.Forms.Label()
        Me.txt備考12 = New System.Windows.Forms.TextBox()
        Me.lbl_116 = New System.Windows.Forms.Label()
        Me.txt備考13 = New System.Windows.Forms.TextBox()
        Me.lbl_117 = New System.Windows.Forms.Label()
        Me.txt備考14 = New System.Windows.Forms.TextBox()
        Me.lbl_118 = New System.Windows.Forms.Label()
        Me.txt備考15 = New System.Windows.Forms.TextBox()
        Me.lbl_119 = New System.Windows.Forms.Label()
        Me.txt備考16 = New System.Windows.Forms.TextBox()
        Me.lbl_120 = New System.Windows.Forms.Label()
        Me.txt備考17 = New System.Windows.Forms.TextBox()
        Me.lbl_121 = New System.Windows.Forms.Label()
        Me.txt備考18 = New System.Windows.Forms.TextBox()
        Me.lbl_122 = New System.Windows.Forms.Label()
        Me.txt備考19 = New System.Windows.Forms.TextBox()
        Me.lbl_123 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(10, 2)
        Me.My利用者パネル1.Size = New System.Drawing.Size(420, 36)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'cmb調査票作成日
        '
        Me.cmb調査票作成日.Location = New System.Drawing.Point(440, 8)
        Me.cmb調査票作成日.Size = New System.Drawing.Size(180, 23)
        Me.cmb調査票作成日.Name = "cmb調査票作成日"
        Me.cmb調査票作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmb調査票作成日)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(630, 8)
        Me.btn新規作成.Size = New System.Drawing.Size(70, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(705, 8)
        Me.btn保存.Size = New System.Drawing.Size(70, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(780, 8)
        Me.btn削除.Size = New System.Drawing.Size(70, 23)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(855, 8)
        Me.btn印刷.Size = New System.Drawing.Size(70, 23)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn印刷)
        '
        'btn複写
        '
        Me.btn複写.Location = New System.Drawing.Point(930, 8)
        Me.btn複写.Size = New System.Drawing.Size(60, 23)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Text = "複写"
        Me.btn複写.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn複写)
        '
        'NamePanel
        '
        Me.NamePanel.Location = New System.Drawing.Point(10, 40)
        Me.NamePanel.Size = New System.Drawing.Size(300, 23)
        Me.NamePanel.Name = "NamePanel"
        Me.NamePanel.Text = ""
        Me.Controls.Add(Me.NamePanel)
        '
        'NameKanaPanel
        '
        Me.NameKanaPanel.Location = New System.Drawing.Point(320, 40)
        Me.NameKanaPanel.Size = New System.Drawing.Size(300, 23)
        Me.NameKanaPanel.Name = "NameKanaPanel"
        Me.NameKanaPanel.Text = ""
        Me.Controls.Add(Me.NameKanaPanel)
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(10, 60)
        Me.TabControl1.Size = New System.Drawing.Size(980, 650)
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
        'TabPage状況
        '
        Me.TabPage状況.Name = "TabPage状況"
        Me.TabPage状況.Text = "生活の状況"
        Me.TabPage状況.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage状況)
        '
        'TabPageチェック
        '
        Me.TabPageチェック.Name = "TabPageチェック"
        Me.TabPageチェック.Text = "チェック"
        Me.TabPageチェック.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPageチェック)
        '
        'TabPage家族図
        '
        Me.TabPage家族図.Name = "TabPage家族図"
        Me.TabPage家族図.Text = "家族図"
        Me.TabPage家族図.AutoScroll = True
        Me.TabControl1.TabPages.Add(Me.TabPage家族図)
        '
        'My家族図_画面用1
        '
        Me.My家族図_画面用1.Location = New System.Drawing.Point(5, 5)
        Me.My家族図_画面用1.Size = New System.Drawing.Size(950, 600)
        Me.My家族図_画面用1.Name = "My家族図_画面用1"
        Me.TabPage家族図.Controls.Add(Me.My家族図_画面用1)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "性別"
        Me.TabPage基本.Controls.Add(Me.lbl_1)
        '
        'pnl性別
        '
        Me.pnl性別.Location = New System.Drawing.Point(120, 22)
        Me.pnl性別.Size = New System.Drawing.Size(140, 26)
        Me.pnl性別.Name = "pnl性別"
        Me.TabPage基本.Controls.Add(Me.pnl性別)
        '
        'rb男性
        '
        Me.rb男性.Location = New System.Drawing.Point(0, 3)
        Me.rb男性.Size = New System.Drawing.Size(60, 23)
        Me.rb男性.Name = "rb男性"
        Me.rb男性.Tag = "利用者_性別,varchar,4,男性"
        Me.rb男性.Text = "男性"
        Me.rb男性.UseVisualStyleBackColor = True
        Me.pnl性別.Controls.Add(Me.rb男性)
        '
        'rb女性
        '
        Me.rb女性.Location = New System.Drawing.Point(65, 3)
        Me.rb女性.Size = New System.Drawing.Size(60, 23)
        Me.rb女性.Name = "rb女性"
        Me.rb女性.Tag = "利用者_性別,varchar,4,女性"
        Me.rb女性.Text = "女性"
        Me.rb女性.UseVisualStyleBackColor = True
        Me.pnl性別.Controls.Add(Me.rb女性)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(270, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "基本調査票_作成日"
        Me.TabPage基本.Controls.Add(Me.lbl_2)
        '
        'MyDate3
        '
        Me.MyDate3.Location = New System.Drawing.Point(380, 22)
        Me.MyDate3.Size = New System.Drawing.Size(130, 22)
        Me.MyDate3.Name = "MyDate3"
        Me.MyDate3.Tag = "基本調査票_作成日,datetime"
        Me.TabPage基本.Controls.Add(Me.MyDate3)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(520, 26)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "有効FROM"
        Me.TabPage基本.Controls.Add(Me.lbl_3)
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Location = New System.Drawing.Point(630, 22)
        Me.Date有効FROM.Size = New System.Drawing.Size(130, 22)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.Tag = "有効FROM,datetime"
        Me.TabPage基本.Controls.Add(Me.Date有効FROM)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(10, 60)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "有効TO"
        Me.TabPage基本.Controls.Add(Me.lbl_4)
        '
        'Date有効TO
        '
        Me.Date有効TO.Location = New System.Drawing.Point(120, 56)
        Me.Date有効TO.Size = New System.Drawing.Size(130, 22)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.Tag = "有効TO,datetime"
        Me.TabPage基本.Controls.Add(Me.Date有効TO)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(260, 60)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "初回計画作成日"
        Me.TabPage基本.Controls.Add(Me.lbl_5)
        '
        'date初回計画作成日
        '
        Me.date初回計画作成日.Location = New System.Drawing.Point(370, 56)
        Me.date初回計画作成日.Size = New System.Drawing.Size(130, 22)
        Me.date初回計画作成日.Name = "date初回計画作成日"
        Me.date初回計画作成日.Tag = "初回計画作成日,datetime"
        Me.TabPage基本.Controls.Add(Me.date初回計画作成日)
        Me.lbl_6.AutoSize = True
        Me.lbl_6.Location = New System.Drawing.Point(510, 60)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Text = "S計画変更日"
        Me.TabPage基本.Controls.Add(Me.lbl_6)
        '
        'dateS計画変更日
        '
        Me.dateS計画変更日.Location = New System.Drawing.Point(620, 56)
        Me.dateS計画変更日.Size = New System.Drawing.Size(130, 22)
        Me.dateS計画変更日.Name = "dateS計画変更日"
        Me.dateS計画変更日.Tag = "S計画変更日,datetime"
        Me.TabPage基本.Controls.Add(Me.dateS計画変更日)
        Me.lbl_7.AutoSize = True
        Me.lbl_7.Location = New System.Drawing.Point(10, 90)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Text = "介護区分"
        Me.TabPage基本.Controls.Add(Me.lbl_7)
        '
        'cmb介護区分
        '
        Me.cmb介護区分.Location = New System.Drawing.Point(120, 86)
        Me.cmb介護区分.Size = New System.Drawing.Size(200, 23)
        Me.cmb介護区分.Name = "cmb介護区分"
        Me.cmb介護区分.Tag = "介護区分,varchar,100"
        Me.cmb介護区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage基本.Controls.Add(Me.cmb介護区分)
        Me.lbl_8.AutoSize = True
        Me.lbl_8.Location = New System.Drawing.Point(330, 90)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Text = "フリガナ"
        Me.TabPage基本.Controls.Add(Me.lbl_8)
        '
        'txtフリガナ
        '
        Me.txtフリガナ.Location = New System.Drawing.Point(440, 86)
        Me.txtフリガナ.Size = New System.Drawing.Size(200, 23)
        Me.txtフリガナ.Name = "txtフリガナ"
        Me.txtフリガナ.Tag = "フリガナ,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txtフリガナ)
        Me.lbl_9.AutoSize = True
        Me.lbl_9.Location = New System.Drawing.Point(10, 121)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Text = "被保険者番号"
        Me.TabPage基本.Controls.Add(Me.lbl_9)
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Location = New System.Drawing.Point(120, 117)
        Me.txt被保険者番号.Size = New System.Drawing.Size(200, 23)
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Tag = "被保険者番号,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt被保険者番号)
        Me.lbl_10.AutoSize = True
        Me.lbl_10.Location = New System.Drawing.Point(330, 121)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Text = "利用者_氏名"
        Me.TabPage基本.Controls.Add(Me.lbl_10)
        '
        'txt利用者氏名
        '
        Me.txt利用者氏名.Location = New System.Drawing.Point(440, 117)
        Me.txt利用者氏名.Size = New System.Drawing.Size(200, 23)
        Me.txt利用者氏名.Name = "txt利用者氏名"
        Me.txt利用者氏名.Tag = "利用者_氏名,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt利用者氏名)
        Me.lbl_11.AutoSize = True
        Me.lbl_11.Location = New System.Drawing.Point(650, 121)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Text = "利用者_生年月日"
        Me.TabPage基本.Controls.Add(Me.lbl_11)
        '
        'date生年月日
        '
        Me.date生年月日.Location = New System.Drawing.Point(760, 117)
        Me.date生年月日.Size = New System.Drawing.Size(130, 22)
        Me.date生年月日.Name = "date生年月日"
        Me.date生年月日.Tag = "利用者_生年月日,datetime"
        Me.TabPage基本.Controls.Add(Me.date生年月日)
        Me.lbl_12.AutoSize = True
        Me.lbl_12.Location = New System.Drawing.Point(10, 152)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Text = "利用者_住所"
        Me.TabPage基本.Controls.Add(Me.lbl_12)
        '
        'txt利用者_住所
        '
        Me.txt利用者_住所.Location = New System.Drawing.Point(120, 148)
        Me.txt利用者_住所.Size = New System.Drawing.Size(200, 23)
        Me.txt利用者_住所.Name = "txt利用者_住所"
        Me.txt利用者_住所.Tag = "利用者_住所,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt利用者_住所)
        Me.lbl_13.AutoSize = True
        Me.lbl_13.Location = New System.Drawing.Point(330, 152)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Text = "利用者TEL"
        Me.TabPage基本.Controls.Add(Me.lbl_13)
        '
        'txt利用者TEL
        '
        Me.txt利用者TEL.Location = New System.Drawing.Point(440, 148)
        Me.txt利用者TEL.Size = New System.Drawing.Size(200, 23)
        Me.txt利用者TEL.Name = "txt利用者TEL"
        Me.txt利用者TEL.Tag = "利用者TEL,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt利用者TEL)
        Me.lbl_14.AutoSize = True
        Me.lbl_14.Location = New System.Drawing.Point(10, 183)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.Text = "計画作成者コード"
        Me.TabPage基本.Controls.Add(Me.lbl_14)
        '
        'cmb作成担当者
        '
        Me.cmb作成担当者.Location = New System.Drawing.Point(120, 179)
        Me.cmb作成担当者.Size = New System.Drawing.Size(200, 23)
        Me.cmb作成担当者.Name = "cmb作成担当者"
        Me.cmb作成担当者.Tag = "計画作成者コード,varchar,100"
        Me.cmb作成担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage基本.Controls.Add(Me.cmb作成担当者)
        Me.lbl_15.AutoSize = True
        Me.lbl_15.Location = New System.Drawing.Point(330, 183)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.Text = "支援事業所_番号"
        Me.TabPage基本.Controls.Add(Me.lbl_15)
        '
        'cmb支援事業所名
        '
        Me.cmb支援事業所名.Location = New System.Drawing.Point(440, 179)
        Me.cmb支援事業所名.Size = New System.Drawing.Size(200, 23)
        Me.cmb支援事業所名.Name = "cmb支援事業所名"
        Me.cmb支援事業所名.Tag = "支援事業所_番号,varchar,100"
        Me.cmb支援事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage基本.Controls.Add(Me.cmb支援事業所名)
        Me.lbl_16.AutoSize = True
        Me.lbl_16.Location = New System.Drawing.Point(10, 214)
        Me.lbl_16.Name = "lbl_16"
        Me.lbl_16.Text = "緊急氏名"
        Me.TabPage基本.Controls.Add(Me.lbl_16)
        '
        'txt緊急氏名
        '
        Me.txt緊急氏名.Location = New System.Drawing.Point(120, 210)
        Me.txt緊急氏名.Size = New System.Drawing.Size(200, 23)
        Me.txt緊急氏名.Name = "txt緊急氏名"
        Me.txt緊急氏名.Tag = "緊急氏名,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt緊急氏名)
        Me.lbl_17.AutoSize = True
        Me.lbl_17.Location = New System.Drawing.Point(330, 214)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.Text = "緊急住所"
        Me.TabPage基本.Controls.Add(Me.lbl_17)
        '
        'txt緊急住所
        '
        Me.txt緊急住所.Location = New System.Drawing.Point(440, 210)
        Me.txt緊急住所.Size = New System.Drawing.Size(200, 23)
        Me.txt緊急住所.Name = "txt緊急住所"
        Me.txt緊急住所.Tag = "緊急住所,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt緊急住所)
        Me.lbl_18.AutoSize = True
        Me.lbl_18.Location = New System.Drawing.Point(10, 245)
        Me.lbl_18.Name = "lbl_18"
        Me.lbl_18.Text = "緊急TEL"
        Me.TabPage基本.Controls.Add(Me.lbl_18)
        '
        'txt緊急TEL
        '
        Me.txt緊急TEL.Location = New System.Drawing.Point(120, 241)
        Me.txt緊急TEL.Size = New System.Drawing.Size(200, 23)
        Me.txt緊急TEL.Name = "txt緊急TEL"
        Me.txt緊急TEL.Tag = "緊急TEL,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt緊急TEL)
        Me.lbl_19.AutoSize = True
        Me.lbl_19.Location = New System.Drawing.Point(330, 245)
        Me.lbl_19.Name = "lbl_19"
        Me.lbl_19.Text = "主治医施設"
        Me.TabPage基本.Controls.Add(Me.lbl_19)
        '
        'cmb主治医施設
        '
        Me.cmb主治医施設.Location = New System.Drawing.Point(440, 241)
        Me.cmb主治医施設.Size = New System.Drawing.Size(200, 22)
        Me.cmb主治医施設.Name = "cmb主治医施設"
        Me.cmb主治医施設.Tag = "主治医施設,varchar,100"
        Me.TabPage基本.Controls.Add(Me.cmb主治医施設)
        Me.lbl_20.AutoSize = True
        Me.lbl_20.Location = New System.Drawing.Point(10, 276)
        Me.lbl_20.Name = "lbl_20"
        Me.lbl_20.Text = "主治医住所"
        Me.TabPage基本.Controls.Add(Me.lbl_20)
        '
        'txt主治医住所
        '
        Me.txt主治医住所.Location = New System.Drawing.Point(120, 272)
        Me.txt主治医住所.Size = New System.Drawing.Size(200, 23)
        Me.txt主治医住所.Name = "txt主治医住所"
        Me.txt主治医住所.Tag = "主治医住所,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt主治医住所)
        Me.lbl_21.AutoSize = True
        Me.lbl_21.Location = New System.Drawing.Point(330, 276)
        Me.lbl_21.Name = "lbl_21"
        Me.lbl_21.Text = "主治医名"
        Me.TabPage基本.Controls.Add(Me.lbl_21)
        '
        'cmb主治医名
        '
        Me.cmb主治医名.Location = New System.Drawing.Point(440, 272)
        Me.cmb主治医名.Size = New System.Drawing.Size(200, 22)
        Me.cmb主治医名.Name = "cmb主治医名"
        Me.cmb主治医名.Tag = "主治医名,varchar,100"
        Me.TabPage基本.Controls.Add(Me.cmb主治医名)
        Me.lbl_22.AutoSize = True
        Me.lbl_22.Location = New System.Drawing.Point(10, 307)
        Me.lbl_22.Name = "lbl_22"
        Me.lbl_22.Text = "主治医TEL"
        Me.TabPage基本.Controls.Add(Me.lbl_22)
        '
        'txt主治医TEL
        '
        Me.txt主治医TEL.Location = New System.Drawing.Point(120, 303)
        Me.txt主治医TEL.Size = New System.Drawing.Size(200, 23)
        Me.txt主治医TEL.Name = "txt主治医TEL"
        Me.txt主治医TEL.Tag = "主治医TEL,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt主治医TEL)
        Me.lbl_23.AutoSize = True
        Me.lbl_23.Location = New System.Drawing.Point(330, 307)
        Me.lbl_23.Name = "lbl_23"
        Me.lbl_23.Text = "既往症"
        Me.TabPage基本.Controls.Add(Me.lbl_23)
        '
        'txt既往症
        '
        Me.txt既往症.Location = New System.Drawing.Point(440, 303)
        Me.txt既往症.Size = New System.Drawing.Size(200, 23)
        Me.txt既往症.Name = "txt既往症"
        Me.txt既往症.Tag = "既往症,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt既往症)
        Me.lbl_24.AutoSize = True
        Me.lbl_24.Location = New System.Drawing.Point(10, 338)
        Me.lbl_24.Name = "lbl_24"
        Me.lbl_24.Text = "服用薬"
        Me.TabPage基本.Controls.Add(Me.lbl_24)
        '
        'txt服用薬
        '
        Me.txt服用薬.Location = New System.Drawing.Point(120, 334)
        Me.txt服用薬.Size = New System.Drawing.Size(200, 23)
        Me.txt服用薬.Name = "txt服用薬"
        Me.txt服用薬.Tag = "服用薬,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt服用薬)
        Me.lbl_25.AutoSize = True
        Me.lbl_25.Location = New System.Drawing.Point(330, 338)
        Me.lbl_25.Name = "lbl_25"
        Me.lbl_25.Text = "希望サービス"
        Me.TabPage基本.Controls.Add(Me.lbl_25)
        '
        'txt希望サービス
        '
        Me.txt希望サービス.Location = New System.Drawing.Point(440, 334)
        Me.txt希望サービス.Size = New System.Drawing.Size(200, 23)
        Me.txt希望サービス.Name = "txt希望サービス"
        Me.txt希望サービス.Tag = "希望サービス,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt希望サービス)
        Me.lbl_26.AutoSize = True
        Me.lbl_26.Location = New System.Drawing.Point(10, 369)
        Me.lbl_26.Name = "lbl_26"
        Me.lbl_26.Text = "介護保険外"
        Me.TabPage基本.Controls.Add(Me.lbl_26)
        '
        'txt介護保険外
        '
        Me.txt介護保険外.Location = New System.Drawing.Point(120, 365)
        Me.txt介護保険外.Size = New System.Drawing.Size(200, 23)
        Me.txt介護保険外.Name = "txt介護保険外"
        Me.txt介護保険外.Tag = "介護保険外,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt介護保険外)
        Me.lbl_27.AutoSize = True
        Me.lbl_27.Location = New System.Drawing.Point(330, 369)
        Me.lbl_27.Name = "lbl_27"
        Me.lbl_27.Text = "午前1"
        Me.TabPage基本.Controls.Add(Me.lbl_27)
        '
        'txt午前1
        '
        Me.txt午前1.Location = New System.Drawing.Point(440, 365)
        Me.txt午前1.Size = New System.Drawing.Size(200, 23)
        Me.txt午前1.Name = "txt午前1"
        Me.txt午前1.Tag = "午前1,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前1)
        Me.lbl_28.AutoSize = True
        Me.lbl_28.Location = New System.Drawing.Point(10, 400)
        Me.lbl_28.Name = "lbl_28"
        Me.lbl_28.Text = "午前2"
        Me.TabPage基本.Controls.Add(Me.lbl_28)
        '
        'txt午前2
        '
        Me.txt午前2.Location = New System.Drawing.Point(120, 396)
        Me.txt午前2.Size = New System.Drawing.Size(200, 23)
        Me.txt午前2.Name = "txt午前2"
        Me.txt午前2.Tag = "午前2,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前2)
        Me.lbl_29.AutoSize = True
        Me.lbl_29.Location = New System.Drawing.Point(330, 400)
        Me.lbl_29.Name = "lbl_29"
        Me.lbl_29.Text = "午前3"
        Me.TabPage基本.Controls.Add(Me.lbl_29)
        '
        'txt午前3
        '
        Me.txt午前3.Location = New System.Drawing.Point(440, 396)
        Me.txt午前3.Size = New System.Drawing.Size(200, 23)
        Me.txt午前3.Name = "txt午前3"
        Me.txt午前3.Tag = "午前3,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前3)
        Me.lbl_30.AutoSize = True
        Me.lbl_30.Location = New System.Drawing.Point(10, 431)
        Me.lbl_30.Name = "lbl_30"
        Me.lbl_30.Text = "午前4"
        Me.TabPage基本.Controls.Add(Me.lbl_30)
        '
        'txt午前4
        '
        Me.txt午前4.Location = New System.Drawing.Point(120, 427)
        Me.txt午前4.Size = New System.Drawing.Size(200, 23)
        Me.txt午前4.Name = "txt午前4"
        Me.txt午前4.Tag = "午前4,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前4)
        Me.lbl_31.AutoSize = True
        Me.lbl_31.Location = New System.Drawing.Point(330, 431)
        Me.lbl_31.Name = "lbl_31"
        Me.lbl_31.Text = "午前5"
        Me.TabPage基本.Controls.Add(Me.lbl_31)
        '
        'txt午前5
        '
        Me.txt午前5.Location = New System.Drawing.Point(440, 427)
        Me.txt午前5.Size = New System.Drawing.Size(200, 23)
        Me.txt午前5.Name = "txt午前5"
        Me.txt午前5.Tag = "午前5,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前5)
        Me.lbl_32.AutoSize = True
        Me.lbl_32.Location = New System.Drawing.Point(10, 462)
        Me.lbl_32.Name = "lbl_32"
        Me.lbl_32.Text = "午前6"
        Me.TabPage基本.Controls.Add(Me.lbl_32)
        '
        'txt午前6
        '
        Me.txt午前6.Location = New System.Drawing.Point(120, 458)
        Me.txt午前6.Size = New System.Drawing.Size(200, 23)
        Me.txt午前6.Name = "txt午前6"
        Me.txt午前6.Tag = "午前6,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前6)
        Me.lbl_33.AutoSize = True
        Me.lbl_33.Location = New System.Drawing.Point(330, 462)
        Me.lbl_33.Name = "lbl_33"
        Me.lbl_33.Text = "午前7"
        Me.TabPage基本.Controls.Add(Me.lbl_33)
        '
        'txt午前7
        '
        Me.txt午前7.Location = New System.Drawing.Point(440, 458)
        Me.txt午前7.Size = New System.Drawing.Size(200, 23)
        Me.txt午前7.Name = "txt午前7"
        Me.txt午前7.Tag = "午前7,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午前7)
        Me.lbl_34.AutoSize = True
        Me.lbl_34.Location = New System.Drawing.Point(10, 493)
        Me.lbl_34.Name = "lbl_34"
        Me.lbl_34.Text = "午後1"
        Me.TabPage基本.Controls.Add(Me.lbl_34)
        '
        'txt午後1
        '
        Me.txt午後1.Location = New System.Drawing.Point(120, 489)
        Me.txt午後1.Size = New System.Drawing.Size(200, 23)
        Me.txt午後1.Name = "txt午後1"
        Me.txt午後1.Tag = "午後1,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後1)
        Me.lbl_35.AutoSize = True
        Me.lbl_35.Location = New System.Drawing.Point(330, 493)
        Me.lbl_35.Name = "lbl_35"
        Me.lbl_35.Text = "午後2"
        Me.TabPage基本.Controls.Add(Me.lbl_35)
        '
        'txt午後2
        '
        Me.txt午後2.Location = New System.Drawing.Point(440, 489)
        Me.txt午後2.Size = New System.Drawing.Size(200, 23)
        Me.txt午後2.Name = "txt午後2"
        Me.txt午後2.Tag = "午後2,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後2)
        Me.lbl_36.AutoSize = True
        Me.lbl_36.Location = New System.Drawing.Point(10, 524)
        Me.lbl_36.Name = "lbl_36"
        Me.lbl_36.Text = "午後3"
        Me.TabPage基本.Controls.Add(Me.lbl_36)
        '
        'txt午後3
        '
        Me.txt午後3.Location = New System.Drawing.Point(120, 520)
        Me.txt午後3.Size = New System.Drawing.Size(200, 23)
        Me.txt午後3.Name = "txt午後3"
        Me.txt午後3.Tag = "午後3,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後3)
        Me.lbl_37.AutoSize = True
        Me.lbl_37.Location = New System.Drawing.Point(330, 524)
        Me.lbl_37.Name = "lbl_37"
        Me.lbl_37.Text = "午後4"
        Me.TabPage基本.Controls.Add(Me.lbl_37)
        '
        'txt午後4
        '
        Me.txt午後4.Location = New System.Drawing.Point(440, 520)
        Me.txt午後4.Size = New System.Drawing.Size(200, 23)
        Me.txt午後4.Name = "txt午後4"
        Me.txt午後4.Tag = "午後4,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後4)
        Me.lbl_38.AutoSize = True
        Me.lbl_38.Location = New System.Drawing.Point(10, 555)
        Me.lbl_38.Name = "lbl_38"
        Me.lbl_38.Text = "午後5"
        Me.TabPage基本.Controls.Add(Me.lbl_38)
        '
        'txt午後5
        '
        Me.txt午後5.Location = New System.Drawing.Point(120, 551)
        Me.txt午後5.Size = New System.Drawing.Size(200, 23)
        Me.txt午後5.Name = "txt午後5"
        Me.txt午後5.Tag = "午後5,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後5)
        Me.lbl_39.AutoSize = True
        Me.lbl_39.Location = New System.Drawing.Point(330, 555)
        Me.lbl_39.Name = "lbl_39"
        Me.lbl_39.Text = "午後6"
        Me.TabPage基本.Controls.Add(Me.lbl_39)
        '
        'txt午後6
        '
        Me.txt午後6.Location = New System.Drawing.Point(440, 551)
        Me.txt午後6.Size = New System.Drawing.Size(200, 23)
        Me.txt午後6.Name = "txt午後6"
        Me.txt午後6.Tag = "午後6,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後6)
        Me.lbl_40.AutoSize = True
        Me.lbl_40.Location = New System.Drawing.Point(10, 586)
        Me.lbl_40.Name = "lbl_40"
        Me.lbl_40.Text = "午後7"
        Me.TabPage基本.Controls.Add(Me.lbl_40)
        '
        'txt午後7
        '
        Me.txt午後7.Location = New System.Drawing.Point(120, 582)
        Me.txt午後7.Size = New System.Drawing.Size(200, 23)
        Me.txt午後7.Name = "txt午後7"
        Me.txt午後7.Tag = "午後7,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt午後7)
        Me.lbl_41.AutoSize = True
        Me.lbl_41.Location = New System.Drawing.Point(330, 586)
        Me.lbl_41.Name = "lbl_41"
        Me.lbl_41.Text = "補足"
        Me.TabPage基本.Controls.Add(Me.lbl_41)
        '
        'txt補足
        '
        Me.txt補足.Location = New System.Drawing.Point(440, 582)
        Me.txt補足.Size = New System.Drawing.Size(200, 23)
        Me.txt補足.Name = "txt補足"
        Me.txt補足.Tag = "補足,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt補足)
        '
        'chk種類_トイレ
        '
        Me.chk種類_トイレ.Location = New System.Drawing.Point(650, 582)
        Me.chk種類_トイレ.Size = New System.Drawing.Size(150, 23)
        Me.chk種類_トイレ.Name = "chk種類_トイレ"
        Me.chk種類_トイレ.Tag = "種類_トイレ,varchar,1"
        Me.chk種類_トイレ.Text = "トイレ"
        Me.chk種類_トイレ.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk種類_トイレ)
        '
        'chk種類_紙おむつ
        '
        Me.chk種類_紙おむつ.Location = New System.Drawing.Point(10, 613)
        Me.chk種類_紙おむつ.Size = New System.Drawing.Size(150, 23)
        Me.chk種類_紙おむつ.Name = "chk種類_紙おむつ"
        Me.chk種類_紙おむつ.Tag = "種類_紙おむつ,varchar,1"
        Me.chk種類_紙おむつ.Text = "紙おむつ"
        Me.chk種類_紙おむつ.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk種類_紙おむつ)
        '
        'chk種類_パット
        '
        Me.chk種類_パット.Location = New System.Drawing.Point(170, 613)
        Me.chk種類_パット.Size = New System.Drawing.Size(150, 23)
        Me.chk種類_パット.Name = "chk種類_パット"
        Me.chk種類_パット.Tag = "種類_パット,varchar,1"
        Me.chk種類_パット.Text = "パット"
        Me.chk種類_パット.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk種類_パット)
        '
        'chk種類_ポータブルトイレ
        '
        Me.chk種類_ポータブルトイレ.Location = New System.Drawing.Point(330, 613)
        Me.chk種類_ポータブルトイレ.Size = New System.Drawing.Size(150, 23)
        Me.chk種類_ポータブルトイレ.Name = "chk種類_ポータブルトイレ"
        Me.chk種類_ポータブルトイレ.Tag = "種類_ポータブルトイレ,varchar,1"
        Me.chk種類_ポータブルトイレ.Text = "ポータブルトイレ"
        Me.chk種類_ポータブルトイレ.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk種類_ポータブルトイレ)
        '
        'chk種類_尿器
        '
        Me.chk種類_尿器.Location = New System.Drawing.Point(490, 613)
        Me.chk種類_尿器.Size = New System.Drawing.Size(150, 23)
        Me.chk種類_尿器.Name = "chk種類_尿器"
        Me.chk種類_尿器.Tag = "種類_尿器,varchar,1"
        Me.chk種類_尿器.Text = "尿器"
        Me.chk種類_尿器.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk種類_尿器)
        '
        'chk器具_杖
        '
        Me.chk器具_杖.Location = New System.Drawing.Point(650, 613)
        Me.chk器具_杖.Size = New System.Drawing.Size(150, 23)
        Me.chk器具_杖.Name = "chk器具_杖"
        Me.chk器具_杖.Tag = "器具_杖,varchar,1"
        Me.chk器具_杖.Text = "杖"
        Me.chk器具_杖.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk器具_杖)
        '
        'chk器具_歩行器
        '
        Me.chk器具_歩行器.Location = New System.Drawing.Point(10, 644)
        Me.chk器具_歩行器.Size = New System.Drawing.Size(150, 23)
        Me.chk器具_歩行器.Name = "chk器具_歩行器"
        Me.chk器具_歩行器.Tag = "器具_歩行器,varchar,1"
        Me.chk器具_歩行器.Text = "歩行器"
        Me.chk器具_歩行器.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk器具_歩行器)
        '
        'chk器具_装具
        '
        Me.chk器具_装具.Location = New System.Drawing.Point(170, 644)
        Me.chk器具_装具.Size = New System.Drawing.Size(150, 23)
        Me.chk器具_装具.Name = "chk器具_装具"
        Me.chk器具_装具.Tag = "器具_装具,varchar,1"
        Me.chk器具_装具.Text = "装具"
        Me.chk器具_装具.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk器具_装具)
        '
        'chk器具_移動リフト
        '
        Me.chk器具_移動リフト.Location = New System.Drawing.Point(330, 644)
        Me.chk器具_移動リフト.Size = New System.Drawing.Size(150, 23)
        Me.chk器具_移動リフト.Name = "chk器具_移動リフト"
        Me.chk器具_移動リフト.Tag = "器具_移動リフト,varchar,1"
        Me.chk器具_移動リフト.Text = "移動リフト"
        Me.chk器具_移動リフト.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk器具_移動リフト)
        '
        'chk器具_車椅子
        '
        Me.chk器具_車椅子.Location = New System.Drawing.Point(490, 644)
        Me.chk器具_車椅子.Size = New System.Drawing.Size(150, 23)
        Me.chk器具_車椅子.Name = "chk器具_車椅子"
        Me.chk器具_車椅子.Tag = "器具_車椅子,varchar,1"
        Me.chk器具_車椅子.Text = "車椅子"
        Me.chk器具_車椅子.UseVisualStyleBackColor = True
        Me.TabPage基本.Controls.Add(Me.chk器具_車椅子)
        Me.lbl_42.AutoSize = True
        Me.lbl_42.Location = New System.Drawing.Point(10, 679)
        Me.lbl_42.Name = "lbl_42"
        Me.lbl_42.Text = "備考_食事"
        Me.TabPage基本.Controls.Add(Me.lbl_42)
        '
        'txt備考_食事
        '
        Me.txt備考_食事.Location = New System.Drawing.Point(120, 675)
        Me.txt備考_食事.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_食事.Name = "txt備考_食事"
        Me.txt備考_食事.Tag = "備考_食事,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_食事)
        Me.lbl_43.AutoSize = True
        Me.lbl_43.Location = New System.Drawing.Point(330, 679)
        Me.lbl_43.Name = "lbl_43"
        Me.lbl_43.Text = "備考_嚥下など"
        Me.TabPage基本.Controls.Add(Me.lbl_43)
        '
        'txt備考_嚥下など
        '
        Me.txt備考_嚥下など.Location = New System.Drawing.Point(440, 675)
        Me.txt備考_嚥下など.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_嚥下など.Name = "txt備考_嚥下など"
        Me.txt備考_嚥下など.Tag = "備考_嚥下など,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_嚥下など)
        Me.lbl_44.AutoSize = True
        Me.lbl_44.Location = New System.Drawing.Point(10, 710)
        Me.lbl_44.Name = "lbl_44"
        Me.lbl_44.Text = "備考_主食"
        Me.TabPage基本.Controls.Add(Me.lbl_44)
        '
        'txt備考_主食
        '
        Me.txt備考_主食.Location = New System.Drawing.Point(120, 706)
        Me.txt備考_主食.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_主食.Name = "txt備考_主食"
        Me.txt備考_主食.Tag = "備考_主食,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_主食)
        Me.lbl_45.AutoSize = True
        Me.lbl_45.Location = New System.Drawing.Point(330, 710)
        Me.lbl_45.Name = "lbl_45"
        Me.lbl_45.Text = "備考_副食"
        Me.TabPage基本.Controls.Add(Me.lbl_45)
        '
        'txt備考_副食
        '
        Me.txt備考_副食.Location = New System.Drawing.Point(440, 706)
        Me.txt備考_副食.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_副食.Name = "txt備考_副食"
        Me.txt備考_副食.Tag = "備考_副食,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_副食)
        Me.lbl_46.AutoSize = True
        Me.lbl_46.Location = New System.Drawing.Point(10, 741)
        Me.lbl_46.Name = "lbl_46"
        Me.lbl_46.Text = "備考_排泄"
        Me.TabPage基本.Controls.Add(Me.lbl_46)
        '
        'txt備考_排泄
        '
        Me.txt備考_排泄.Location = New System.Drawing.Point(120, 737)
        Me.txt備考_排泄.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_排泄.Name = "txt備考_排泄"
        Me.txt備考_排泄.Tag = "備考_排泄,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_排泄)
        Me.lbl_47.AutoSize = True
        Me.lbl_47.Location = New System.Drawing.Point(330, 741)
        Me.lbl_47.Name = "lbl_47"
        Me.lbl_47.Text = "備考_尿意"
        Me.TabPage基本.Controls.Add(Me.lbl_47)
        '
        'txt備考_尿意
        '
        Me.txt備考_尿意.Location = New System.Drawing.Point(440, 737)
        Me.txt備考_尿意.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_尿意.Name = "txt備考_尿意"
        Me.txt備考_尿意.Tag = "備考_尿意,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_尿意)
        Me.lbl_48.AutoSize = True
        Me.lbl_48.Location = New System.Drawing.Point(10, 772)
        Me.lbl_48.Name = "lbl_48"
        Me.lbl_48.Text = "備考_便意"
        Me.TabPage基本.Controls.Add(Me.lbl_48)
        '
        'txt備考_便意
        '
        Me.txt備考_便意.Location = New System.Drawing.Point(120, 768)
        Me.txt備考_便意.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_便意.Name = "txt備考_便意"
        Me.txt備考_便意.Tag = "備考_便意,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_便意)
        Me.lbl_49.AutoSize = True
        Me.lbl_49.Location = New System.Drawing.Point(330, 772)
        Me.lbl_49.Name = "lbl_49"
        Me.lbl_49.Text = "備考_種類"
        Me.TabPage基本.Controls.Add(Me.lbl_49)
        '
        'txt備考_種類
        '
        Me.txt備考_種類.Location = New System.Drawing.Point(440, 768)
        Me.txt備考_種類.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_種類.Name = "txt備考_種類"
        Me.txt備考_種類.Tag = "備考_種類,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_種類)
        Me.lbl_50.AutoSize = True
        Me.lbl_50.Location = New System.Drawing.Point(10, 803)
        Me.lbl_50.Name = "lbl_50"
        Me.lbl_50.Text = "備考_入浴"
        Me.TabPage基本.Controls.Add(Me.lbl_50)
        '
        'txt備考_入浴
        '
        Me.txt備考_入浴.Location = New System.Drawing.Point(120, 799)
        Me.txt備考_入浴.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_入浴.Name = "txt備考_入浴"
        Me.txt備考_入浴.Tag = "備考_入浴,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_入浴)
        Me.lbl_51.AutoSize = True
        Me.lbl_51.Location = New System.Drawing.Point(330, 803)
        Me.lbl_51.Name = "lbl_51"
        Me.lbl_51.Text = "備考_歩行"
        Me.TabPage基本.Controls.Add(Me.lbl_51)
        '
        'txt備考_歩行
        '
        Me.txt備考_歩行.Location = New System.Drawing.Point(440, 799)
        Me.txt備考_歩行.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_歩行.Name = "txt備考_歩行"
        Me.txt備考_歩行.Tag = "備考_歩行,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_歩行)
        Me.lbl_52.AutoSize = True
        Me.lbl_52.Location = New System.Drawing.Point(10, 834)
        Me.lbl_52.Name = "lbl_52"
        Me.lbl_52.Text = "備考_起立"
        Me.TabPage基本.Controls.Add(Me.lbl_52)
        '
        'txt備考_起立
        '
        Me.txt備考_起立.Location = New System.Drawing.Point(120, 830)
        Me.txt備考_起立.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_起立.Name = "txt備考_起立"
        Me.txt備考_起立.Tag = "備考_起立,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_起立)
        Me.lbl_53.AutoSize = True
        Me.lbl_53.Location = New System.Drawing.Point(330, 834)
        Me.lbl_53.Name = "lbl_53"
        Me.lbl_53.Text = "備考_器具"
        Me.TabPage基本.Controls.Add(Me.lbl_53)
        '
        'txt備考_器具
        '
        Me.txt備考_器具.Location = New System.Drawing.Point(440, 830)
        Me.txt備考_器具.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_器具.Name = "txt備考_器具"
        Me.txt備考_器具.Tag = "備考_器具,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_器具)
        Me.lbl_54.AutoSize = True
        Me.lbl_54.Location = New System.Drawing.Point(10, 865)
        Me.lbl_54.Name = "lbl_54"
        Me.lbl_54.Text = "備考_睡眠と更衣"
        Me.TabPage基本.Controls.Add(Me.lbl_54)
        '
        'txt備考_睡眠と更衣
        '
        Me.txt備考_睡眠と更衣.Location = New System.Drawing.Point(120, 861)
        Me.txt備考_睡眠と更衣.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_睡眠と更衣.Name = "txt備考_睡眠と更衣"
        Me.txt備考_睡眠と更衣.Tag = "備考_睡眠と更衣,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_睡眠と更衣)
        Me.lbl_55.AutoSize = True
        Me.lbl_55.Location = New System.Drawing.Point(330, 865)
        Me.lbl_55.Name = "lbl_55"
        Me.lbl_55.Text = "備考_視力と聴力"
        Me.TabPage基本.Controls.Add(Me.lbl_55)
        '
        'txt備考_視力と聴力
        '
        Me.txt備考_視力と聴力.Location = New System.Drawing.Point(440, 861)
        Me.txt備考_視力と聴力.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_視力と聴力.Name = "txt備考_視力と聴力"
        Me.txt備考_視力と聴力.Tag = "備考_視力と聴力,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_視力と聴力)
        Me.lbl_56.AutoSize = True
        Me.lbl_56.Location = New System.Drawing.Point(10, 896)
        Me.lbl_56.Name = "lbl_56"
        Me.lbl_56.Text = "備考_言語"
        Me.TabPage基本.Controls.Add(Me.lbl_56)
        '
        'txt備考_言語
        '
        Me.txt備考_言語.Location = New System.Drawing.Point(120, 892)
        Me.txt備考_言語.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_言語.Name = "txt備考_言語"
        Me.txt備考_言語.Tag = "備考_言語,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_言語)
        Me.lbl_57.AutoSize = True
        Me.lbl_57.Location = New System.Drawing.Point(330, 896)
        Me.lbl_57.Name = "lbl_57"
        Me.lbl_57.Text = "備考_嗜好"
        Me.TabPage基本.Controls.Add(Me.lbl_57)
        '
        'txt備考_嗜好
        '
        Me.txt備考_嗜好.Location = New System.Drawing.Point(440, 892)
        Me.txt備考_嗜好.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_嗜好.Name = "txt備考_嗜好"
        Me.txt備考_嗜好.Tag = "備考_嗜好,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_嗜好)
        Me.lbl_58.AutoSize = True
        Me.lbl_58.Location = New System.Drawing.Point(10, 927)
        Me.lbl_58.Name = "lbl_58"
        Me.lbl_58.Text = "備考_認知症と問題行動"
        Me.TabPage基本.Controls.Add(Me.lbl_58)
        '
        'txt備考_認知症と問題行動
        '
        Me.txt備考_認知症と問題行動.Location = New System.Drawing.Point(120, 923)
        Me.txt備考_認知症と問題行動.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_認知症と問題行動.Name = "txt備考_認知症と問題行動"
        Me.txt備考_認知症と問題行動.Tag = "備考_認知症と問題行動,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_認知症と問題行動)
        Me.lbl_59.AutoSize = True
        Me.lbl_59.Location = New System.Drawing.Point(330, 927)
        Me.lbl_59.Name = "lbl_59"
        Me.lbl_59.Text = "備考_買物と調理"
        Me.TabPage基本.Controls.Add(Me.lbl_59)
        '
        'txt備考_買物と調理
        '
        Me.txt備考_買物と調理.Location = New System.Drawing.Point(440, 923)
        Me.txt備考_買物と調理.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_買物と調理.Name = "txt備考_買物と調理"
        Me.txt備考_買物と調理.Tag = "備考_買物と調理,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_買物と調理)
        Me.lbl_60.AutoSize = True
        Me.lbl_60.Location = New System.Drawing.Point(10, 958)
        Me.lbl_60.Name = "lbl_60"
        Me.lbl_60.Text = "備考_掃除と洗濯"
        Me.TabPage基本.Controls.Add(Me.lbl_60)
        '
        'txt備考_掃除と洗濯
        '
        Me.txt備考_掃除と洗濯.Location = New System.Drawing.Point(120, 954)
        Me.txt備考_掃除と洗濯.Size = New System.Drawing.Size(200, 23)
        Me.txt備考_掃除と洗濯.Name = "txt備考_掃除と洗濯"
        Me.txt備考_掃除と洗濯.Tag = "備考_掃除と洗濯,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt備考_掃除と洗濯)
        Me.lbl_61.AutoSize = True
        Me.lbl_61.Location = New System.Drawing.Point(330, 958)
        Me.lbl_61.Name = "lbl_61"
        Me.lbl_61.Text = "嚥下"
        Me.TabPage基本.Controls.Add(Me.lbl_61)
        '
        'txt嚥下
        '
        Me.txt嚥下.Location = New System.Drawing.Point(440, 954)
        Me.txt嚥下.Size = New System.Drawing.Size(200, 23)
        Me.txt嚥下.Name = "txt嚥下"
        Me.txt嚥下.Tag = "嚥下,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt嚥下)
        Me.lbl_62.AutoSize = True
        Me.lbl_62.Location = New System.Drawing.Point(10, 989)
        Me.lbl_62.Name = "lbl_62"
        Me.lbl_62.Text = "義歯"
        Me.TabPage基本.Controls.Add(Me.lbl_62)
        '
        'txt義歯
        '
        Me.txt義歯.Location = New System.Drawing.Point(120, 985)
        Me.txt義歯.Size = New System.Drawing.Size(200, 23)
        Me.txt義歯.Name = "txt義歯"
        Me.txt義歯.Tag = "義歯,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt義歯)
        Me.lbl_63.AutoSize = True
        Me.lbl_63.Location = New System.Drawing.Point(330, 989)
        Me.lbl_63.Name = "lbl_63"
        Me.lbl_63.Text = "治療食"
        Me.TabPage基本.Controls.Add(Me.lbl_63)
        '
        'txt治療食
        '
        Me.txt治療食.Location = New System.Drawing.Point(440, 985)
        Me.txt治療食.Size = New System.Drawing.Size(200, 23)
        Me.txt治療食.Name = "txt治療食"
        Me.txt治療食.Tag = "治療食,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt治療食)
        Me.lbl_64.AutoSize = True
        Me.lbl_64.Location = New System.Drawing.Point(10, 1020)
        Me.lbl_64.Name = "lbl_64"
        Me.lbl_64.Text = "喫煙量"
        Me.TabPage基本.Controls.Add(Me.lbl_64)
        '
        'txt喫煙量
        '
        Me.txt喫煙量.Location = New System.Drawing.Point(120, 1016)
        Me.txt喫煙量.Size = New System.Drawing.Size(200, 23)
        Me.txt喫煙量.Name = "txt喫煙量"
        Me.txt喫煙量.Tag = "喫煙量,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt喫煙量)
        Me.lbl_65.AutoSize = True
        Me.lbl_65.Location = New System.Drawing.Point(330, 1020)
        Me.lbl_65.Name = "lbl_65"
        Me.lbl_65.Text = "飲酒量"
        Me.TabPage基本.Controls.Add(Me.lbl_65)
        '
        'txt飲酒量
        '
        Me.txt飲酒量.Location = New System.Drawing.Point(440, 1016)
        Me.txt飲酒量.Size = New System.Drawing.Size(200, 23)
        Me.txt飲酒量.Name = "txt飲酒量"
        Me.txt飲酒量.Tag = "飲酒量,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt飲酒量)
        Me.lbl_66.AutoSize = True
        Me.lbl_66.Location = New System.Drawing.Point(10, 1051)
        Me.lbl_66.Name = "lbl_66"
        Me.lbl_66.Text = "その他"
        Me.TabPage基本.Controls.Add(Me.lbl_66)
        '
        'txtその他
        '
        Me.txtその他.Location = New System.Drawing.Point(120, 1047)
        Me.txtその他.Size = New System.Drawing.Size(200, 23)
        Me.txtその他.Name = "txtその他"
        Me.txtその他.Tag = "その他,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txtその他)
        Me.lbl_67.AutoSize = True
        Me.lbl_67.Location = New System.Drawing.Point(330, 1051)
        Me.lbl_67.Name = "lbl_67"
        Me.lbl_67.Text = "医療保険"
        Me.TabPage基本.Controls.Add(Me.lbl_67)
        '
        'txt医療保険
        '
        Me.txt医療保険.Location = New System.Drawing.Point(440, 1047)
        Me.txt医療保険.Size = New System.Drawing.Size(200, 23)
        Me.txt医療保険.Name = "txt医療保険"
        Me.txt医療保険.Tag = "医療保険,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt医療保険)
        Me.lbl_68.AutoSize = True
        Me.lbl_68.Location = New System.Drawing.Point(10, 1082)
        Me.lbl_68.Name = "lbl_68"
        Me.lbl_68.Text = "身体障害者手帳_種"
        Me.TabPage基本.Controls.Add(Me.lbl_68)
        '
        'txt身体障害者手帳_種
        '
        Me.txt身体障害者手帳_種.Location = New System.Drawing.Point(120, 1078)
        Me.txt身体障害者手帳_種.Size = New System.Drawing.Size(200, 23)
        Me.txt身体障害者手帳_種.Name = "txt身体障害者手帳_種"
        Me.txt身体障害者手帳_種.Tag = "身体障害者手帳_種,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt身体障害者手帳_種)
        Me.lbl_69.AutoSize = True
        Me.lbl_69.Location = New System.Drawing.Point(330, 1082)
        Me.lbl_69.Name = "lbl_69"
        Me.lbl_69.Text = "身体障害者手帳_級"
        Me.TabPage基本.Controls.Add(Me.lbl_69)
        '
        'txt身体障害者手帳_級
        '
        Me.txt身体障害者手帳_級.Location = New System.Drawing.Point(440, 1078)
        Me.txt身体障害者手帳_級.Size = New System.Drawing.Size(200, 23)
        Me.txt身体障害者手帳_級.Name = "txt身体障害者手帳_級"
        Me.txt身体障害者手帳_級.Tag = "身体障害者手帳_級,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt身体障害者手帳_級)
        Me.lbl_70.AutoSize = True
        Me.lbl_70.Location = New System.Drawing.Point(10, 1113)
        Me.lbl_70.Name = "lbl_70"
        Me.lbl_70.Text = "生活保護"
        Me.TabPage基本.Controls.Add(Me.lbl_70)
        '
        'txt生活保護
        '
        Me.txt生活保護.Location = New System.Drawing.Point(120, 1109)
        Me.txt生活保護.Size = New System.Drawing.Size(200, 23)
        Me.txt生活保護.Name = "txt生活保護"
        Me.txt生活保護.Tag = "生活保護,varchar,100"
        Me.TabPage基本.Controls.Add(Me.txt生活保護)
        Me.lbl_71.AutoSize = True
        Me.lbl_71.Location = New System.Drawing.Point(330, 1113)
        Me.lbl_71.Name = "lbl_71"
        Me.lbl_71.Text = "寝たきり度"
        Me.TabPage基本.Controls.Add(Me.lbl_71)
        '
        'cmb寝たきり度
        '
        Me.cmb寝たきり度.Location = New System.Drawing.Point(440, 1109)
        Me.cmb寝たきり度.Size = New System.Drawing.Size(200, 23)
        Me.cmb寝たきり度.Name = "cmb寝たきり度"
        Me.cmb寝たきり度.Tag = "寝たきり度,varchar,100"
        Me.cmb寝たきり度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage基本.Controls.Add(Me.cmb寝たきり度)
        Me.lbl_72.AutoSize = True
        Me.lbl_72.Location = New System.Drawing.Point(10, 1144)
        Me.lbl_72.Name = "lbl_72"
        Me.lbl_72.Text = "認知症度"
        Me.TabPage基本.Controls.Add(Me.lbl_72)
        '
        'cmb認知症度
        '
        Me.cmb認知症度.Location = New System.Drawing.Point(120, 1140)
        Me.cmb認知症度.Size = New System.Drawing.Size(200, 23)
        Me.cmb認知症度.Name = "cmb認知症度"
        Me.cmb認知症度.Tag = "認知症度,varchar,100"
        Me.cmb認知症度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TabPage基本.Controls.Add(Me.cmb認知症度)
        Me.lbl_73.AutoSize = True
        Me.lbl_73.Location = New System.Drawing.Point(330, 1144)
        Me.lbl_73.Name = "lbl_73"
        Me.lbl_73.Text = "利用者_郵便番号"
        Me.TabPage基本.Controls.Add(Me.lbl_73)
        '
        'zip利用者住所
        '
        Me.zip利用者住所.Location = New System.Drawing.Point(440, 1140)
        Me.zip利用者住所.Size = New System.Drawing.Size(130, 22)
        Me.zip利用者住所.Name = "zip利用者住所"
        Me.zip利用者住所.Tag = "利用者_郵便番号,varchar,100"
        Me.TabPage基本.Controls.Add(Me.zip利用者住所)
        Me.lbl_74.AutoSize = True
        Me.lbl_74.Location = New System.Drawing.Point(580, 1144)
        Me.lbl_74.Name = "lbl_74"
        Me.lbl_74.Text = "利用者住所_都道府県"
        Me.TabPage基本.Controls.Add(Me.lbl_74)
        '
        'hist都道府県_利用者住所
        '
        Me.hist都道府県_利用者住所.Location = New System.Drawing.Point(690, 1140)
        Me.hist都道府県_利用者住所.Size = New System.Drawing.Size(200, 22)
        Me.hist都道府県_利用者住所.Name = "hist都道府県_利用者住所"
        Me.hist都道府県_利用者住所.Tag = "利用者住所_都道府県,varchar,100"
        Me.TabPage基本.Controls.Add(Me.hist都道府県_利用者住所)
        Me.lbl_75.AutoSize = True
        Me.lbl_75.Location = New System.Drawing.Point(10, 1175)
        Me.lbl_75.Name = "lbl_75"
        Me.lbl_75.Text = "利用者住所_市区町村"
        Me.TabPage基本.Controls.Add(Me.lbl_75)
        '
        'hist市区町村_利用者住所
        '
        Me.hist市区町村_利用者住所.Location = New System.Drawing.Point(120, 1171)
        Me.hist市区町村_利用者住所.Size = New System.Drawing.Size(200, 22)
        Me.hist市区町村_利用者住所.Name = "hist市区町村_利用者住所"
        Me.hist市区町村_利用者住所.Tag = "利用者住所_市区町村,varchar,100"
        Me.TabPage基本.Controls.Add(Me.hist市区町村_利用者住所)
        Me.lbl_76.AutoSize = True
        Me.lbl_76.Location = New System.Drawing.Point(330, 1175)
        Me.lbl_76.Name = "lbl_76"
        Me.lbl_76.Text = "緊急連絡先_郵便番号"
        Me.TabPage基本.Controls.Add(Me.lbl_76)
        '
        'Zip緊急連絡先
        '
        Me.Zip緊急連絡先.Location = New System.Drawing.Point(440, 1171)
        Me.Zip緊急連絡先.Size = New System.Drawing.Size(130, 22)
        Me.Zip緊急連絡先.Name = "Zip緊急連絡先"
        Me.Zip緊急連絡先.Tag = "緊急連絡先_郵便番号,varchar,100"
        Me.TabPage基本.Controls.Add(Me.Zip緊急連絡先)
        Me.lbl_77.AutoSize = True
        Me.lbl_77.Location = New System.Drawing.Point(580, 1175)
        Me.lbl_77.Name = "lbl_77"
        Me.lbl_77.Text = "緊急連絡先_都道府県"
        Me.TabPage基本.Controls.Add(Me.lbl_77)
        '
        'hist都道府県_緊急
        '
        Me.hist都道府県_緊急.Location = New System.Drawing.Point(690, 1171)
        Me.hist都道府県_緊急.Size = New System.Drawing.Size(200, 22)
        Me.hist都道府県_緊急.Name = "hist都道府県_緊急"
        Me.hist都道府県_緊急.Tag = "緊急連絡先_都道府県,varchar,100"
        Me.TabPage基本.Controls.Add(Me.hist都道府県_緊急)
        Me.lbl_78.AutoSize = True
        Me.lbl_78.Location = New System.Drawing.Point(10, 1205)
        Me.lbl_78.Name = "lbl_78"
        Me.lbl_78.Text = "緊急連絡先_市区町村"
        Me.TabPage基本.Controls.Add(Me.lbl_78)
        '
        'hist市区町村_緊急
        '
        Me.hist市区町村_緊急.Location = New System.Drawing.Point(120, 1201)
        Me.hist市区町村_緊急.Size = New System.Drawing.Size(200, 22)
        Me.hist市区町村_緊急.Name = "hist市区町村_緊急"
        Me.hist市区町村_緊急.Tag = "緊急連絡先_市区町村,varchar,100"
        Me.TabPage基本.Controls.Add(Me.hist市区町村_緊急)
        Me.lbl_79.AutoSize = True
        Me.lbl_79.Location = New System.Drawing.Point(330, 1205)
        Me.lbl_79.Name = "lbl_79"
        Me.lbl_79.Text = "主治医_郵便番号"
        Me.TabPage基本.Controls.Add(Me.lbl_79)
        '
        'zip主治医
        '
        Me.zip主治医.Location = New System.Drawing.Point(440, 1201)
        Me.zip主治医.Size = New System.Drawing.Size(130, 22)
        Me.zip主治医.Name = "zip主治医"
        Me.zip主治医.Tag = "主治医_郵便番号,varchar,100"
        Me.TabPage基本.Controls.Add(Me.zip主治医)
        Me.lbl_80.AutoSize = True
        Me.lbl_80.Location = New System.Drawing.Point(580, 1205)
        Me.lbl_80.Name = "lbl_80"
        Me.lbl_80.Text = "主治医_都道府県"
        Me.TabPage基本.Controls.Add(Me.lbl_80)
        '
        'hist都道府県_主治医
        '
        Me.hist都道府県_主治医.Location = New System.Drawing.Point(690, 1201)
        Me.hist都道府県_主治医.Size = New System.Drawing.Size(200, 22)
        Me.hist都道府県_主治医.Name = "hist都道府県_主治医"
        Me.hist都道府県_主治医.Tag = "主治医_都道府県,varchar,100"
        Me.TabPage基本.Controls.Add(Me.hist都道府県_主治医)
        Me.lbl_81.AutoSize = True
        Me.lbl_81.Location = New System.Drawing.Point(10, 1235)
        Me.lbl_81.Name = "lbl_81"
        Me.lbl_81.Text = "主治医_市区町村"
        Me.TabPage基本.Controls.Add(Me.lbl_81)
        '
        'hist市区町村_主治医
        '
        Me.hist市区町村_主治医.Location = New System.Drawing.Point(120, 1231)
        Me.hist市区町村_主治医.Size = New System.Drawing.Size(200, 22)
        Me.hist市区町村_主治医.Name = "hist市区町村_主治医"
        Me.hist市区町村_主治医.Tag = "主治医_市区町村,varchar,100"
        Me.TabPage基本.Controls.Add(Me.hist市区町村_主治医)
        Me.lbl_82.AutoSize = True
        Me.lbl_82.Location = New System.Drawing.Point(10, 26)
        Me.lbl_82.Name = "lbl_82"
        Me.lbl_82.Text = "食事"
        Me.TabPage状況.Controls.Add(Me.lbl_82)
        '
        'pnl食事
        '
        Me.pnl食事.Location = New System.Drawing.Point(120, 22)
        Me.pnl食事.Size = New System.Drawing.Size(515, 24)
        Me.pnl食事.Name = "pnl食事"
        Me.TabPage状況.Controls.Add(Me.pnl食事)
        '
        'rb食事_1
        '
        Me.rb食事_1.Location = New System.Drawing.Point(0, 2)
        Me.rb食事_1.Size = New System.Drawing.Size(82, 23)
        Me.rb食事_1.Name = "rb食事_1"
        Me.rb食事_1.Tag = "食事,varchar,20,自立"
        Me.rb食事_1.Text = "自立"
        Me.rb食事_1.UseVisualStyleBackColor = True
        Me.pnl食事.Controls.Add(Me.rb食事_1)
        '
        'rb食事_2
        '
        Me.rb食事_2.Location = New System.Drawing.Point(85, 2)
        Me.rb食事_2.Size = New System.Drawing.Size(82, 23)
        Me.rb食事_2.Name = "rb食事_2"
        Me.rb食事_2.Tag = "食事,varchar,20,一部介助"
        Me.rb食事_2.Text = "一部介助"
        Me.rb食事_2.UseVisualStyleBackColor = True
        Me.pnl食事.Controls.Add(Me.rb食事_2)
        '
        'rb食事_3
        '
        Me.rb食事_3.Location = New System.Drawing.Point(170, 2)
        Me.rb食事_3.Size = New System.Drawing.Size(82, 23)
        Me.rb食事_3.Name = "rb食事_3"
        Me.rb食事_3.Tag = "食事,varchar,20,全介助"
        Me.rb食事_3.Text = "全介助"
        Me.rb食事_3.UseVisualStyleBackColor = True
        Me.pnl食事.Controls.Add(Me.rb食事_3)
        '
        'rb食事_4
        '
        Me.rb食事_4.Location = New System.Drawing.Point(255, 2)
        Me.rb食事_4.Size = New System.Drawing.Size(82, 23)
        Me.rb食事_4.Name = "rb食事_4"
        Me.rb食事_4.Tag = "食事,varchar,20,経管栄養"
        Me.rb食事_4.Text = "経管栄養"
        Me.rb食事_4.UseVisualStyleBackColor = True
        Me.pnl食事.Controls.Add(Me.rb食事_4)
        '
        'rb食事_5
        '
        Me.rb食事_5.Location = New System.Drawing.Point(340, 2)
        Me.rb食事_5.Size = New System.Drawing.Size(82, 23)
        Me.rb食事_5.Name = "rb食事_5"
        Me.rb食事_5.Tag = "食事,varchar,20,胃瘻"
        Me.rb食事_5.Text = "胃瘻"
        Me.rb食事_5.UseVisualStyleBackColor = True
        Me.pnl食事.Controls.Add(Me.rb食事_5)
        Me.lbl_83.AutoSize = True
        Me.lbl_83.Location = New System.Drawing.Point(10, 58)
        Me.lbl_83.Name = "lbl_83"
        Me.lbl_83.Text = "主食"
        Me.TabPage状況.Controls.Add(Me.lbl_83)
        '
        'pnl主食
        '
        Me.pnl主食.Location = New System.Drawing.Point(120, 54)
        Me.pnl主食.Size = New System.Drawing.Size(345, 24)
        Me.pnl主食.Name = "pnl主食"
        Me.TabPage状況.Controls.Add(Me.pnl主食)
        '
        'rb主食_1
        '
        Me.rb主食_1.Location = New System.Drawing.Point(0, 2)
        Me.rb主食_1.Size = New System.Drawing.Size(82, 23)
        Me.rb主食_1.Name = "rb主食_1"
        Me.rb主食_1.Tag = "主食,varchar,20,常食"
        Me.rb主食_1.Text = "常食"
        Me.rb主食_1.UseVisualStyleBackColor = True
        Me.pnl主食.Controls.Add(Me.rb主食_1)
        '
        'rb主食_2
        '
        Me.rb主食_2.Location = New System.Drawing.Point(85, 2)
        Me.rb主食_2.Size = New System.Drawing.Size(82, 23)
        Me.rb主食_2.Name = "rb主食_2"
        Me.rb主食_2.Tag = "主食,varchar,20,粥食"
        Me.rb主食_2.Text = "粥食"
        Me.rb主食_2.UseVisualStyleBackColor = True
        Me.pnl主食.Controls.Add(Me.rb主食_2)
        '
        'rb主食_3
        '
        Me.rb主食_3.Location = New System.Drawing.Point(170, 2)
        Me.rb主食_3.Size = New System.Drawing.Size(82, 23)
        Me.rb主食_3.Name = "rb主食_3"
        Me.rb主食_3.Tag = "主食,varchar,20,ミキサー"
        Me.rb主食_3.Text = "ミキサー"
        Me.rb主食_3.UseVisualStyleBackColor = True
        Me.pnl主食.Controls.Add(Me.rb主食_3)
        Me.lbl_84.AutoSize = True
        Me.lbl_84.Location = New System.Drawing.Point(475, 58)
        Me.lbl_84.Name = "lbl_84"
        Me.lbl_84.Text = "副食"
        Me.TabPage状況.Controls.Add(Me.lbl_84)
        '
        'pnl副食
        '
        Me.pnl副食.Location = New System.Drawing.Point(585, 54)
        Me.pnl副食.Size = New System.Drawing.Size(345, 24)
        Me.pnl副食.Name = "pnl副食"
        Me.TabPage状況.Controls.Add(Me.pnl副食)
        '
        'rb副食_1
        '
        Me.rb副食_1.Location = New System.Drawing.Point(0, 2)
        Me.rb副食_1.Size = New System.Drawing.Size(82, 23)
        Me.rb副食_1.Name = "rb副食_1"
        Me.rb副食_1.Tag = "副食,varchar,20,常菜"
        Me.rb副食_1.Text = "常菜"
        Me.rb副食_1.UseVisualStyleBackColor = True
        Me.pnl副食.Controls.Add(Me.rb副食_1)
        '
        'rb副食_2
        '
        Me.rb副食_2.Location = New System.Drawing.Point(85, 2)
        Me.rb副食_2.Size = New System.Drawing.Size(82, 23)
        Me.rb副食_2.Name = "rb副食_2"
        Me.rb副食_2.Tag = "副食,varchar,20,きざみ"
        Me.rb副食_2.Text = "きざみ"
        Me.rb副食_2.UseVisualStyleBackColor = True
        Me.pnl副食.Controls.Add(Me.rb副食_2)
        '
        'rb副食_3
        '
        Me.rb副食_3.Location = New System.Drawing.Point(170, 2)
        Me.rb副食_3.Size = New System.Drawing.Size(82, 23)
        Me.rb副食_3.Name = "rb副食_3"
        Me.rb副食_3.Tag = "副食,varchar,20,ミキサー"
        Me.rb副食_3.Text = "ミキサー"
        Me.rb副食_3.UseVisualStyleBackColor = True
        Me.pnl副食.Controls.Add(Me.rb副食_3)
        Me.lbl_85.AutoSize = True
        Me.lbl_85.Location = New System.Drawing.Point(10, 90)
        Me.lbl_85.Name = "lbl_85"
        Me.lbl_85.Text = "排泄"
        Me.TabPage状況.Controls.Add(Me.lbl_85)
        '
        'pnl排泄
        '
        Me.pnl排泄.Location = New System.Drawing.Point(120, 86)
        Me.pnl排泄.Size = New System.Drawing.Size(345, 24)
        Me.pnl排泄.Name = "pnl排泄"
        Me.TabPage状況.Controls.Add(Me.pnl排泄)
        '
        'rb排泄_1
        '
        Me.rb排泄_1.Location = New System.Drawing.Point(0, 2)
        Me.rb排泄_1.Size = New System.Drawing.Size(82, 23)
        Me.rb排泄_1.Name = "rb排泄_1"
        Me.rb排泄_1.Tag = "排泄,varchar,20,自立"
        Me.rb排泄_1.Text = "自立"
        Me.rb排泄_1.UseVisualStyleBackColor = True
        Me.pnl排泄.Controls.Add(Me.rb排泄_1)
        '
        'rb排泄_2
        '
        Me.rb排泄_2.Location = New System.Drawing.Point(85, 2)
        Me.rb排泄_2.Size = New System.Drawing.Size(82, 23)
        Me.rb排泄_2.Name = "rb排泄_2"
        Me.rb排泄_2.Tag = "排泄,varchar,20,誘導・一部介助"
        Me.rb排泄_2.Text = "誘導・一部介助"
        Me.rb排泄_2.UseVisualStyleBackColor = True
        Me.pnl排泄.Controls.Add(Me.rb排泄_2)
        '
        'rb排泄_3
        '
        Me.rb排泄_3.Location = New System.Drawing.Point(170, 2)
        Me.rb排泄_3.Size = New System.Drawing.Size(82, 23)
        Me.rb排泄_3.Name = "rb排泄_3"
        Me.rb排泄_3.Tag = "排泄,varchar,20,全介助"
        Me.rb排泄_3.Text = "全介助"
        Me.rb排泄_3.UseVisualStyleBackColor = True
        Me.pnl排泄.Controls.Add(Me.rb排泄_3)
        Me.lbl_86.AutoSize = True
        Me.lbl_86.Location = New System.Drawing.Point(475, 90)
        Me.lbl_86.Name = "lbl_86"
        Me.lbl_86.Text = "尿意"
        Me.TabPage状況.Controls.Add(Me.lbl_86)
        '
        'pnl尿意
        '
        Me.pnl尿意.Location = New System.Drawing.Point(585, 86)
        Me.pnl尿意.Size = New System.Drawing.Size(345, 24)
        Me.pnl尿意.Name = "pnl尿意"
        Me.TabPage状況.Controls.Add(Me.pnl尿意)
        '
        'rb尿意_1
        '
        Me.rb尿意_1.Location = New System.Drawing.Point(0, 2)
        Me.rb尿意_1.Size = New System.Drawing.Size(82, 23)
        Me.rb尿意_1.Name = "rb尿意_1"
        Me.rb尿意_1.Tag = "尿意,varchar,20,ある"
        Me.rb尿意_1.Text = "ある"
        Me.rb尿意_1.UseVisualStyleBackColor = True
        Me.pnl尿意.Controls.Add(Me.rb尿意_1)
        '
        'rb尿意_2
        '
        Me.rb尿意_2.Location = New System.Drawing.Point(85, 2)
        Me.rb尿意_2.Size = New System.Drawing.Size(82, 23)
        Me.rb尿意_2.Name = "rb尿意_2"
        Me.rb尿意_2.Tag = "尿意,varchar,20,時々ある"
        Me.rb尿意_2.Text = "時々ある"
        Me.rb尿意_2.UseVisualStyleBackColor = True
        Me.pnl尿意.Controls.Add(Me.rb尿意_2)
        '
        'rb尿意_3
        '
        Me.rb尿意_3.Location = New System.Drawing.Point(170, 2)
        Me.rb尿意_3.Size = New System.Drawing.Size(82, 23)
        Me.rb尿意_3.Name = "rb尿意_3"
        Me.rb尿意_3.Tag = "尿意,varchar,20,ない"
        Me.rb尿意_3.Text = "ない"
        Me.rb尿意_3.UseVisualStyleBackColor = True
        Me.pnl尿意.Controls.Add(Me.rb尿意_3)
        Me.lbl_87.AutoSize = True
        Me.lbl_87.Location = New System.Drawing.Point(10, 122)
        Me.lbl_87.Name = "lbl_87"
        Me.lbl_87.Text = "便意"
        Me.TabPage状況.Controls.Add(Me.lbl_87)
        '
        'pnl便意
        '
        Me.pnl便意.Location = New System.Drawing.Point(120, 118)
        Me.pnl便意.Size = New System.Drawing.Size(345, 24)
        Me.pnl便意.Name = "pnl便意"
        Me.TabPage状況.Controls.Add(Me.pnl便意)
        '
        'rb便意_1
        '
        Me.rb便意_1.Location = New System.Drawing.Point(0, 2)
        Me.rb便意_1.Size = New System.Drawing.Size(82, 23)
        Me.rb便意_1.Name = "rb便意_1"
        Me.rb便意_1.Tag = "便意,varchar,20,ある"
        Me.rb便意_1.Text = "ある"
        Me.rb便意_1.UseVisualStyleBackColor = True
        Me.pnl便意.Controls.Add(Me.rb便意_1)
        '
        'rb便意_2
        '
        Me.rb便意_2.Location = New System.Drawing.Point(85, 2)
        Me.rb便意_2.Size = New System.Drawing.Size(82, 23)
        Me.rb便意_2.Name = "rb便意_2"
        Me.rb便意_2.Tag = "便意,varchar,20,時々ある"
        Me.rb便意_2.Text = "時々ある"
        Me.rb便意_2.UseVisualStyleBackColor = True
        Me.pnl便意.Controls.Add(Me.rb便意_2)
        '
        'rb便意_3
        '
        Me.rb便意_3.Location = New System.Drawing.Point(170, 2)
        Me.rb便意_3.Size = New System.Drawing.Size(82, 23)
        Me.rb便意_3.Name = "rb便意_3"
        Me.rb便意_3.Tag = "便意,varchar,20,ない"
        Me.rb便意_3.Text = "ない"
        Me.rb便意_3.UseVisualStyleBackColor = True
        Me.pnl便意.Controls.Add(Me.rb便意_3)
        Me.lbl_88.AutoSize = True
        Me.lbl_88.Location = New System.Drawing.Point(475, 122)
        Me.lbl_88.Name = "lbl_88"
        Me.lbl_88.Text = "入浴"
        Me.TabPage状況.Controls.Add(Me.lbl_88)
        '
        'pnl入浴
        '
        Me.pnl入浴.Location = New System.Drawing.Point(585, 118)
        Me.pnl入浴.Size = New System.Drawing.Size(345, 24)
        Me.pnl入浴.Name = "pnl入浴"
        Me.TabPage状況.Controls.Add(Me.pnl入浴)
        '
        'rb入浴_1
        '
        Me.rb入浴_1.Location = New System.Drawing.Point(0, 2)
        Me.rb入浴_1.Size = New System.Drawing.Size(82, 23)
        Me.rb入浴_1.Name = "rb入浴_1"
        Me.rb入浴_1.Tag = "入浴,varchar,20,自立"
        Me.rb入浴_1.Text = "自立"
        Me.rb入浴_1.UseVisualStyleBackColor = True
        Me.pnl入浴.Controls.Add(Me.rb入浴_1)
        '
        'rb入浴_2
        '
        Me.rb入浴_2.Location = New System.Drawing.Point(85, 2)
        Me.rb入浴_2.Size = New System.Drawing.Size(82, 23)
        Me.rb入浴_2.Name = "rb入浴_2"
        Me.rb入浴_2.Tag = "入浴,varchar,20,一部介助"
        Me.rb入浴_2.Text = "一部介助"
        Me.rb入浴_2.UseVisualStyleBackColor = True
        Me.pnl入浴.Controls.Add(Me.rb入浴_2)
        '
        'rb入浴_3
        '
        Me.rb入浴_3.Location = New System.Drawing.Point(170, 2)
        Me.rb入浴_3.Size = New System.Drawing.Size(82, 23)
        Me.rb入浴_3.Name = "rb入浴_3"
        Me.rb入浴_3.Tag = "入浴,varchar,20,全介助"
        Me.rb入浴_3.Text = "全介助"
        Me.rb入浴_3.UseVisualStyleBackColor = True
        Me.pnl入浴.Controls.Add(Me.rb入浴_3)
        Me.lbl_89.AutoSize = True
        Me.lbl_89.Location = New System.Drawing.Point(10, 154)
        Me.lbl_89.Name = "lbl_89"
        Me.lbl_89.Text = "歩行"
        Me.TabPage状況.Controls.Add(Me.lbl_89)
        '
        'pnl歩行
        '
        Me.pnl歩行.Location = New System.Drawing.Point(120, 150)
        Me.pnl歩行.Size = New System.Drawing.Size(345, 24)
        Me.pnl歩行.Name = "pnl歩行"
        Me.TabPage状況.Controls.Add(Me.pnl歩行)
        '
        'rb歩行_1
        '
        Me.rb歩行_1.Location = New System.Drawing.Point(0, 2)
        Me.rb歩行_1.Size = New System.Drawing.Size(82, 23)
        Me.rb歩行_1.Name = "rb歩行_1"
        Me.rb歩行_1.Tag = "歩行,varchar,20,自立"
        Me.rb歩行_1.Text = "自立"
        Me.rb歩行_1.UseVisualStyleBackColor = True
        Me.pnl歩行.Controls.Add(Me.rb歩行_1)
        '
        'rb歩行_2
        '
        Me.rb歩行_2.Location = New System.Drawing.Point(85, 2)
        Me.rb歩行_2.Size = New System.Drawing.Size(82, 23)
        Me.rb歩行_2.Name = "rb歩行_2"
        Me.rb歩行_2.Tag = "歩行,varchar,20,一部介助"
        Me.rb歩行_2.Text = "一部介助"
        Me.rb歩行_2.UseVisualStyleBackColor = True
        Me.pnl歩行.Controls.Add(Me.rb歩行_2)
        '
        'rb歩行_3
        '
        Me.rb歩行_3.Location = New System.Drawing.Point(170, 2)
        Me.rb歩行_3.Size = New System.Drawing.Size(82, 23)
        Me.rb歩行_3.Name = "rb歩行_3"
        Me.rb歩行_3.Tag = "歩行,varchar,20,全介助"
        Me.rb歩行_3.Text = "全介助"
        Me.rb歩行_3.UseVisualStyleBackColor = True
        Me.pnl歩行.Controls.Add(Me.rb歩行_3)
        Me.lbl_90.AutoSize = True
        Me.lbl_90.Location = New System.Drawing.Point(475, 154)
        Me.lbl_90.Name = "lbl_90"
        Me.lbl_90.Text = "起立"
        Me.TabPage状況.Controls.Add(Me.lbl_90)
        '
        'pnl起立
        '
        Me.pnl起立.Location = New System.Drawing.Point(585, 150)
        Me.pnl起立.Size = New System.Drawing.Size(345, 24)
        Me.pnl起立.Name = "pnl起立"
        Me.TabPage状況.Controls.Add(Me.pnl起立)
        '
        'rb起立_1
        '
        Me.rb起立_1.Location = New System.Drawing.Point(0, 2)
        Me.rb起立_1.Size = New System.Drawing.Size(82, 23)
        Me.rb起立_1.Name = "rb起立_1"
        Me.rb起立_1.Tag = "起立,varchar,20,安定"
        Me.rb起立_1.Text = "安定"
        Me.rb起立_1.UseVisualStyleBackColor = True
        Me.pnl起立.Controls.Add(Me.rb起立_1)
        '
        'rb起立_2
        '
        Me.rb起立_2.Location = New System.Drawing.Point(85, 2)
        Me.rb起立_2.Size = New System.Drawing.Size(82, 23)
        Me.rb起立_2.Name = "rb起立_2"
        Me.rb起立_2.Tag = "起立,varchar,20,不安定"
        Me.rb起立_2.Text = "不安定"
        Me.rb起立_2.UseVisualStyleBackColor = True
        Me.pnl起立.Controls.Add(Me.rb起立_2)
        '
        'rb起立_3
        '
        Me.rb起立_3.Location = New System.Drawing.Point(170, 2)
        Me.rb起立_3.Size = New System.Drawing.Size(82, 23)
        Me.rb起立_3.Name = "rb起立_3"
        Me.rb起立_3.Tag = "起立,varchar,20,不可"
        Me.rb起立_3.Text = "不可"
        Me.rb起立_3.UseVisualStyleBackColor = True
        Me.pnl起立.Controls.Add(Me.rb起立_3)
        Me.lbl_91.AutoSize = True
        Me.lbl_91.Location = New System.Drawing.Point(10, 186)
        Me.lbl_91.Name = "lbl_91"
        Me.lbl_91.Text = "車椅子"
        Me.TabPage状況.Controls.Add(Me.lbl_91)
        '
        'pnl車椅子
        '
        Me.pnl車椅子.Location = New System.Drawing.Point(120, 182)
        Me.pnl車椅子.Size = New System.Drawing.Size(260, 24)
        Me.pnl車椅子.Name = "pnl車椅子"
        Me.TabPage状況.Controls.Add(Me.pnl車椅子)
        '
        'rb車椅子_1
        '
        Me.rb車椅子_1.Location = New System.Drawing.Point(0, 2)
        Me.rb車椅子_1.Size = New System.Drawing.Size(82, 23)
        Me.rb車椅子_1.Name = "rb車椅子_1"
        Me.rb車椅子_1.Tag = "車椅子,varchar,20,自走"
        Me.rb車椅子_1.Text = "自走"
        Me.rb車椅子_1.UseVisualStyleBackColor = True
        Me.pnl車椅子.Controls.Add(Me.rb車椅子_1)
        '
        'rb車椅子_2
        '
        Me.rb車椅子_2.Location = New System.Drawing.Point(85, 2)
        Me.rb車椅子_2.Size = New System.Drawing.Size(82, 23)
        Me.rb車椅子_2.Name = "rb車椅子_2"
        Me.rb車椅子_2.Tag = "車椅子,varchar,20,介助"
        Me.rb車椅子_2.Text = "介助"
        Me.rb車椅子_2.UseVisualStyleBackColor = True
        Me.pnl車椅子.Controls.Add(Me.rb車椅子_2)
        Me.lbl_92.AutoSize = True
        Me.lbl_92.Location = New System.Drawing.Point(390, 186)
        Me.lbl_92.Name = "lbl_92"
        Me.lbl_92.Text = "睡眠"
        Me.TabPage状況.Controls.Add(Me.lbl_92)
        '
        'pnl睡眠
        '
        Me.pnl睡眠.Location = New System.Drawing.Point(500, 182)
        Me.pnl睡眠.Size = New System.Drawing.Size(260, 24)
        Me.pnl睡眠.Name = "pnl睡眠"
        Me.TabPage状況.Controls.Add(Me.pnl睡眠)
        '
        'rb睡眠_1
        '
        Me.rb睡眠_1.Location = New System.Drawing.Point(0, 2)
        Me.rb睡眠_1.Size = New System.Drawing.Size(82, 23)
        Me.rb睡眠_1.Name = "rb睡眠_1"
        Me.rb睡眠_1.Tag = "睡眠,varchar,20,普通"
        Me.rb睡眠_1.Text = "普通"
        Me.rb睡眠_1.UseVisualStyleBackColor = True
        Me.pnl睡眠.Controls.Add(Me.rb睡眠_1)
        '
        'rb睡眠_2
        '
        Me.rb睡眠_2.Location = New System.Drawing.Point(85, 2)
        Me.rb睡眠_2.Size = New System.Drawing.Size(82, 23)
        Me.rb睡眠_2.Name = "rb睡眠_2"
        Me.rb睡眠_2.Tag = "睡眠,varchar,20,不眠"
        Me.rb睡眠_2.Text = "不眠"
        Me.rb睡眠_2.UseVisualStyleBackColor = True
        Me.pnl睡眠.Controls.Add(Me.rb睡眠_2)
        Me.lbl_93.AutoSize = True
        Me.lbl_93.Location = New System.Drawing.Point(10, 218)
        Me.lbl_93.Name = "lbl_93"
        Me.lbl_93.Text = "更衣"
        Me.TabPage状況.Controls.Add(Me.lbl_93)
        '
        'pnl更衣
        '
        Me.pnl更衣.Location = New System.Drawing.Point(120, 214)
        Me.pnl更衣.Size = New System.Drawing.Size(345, 24)
        Me.pnl更衣.Name = "pnl更衣"
        Me.TabPage状況.Controls.Add(Me.pnl更衣)
        '
        'rb更衣_1
        '
        Me.rb更衣_1.Location = New System.Drawing.Point(0, 2)
        Me.rb更衣_1.Size = New System.Drawing.Size(82, 23)
        Me.rb更衣_1.Name = "rb更衣_1"
        Me.rb更衣_1.Tag = "更衣,varchar,20,自立"
        Me.rb更衣_1.Text = "自立"
        Me.rb更衣_1.UseVisualStyleBackColor = True
        Me.pnl更衣.Controls.Add(Me.rb更衣_1)
        '
        'rb更衣_2
        '
        Me.rb更衣_2.Location = New System.Drawing.Point(85, 2)
        Me.rb更衣_2.Size = New System.Drawing.Size(82, 23)
        Me.rb更衣_2.Name = "rb更衣_2"
        Me.rb更衣_2.Tag = "更衣,varchar,20,一部介助"
        Me.rb更衣_2.Text = "一部介助"
        Me.rb更衣_2.UseVisualStyleBackColor = True
        Me.pnl更衣.Controls.Add(Me.rb更衣_2)
        '
        'rb更衣_3
        '
        Me.rb更衣_3.Location = New System.Drawing.Point(170, 2)
        Me.rb更衣_3.Size = New System.Drawing.Size(82, 23)
        Me.rb更衣_3.Name = "rb更衣_3"
        Me.rb更衣_3.Tag = "更衣,varchar,20,全介助"
        Me.rb更衣_3.Text = "全介助"
        Me.rb更衣_3.UseVisualStyleBackColor = True
        Me.pnl更衣.Controls.Add(Me.rb更衣_3)
        Me.lbl_94.AutoSize = True
        Me.lbl_94.Location = New System.Drawing.Point(475, 218)
        Me.lbl_94.Name = "lbl_94"
        Me.lbl_94.Text = "視力"
        Me.TabPage状況.Controls.Add(Me.lbl_94)
        '
        'pnl視力
        '
        Me.pnl視力.Location = New System.Drawing.Point(585, 214)
        Me.pnl視力.Size = New System.Drawing.Size(260, 24)
        Me.pnl視力.Name = "pnl視力"
        Me.TabPage状況.Controls.Add(Me.pnl視力)
        '
        'rb視力_1
        '
        Me.rb視力_1.Location = New System.Drawing.Point(0, 2)
        Me.rb視力_1.Size = New System.Drawing.Size(82, 23)
        Me.rb視力_1.Name = "rb視力_1"
        Me.rb視力_1.Tag = "視力,varchar,20,支障なし"
        Me.rb視力_1.Text = "支障なし"
        Me.rb視力_1.UseVisualStyleBackColor = True
        Me.pnl視力.Controls.Add(Me.rb視力_1)
        '
        'rb視力_2
        '
        Me.rb視力_2.Location = New System.Drawing.Point(85, 2)
        Me.rb視力_2.Size = New System.Drawing.Size(82, 23)
        Me.rb視力_2.Name = "rb視力_2"
        Me.rb視力_2.Tag = "視力,varchar,20,支障あり"
        Me.rb視力_2.Text = "支障あり"
        Me.rb視力_2.UseVisualStyleBackColor = True
        Me.pnl視力.Controls.Add(Me.rb視力_2)
        Me.lbl_95.AutoSize = True
        Me.lbl_95.Location = New System.Drawing.Point(10, 250)
        Me.lbl_95.Name = "lbl_95"
        Me.lbl_95.Text = "聴力"
        Me.TabPage状況.Controls.Add(Me.lbl_95)
        '
        'pnl聴力
        '
        Me.pnl聴力.Location = New System.Drawing.Point(120, 246)
        Me.pnl聴力.Size = New System.Drawing.Size(260, 24)
        Me.pnl聴力.Name = "pnl聴力"
        Me.TabPage状況.Controls.Add(Me.pnl聴力)
        '
        'rb聴力_1
        '
        Me.rb聴力_1.Location = New System.Drawing.Point(0, 2)
        Me.rb聴力_1.Size = New System.Drawing.Size(82, 23)
        Me.rb聴力_1.Name = "rb聴力_1"
        Me.rb聴力_1.Tag = "聴力,varchar,20,支障なし"
        Me.rb聴力_1.Text = "支障なし"
        Me.rb聴力_1.UseVisualStyleBackColor = True
        Me.pnl聴力.Controls.Add(Me.rb聴力_1)
        '
        'rb聴力_2
        '
        Me.rb聴力_2.Location = New System.Drawing.Point(85, 2)
        Me.rb聴力_2.Size = New System.Drawing.Size(82, 23)
        Me.rb聴力_2.Name = "rb聴力_2"
        Me.rb聴力_2.Tag = "聴力,varchar,20,支障あり"
        Me.rb聴力_2.Text = "支障あり"
        Me.rb聴力_2.UseVisualStyleBackColor = True
        Me.pnl聴力.Controls.Add(Me.rb聴力_2)
        Me.lbl_96.AutoSize = True
        Me.lbl_96.Location = New System.Drawing.Point(390, 250)
        Me.lbl_96.Name = "lbl_96"
        Me.lbl_96.Text = "言語"
        Me.TabPage状況.Controls.Add(Me.lbl_96)
        '
        'pnl言語
        '
        Me.pnl言語.Location = New System.Drawing.Point(500, 246)
        Me.pnl言語.Size = New System.Drawing.Size(260, 24)
        Me.pnl言語.Name = "pnl言語"
        Me.TabPage状況.Controls.Add(Me.pnl言語)
        '
        'rb言語_1
        '
        Me.rb言語_1.Location = New System.Drawing.Point(0, 2)
        Me.rb言語_1.Size = New System.Drawing.Size(82, 23)
        Me.rb言語_1.Name = "rb言語_1"
        Me.rb言語_1.Tag = "言語,varchar,20,支障なし"
        Me.rb言語_1.Text = "支障なし"
        Me.rb言語_1.UseVisualStyleBackColor = True
        Me.pnl言語.Controls.Add(Me.rb言語_1)
        '
        'rb言語_2
        '
        Me.rb言語_2.Location = New System.Drawing.Point(85, 2)
        Me.rb言語_2.Size = New System.Drawing.Size(82, 23)
        Me.rb言語_2.Name = "rb言語_2"
        Me.rb言語_2.Tag = "言語,varchar,20,支障あり"
        Me.rb言語_2.Text = "支障あり"
        Me.rb言語_2.UseVisualStyleBackColor = True
        Me.pnl言語.Controls.Add(Me.rb言語_2)
        Me.lbl_97.AutoSize = True
        Me.lbl_97.Location = New System.Drawing.Point(10, 282)
        Me.lbl_97.Name = "lbl_97"
        Me.lbl_97.Text = "喫煙"
        Me.TabPage状況.Controls.Add(Me.lbl_97)
        '
        'pnl喫煙
        '
        Me.pnl喫煙.Location = New System.Drawing.Point(120, 278)
        Me.pnl喫煙.Size = New System.Drawing.Size(260, 24)
        Me.pnl喫煙.Name = "pnl喫煙"
        Me.TabPage状況.Controls.Add(Me.pnl喫煙)
        '
        'rb喫煙_1
        '
        Me.rb喫煙_1.Location = New System.Drawing.Point(0, 2)
        Me.rb喫煙_1.Size = New System.Drawing.Size(82, 23)
        Me.rb喫煙_1.Name = "rb喫煙_1"
        Me.rb喫煙_1.Tag = "喫煙,varchar,20,無し"
        Me.rb喫煙_1.Text = "無し"
        Me.rb喫煙_1.UseVisualStyleBackColor = True
        Me.pnl喫煙.Controls.Add(Me.rb喫煙_1)
        '
        'rb喫煙_2
        '
        Me.rb喫煙_2.Location = New System.Drawing.Point(85, 2)
        Me.rb喫煙_2.Size = New System.Drawing.Size(82, 23)
        Me.rb喫煙_2.Name = "rb喫煙_2"
        Me.rb喫煙_2.Tag = "喫煙,varchar,20,有り"
        Me.rb喫煙_2.Text = "有り"
        Me.rb喫煙_2.UseVisualStyleBackColor = True
        Me.pnl喫煙.Controls.Add(Me.rb喫煙_2)
        Me.lbl_98.AutoSize = True
        Me.lbl_98.Location = New System.Drawing.Point(390, 282)
        Me.lbl_98.Name = "lbl_98"
        Me.lbl_98.Text = "飲酒"
        Me.TabPage状況.Controls.Add(Me.lbl_98)
        '
        'pnl飲酒
        '
        Me.pnl飲酒.Location = New System.Drawing.Point(500, 278)
        Me.pnl飲酒.Size = New System.Drawing.Size(260, 24)
        Me.pnl飲酒.Name = "pnl飲酒"
        Me.TabPage状況.Controls.Add(Me.pnl飲酒)
        '
        'rb飲酒_1
        '
        Me.rb飲酒_1.Location = New System.Drawing.Point(0, 2)
        Me.rb飲酒_1.Size = New System.Drawing.Size(82, 23)
        Me.rb飲酒_1.Name = "rb飲酒_1"
        Me.rb飲酒_1.Tag = "飲酒,varchar,20,無し"
        Me.rb飲酒_1.Text = "無し"
        Me.rb飲酒_1.UseVisualStyleBackColor = True
        Me.pnl飲酒.Controls.Add(Me.rb飲酒_1)
        '
        'rb飲酒_2
        '
        Me.rb飲酒_2.Location = New System.Drawing.Point(85, 2)
        Me.rb飲酒_2.Size = New System.Drawing.Size(82, 23)
        Me.rb飲酒_2.Name = "rb飲酒_2"
        Me.rb飲酒_2.Tag = "飲酒,varchar,20,有り"
        Me.rb飲酒_2.Text = "有り"
        Me.rb飲酒_2.UseVisualStyleBackColor = True
        Me.pnl飲酒.Controls.Add(Me.rb飲酒_2)
        Me.lbl_99.AutoSize = True
        Me.lbl_99.Location = New System.Drawing.Point(10, 314)
        Me.lbl_99.Name = "lbl_99"
        Me.lbl_99.Text = "認知症"
        Me.TabPage状況.Controls.Add(Me.lbl_99)
        '
        'pnl認知症
        '
        Me.pnl認知症.Location = New System.Drawing.Point(120, 310)
        Me.pnl認知症.Size = New System.Drawing.Size(260, 24)
        Me.pnl認知症.Name = "pnl認知症"
        Me.TabPage状況.Controls.Add(Me.pnl認知症)
        '
        'rb認知症_1
        '
        Me.rb認知症_1.Location = New System.Drawing.Point(0, 2)
        Me.rb認知症_1.Size = New System.Drawing.Size(82, 23)
        Me.rb認知症_1.Name = "rb認知症_1"
        Me.rb認知症_1.Tag = "認知症,varchar,20,無し"
        Me.rb認知症_1.Text = "無し"
        Me.rb認知症_1.UseVisualStyleBackColor = True
        Me.pnl認知症.Controls.Add(Me.rb認知症_1)
        '
        'rb認知症_2
        '
        Me.rb認知症_2.Location = New System.Drawing.Point(85, 2)
        Me.rb認知症_2.Size = New System.Drawing.Size(82, 23)
        Me.rb認知症_2.Name = "rb認知症_2"
        Me.rb認知症_2.Tag = "認知症,varchar,20,有り"
        Me.rb認知症_2.Text = "有り"
        Me.rb認知症_2.UseVisualStyleBackColor = True
        Me.pnl認知症.Controls.Add(Me.rb認知症_2)
        Me.lbl_100.AutoSize = True
        Me.lbl_100.Location = New System.Drawing.Point(390, 314)
        Me.lbl_100.Name = "lbl_100"
        Me.lbl_100.Text = "問題行動"
        Me.TabPage状況.Controls.Add(Me.lbl_100)
        '
        'pnl問題行動
        '
        Me.pnl問題行動.Location = New System.Drawing.Point(500, 310)
        Me.pnl問題行動.Size = New System.Drawing.Size(260, 24)
        Me.pnl問題行動.Name = "pnl問題行動"
        Me.TabPage状況.Controls.Add(Me.pnl問題行動)
        '
        'rb問題行動_1
        '
        Me.rb問題行動_1.Location = New System.Drawing.Point(0, 2)
        Me.rb問題行動_1.Size = New System.Drawing.Size(82, 23)
        Me.rb問題行動_1.Name = "rb問題行動_1"
        Me.rb問題行動_1.Tag = "問題行動,varchar,20,無し"
        Me.rb問題行動_1.Text = "無し"
        Me.rb問題行動_1.UseVisualStyleBackColor = True
        Me.pnl問題行動.Controls.Add(Me.rb問題行動_1)
        '
        'rb問題行動_2
        '
        Me.rb問題行動_2.Location = New System.Drawing.Point(85, 2)
        Me.rb問題行動_2.Size = New System.Drawing.Size(82, 23)
        Me.rb問題行動_2.Name = "rb問題行動_2"
        Me.rb問題行動_2.Tag = "問題行動,varchar,20,有り"
        Me.rb問題行動_2.Text = "有り"
        Me.rb問題行動_2.UseVisualStyleBackColor = True
        Me.pnl問題行動.Controls.Add(Me.rb問題行動_2)
        Me.lbl_101.AutoSize = True
        Me.lbl_101.Location = New System.Drawing.Point(10, 346)
        Me.lbl_101.Name = "lbl_101"
        Me.lbl_101.Text = "買物"
        Me.TabPage状況.Controls.Add(Me.lbl_101)
        '
        'pnl買物
        '
        Me.pnl買物.Location = New System.Drawing.Point(120, 342)
        Me.pnl買物.Size = New System.Drawing.Size(345, 24)
        Me.pnl買物.Name = "pnl買物"
        Me.TabPage状況.Controls.Add(Me.pnl買物)
        '
        'rb買物_1
        '
        Me.rb買物_1.Location = New System.Drawing.Point(0, 2)
        Me.rb買物_1.Size = New System.Drawing.Size(82, 23)
        Me.rb買物_1.Name = "rb買物_1"
        Me.rb買物_1.Tag = "買物,varchar,20,自立"
        Me.rb買物_1.Text = "自立"
        Me.rb買物_1.UseVisualStyleBackColor = True
        Me.pnl買物.Controls.Add(Me.rb買物_1)
        '
        'rb買物_2
        '
        Me.rb買物_2.Location = New System.Drawing.Point(85, 2)
        Me.rb買物_2.Size = New System.Drawing.Size(82, 23)
        Me.rb買物_2.Name = "rb買物_2"
        Me.rb買物_2.Tag = "買物,varchar,20,一部介助"
        Me.rb買物_2.Text = "一部介助"
        Me.rb買物_2.UseVisualStyleBackColor = True
        Me.pnl買物.Controls.Add(Me.rb買物_2)
        '
        'rb買物_3
        '
        Me.rb買物_3.Location = New System.Drawing.Point(170, 2)
        Me.rb買物_3.Size = New System.Drawing.Size(82, 23)
        Me.rb買物_3.Name = "rb買物_3"
        Me.rb買物_3.Tag = "買物,varchar,20,全介助"
        Me.rb買物_3.Text = "全介助"
        Me.rb買物_3.UseVisualStyleBackColor = True
        Me.pnl買物.Controls.Add(Me.rb買物_3)
        Me.lbl_102.AutoSize = True
        Me.lbl_102.Location = New System.Drawing.Point(475, 346)
        Me.lbl_102.Name = "lbl_102"
        Me.lbl_102.Text = "調理"
        Me.TabPage状況.Controls.Add(Me.lbl_102)
        '
        'pnl調理
        '
        Me.pnl調理.Location = New System.Drawing.Point(585, 342)
        Me.pnl調理.Size = New System.Drawing.Size(345, 24)
        Me.pnl調理.Name = "pnl調理"
        Me.TabPage状況.Controls.Add(Me.pnl調理)
        '
        'rb調理_1
        '
        Me.rb調理_1.Location = New System.Drawing.Point(0, 2)
        Me.rb調理_1.Size = New System.Drawing.Size(82, 23)
        Me.rb調理_1.Name = "rb調理_1"
        Me.rb調理_1.Tag = "調理,varchar,20,自立"
        Me.rb調理_1.Text = "自立"
        Me.rb調理_1.UseVisualStyleBackColor = True
        Me.pnl調理.Controls.Add(Me.rb調理_1)
        '
        'rb調理_2
        '
        Me.rb調理_2.Location = New System.Drawing.Point(85, 2)
        Me.rb調理_2.Size = New System.Drawing.Size(82, 23)
        Me.rb調理_2.Name = "rb調理_2"
        Me.rb調理_2.Tag = "調理,varchar,20,一部介助"
        Me.rb調理_2.Text = "一部介助"
        Me.rb調理_2.UseVisualStyleBackColor = True
        Me.pnl調理.Controls.Add(Me.rb調理_2)
        '
        'rb調理_3
        '
        Me.rb調理_3.Location = New System.Drawing.Point(170, 2)
        Me.rb調理_3.Size = New System.Drawing.Size(82, 23)
        Me.rb調理_3.Name = "rb調理_3"
        Me.rb調理_3.Tag = "調理,varchar,20,全介助"
        Me.rb調理_3.Text = "全介助"
        Me.rb調理_3.UseVisualStyleBackColor = True
        Me.pnl調理.Controls.Add(Me.rb調理_3)
        Me.lbl_103.AutoSize = True
        Me.lbl_103.Location = New System.Drawing.Point(10, 378)
        Me.lbl_103.Name = "lbl_103"
        Me.lbl_103.Text = "掃除"
        Me.TabPage状況.Controls.Add(Me.lbl_103)
        '
        'pnl掃除
        '
        Me.pnl掃除.Location = New System.Drawing.Point(120, 374)
        Me.pnl掃除.Size = New System.Drawing.Size(345, 24)
        Me.pnl掃除.Name = "pnl掃除"
        Me.TabPage状況.Controls.Add(Me.pnl掃除)
        '
        'rb掃除_1
        '
        Me.rb掃除_1.Location = New System.Drawing.Point(0, 2)
        Me.rb掃除_1.Size = New System.Drawing.Size(82, 23)
        Me.rb掃除_1.Name = "rb掃除_1"
        Me.rb掃除_1.Tag = "掃除,varchar,20,自立"
        Me.rb掃除_1.Text = "自立"
        Me.rb掃除_1.UseVisualStyleBackColor = True
        Me.pnl掃除.Controls.Add(Me.rb掃除_1)
        '
        'rb掃除_2
        '
        Me.rb掃除_2.Location = New System.Drawing.Point(85, 2)
        Me.rb掃除_2.Size = New System.Drawing.Size(82, 23)
        Me.rb掃除_2.Name = "rb掃除_2"
        Me.rb掃除_2.Tag = "掃除,varchar,20,一部介助"
        Me.rb掃除_2.Text = "一部介助"
        Me.rb掃除_2.UseVisualStyleBackColor = True
        Me.pnl掃除.Controls.Add(Me.rb掃除_2)
        '
        'rb掃除_3
        '
        Me.rb掃除_3.Location = New System.Drawing.Point(170, 2)
        Me.rb掃除_3.Size = New System.Drawing.Size(82, 23)
        Me.rb掃除_3.Name = "rb掃除_3"
        Me.rb掃除_3.Tag = "掃除,varchar,20,全介助"
        Me.rb掃除_3.Text = "全介助"
        Me.rb掃除_3.UseVisualStyleBackColor = True
        Me.pnl掃除.Controls.Add(Me.rb掃除_3)
        Me.lbl_104.AutoSize = True
        Me.lbl_104.Location = New System.Drawing.Point(475, 378)
        Me.lbl_104.Name = "lbl_104"
        Me.lbl_104.Text = "洗濯"
        Me.TabPage状況.Controls.Add(Me.lbl_104)
        '
        'pnl洗濯
        '
        Me.pnl洗濯.Location = New System.Drawing.Point(585, 374)
        Me.pnl洗濯.Size = New System.Drawing.Size(345, 24)
        Me.pnl洗濯.Name = "pnl洗濯"
        Me.TabPage状況.Controls.Add(Me.pnl洗濯)
        '
        'rb洗濯_1
        '
        Me.rb洗濯_1.Location = New System.Drawing.Point(0, 2)
        Me.rb洗濯_1.Size = New System.Drawing.Size(82, 23)
        Me.rb洗濯_1.Name = "rb洗濯_1"
        Me.rb洗濯_1.Tag = "洗濯,varchar,20,自立"
        Me.rb洗濯_1.Text = "自立"
        Me.rb洗濯_1.UseVisualStyleBackColor = True
        Me.pnl洗濯.Controls.Add(Me.rb洗濯_1)
        '
        'rb洗濯_2
        '
        Me.rb洗濯_2.Location = New System.Drawing.Point(85, 2)
        Me.rb洗濯_2.Size = New System.Drawing.Size(82, 23)
        Me.rb洗濯_2.Name = "rb洗濯_2"
        Me.rb洗濯_2.Tag = "洗濯,varchar,20,一部介助"
        Me.rb洗濯_2.Text = "一部介助"
        Me.rb洗濯_2.UseVisualStyleBackColor = True
        Me.pnl洗濯.Controls.Add(Me.rb洗濯_2)
        '
        'rb洗濯_3
        '
        Me.rb洗濯_3.Location = New System.Drawing.Point(170, 2)
        Me.rb洗濯_3.Size = New System.Drawing.Size(82, 23)
        Me.rb洗濯_3.Name = "rb洗濯_3"
        Me.rb洗濯_3.Tag = "洗濯,varchar,20,全介助"
        Me.rb洗濯_3.Text = "全介助"
        Me.rb洗濯_3.UseVisualStyleBackColor = True
        Me.pnl洗濯.Controls.Add(Me.rb洗濯_3)
        '
        'chkチェック1
        '
        Me.chkチェック1.Location = New System.Drawing.Point(10, 22)
        Me.chkチェック1.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック1.Name = "chkチェック1"
        Me.chkチェック1.Tag = "チェック1,varchar,1"
        Me.chkチェック1.Text = "チェック1"
        Me.chkチェック1.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック1)
        '
        'chkチェック2
        '
        Me.chkチェック2.Location = New System.Drawing.Point(130, 22)
        Me.chkチェック2.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック2.Name = "chkチェック2"
        Me.chkチェック2.Tag = "チェック2,varchar,1"
        Me.chkチェック2.Text = "チェック2"
        Me.chkチェック2.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック2)
        '
        'chkチェック3
        '
        Me.chkチェック3.Location = New System.Drawing.Point(250, 22)
        Me.chkチェック3.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック3.Name = "chkチェック3"
        Me.chkチェック3.Tag = "チェック3,varchar,1"
        Me.chkチェック3.Text = "チェック3"
        Me.chkチェック3.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック3)
        '
        'chkチェック4
        '
        Me.chkチェック4.Location = New System.Drawing.Point(370, 22)
        Me.chkチェック4.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック4.Name = "chkチェック4"
        Me.chkチェック4.Tag = "チェック4,varchar,1"
        Me.chkチェック4.Text = "チェック4"
        Me.chkチェック4.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック4)
        '
        'chkチェック5
        '
        Me.chkチェック5.Location = New System.Drawing.Point(490, 22)
        Me.chkチェック5.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック5.Name = "chkチェック5"
        Me.chkチェック5.Tag = "チェック5,varchar,1"
        Me.chkチェック5.Text = "チェック5"
        Me.chkチェック5.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック5)
        '
        'chkチェック6
        '
        Me.chkチェック6.Location = New System.Drawing.Point(610, 22)
        Me.chkチェック6.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック6.Name = "chkチェック6"
        Me.chkチェック6.Tag = "チェック6,varchar,1"
        Me.chkチェック6.Text = "チェック6"
        Me.chkチェック6.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック6)
        '
        'chkチェック7
        '
        Me.chkチェック7.Location = New System.Drawing.Point(730, 22)
        Me.chkチェック7.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック7.Name = "chkチェック7"
        Me.chkチェック7.Tag = "チェック7,varchar,1"
        Me.chkチェック7.Text = "チェック7"
        Me.chkチェック7.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック7)
        '
        'chkチェック8_0
        '
        Me.chkチェック8_0.Location = New System.Drawing.Point(10, 53)
        Me.chkチェック8_0.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック8_0.Name = "chkチェック8_0"
        Me.chkチェック8_0.Tag = "チェック8_0,varchar,1"
        Me.chkチェック8_0.Text = "チェック8_0"
        Me.chkチェック8_0.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック8_0)
        '
        'chkチェック8_1
        '
        Me.chkチェック8_1.Location = New System.Drawing.Point(130, 53)
        Me.chkチェック8_1.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック8_1.Name = "chkチェック8_1"
        Me.chkチェック8_1.Tag = "チェック8_1,varchar,1"
        Me.chkチェック8_1.Text = "チェック8_1"
        Me.chkチェック8_1.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック8_1)
        '
        'chkチェック8_2
        '
        Me.chkチェック8_2.Location = New System.Drawing.Point(250, 53)
        Me.chkチェック8_2.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック8_2.Name = "chkチェック8_2"
        Me.chkチェック8_2.Tag = "チェック8_2,varchar,1"
        Me.chkチェック8_2.Text = "チェック8_2"
        Me.chkチェック8_2.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック8_2)
        '
        'chkチェック8_3
        '
        Me.chkチェック8_3.Location = New System.Drawing.Point(370, 53)
        Me.chkチェック8_3.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック8_3.Name = "chkチェック8_3"
        Me.chkチェック8_3.Tag = "チェック8_3,varchar,1"
        Me.chkチェック8_3.Text = "チェック8_3"
        Me.chkチェック8_3.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック8_3)
        '
        'chkチェック8_4
        '
        Me.chkチェック8_4.Location = New System.Drawing.Point(490, 53)
        Me.chkチェック8_4.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック8_4.Name = "chkチェック8_4"
        Me.chkチェック8_4.Tag = "チェック8_4,varchar,1"
        Me.chkチェック8_4.Text = "チェック8_4"
        Me.chkチェック8_4.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック8_4)
        '
        'chkチェック9
        '
        Me.chkチェック9.Location = New System.Drawing.Point(610, 53)
        Me.chkチェック9.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック9.Name = "chkチェック9"
        Me.chkチェック9.Tag = "チェック9,varchar,1"
        Me.chkチェック9.Text = "チェック9"
        Me.chkチェック9.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック9)
        '
        'chkチェック10
        '
        Me.chkチェック10.Location = New System.Drawing.Point(730, 53)
        Me.chkチェック10.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック10.Name = "chkチェック10"
        Me.chkチェック10.Tag = "チェック10,varchar,1"
        Me.chkチェック10.Text = "チェック10"
        Me.chkチェック10.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック10)
        '
        'chkチェック11
        '
        Me.chkチェック11.Location = New System.Drawing.Point(10, 84)
        Me.chkチェック11.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック11.Name = "chkチェック11"
        Me.chkチェック11.Tag = "チェック11,varchar,1"
        Me.chkチェック11.Text = "チェック11"
        Me.chkチェック11.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック11)
        '
        'chkチェック12
        '
        Me.chkチェック12.Location = New System.Drawing.Point(130, 84)
        Me.chkチェック12.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック12.Name = "chkチェック12"
        Me.chkチェック12.Tag = "チェック12,varchar,1"
        Me.chkチェック12.Text = "チェック12"
        Me.chkチェック12.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック12)
        '
        'chkチェック13_0
        '
        Me.chkチェック13_0.Location = New System.Drawing.Point(250, 84)
        Me.chkチェック13_0.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック13_0.Name = "chkチェック13_0"
        Me.chkチェック13_0.Tag = "チェック13_0,varchar,1"
        Me.chkチェック13_0.Text = "チェック13_0"
        Me.chkチェック13_0.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック13_0)
        '
        'chkチェック13_1
        '
        Me.chkチェック13_1.Location = New System.Drawing.Point(370, 84)
        Me.chkチェック13_1.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック13_1.Name = "chkチェック13_1"
        Me.chkチェック13_1.Tag = "チェック13_1,varchar,1"
        Me.chkチェック13_1.Text = "チェック13_1"
        Me.chkチェック13_1.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック13_1)
        '
        'chkチェック13_2
        '
        Me.chkチェック13_2.Location = New System.Drawing.Point(490, 84)
        Me.chkチェック13_2.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック13_2.Name = "chkチェック13_2"
        Me.chkチェック13_2.Tag = "チェック13_2,varchar,1"
        Me.chkチェック13_2.Text = "チェック13_2"
        Me.chkチェック13_2.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック13_2)
        '
        'chkチェック13_3
        '
        Me.chkチェック13_3.Location = New System.Drawing.Point(610, 84)
        Me.chkチェック13_3.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック13_3.Name = "chkチェック13_3"
        Me.chkチェック13_3.Tag = "チェック13_3,varchar,1"
        Me.chkチェック13_3.Text = "チェック13_3"
        Me.chkチェック13_3.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック13_3)
        '
        'chkチェック13_4
        '
        Me.chkチェック13_4.Location = New System.Drawing.Point(730, 84)
        Me.chkチェック13_4.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック13_4.Name = "chkチェック13_4"
        Me.chkチェック13_4.Tag = "チェック13_4,varchar,1"
        Me.chkチェック13_4.Text = "チェック13_4"
        Me.chkチェック13_4.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック13_4)
        '
        'chkチェック14
        '
        Me.chkチェック14.Location = New System.Drawing.Point(10, 115)
        Me.chkチェック14.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック14.Name = "chkチェック14"
        Me.chkチェック14.Tag = "チェック14,varchar,1"
        Me.chkチェック14.Text = "チェック14"
        Me.chkチェック14.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック14)
        '
        'chkチェック15
        '
        Me.chkチェック15.Location = New System.Drawing.Point(130, 115)
        Me.chkチェック15.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック15.Name = "chkチェック15"
        Me.chkチェック15.Tag = "チェック15,varchar,1"
        Me.chkチェック15.Text = "チェック15"
        Me.chkチェック15.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック15)
        '
        'chkチェック16
        '
        Me.chkチェック16.Location = New System.Drawing.Point(250, 115)
        Me.chkチェック16.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック16.Name = "chkチェック16"
        Me.chkチェック16.Tag = "チェック16,varchar,1"
        Me.chkチェック16.Text = "チェック16"
        Me.chkチェック16.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック16)
        '
        'chkチェック17
        '
        Me.chkチェック17.Location = New System.Drawing.Point(370, 115)
        Me.chkチェック17.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック17.Name = "chkチェック17"
        Me.chkチェック17.Tag = "チェック17,varchar,1"
        Me.chkチェック17.Text = "チェック17"
        Me.chkチェック17.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック17)
        '
        'chkチェック18
        '
        Me.chkチェック18.Location = New System.Drawing.Point(490, 115)
        Me.chkチェック18.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック18.Name = "chkチェック18"
        Me.chkチェック18.Tag = "チェック18,varchar,1"
        Me.chkチェック18.Text = "チェック18"
        Me.chkチェック18.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック18)
        '
        'chkチェック19
        '
        Me.chkチェック19.Location = New System.Drawing.Point(610, 115)
        Me.chkチェック19.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック19.Name = "chkチェック19"
        Me.chkチェック19.Tag = "チェック19,varchar,1"
        Me.chkチェック19.Text = "チェック19"
        Me.chkチェック19.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック19)
        '
        'chkチェック20
        '
        Me.chkチェック20.Location = New System.Drawing.Point(730, 115)
        Me.chkチェック20.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック20.Name = "chkチェック20"
        Me.chkチェック20.Tag = "チェック20,varchar,1"
        Me.chkチェック20.Text = "チェック20"
        Me.chkチェック20.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック20)
        '
        'chkチェック21
        '
        Me.chkチェック21.Location = New System.Drawing.Point(10, 146)
        Me.chkチェック21.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック21.Name = "chkチェック21"
        Me.chkチェック21.Tag = "チェック21,varchar,1"
        Me.chkチェック21.Text = "チェック21"
        Me.chkチェック21.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック21)
        '
        'chkチェック22
        '
        Me.chkチェック22.Location = New System.Drawing.Point(130, 146)
        Me.chkチェック22.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック22.Name = "chkチェック22"
        Me.chkチェック22.Tag = "チェック22,varchar,1"
        Me.chkチェック22.Text = "チェック22"
        Me.chkチェック22.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック22)
        '
        'chkチェック23
        '
        Me.chkチェック23.Location = New System.Drawing.Point(250, 146)
        Me.chkチェック23.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック23.Name = "chkチェック23"
        Me.chkチェック23.Tag = "チェック23,varchar,1"
        Me.chkチェック23.Text = "チェック23"
        Me.chkチェック23.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック23)
        '
        'chkチェック24
        '
        Me.chkチェック24.Location = New System.Drawing.Point(370, 146)
        Me.chkチェック24.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック24.Name = "chkチェック24"
        Me.chkチェック24.Tag = "チェック24,varchar,1"
        Me.chkチェック24.Text = "チェック24"
        Me.chkチェック24.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック24)
        '
        'chkチェック25
        '
        Me.chkチェック25.Location = New System.Drawing.Point(490, 146)
        Me.chkチェック25.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック25.Name = "chkチェック25"
        Me.chkチェック25.Tag = "チェック25,varchar,1"
        Me.chkチェック25.Text = "チェック25"
        Me.chkチェック25.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック25)
        '
        'chkチェック26
        '
        Me.chkチェック26.Location = New System.Drawing.Point(610, 146)
        Me.chkチェック26.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック26.Name = "chkチェック26"
        Me.chkチェック26.Tag = "チェック26,varchar,1"
        Me.chkチェック26.Text = "チェック26"
        Me.chkチェック26.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック26)
        '
        'chkチェック27
        '
        Me.chkチェック27.Location = New System.Drawing.Point(730, 146)
        Me.chkチェック27.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック27.Name = "chkチェック27"
        Me.chkチェック27.Tag = "チェック27,varchar,1"
        Me.chkチェック27.Text = "チェック27"
        Me.chkチェック27.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック27)
        '
        'chkチェック28
        '
        Me.chkチェック28.Location = New System.Drawing.Point(10, 177)
        Me.chkチェック28.Size = New System.Drawing.Size(110, 23)
        Me.chkチェック28.Name = "chkチェック28"
        Me.chkチェック28.Tag = "チェック28,varchar,1"
        Me.chkチェック28.Text = "チェック28"
        Me.chkチェック28.UseVisualStyleBackColor = True
        Me.TabPageチェック.Controls.Add(Me.chkチェック28)
        Me.lbl_105.AutoSize = True
        Me.lbl_105.Location = New System.Drawing.Point(130, 181)
        Me.lbl_105.Name = "lbl_105"
        Me.lbl_105.Text = "備考1"
        Me.TabPageチェック.Controls.Add(Me.lbl_105)
        '
        'txt備考1
        '
        Me.txt備考1.Location = New System.Drawing.Point(240, 177)
        Me.txt備考1.Size = New System.Drawing.Size(300, 23)
        Me.txt備考1.Name = "txt備考1"
        Me.txt備考1.Tag = "備考1,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考1)
        Me.lbl_106.AutoSize = True
        Me.lbl_106.Location = New System.Drawing.Point(10, 212)
        Me.lbl_106.Name = "lbl_106"
        Me.lbl_106.Text = "備考2"
        Me.TabPageチェック.Controls.Add(Me.lbl_106)
        '
        'txt備考2
        '
        Me.txt備考2.Location = New System.Drawing.Point(120, 208)
        Me.txt備考2.Size = New System.Drawing.Size(300, 23)
        Me.txt備考2.Name = "txt備考2"
        Me.txt備考2.Tag = "備考2,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考2)
        Me.lbl_107.AutoSize = True
        Me.lbl_107.Location = New System.Drawing.Point(430, 212)
        Me.lbl_107.Name = "lbl_107"
        Me.lbl_107.Text = "備考3"
        Me.TabPageチェック.Controls.Add(Me.lbl_107)
        '
        'txt備考3
        '
        Me.txt備考3.Location = New System.Drawing.Point(540, 208)
        Me.txt備考3.Size = New System.Drawing.Size(300, 23)
        Me.txt備考3.Name = "txt備考3"
        Me.txt備考3.Tag = "備考3,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考3)
        Me.lbl_108.AutoSize = True
        Me.lbl_108.Location = New System.Drawing.Point(10, 243)
        Me.lbl_108.Name = "lbl_108"
        Me.lbl_108.Text = "備考4"
        Me.TabPageチェック.Controls.Add(Me.lbl_108)
        '
        'txt備考4
        '
        Me.txt備考4.Location = New System.Drawing.Point(120, 239)
        Me.txt備考4.Size = New System.Drawing.Size(300, 23)
        Me.txt備考4.Name = "txt備考4"
        Me.txt備考4.Tag = "備考4,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考4)
        Me.lbl_109.AutoSize = True
        Me.lbl_109.Location = New System.Drawing.Point(430, 243)
        Me.lbl_109.Name = "lbl_109"
        Me.lbl_109.Text = "備考5"
        Me.TabPageチェック.Controls.Add(Me.lbl_109)
        '
        'txt備考5
        '
        Me.txt備考5.Location = New System.Drawing.Point(540, 239)
        Me.txt備考5.Size = New System.Drawing.Size(300, 23)
        Me.txt備考5.Name = "txt備考5"
        Me.txt備考5.Tag = "備考5,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考5)
        Me.lbl_110.AutoSize = True
        Me.lbl_110.Location = New System.Drawing.Point(10, 274)
        Me.lbl_110.Name = "lbl_110"
        Me.lbl_110.Text = "備考6"
        Me.TabPageチェック.Controls.Add(Me.lbl_110)
        '
        'txt備考6
        '
        Me.txt備考6.Location = New System.Drawing.Point(120, 270)
        Me.txt備考6.Size = New System.Drawing.Size(300, 23)
        Me.txt備考6.Name = "txt備考6"
        Me.txt備考6.Tag = "備考6,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考6)
        Me.lbl_111.AutoSize = True
        Me.lbl_111.Location = New System.Drawing.Point(430, 274)
        Me.lbl_111.Name = "lbl_111"
        Me.lbl_111.Text = "備考7"
        Me.TabPageチェック.Controls.Add(Me.lbl_111)
        '
        'txt備考7
        '
        Me.txt備考7.Location = New System.Drawing.Point(540, 270)
        Me.txt備考7.Size = New System.Drawing.Size(300, 23)
        Me.txt備考7.Name = "txt備考7"
        Me.txt備考7.Tag = "備考7,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考7)
        Me.lbl_112.AutoSize = True
        Me.lbl_112.Location = New System.Drawing.Point(10, 305)
        Me.lbl_112.Name = "lbl_112"
        Me.lbl_112.Text = "備考8"
        Me.TabPageチェック.Controls.Add(Me.lbl_112)
        '
        'txt備考8
        '
        Me.txt備考8.Location = New System.Drawing.Point(120, 301)
        Me.txt備考8.Size = New System.Drawing.Size(300, 23)
        Me.txt備考8.Name = "txt備考8"
        Me.txt備考8.Tag = "備考8,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考8)
        Me.lbl_113.AutoSize = True
        Me.lbl_113.Location = New System.Drawing.Point(430, 305)
        Me.lbl_113.Name = "lbl_113"
        Me.lbl_113.Text = "備考9"
        Me.TabPageチェック.Controls.Add(Me.lbl_113)
        '
        'txt備考9
        '
        Me.txt備考9.Location = New System.Drawing.Point(540, 301)
        Me.txt備考9.Size = New System.Drawing.Size(300, 23)
        Me.txt備考9.Name = "txt備考9"
        Me.txt備考9.Tag = "備考9,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考9)
        Me.lbl_114.AutoSize = True
        Me.lbl_114.Location = New System.Drawing.Point(10, 336)
        Me.lbl_114.Name = "lbl_114"
        Me.lbl_114.Text = "備考10"
        Me.TabPageチェック.Controls.Add(Me.lbl_114)
        '
        'txt備考10
        '
        Me.txt備考10.Location = New System.Drawing.Point(120, 332)
        Me.txt備考10.Size = New System.Drawing.Size(300, 23)
        Me.txt備考10.Name = "txt備考10"
        Me.txt備考10.Tag = "備考10,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考10)
        Me.lbl_115.AutoSize = True
        Me.lbl_115.Location = New System.Drawing.Point(430, 336)
        Me.lbl_115.Name = "lbl_115"
        Me.lbl_115.Text = "備考11"
        Me.TabPageチェック.Controls.Add(Me.lbl_115)
        '
        'txt備考11
        '
        Me.txt備考11.Location = New System.Drawing.Point(540, 332)
        Me.txt備考11.Size = New System.Drawing.Size(300, 23)
        Me.txt備考11.Name = "txt備考11"
        Me.txt備考11.Tag = "備考11,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考11)
        Me.lbl_116.AutoSize = True
        Me.lbl_116.Location = New System.Drawing.Point(10, 367)
        Me.lbl_116.Name = "lbl_116"
        Me.lbl_116.Text = "備考12"
        Me.TabPageチェック.Controls.Add(Me.lbl_116)
        '
        'txt備考12
        '
        Me.txt備考12.Location = New System.Drawing.Point(120, 363)
        Me.txt備考12.Size = New System.Drawing.Size(300, 23)
        Me.txt備考12.Name = "txt備考12"
        Me.txt備考12.Tag = "備考12,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考12)
        Me.lbl_117.AutoSize = True
        Me.lbl_117.Location = New System.Drawing.Point(430, 367)
        Me.lbl_117.Name = "lbl_117"
        Me.lbl_117.Text = "備考13"
        Me.TabPageチェック.Controls.Add(Me.lbl_117)
        '
        'txt備考13
        '
        Me.txt備考13.Location = New System.Drawing.Point(540, 363)
        Me.txt備考13.Size = New System.Drawing.Size(300, 23)
        Me.txt備考13.Name = "txt備考13"
        Me.txt備考13.Tag = "備考13,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考13)
        Me.lbl_118.AutoSize = True
        Me.lbl_118.Location = New System.Drawing.Point(10, 398)
        Me.lbl_118.Name = "lbl_118"
        Me.lbl_118.Text = "備考14"
        Me.TabPageチェック.Controls.Add(Me.lbl_118)
        '
        'txt備考14
        '
        Me.txt備考14.Location = New System.Drawing.Point(120, 394)
        Me.txt備考14.Size = New System.Drawing.Size(300, 23)
        Me.txt備考14.Name = "txt備考14"
        Me.txt備考14.Tag = "備考14,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考14)
        Me.lbl_119.AutoSize = True
        Me.lbl_119.Location = New System.Drawing.Point(430, 398)
        Me.lbl_119.Name = "lbl_119"
        Me.lbl_119.Text = "備考15"
        Me.TabPageチェック.Controls.Add(Me.lbl_119)
        '
        'txt備考15
        '
        Me.txt備考15.Location = New System.Drawing.Point(540, 394)
        Me.txt備考15.Size = New System.Drawing.Size(300, 23)
        Me.txt備考15.Name = "txt備考15"
        Me.txt備考15.Tag = "備考15,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考15)
        Me.lbl_120.AutoSize = True
        Me.lbl_120.Location = New System.Drawing.Point(10, 429)
        Me.lbl_120.Name = "lbl_120"
        Me.lbl_120.Text = "備考16"
        Me.TabPageチェック.Controls.Add(Me.lbl_120)
        '
        'txt備考16
        '
        Me.txt備考16.Location = New System.Drawing.Point(120, 425)
        Me.txt備考16.Size = New System.Drawing.Size(300, 23)
        Me.txt備考16.Name = "txt備考16"
        Me.txt備考16.Tag = "備考16,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考16)
        Me.lbl_121.AutoSize = True
        Me.lbl_121.Location = New System.Drawing.Point(430, 429)
        Me.lbl_121.Name = "lbl_121"
        Me.lbl_121.Text = "備考17"
        Me.TabPageチェック.Controls.Add(Me.lbl_121)
        '
        'txt備考17
        '
        Me.txt備考17.Location = New System.Drawing.Point(540, 425)
        Me.txt備考17.Size = New System.Drawing.Size(300, 23)
        Me.txt備考17.Name = "txt備考17"
        Me.txt備考17.Tag = "備考17,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考17)
        Me.lbl_122.AutoSize = True
        Me.lbl_122.Location = New System.Drawing.Point(10, 460)
        Me.lbl_122.Name = "lbl_122"
        Me.lbl_122.Text = "備考18"
        Me.TabPageチェック.Controls.Add(Me.lbl_122)
        '
        'txt備考18
        '
        Me.txt備考18.Location = New System.Drawing.Point(120, 456)
        Me.txt備考18.Size = New System.Drawing.Size(300, 23)
        Me.txt備考18.Name = "txt備考18"
        Me.txt備考18.Tag = "備考18,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考18)
        Me.lbl_123.AutoSize = True
        Me.lbl_123.Location = New System.Drawing.Point(430, 460)
        Me.lbl_123.Name = "lbl_123"
        Me.lbl_123.Text = "備考19"
        Me.TabPageチェック.Controls.Add(Me.lbl_123)
        '
        'txt備考19
        '
        Me.txt備考19.Location = New System.Drawing.Point(540, 456)
        Me.txt備考19.Size = New System.Drawing.Size(300, 23)
        Me.txt備考19.Name = "txt備考19"
        Me.txt備考19.Tag = "備考19,varchar,100"
        Me.TabPageチェック.Controls.Add(Me.txt備考19)
        '
        'f基本調査票
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Name = "f基本調査票"
        Me.Text = "基本調査票"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents cmb調査票作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn複写 As System.Windows.Forms.Button
    Friend WithEvents NamePanel As System.Windows.Forms.Label
    Friend WithEvents NameKanaPanel As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage基本 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage状況 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageチェック As System.Windows.Forms.TabPage
    Friend WithEvents TabPage家族図 As System.Windows.Forms.TabPage
    Friend WithEvents My家族図_画面用1 As FirstCareV5.My家族図_画面用
    Friend WithEvents pnl性別 As System.Windows.Forms.Panel
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents rb男性 As System.Windows.Forms.RadioButton
    Friend WithEvents rb女性 As System.Windows.Forms.RadioButton
    Friend WithEvents MyDate3 As FirstCareV5.MyDate
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents Date有効TO As FirstCareV5.MyDate
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents date初回計画作成日 As FirstCareV5.MyDate
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents dateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents cmb介護区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents txtフリガナ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents txt被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents txt利用者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents date生年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents txt利用者_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents txt利用者TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents cmb作成担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_14 As System.Windows.Forms.Label
    Friend WithEvents cmb支援事業所名 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_15 As System.Windows.Forms.Label
    Friend WithEvents txt緊急氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_16 As System.Windows.Forms.Label
    Friend WithEvents txt緊急住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_17 As System.Windows.Forms.Label
    Friend WithEvents txt緊急TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_18 As System.Windows.Forms.Label
    Friend WithEvents cmb主治医施設 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_19 As System.Windows.Forms.Label
    Friend WithEvents txt主治医住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_20 As System.Windows.Forms.Label
    Friend WithEvents cmb主治医名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_21 As System.Windows.Forms.Label
    Friend WithEvents txt主治医TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_22 As System.Windows.Forms.Label
    Friend WithEvents txt既往症 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_23 As System.Windows.Forms.Label
    Friend WithEvents txt服用薬 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_24 As System.Windows.Forms.Label
    Friend WithEvents txt希望サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbl_25 As System.Windows.Forms.Label
    Friend WithEvents txt介護保険外 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_26 As System.Windows.Forms.Label
    Friend WithEvents txt午前1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_27 As System.Windows.Forms.Label
    Friend WithEvents txt午前2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_28 As System.Windows.Forms.Label
    Friend WithEvents txt午前3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_29 As System.Windows.Forms.Label
    Friend WithEvents txt午前4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_30 As System.Windows.Forms.Label
    Friend WithEvents txt午前5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_31 As System.Windows.Forms.Label
    Friend WithEvents txt午前6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_32 As System.Windows.Forms.Label
    Friend WithEvents txt午前7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_33 As System.Windows.Forms.Label
    Friend WithEvents txt午後1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_34 As System.Windows.Forms.Label
    Friend WithEvents txt午後2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_35 As System.Windows.Forms.Label
    Friend WithEvents txt午後3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_36 As System.Windows.Forms.Label
    Friend WithEvents txt午後4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_37 As System.Windows.Forms.Label
    Friend WithEvents txt午後5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_38 As System.Windows.Forms.Label
    Friend WithEvents txt午後6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_39 As System.Windows.Forms.Label
    Friend WithEvents txt午後7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_40 As System.Windows.Forms.Label
    Friend WithEvents txt補足 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_41 As System.Windows.Forms.Label
    Friend WithEvents chk種類_トイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_紙おむつ As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_パット As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_ポータブルトイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_尿器 As System.Windows.Forms.CheckBox
    Friend WithEvents chk器具_杖 As System.Windows.Forms.CheckBox
    Friend WithEvents chk器具_歩行器 As System.Windows.Forms.CheckBox
    Friend WithEvents chk器具_装具 As System.Windows.Forms.CheckBox
    Friend WithEvents chk器具_移動リフト As System.Windows.Forms.CheckBox
    Friend WithEvents chk器具_車椅子 As System.Windows.Forms.CheckBox
    Friend WithEvents txt備考_食事 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_42 As System.Windows.Forms.Label
    Friend WithEvents txt備考_嚥下など As System.Windows.Forms.TextBox
    Friend WithEvents lbl_43 As System.Windows.Forms.Label
    Friend WithEvents txt備考_主食 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_44 As System.Windows.Forms.Label
    Friend WithEvents txt備考_副食 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_45 As System.Windows.Forms.Label
    Friend WithEvents txt備考_排泄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_46 As System.Windows.Forms.Label
    Friend WithEvents txt備考_尿意 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_47 As System.Windows.Forms.Label
    Friend WithEvents txt備考_便意 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_48 As System.Windows.Forms.Label
    Friend WithEvents txt備考_種類 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_49 As System.Windows.Forms.Label
    Friend WithEvents txt備考_入浴 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_50 As System.Windows.Forms.Label
    Friend WithEvents txt備考_歩行 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_51 As System.Windows.Forms.Label
    Friend WithEvents txt備考_起立 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_52 As System.Windows.Forms.Label
    Friend WithEvents txt備考_器具 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_53 As System.Windows.Forms.Label
    Friend WithEvents txt備考_睡眠と更衣 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_54 As System.Windows.Forms.Label
    Friend WithEvents txt備考_視力と聴力 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_55 As System.Windows.Forms.Label
    Friend WithEvents txt備考_言語 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_56 As System.Windows.Forms.Label
    Friend WithEvents txt備考_嗜好 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_57 As System.Windows.Forms.Label
    Friend WithEvents txt備考_認知症と問題行動 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_58 As System.Windows.Forms.Label
    Friend WithEvents txt備考_買物と調理 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_59 As System.Windows.Forms.Label
    Friend WithEvents txt備考_掃除と洗濯 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_60 As System.Windows.Forms.Label
    Friend WithEvents txt嚥下 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_61 As System.Windows.Forms.Label
    Friend WithEvents txt義歯 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_62 As System.Windows.Forms.Label
    Friend WithEvents txt治療食 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_63 As System.Windows.Forms.Label
    Friend WithEvents txt喫煙量 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_64 As System.Windows.Forms.Label
    Friend WithEvents txt飲酒量 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_65 As System.Windows.Forms.Label
    Friend WithEvents txtその他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_66 As System.Windows.Forms.Label
    Friend WithEvents txt医療保険 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_67 As System.Windows.Forms.Label
    Friend WithEvents txt身体障害者手帳_種 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_68 As System.Windows.Forms.Label
    Friend WithEvents txt身体障害者手帳_級 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_69 As System.Windows.Forms.Label
    Friend WithEvents txt生活保護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_70 As System.Windows.Forms.Label
    Friend WithEvents cmb寝たきり度 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_71 As System.Windows.Forms.Label
    Friend WithEvents cmb認知症度 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_72 As System.Windows.Forms.Label
    Friend WithEvents zip利用者住所 As FirstCareV5.MyYubin
    Friend WithEvents lbl_73 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県_利用者住所 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_74 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村_利用者住所 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_75 As System.Windows.Forms.Label
    Friend WithEvents Zip緊急連絡先 As FirstCareV5.MyYubin
    Friend WithEvents lbl_76 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県_緊急 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_77 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村_緊急 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_78 As System.Windows.Forms.Label
    Friend WithEvents zip主治医 As FirstCareV5.MyYubin
    Friend WithEvents lbl_79 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_80 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村_主治医 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_81 As System.Windows.Forms.Label
    Friend WithEvents pnl食事 As System.Windows.Forms.Panel
    Friend WithEvents lbl_82 As System.Windows.Forms.Label
    Friend WithEvents rb食事_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_5 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl主食 As System.Windows.Forms.Panel
    Friend WithEvents lbl_83 As System.Windows.Forms.Label
    Friend WithEvents rb主食_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb主食_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb主食_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl副食 As System.Windows.Forms.Panel
    Friend WithEvents lbl_84 As System.Windows.Forms.Label
    Friend WithEvents rb副食_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb副食_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb副食_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl排泄 As System.Windows.Forms.Panel
    Friend WithEvents lbl_85 As System.Windows.Forms.Label
    Friend WithEvents rb排泄_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl尿意 As System.Windows.Forms.Panel
    Friend WithEvents lbl_86 As System.Windows.Forms.Label
    Friend WithEvents rb尿意_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb尿意_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb尿意_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl便意 As System.Windows.Forms.Panel
    Friend WithEvents lbl_87 As System.Windows.Forms.Label
    Friend WithEvents rb便意_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb便意_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb便意_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl入浴 As System.Windows.Forms.Panel
    Friend WithEvents lbl_88 As System.Windows.Forms.Label
    Friend WithEvents rb入浴_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl歩行 As System.Windows.Forms.Panel
    Friend WithEvents lbl_89 As System.Windows.Forms.Label
    Friend WithEvents rb歩行_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb歩行_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb歩行_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl起立 As System.Windows.Forms.Panel
    Friend WithEvents lbl_90 As System.Windows.Forms.Label
    Friend WithEvents rb起立_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb起立_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb起立_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl車椅子 As System.Windows.Forms.Panel
    Friend WithEvents lbl_91 As System.Windows.Forms.Label
    Friend WithEvents rb車椅子_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb車椅子_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl睡眠 As System.Windows.Forms.Panel
    Friend WithEvents lbl_92 As System.Windows.Forms.Label
    Friend WithEvents rb睡眠_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb睡眠_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl更衣 As System.Windows.Forms.Panel
    Friend WithEvents lbl_93 As System.Windows.Forms.Label
    Friend WithEvents rb更衣_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb更衣_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb更衣_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl視力 As System.Windows.Forms.Panel
    Friend WithEvents lbl_94 As System.Windows.Forms.Label
    Friend WithEvents rb視力_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb視力_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl聴力 As System.Windows.Forms.Panel
    Friend WithEvents lbl_95 As System.Windows.Forms.Label
    Friend WithEvents rb聴力_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb聴力_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl言語 As System.Windows.Forms.Panel
    Friend WithEvents lbl_96 As System.Windows.Forms.Label
    Friend WithEvents rb言語_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb言語_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl喫煙 As System.Windows.Forms.Panel
    Friend WithEvents lbl_97 As System.Windows.Forms.Label
    Friend WithEvents rb喫煙_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb喫煙_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl飲酒 As System.Windows.Forms.Panel
    Friend WithEvents lbl_98 As System.Windows.Forms.Label
    Friend WithEvents rb飲酒_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb飲酒_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl認知症 As System.Windows.Forms.Panel
    Friend WithEvents lbl_99 As System.Windows.Forms.Label
    Friend WithEvents rb認知症_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb認知症_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl問題行動 As System.Windows.Forms.Panel
    Friend WithEvents lbl_100 As System.Windows.Forms.Label
    Friend WithEvents rb問題行動_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb問題行動_2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl買物 As System.Windows.Forms.Panel
    Friend WithEvents lbl_101 As System.Windows.Forms.Label
    Friend WithEvents rb買物_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb買物_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb買物_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl調理 As System.Windows.Forms.Panel
    Friend WithEvents lbl_102 As System.Windows.Forms.Label
    Friend WithEvents rb調理_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb調理_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb調理_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl掃除 As System.Windows.Forms.Panel
    Friend WithEvents lbl_103 As System.Windows.Forms.Label
    Friend WithEvents rb掃除_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb掃除_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb掃除_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl洗濯 As System.Windows.Forms.Panel
    Friend WithEvents lbl_104 As System.Windows.Forms.Label
    Friend WithEvents rb洗濯_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb洗濯_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb洗濯_3 As System.Windows.Forms.RadioButton
    Friend WithEvents chkチェック1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック8_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック8_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック8_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック8_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック8_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック13_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック13_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック13_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック13_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック13_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック24 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック25 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック26 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック27 As System.Windows.Forms.CheckBox
    Friend WithEvents chkチェック28 As System.Windows.Forms.CheckBox
    Friend WithEvents txt備考1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_105 As System.Windows.Forms.Label
    Friend WithEvents txt備考2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_106 As System.Windows.Forms.Label
    Friend WithEvents txt備考3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_107 As System.Windows.Forms.Label
    Friend WithEvents txt備考4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_108 As System.Windows.Forms.Label
    Friend WithEvents txt備考5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_109 As System.Windows.Forms.Label
    Friend WithEvents txt備考6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_110 As System.Windows.Forms.Label
    Friend WithEvents txt備考7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_111 As System.Windows.Forms.Label
    Friend WithEvents txt備考8 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_112 As System.Windows.Forms.Label
    Friend WithEvents txt備考9 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_113 As System.Windows.Forms.Label
    Friend WithEvents txt備考10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_114 As System.Windows.Forms.Label
    Friend WithEvents txt備考11 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_115 As System.Windows.Forms.Label
    Friend WithEvents txt備考12 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_116 As System.Windows.Forms.Label
    Friend WithEvents txt備考13 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_117 As System.Windows.Forms.Label
    Friend WithEvents txt備考14 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_118 As System.Windows.Forms.Label
    Friend WithEvents txt備考15 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_119 As System.Windows.Forms.Label
    Friend WithEvents txt備考16 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_120 As System.Windows.Forms.Label
    Friend WithEvents txt備考17 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_121 As System.Windows.Forms.Label
    Friend WithEvents txt備考18 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_122 As System.Windows.Forms.Label
    Friend WithEvents txt備考19 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_123 As System.Windows.Forms.Label
End Class
