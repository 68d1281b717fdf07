Partial Class f簡易アセスメント
    Inherits System.Windows.Forms.Form
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton38 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton37 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents MyHistoryCombo1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents txtお客様氏名 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents 主治医住所 As System.Windows.Forms.TextBox
    Friend WithEvents 主治医TEL As FirstCareV5.MyTel
    Friend WithEvents 主治医名 As FirstCareV5.MyHistoryCombo
    Friend WithEvents 主治医施設 As FirstCareV5.MyHistoryCombo
    Friend WithEvents 主治医FAX As FirstCareV5.MyTel
    Friend WithEvents btn取得_主治医 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents 緊急_住所 As System.Windows.Forms.TextBox
    Friend WithEvents 緊急_住所_市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents 緊急_住所_都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents 緊急_続柄 As FirstCareV5.MyHistoryCombo
    Friend WithEvents 緊急_TEL As FirstCareV5.MyTel
    Friend WithEvents btn連絡先2 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btn連絡先1 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents 緊急_氏名 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panelフェイスシート2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents RadioButton50 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton45 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton51 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton46 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton49 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton47 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton48 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton43 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton39 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton44 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton40 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton42 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton41 As System.Windows.Forms.RadioButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents btn所得_介護保険 As System.Windows.Forms.Button
    Friend WithEvents 支給限度額 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents 要介護認定期間2_から As FirstCareV5.MyDate
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 要介護認定期間2_まで As FirstCareV5.MyDate
    Friend WithEvents 要介護認定期間1_から As FirstCareV5.MyDate
    Friend WithEvents 要介護認定期間1_まで As FirstCareV5.MyDate
    Friend WithEvents 要介護度2 As System.Windows.Forms.ComboBox
    Friend WithEvents 要介護度1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents MyDate3 As FirstCareV5.MyDate
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton52 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton53 As System.Windows.Forms.RadioButton
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents MyDate4 As FirstCareV5.MyDate
    Friend WithEvents MyDate5 As FirstCareV5.MyDate
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton54 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton55 As System.Windows.Forms.RadioButton
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton56 As System.Windows.Forms.RadioButton
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents RadioButton57 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton58 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton59 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton60 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panelアセスメントシート1 As System.Windows.Forms.Panel
    Friend WithEvents Panelアセスメントシート2 As System.Windows.Forms.Panel
    Friend WithEvents Panel155 As System.Windows.Forms.Panel
    Friend WithEvents Panelアセスメントシート3 As System.Windows.Forms.Panel
    Friend WithEvents Panel181 As System.Windows.Forms.Panel
    Friend WithEvents gb解決すべき課題 As System.Windows.Forms.GroupBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.cmbアセスメント作成日 = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.gb切り替えボタン = New System.Windows.Forms.GroupBox()
        Me.btnアセスメントシート3 = New FirstCareV5.MyButton()
        Me.btnアセスメントシート2 = New FirstCareV5.MyButton()
        Me.btnフェースシート2 = New FirstCareV5.MyButton()
        Me.btnアセスメントシート1 = New FirstCareV5.MyButton()
        Me.btnフェースシート1 = New FirstCareV5.MyButton()
        Me.Panelフェイスシート1 = New System.Windows.Forms.Panel()
        Me.cmb作成者 = New FirstCareV5.MyHistoryCombo()
        Me.Date作成年月日 = New FirstCareV5.MyDate()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.cmb包括支援センター = New System.Windows.Forms.ComboBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.btn取得_支援事業所 = New System.Windows.Forms.Button()
        Me.支援事業所_TEL = New FirstCareV5.MyTel()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.支援事業所_FAX = New FirstCareV5.MyTel()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.cmb担当ケアマネ = New FirstCareV5.MyHistoryCombo()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.cmb支援事業所名 = New System.Windows.Forms.ComboBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.支援事業所_郵便番号 = New FirstCareV5.cMy郵便番号()
        Me.支援事業所_住所 = New System.Windows.Forms.TextBox()
        Me.支援事業所_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.支援事業所_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.My家族図_画面用1 = New My家族図_画面用()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.RadioButton38 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.txtお客様氏名 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmb受付対応者 = New FirstCareV5.MyHistoryCombo()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.zip主治医 = New FirstCareV5.cMy郵便番号()
        Me.主治医住所 = New System.Windows.Forms.TextBox()
        Me.hist主治医_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.hist主治医_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.主治医TEL = New FirstCareV5.MyTel()
        Me.主治医名 = New FirstCareV5.MyHistoryCombo()
        Me.主治医施設 = New FirstCareV5.MyHistoryCombo()
        Me.主治医FAX = New FirstCareV5.MyTel()
        Me.btn取得_主治医 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.緊急_携帯TEL = New FirstCareV5.MyTel()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.緊急_住所_郵便 = New FirstCareV5.cMy郵便番号()
        Me.緊急_住所 = New System.Windows.Forms.TextBox()
        Me.緊急_住所_市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.緊急_住所_都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.緊急_続柄 = New FirstCareV5.MyHistoryCombo()
        Me.緊急_TEL = New FirstCareV5.MyTel()
        Me.btn連絡先2 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn連絡先1 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.緊急_氏名 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panelフェイスシート2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gb生活実態その他 = New System.Windows.Forms.GroupBox()
        Me.ttb生活実態その他 = New FirstCareV5.TransTextbox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.RadioButton184 = New System.Windows.Forms.RadioButton()
        Me.RadioButton185 = New System.Windows.Forms.RadioButton()
        Me.RadioButton50 = New System.Windows.Forms.RadioButton()
        Me.RadioButton45 = New System.Windows.Forms.RadioButton()
        Me.RadioButton51 = New System.Windows.Forms.RadioButton()
        Me.RadioButton46 = New System.Windows.Forms.RadioButton()
        Me.RadioButton49 = New System.Windows.Forms.RadioButton()
        Me.RadioButton47 = New System.Windows.Forms.RadioButton()
        Me.RadioButton48 = New System.Windows.Forms.RadioButton()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.RadioButton186 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.RadioButton43 = New System.Windows.Forms.RadioButton()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.RadioButton44 = New System.Windows.Forms.RadioButton()
        Me.RadioButton40 = New System.Windows.Forms.RadioButton()
        Me.RadioButton42 = New System.Windows.Forms.RadioButton()
        Me.RadioButton41 = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.gb間取り = New System.Windows.Forms.GroupBox()
        Me.ttb住居の間取り = New FirstCareV5.TransTextbox()
        Me.gb主訴 = New System.Windows.Forms.GroupBox()
        Me.ttb主訴 = New FirstCareV5.TransTextbox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.btn所得_介護保険 = New System.Windows.Forms.Button()
        Me.支給限度額 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.要介護認定期間2_から = New FirstCareV5.MyDate()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.要介護認定期間2_まで = New FirstCareV5.MyDate()
        Me.要介護認定期間1_から = New FirstCareV5.MyDate()
        Me.要介護認定期間1_まで = New FirstCareV5.MyDate()
        Me.要介護度2 = New System.Windows.Forms.ComboBox()
        Me.要介護度1 = New System.Windows.Forms.ComboBox()
        Me.txt被保険者番号 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.MyHistoryCombo4 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo3 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo2 = New FirstCareV5.MyHistoryCombo()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.MyDate3 = New FirstCareV5.MyDate()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.RadioButton52 = New System.Windows.Forms.RadioButton()
        Me.RadioButton53 = New System.Windows.Forms.RadioButton()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.MyDate4 = New FirstCareV5.MyDate()
        Me.MyDate5 = New FirstCareV5.MyDate()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RadioButton54 = New System.Windows.Forms.RadioButton()
        Me.RadioButton55 = New System.Windows.Forms.RadioButton()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton56 = New System.Windows.Forms.RadioButton()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.RadioButton57 = New System.Windows.Forms.RadioButton()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.RadioButton58 = New System.Windows.Forms.RadioButton()
        Me.RadioButton59 = New System.Windows.Forms.RadioButton()
        Me.RadioButton60 = New System.Windows.Forms.RadioButton()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panelアセスメントシート1 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.RadioButton229 = New System.Windows.Forms.RadioButton()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.RadioButton230 = New System.Windows.Forms.RadioButton()
        Me.Panel130 = New System.Windows.Forms.Panel()
        Me.RadioButton90 = New System.Windows.Forms.RadioButton()
        Me.RadioButton91 = New System.Windows.Forms.RadioButton()
        Me.Panel134 = New System.Windows.Forms.Panel()
        Me.RadioButton92 = New System.Windows.Forms.RadioButton()
        Me.RadioButton93 = New System.Windows.Forms.RadioButton()
        Me.Panel138 = New System.Windows.Forms.Panel()
        Me.RadioButton94 = New System.Windows.Forms.RadioButton()
        Me.RadioButton95 = New System.Windows.Forms.RadioButton()
        Me.Panel142 = New System.Windows.Forms.Panel()
        Me.RadioButton96 = New System.Windows.Forms.RadioButton()
        Me.RadioButton97 = New System.Windows.Forms.RadioButton()
        Me.Panel90 = New System.Windows.Forms.Panel()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Panel87 = New System.Windows.Forms.Panel()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Panel86 = New System.Windows.Forms.Panel()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Panel85 = New System.Windows.Forms.Panel()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.gb_a3_6 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_6 = New System.Windows.Forms.TextBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.RadioButton227 = New System.Windows.Forms.RadioButton()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.RadioButton228 = New System.Windows.Forms.RadioButton()
        Me.Panel52 = New System.Windows.Forms.Panel()
        Me.RadioButton65 = New System.Windows.Forms.RadioButton()
        Me.RadioButton66 = New System.Windows.Forms.RadioButton()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.chk精神状態_せん妄 = New System.Windows.Forms.CheckBox()
        Me.chk精神状態_興奮 = New System.Windows.Forms.CheckBox()
        Me.chk精神状態_幻覚 = New System.Windows.Forms.CheckBox()
        Me.chk精神症状_妄想 = New System.Windows.Forms.CheckBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.RadioButton72 = New System.Windows.Forms.RadioButton()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.RadioButton73 = New System.Windows.Forms.RadioButton()
        Me.Panel81 = New System.Windows.Forms.Panel()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Panel78 = New System.Windows.Forms.Panel()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Panel74 = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.gb_a3_4 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_4 = New System.Windows.Forms.TextBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.RadioButton226 = New System.Windows.Forms.RadioButton()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.RadioButton225 = New System.Windows.Forms.RadioButton()
        Me.Panel73 = New System.Windows.Forms.Panel()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Panel69 = New System.Windows.Forms.Panel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Panel119 = New System.Windows.Forms.Panel()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Panel123 = New System.Windows.Forms.Panel()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Panel127 = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Panel54 = New System.Windows.Forms.Panel()
        Me.RadioButton253 = New System.Windows.Forms.RadioButton()
        Me.RadioButton254 = New System.Windows.Forms.RadioButton()
        Me.Panel126 = New System.Windows.Forms.Panel()
        Me.RadioButton88 = New System.Windows.Forms.RadioButton()
        Me.RadioButton89 = New System.Windows.Forms.RadioButton()
        Me.Panel122 = New System.Windows.Forms.Panel()
        Me.RadioButton86 = New System.Windows.Forms.RadioButton()
        Me.RadioButton87 = New System.Windows.Forms.RadioButton()
        Me.Panel118 = New System.Windows.Forms.Panel()
        Me.RadioButton84 = New System.Windows.Forms.RadioButton()
        Me.RadioButton85 = New System.Windows.Forms.RadioButton()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.RadioButton63 = New System.Windows.Forms.RadioButton()
        Me.RadioButton64 = New System.Windows.Forms.RadioButton()
        Me.gb_a3_5 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_5 = New System.Windows.Forms.TextBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Panel66 = New System.Windows.Forms.Panel()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Panel53 = New System.Windows.Forms.Panel()
        Me.RadioButton61 = New System.Windows.Forms.RadioButton()
        Me.RadioButton62 = New System.Windows.Forms.RadioButton()
        Me.RadioButton245 = New System.Windows.Forms.RadioButton()
        Me.RadioButton246 = New System.Windows.Forms.RadioButton()
        Me.Panel62 = New System.Windows.Forms.Panel()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.RadioButton224 = New System.Windows.Forms.RadioButton()
        Me.RadioButton212 = New System.Windows.Forms.RadioButton()
        Me.RadioButton213 = New System.Windows.Forms.RadioButton()
        Me.RadioButton214 = New System.Windows.Forms.RadioButton()
        Me.Panel113 = New System.Windows.Forms.Panel()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.RadioButton223 = New System.Windows.Forms.RadioButton()
        Me.RadioButton74 = New System.Windows.Forms.RadioButton()
        Me.RadioButton75 = New System.Windows.Forms.RadioButton()
        Me.RadioButton76 = New System.Windows.Forms.RadioButton()
        Me.Panel110 = New System.Windows.Forms.Panel()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Panel109 = New System.Windows.Forms.Panel()
        Me.RadioButton215 = New System.Windows.Forms.RadioButton()
        Me.RadioButton81 = New System.Windows.Forms.RadioButton()
        Me.RadioButton82 = New System.Windows.Forms.RadioButton()
        Me.RadioButton83 = New System.Windows.Forms.RadioButton()
        Me.Panel59 = New System.Windows.Forms.Panel()
        Me.RadioButton222 = New System.Windows.Forms.RadioButton()
        Me.RadioButton100 = New System.Windows.Forms.RadioButton()
        Me.RadioButton101 = New System.Windows.Forms.RadioButton()
        Me.RadioButton102 = New System.Windows.Forms.RadioButton()
        Me.Panel105 = New System.Windows.Forms.Panel()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Panel104 = New System.Windows.Forms.Panel()
        Me.RadioButton217 = New System.Windows.Forms.RadioButton()
        Me.RadioButton77 = New System.Windows.Forms.RadioButton()
        Me.RadioButton98 = New System.Windows.Forms.RadioButton()
        Me.RadioButton99 = New System.Windows.Forms.RadioButton()
        Me.Panel101 = New System.Windows.Forms.Panel()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Panel88 = New System.Windows.Forms.Panel()
        Me.RadioButton221 = New System.Windows.Forms.RadioButton()
        Me.RadioButton106 = New System.Windows.Forms.RadioButton()
        Me.RadioButton107 = New System.Windows.Forms.RadioButton()
        Me.RadioButton108 = New System.Windows.Forms.RadioButton()
        Me.Panel64 = New System.Windows.Forms.Panel()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Panel92 = New System.Windows.Forms.Panel()
        Me.RadioButton220 = New System.Windows.Forms.RadioButton()
        Me.RadioButton112 = New System.Windows.Forms.RadioButton()
        Me.RadioButton113 = New System.Windows.Forms.RadioButton()
        Me.RadioButton114 = New System.Windows.Forms.RadioButton()
        Me.Panel97 = New System.Windows.Forms.Panel()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Panel96 = New System.Windows.Forms.Panel()
        Me.RadioButton219 = New System.Windows.Forms.RadioButton()
        Me.RadioButton109 = New System.Windows.Forms.RadioButton()
        Me.RadioButton110 = New System.Windows.Forms.RadioButton()
        Me.RadioButton111 = New System.Windows.Forms.RadioButton()
        Me.Panel89 = New System.Windows.Forms.Panel()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Panel108 = New System.Windows.Forms.Panel()
        Me.RadioButton216 = New System.Windows.Forms.RadioButton()
        Me.RadioButton78 = New System.Windows.Forms.RadioButton()
        Me.RadioButton79 = New System.Windows.Forms.RadioButton()
        Me.RadioButton80 = New System.Windows.Forms.RadioButton()
        Me.Panel93 = New System.Windows.Forms.Panel()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.gb_a3_3 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_3 = New System.Windows.Forms.TextBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Panel60 = New System.Windows.Forms.Panel()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Panel58 = New System.Windows.Forms.Panel()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Panel56 = New System.Windows.Forms.Panel()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.RadioButton208 = New System.Windows.Forms.RadioButton()
        Me.RadioButton209 = New System.Windows.Forms.RadioButton()
        Me.RadioButton210 = New System.Windows.Forms.RadioButton()
        Me.RadioButton211 = New System.Windows.Forms.RadioButton()
        Me.Panel57 = New System.Windows.Forms.Panel()
        Me.RadioButton199 = New System.Windows.Forms.RadioButton()
        Me.RadioButton118 = New System.Windows.Forms.RadioButton()
        Me.RadioButton119 = New System.Windows.Forms.RadioButton()
        Me.RadioButton120 = New System.Windows.Forms.RadioButton()
        Me.Panel67 = New System.Windows.Forms.Panel()
        Me.RadioButton198 = New System.Windows.Forms.RadioButton()
        Me.RadioButton121 = New System.Windows.Forms.RadioButton()
        Me.RadioButton122 = New System.Windows.Forms.RadioButton()
        Me.RadioButton123 = New System.Windows.Forms.RadioButton()
        Me.Panel71 = New System.Windows.Forms.Panel()
        Me.RadioButton197 = New System.Windows.Forms.RadioButton()
        Me.RadioButton127 = New System.Windows.Forms.RadioButton()
        Me.RadioButton128 = New System.Windows.Forms.RadioButton()
        Me.RadioButton129 = New System.Windows.Forms.RadioButton()
        Me.Panel75 = New System.Windows.Forms.Panel()
        Me.RadioButton196 = New System.Windows.Forms.RadioButton()
        Me.RadioButton133 = New System.Windows.Forms.RadioButton()
        Me.RadioButton134 = New System.Windows.Forms.RadioButton()
        Me.RadioButton135 = New System.Windows.Forms.RadioButton()
        Me.Panel79 = New System.Windows.Forms.Panel()
        Me.RadioButton195 = New System.Windows.Forms.RadioButton()
        Me.RadioButton136 = New System.Windows.Forms.RadioButton()
        Me.RadioButton137 = New System.Windows.Forms.RadioButton()
        Me.RadioButton138 = New System.Windows.Forms.RadioButton()
        Me.Panel83 = New System.Windows.Forms.Panel()
        Me.RadioButton142 = New System.Windows.Forms.RadioButton()
        Me.RadioButton143 = New System.Windows.Forms.RadioButton()
        Me.RadioButton144 = New System.Windows.Forms.RadioButton()
        Me.RadioButton145 = New System.Windows.Forms.RadioButton()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.RadioButton204 = New System.Windows.Forms.RadioButton()
        Me.RadioButton205 = New System.Windows.Forms.RadioButton()
        Me.RadioButton206 = New System.Windows.Forms.RadioButton()
        Me.RadioButton207 = New System.Windows.Forms.RadioButton()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.RadioButton200 = New System.Windows.Forms.RadioButton()
        Me.RadioButton201 = New System.Windows.Forms.RadioButton()
        Me.RadioButton202 = New System.Windows.Forms.RadioButton()
        Me.RadioButton203 = New System.Windows.Forms.RadioButton()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.RadioButton188 = New System.Windows.Forms.RadioButton()
        Me.RadioButton124 = New System.Windows.Forms.RadioButton()
        Me.RadioButton125 = New System.Windows.Forms.RadioButton()
        Me.RadioButton126 = New System.Windows.Forms.RadioButton()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.RadioButton189 = New System.Windows.Forms.RadioButton()
        Me.RadioButton130 = New System.Windows.Forms.RadioButton()
        Me.RadioButton131 = New System.Windows.Forms.RadioButton()
        Me.RadioButton132 = New System.Windows.Forms.RadioButton()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.RadioButton190 = New System.Windows.Forms.RadioButton()
        Me.RadioButton139 = New System.Windows.Forms.RadioButton()
        Me.RadioButton140 = New System.Windows.Forms.RadioButton()
        Me.RadioButton141 = New System.Windows.Forms.RadioButton()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.RadioButton191 = New System.Windows.Forms.RadioButton()
        Me.RadioButton146 = New System.Windows.Forms.RadioButton()
        Me.RadioButton147 = New System.Windows.Forms.RadioButton()
        Me.RadioButton148 = New System.Windows.Forms.RadioButton()
        Me.Panel146 = New System.Windows.Forms.Panel()
        Me.RadioButton194 = New System.Windows.Forms.RadioButton()
        Me.RadioButton149 = New System.Windows.Forms.RadioButton()
        Me.RadioButton150 = New System.Windows.Forms.RadioButton()
        Me.RadioButton151 = New System.Windows.Forms.RadioButton()
        Me.Panel147 = New System.Windows.Forms.Panel()
        Me.RadioButton192 = New System.Windows.Forms.RadioButton()
        Me.RadioButton152 = New System.Windows.Forms.RadioButton()
        Me.RadioButton153 = New System.Windows.Forms.RadioButton()
        Me.RadioButton154 = New System.Windows.Forms.RadioButton()
        Me.Panel154 = New System.Windows.Forms.Panel()
        Me.RadioButton193 = New System.Windows.Forms.RadioButton()
        Me.RadioButton155 = New System.Windows.Forms.RadioButton()
        Me.RadioButton156 = New System.Windows.Forms.RadioButton()
        Me.RadioButton157 = New System.Windows.Forms.RadioButton()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.RadioButton187 = New System.Windows.Forms.RadioButton()
        Me.RadioButton115 = New System.Windows.Forms.RadioButton()
        Me.RadioButton116 = New System.Windows.Forms.RadioButton()
        Me.RadioButton117 = New System.Windows.Forms.RadioButton()
        Me.Panel68 = New System.Windows.Forms.Panel()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Panel72 = New System.Windows.Forms.Panel()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Panel80 = New System.Windows.Forms.Panel()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Panel84 = New System.Windows.Forms.Panel()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Panel148 = New System.Windows.Forms.Panel()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Panel76 = New System.Windows.Forms.Panel()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Panel55 = New System.Windows.Forms.Panel()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Panel63 = New System.Windows.Forms.Panel()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Panel61 = New System.Windows.Forms.Panel()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Panel65 = New System.Windows.Forms.Panel()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Panel70 = New System.Windows.Forms.Panel()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Panel77 = New System.Windows.Forms.Panel()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Panel82 = New System.Windows.Forms.Panel()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Panel151 = New System.Windows.Forms.Panel()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.gb_a3_2 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_2 = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.gb_a3_1 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_1 = New System.Windows.Forms.TextBox()
        Me.txt服用中の薬 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.txt既往症 = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txt健康状態特記事項 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.RadioButton218 = New System.Windows.Forms.RadioButton()
        Me.RadioButton103 = New System.Windows.Forms.RadioButton()
        Me.RadioButton104 = New System.Windows.Forms.RadioButton()
        Me.RadioButton105 = New System.Windows.Forms.RadioButton()
        Me.Panelアセスメントシート2 = New System.Windows.Forms.Panel()
        Me.Panel155 = New System.Windows.Forms.Panel()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.Panel45 = New System.Windows.Forms.Panel()
        Me.RadioButton239 = New System.Windows.Forms.RadioButton()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.RadioButton240 = New System.Windows.Forms.RadioButton()
        Me.Panel112 = New System.Windows.Forms.Panel()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.txt食事摂取 = New System.Windows.Forms.TextBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.gb_a3_11 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_11 = New System.Windows.Forms.TextBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.gb_a3_14 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_14 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.RadioButton243 = New System.Windows.Forms.RadioButton()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.RadioButton244 = New System.Windows.Forms.RadioButton()
        Me.Panel121 = New System.Windows.Forms.Panel()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Panel120 = New System.Windows.Forms.Panel()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.gb_a3_13 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_13 = New System.Windows.Forms.TextBox()
        Me.Panel156 = New System.Windows.Forms.Panel()
        Me.RadioButton158 = New System.Windows.Forms.RadioButton()
        Me.RadioButton159 = New System.Windows.Forms.RadioButton()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Panel157 = New System.Windows.Forms.Panel()
        Me.RadioButton160 = New System.Windows.Forms.RadioButton()
        Me.RadioButton161 = New System.Windows.Forms.RadioButton()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.Panel46 = New System.Windows.Forms.Panel()
        Me.RadioButton241 = New System.Windows.Forms.RadioButton()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.RadioButton242 = New System.Windows.Forms.RadioButton()
        Me.Panel117 = New System.Windows.Forms.Panel()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Panel116 = New System.Windows.Forms.Panel()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Panel115 = New System.Windows.Forms.Panel()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Panel114 = New System.Windows.Forms.Panel()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.gb_a3_12 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_12 = New System.Windows.Forms.TextBox()
        Me.Panel158 = New System.Windows.Forms.Panel()
        Me.RadioButton162 = New System.Windows.Forms.RadioButton()
        Me.RadioButton163 = New System.Windows.Forms.RadioButton()
        Me.Panel159 = New System.Windows.Forms.Panel()
        Me.RadioButton164 = New System.Windows.Forms.RadioButton()
        Me.RadioButton165 = New System.Windows.Forms.RadioButton()
        Me.Panel160 = New System.Windows.Forms.Panel()
        Me.RadioButton166 = New System.Windows.Forms.RadioButton()
        Me.RadioButton167 = New System.Windows.Forms.RadioButton()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.RadioButton237 = New System.Windows.Forms.RadioButton()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.RadioButton238 = New System.Windows.Forms.RadioButton()
        Me.gb_a3_10 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_10 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.RadioButton235 = New System.Windows.Forms.RadioButton()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.RadioButton236 = New System.Windows.Forms.RadioButton()
        Me.Panel111 = New System.Windows.Forms.Panel()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.gb_a3_9 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_9 = New System.Windows.Forms.TextBox()
        Me.Panel161 = New System.Windows.Forms.Panel()
        Me.RadioButton168 = New System.Windows.Forms.RadioButton()
        Me.RadioButton169 = New System.Windows.Forms.RadioButton()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.RadioButton233 = New System.Windows.Forms.RadioButton()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.RadioButton234 = New System.Windows.Forms.RadioButton()
        Me.Panel107 = New System.Windows.Forms.Panel()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Panel106 = New System.Windows.Forms.Panel()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Panel103 = New System.Windows.Forms.Panel()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Panel102 = New System.Windows.Forms.Panel()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Panel100 = New System.Windows.Forms.Panel()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Panel99 = New System.Windows.Forms.Panel()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.gb_a3_8 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_8 = New System.Windows.Forms.TextBox()
        Me.Panel162 = New System.Windows.Forms.Panel()
        Me.RadioButton170 = New System.Windows.Forms.RadioButton()
        Me.RadioButton171 = New System.Windows.Forms.RadioButton()
        Me.Panel163 = New System.Windows.Forms.Panel()
        Me.RadioButton172 = New System.Windows.Forms.RadioButton()
        Me.RadioButton173 = New System.Windows.Forms.RadioButton()
        Me.Panel164 = New System.Windows.Forms.Panel()
        Me.RadioButton174 = New System.Windows.Forms.RadioButton()
        Me.RadioButton175 = New System.Windows.Forms.RadioButton()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.RadioButton231 = New System.Windows.Forms.RadioButton()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.RadioButton232 = New System.Windows.Forms.RadioButton()
        Me.Panel98 = New System.Windows.Forms.Panel()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Panel95 = New System.Windows.Forms.Panel()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Panel94 = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Panel91 = New System.Windows.Forms.Panel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.RadioButton182 = New System.Windows.Forms.RadioButton()
        Me.RadioButton183 = New System.Windows.Forms.RadioButton()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.RadioButton180 = New System.Windows.Forms.RadioButton()
        Me.RadioButton181 = New System.Windows.Forms.RadioButton()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.RadioButton178 = New System.Windows.Forms.RadioButton()
        Me.RadioButton179 = New System.Windows.Forms.RadioButton()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.RadioButton177 = New System.Windows.Forms.RadioButton()
        Me.RadioButton176 = New System.Windows.Forms.RadioButton()
        Me.gb_a3_7 = New System.Windows.Forms.GroupBox()
        Me.ttb_a3_7 = New System.Windows.Forms.TextBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.Panelアセスメントシート3 = New System.Windows.Forms.Panel()
        Me.Panel181 = New System.Windows.Forms.Panel()
        Me.gb解決すべき課題 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gp業務モード制御 = New System.Windows.Forms.GroupBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.rdo標準アセスメント_表示モード制御_提供 = New System.Windows.Forms.RadioButton()
        Me.rdo標準アセスメント_表示モード制御_支援 = New System.Windows.Forms.RadioButton()
        Me.rdo標準アセスメント_表示モード制御_共通 = New System.Windows.Forms.RadioButton()
        Me.My利用者パネル1 = New My利用者パネル()
        Me.gb切り替えボタン.SuspendLayout()
        Me.Panelフェイスシート1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panelフェイスシート2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gb生活実態その他.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.gb間取り.SuspendLayout()
        Me.gb主訴.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panelアセスメントシート1.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel130.SuspendLayout()
        Me.Panel134.SuspendLayout()
        Me.Panel138.SuspendLayout()
        Me.Panel142.SuspendLayout()
        Me.Panel90.SuspendLayout()
        Me.Panel87.SuspendLayout()
        Me.Panel86.SuspendLayout()
        Me.Panel85.SuspendLayout()
        Me.gb_a3_6.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel52.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel81.SuspendLayout()
        Me.Panel78.SuspendLayout()
        Me.Panel74.SuspendLayout()
        Me.gb_a3_4.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel73.SuspendLayout()
        Me.Panel69.SuspendLayout()
        Me.Panel119.SuspendLayout()
        Me.Panel123.SuspendLayout()
        Me.Panel127.SuspendLayout()
        Me.Panel54.SuspendLayout()
        Me.Panel126.SuspendLayout()
        Me.Panel122.SuspendLayout()
        Me.Panel118.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.gb_a3_5.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.Panel66.SuspendLayout()
        Me.Panel53.SuspendLayout()
        Me.Panel62.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel113.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel110.SuspendLayout()
        Me.Panel109.SuspendLayout()
        Me.Panel59.SuspendLayout()
        Me.Panel105.SuspendLayout()
        Me.Panel104.SuspendLayout()
        Me.Panel101.SuspendLayout()
        Me.Panel88.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.Panel92.SuspendLayout()
        Me.Panel97.SuspendLayout()
        Me.Panel96.SuspendLayout()
        Me.Panel89.SuspendLayout()
        Me.Panel108.SuspendLayout()
        Me.Panel93.SuspendLayout()
        Me.gb_a3_3.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.Panel60.SuspendLayout()
        Me.Panel58.SuspendLayout()
        Me.Panel56.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel57.SuspendLayout()
        Me.Panel67.SuspendLayout()
        Me.Panel71.SuspendLayout()
        Me.Panel75.SuspendLayout()
        Me.Panel79.SuspendLayout()
        Me.Panel83.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel146.SuspendLayout()
        Me.Panel147.SuspendLayout()
        Me.Panel154.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel68.SuspendLayout()
        Me.Panel72.SuspendLayout()
        Me.Panel80.SuspendLayout()
        Me.Panel84.SuspendLayout()
        Me.Panel148.SuspendLayout()
        Me.Panel76.SuspendLayout()
        Me.Panel55.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.Panel61.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.Panel70.SuspendLayout()
        Me.Panel77.SuspendLayout()
        Me.Panel82.SuspendLayout()
        Me.Panel151.SuspendLayout()
        Me.gb_a3_2.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.gb_a3_1.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.Panelアセスメントシート2.SuspendLayout()
        Me.Panel155.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.Panel112.SuspendLayout()
        Me.gb_a3_11.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.gb_a3_14.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.Panel47.SuspendLayout()
        Me.Panel121.SuspendLayout()
        Me.Panel120.SuspendLayout()
        Me.gb_a3_13.SuspendLayout()
        Me.Panel156.SuspendLayout()
        Me.Panel157.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.Panel117.SuspendLayout()
        Me.Panel116.SuspendLayout()
        Me.Panel115.SuspendLayout()
        Me.Panel114.SuspendLayout()
        Me.gb_a3_12.SuspendLayout()
        Me.Panel158.SuspendLayout()
        Me.Panel159.SuspendLayout()
        Me.Panel160.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.gb_a3_10.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel111.SuspendLayout()
        Me.gb_a3_9.SuspendLayout()
        Me.Panel161.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel107.SuspendLayout()
        Me.Panel106.SuspendLayout()
        Me.Panel103.SuspendLayout()
        Me.Panel102.SuspendLayout()
        Me.Panel100.SuspendLayout()
        Me.Panel99.SuspendLayout()
        Me.gb_a3_8.SuspendLayout()
        Me.Panel162.SuspendLayout()
        Me.Panel163.SuspendLayout()
        Me.Panel164.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel98.SuspendLayout()
        Me.Panel95.SuspendLayout()
        Me.Panel94.SuspendLayout()
        Me.Panel91.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.Panel49.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.gb_a3_7.SuspendLayout()
        Me.Panelアセスメントシート3.SuspendLayout()
        Me.Panel181.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gp業務モード制御.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 47)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 1
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 47)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 0
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'cmbアセスメント作成日
        '
        Me.cmbアセスメント作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアセスメント作成日.FormattingEnabled = True
        Me.cmbアセスメント作成日.Location = New System.Drawing.Point(816, 80)
        Me.cmbアセスメント作成日.Name = "cmbアセスメント作成日"
        Me.cmbアセスメント作成日.Size = New System.Drawing.Size(166, 20)
        Me.cmbアセスメント作成日.TabIndex = 4
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 47)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 2
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.ForeColor = System.Drawing.Color.Black
        Me.btn削除.Location = New System.Drawing.Point(925, 47)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 22)
        Me.btn削除.TabIndex = 3
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label92.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label92.Location = New System.Drawing.Point(736, 76)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(77, 24)
        Me.Label92.TabIndex = 5
        Me.Label92.Text = "アセスメント" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "作成日"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gb切り替えボタン
        '
        Me.gb切り替えボタン.Controls.Add(Me.btnアセスメントシート3)
        Me.gb切り替えボタン.Controls.Add(Me.btnアセスメントシート2)
        Me.gb切り替えボタン.Controls.Add(Me.btnフェースシート2)
        Me.gb切り替えボタン.Controls.Add(Me.btnアセスメントシート1)
        Me.gb切り替えボタン.Controls.Add(Me.btnフェースシート1)
        Me.gb切り替えボタン.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb切り替えボタン.Location = New System.Drawing.Point(18, 100)
        Me.gb切り替えボタン.Name = "gb切り替えボタン"
        Me.gb切り替えボタン.Size = New System.Drawing.Size(550, 42)
        Me.gb切り替えボタン.TabIndex = 11
        Me.gb切り替えボタン.TabStop = False
        '
        'btnアセスメントシート3
        '
        Me.btnアセスメントシート3._MyIs選択中ダブルクリック不可 = False
        Me.btnアセスメントシート3._MyIs選択状態 = False
        Me.btnアセスメントシート3._Myツールチップ = ""
        Me.btnアセスメントシート3._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnアセスメントシート3._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnアセスメントシート3._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnアセスメントシート3._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnアセスメントシート3._Myボタンタイプ = FCLib.en.ButtonType.眼科用
        Me.btnアセスメントシート3._My文字列 = "アセスメントシート３"
        Me.btnアセスメントシート3._My文字列フォント = Nothing
        Me.btnアセスメントシート3._My文字表示位置 = FCLib.en.文字列表示位置.中央揃え
        Me.btnアセスメントシート3._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnアセスメントシート3._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート3._My無効_文字色 = System.Drawing.Color.White
        Me.btnアセスメントシート3._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnアセスメントシート3._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnアセスメントシート3._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート3._My通常_文字色 = System.Drawing.Color.Black
        Me.btnアセスメントシート3._My通常_表面色 = System.Drawing.Color.White
        Me.btnアセスメントシート3._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート3._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnアセスメントシート3._My選択中_文字色 = System.Drawing.Color.White
        Me.btnアセスメントシート3._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnアセスメントシート3.Location = New System.Drawing.Point(550, 14)
        Me.btnアセスメントシート3.Name = "btnアセスメントシート3"
        Me.btnアセスメントシート3.Size = New System.Drawing.Size(130, 21)
        Me.btnアセスメントシート3.TabIndex = 4
        Me.btnアセスメントシート3.Tag = ""
        Me.btnアセスメントシート3.Visible = False
        '
        'btnアセスメントシート2
        '
        Me.btnアセスメントシート2._MyIs選択中ダブルクリック不可 = False
        Me.btnアセスメントシート2._MyIs選択状態 = False
        Me.btnアセスメントシート2._Myツールチップ = ""
        Me.btnアセスメントシート2._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnアセスメントシート2._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnアセスメントシート2._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnアセスメントシート2._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnアセスメントシート2._Myボタンタイプ = FCLib.en.ButtonType.眼科用
        Me.btnアセスメントシート2._My文字列 = "アセスメントシート２"
        Me.btnアセスメントシート2._My文字列フォント = Nothing
        Me.btnアセスメントシート2._My文字表示位置 = FCLib.en.文字列表示位置.中央揃え
        Me.btnアセスメントシート2._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnアセスメントシート2._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート2._My無効_文字色 = System.Drawing.Color.White
        Me.btnアセスメントシート2._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnアセスメントシート2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnアセスメントシート2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート2._My通常_文字色 = System.Drawing.Color.Black
        Me.btnアセスメントシート2._My通常_表面色 = System.Drawing.Color.White
        Me.btnアセスメントシート2._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnアセスメントシート2._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnアセスメントシート2._My選択中_文字色 = System.Drawing.Color.White
        Me.btnアセスメントシート2._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnアセスメントシート2.Location = New System.Drawing.Point(414, 14)
        Me.btnアセスメントシート2.Name = "btnアセスメントシート2"
        Me.btnアセスメントシート2.Size = New System.Drawing.Size(130, 21)
        Me.btnアセスメントシート2.TabIndex = 3
        Me.btnアセスメントシート2.Tag = ""
        '
        'btnフェースシート2
        '
        Me.btnフェースシート2._MyIs選択中ダブルクリック不可 = False
        Me.btnフェースシート2._MyIs選択状態 = False
        Me.btnフェースシート2._Myツールチップ = ""
        Me.btnフェースシート2._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnフェースシート2._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnフェースシート2._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnフェースシート2._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnフェースシート2._Myボタンタイプ = FCLib.en.ButtonType.眼科用
        Me.btnフェースシート2._My文字列 = "フェースシート２"
        Me.btnフェースシート2._My文字列フォント = Nothing
        Me.btnフェースシート2._My文字表示位置 = FCLib.en.文字列表示位置.中央揃え
        Me.btnフェースシート2._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnフェースシート2._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnフェースシート2._My無効_文字色 = System.Drawing.Color.White
        Me.btnフェースシート2._My無効_表面色 = System.Drawing.Color.Silver
        Me.btnフェースシート2._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnフェースシート2._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub
End Class
