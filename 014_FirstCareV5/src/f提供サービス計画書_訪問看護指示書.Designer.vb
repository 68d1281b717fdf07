Partial Class f提供サービス計画書_訪問看護指示書
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb指示書リスト = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.chkドレーン = New System.Windows.Forms.CheckBox()
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法 = New System.Windows.Forms.GroupBox()
        Me.grp保険区分 = New System.Windows.Forms.GroupBox()
        Me.rdo介護_訪問看護指示書 = New System.Windows.Forms.RadioButton()
        Me.rdo医療_訪問看護指示書 = New System.Windows.Forms.RadioButton()
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.pnl区分選択 = New System.Windows.Forms.Panel()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk定期巡回 = New System.Windows.Forms.CheckBox()
        Me.My提供サービス計画書ページ切り替え_訪問看護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護()
        Me.btn精神指示書 = New FirstCareV5.MyButton()
        Me.btn特別指示書 = New FirstCareV5.MyButton()
        Me.btn通常指示書 = New FirstCareV5.MyButton()
        Me.Ttxt4投薬中の薬剤の容量用法 = New FirstCareV5.TransTextbox()
        Me.Ttxt精神4_投薬中の薬剤の容量用法 = New FirstCareV5.TransTextbox()
        Me.pnl精神訪問看護指示書 = New FirstCareV5.MyPanel()
        Me.grp精神_主治医との情報交換の手段 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神_主治医との情報交換の手段 = New FirstCareV5.TransTextbox()
        Me.grp施設名 = New System.Windows.Forms.GroupBox()
        Me.hist精神_施設名 = New FirstCareV5.MyHistoryCombo()
        Me.grp精神10_不在時の対応法 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神10_不在時の対応法 = New FirstCareV5.TransTextbox()
        Me.grp精神9_緊急時の連絡先 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神9_緊急時の連絡先 = New FirstCareV5.TransTextbox()
        Me.grp精神_現在の状況 = New System.Windows.Forms.GroupBox()
        Me.grp精神_訪問に関する条件 = New System.Windows.Forms.GroupBox()
        Me.grp精神_複数名訪問の必要な理由 = New System.Windows.Forms.GroupBox()
        Me.lbl精神_複数名訪問の必要な理由 = New System.Windows.Forms.Label()
        Me.Ttxt精神_複数名訪問理由_その他内容 = New FirstCareV5.TransTextbox()
        Me.chk精神_複数名訪問理由_4 = New System.Windows.Forms.CheckBox()
        Me.chk精神_複数名訪問理由_3 = New System.Windows.Forms.CheckBox()
        Me.chk精神_複数名訪問理由_2 = New System.Windows.Forms.CheckBox()
        Me.chk精神_複数名訪問理由_1 = New System.Windows.Forms.CheckBox()
        Me.grp精神_複数名訪問の必要性 = New System.Windows.Forms.GroupBox()
        Me.lbl精神_複数名訪問の必要性 = New System.Windows.Forms.Label()
        Me.rdoあり_精神_複数名訪問の必要性 = New System.Windows.Forms.RadioButton()
        Me.rdoなし_精神_複数名訪問の必要性 = New System.Windows.Forms.RadioButton()
        Me.grp精神_複数回訪問の必要性 = New System.Windows.Forms.GroupBox()
        Me.lbl精神_複数回訪問の必要性 = New System.Windows.Forms.Label()
        Me.rdoあり_精神_複数回訪問の必要性 = New System.Windows.Forms.RadioButton()
        Me.rdoなし_精神_複数回訪問の必要性 = New System.Windows.Forms.RadioButton()
        Me.grp精神_短時間訪問の必要性 = New System.Windows.Forms.GroupBox()
        Me.lbl精神_短時間訪問の必要性 = New System.Windows.Forms.Label()
        Me.rdoあり_精神_短時間訪問の必要性 = New System.Windows.Forms.RadioButton()
        Me.rdoなし_精神_短時間訪問の必要性 = New System.Windows.Forms.RadioButton()
        Me.grp精神6_日常生活自立度 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.grp精神5_病識 = New System.Windows.Forms.GroupBox()
        Me.grp精神_治療の受入 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神5_病識 = New FirstCareV5.TransTextbox()
        Me.grp精神_病名告知 = New System.Windows.Forms.GroupBox()
        Me.rdoあり_精神_病名告知 = New System.Windows.Forms.RadioButton()
        Me.rdoなし_精神_病名告知 = New System.Windows.Forms.RadioButton()
        Me.lbl精神_病名告知 = New System.Windows.Forms.Label()
        Me.grp精神3_病状治療状態 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神3_病状治療状態 = New FirstCareV5.TransTextbox()
        Me.grp精神8_留意事項及び指示事項 = New System.Windows.Forms.GroupBox()
        Me.grp精神8_6_身体合併症の発症悪化の防止 = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_身体合併症 = New System.Windows.Forms.CheckBox()
        Me.TTxt精神8_6_身体合併症の発症悪化の防止 = New FirstCareV5.TransTextbox()
        Me.grp精神8_5_薬物療法継続への援助 = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_薬物療法 = New System.Windows.Forms.CheckBox()
        Me.TTxt精神8_5_薬物療法継続への援助 = New FirstCareV5.TransTextbox()
        Me.grp精神8_7_その他 = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_その他 = New System.Windows.Forms.CheckBox()
        Me.Ttxt精神8_7_その他 = New FirstCareV5.TransTextbox()
        Me.grp精神8_4_社会資源活用 = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_社会資源 = New System.Windows.Forms.CheckBox()
        Me.Ttxt精神8_4_社会資源活用 = New FirstCareV5.TransTextbox()
        Me.grp精神8_1_生活習慣リズム = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_生活習慣 = New System.Windows.Forms.CheckBox()
        Me.Ttxt精神8_1_生活習慣リズム = New FirstCareV5.TransTextbox()
        Me.grp精神8_3_対人関係 = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_対人関係 = New System.Windows.Forms.CheckBox()
        Me.Ttxt精神8_3_対人関係 = New FirstCareV5.TransTextbox()
        Me.grp精神8_2_生活技術等 = New System.Windows.Forms.GroupBox()
        Me.chk精神_留意事項_生活技術 = New System.Windows.Forms.CheckBox()
        Me.Ttxt精神8_2_生活技術等 = New FirstCareV5.TransTextbox()
        Me.grp精神7_治療の目標 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神7_治療の目標 = New FirstCareV5.TransTextbox()
        Me.grp精神11_特記すべき留意事項 = New System.Windows.Forms.GroupBox()
        Me.Ttxt精神11_特記すべき留意事項 = New FirstCareV5.TransTextbox()
        Me.pnl特別訪問看護指示書 = New FirstCareV5.MyPanel()
        Me.grp特別5_緊急時の連絡先等 = New System.Windows.Forms.GroupBox()
        Me.Ttxt特別5_緊急時の連絡先等 = New FirstCareV5.TransTextbox()
        Me.grp特別2_病状主訴 = New System.Windows.Forms.GroupBox()
        Me.Ttxt特別2_病状主訴 = New FirstCareV5.TransTextbox()
        Me.grp特別4_点滴注射指示内容 = New System.Windows.Forms.GroupBox()
        Me.Ttxt特別4_点滴注射指示内容 = New FirstCareV5.TransTextbox()
        Me.grp特別3_留意事項及び指示事項 = New System.Windows.Forms.GroupBox()
        Me.Ttxt特別3_留意事項及び指示事項 = New FirstCareV5.TransTextbox()
        Me.pnl訪問看護指示書 = New FirstCareV5.MyPanel()
        Me.grp訪問介護事業所への指示 = New System.Windows.Forms.GroupBox()
        Me.grp訪問介護事業所名 = New System.Windows.Forms.GroupBox()
        Me.Ttxt訪問介護事業所名 = New FirstCareV5.TransTextbox()
        Me.rdo有り_介護事業所 = New System.Windows.Forms.RadioButton()
        Me.rdo無し_介護事業所 = New System.Windows.Forms.RadioButton()
        Me.grp14指示医師 = New System.Windows.Forms.GroupBox()
        Me.zip主治医 = New FirstCareV5.cMy郵便番号()
        Me.txt指示医師_住所その他 = New System.Windows.Forms.TextBox()
        Me.hist市区町村_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.hist都道府県_主治医 = New FirstCareV5.MyHistoryCombo()
        Me.btn主治医情報取得 = New System.Windows.Forms.Button()
        Me.fax指示医師 = New FirstCareV5.MyTel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.hist指示医師_病院名 = New FirstCareV5.MyHistoryCombo()
        Me.hist指示医師名 = New FirstCareV5.MyHistoryCombo()
        Me.tel指示医師 = New FirstCareV5.MyTel()
        Me.txt指示医師_病院名２ = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.My医療主たる傷病_指示書 = New FirstCareV5.My医療主たる傷病()
        Me.My訪問看護指示期間 = New FirstCareV5.My訪問看護指示期間()
        Me.grp9在宅患者点滴注射に関する指示 = New System.Windows.Forms.GroupBox()
        Me.Ttxt9在宅患者点滴注射に関する指示 = New FirstCareV5.TransTextbox()
        Me.grp13他の訪問看護ステーションへの指示 = New System.Windows.Forms.GroupBox()
        Me.grp13他のステーション名称 = New System.Windows.Forms.GroupBox()
        Me.Ttxt13他のステーション名 = New FirstCareV5.TransTextbox()
        Me.rdo有り_他のステーション = New System.Windows.Forms.RadioButton()
        Me.rdo無し_他のステーション = New System.Windows.Forms.RadioButton()
        Me.grp12特記すべき留意事項 = New System.Windows.Forms.GroupBox()
        Me.Ttxt12特記すべき留意事項_指示書 = New FirstCareV5.TransTextbox()
        Me.grp11不在時の対応法 = New System.Windows.Forms.GroupBox()
        Me.Ttxt11不在時の対処法 = New FirstCareV5.TransTextbox()
        Me.grp10緊急時の連絡法 = New System.Windows.Forms.GroupBox()
        Me.Ttxt10緊急時の連絡法 = New FirstCareV5.TransTextbox()
        Me.grp8留意事項及び指示事項 = New System.Windows.Forms.GroupBox()
        Me.grp8I療養生活指導上の留意事項 = New System.Windows.Forms.GroupBox()
        Me.Ttxt8留意事項_療養生活指導上 = New FirstCareV5.TransTextbox()
        Me.grp8Ⅱ全体 = New System.Windows.Forms.GroupBox()
        Me.grp8II_1リハビリテーション = New System.Windows.Forms.GroupBox()
        Me.Ttxt8留意事項_リハビリテーション = New FirstCareV5.TransTextbox()
        Me.grp8II_4その他 = New System.Windows.Forms.GroupBox()
        Me.Ttxt8留意事項_その他 = New FirstCareV5.TransTextbox()
        Me.grp8II_3装着使用医療機器等の操作援助管理 = New System.Windows.Forms.GroupBox()
        Me.Ttxt8留意事項_医療機器等の操作援助など = New FirstCareV5.TransTextbox()
        Me.grp8II_2褥瘡の処置等 = New System.Windows.Forms.GroupBox()
        Me.Ttxt8留意事項_褥瘡の処置 = New FirstCareV5.TransTextbox()
        Me.grp通常_現在の状況 = New System.Windows.Forms.GroupBox()
        Me.grp6to7褥瘡の深さ = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.grp4薬剤情報 = New System.Windows.Forms.GroupBox()
        Me.lbl薬剤_最大行数 = New System.Windows.Forms.Label()
        Me.lbl薬剤_行数 = New System.Windows.Forms.Label()
        Me.grp4_4備考 = New System.Windows.Forms.GroupBox()
        Me.lbl4_4備考 = New System.Windows.Forms.Label()
        Me.Ttxt4_4備考 = New FirstCareV5.TransTextbox()
        Me.grp4_2用法 = New System.Windows.Forms.GroupBox()
        Me.lbl4_2用法 = New System.Windows.Forms.Label()
        Me.Ttxt4_2用法 = New FirstCareV5.TransTextbox()
        Me.lbl4_0薬剤名 = New System.Windows.Forms.Label()
        Me.txt4_0薬剤名 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn編集_薬剤情報 = New System.Windows.Forms.Button()
        Me.btn削除_薬剤情報 = New System.Windows.Forms.Button()
        Me.lbl解決策 = New System.Windows.Forms.Label()
        Me.grp4_3期間 = New System.Windows.Forms.GroupBox()
        Me.lbl4_3期間 = New System.Windows.Forms.Label()
        Me.Ttxt4_3期間 = New FirstCareV5.TransTextbox()
        Me.grp4_1用量 = New System.Windows.Forms.GroupBox()
        Me.lbl4_1容量 = New System.Windows.Forms.Label()
        Me.Ttxt4_1用量 = New FirstCareV5.TransTextbox()
        Me.btn登録_薬剤情報 = New System.Windows.Forms.Button()
        Me.lbl問題点 = New System.Windows.Forms.Label()
        Me.lbl年月日 = New System.Windows.Forms.Label()
        Me.List登録済_薬剤情報 = New System.Windows.Forms.ListBox()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.grp7装着使用医療機器等 = New System.Windows.Forms.GroupBox()
        Me.MyNum酸素療法_値_範囲終了 = New FirstCareV5.MyNumeric()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MyNum留置カテーテル_交換頻度 = New FirstCareV5.MyNumeric()
        Me.txt留置カテーテル_サイズ = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MyNum経管栄養_値 = New FirstCareV5.MyNumeric()
        Me.MyNum酸素療法_値 = New FirstCareV5.MyNumeric()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdo陽圧式_人工呼吸器 = New System.Windows.Forms.RadioButton()
        Me.rdo陰圧式_人工呼吸器 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdo胃瘻_経管栄養 = New System.Windows.Forms.RadioButton()
        Me.rdo経鼻_経管栄養 = New System.Windows.Forms.RadioButton()
        Me.txtその他_医療機器 = New System.Windows.Forms.TextBox()
        Me.txtドレーン_部位 = New System.Windows.Forms.TextBox()
        Me.txt器官カニューレ_サイズ = New System.Windows.Forms.TextBox()
        Me.txt人工呼吸器_設定 = New System.Windows.Forms.TextBox()
        Me.txt経管栄養_サイズ = New System.Windows.Forms.TextBox()
        Me.chkその他_医療機器 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.chk器官カニューレ = New System.Windows.Forms.CheckBox()
        Me.chk人工呼吸器 = New System.Windows.Forms.CheckBox()
        Me.chk留置カテーテル = New System.Windows.Forms.CheckBox()
        Me.chk経管栄養 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk酸素療法 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.grp6認知障害の状況_指示書 = New System.Windows.Forms.GroupBox()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.grp3病状治療状態 = New System.Windows.Forms.GroupBox()
        Me.Ttxt3病状治療状態 = New FirstCareV5.TransTextbox()
        Me.grp5寝たきり度_指示書 = New System.Windows.Forms.GroupBox()
        Me.rdo正常_寝たきり度_指示書 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.rdoJ1_寝たきり度_指示書 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton43 = New System.Windows.Forms.RadioButton()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.SuspendLayout()
        Me.grp保険区分.SuspendLayout()
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.SuspendLayout()
        Me.pnl区分選択.SuspendLayout()
        Me.pnl精神訪問看護指示書.SuspendLayout()
        Me.grp精神_主治医との情報交換の手段.SuspendLayout()
        Me.grp施設名.SuspendLayout()
        Me.grp精神10_不在時の対応法.SuspendLayout()
        Me.grp精神9_緊急時の連絡先.SuspendLayout()
        Me.grp精神_現在の状況.SuspendLayout()
        Me.grp精神_訪問に関する条件.SuspendLayout()
        Me.grp精神_複数名訪問の必要な理由.SuspendLayout()
        Me.grp精神_複数名訪問の必要性.SuspendLayout()
        Me.grp精神_複数回訪問の必要性.SuspendLayout()
        Me.grp精神_短時間訪問の必要性.SuspendLayout()
        Me.grp精神6_日常生活自立度.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.grp精神5_病識.SuspendLayout()
        Me.grp精神_治療の受入.SuspendLayout()
        Me.grp精神_病名告知.SuspendLayout()
        Me.grp精神3_病状治療状態.SuspendLayout()
        Me.grp精神8_留意事項及び指示事項.SuspendLayout()
        Me.grp精神8_6_身体合併症の発症悪化の防止.SuspendLayout()
        Me.grp精神8_5_薬物療法継続への援助.SuspendLayout()
        Me.grp精神8_7_その他.SuspendLayout()
        Me.grp精神8_4_社会資源活用.SuspendLayout()
        Me.grp精神8_1_生活習慣リズム.SuspendLayout()
        Me.grp精神8_3_対人関係.SuspendLayout()
        Me.grp精神8_2_生活技術等.SuspendLayout()
        Me.grp精神7_治療の目標.SuspendLayout()
        Me.grp精神11_特記すべき留意事項.SuspendLayout()
        Me.pnl特別訪問看護指示書.SuspendLayout()
        Me.grp特別5_緊急時の連絡先等.SuspendLayout()
        Me.grp特別2_病状主訴.SuspendLayout()
        Me.grp特別4_点滴注射指示内容.SuspendLayout()
        Me.grp特別3_留意事項及び指示事項.SuspendLayout()
        Me.pnl訪問看護指示書.SuspendLayout()
        Me.grp訪問介護事業所への指示.SuspendLayout()
        Me.grp訪問介護事業所名.SuspendLayout()
        Me.grp14指示医師.SuspendLayout()
        Me.grp9在宅患者点滴注射に関する指示.SuspendLayout()
        Me.grp13他の訪問看護ステーションへの指示.SuspendLayout()
        Me.grp13他のステーション名称.SuspendLayout()
        Me.grp12特記すべき留意事項.SuspendLayout()
        Me.grp11不在時の対応法.SuspendLayout()
        Me.grp10緊急時の連絡法.SuspendLayout()
        Me.grp8留意事項及び指示事項.SuspendLayout()
        Me.grp8I療養生活指導上の留意事項.SuspendLayout()
        Me.grp8Ⅱ全体.SuspendLayout()
        Me.grp8II_1リハビリテーション.SuspendLayout()
        Me.grp8II_4その他.SuspendLayout()
        Me.grp8II_3装着使用医療機器等の操作援助管理.SuspendLayout()
        Me.grp8II_2褥瘡の処置等.SuspendLayout()
        Me.grp通常_現在の状況.SuspendLayout()
        Me.grp6to7褥瘡の深さ.SuspendLayout()
        Me.grp4薬剤情報.SuspendLayout()
        Me.grp4_4備考.SuspendLayout()
        Me.grp4_2用法.SuspendLayout()
        Me.grp4_3期間.SuspendLayout()
        Me.grp4_1用量.SuspendLayout()
        Me.grp7装着使用医療機器等.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grp6認知障害の状況_指示書.SuspendLayout()
        Me.grp3病状治療状態.SuspendLayout()
        Me.grp5寝たきり度_指示書.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(718, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 12)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "指示期間"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 6
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 5
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.FirstCareV5.My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(2273, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmb指示書リスト
        '
        Me.cmb指示書リスト.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb指示書リスト.FormattingEnabled = True
        Me.cmb指示書リスト.Location = New System.Drawing.Point(771, 99)
        Me.cmb指示書リスト.Name = "cmb指示書リスト"
        Me.cmb指示書リスト.Size = New System.Drawing.Size(215, 20)
        Me.cmb指示書リスト.TabIndex = 10
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 7
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.ForeColor = System.Drawing.Color.Black
        Me.btn削除.Location = New System.Drawing.Point(925, 45)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 22)
        Me.btn削除.TabIndex = 8
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateS計画変更日)
        Me.GroupBox3.Location = New System.Drawing.Point(28, 167)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "作成日"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(190, 167)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "作成者"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(16, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Tag = "作成者,varchar,25"
        '
        'chkドレーン
        '
        Me.chkドレーン.AutoSize = True
        Me.chkドレーン.Enabled = False
        Me.chkドレーン.Location = New System.Drawing.Point(1469, 85)
        Me.chkドレーン.Name = "chkドレーン"
        Me.chkドレーン.Size = New System.Drawing.Size(270, 16)
        Me.chkドレーン.TabIndex = 21
        Me.chkドレーン.Tag = "ドレーン,varchar,8,2.あり"
        Me.chkドレーン.Text = "11.ドレーン(部位：　　　　　　　　　　　)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkドレーン.UseVisualStyleBackColor = True
        Me.chkドレーン.Visible = False
        '
        '___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法
        '
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Controls.Add(Me.Ttxt4投薬中の薬剤の容量用法)
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Enabled = False
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Location = New System.Drawing.Point(1014, 30)
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Name = "___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法"
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Size = New System.Drawing.Size(441, 100)
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.TabIndex = 1
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.TabStop = False
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Text = "４.投薬中の薬剤の用量・用法"
        Me.___仕様変更のためvisibleFalse___grp4投薬中の薬剤容量用法.Visible = False
        '
        'grp保険区分
        '
        Me.grp保険区分.Controls.Add(Me.rdo介護_訪問看護指示書)
        Me.grp保険区分.Controls.Add(Me.rdo医療_訪問看護指示書)
        Me.grp保険区分.Location = New System.Drawing.Point(8, 7)
        Me.grp保険区分.Name = "grp保険区分"
        Me.grp保険区分.Size = New System.Drawing.Size(162, 37)
        Me.grp保険区分.TabIndex = 14
        Me.grp保険区分.TabStop = False
        Me.grp保険区分.Text = "区分"
        '
        'rdo介護_訪問看護指示書
        '
        Me.rdo介護_訪問看護指示書.AutoSize = True
        Me.rdo介護_訪問看護指示書.Location = New System.Drawing.Point(9, 15)
        Me.rdo介護_訪問看護指示書.Name = "rdo介護_訪問看護指示書"
        Me.rdo介護_訪問看護指示書.Size = New System.Drawing.Size(71, 16)
        Me.rdo介護_訪問看護指示書.TabIndex = 9
        Me.rdo介護_訪問看護指示書.TabStop = True
        Me.rdo介護_訪問看護指示書.Tag = "保険区分,varchar,16,介護"
        Me.rdo介護_訪問看護指示書.Text = "介護保険"
        Me.rdo介護_訪問看護指示書.UseVisualStyleBackColor = True
        '
        'rdo医療_訪問看護指示書
        '
        Me.rdo医療_訪問看護指示書.AutoSize = True
        Me.rdo医療_訪問看護指示書.Location = New System.Drawing.Point(86, 15)
        Me.rdo医療_訪問看護指示書.Name = "rdo医療_訪問看護指示書"
        Me.rdo医療_訪問看護指示書.Size = New System.Drawing.Size(71, 16)
        Me.rdo医療_訪問看護指示書.TabIndex = 10
        Me.rdo医療_訪問看護指示書.TabStop = True
        Me.rdo医療_訪問看護指示書.Tag = "保険区分,varchar,16,医療"
        Me.rdo医療_訪問看護指示書.Text = "医療保険"
        Me.rdo医療_訪問看護指示書.UseVisualStyleBackColor = True
        '
        '___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法
        '
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Controls.Add(Me.Ttxt精神4_投薬中の薬剤の容量用法)
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Enabled = False
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Location = New System.Drawing.Point(2011, 30)
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Name = "___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法"
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Size = New System.Drawing.Size(441, 100)
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.TabIndex = 1
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.TabStop = False
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Text = "４.投薬中の薬剤の用量・用法"
        Me.___仕様変更のためvisibleFalse___grp精神4_投薬中の薬剤の容量用法.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(807, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "年月指定"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Location = New System.Drawing.Point(866, 73)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(120, 20)
        Me.cmb対象年月.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmb対象年月, "指示期間・点滴指示期間" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を対象に絞り込みます")
        '
        'pnl区分選択
        '
        Me.pnl区分選択.Controls.Add(Me.grp保険区分)
        Me.pnl区分選択.Controls.Add(Me.btn精神指示書)
        Me.pnl区分選択.Controls.Add(Me.btn特別指示書)
        Me.pnl区分選択.Controls.Add(Me.btn通常指示書)
        Me.pnl区分選択.Location = New System.Drawing.Point(1461, 30)
        Me.pnl区分選択.Name = "pnl区分選択"
        Me.pnl区分選択.Size = New System.Drawing.Size(440, 47)
        Me.pnl区分選択.TabIndex = 17
        Me.pnl区分選択.Visible = False
        '
        'lbl区分
        '
        Me.lbl区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl区分.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl区分.Location = New System.Drawing.Point(669, 172)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.Size = New System.Drawing.Size(220, 26)
        Me.lbl区分.TabIndex = 18
        Me.lbl区分.Text = "指示書区分、保険区分を表示"
        '
        'chk定期巡回
        '
        Me.chk定期巡回.AutoSize = True
        Me.chk定期巡回.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk定期巡回.Location = New System.Drawing.Point(672, 201)
        Me.chk定期巡回.Name = "chk定期巡回"
        Me.chk定期巡回.Size = New System.Drawing.Size(311, 16)
        Me.chk定期巡回.TabIndex = 22
        Me.chk定期巡回.Tag = "定期巡回・随時対応型訪問介護看護事業所宛で作成する,varchar,8,2.あり"
        Me.chk定期巡回.Text = "定期巡回・随時対応型訪問介護看護事業所宛で作成する"
        Me.chk定期巡回.UseVisualStyleBackColor = True
        '
        'My提供サービス計画書ページ切り替え_訪問看護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Location = New System.Drawing.Point(28, 123)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Name = "My提供サービス計画書ページ切り替え_訪問看護1"
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Size = New System.Drawing.Size(940, 42)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabIndex = 11
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabStop = False
        Me.My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = en.タブシート_番号.提供サービス計画書_訪問看護
        '
        'btn精神指示書
        '
        Me.btn精神指示書._MyIs選択中ダブルクリック不可 = False
        Me.btn精神指示書._MyIs選択状態 = False
        Me.btn精神指示書._Myツールチップ = ""
        Me.btn精神指示書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn精神指示書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn精神指示書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn精神指示書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn精神指示書._Myボタンタイプ = FCLib.en.ButtonType.表面色付き図形ボタン
        Me.btn精神指示書._My文字列 = "精神指示書"
        Me.btn精神指示書._My文字列フォント = Nothing
        Me.btn精神指示書._My文字表示位置 = FCLib.en.文字列表示位置.表面文字_表面中央
        Me.btn精神指示書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn精神指示書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn精神指示書._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn精神指示書._My無効_表面色 = System.Drawing.Color.White
        Me.btn精神指示書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn精神指示書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn精神指示書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn精神指示書._My通常_表面色 = System.Drawing.Color.White
        Me.btn精神指示書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn精神指示書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn精神指示書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn精神指示書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn精神指示書.Location = New System.Drawing.Point(350, 19)
        Me.btn精神指示書.Name = "btn精神指示書"
        Me.btn精神指示書.Size = New System.Drawing.Size(80, 19)
        Me.btn精神指示書.TabIndex = 13
        '
        'btn特別指示書
        '
        Me.btn特別指示書._MyIs選択中ダブルクリック不可 = False
        Me.btn特別指示書._MyIs選択状態 = False
        Me.btn特別指示書._Myツールチップ = ""
        Me.btn特別指示書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn特別指示書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn特別指示書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn特別指示書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn特別指示書._Myボタンタイプ = FCLib.en.ButtonType.表面色付き図形ボタン
        Me.btn特別指示書._My文字列 = "特別指示書"
        Me.btn特別指示書._My文字列フォント = Nothing
        Me.btn特別指示書._My文字表示位置 = FCLib.en.文字列表示位置.表面文字_表面中央
        Me.btn特別指示書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn特別指示書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn特別指示書._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn特別指示書._My無効_表面色 = System.Drawing.Color.White
        Me.btn特別指示書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn特別指示書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn特別指示書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn特別指示書._My通常_表面色 = System.Drawing.Color.White
        Me.btn特別指示書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn特別指示書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn特別指示書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn特別指示書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn特別指示書.Location = New System.Drawing.Point(264, 19)
        Me.btn特別指示書.Name = "btn特別指示書"
        Me.btn特別指示書.Size = New System.Drawing.Size(80, 19)
        Me.btn特別指示書.TabIndex = 11
        '
        'btn通常指示書
        '
        Me.btn通常指示書._MyIs選択中ダブルクリック不可 = False
        Me.btn通常指示書._MyIs選択状態 = False
        Me.btn通常指示書._Myツールチップ = ""
        Me.btn通常指示書._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通常指示書._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通常指示書._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn通常指示書._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn通常指示書._Myボタンタイプ = FCLib.en.ButtonType.表面色付き図形ボタン
        Me.btn通常指示書._My文字列 = "指示書"
        Me.btn通常指示書._My文字列フォント = Nothing
        Me.btn通常指示書._My文字表示位置 = FCLib.en.文字列表示位置.表面文字_表面中央
        Me.btn通常指示書._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通常指示書._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通常指示書._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn通常指示書._My無効_表面色 = System.Drawing.Color.White
        Me.btn通常指示書._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn通常指示書._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通常指示書._My通常_文字色 = System.Drawing.Color.Black
        Me.btn通常指示書._My通常_表面色 = System.Drawing.Color.White
        Me.btn通常指示書._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn通常指示書._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn通常指示書._My選択中_文字色 = System.Drawing.Color.White
        Me.btn通常指示書._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn通常指示書.Location = New System.Drawing.Point(178, 19)
        Me.btn通常指示書.Name = "btn通常指示書"
        Me.btn通常指示書.Size = New System.Drawing.Size(80, 19)
        Me.btn通常指示書.TabIndex = 12
        '
        'Ttxt4投薬中の薬剤の容量用法
        '
        Me.Ttxt4投薬中の薬剤の容量用法._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt4投薬中の薬剤の容量用法._hasMaxHeight = False
        Me.Ttxt4投薬中の薬剤の容量用法._MyText = ""
        Me.Ttxt4投薬中の薬剤の容量用法._ReadOnly = False
        Me.Ttxt4投薬中の薬剤の容量用法.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt4投薬中の薬剤の容量用法.MaxLength = 32767
        Me.Ttxt4投薬中の薬剤の容量用法.Name = "Ttxt4投薬中の薬剤の容量用法"
        Me.Ttxt4投薬中の薬剤の容量用法.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4投薬中の薬剤の容量用法.Size = New System.Drawing.Size(427, 72)
        Me.Ttxt4投薬中の薬剤の容量用法.TabIndex = 0
        Me.Ttxt4投薬中の薬剤の容量用法.Tag = ""
        Me.Ttxt4投薬中の薬剤の容量用法.入力行数 = 2
        Me.Ttxt4投薬中の薬剤の容量用法.行数 = 5
        '
        'Ttxt精神4_投薬中の薬剤の容量用法
        '
        Me.Ttxt精神4_投薬中の薬剤の容量用法._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神4_投薬中の薬剤の容量用法._hasMaxHeight = False
        Me.Ttxt精神4_投薬中の薬剤の容量用法._MyText = ""
        Me.Ttxt精神4_投薬中の薬剤の容量用法._ReadOnly = False
        Me.Ttxt精神4_投薬中の薬剤の容量用法.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt精神4_投薬中の薬剤の容量用法.MaxLength = 32767
        Me.Ttxt精神4_投薬中の薬剤の容量用法.Name = "Ttxt精神4_投薬中の薬剤の容量用法"
        Me.Ttxt精神4_投薬中の薬剤の容量用法.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神4_投薬中の薬剤の容量用法.Size = New System.Drawing.Size(427, 72)
        Me.Ttxt精神4_投薬中の薬剤の容量用法.TabIndex = 0
        Me.Ttxt精神4_投薬中の薬剤の容量用法.Tag = ""
        Me.Ttxt精神4_投薬中の薬剤の容量用法.入力行数 = 2
        Me.Ttxt精神4_投薬中の薬剤の容量用法.行数 = 5
        '
        'pnl精神訪問看護指示書
        '
        Me.pnl精神訪問看護指示書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl精神訪問看護指示書.AutoScroll = True
        Me.pnl精神訪問看護指示書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神_主治医との情報交換の手段)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp施設名)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神10_不在時の対応法)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神9_緊急時の連絡先)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神_現在の状況)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神8_留意事項及び指示事項)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神7_治療の目標)
        Me.pnl精神訪問看護指示書.Controls.Add(Me.grp精神11_特記すべき留意事項)
        Me.pnl精神訪問看護指示書.Location = New System.Drawing.Point(999, 217)
        Me.pnl精神訪問看護指示書.Name = "pnl精神訪問看護指示書"
        Me.pnl精神訪問看護指示書.Size = New System.Drawing.Size(964, 415)
        Me.pnl精神訪問看護指示書.TabIndex = 2
        '
        'grp精神_主治医との情報交換の手段
        '
        Me.grp精神_主治医との情報交換の手段.Controls.Add(Me.Ttxt精神_主治医との情報交換の手段)
        Me.grp精神_主治医との情報交換の手段.Location = New System.Drawing.Point(482, 745)
        Me.grp精神_主治医との情報交換の手段.Name = "grp精神_主治医との情報交換の手段"
        Me.grp精神_主治医との情報交換の手段.Size = New System.Drawing.Size(458, 58)
        Me.grp精神_主治医との情報交換の手段.TabIndex = 6
        Me.grp精神_主治医との情報交換の手段.TabStop = False
        Me.grp精神_主治医との情報交換の手段.Text = "１２．主治医との情報交換の手段"
        '
        'Ttxt精神_主治医との情報交換の手段
        '
        Me.Ttxt精神_主治医との情報交換の手段._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神_主治医との情報交換の手段._hasMaxHeight = False
        Me.Ttxt精神_主治医との情報交換の手段._MyText = ""
        Me.Ttxt精神_主治医との情報交換の手段._ReadOnly = False
        Me.Ttxt精神_主治医との情報交換の手段.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt精神_主治医との情報交換の手段.MaxLength = 1000
        Me.Ttxt精神_主治医との情報交換の手段.Name = "Ttxt精神_主治医との情報交換の手段"
        Me.Ttxt精神_主治医との情報交換の手段.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神_主治医との情報交換の手段.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt精神_主治医との情報交換の手段.TabIndex = 0
        Me.Ttxt精神_主治医との情報交換の手段.Tag = "精神_主治医との情報交換の手段,varchar,2000"
        Me.Ttxt精神_主治医との情報交換の手段.入力行数 = 2
        Me.Ttxt精神_主治医との情報交換の手段.行数 = 2
        '
        'grp施設名
        '
        Me.grp施設名.Controls.Add(Me.hist精神_施設名)
        Me.grp施設名.Location = New System.Drawing.Point(681, 8)
        Me.grp施設名.Name = "grp施設名"
        Me.grp施設名.Size = New System.Drawing.Size(259, 43)
        Me.grp施設名.TabIndex = 0
        Me.grp施設名.TabStop = False
        Me.grp施設名.Text = "施設名"
        '
        'hist精神_施設名
        '
        Me.hist精神_施設名._MyMax漢字文字数 = 18
        Me.hist精神_施設名._Myかな漢字モード = True
        Me.hist精神_施設名._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist精神_施設名._Myツールチップ = Nothing
        Me.hist精神_施設名._Myデータ取得または設定 = ""
        Me.hist精神_施設名._Myヒストリ項目名 = "施設名_精神訪問看護指示書"
        Me.hist精神_施設名.BackColor = System.Drawing.Color.White
        Me.hist精神_施設名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist精神_施設名.Location = New System.Drawing.Point(8, 17)
        Me.hist精神_施設名.Name = "hist精神_施設名"
        Me.hist精神_施設名.Size = New System.Drawing.Size(240, 20)
        Me.hist精神_施設名.TabIndex = 0
        Me.hist精神_施設名.Tag = "精神_施設名,varchar,36"
        '
        'grp精神10_不在時の対応法
        '
        Me.grp精神10_不在時の対応法.Controls.Add(Me.Ttxt精神10_不在時の対応法)
        Me.grp精神10_不在時の対応法.Location = New System.Drawing.Point(482, 681)
        Me.grp精神10_不在時の対応法.Name = "grp精神10_不在時の対応法"
        Me.grp精神10_不在時の対応法.Size = New System.Drawing.Size(458, 58)
        Me.grp精神10_不在時の対応法.TabIndex = 5
        Me.grp精神10_不在時の対応法.TabStop = False
        Me.grp精神10_不在時の対応法.Text = "１１．不在時の対応法"
        '
        'Ttxt精神10_不在時の対応法
        '
        Me.Ttxt精神10_不在時の対応法._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神10_不在時の対応法._hasMaxHeight = False
        Me.Ttxt精神10_不在時の対応法._MyText = ""
        Me.Ttxt精神10_不在時の対応法._ReadOnly = False
        Me.Ttxt精神10_不在時の対応法.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt精神10_不在時の対応法.MaxLength = 1000
        Me.Ttxt精神10_不在時の対応法.Name = "Ttxt精神10_不在時の対応法"
        Me.Ttxt精神10_不在時の対応法.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神10_不在時の対応法.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt精神10_不在時の対応法.TabIndex = 0
        Me.Ttxt精神10_不在時の対応法.Tag = "精神_不在時の対応法,varchar,2000"
        Me.Ttxt精神10_不在時の対応法.入力行数 = 2
        Me.Ttxt精神10_不在時の対応法.行数 = 2
        '
        'grp精神9_緊急時の連絡先
        '
        Me.grp精神9_緊急時の連絡先.Controls.Add(Me.Ttxt精神9_緊急時の連絡先)
        Me.grp精神9_緊急時の連絡先.Location = New System.Drawing.Point(482, 617)
        Me.grp精神9_緊急時の連絡先.Name = "grp精神9_緊急時の連絡先"
        Me.grp精神9_緊急時の連絡先.Size = New System.Drawing.Size(458, 58)
        Me.grp精神9_緊急時の連絡先.TabIndex = 4
        Me.grp精神9_緊急時の連絡先.TabStop = False
        Me.grp精神9_緊急時の連絡先.Text = "１０．緊急時の連絡先"
        '
        'Ttxt精神9_緊急時の連絡先
        '
        Me.Ttxt精神9_緊急時の連絡先._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神9_緊急時の連絡先._hasMaxHeight = False
        Me.Ttxt精神9_緊急時の連絡先._MyText = ""
        Me.Ttxt精神9_緊急時の連絡先._ReadOnly = False
        Me.Ttxt精神9_緊急時の連絡先.Location = New System.Drawing.Point(8, 14)
        Me.Ttxt精神9_緊急時の連絡先.MaxLength = 1000
        Me.Ttxt精神9_緊急時の連絡先.Name = "Ttxt精神9_緊急時の連絡先"
        Me.Ttxt精神9_緊急時の連絡先.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神9_緊急時の連絡先.Size = New System.Drawing.Size(432, 36)
        Me.Ttxt精神9_緊急時の連絡先.TabIndex = 0
        Me.Ttxt精神9_緊急時の連絡先.Tag = "精神_緊急時の連絡先,varchar,2000"
        Me.Ttxt精神9_緊急時の連絡先.入力行数 = 2
        Me.Ttxt精神9_緊急時の連絡先.行数 = 2
        '
        'grp精神_現在の状況
        '
        Me.grp精神_現在の状況.Controls.Add(Me.grp精神_訪問に関する条件)
        Me.grp精神_現在の状況.Controls.Add(Me.grp精神6_日常生活自立度)
        Me.grp精神_現在の状況.Controls.Add(Me.grp精神5_病識)
        Me.grp精神_現在の状況.Controls.Add(Me.grp精神3_病状治療状態)
        Me.grp精神_現在の状況.Location = New System.Drawing.Point(5, 280)
        Me.grp精神_現在の状況.Name = "grp精神_現在の状況"
        Me.grp精神_現在の状況.Size = New System.Drawing.Size(461, 643)
        Me.grp精神_現在の状況.TabIndex = 1
        Me.grp精神_現在の状況.TabStop = False
        Me.grp精神_現在の状況.Text = "現在の状況"
        '
        'grp精神_訪問に関する条件
        '
        Me.grp精神_訪問に関する条件.Controls.Add(Me.grp精神_複数名訪問の必要な理由)
        Me.grp精神_訪問に関する条件.Controls.Add(Me.grp精神_複数名訪問の必要性)
        Me.grp精神_訪問に関する条件.Controls.Add(Me.grp精神_複数回訪問の必要性)
        Me.grp精神_訪問に関する条件.Controls.Add(Me.grp精神_短時間訪問の必要性)
        Me.grp精神_訪問に関する条件.Location = New System.Drawing.Point(6, 293)
        Me.grp精神_訪問に関する条件.Name = "grp精神_訪問に関する条件"
        Me.grp精神_訪問に関する条件.Size = New System.Drawing.Size(449, 271)
        Me.grp精神_訪問に関する条件.TabIndex = 5
        Me.grp精神_訪問に関する条件.TabStop = False
        Me.grp精神_訪問に関する条件.Text = "６．訪問に関する条件"
        '
        'grp精神_複数名訪問の必要な理由
        '
        Me.grp精神_複数名訪問の必要な理由.Controls.Add(Me.lbl精神_複数名訪問の必要な理由)
        Me.grp精神_複数名訪問の必要な理由.Controls.Add(Me.Ttxt精神_複数名訪問理由_その他内容)
        Me.grp精神_複数名訪問の必要な理由.Controls.Add(Me.chk精神_複数名訪問理由_4)
        Me.grp精神_複数名訪問の必要な理由.Controls.Add(Me.chk精神_複数名訪問理由_3)
        Me.grp精神_複数名訪問の必要な理由.Controls.Add(Me.chk精神_複数名訪問理由_2)
        Me.grp精神_複数名訪問の必要な理由.Controls.Add(Me.chk精神_複数名訪問理由_1)
        Me.grp精神_複数名訪問の必要な理由.Location = New System.Drawing.Point(5, 57)
        Me.grp精神_複数名訪問の必要な理由.Name = "grp精神_複数名訪問の必要な理由"
        Me.grp精神_複数名訪問の必要な理由.Size = New System.Drawing.Size(438, 135)
        Me.grp精神_複数名訪問の必要な理由.TabIndex = 1
        Me.grp精神_複数名訪問の必要な理由.TabStop = False
        '
        'lbl精神_複数名訪問の必要な理由
        '
        Me.lbl精神_複数名訪問の必要な理由.AutoSize = True
        Me.lbl精神_複数名訪問の必要な理由.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl精神_複数名訪問の必要な理由.Location = New System.Drawing.Point(11, 1)
        Me.lbl精神_複数名訪問の必要な理由.Name = "lbl精神_複数名訪問の必要な理由"
        Me.lbl精神_複数名訪問の必要な理由.Size = New System.Drawing.Size(137, 12)
        Me.lbl精神_複数名訪問の必要な理由.TabIndex = 5
        Me.lbl精神_複数名訪問の必要な理由.Text = "複数名訪問の必要な理由"
        '
        'Ttxt精神_複数名訪問理由_その他内容
        '
        Me.Ttxt精神_複数名訪問理由_その他内容._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt精神_複数名訪問理由_その他内容._hasMaxHeight = False
        Me.Ttxt精神_複数名訪問理由_その他内容._MyText = ""
        Me.Ttxt精神_複数名訪問理由_その他内容._ReadOnly = False
        Me.Ttxt精神_複数名訪問理由_その他内容.Location = New System.Drawing.Point(103, 99)
        Me.Ttxt精神_複数名訪問理由_その他内容.MaxLength = 1000
        Me.Ttxt精神_複数名訪問理由_その他内容.Name = "Ttxt精神_複数名訪問理由_その他内容"
        Me.Ttxt精神_複数名訪問理由_その他内容.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt精神_複数名訪問理由_その他内容.Size = New System.Drawing.Size(303, 24)
        Me.Ttxt精神_複数名訪問理由_その他内容.TabIndex = 4
        Me.Ttxt精神_複数名訪問理由_その他内容.Tag = "精神_複数名訪問理由_その他内容,varchar,2000"
        Me.Ttxt精神_複数名訪問理由_その他内容.入力行数 = 2
        Me.Ttxt精神_複数名訪問理由_その他内容.行数 = 1
        '
        'chk精神_複数名訪問理由_4
        '
        Me.chk精神_複数名訪問理由_4.AutoSize = True
        Me.chk精神_複数名訪問理由_4.Location = New System.Drawing.Point(13, 101)
        Me.chk精神_複数名訪問理由_4.Name = "chk精神_複数名訪問理由_4"
        Me.chk精神_複数名訪問理由_4.Size = New System.Drawing.Size(84, 16)
        Me.chk精神_複数名訪問理由_4.TabIndex = 3
        Me.chk精神_複数名訪問理由_4.Tag = "精神_複数名訪問理由_4,varchar,8,2.該当"
        Me.chk精神_複数名訪問理由_4.Text = "４．その他"
        Me.chk精神_複数名訪問理由_4.UseVisualStyleBackColor = True
        '
        'chk精神_複数名訪問理由_3
        '
        Me.chk精神_複数名訪問理由_3.AutoSize = True
        Me.chk精神_複数名訪問理由_3.Location = New System.Drawing.Point(13, 77)
        Me.chk精神_複数名訪問理由_3.Name = "chk精神_複数名訪問理由_3"
        Me.chk精神_複数名訪問理由_3.Size = New System.Drawing.Size(312, 16)
        Me.chk精神_複数名訪問理由_3.TabIndex = 2
        Me.chk精神_複数名訪問理由_3.Tag = "精神_複数名訪問理由_3,varchar,8,2.該当"
        Me.chk精神_複数名訪問理由_3.Text = "３．利用者及びその家族それぞれへの支援が必要な者"
        Me.chk精神_複数名訪問理由_3.UseVisualStyleBackColor = True
        '
        'chk精神_複数名訪問理由_2
        '
        Me.chk精神_複数名訪問理由_2.AutoSize = True
        Me.chk精神_複数名訪問理由_2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chk精神_複数名訪問理由_2.Location = New System.Drawing.Point(13, 44)
        Me.chk精神_複数名訪問理由_2.Name = "chk精神_複数名訪問理由_2"
        Me.chk精神_複数名訪問理由_2.Size = New System.Drawing.Size(396, 28)
        Me.chk精神_複数名訪問理由_2.TabIndex = 1
        Me.chk精神_複数名訪問理由_2.Tag = "精神_複数名訪問理由_2,varchar,8,2.該当"
        Me.chk精神_複数名訪問理由_2.Text = "２．利用者の身体的理由により一人の看護師等による訪問看護が困難" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　と認められる者"
        Me.chk精神_複数名訪問理由_2.UseVisualStyleBackColor = True
        '
        'chk精神_複数名訪問理由_1
        '
        Me.chk精神_複数名訪問理由_1.AutoSize = True
        Me.chk精神_複数名訪問理由_1.Location = New System.Drawing.Point(13, 20)
        Me.chk精神_複数名訪問理由_1.Name = "chk精神_複数名訪問理由_1"
        Me.chk精神_複数名訪問理由_1.Size = New System.Drawing.Size(372, 16)
        Me.chk精神_複数名訪問理由_1.TabIndex = 0
        Me.chk精神_複数名訪問理由_1.Tag = "精神_複数名訪問理由_1,varchar,8,2.該当"
        Me.chk精神_複数名訪問理由_1.Text = "１．暴力行為、著しい迷惑行為、器物破損行為等が認められる者"
        Me.chk精神_複数名訪問理由_1.UseVisualStyleBackColor = True
        '
        'grp精神_複数名訪問の必要性
        '
        Me.grp精神_複数名訪問の必要性.Controls.Add(Me.lbl精神_複数名訪問の必要性)
        Me.grp精神_複数名訪問の必要性.Controls.Add(Me.rdoあり_精神_複数名訪問の必要性)
        Me.grp精神_複数名訪問の必要性.Controls.Add(Me.rdoなし_精神_複数名訪問の必要性)
        Me.grp精神_複数名訪問の必要性.Location = New System.Drawing.Point(5, 17)
        Me.grp精神_複数名訪問の必要性.Name = "grp精神_複数名訪問の必要性"
        Me.grp精神_複数名訪問の必要性.Size = New System.Drawing.Size(438, 35)
        Me.grp精神_複数名訪問の必要性.TabIndex = 0
        Me.grp精神_複数名訪問の必要性.TabStop = False
        '
        'lbl精神_複数名訪問の必要性
        '
        Me.lbl精神_複数名訪問の必要性.AutoSize = True
        Me.lbl精神_複数名訪問の必要性.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl精神_複数名訪問の必要性.Location = New System.Drawing.Point(11, 15)
        Me.lbl精神_複数名訪問の必要性.Name = "lbl精神_複数名訪問の必要性"
        Me.lbl精神_複数名訪問の必要性.Size = New System.Drawing.Size(113, 12)
        Me.lbl精神_複数名訪問の必要性.TabIndex = 2
        Me.lbl精神_複数名訪問の必要性.Text = "複数名訪問の必要性"
        '
        'rdoあり_精神_複数名訪問の必要性
        '
        Me.rdoあり_精神_複数名訪問の必要性.AutoSize = True
        Me.rdoあり_精神_複数名訪問の必要性.Location = New System.Drawing.Point(209, 13)
        Me.rdoあり_精神_複数名訪問の必要性.Name = "rdoあり_精神_複数名訪問の必要性"
        Me.rdoあり_精神_複数名訪問の必要性.Size = New System.Drawing.Size(47, 16)
        Me.rdoあり_精神_複数名訪問の必要性.TabIndex = 0
        Me.rdoあり_精神_複数名訪問の必要性.TabStop = True
        Me.rdoあり_精神_複数名訪問の必要性.Tag = "精神_複数名訪問の必要性,varchar,8,2.あり"
        Me.rdoあり_精神_複数名訪問の必要性.Text = "あり"
        Me.rdoあり_精神_複数名訪問の必要性.UseVisualStyleBackColor = True
        '
        'rdoなし_精神_複数名訪問の必要性
        '
        Me.rdoなし_精神_複数名訪問の必要性.AutoSize = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
