<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f居宅療養管理指導計画書_支援向け診療情報提供書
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
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My療養管理_医師向け_計画書PageButton1 = New FirstCareV5.My療養管理_医師向け_計画書PageButton()
        Me.btn事業所情報から取得 = New System.Windows.Forms.Button()
        Me.btn計画書から取得 = New System.Windows.Forms.Button()
        Me.tb2 = New FirstCareV5.TransTextbox()
        Me.tb6 = New FirstCareV5.TransTextbox()
        Me.tb10_1 = New FirstCareV5.TransTextbox()
        Me.tb10_2 = New FirstCareV5.TransTextbox()
        Me.tb10_3 = New FirstCareV5.TransTextbox()
        Me.tb10_4 = New FirstCareV5.TransTextbox()
        Me.tb10_5 = New FirstCareV5.TransTextbox()
        Me.tb8 = New FirstCareV5.TransTextbox()
        Me.tb9 = New FirstCareV5.TransTextbox()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.gb4 = New System.Windows.Forms.GroupBox()
        Me.gb5 = New System.Windows.Forms.GroupBox()
        Me.gb6 = New System.Windows.Forms.GroupBox()
        Me.gb6_1 = New System.Windows.Forms.GroupBox()
        Me.gb6_2 = New System.Windows.Forms.GroupBox()
        Me.gb7 = New System.Windows.Forms.GroupBox()
        Me.gb10 = New System.Windows.Forms.GroupBox()
        Me.gb10_1 = New System.Windows.Forms.GroupBox()
        Me.gb10_2 = New System.Windows.Forms.GroupBox()
        Me.gb10_3 = New System.Windows.Forms.GroupBox()
        Me.gb10_4 = New System.Windows.Forms.GroupBox()
        Me.gb10_5 = New System.Windows.Forms.GroupBox()
        Me.gb8 = New System.Windows.Forms.GroupBox()
        Me.gb9 = New System.Windows.Forms.GroupBox()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.rb寝たきり度_正常 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_J1 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_J2 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_A1 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_A2 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_B1 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_B2 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_C1 = New System.Windows.Forms.RadioButton()
        Me.rb寝たきり度_C2 = New System.Windows.Forms.RadioButton()
        Me.rb移動_自立 = New System.Windows.Forms.RadioButton()
        Me.rb移動_一部介助 = New System.Windows.Forms.RadioButton()
        Me.rb移動_全面介助 = New System.Windows.Forms.RadioButton()
        Me.rb食事_自立 = New System.Windows.Forms.RadioButton()
        Me.rb食事_一部介助 = New System.Windows.Forms.RadioButton()
        Me.rb食事_全面介助 = New System.Windows.Forms.RadioButton()
        Me.rb排泄_自立 = New System.Windows.Forms.RadioButton()
        Me.rb排泄_一部介助 = New System.Windows.Forms.RadioButton()
        Me.rb排泄_全面介助 = New System.Windows.Forms.RadioButton()
        Me.rb入浴_自立 = New System.Windows.Forms.RadioButton()
        Me.rb入浴_一部介助 = New System.Windows.Forms.RadioButton()
        Me.rb入浴_全面介助 = New System.Windows.Forms.RadioButton()
        Me.rb更衣_自立 = New System.Windows.Forms.RadioButton()
        Me.rb更衣_一部介助 = New System.Windows.Forms.RadioButton()
        Me.rb更衣_全面介助 = New System.Windows.Forms.RadioButton()
        Me.rb整容_自立 = New System.Windows.Forms.RadioButton()
        Me.rb整容_一部介助 = New System.Windows.Forms.RadioButton()
        Me.rb整容_全面介助 = New System.Windows.Forms.RadioButton()
        Me.rb自立度_正常 = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ⅱa = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ⅱb = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ⅲa = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ⅲb = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ⅳ = New System.Windows.Forms.RadioButton()
        Me.rb自立度_Ｍ = New System.Windows.Forms.RadioButton()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴介護 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk短期入所 = New System.Windows.Forms.CheckBox()
        Me.chk不要 = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk福祉用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問栄養指導 = New System.Windows.Forms.CheckBox()
        Me.chk訪問服薬指導 = New System.Windows.Forms.CheckBox()
        Me.chk訪問診療 = New System.Windows.Forms.CheckBox()
        Me.chkその他 = New System.Windows.Forms.CheckBox()
        Me.txtその他_内容 = New System.Windows.Forms.TextBox()
        Me.rb血圧_あり = New System.Windows.Forms.RadioButton()
        Me.rb血圧_なし = New System.Windows.Forms.RadioButton()
        Me.rb嚥下_あり = New System.Windows.Forms.RadioButton()
        Me.rb嚥下_なし = New System.Windows.Forms.RadioButton()
        Me.rb摂食_あり = New System.Windows.Forms.RadioButton()
        Me.rb摂食_なし = New System.Windows.Forms.RadioButton()
        Me.rb移動_あり = New System.Windows.Forms.RadioButton()
        Me.rb移動_なし = New System.Windows.Forms.RadioButton()
        Me.cmb支援事業者 = New System.Windows.Forms.ComboBox()
        Me.zip支援事業者 = New FirstCareV5.MyYubin()
        Me.hist都道府県_支援事業者 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村_支援事業者 = New FirstCareV5.MyHistoryCombo()
        Me.txt支援事業者_住所_その他1 = New System.Windows.Forms.TextBox()
        Me.txt支援事業者_住所_その他2 = New System.Windows.Forms.TextBox()
        Me.tel支援事業者 = New FirstCareV5.MyTel()
        Me.fax支援事業者 = New FirstCareV5.MyTel()
        Me.hist支援事業者_担当者 = New FirstCareV5.MyHistoryCombo()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_作成年月日 = New System.Windows.Forms.Label()
        Me.Date_作成年月日 = New FirstCareV5.MyDate()
        Me.lbl_送付先 = New System.Windows.Forms.Label()
        Me.txt_送付先 = New System.Windows.Forms.TextBox()
        Me.lbl_患者性別 = New System.Windows.Forms.Label()
        Me.txt_患者性別 = New System.Windows.Forms.TextBox()
        Me.lbl_患者生年月日 = New System.Windows.Forms.Label()
        Me.Date_患者生年月日 = New FirstCareV5.MyDate()
        Me.lbl_患者年齢 = New System.Windows.Forms.Label()
        Me.txt_患者年齢 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問診療_有無 = New System.Windows.Forms.Label()
        Me.txt_訪問診療_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問診療_月回数 = New System.Windows.Forms.Label()
        Me.txt_訪問診療_月回数 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問看護_有無 = New System.Windows.Forms.Label()
        Me.txt_訪問看護_有無 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問看護_月回数 = New System.Windows.Forms.Label()
        Me.txt_訪問看護_月回数 = New System.Windows.Forms.TextBox()
        Me.lbl_病院名 = New System.Windows.Forms.Label()
        Me.txt_病院名 = New System.Windows.Forms.TextBox()
        Me.lbl_病院住所_郵便番号 = New System.Windows.Forms.Label()
        Me.txt_病院住所_郵便番号 = New System.Windows.Forms.TextBox()
        Me.lbl_病院住所_都道府県 = New System.Windows.Forms.Label()
        Me.txt_病院住所_都道府県 = New System.Windows.Forms.TextBox()
        Me.lbl_病院住所_市区町村 = New System.Windows.Forms.Label()
        Me.txt_病院住所_市区町村 = New System.Windows.Forms.TextBox()
        Me.lbl_病院住所_その他 = New System.Windows.Forms.Label()
        Me.txt_病院住所_その他 = New System.Windows.Forms.TextBox()
        Me.lbl_病院TEL = New System.Windows.Forms.Label()
        Me.txt_病院TEL = New System.Windows.Forms.TextBox()
        Me.lbl_病院FAX = New System.Windows.Forms.Label()
        Me.txt_病院FAX = New System.Windows.Forms.TextBox()
        Me.pnlRadio_寝たきり度 = New System.Windows.Forms.Panel()
        Me.pnlRadio_移動 = New System.Windows.Forms.Panel()
        Me.pnlRadio_食事 = New System.Windows.Forms.Panel()
        Me.pnlRadio_排泄 = New System.Windows.Forms.Panel()
        Me.pnlRadio_入浴 = New System.Windows.Forms.Panel()
        Me.pnlRadio_更衣 = New System.Windows.Forms.Panel()
        Me.pnlRadio_整容 = New System.Windows.Forms.Panel()
        Me.pnlRadio_自立度 = New System.Windows.Forms.Panel()
        Me.pnlRadio_血圧 = New System.Windows.Forms.Panel()
        Me.pnlRadio_嚥下 = New System.Windows.Forms.Panel()
        Me.pnlRadio_摂食 = New System.Windows.Forms.Panel()
        Me.pnlRadio_移動留意 = New System.Windows.Forms.Panel()
        Me.gb2.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.gb4.SuspendLayout()
        Me.gb5.SuspendLayout()
        Me.gb6.SuspendLayout()
        Me.gb7.SuspendLayout()
        Me.gb10.SuspendLayout()
        Me.gb10_1.SuspendLayout()
        Me.gb10_2.SuspendLayout()
        Me.gb10_3.SuspendLayout()
        Me.gb10_4.SuspendLayout()
        Me.gb10_5.SuspendLayout()
        Me.gb8.SuspendLayout()
        Me.gb9.SuspendLayout()
        Me.gbその他の項目.SuspendLayout()
        Me.pnlRadio_寝たきり度.SuspendLayout()
        Me.pnlRadio_移動.SuspendLayout()
        Me.pnlRadio_食事.SuspendLayout()
        Me.pnlRadio_排泄.SuspendLayout()
        Me.pnlRadio_入浴.SuspendLayout()
        Me.pnlRadio_更衣.SuspendLayout()
        Me.pnlRadio_整容.SuspendLayout()
        Me.pnlRadio_自立度.SuspendLayout()
        Me.pnlRadio_血圧.SuspendLayout()
        Me.pnlRadio_嚥下.SuspendLayout()
        Me.pnlRadio_摂食.SuspendLayout()
        Me.pnlRadio_移動留意.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        '
        'My療養管理_医師向け_計画書PageButton1
        '
        Me.My療養管理_医師向け_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My療養管理_医師向け_計画書PageButton1.Name = "My療養管理_医師向け_計画書PageButton1"
        Me.My療養管理_医師向け_計画書PageButton1.Size = New System.Drawing.Size(940, 42)
        '
        'btn事業所情報から取得
        '
        Me.btn事業所情報から取得.Location = New System.Drawing.Point(520, 66)
        Me.btn事業所情報から取得.Name = "btn事業所情報から取得"
        Me.btn事業所情報から取得.Size = New System.Drawing.Size(120, 24)
        Me.btn事業所情報から取得.Text = "事業所情報から取得"
        Me.btn事業所情報から取得.UseVisualStyleBackColor = True
        '
        'btn計画書から取得
        '
        Me.btn計画書から取得.Location = New System.Drawing.Point(648, 66)
        Me.btn計画書から取得.Name = "btn計画書から取得"
        Me.btn計画書から取得.Size = New System.Drawing.Size(120, 24)
        Me.btn計画書から取得.Text = "計画書から取得"
        Me.btn計画書から取得.UseVisualStyleBackColor = True
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(10, 20)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(560, 60)
        Me.tb2.行数 = 5
        Me.tb2.Tag = "傷病名,varchar"
        '
        'tb6
        '
        Me.tb6.Location = New System.Drawing.Point(10, 20)
        Me.tb6.Name = "tb6"
        Me.tb6.Size = New System.Drawing.Size(560, 60)
        Me.tb6.行数 = 5
        Me.tb6.Tag = "変化,varchar"
        '
        'tb10_1
        '
        Me.tb10_1.Location = New System.Drawing.Point(10, 20)
        Me.tb10_1.Name = "tb10_1"
        Me.tb10_1.Size = New System.Drawing.Size(560, 60)
        Me.tb10_1.行数 = 5
        Me.tb10_1.Tag = "留意事項_血圧,varchar"
        '
        'tb10_2
        '
        Me.tb10_2.Location = New System.Drawing.Point(10, 20)
        Me.tb10_2.Name = "tb10_2"
        Me.tb10_2.Size = New System.Drawing.Size(560, 60)
        Me.tb10_2.行数 = 5
        Me.tb10_2.Tag = "留意事項_嚥下,varchar"
        '
        'tb10_3
        '
        Me.tb10_3.Location = New System.Drawing.Point(10, 20)
        Me.tb10_3.Name = "tb10_3"
        Me.tb10_3.Size = New System.Drawing.Size(560, 60)
        Me.tb10_3.行数 = 5
        Me.tb10_3.Tag = "留意事項_摂食,varchar"
        '
        'tb10_4
        '
        Me.tb10_4.Location = New System.Drawing.Point(10, 20)
        Me.tb10_4.Name = "tb10_4"
        Me.tb10_4.Size = New System.Drawing.Size(560, 60)
        Me.tb10_4.行数 = 5
        Me.tb10_4.Tag = "留意事項_移動,varchar"
        '
        'tb10_5
        '
        Me.tb10_5.Location = New System.Drawing.Point(10, 20)
        Me.tb10_5.Name = "tb10_5"
        Me.tb10_5.Size = New System.Drawing.Size(560, 60)
        Me.tb10_5.行数 = 5
        Me.tb10_5.Tag = "留意事項_その他,varchar"
        '
        'tb8
        '
        Me.tb8.Location = New System.Drawing.Point(10, 20)
        Me.tb8.Name = "tb8"
        Me.tb8.Size = New System.Drawing.Size(560, 60)
        Me.tb8.行数 = 5
        Me.tb8.Tag = "問題点等,varchar"
        '
        'tb9
        '
        Me.tb9.Location = New System.Drawing.Point(10, 20)
        Me.tb9.Name = "tb9"
        Me.tb9.Size = New System.Drawing.Size(560, 60)
        Me.tb9.行数 = 5
        Me.tb9.Tag = "一言アドバイス,varchar"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.tb2)
        Me.gb2.Location = New System.Drawing.Point(12, 162)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(960, 94)
        Me.gb2.Text = "傷病名"
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.pnlRadio_寝たきり度)
        Me.gb3.Location = New System.Drawing.Point(12, 262)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(960, 58)
        Me.gb3.Text = "寝たきり度"
        '
        'gb4
        '
        Me.gb4.Controls.Add(Me.pnlRadio_移動)
        Me.gb4.Controls.Add(Me.pnlRadio_食事)
        Me.gb4.Controls.Add(Me.pnlRadio_排泄)
        Me.gb4.Controls.Add(Me.pnlRadio_入浴)
        Me.gb4.Controls.Add(Me.pnlRadio_更衣)
        Me.gb4.Controls.Add(Me.pnlRadio_整容)
        Me.gb4.Location = New System.Drawing.Point(12, 326)
        Me.gb4.Name = "gb4"
        Me.gb4.Size = New System.Drawing.Size(960, 208)
        Me.gb4.Text = "ADL"
        '
        'gb5
        '
        Me.gb5.Controls.Add(Me.pnlRadio_自立度)
        Me.gb5.Location = New System.Drawing.Point(12, 540)
        Me.gb5.Name = "gb5"
        Me.gb5.Size = New System.Drawing.Size(960, 58)
        Me.gb5.Text = "認知症高齢者の日常生活自立度"
        '
        'gb6
        '
        Me.gb6.Controls.Add(Me.tb6)
        Me.gb6.Controls.Add(Me.gb6_1)
        Me.gb6.Controls.Add(Me.gb6_2)
        Me.gb6.Location = New System.Drawing.Point(12, 604)
        Me.gb6.Name = "gb6"
        Me.gb6.Size = New System.Drawing.Size(960, 162)
        Me.gb6.Text = "変化"
        '
        'gb6_1
        '
        Me.gb6_1.Location = New System.Drawing.Point(10, 86)
        Me.gb6_1.Name = "gb6_1"
        Me.gb6_1.Size = New System.Drawing.Size(940, 28)
        Me.gb6_1.Text = "6 1"
        '
        'gb6_2
        '
        Me.gb6_2.Location = New System.Drawing.Point(10, 120)
        Me.gb6_2.Name = "gb6_2"
        Me.gb6_2.Size = New System.Drawing.Size(940, 28)
        Me.gb6_2.Text = "6 2"
        '
        'gb7
        '
        Me.gb7.Controls.Add(Me.chk訪問看護)
        Me.gb7.Controls.Add(Me.chk訪問入浴介護)
        Me.gb7.Controls.Add(Me.chk通所リハビリ)
        Me.gb7.Controls.Add(Me.chk短期入所)
        Me.gb7.Controls.Add(Me.chk不要)
        Me.gb7.Controls.Add(Me.chk訪問介護)
        Me.gb7.Controls.Add(Me.chk福祉用具貸与)
        Me.gb7.Controls.Add(Me.chk通所介護)
        Me.gb7.Controls.Add(Me.chk訪問栄養指導)
        Me.gb7.Controls.Add(Me.chk訪問服薬指導)
        Me.gb7.Controls.Add(Me.chk訪問診療)
        Me.gb7.Controls.Add(Me.chkその他)
        Me.gb7.Controls.Add(Me.txtその他_内容)
        Me.gb7.Location = New System.Drawing.Point(12, 772)
        Me.gb7.Name = "gb7"
        Me.gb7.Size = New System.Drawing.Size(960, 114)
        Me.gb7.Text = "勧め上げる介護サービス"
        '
        'gb10
        '
        Me.gb10.Controls.Add(Me.gb10_1)
        Me.gb10.Controls.Add(Me.gb10_2)
        Me.gb10.Controls.Add(Me.gb10_3)
        Me.gb10.Controls.Add(Me.gb10_4)
        Me.gb10.Controls.Add(Me.gb10_5)
        Me.gb10.Location = New System.Drawing.Point(12, 892)
        Me.gb10.Name = "gb10"
        Me.gb10.Size = New System.Drawing.Size(960, 648)
        Me.gb10.Text = "留意事項"
        '
        'gb10_1
        '
        Me.gb10_1.Controls.Add(Me.tb10_1)
        Me.gb10_1.Controls.Add(Me.pnlRadio_血圧)
        Me.gb10_1.Location = New System.Drawing.Point(10, 20)
        Me.gb10_1.Name = "gb10_1"
        Me.gb10_1.Size = New System.Drawing.Size(940, 124)
        Me.gb10_1.Text = "血圧"
        '
        'gb10_2
        '
        Me.gb10_2.Controls.Add(Me.tb10_2)
        Me.gb10_2.Controls.Add(Me.pnlRadio_嚥下)
        Me.gb10_2.Location = New System.Drawing.Point(10, 150)
        Me.gb10_2.Name = "gb10_2"
        Me.gb10_2.Size = New System.Drawing.Size(940, 124)
        Me.gb10_2.Text = "嚥下"
        '
        'gb10_3
        '
        Me.gb10_3.Controls.Add(Me.tb10_3)
        Me.gb10_3.Controls.Add(Me.pnlRadio_摂食)
        Me.gb10_3.Location = New System.Drawing.Point(10, 280)
        Me.gb10_3.Name = "gb10_3"
        Me.gb10_3.Size = New System.Drawing.Size(940, 124)
        Me.gb10_3.Text = "摂食"
        '
        'gb10_4
        '
        Me.gb10_4.Controls.Add(Me.tb10_4)
        Me.gb10_4.Controls.Add(Me.pnlRadio_移動留意)
        Me.gb10_4.Location = New System.Drawing.Point(10, 410)
        Me.gb10_4.Name = "gb10_4"
        Me.gb10_4.Size = New System.Drawing.Size(940, 124)
        Me.gb10_4.Text = "移動"
        '
        'gb10_5
        '
        Me.gb10_5.Controls.Add(Me.tb10_5)
        Me.gb10_5.Location = New System.Drawing.Point(10, 540)
        Me.gb10_5.Name = "gb10_5"
        Me.gb10_5.Size = New System.Drawing.Size(940, 94)
        Me.gb10_5.Text = "その他"
        '
        'gb8
        '
        Me.gb8.Controls.Add(Me.tb8)
        Me.gb8.Location = New System.Drawing.Point(12, 1546)
        Me.gb8.Name = "gb8"
        Me.gb8.Size = New System.Drawing.Size(960, 94)
        Me.gb8.Text = "問題点等"
        '
        'gb9
        '
        Me.gb9.Controls.Add(Me.tb9)
        Me.gb9.Location = New System.Drawing.Point(12, 1646)
        Me.gb9.Name = "gb9"
        Me.gb9.Size = New System.Drawing.Size(960, 94)
        Me.gb9.Text = "一言アドバイス"
        '
        'cmb担当者
        '
        Me.cmb担当者.Location = New System.Drawing.Point(12, 1746)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(220, 24)
        Me.cmb担当者.Tag = "医師名,varchar,50"
        '
        'rb寝たきり度_正常
        '
        Me.rb寝たきり度_正常.Location = New System.Drawing.Point(4, 2)
        Me.rb寝たきり度_正常.Name = "rb寝たきり度_正常"
        Me.rb寝たきり度_正常.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_正常.Text = "正常"
        Me.rb寝たきり度_正常.UseVisualStyleBackColor = True
        Me.rb寝たきり度_正常.Tag = "寝たきり度,varchar,10,正常"
        '
        'rb寝たきり度_J1
        '
        Me.rb寝たきり度_J1.Location = New System.Drawing.Point(118, 2)
        Me.rb寝たきり度_J1.Name = "rb寝たきり度_J1"
        Me.rb寝たきり度_J1.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_J1.Text = "J1"
        Me.rb寝たきり度_J1.UseVisualStyleBackColor = True
        Me.rb寝たきり度_J1.Tag = "寝たきり度,varchar,10,J1"
        '
        'rb寝たきり度_J2
        '
        Me.rb寝たきり度_J2.Location = New System.Drawing.Point(232, 2)
        Me.rb寝たきり度_J2.Name = "rb寝たきり度_J2"
        Me.rb寝たきり度_J2.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_J2.Text = "J2"
        Me.rb寝たきり度_J2.UseVisualStyleBackColor = True
        Me.rb寝たきり度_J2.Tag = "寝たきり度,varchar,10,J2"
        '
        'rb寝たきり度_A1
        '
        Me.rb寝たきり度_A1.Location = New System.Drawing.Point(346, 2)
        Me.rb寝たきり度_A1.Name = "rb寝たきり度_A1"
        Me.rb寝たきり度_A1.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_A1.Text = "A1"
        Me.rb寝たきり度_A1.UseVisualStyleBackColor = True
        Me.rb寝たきり度_A1.Tag = "寝たきり度,varchar,10,A1"
        '
        'rb寝たきり度_A2
        '
        Me.rb寝たきり度_A2.Location = New System.Drawing.Point(460, 2)
        Me.rb寝たきり度_A2.Name = "rb寝たきり度_A2"
        Me.rb寝たきり度_A2.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_A2.Text = "A2"
        Me.rb寝たきり度_A2.UseVisualStyleBackColor = True
        Me.rb寝たきり度_A2.Tag = "寝たきり度,varchar,10,A2"
        '
        'rb寝たきり度_B1
        '
        Me.rb寝たきり度_B1.Location = New System.Drawing.Point(574, 2)
        Me.rb寝たきり度_B1.Name = "rb寝たきり度_B1"
        Me.rb寝たきり度_B1.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_B1.Text = "B1"
        Me.rb寝たきり度_B1.UseVisualStyleBackColor = True
        Me.rb寝たきり度_B1.Tag = "寝たきり度,varchar,10,B1"
        '
        'rb寝たきり度_B2
        '
        Me.rb寝たきり度_B2.Location = New System.Drawing.Point(688, 2)
        Me.rb寝たきり度_B2.Name = "rb寝たきり度_B2"
        Me.rb寝たきり度_B2.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_B2.Text = "B2"
        Me.rb寝たきり度_B2.UseVisualStyleBackColor = True
        Me.rb寝たきり度_B2.Tag = "寝たきり度,varchar,10,B2"
        '
        'rb寝たきり度_C1
        '
        Me.rb寝たきり度_C1.Location = New System.Drawing.Point(802, 2)
        Me.rb寝たきり度_C1.Name = "rb寝たきり度_C1"
        Me.rb寝たきり度_C1.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_C1.Text = "C1"
        Me.rb寝たきり度_C1.UseVisualStyleBackColor = True
        Me.rb寝たきり度_C1.Tag = "寝たきり度,varchar,10,C1"
        '
        'rb寝たきり度_C2
        '
        Me.rb寝たきり度_C2.Location = New System.Drawing.Point(916, 2)
        Me.rb寝たきり度_C2.Name = "rb寝たきり度_C2"
        Me.rb寝たきり度_C2.Size = New System.Drawing.Size(110, 22)
        Me.rb寝たきり度_C2.Text = "C2"
        Me.rb寝たきり度_C2.UseVisualStyleBackColor = True
        Me.rb寝たきり度_C2.Tag = "寝たきり度,varchar,10,C2"
        '
        'rb移動_自立
        '
        Me.rb移動_自立.Location = New System.Drawing.Point(4, 2)
        Me.rb移動_自立.Name = "rb移動_自立"
        Me.rb移動_自立.Size = New System.Drawing.Size(110, 22)
        Me.rb移動_自立.Text = "自立"
        Me.rb移動_自立.UseVisualStyleBackColor = True
        Me.rb移動_自立.Tag = "ADL_移動,varchar,10,自立"
        '
        'rb移動_一部介助
        '
        Me.rb移動_一部介助.Location = New System.Drawing.Point(118, 2)
        Me.rb移動_一部介助.Name = "rb移動_一部介助"
        Me.rb移動_一部介助.Size = New System.Drawing.Size(110, 22)
        Me.rb移動_一部介助.Text = "一部介助"
        Me.rb移動_一部介助.UseVisualStyleBackColor = True
        Me.rb移動_一部介助.Tag = "ADL_移動,varchar,10,一部介助"
        '
        'rb移動_全面介助
        '
        Me.rb移動_全面介助.Location = New System.Drawing.Point(232, 2)
        Me.rb移動_全面介助.Name = "rb移動_全面介助"
        Me.rb移動_全面介助.Size = New System.Drawing.Size(110, 22)
        Me.rb移動_全面介助.Text = "全面介助"
        Me.rb移動_全面介助.UseVisualStyleBackColor = True
        Me.rb移動_全面介助.Tag = "ADL_移動,varchar,10,全面介助"
        '
        'rb食事_自立
        '
        Me.rb食事_自立.Location = New System.Drawing.Point(4, 2)
        Me.rb食事_自立.Name = "rb食事_自立"
        Me.rb食事_自立.Size = New System.Drawing.Size(110, 22)
        Me.rb食事_自立.Text = "自立"
        Me.rb食事_自立.UseVisualStyleBackColor = True
        Me.rb食事_自立.Tag = "ADL_食事,varchar,10,自立"
        '
        'rb食事_一部介助
        '
        Me.rb食事_一部介助.Location = New System.Drawing.Point(118, 2)
        Me.rb食事_一部介助.Name = "rb食事_一部介助"
        Me.rb食事_一部介助.Size = New System.Drawing.Size(110, 22)
        Me.rb食事_一部介助.Text = "一部介助"
        Me.rb食事_一部介助.UseVisualStyleBackColor = True
        Me.rb食事_一部介助.Tag = "ADL_食事,varchar,10,一部介助"
        '
        'rb食事_全面介助
        '
        Me.rb食事_全面介助.Location = New System.Drawing.Point(232, 2)
        Me.rb食事_全面介助.Name = "rb食事_全面介助"
        Me.rb食事_全面介助.Size = New System.Drawing.Size(110, 22)
        Me.rb食事_全面介助.Text = "全面介助"
        Me.rb食事_全面介助.UseVisualStyleBackColor = True
        Me.rb食事_全面介助.Tag = "ADL_食事,varchar,10,全面介助"
        '
        'rb排泄_自立
        '
        Me.rb排泄_自立.Location = New System.Drawing.Point(4, 2)
        Me.rb排泄_自立.Name = "rb排泄_自立"
        Me.rb排泄_自立.Size = New System.Drawing.Size(110, 22)
        Me.rb排泄_自立.Text = "自立"
        Me.rb排泄_自立.UseVisualStyleBackColor = True
        Me.rb排泄_自立.Tag = "ADL_排泄,varchar,10,自立"
        '
        'rb排泄_一部介助
        '
        Me.rb排泄_一部介助.Location = New System.Drawing.Point(118, 2)
        Me.rb排泄_一部介助.Name = "rb排泄_一部介助"
        Me.rb排泄_一部介助.Size = New System.Drawing.Size(110, 22)
        Me.rb排泄_一部介助.Text = "一部介助"
        Me.rb排泄_一部介助.UseVisualStyleBackColor = True
        Me.rb排泄_一部介助.Tag = "ADL_排泄,varchar,10,一部介助"
        '
        'rb排泄_全面介助
        '
        Me.rb排泄_全面介助.Location = New System.Drawing.Point(232, 2)
        Me.rb排泄_全面介助.Name = "rb排泄_全面介助"
        Me.rb排泄_全面介助.Size = New System.Drawing.Size(110, 22)
        Me.rb排泄_全面介助.Text = "全面介助"
        Me.rb排泄_全面介助.UseVisualStyleBackColor = True
        Me.rb排泄_全面介助.Tag = "ADL_排泄,varchar,10,全面介助"
        '
        'rb入浴_自立
        '
        Me.rb入浴_自立.Location = New System.Drawing.Point(4, 2)
        Me.rb入浴_自立.Name = "rb入浴_自立"
        Me.rb入浴_自立.Size = New System.Drawing.Size(110, 22)
        Me.rb入浴_自立.Text = "自立"
        Me.rb入浴_自立.UseVisualStyleBackColor = True
        Me.rb入浴_自立.Tag = "ADL_入浴,varchar,10,自立"
        '
        'rb入浴_一部介助
        '
        Me.rb入浴_一部介助.Location = New System.Drawing.Point(118, 2)
        Me.rb入浴_一部介助.Name = "rb入浴_一部介助"
        Me.rb入浴_一部介助.Size = New System.Drawing.Size(110, 22)
        Me.rb入浴_一部介助.Text = "一部介助"
        Me.rb入浴_一部介助.UseVisualStyleBackColor = True
        Me.rb入浴_一部介助.Tag = "ADL_入浴,varchar,10,一部介助"
        '
        'rb入浴_全面介助
        '
        Me.rb入浴_全面介助.Location = New System.Drawing.Point(232, 2)
        Me.rb入浴_全面介助.Name = "rb入浴_全面介助"
        Me.rb入浴_全面介助.Size = New System.Drawing.Size(110, 22)
        Me.rb入浴_全面介助.Text = "全面介助"
        Me.rb入浴_全面介助.UseVisualStyleBackColor = True
        Me.rb入浴_全面介助.Tag = "ADL_入浴,varchar,10,全面介助"
        '
        'rb更衣_自立
        '
        Me.rb更衣_自立.Location = New System.Drawing.Point(4, 2)
        Me.rb更衣_自立.Name = "rb更衣_自立"
        Me.rb更衣_自立.Size = New System.Drawing.Size(110, 22)
        Me.rb更衣_自立.Text = "自立"
        Me.rb更衣_自立.UseVisualStyleBackColor = True
        Me.rb更衣_自立.Tag = "ADL_更衣,varchar,10,自立"
        '
        'rb更衣_一部介助
        '
        Me.rb更衣_一部介助.Location = New System.Drawing.Point(118, 2)
        Me.rb更衣_一部介助.Name = "rb更衣_一部介助"
        Me.rb更衣_一部介助.Size = New System.Drawing.Size(110, 22)
        Me.rb更衣_一部介助.Text = "一部介助"
        Me.rb更衣_一部介助.UseVisualStyleBackColor = True
        Me.rb更衣_一部介助.Tag = "ADL_更衣,varchar,10,一部介助"
        '
        'rb更衣_全面介助
        '
        Me.rb更衣_全面介助.Location = New System.Drawing.Point(232, 2)
        Me.rb更衣_全面介助.Name = "rb更衣_全面介助"
        Me.rb更衣_全面介助.Size = New System.Drawing.Size(110, 22)
        Me.rb更衣_全面介助.Text = "全面介助"
        Me.rb更衣_全面介助.UseVisualStyleBackColor = True
        Me.rb更衣_全面介助.Tag = "ADL_更衣,varchar,10,全面介助"
        '
        'rb整容_自立
        '
        Me.rb整容_自立.Location = New System.Drawing.Point(4, 2)
        Me.rb整容_自立.Name = "rb整容_自立"
        Me.rb整容_自立.Size = New System.Drawing.Size(110, 22)
        Me.rb整容_自立.Text = "自立"
        Me.rb整容_自立.UseVisualStyleBackColor = True
        Me.rb整容_自立.Tag = "ADL_整容,varchar,10,自立"
        '
        'rb整容_一部介助
        '
        Me.rb整容_一部介助.Location = New System.Drawing.Point(118, 2)
        Me.rb整容_一部介助.Name = "rb整容_一部介助"
        Me.rb整容_一部介助.Size = New System.Drawing.Size(110, 22)
        Me.rb整容_一部介助.Text = "一部介助"
        Me.rb整容_一部介助.UseVisualStyleBackColor = True
        Me.rb整容_一部介助.Tag = "ADL_整容,varchar,10,一部介助"
        '
        'rb整容_全面介助
        '
        Me.rb整容_全面介助.Location = New System.Drawing.Point(232, 2)
        Me.rb整容_全面介助.Name = "rb整容_全面介助"
        Me.rb整容_全面介助.Size = New System.Drawing.Size(110, 22)
        Me.rb整容_全面介助.Text = "全面介助"
        Me.rb整容_全面介助.UseVisualStyleBackColor = True
        Me.rb整容_全面介助.Tag = "ADL_整容,varchar,10,全面介助"
        '
        'rb自立度_正常
        '
        Me.rb自立度_正常.Location = New System.Drawing.Point(4, 2)
        Me.rb自立度_正常.Name = "rb自立度_正常"
        Me.rb自立度_正常.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_正常.Text = "正常"
        Me.rb自立度_正常.UseVisualStyleBackColor = True
        Me.rb自立度_正常.Tag = "日常生活自立度,varchar,10,正常"
        '
        'rb自立度_Ⅰ
        '
        Me.rb自立度_Ⅰ.Location = New System.Drawing.Point(118, 2)
        Me.rb自立度_Ⅰ.Name = "rb自立度_Ⅰ"
        Me.rb自立度_Ⅰ.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ⅰ.Text = "Ⅰ"
        Me.rb自立度_Ⅰ.UseVisualStyleBackColor = True
        Me.rb自立度_Ⅰ.Tag = "日常生活自立度,varchar,10,Ⅰ"
        '
        'rb自立度_Ⅱa
        '
        Me.rb自立度_Ⅱa.Location = New System.Drawing.Point(232, 2)
        Me.rb自立度_Ⅱa.Name = "rb自立度_Ⅱa"
        Me.rb自立度_Ⅱa.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ⅱa.Text = "Ⅱa"
        Me.rb自立度_Ⅱa.UseVisualStyleBackColor = True
        Me.rb自立度_Ⅱa.Tag = "日常生活自立度,varchar,10,Ⅱa"
        '
        'rb自立度_Ⅱb
        '
        Me.rb自立度_Ⅱb.Location = New System.Drawing.Point(346, 2)
        Me.rb自立度_Ⅱb.Name = "rb自立度_Ⅱb"
        Me.rb自立度_Ⅱb.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ⅱb.Text = "Ⅱb"
        Me.rb自立度_Ⅱb.UseVisualStyleBackColor = True
        Me.rb自立度_Ⅱb.Tag = "日常生活自立度,varchar,10,Ⅱb"
        '
        'rb自立度_Ⅲa
        '
        Me.rb自立度_Ⅲa.Location = New System.Drawing.Point(460, 2)
        Me.rb自立度_Ⅲa.Name = "rb自立度_Ⅲa"
        Me.rb自立度_Ⅲa.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ⅲa.Text = "Ⅲa"
        Me.rb自立度_Ⅲa.UseVisualStyleBackColor = True
        Me.rb自立度_Ⅲa.Tag = "日常生活自立度,varchar,10,Ⅲa"
        '
        'rb自立度_Ⅲb
        '
        Me.rb自立度_Ⅲb.Location = New System.Drawing.Point(574, 2)
        Me.rb自立度_Ⅲb.Name = "rb自立度_Ⅲb"
        Me.rb自立度_Ⅲb.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ⅲb.Text = "Ⅲb"
        Me.rb自立度_Ⅲb.UseVisualStyleBackColor = True
        Me.rb自立度_Ⅲb.Tag = "日常生活自立度,varchar,10,Ⅲb"
        '
        'rb自立度_Ⅳ
        '
        Me.rb自立度_Ⅳ.Location = New System.Drawing.Point(688, 2)
        Me.rb自立度_Ⅳ.Name = "rb自立度_Ⅳ"
        Me.rb自立度_Ⅳ.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ⅳ.Text = "Ⅳ"
        Me.rb自立度_Ⅳ.UseVisualStyleBackColor = True
        Me.rb自立度_Ⅳ.Tag = "日常生活自立度,varchar,10,Ⅳ"
        '
        'rb自立度_Ｍ
        '
        Me.rb自立度_Ｍ.Location = New System.Drawing.Point(802, 2)
        Me.rb自立度_Ｍ.Name = "rb自立度_Ｍ"
        Me.rb自立度_Ｍ.Size = New System.Drawing.Size(110, 22)
        Me.rb自立度_Ｍ.Text = "Ｍ"
        Me.rb自立度_Ｍ.UseVisualStyleBackColor = True
        Me.rb自立度_Ｍ.Tag = "日常生活自立度,varchar,10,Ｍ"
        '
        'chk訪問看護
        '
        Me.chk訪問看護.Location = New System.Drawing.Point(10, 20)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Size = New System.Drawing.Size(160, 22)
        Me.chk訪問看護.Text = "訪問看護"
        Me.chk訪問看護.UseVisualStyleBackColor = True
        Me.chk訪問看護.Tag = "介護サービス_訪問看護,bit"
        '
        'chk訪問入浴介護
        '
        Me.chk訪問入浴介護.Location = New System.Drawing.Point(178, 20)
        Me.chk訪問入浴介護.Name = "chk訪問入浴介護"
        Me.chk訪問入浴介護.Size = New System.Drawing.Size(160, 22)
        Me.chk訪問入浴介護.Text = "訪問入浴介護"
        Me.chk訪問入浴介護.UseVisualStyleBackColor = True
        Me.chk訪問入浴介護.Tag = "介護サービス_訪問入浴介護,bit"
        '
        'chk通所リハビリ
        '
        Me.chk通所リハビリ.Location = New System.Drawing.Point(346, 20)
        Me.chk通所リハビリ.Name = "chk通所リハビリ"
        Me.chk通所リハビリ.Size = New System.Drawing.Size(160, 22)
        Me.chk通所リハビリ.Text = "通所リハビリ"
        Me.chk通所リハビリ.UseVisualStyleBackColor = True
        Me.chk通所リハビリ.Tag = "介護サービス_通所リハビリ,bit"
        '
        'chk短期入所
        '
        Me.chk短期入所.Location = New System.Drawing.Point(514, 20)
        Me.chk短期入所.Name = "chk短期入所"
        Me.chk短期入所.Size = New System.Drawing.Size(160, 22)
        Me.chk短期入所.Text = "短期入所"
        Me.chk短期入所.UseVisualStyleBackColor = True
        Me.chk短期入所.Tag = "介護サービス_短期入所,bit"
        '
        'chk不要
        '
        Me.chk不要.Location = New System.Drawing.Point(682, 20)
        Me.chk不要.Name = "chk不要"
        Me.chk不要.Size = New System.Drawing.Size(160, 22)
        Me.chk不要.Text = "不要"
        Me.chk不要.UseVisualStyleBackColor = True
        Me.chk不要.Tag = "介護サービス_不要,bit"
        '
        'chk訪問介護
        '
        Me.chk訪問介護.Location = New System.Drawing.Point(10, 48)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Size = New System.Drawing.Size(160, 22)
        Me.chk訪問介護.Text = "訪問介護"
        Me.chk訪問介護.UseVisualStyleBackColor = True
        Me.chk訪問介護.Tag = "介護サービス_訪問介護,bit"
        '
        'chk福祉用具貸与
        '
        Me.chk福祉用具貸与.Location = New System.Drawing.Point(178, 48)
        Me.chk福祉用具貸与.Name = "chk福祉用具貸与"
        Me.chk福祉用具貸与.Size = New System.Drawing.Size(160, 22)
        Me.chk福祉用具貸与.Text = "福祉用具貸与"
        Me.chk福祉用具貸与.UseVisualStyleBackColor = True
        Me.chk福祉用具貸与.Tag = "介護サービス_福祉用具貸与,bit"
        '
        'chk通所介護
        '
        Me.chk通所介護.Location = New System.Drawing.Point(346, 48)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Size = New System.Drawing.Size(160, 22)
        Me.chk通所介護.Text = "通所介護"
        Me.chk通所介護.UseVisualStyleBackColor = True
        Me.chk通所介護.Tag = "介護サービス_通所介護,bit"
        '
        'chk訪問栄養指導
        '
        Me.chk訪問栄養指導.Location = New System.Drawing.Point(514, 48)
        Me.chk訪問栄養指導.Name = "chk訪問栄養指導"
        Me.chk訪問栄養指導.Size = New System.Drawing.Size(160, 22)
        Me.chk訪問栄養指導.Text = "訪問栄養指導"
        Me.chk訪問栄養指導.UseVisualStyleBackColor = True
        Me.chk訪問栄養指導.Tag = "介護サービス_訪問栄養指導,bit"
        '
        'chk訪問服薬指導
        '
        Me.chk訪問服薬指導.Location = New System.Drawing.Point(682, 48)
        Me.chk訪問服薬指導.Name = "chk訪問服薬指導"
        Me.chk訪問服薬指導.Size = New System.Drawing.Size(160, 22)
        Me.chk訪問服薬指導.Text = "訪問服薬指導"
        Me.chk訪問服薬指導.UseVisualStyleBackColor = True
        Me.chk訪問服薬指導.Tag = "介護サービス_訪問服薬指導,bit"
        '
        'chk訪問診療
        '
        Me.chk訪問診療.Location = New System.Drawing.Point(10, 76)
        Me.chk訪問診療.Name = "chk訪問診療"
        Me.chk訪問診療.Size = New System.Drawing.Size(160, 22)
        Me.chk訪問診療.Text = "訪問診療"
        Me.chk訪問診療.UseVisualStyleBackColor = True
        Me.chk訪問診療.Tag = "介護サービス_訪問診療,bit"
        '
        'chkその他
        '
        Me.chkその他.Location = New System.Drawing.Point(178, 76)
        Me.chkその他.Name = "chkその他"
        Me.chkその他.Size = New System.Drawing.Size(160, 22)
        Me.chkその他.Text = "その他"
        Me.chkその他.UseVisualStyleBackColor = True
        Me.chkその他.Tag = "介護サービス_その他,bit"
        '
        'txtその他_内容
        '
        Me.txtその他_内容.Location = New System.Drawing.Point(346, 76)
        Me.txtその他_内容.Name = "txtその他_内容"
        Me.txtその他_内容.Size = New System.Drawing.Size(260, 24)
        Me.txtその他_内容.Tag = "介護サービス_その他_内容,varchar"
        '
        'rb血圧_あり
        '
        Me.rb血圧_あり.Location = New System.Drawing.Point(4, 2)
        Me.rb血圧_あり.Name = "rb血圧_あり"
        Me.rb血圧_あり.Size = New System.Drawing.Size(110, 22)
        Me.rb血圧_あり.Text = "あり"
        Me.rb血圧_あり.UseVisualStyleBackColor = True
        Me.rb血圧_あり.Tag = "留意事項_血圧_有無,varchar,10,あり"
        '
        'rb血圧_なし
        '
        Me.rb血圧_なし.Location = New System.Drawing.Point(118, 2)
        Me.rb血圧_なし.Name = "rb血圧_なし"
        Me.rb血圧_なし.Size = New System.Drawing.Size(110, 22)
        Me.rb血圧_なし.Text = "なし"
        Me.rb血圧_なし.UseVisualStyleBackColor = True
        Me.rb血圧_なし.Tag = "留意事項_血圧_有無,varchar,10,なし"
        '
        'rb嚥下_あり
        '
        Me.rb嚥下_あり.Location = New System.Drawing.Point(4, 2)
        Me.rb嚥下_あり.Name = "rb嚥下_あり"
        Me.rb嚥下_あり.Size = New System.Drawing.Size(110, 22)
        Me.rb嚥下_あり.Text = "あり"
        Me.rb嚥下_あり.UseVisualStyleBackColor = True
        Me.rb嚥下_あり.Tag = "留意事項_嚥下_有無,varchar,10,あり"
        '
        'rb嚥下_なし
        '
        Me.rb嚥下_なし.Location = New System.Drawing.Point(118, 2)
        Me.rb嚥下_なし.Name = "rb嚥下_なし"
        Me.rb嚥下_なし.Size = New System.Drawing.Size(110, 22)
        Me.rb嚥下_なし.Text = "なし"
        Me.rb嚥下_なし.UseVisualStyleBackColor = True
        Me.rb嚥下_なし.Tag = "留意事項_嚥下_有無,varchar,10,なし"
        '
        'rb摂食_あり
        '
        Me.rb摂食_あり.Location = New System.Drawing.Point(4, 2)
        Me.rb摂食_あり.Name = "rb摂食_あり"
        Me.rb摂食_あり.Size = New System.Drawing.Size(110, 22)
        Me.rb摂食_あり.Text = "あり"
        Me.rb摂食_あり.UseVisualStyleBackColor = True
        Me.rb摂食_あり.Tag = "留意事項_摂食_有無,varchar,10,あり"
        '
        'rb摂食_なし
        '
        Me.rb摂食_なし.Location = New System.Drawing.Point(118, 2)
        Me.rb摂食_なし.Name = "rb摂食_なし"
        Me.rb摂食_なし.Size = New System.Drawing.Size(110, 22)
        Me.rb摂食_なし.Text = "なし"
        Me.rb摂食_なし.UseVisualStyleBackColor = True
        Me.rb摂食_なし.Tag = "留意事項_摂食_有無,varchar,10,なし"
        '
        'rb移動_あり
        '
        Me.rb移動_あり.Location = New System.Drawing.Point(4, 2)
        Me.rb移動_あり.Name = "rb移動_あり"
        Me.rb移動_あり.Size = New System.Drawing.Size(110, 22)
        Me.rb移動_あり.Text = "移動あり"
        Me.rb移動_あり.UseVisualStyleBackColor = True
        Me.rb移動_あり.Tag = "留意事項_移動_有無,varchar,10,あり"
        '
        'rb移動_なし
        '
        Me.rb移動_なし.Location = New System.Drawing.Point(118, 2)
        Me.rb移動_なし.Name = "rb移動_なし"
        Me.rb移動_なし.Size = New System.Drawing.Size(110, 22)
        Me.rb移動_なし.Text = "移動なし"
        Me.rb移動_なし.UseVisualStyleBackColor = True
        Me.rb移動_なし.Tag = "留意事項_移動_有無,varchar,10,なし"
        '
        'cmb支援事業者
        '
        Me.cmb支援事業者.Location = New System.Drawing.Point(240, 1746)
        Me.cmb支援事業者.Name = "cmb支援事業者"
        Me.cmb支援事業者.Size = New System.Drawing.Size(220, 24)
        Me.cmb支援事業者.Tag = "送付先名称,varchar,100"
        '
        'zip支援事業者
        '
        Me.zip支援事業者.Location = New System.Drawing.Point(468, 1746)
        Me.zip支援事業者.Name = "zip支援事業者"
        Me.zip支援事業者.Size = New System.Drawing.Size(110, 24)
        Me.zip支援事業者.Tag = "送付先住所_郵便番号,varchar,8"
        '
        'hist都道府県_支援事業者
        '
        Me.hist都道府県_支援事業者.Location = New System.Drawing.Point(586, 1746)
        Me.hist都道府県_支援事業者.Name = "hist都道府県_支援事業者"
        Me.hist都道府県_支援事業者.Size = New System.Drawing.Size(260, 24)
        Me.hist都道府県_支援事業者.Tag = "送付先住所_都道府県,varchar,24"
        '
        'hist市区町村_支援事業者
        '
        Me.hist市区町村_支援事業者.Location = New System.Drawing.Point(12, 1776)
        Me.hist市区町村_支援事業者.Name = "hist市区町村_支援事業者"
        Me.hist市区町村_支援事業者.Size = New System.Drawing.Size(260, 24)
        Me.hist市区町村_支援事業者.Tag = "送付先住所_市区町村,varchar,24"
        '
        'txt支援事業者_住所_その他1
        '
        Me.txt支援事業者_住所_その他1.Location = New System.Drawing.Point(280, 1776)
        Me.txt支援事業者_住所_その他1.Name = "txt支援事業者_住所_その他1"
        Me.txt支援事業者_住所_その他1.Size = New System.Drawing.Size(260, 24)
        Me.txt支援事業者_住所_その他1.Tag = "送付先住所_その他,varchar"
        '
        'txt支援事業者_住所_その他2
        '
        Me.txt支援事業者_住所_その他2.Location = New System.Drawing.Point(548, 1776)
        Me.txt支援事業者_住所_その他2.Name = "txt支援事業者_住所_その他2"
        Me.txt支援事業者_住所_その他2.Size = New System.Drawing.Size(260, 24)
        Me.txt支援事業者_住所_その他2.Tag = "送付先住所_その他2,varchar"
        '
        'tel支援事業者
        '
        Me.tel支援事業者.Location = New System.Drawing.Point(816, 1776)
        Me.tel支援事業者.Name = "tel支援事業者"
        Me.tel支援事業者.Size = New System.Drawing.Size(150, 24)
        Me.tel支援事業者.Tag = "送付先TEL,varchar,20"
        '
        'fax支援事業者
        '
        Me.fax支援事業者.Location = New System.Drawing.Point(12, 1806)
        Me.fax支援事業者.Name = "fax支援事業者"
        Me.fax支援事業者.Size = New System.Drawing.Size(150, 24)
        Me.fax支援事業者.Tag = "送付先FAX,varchar,20"
        '
        'hist支援事業者_担当者
        '
        Me.hist支援事業者_担当者.Location = New System.Drawing.Point(170, 1806)
        Me.hist支援事業者_担当者.Name = "hist支援事業者_担当者"
        Me.hist支援事業者_担当者.Size = New System.Drawing.Size(260, 24)
        Me.hist支援事業者_担当者.Tag = "送付先担当者,varchar,50"
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_作成年月日)
        Me.gbその他の項目.Controls.Add(Me.Date_作成年月日)
        Me.gbその他の項目.Controls.Add(Me.lbl_送付先)
        Me.gbその他の項目.Controls.Add(Me.txt_送付先)
        Me.gbその他の項目.Controls.Add(Me.lbl_患者性別)
        Me.gbその他の項目.Controls.Add(Me.txt_患者性別)
        Me.gbその他の項目.Controls.Add(Me.lbl_患者生年月日)
        Me.gbその他の項目.Controls.Add(Me.Date_患者生年月日)
        Me.gbその他の項目.Controls.Add(Me.lbl_患者年齢)
        Me.gbその他の項目.Controls.Add(Me.txt_患者年齢)
        Me.gbその他の項目.Controls.Add(Me.lbl_訪問診療_有無)
        Me.gbその他の項目.Controls.Add(Me.txt_訪問診療_有無)
        Me.gbその他の項目.Controls.Add(Me.lbl_訪問診療_月回数)
        Me.gbその他の項目.Controls.Add(Me.txt_訪問診療_月回数)
        Me.gbその他の項目.Controls.Add(Me.lbl_訪問看護_有無)
        Me.gbその他の項目.Controls.Add(Me.txt_訪問看護_有無)
        Me.gbその他の項目.Controls.Add(Me.lbl_訪問看護_月回数)
        Me.gbその他の項目.Controls.Add(Me.txt_訪問看護_月回数)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院名)
        Me.gbその他の項目.Controls.Add(Me.txt_病院名)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院住所_郵便番号)
        Me.gbその他の項目.Controls.Add(Me.txt_病院住所_郵便番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院住所_都道府県)
        Me.gbその他の項目.Controls.Add(Me.txt_病院住所_都道府県)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院住所_市区町村)
        Me.gbその他の項目.Controls.Add(Me.txt_病院住所_市区町村)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院住所_その他)
        Me.gbその他の項目.Controls.Add(Me.txt_病院住所_その他)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院TEL)
        Me.gbその他の項目.Controls.Add(Me.txt_病院TEL)
        Me.gbその他の項目.Controls.Add(Me.lbl_病院FAX)
        Me.gbその他の項目.Controls.Add(Me.txt_病院FAX)
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 1836)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 268)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_作成年月日
        '
        Me.lbl_作成年月日.Location = New System.Drawing.Point(10, 20)
        Me.lbl_作成年月日.Name = "lbl_作成年月日"
        Me.lbl_作成年月日.Size = New System.Drawing.Size(160, 20)
        Me.lbl_作成年月日.Text = "作成年月日"
        '
        'Date_作成年月日
        '
        Me.Date_作成年月日.Location = New System.Drawing.Point(178, 20)
        Me.Date_作成年月日.Name = "Date_作成年月日"
        Me.Date_作成年月日.Size = New System.Drawing.Size(150, 24)
        Me.Date_作成年月日.Tag = "作成年月日,datetime"
        '
        'lbl_送付先
        '
        Me.lbl_送付先.Location = New System.Drawing.Point(336, 20)
        Me.lbl_送付先.Name = "lbl_送付先"
        Me.lbl_送付先.Size = New System.Drawing.Size(160, 20)
        Me.lbl_送付先.Text = "送付先"
        '
        'txt_送付先
        '
        Me.txt_送付先.Location = New System.Drawing.Point(504, 20)
        Me.txt_送付先.Name = "txt_送付先"
        Me.txt_送付先.Size = New System.Drawing.Size(260, 24)
        Me.txt_送付先.Tag = "送付先,varchar"
        '
        'lbl_患者性別
        '
        Me.lbl_患者性別.Location = New System.Drawing.Point(772, 20)
        Me.lbl_患者性別.Name = "lbl_患者性別"
        Me.lbl_患者性別.Size = New System.Drawing.Size(160, 20)
        Me.lbl_患者性別.Text = "患者性別"
        '
        'txt_患者性別
        '
        Me.txt_患者性別.Location = New System.Drawing.Point(10, 50)
        Me.txt_患者性別.Name = "txt_患者性別"
        Me.txt_患者性別.Size = New System.Drawing.Size(260, 24)
        Me.txt_患者性別.Tag = "患者性別,varchar"
        '
        'lbl_患者生年月日
        '
        Me.lbl_患者生年月日.Location = New System.Drawing.Point(278, 50)
        Me.lbl_患者生年月日.Name = "lbl_患者生年月日"
        Me.lbl_患者生年月日.Size = New System.Drawing.Size(160, 20)
        Me.lbl_患者生年月日.Text = "患者生年月日"
        '
        'Date_患者生年月日
        '
        Me.Date_患者生年月日.Location = New System.Drawing.Point(446, 50)
        Me.Date_患者生年月日.Name = "Date_患者生年月日"
        Me.Date_患者生年月日.Size = New System.Drawing.Size(150, 24)
        Me.Date_患者生年月日.Tag = "患者生年月日,datetime"
        '
        'lbl_患者年齢
        '
        Me.lbl_患者年齢.Location = New System.Drawing.Point(604, 50)
        Me.lbl_患者年齢.Name = "lbl_患者年齢"
        Me.lbl_患者年齢.Size = New System.Drawing.Size(160, 20)
        Me.lbl_患者年齢.Text = "患者年齢"
        '
        'txt_患者年齢
        '
        Me.txt_患者年齢.Location = New System.Drawing.Point(10, 80)
        Me.txt_患者年齢.Name = "txt_患者年齢"
        Me.txt_患者年齢.Size = New System.Drawing.Size(260, 24)
        Me.txt_患者年齢.Tag = "患者年齢,varchar"
        '
        'lbl_訪問診療_有無
        '
        Me.lbl_訪問診療_有無.Location = New System.Drawing.Point(278, 80)
        Me.lbl_訪問診療_有無.Name = "lbl_訪問診療_有無"
        Me.lbl_訪問診療_有無.Size = New System.Drawing.Size(160, 20)
        Me.lbl_訪問診療_有無.Text = "訪問診療_有無"
        '
        'txt_訪問診療_有無
        '
        Me.txt_訪問診療_有無.Location = New System.Drawing.Point(446, 80)
        Me.txt_訪問診療_有無.Name = "txt_訪問診療_有無"
        Me.txt_訪問診療_有無.Size = New System.Drawing.Size(260, 24)
        Me.txt_訪問診療_有無.Tag = "訪問診療_有無,varchar"
        '
        'lbl_訪問診療_月回数
        '
        Me.lbl_訪問診療_月回数.Location = New System.Drawing.Point(714, 80)
        Me.lbl_訪問診療_月回数.Name = "lbl_訪問診療_月回数"
        Me.lbl_訪問診療_月回数.Size = New System.Drawing.Size(160, 20)
        Me.lbl_訪問診療_月回数.Text = "訪問診療_月回数"
        '
        'txt_訪問診療_月回数
        '
        Me.txt_訪問診療_月回数.Location = New System.Drawing.Point(10, 110)
        Me.txt_訪問診療_月回数.Name = "txt_訪問診療_月回数"
        Me.txt_訪問診療_月回数.Size = New System.Drawing.Size(260, 24)
        Me.txt_訪問診療_月回数.Tag = "訪問診療_月回数,varchar"
        '
        'lbl_訪問看護_有無
        '
        Me.lbl_訪問看護_有無.Location = New System.Drawing.Point(278, 110)
        Me.lbl_訪問看護_有無.Name = "lbl_訪問看護_有無"
        Me.lbl_訪問看護_有無.Size = New System.Drawing.Size(160, 20)
        Me.lbl_訪問看護_有無.Text = "訪問看護_有無"
        '
        'txt_訪問看護_有無
        '
        Me.txt_訪問看護_有無.Location = New System.Drawing.Point(446, 110)
        Me.txt_訪問看護_有無.Name = "txt_訪問看護_有無"
        Me.txt_訪問看護_有無.Size = New System.Drawing.Size(260, 24)
        Me.txt_訪問看護_有無.Tag = "訪問看護_有無,varchar"
        '
        'lbl_訪問看護_月回数
        '
        Me.lbl_訪問看護_月回数.Location = New System.Drawing.Point(714, 110)
        Me.lbl_訪問看護_月回数.Name = "lbl_訪問看護_月回数"
        Me.lbl_訪問看護_月回数.Size = New System.Drawing.Size(160, 20)
        Me.lbl_訪問看護_月回数.Text = "訪問看護_月回数"
        '
        'txt_訪問看護_月回数
        '
        Me.txt_訪問看護_月回数.Location = New System.Drawing.Point(10, 140)
        Me.txt_訪問看護_月回数.Name = "txt_訪問看護_月回数"
        Me.txt_訪問看護_月回数.Size = New System.Drawing.Size(260, 24)
        Me.txt_訪問看護_月回数.Tag = "訪問看護_月回数,varchar"
        '
        'lbl_病院名
        '
        Me.lbl_病院名.Location = New System.Drawing.Point(278, 140)
        Me.lbl_病院名.Name = "lbl_病院名"
        Me.lbl_病院名.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院名.Text = "病院名"
        '
        'txt_病院名
        '
        Me.txt_病院名.Location = New System.Drawing.Point(446, 140)
        Me.txt_病院名.Name = "txt_病院名"
        Me.txt_病院名.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院名.Tag = "病院名,varchar"
        '
        'lbl_病院住所_郵便番号
        '
        Me.lbl_病院住所_郵便番号.Location = New System.Drawing.Point(714, 140)
        Me.lbl_病院住所_郵便番号.Name = "lbl_病院住所_郵便番号"
        Me.lbl_病院住所_郵便番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_郵便番号.Text = "病院住所_郵便番号"
        '
        'txt_病院住所_郵便番号
        '
        Me.txt_病院住所_郵便番号.Location = New System.Drawing.Point(10, 170)
        Me.txt_病院住所_郵便番号.Name = "txt_病院住所_郵便番号"
        Me.txt_病院住所_郵便番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_郵便番号.Tag = "病院住所_郵便番号,varchar"
        '
        'lbl_病院住所_都道府県
        '
        Me.lbl_病院住所_都道府県.Location = New System.Drawing.Point(278, 170)
        Me.lbl_病院住所_都道府県.Name = "lbl_病院住所_都道府県"
        Me.lbl_病院住所_都道府県.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_都道府県.Text = "病院住所_都道府県"
        '
        'txt_病院住所_都道府県
        '
        Me.txt_病院住所_都道府県.Location = New System.Drawing.Point(446, 170)
        Me.txt_病院住所_都道府県.Name = "txt_病院住所_都道府県"
        Me.txt_病院住所_都道府県.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_都道府県.Tag = "病院住所_都道府県,varchar"
        '
        'lbl_病院住所_市区町村
        '
        Me.lbl_病院住所_市区町村.Location = New System.Drawing.Point(714, 170)
        Me.lbl_病院住所_市区町村.Name = "lbl_病院住所_市区町村"
        Me.lbl_病院住所_市区町村.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_市区町村.Text = "病院住所_市区町村"
        '
        'txt_病院住所_市区町村
        '
        Me.txt_病院住所_市区町村.Location = New System.Drawing.Point(10, 200)
        Me.txt_病院住所_市区町村.Name = "txt_病院住所_市区町村"
        Me.txt_病院住所_市区町村.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_市区町村.Tag = "病院住所_市区町村,varchar"
        '
        'lbl_病院住所_その他
        '
        Me.lbl_病院住所_その他.Location = New System.Drawing.Point(278, 200)
        Me.lbl_病院住所_その他.Name = "lbl_病院住所_その他"
        Me.lbl_病院住所_その他.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_その他.Text = "病院住所_その他"
        '
        'txt_病院住所_その他
        '
        Me.txt_病院住所_その他.Location = New System.Drawing.Point(446, 200)
        Me.txt_病院住所_その他.Name = "txt_病院住所_その他"
        Me.txt_病院住所_その他.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_その他.Tag = "病院住所_その他,varchar"
        '
        'lbl_病院TEL
        '
        Me.lbl_病院TEL.Location = New System.Drawing.Point(714, 200)
        Me.lbl_病院TEL.Name = "lbl_病院TEL"
        Me.lbl_病院TEL.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院TEL.Text = "病院TEL"
        '
        'txt_病院TEL
        '
        Me.txt_病院TEL.Location = New System.Drawing.Point(10, 230)
        Me.txt_病院TEL.Name = "txt_病院TEL"
        Me.txt_病院TEL.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院TEL.Tag = "病院TEL,varchar"
        '
        'lbl_病院FAX
        '
        Me.lbl_病院FAX.Location = New System.Drawing.Point(278, 230)
        Me.lbl_病院FAX.Name = "lbl_病院FAX"
        Me.lbl_病院FAX.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院FAX.Text = "病院FAX"
        '
        'txt_病院FAX
        '
        Me.txt_病院FAX.Location = New System.Drawing.Point(446, 230)
        Me.txt_病院FAX.Name = "txt_病院FAX"
        Me.txt_病院FAX.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院FAX.Tag = "病院FAX,varchar"
        '
        'pnlRadio_寝たきり度
        '
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_正常)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_J1)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_J2)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_A1)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_A2)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_B1)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_B2)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_C1)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rb寝たきり度_C2)
        Me.pnlRadio_寝たきり度.Location = New System.Drawing.Point(10, 20)
        Me.pnlRadio_寝たきり度.Name = "pnlRadio_寝たきり度"
        Me.pnlRadio_寝たきり度.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_移動
        '
        Me.pnlRadio_移動.Controls.Add(Me.rb移動_自立)
        Me.pnlRadio_移動.Controls.Add(Me.rb移動_一部介助)
        Me.pnlRadio_移動.Controls.Add(Me.rb移動_全面介助)
        Me.pnlRadio_移動.Location = New System.Drawing.Point(10, 20)
        Me.pnlRadio_移動.Name = "pnlRadio_移動"
        Me.pnlRadio_移動.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_食事
        '
        Me.pnlRadio_食事.Controls.Add(Me.rb食事_自立)
        Me.pnlRadio_食事.Controls.Add(Me.rb食事_一部介助)
        Me.pnlRadio_食事.Controls.Add(Me.rb食事_全面介助)
        Me.pnlRadio_食事.Location = New System.Drawing.Point(10, 50)
        Me.pnlRadio_食事.Name = "pnlRadio_食事"
        Me.pnlRadio_食事.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_排泄
        '
        Me.pnlRadio_排泄.Controls.Add(Me.rb排泄_自立)
        Me.pnlRadio_排泄.Controls.Add(Me.rb排泄_一部介助)
        Me.pnlRadio_排泄.Controls.Add(Me.rb排泄_全面介助)
        Me.pnlRadio_排泄.Location = New System.Drawing.Point(10, 80)
        Me.pnlRadio_排泄.Name = "pnlRadio_排泄"
        Me.pnlRadio_排泄.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_入浴
        '
        Me.pnlRadio_入浴.Controls.Add(Me.rb入浴_自立)
        Me.pnlRadio_入浴.Controls.Add(Me.rb入浴_一部介助)
        Me.pnlRadio_入浴.Controls.Add(Me.rb入浴_全面介助)
        Me.pnlRadio_入浴.Location = New System.Drawing.Point(10, 110)
        Me.pnlRadio_入浴.Name = "pnlRadio_入浴"
        Me.pnlRadio_入浴.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_更衣
        '
        Me.pnlRadio_更衣.Controls.Add(Me.rb更衣_自立)
        Me.pnlRadio_更衣.Controls.Add(Me.rb更衣_一部介助)
        Me.pnlRadio_更衣.Controls.Add(Me.rb更衣_全面介助)
        Me.pnlRadio_更衣.Location = New System.Drawing.Point(10, 140)
        Me.pnlRadio_更衣.Name = "pnlRadio_更衣"
        Me.pnlRadio_更衣.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_整容
        '
        Me.pnlRadio_整容.Controls.Add(Me.rb整容_自立)
        Me.pnlRadio_整容.Controls.Add(Me.rb整容_一部介助)
        Me.pnlRadio_整容.Controls.Add(Me.rb整容_全面介助)
        Me.pnlRadio_整容.Location = New System.Drawing.Point(10, 170)
        Me.pnlRadio_整容.Name = "pnlRadio_整容"
        Me.pnlRadio_整容.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_自立度
        '
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_正常)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ⅰ)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ⅱa)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ⅱb)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ⅲa)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ⅲb)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ⅳ)
        Me.pnlRadio_自立度.Controls.Add(Me.rb自立度_Ｍ)
        Me.pnlRadio_自立度.Location = New System.Drawing.Point(10, 20)
        Me.pnlRadio_自立度.Name = "pnlRadio_自立度"
        Me.pnlRadio_自立度.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_血圧
        '
        Me.pnlRadio_血圧.Controls.Add(Me.rb血圧_あり)
        Me.pnlRadio_血圧.Controls.Add(Me.rb血圧_なし)
        Me.pnlRadio_血圧.Location = New System.Drawing.Point(10, 86)
        Me.pnlRadio_血圧.Name = "pnlRadio_血圧"
        Me.pnlRadio_血圧.Size = New System.Drawing.Size(920, 26)
        '
        'pnlRadio_嚥下
        '
        Me.pnlRadio_嚥下.Controls.Add(Me.rb嚥下_あり)
        Me.pnlRadio_嚥下.Controls.Add(Me.rb嚥下_なし)
        Me.pnlRadio_嚥下.Location = New System.Drawing.Point(10, 86)
        Me.pnlRadio_嚥下.Name = "pnlRadio_嚥下"
        Me.pnlRadio_嚥下.Size = New System.Drawing.Size(920, 26)
        '
        'pnlRadio_摂食
        '
        Me.pnlRadio_摂食.Controls.Add(Me.rb摂食_あり)
        Me.pnlRadio_摂食.Controls.Add(Me.rb摂食_なし)
        Me.pnlRadio_摂食.Location = New System.Drawing.Point(10, 86)
        Me.pnlRadio_摂食.Name = "pnlRadio_摂食"
        Me.pnlRadio_摂食.Size = New System.Drawing.Size(920, 26)
        '
        'pnlRadio_移動留意
        '
        Me.pnlRadio_移動留意.Controls.Add(Me.rb移動_あり)
        Me.pnlRadio_移動留意.Controls.Add(Me.rb移動_なし)
        Me.pnlRadio_移動留意.Location = New System.Drawing.Point(10, 86)
        Me.pnlRadio_移動留意.Name = "pnlRadio_移動留意"
        Me.pnlRadio_移動留意.Size = New System.Drawing.Size(920, 26)
        '
        'f居宅療養管理指導計画書_支援向け診療情報提供書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.My療養管理_医師向け_計画書PageButton1)
        Me.Controls.Add(Me.btn事業所情報から取得)
        Me.Controls.Add(Me.btn計画書から取得)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.gb3)
        Me.Controls.Add(Me.gb4)
        Me.Controls.Add(Me.gb5)
        Me.Controls.Add(Me.gb6)
        Me.Controls.Add(Me.gb7)
        Me.Controls.Add(Me.gb10)
        Me.Controls.Add(Me.gb8)
        Me.Controls.Add(Me.gb9)
        Me.Controls.Add(Me.cmb担当者)
        Me.Controls.Add(Me.cmb支援事業者)
        Me.Controls.Add(Me.zip支援事業者)
        Me.Controls.Add(Me.hist都道府県_支援事業者)
        Me.Controls.Add(Me.hist市区町村_支援事業者)
        Me.Controls.Add(Me.txt支援事業者_住所_その他1)
        Me.Controls.Add(Me.txt支援事業者_住所_その他2)
        Me.Controls.Add(Me.tel支援事業者)
        Me.Controls.Add(Me.fax支援事業者)
        Me.Controls.Add(Me.hist支援事業者_担当者)
        Me.Controls.Add(Me.gbその他の項目)
        Me.Name = "f居宅療養管理指導計画書_支援向け診療情報提供書"
        Me.Text = "支援向け診療情報提供書"
        Me.pnlRadio_移動留意.ResumeLayout(False)
        Me.pnlRadio_摂食.ResumeLayout(False)
        Me.pnlRadio_嚥下.ResumeLayout(False)
        Me.pnlRadio_血圧.ResumeLayout(False)
        Me.pnlRadio_自立度.ResumeLayout(False)
        Me.pnlRadio_整容.ResumeLayout(False)
        Me.pnlRadio_更衣.ResumeLayout(False)
        Me.pnlRadio_入浴.ResumeLayout(False)
        Me.pnlRadio_排泄.ResumeLayout(False)
        Me.pnlRadio_食事.ResumeLayout(False)
        Me.pnlRadio_移動.ResumeLayout(False)
        Me.pnlRadio_寝たきり度.ResumeLayout(False)
        Me.gbその他の項目.ResumeLayout(False)
        Me.gb9.ResumeLayout(False)
        Me.gb8.ResumeLayout(False)
        Me.gb10_5.ResumeLayout(False)
        Me.gb10_4.ResumeLayout(False)
        Me.gb10_3.ResumeLayout(False)
        Me.gb10_2.ResumeLayout(False)
        Me.gb10_1.ResumeLayout(False)
        Me.gb10.ResumeLayout(False)
        Me.gb7.ResumeLayout(False)
        Me.gb6.ResumeLayout(False)
        Me.gb5.ResumeLayout(False)
        Me.gb4.ResumeLayout(False)
        Me.gb3.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My療養管理_医師向け_計画書PageButton1 As FirstCareV5.My療養管理_医師向け_計画書PageButton
    Friend WithEvents btn事業所情報から取得 As System.Windows.Forms.Button
    Friend WithEvents btn計画書から取得 As System.Windows.Forms.Button
    Friend WithEvents tb2 As FirstCareV5.TransTextbox
    Friend WithEvents tb6 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_1 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_2 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_3 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_4 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_5 As FirstCareV5.TransTextbox
    Friend WithEvents tb8 As FirstCareV5.TransTextbox
    Friend WithEvents tb9 As FirstCareV5.TransTextbox
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6_1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6_2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb7 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb8 As System.Windows.Forms.GroupBox
    Friend WithEvents gb9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents rb寝たきり度_正常 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_J1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_J2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_A1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_A2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_B1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_B2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_C1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb寝たきり度_C2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_一部介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_全面介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_一部介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb食事_全面介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄_一部介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb排泄_全面介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴_一部介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb入浴_全面介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb更衣_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb更衣_一部介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb更衣_全面介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb整容_自立 As System.Windows.Forms.RadioButton
    Friend WithEvents rb整容_一部介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb整容_全面介助 As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_正常 As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ⅱa As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ⅱb As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ⅲa As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ⅲb As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ⅳ As System.Windows.Forms.RadioButton
    Friend WithEvents rb自立度_Ｍ As System.Windows.Forms.RadioButton
    Friend WithEvents chk訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期入所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk不要 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問栄養指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問服薬指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問診療 As System.Windows.Forms.CheckBox
    Friend WithEvents chkその他 As System.Windows.Forms.CheckBox
    Friend WithEvents txtその他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents rb血圧_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb血圧_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb嚥下_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb嚥下_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb摂食_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb摂食_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_なし As System.Windows.Forms.RadioButton
    Friend WithEvents cmb支援事業者 As System.Windows.Forms.ComboBox
    Friend WithEvents zip支援事業者 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県_支援事業者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村_支援事業者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt支援事業者_住所_その他1 As System.Windows.Forms.TextBox
    Friend WithEvents txt支援事業者_住所_その他2 As System.Windows.Forms.TextBox
    Friend WithEvents tel支援事業者 As FirstCareV5.MyTel
    Friend WithEvents fax支援事業者 As FirstCareV5.MyTel
    Friend WithEvents hist支援事業者_担当者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_作成年月日 As System.Windows.Forms.Label
    Friend WithEvents Date_作成年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_送付先 As System.Windows.Forms.Label
    Friend WithEvents txt_送付先 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_患者性別 As System.Windows.Forms.Label
    Friend WithEvents txt_患者性別 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_患者生年月日 As System.Windows.Forms.Label
    Friend WithEvents Date_患者生年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_患者年齢 As System.Windows.Forms.Label
    Friend WithEvents txt_患者年齢 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問診療_有無 As System.Windows.Forms.Label
    Friend WithEvents txt_訪問診療_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問診療_月回数 As System.Windows.Forms.Label
    Friend WithEvents txt_訪問診療_月回数 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問看護_有無 As System.Windows.Forms.Label
    Friend WithEvents txt_訪問看護_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問看護_月回数 As System.Windows.Forms.Label
    Friend WithEvents txt_訪問看護_月回数 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院名 As System.Windows.Forms.Label
    Friend WithEvents txt_病院名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents txt_病院住所_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents txt_病院住所_都道府県 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents txt_病院住所_市区町村 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院住所_その他 As System.Windows.Forms.Label
    Friend WithEvents txt_病院住所_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院TEL As System.Windows.Forms.Label
    Friend WithEvents txt_病院TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病院FAX As System.Windows.Forms.Label
    Friend WithEvents txt_病院FAX As System.Windows.Forms.TextBox
    Friend WithEvents pnlRadio_寝たきり度 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_移動 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_食事 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_排泄 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_入浴 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_更衣 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_整容 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_自立度 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_血圧 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_嚥下 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_摂食 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_移動留意 As System.Windows.Forms.Panel
End Class
