<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f居宅療養管理指導計画書_在宅医療計画書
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My療養管理_医師向け_計画書PageButton1 = New FirstCareV5.My療養管理_医師向け_計画書PageButton()
        Me.btn切り替え = New FirstCareV5.MyButton()
        Me.tb1 = New FirstCareV5.TransTextbox()
        Me.tb2 = New FirstCareV5.TransTextbox()
        Me.tb7 = New FirstCareV5.TransTextbox()
        Me.tb8 = New FirstCareV5.TransTextbox()
        Me.tb10_1 = New FirstCareV5.TransTextbox()
        Me.tb10_2 = New FirstCareV5.TransTextbox()
        Me.tb10_3 = New FirstCareV5.TransTextbox()
        Me.tb10_4 = New FirstCareV5.TransTextbox()
        Me.tb10_5 = New FirstCareV5.TransTextbox()
        Me.tb14 = New FirstCareV5.TransTextbox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.gb5 = New System.Windows.Forms.GroupBox()
        Me.gb4 = New System.Windows.Forms.GroupBox()
        Me.gb7 = New System.Windows.Forms.GroupBox()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.gb8 = New System.Windows.Forms.GroupBox()
        Me.gb10_1 = New System.Windows.Forms.GroupBox()
        Me.gb10_2 = New System.Windows.Forms.GroupBox()
        Me.gb10_3 = New System.Windows.Forms.GroupBox()
        Me.gb10_4 = New System.Windows.Forms.GroupBox()
        Me.gb10_5 = New System.Windows.Forms.GroupBox()
        Me.gb10 = New System.Windows.Forms.GroupBox()
        Me.gb11 = New System.Windows.Forms.GroupBox()
        Me.gb12 = New System.Windows.Forms.GroupBox()
        Me.gb13 = New System.Windows.Forms.GroupBox()
        Me.gb14 = New System.Windows.Forms.GroupBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.Date有効FROM = New FirstCareV5.MyDate()
        Me.Date有効TO = New FirstCareV5.MyDate()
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
        Me.rb血圧_あり = New System.Windows.Forms.RadioButton()
        Me.rb血圧_なし = New System.Windows.Forms.RadioButton()
        Me.rb嚥下_あり = New System.Windows.Forms.RadioButton()
        Me.rb嚥下_なし = New System.Windows.Forms.RadioButton()
        Me.rb摂食_あり = New System.Windows.Forms.RadioButton()
        Me.rb摂食_なし = New System.Windows.Forms.RadioButton()
        Me.rb移動_あり = New System.Windows.Forms.RadioButton()
        Me.rb移動_なし = New System.Windows.Forms.RadioButton()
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
        Me.cmb医師名 = New System.Windows.Forms.ComboBox()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_作成年月日 = New System.Windows.Forms.Label()
        Me.Date_作成年月日 = New FirstCareV5.MyDate()
        Me.chk_看護有 = New System.Windows.Forms.CheckBox()
        Me.lbl_看護回数 = New System.Windows.Forms.Label()
        Me.txt_看護回数 = New System.Windows.Forms.TextBox()
        Me.chk_必要度_自立 = New System.Windows.Forms.CheckBox()
        Me.chk_必要度_見守り = New System.Windows.Forms.CheckBox()
        Me.chk_必要度_介助 = New System.Windows.Forms.CheckBox()
        Me.chk_必要度_その他 = New System.Windows.Forms.CheckBox()
        Me.lbl_必要度_その他_内容 = New System.Windows.Forms.Label()
        Me.txt_必要度_その他_内容 = New System.Windows.Forms.TextBox()
        Me.chk_介助_食事 = New System.Windows.Forms.CheckBox()
        Me.chk_介助_排泄 = New System.Windows.Forms.CheckBox()
        Me.chk_介助_起居 = New System.Windows.Forms.CheckBox()
        Me.chk_介助_入浴 = New System.Windows.Forms.CheckBox()
        Me.chk_介助_歩行 = New System.Windows.Forms.CheckBox()
        Me.lbl_緊急時連絡先 = New System.Windows.Forms.Label()
        Me.txt_緊急時連絡先 = New System.Windows.Forms.TextBox()
        Me.lbl_不在時対処法 = New System.Windows.Forms.Label()
        Me.txt_不在時対処法 = New System.Windows.Forms.TextBox()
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
        Me.lbl_移動_屋外歩行 = New System.Windows.Forms.Label()
        Me.txt_移動_屋外歩行 = New System.Windows.Forms.TextBox()
        Me.lbl_移動_車いすの使用 = New System.Windows.Forms.Label()
        Me.txt_移動_車いすの使用 = New System.Windows.Forms.TextBox()
        Me.chk_移動_装具使用_ない = New System.Windows.Forms.CheckBox()
        Me.chk_移動_装具使用_屋外 = New System.Windows.Forms.CheckBox()
        Me.chk_移動_装具使用_屋内 = New System.Windows.Forms.CheckBox()
        Me.lbl_栄養_食事行為 = New System.Windows.Forms.Label()
        Me.txt_栄養_食事行為 = New System.Windows.Forms.TextBox()
        Me.lbl_栄養_栄養状態 = New System.Windows.Forms.Label()
        Me.txt_栄養_栄養状態 = New System.Windows.Forms.TextBox()
        Me.lbl_栄養_留意点 = New System.Windows.Forms.Label()
        Me.txt_栄養_留意点 = New System.Windows.Forms.TextBox()
        Me.chk_対処方針_尿失禁 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_転倒骨折 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_移動能力低下 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_褥瘡 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_心肺機能低下 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_閉じこもり = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_意欲低下 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_徘徊 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_低栄養 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_摂食嚥下機能低下 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_脱水 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_易感染症 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_がん等による疼痛 = New System.Windows.Forms.CheckBox()
        Me.chk_対処方針_その他 = New System.Windows.Forms.CheckBox()
        Me.lbl_対処方針_その他内容 = New System.Windows.Forms.Label()
        Me.txt_対処方針_その他内容 = New System.Windows.Forms.TextBox()
        Me.lbl_対処方針_文章 = New System.Windows.Forms.Label()
        Me.txt_対処方針_文章 = New System.Windows.Forms.TextBox()
        Me.lbl_改善の見通し = New System.Windows.Forms.Label()
        Me.txt_改善の見通し = New System.Windows.Forms.TextBox()
        Me.chk_医学的管理_訪問診療 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_訪問リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_短期入所療養介護 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_訪問歯科診療 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_訪問歯科衛生指導 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_訪問薬剤管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_栄養食事指導 = New System.Windows.Forms.CheckBox()
        Me.chk_医学的管理_その他 = New System.Windows.Forms.CheckBox()
        Me.lbl_医学的管理_その他_内容 = New System.Windows.Forms.Label()
        Me.txt_医学的管理_その他_内容 = New System.Windows.Forms.TextBox()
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
        Me.gb1.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.gb5.SuspendLayout()
        Me.gb4.SuspendLayout()
        Me.gb7.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.gb8.SuspendLayout()
        Me.gb10_1.SuspendLayout()
        Me.gb10_2.SuspendLayout()
        Me.gb10_3.SuspendLayout()
        Me.gb10_4.SuspendLayout()
        Me.gb10_5.SuspendLayout()
        Me.gb10.SuspendLayout()
        Me.gb11.SuspendLayout()
        Me.gb14.SuspendLayout()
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
        'btn切り替え
        '
        Me.btn切り替え.Location = New System.Drawing.Point(520, 66)
        Me.btn切り替え.Name = "btn切り替え"
        Me.btn切り替え.Size = New System.Drawing.Size(200, 24)
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(10, 20)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(560, 60)
        Me.tb1.行数 = 5
        Me.tb1.Tag = "主たる病名,varchar"
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(10, 20)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(560, 60)
        Me.tb2.行数 = 5
        Me.tb2.Tag = "服薬留意事項,varchar"
        '
        'tb7
        '
        Me.tb7.Location = New System.Drawing.Point(10, 20)
        Me.tb7.Name = "tb7"
        Me.tb7.Size = New System.Drawing.Size(560, 60)
        Me.tb7.行数 = 5
        Me.tb7.Tag = "訪問診療計画,varchar"
        '
        'tb8
        '
        Me.tb8.Location = New System.Drawing.Point(10, 20)
        Me.tb8.Name = "tb8"
        Me.tb8.Size = New System.Drawing.Size(560, 60)
        Me.tb8.行数 = 5
        Me.tb8.Tag = "変化,varchar"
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
        'tb14
        '
        Me.tb14.Location = New System.Drawing.Point(10, 20)
        Me.tb14.Name = "tb14"
        Me.tb14.Size = New System.Drawing.Size(560, 60)
        Me.tb14.行数 = 5
        Me.tb14.Tag = "その他,varchar"
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.tb1)
        Me.gb1.Location = New System.Drawing.Point(12, 158)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(960, 94)
        Me.gb1.Text = "主たる病名"
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.pnlRadio_寝たきり度)
        Me.gb3.Location = New System.Drawing.Point(12, 258)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(960, 58)
        Me.gb3.Text = "寝たきり度"
        '
        'gb5
        '
        Me.gb5.Controls.Add(Me.pnlRadio_自立度)
        Me.gb5.Location = New System.Drawing.Point(12, 322)
        Me.gb5.Name = "gb5"
        Me.gb5.Size = New System.Drawing.Size(960, 58)
        Me.gb5.Text = "認知症高齢者の日常生活自立度"
        '
        'gb4
        '
        Me.gb4.Controls.Add(Me.pnlRadio_移動)
        Me.gb4.Controls.Add(Me.pnlRadio_食事)
        Me.gb4.Controls.Add(Me.pnlRadio_排泄)
        Me.gb4.Controls.Add(Me.pnlRadio_入浴)
        Me.gb4.Controls.Add(Me.pnlRadio_更衣)
        Me.gb4.Controls.Add(Me.pnlRadio_整容)
        Me.gb4.Location = New System.Drawing.Point(12, 386)
        Me.gb4.Name = "gb4"
        Me.gb4.Size = New System.Drawing.Size(960, 208)
        Me.gb4.Text = "ADL"
        '
        'gb7
        '
        Me.gb7.Controls.Add(Me.tb7)
        Me.gb7.Location = New System.Drawing.Point(12, 600)
        Me.gb7.Name = "gb7"
        Me.gb7.Size = New System.Drawing.Size(960, 94)
        Me.gb7.Text = "訪問診療計画"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.tb2)
        Me.gb2.Location = New System.Drawing.Point(12, 700)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(960, 94)
        Me.gb2.Text = "服薬留意事項"
        '
        'gb8
        '
        Me.gb8.Controls.Add(Me.tb8)
        Me.gb8.Location = New System.Drawing.Point(12, 800)
        Me.gb8.Name = "gb8"
        Me.gb8.Size = New System.Drawing.Size(960, 94)
        Me.gb8.Text = "変化"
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
        'gb10
        '
        Me.gb10.Controls.Add(Me.gb10_1)
        Me.gb10.Controls.Add(Me.gb10_2)
        Me.gb10.Controls.Add(Me.gb10_3)
        Me.gb10.Controls.Add(Me.gb10_4)
        Me.gb10.Controls.Add(Me.gb10_5)
        Me.gb10.Location = New System.Drawing.Point(12, 900)
        Me.gb10.Name = "gb10"
        Me.gb10.Size = New System.Drawing.Size(960, 648)
        Me.gb10.Text = "留意事項"
        '
        'gb11
        '
        Me.gb11.Controls.Add(Me.chk訪問看護)
        Me.gb11.Controls.Add(Me.chk訪問入浴介護)
        Me.gb11.Controls.Add(Me.chk通所リハビリ)
        Me.gb11.Controls.Add(Me.chk短期入所)
        Me.gb11.Controls.Add(Me.chk不要)
        Me.gb11.Controls.Add(Me.chk訪問介護)
        Me.gb11.Controls.Add(Me.chk福祉用具貸与)
        Me.gb11.Controls.Add(Me.chk通所介護)
        Me.gb11.Controls.Add(Me.chk訪問栄養指導)
        Me.gb11.Controls.Add(Me.chk訪問服薬指導)
        Me.gb11.Controls.Add(Me.chk訪問診療)
        Me.gb11.Controls.Add(Me.chkその他)
        Me.gb11.Controls.Add(Me.txtその他_内容)
        Me.gb11.Location = New System.Drawing.Point(12, 1554)
        Me.gb11.Name = "gb11"
        Me.gb11.Size = New System.Drawing.Size(960, 114)
        Me.gb11.Text = "介護サービス"
        '
        'gb12
        '
        Me.gb12.Location = New System.Drawing.Point(12, 1674)
        Me.gb12.Name = "gb12"
        Me.gb12.Size = New System.Drawing.Size(960, 28)
        Me.gb12.Text = "訪問看護"
        '
        'gb13
        '
        Me.gb13.Location = New System.Drawing.Point(12, 1708)
        Me.gb13.Name = "gb13"
        Me.gb13.Size = New System.Drawing.Size(960, 28)
        Me.gb13.Text = "介助"
        '
        'gb14
        '
        Me.gb14.Controls.Add(Me.tb14)
        Me.gb14.Location = New System.Drawing.Point(12, 1742)
        Me.gb14.Name = "gb14"
        Me.gb14.Size = New System.Drawing.Size(960, 94)
        Me.gb14.Text = "その他"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.btn印刷.Tag = "印刷"
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Location = New System.Drawing.Point(140, 1842)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(220, 24)
        Me.Cmb要介護度.Tag = "要介護度,varchar,10"
        '
        'Date有効FROM
        '
        Me.Date有効FROM.Location = New System.Drawing.Point(368, 1842)
        Me.Date有効FROM.Name = "Date有効FROM"
        Me.Date有効FROM.Size = New System.Drawing.Size(150, 24)
        Me.Date有効FROM.Tag = "認定有効期間開始,datetime"
        '
        'Date有効TO
        '
        Me.Date有効TO.Location = New System.Drawing.Point(526, 1842)
        Me.Date有効TO.Name = "Date有効TO"
        Me.Date有効TO.Size = New System.Drawing.Size(150, 24)
        Me.Date有効TO.Tag = "認定有効期間終了,datetime"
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
        'cmb医師名
        '
        Me.cmb医師名.Location = New System.Drawing.Point(684, 1842)
        Me.cmb医師名.Name = "cmb医師名"
        Me.cmb医師名.Size = New System.Drawing.Size(220, 24)
        Me.cmb医師名.Tag = "医師名,varchar,50"
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_作成年月日)
        Me.gbその他の項目.Controls.Add(Me.Date_作成年月日)
        Me.gbその他の項目.Controls.Add(Me.chk_看護有)
        Me.gbその他の項目.Controls.Add(Me.lbl_看護回数)
        Me.gbその他の項目.Controls.Add(Me.txt_看護回数)
        Me.gbその他の項目.Controls.Add(Me.chk_必要度_自立)
        Me.gbその他の項目.Controls.Add(Me.chk_必要度_見守り)
        Me.gbその他の項目.Controls.Add(Me.chk_必要度_介助)
        Me.gbその他の項目.Controls.Add(Me.chk_必要度_その他)
        Me.gbその他の項目.Controls.Add(Me.lbl_必要度_その他_内容)
        Me.gbその他の項目.Controls.Add(Me.txt_必要度_その他_内容)
        Me.gbその他の項目.Controls.Add(Me.chk_介助_食事)
        Me.gbその他の項目.Controls.Add(Me.chk_介助_排泄)
        Me.gbその他の項目.Controls.Add(Me.chk_介助_起居)
        Me.gbその他の項目.Controls.Add(Me.chk_介助_入浴)
        Me.gbその他の項目.Controls.Add(Me.chk_介助_歩行)
        Me.gbその他の項目.Controls.Add(Me.lbl_緊急時連絡先)
        Me.gbその他の項目.Controls.Add(Me.txt_緊急時連絡先)
        Me.gbその他の項目.Controls.Add(Me.lbl_不在時対処法)
        Me.gbその他の項目.Controls.Add(Me.txt_不在時対処法)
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
        Me.gbその他の項目.Controls.Add(Me.lbl_移動_屋外歩行)
        Me.gbその他の項目.Controls.Add(Me.txt_移動_屋外歩行)
        Me.gbその他の項目.Controls.Add(Me.lbl_移動_車いすの使用)
        Me.gbその他の項目.Controls.Add(Me.txt_移動_車いすの使用)
        Me.gbその他の項目.Controls.Add(Me.chk_移動_装具使用_ない)
        Me.gbその他の項目.Controls.Add(Me.chk_移動_装具使用_屋外)
        Me.gbその他の項目.Controls.Add(Me.chk_移動_装具使用_屋内)
        Me.gbその他の項目.Controls.Add(Me.lbl_栄養_食事行為)
        Me.gbその他の項目.Controls.Add(Me.txt_栄養_食事行為)
        Me.gbその他の項目.Controls.Add(Me.lbl_栄養_栄養状態)
        Me.gbその他の項目.Controls.Add(Me.txt_栄養_栄養状態)
        Me.gbその他の項目.Controls.Add(Me.lbl_栄養_留意点)
        Me.gbその他の項目.Controls.Add(Me.txt_栄養_留意点)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_尿失禁)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_転倒骨折)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_移動能力低下)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_褥瘡)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_心肺機能低下)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_閉じこもり)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_意欲低下)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_徘徊)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_低栄養)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_摂食嚥下機能低下)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_脱水)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_易感染症)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_がん等による疼痛)
        Me.gbその他の項目.Controls.Add(Me.chk_対処方針_その他)
        Me.gbその他の項目.Controls.Add(Me.lbl_対処方針_その他内容)
        Me.gbその他の項目.Controls.Add(Me.txt_対処方針_その他内容)
        Me.gbその他の項目.Controls.Add(Me.lbl_対処方針_文章)
        Me.gbその他の項目.Controls.Add(Me.txt_対処方針_文章)
        Me.gbその他の項目.Controls.Add(Me.lbl_改善の見通し)
        Me.gbその他の項目.Controls.Add(Me.txt_改善の見通し)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_訪問診療)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_訪問看護)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_訪問リハビリ)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_通所リハ)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_短期入所療養介護)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_訪問歯科診療)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_訪問歯科衛生指導)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_訪問薬剤管理指導)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_栄養食事指導)
        Me.gbその他の項目.Controls.Add(Me.chk_医学的管理_その他)
        Me.gbその他の項目.Controls.Add(Me.lbl_医学的管理_その他_内容)
        Me.gbその他の項目.Controls.Add(Me.txt_医学的管理_その他_内容)
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 1876)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 558)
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
        'chk_看護有
        '
        Me.chk_看護有.Location = New System.Drawing.Point(336, 20)
        Me.chk_看護有.Name = "chk_看護有"
        Me.chk_看護有.Size = New System.Drawing.Size(160, 22)
        Me.chk_看護有.Text = "看護有"
        Me.chk_看護有.UseVisualStyleBackColor = True
        Me.chk_看護有.Tag = "看護有,bit"
        '
        'lbl_看護回数
        '
        Me.lbl_看護回数.Location = New System.Drawing.Point(504, 20)
        Me.lbl_看護回数.Name = "lbl_看護回数"
        Me.lbl_看護回数.Size = New System.Drawing.Size(160, 20)
        Me.lbl_看護回数.Text = "看護回数"
        '
        'txt_看護回数
        '
        Me.txt_看護回数.Location = New System.Drawing.Point(672, 20)
        Me.txt_看護回数.Name = "txt_看護回数"
        Me.txt_看護回数.Size = New System.Drawing.Size(260, 24)
        Me.txt_看護回数.Tag = "看護回数,varchar"
        '
        'chk_必要度_自立
        '
        Me.chk_必要度_自立.Location = New System.Drawing.Point(10, 50)
        Me.chk_必要度_自立.Name = "chk_必要度_自立"
        Me.chk_必要度_自立.Size = New System.Drawing.Size(160, 22)
        Me.chk_必要度_自立.Text = "必要度_自立"
        Me.chk_必要度_自立.UseVisualStyleBackColor = True
        Me.chk_必要度_自立.Tag = "必要度_自立,bit"
        '
        'chk_必要度_見守り
        '
        Me.chk_必要度_見守り.Location = New System.Drawing.Point(178, 50)
        Me.chk_必要度_見守り.Name = "chk_必要度_見守り"
        Me.chk_必要度_見守り.Size = New System.Drawing.Size(160, 22)
        Me.chk_必要度_見守り.Text = "必要度_見守り"
        Me.chk_必要度_見守り.UseVisualStyleBackColor = True
        Me.chk_必要度_見守り.Tag = "必要度_見守り,bit"
        '
        'chk_必要度_介助
        '
        Me.chk_必要度_介助.Location = New System.Drawing.Point(346, 50)
        Me.chk_必要度_介助.Name = "chk_必要度_介助"
        Me.chk_必要度_介助.Size = New System.Drawing.Size(160, 22)
        Me.chk_必要度_介助.Text = "必要度_介助"
        Me.chk_必要度_介助.UseVisualStyleBackColor = True
        Me.chk_必要度_介助.Tag = "必要度_介助,bit"
        '
        'chk_必要度_その他
        '
        Me.chk_必要度_その他.Location = New System.Drawing.Point(514, 50)
        Me.chk_必要度_その他.Name = "chk_必要度_その他"
        Me.chk_必要度_その他.Size = New System.Drawing.Size(160, 22)
        Me.chk_必要度_その他.Text = "必要度_その他"
        Me.chk_必要度_その他.UseVisualStyleBackColor = True
        Me.chk_必要度_その他.Tag = "必要度_その他,bit"
        '
        'lbl_必要度_その他_内容
        '
        Me.lbl_必要度_その他_内容.Location = New System.Drawing.Point(682, 50)
        Me.lbl_必要度_その他_内容.Name = "lbl_必要度_その他_内容"
        Me.lbl_必要度_その他_内容.Size = New System.Drawing.Size(160, 20)
        Me.lbl_必要度_その他_内容.Text = "必要度_その他_内容"
        '
        'txt_必要度_その他_内容
        '
        Me.txt_必要度_その他_内容.Location = New System.Drawing.Point(10, 78)
        Me.txt_必要度_その他_内容.Name = "txt_必要度_その他_内容"
        Me.txt_必要度_その他_内容.Size = New System.Drawing.Size(260, 24)
        Me.txt_必要度_その他_内容.Tag = "必要度_その他_内容,varchar"
        '
        'chk_介助_食事
        '
        Me.chk_介助_食事.Location = New System.Drawing.Point(278, 78)
        Me.chk_介助_食事.Name = "chk_介助_食事"
        Me.chk_介助_食事.Size = New System.Drawing.Size(160, 22)
        Me.chk_介助_食事.Text = "介助_食事"
        Me.chk_介助_食事.UseVisualStyleBackColor = True
        Me.chk_介助_食事.Tag = "介助_食事,bit"
        '
        'chk_介助_排泄
        '
        Me.chk_介助_排泄.Location = New System.Drawing.Point(446, 78)
        Me.chk_介助_排泄.Name = "chk_介助_排泄"
        Me.chk_介助_排泄.Size = New System.Drawing.Size(160, 22)
        Me.chk_介助_排泄.Text = "介助_排泄"
        Me.chk_介助_排泄.UseVisualStyleBackColor = True
        Me.chk_介助_排泄.Tag = "介助_排泄,bit"
        '
        'chk_介助_起居
        '
        Me.chk_介助_起居.Location = New System.Drawing.Point(614, 78)
        Me.chk_介助_起居.Name = "chk_介助_起居"
        Me.chk_介助_起居.Size = New System.Drawing.Size(160, 22)
        Me.chk_介助_起居.Text = "介助_起居"
        Me.chk_介助_起居.UseVisualStyleBackColor = True
        Me.chk_介助_起居.Tag = "介助_起居,bit"
        '
        'chk_介助_入浴
        '
        Me.chk_介助_入浴.Location = New System.Drawing.Point(782, 78)
        Me.chk_介助_入浴.Name = "chk_介助_入浴"
        Me.chk_介助_入浴.Size = New System.Drawing.Size(160, 22)
        Me.chk_介助_入浴.Text = "介助_入浴"
        Me.chk_介助_入浴.UseVisualStyleBackColor = True
        Me.chk_介助_入浴.Tag = "介助_入浴,bit"
        '
        'chk_介助_歩行
        '
        Me.chk_介助_歩行.Location = New System.Drawing.Point(10, 108)
        Me.chk_介助_歩行.Name = "chk_介助_歩行"
        Me.chk_介助_歩行.Size = New System.Drawing.Size(160, 22)
        Me.chk_介助_歩行.Text = "介助_歩行"
        Me.chk_介助_歩行.UseVisualStyleBackColor = True
        Me.chk_介助_歩行.Tag = "介助_歩行,bit"
        '
        'lbl_緊急時連絡先
        '
        Me.lbl_緊急時連絡先.Location = New System.Drawing.Point(178, 108)
        Me.lbl_緊急時連絡先.Name = "lbl_緊急時連絡先"
        Me.lbl_緊急時連絡先.Size = New System.Drawing.Size(160, 20)
        Me.lbl_緊急時連絡先.Text = "緊急時連絡先"
        '
        'txt_緊急時連絡先
        '
        Me.txt_緊急時連絡先.Location = New System.Drawing.Point(346, 108)
        Me.txt_緊急時連絡先.Name = "txt_緊急時連絡先"
        Me.txt_緊急時連絡先.Size = New System.Drawing.Size(260, 24)
        Me.txt_緊急時連絡先.Tag = "緊急時連絡先,varchar"
        '
        'lbl_不在時対処法
        '
        Me.lbl_不在時対処法.Location = New System.Drawing.Point(614, 108)
        Me.lbl_不在時対処法.Name = "lbl_不在時対処法"
        Me.lbl_不在時対処法.Size = New System.Drawing.Size(160, 20)
        Me.lbl_不在時対処法.Text = "不在時対処法"
        '
        'txt_不在時対処法
        '
        Me.txt_不在時対処法.Location = New System.Drawing.Point(10, 138)
        Me.txt_不在時対処法.Name = "txt_不在時対処法"
        Me.txt_不在時対処法.Size = New System.Drawing.Size(260, 24)
        Me.txt_不在時対処法.Tag = "不在時対処法,varchar"
        '
        'lbl_病院名
        '
        Me.lbl_病院名.Location = New System.Drawing.Point(278, 138)
        Me.lbl_病院名.Name = "lbl_病院名"
        Me.lbl_病院名.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院名.Text = "病院名"
        '
        'txt_病院名
        '
        Me.txt_病院名.Location = New System.Drawing.Point(446, 138)
        Me.txt_病院名.Name = "txt_病院名"
        Me.txt_病院名.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院名.Tag = "病院名,varchar"
        '
        'lbl_病院住所_郵便番号
        '
        Me.lbl_病院住所_郵便番号.Location = New System.Drawing.Point(714, 138)
        Me.lbl_病院住所_郵便番号.Name = "lbl_病院住所_郵便番号"
        Me.lbl_病院住所_郵便番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_郵便番号.Text = "病院住所_郵便番号"
        '
        'txt_病院住所_郵便番号
        '
        Me.txt_病院住所_郵便番号.Location = New System.Drawing.Point(10, 168)
        Me.txt_病院住所_郵便番号.Name = "txt_病院住所_郵便番号"
        Me.txt_病院住所_郵便番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_郵便番号.Tag = "病院住所_郵便番号,varchar"
        '
        'lbl_病院住所_都道府県
        '
        Me.lbl_病院住所_都道府県.Location = New System.Drawing.Point(278, 168)
        Me.lbl_病院住所_都道府県.Name = "lbl_病院住所_都道府県"
        Me.lbl_病院住所_都道府県.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_都道府県.Text = "病院住所_都道府県"
        '
        'txt_病院住所_都道府県
        '
        Me.txt_病院住所_都道府県.Location = New System.Drawing.Point(446, 168)
        Me.txt_病院住所_都道府県.Name = "txt_病院住所_都道府県"
        Me.txt_病院住所_都道府県.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_都道府県.Tag = "病院住所_都道府県,varchar"
        '
        'lbl_病院住所_市区町村
        '
        Me.lbl_病院住所_市区町村.Location = New System.Drawing.Point(714, 168)
        Me.lbl_病院住所_市区町村.Name = "lbl_病院住所_市区町村"
        Me.lbl_病院住所_市区町村.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_市区町村.Text = "病院住所_市区町村"
        '
        'txt_病院住所_市区町村
        '
        Me.txt_病院住所_市区町村.Location = New System.Drawing.Point(10, 198)
        Me.txt_病院住所_市区町村.Name = "txt_病院住所_市区町村"
        Me.txt_病院住所_市区町村.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_市区町村.Tag = "病院住所_市区町村,varchar"
        '
        'lbl_病院住所_その他
        '
        Me.lbl_病院住所_その他.Location = New System.Drawing.Point(278, 198)
        Me.lbl_病院住所_その他.Name = "lbl_病院住所_その他"
        Me.lbl_病院住所_その他.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院住所_その他.Text = "病院住所_その他"
        '
        'txt_病院住所_その他
        '
        Me.txt_病院住所_その他.Location = New System.Drawing.Point(446, 198)
        Me.txt_病院住所_その他.Name = "txt_病院住所_その他"
        Me.txt_病院住所_その他.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院住所_その他.Tag = "病院住所_その他,varchar"
        '
        'lbl_病院TEL
        '
        Me.lbl_病院TEL.Location = New System.Drawing.Point(714, 198)
        Me.lbl_病院TEL.Name = "lbl_病院TEL"
        Me.lbl_病院TEL.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院TEL.Text = "病院TEL"
        '
        'txt_病院TEL
        '
        Me.txt_病院TEL.Location = New System.Drawing.Point(10, 228)
        Me.txt_病院TEL.Name = "txt_病院TEL"
        Me.txt_病院TEL.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院TEL.Tag = "病院TEL,varchar"
        '
        'lbl_病院FAX
        '
        Me.lbl_病院FAX.Location = New System.Drawing.Point(278, 228)
        Me.lbl_病院FAX.Name = "lbl_病院FAX"
        Me.lbl_病院FAX.Size = New System.Drawing.Size(160, 20)
        Me.lbl_病院FAX.Text = "病院FAX"
        '
        'txt_病院FAX
        '
        Me.txt_病院FAX.Location = New System.Drawing.Point(446, 228)
        Me.txt_病院FAX.Name = "txt_病院FAX"
        Me.txt_病院FAX.Size = New System.Drawing.Size(260, 24)
        Me.txt_病院FAX.Tag = "病院FAX,varchar"
        '
        'lbl_移動_屋外歩行
        '
        Me.lbl_移動_屋外歩行.Location = New System.Drawing.Point(714, 228)
        Me.lbl_移動_屋外歩行.Name = "lbl_移動_屋外歩行"
        Me.lbl_移動_屋外歩行.Size = New System.Drawing.Size(160, 20)
        Me.lbl_移動_屋外歩行.Text = "移動_屋外歩行"
        '
        'txt_移動_屋外歩行
        '
        Me.txt_移動_屋外歩行.Location = New System.Drawing.Point(10, 258)
        Me.txt_移動_屋外歩行.Name = "txt_移動_屋外歩行"
        Me.txt_移動_屋外歩行.Size = New System.Drawing.Size(260, 24)
        Me.txt_移動_屋外歩行.Tag = "移動_屋外歩行,varchar"
        '
        'lbl_移動_車いすの使用
        '
        Me.lbl_移動_車いすの使用.Location = New System.Drawing.Point(278, 258)
        Me.lbl_移動_車いすの使用.Name = "lbl_移動_車いすの使用"
        Me.lbl_移動_車いすの使用.Size = New System.Drawing.Size(160, 20)
        Me.lbl_移動_車いすの使用.Text = "移動_車いすの使用"
        '
        'txt_移動_車いすの使用
        '
        Me.txt_移動_車いすの使用.Location = New System.Drawing.Point(446, 258)
        Me.txt_移動_車いすの使用.Name = "txt_移動_車いすの使用"
        Me.txt_移動_車いすの使用.Size = New System.Drawing.Size(260, 24)
        Me.txt_移動_車いすの使用.Tag = "移動_車いすの使用,varchar"
        '
        'chk_移動_装具使用_ない
        '
        Me.chk_移動_装具使用_ない.Location = New System.Drawing.Point(714, 258)
        Me.chk_移動_装具使用_ない.Name = "chk_移動_装具使用_ない"
        Me.chk_移動_装具使用_ない.Size = New System.Drawing.Size(160, 22)
        Me.chk_移動_装具使用_ない.Text = "移動_装具使用_ない"
        Me.chk_移動_装具使用_ない.UseVisualStyleBackColor = True
        Me.chk_移動_装具使用_ない.Tag = "移動_装具使用_ない,bit"
        '
        'chk_移動_装具使用_屋外
        '
        Me.chk_移動_装具使用_屋外.Location = New System.Drawing.Point(10, 288)
        Me.chk_移動_装具使用_屋外.Name = "chk_移動_装具使用_屋外"
        Me.chk_移動_装具使用_屋外.Size = New System.Drawing.Size(160, 22)
        Me.chk_移動_装具使用_屋外.Text = "移動_装具使用_屋外"
        Me.chk_移動_装具使用_屋外.UseVisualStyleBackColor = True
        Me.chk_移動_装具使用_屋外.Tag = "移動_装具使用_屋外,bit"
        '
        'chk_移動_装具使用_屋内
        '
        Me.chk_移動_装具使用_屋内.Location = New System.Drawing.Point(178, 288)
        Me.chk_移動_装具使用_屋内.Name = "chk_移動_装具使用_屋内"
        Me.chk_移動_装具使用_屋内.Size = New System.Drawing.Size(160, 22)
        Me.chk_移動_装具使用_屋内.Text = "移動_装具使用_屋内"
        Me.chk_移動_装具使用_屋内.UseVisualStyleBackColor = True
        Me.chk_移動_装具使用_屋内.Tag = "移動_装具使用_屋内,bit"
        '
        'lbl_栄養_食事行為
        '
        Me.lbl_栄養_食事行為.Location = New System.Drawing.Point(346, 288)
        Me.lbl_栄養_食事行為.Name = "lbl_栄養_食事行為"
        Me.lbl_栄養_食事行為.Size = New System.Drawing.Size(160, 20)
        Me.lbl_栄養_食事行為.Text = "栄養_食事行為"
        '
        'txt_栄養_食事行為
        '
        Me.txt_栄養_食事行為.Location = New System.Drawing.Point(514, 288)
        Me.txt_栄養_食事行為.Name = "txt_栄養_食事行為"
        Me.txt_栄養_食事行為.Size = New System.Drawing.Size(260, 24)
        Me.txt_栄養_食事行為.Tag = "栄養_食事行為,varchar"
        '
        'lbl_栄養_栄養状態
        '
        Me.lbl_栄養_栄養状態.Location = New System.Drawing.Point(782, 288)
        Me.lbl_栄養_栄養状態.Name = "lbl_栄養_栄養状態"
        Me.lbl_栄養_栄養状態.Size = New System.Drawing.Size(160, 20)
        Me.lbl_栄養_栄養状態.Text = "栄養_栄養状態"
        '
        'txt_栄養_栄養状態
        '
        Me.txt_栄養_栄養状態.Location = New System.Drawing.Point(10, 318)
        Me.txt_栄養_栄養状態.Name = "txt_栄養_栄養状態"
        Me.txt_栄養_栄養状態.Size = New System.Drawing.Size(260, 24)
        Me.txt_栄養_栄養状態.Tag = "栄養_栄養状態,varchar"
        '
        'lbl_栄養_留意点
        '
        Me.lbl_栄養_留意点.Location = New System.Drawing.Point(278, 318)
        Me.lbl_栄養_留意点.Name = "lbl_栄養_留意点"
        Me.lbl_栄養_留意点.Size = New System.Drawing.Size(160, 20)
        Me.lbl_栄養_留意点.Text = "栄養_留意点"
        '
        'txt_栄養_留意点
        '
        Me.txt_栄養_留意点.Location = New System.Drawing.Point(446, 318)
        Me.txt_栄養_留意点.Name = "txt_栄養_留意点"
        Me.txt_栄養_留意点.Size = New System.Drawing.Size(260, 24)
        Me.txt_栄養_留意点.Tag = "栄養_留意点,varchar"
        '
        'chk_対処方針_尿失禁
        '
        Me.chk_対処方針_尿失禁.Location = New System.Drawing.Point(714, 318)
        Me.chk_対処方針_尿失禁.Name = "chk_対処方針_尿失禁"
        Me.chk_対処方針_尿失禁.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_尿失禁.Text = "対処方針_尿失禁"
        Me.chk_対処方針_尿失禁.UseVisualStyleBackColor = True
        Me.chk_対処方針_尿失禁.Tag = "対処方針_尿失禁,bit"
        '
        'chk_対処方針_転倒骨折
        '
        Me.chk_対処方針_転倒骨折.Location = New System.Drawing.Point(10, 348)
        Me.chk_対処方針_転倒骨折.Name = "chk_対処方針_転倒骨折"
        Me.chk_対処方針_転倒骨折.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_転倒骨折.Text = "対処方針_転倒骨折"
        Me.chk_対処方針_転倒骨折.UseVisualStyleBackColor = True
        Me.chk_対処方針_転倒骨折.Tag = "対処方針_転倒骨折,bit"
        '
        'chk_対処方針_移動能力低下
        '
        Me.chk_対処方針_移動能力低下.Location = New System.Drawing.Point(178, 348)
        Me.chk_対処方針_移動能力低下.Name = "chk_対処方針_移動能力低下"
        Me.chk_対処方針_移動能力低下.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_移動能力低下.Text = "対処方針_移動能力低下"
        Me.chk_対処方針_移動能力低下.UseVisualStyleBackColor = True
        Me.chk_対処方針_移動能力低下.Tag = "対処方針_移動能力低下,bit"
        '
        'chk_対処方針_褥瘡
        '
        Me.chk_対処方針_褥瘡.Location = New System.Drawing.Point(346, 348)
        Me.chk_対処方針_褥瘡.Name = "chk_対処方針_褥瘡"
        Me.chk_対処方針_褥瘡.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_褥瘡.Text = "対処方針_褥瘡"
        Me.chk_対処方針_褥瘡.UseVisualStyleBackColor = True
        Me.chk_対処方針_褥瘡.Tag = "対処方針_褥瘡,bit"
        '
        'chk_対処方針_心肺機能低下
        '
        Me.chk_対処方針_心肺機能低下.Location = New System.Drawing.Point(514, 348)
        Me.chk_対処方針_心肺機能低下.Name = "chk_対処方針_心肺機能低下"
        Me.chk_対処方針_心肺機能低下.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_心肺機能低下.Text = "対処方針_心肺機能低下"
        Me.chk_対処方針_心肺機能低下.UseVisualStyleBackColor = True
        Me.chk_対処方針_心肺機能低下.Tag = "対処方針_心肺機能低下,bit"
        '
        'chk_対処方針_閉じこもり
        '
        Me.chk_対処方針_閉じこもり.Location = New System.Drawing.Point(682, 348)
        Me.chk_対処方針_閉じこもり.Name = "chk_対処方針_閉じこもり"
        Me.chk_対処方針_閉じこもり.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_閉じこもり.Text = "対処方針_閉じこもり"
        Me.chk_対処方針_閉じこもり.UseVisualStyleBackColor = True
        Me.chk_対処方針_閉じこもり.Tag = "対処方針_閉じこもり,bit"
        '
        'chk_対処方針_意欲低下
        '
        Me.chk_対処方針_意欲低下.Location = New System.Drawing.Point(10, 376)
        Me.chk_対処方針_意欲低下.Name = "chk_対処方針_意欲低下"
        Me.chk_対処方針_意欲低下.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_意欲低下.Text = "対処方針_意欲低下"
        Me.chk_対処方針_意欲低下.UseVisualStyleBackColor = True
        Me.chk_対処方針_意欲低下.Tag = "対処方針_意欲低下,bit"
        '
        'chk_対処方針_徘徊
        '
        Me.chk_対処方針_徘徊.Location = New System.Drawing.Point(178, 376)
        Me.chk_対処方針_徘徊.Name = "chk_対処方針_徘徊"
        Me.chk_対処方針_徘徊.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_徘徊.Text = "対処方針_徘徊"
        Me.chk_対処方針_徘徊.UseVisualStyleBackColor = True
        Me.chk_対処方針_徘徊.Tag = "対処方針_徘徊,bit"
        '
        'chk_対処方針_低栄養
        '
        Me.chk_対処方針_低栄養.Location = New System.Drawing.Point(346, 376)
        Me.chk_対処方針_低栄養.Name = "chk_対処方針_低栄養"
        Me.chk_対処方針_低栄養.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_低栄養.Text = "対処方針_低栄養"
        Me.chk_対処方針_低栄養.UseVisualStyleBackColor = True
        Me.chk_対処方針_低栄養.Tag = "対処方針_低栄養,bit"
        '
        'chk_対処方針_摂食嚥下機能低下
        '
        Me.chk_対処方針_摂食嚥下機能低下.Location = New System.Drawing.Point(514, 376)
        Me.chk_対処方針_摂食嚥下機能低下.Name = "chk_対処方針_摂食嚥下機能低下"
        Me.chk_対処方針_摂食嚥下機能低下.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_摂食嚥下機能低下.Text = "対処方針_摂食嚥下機能低下"
        Me.chk_対処方針_摂食嚥下機能低下.UseVisualStyleBackColor = True
        Me.chk_対処方針_摂食嚥下機能低下.Tag = "対処方針_摂食嚥下機能低下,bit"
        '
        'chk_対処方針_脱水
        '
        Me.chk_対処方針_脱水.Location = New System.Drawing.Point(682, 376)
        Me.chk_対処方針_脱水.Name = "chk_対処方針_脱水"
        Me.chk_対処方針_脱水.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_脱水.Text = "対処方針_脱水"
        Me.chk_対処方針_脱水.UseVisualStyleBackColor = True
        Me.chk_対処方針_脱水.Tag = "対処方針_脱水,bit"
        '
        'chk_対処方針_易感染症
        '
        Me.chk_対処方針_易感染症.Location = New System.Drawing.Point(10, 404)
        Me.chk_対処方針_易感染症.Name = "chk_対処方針_易感染症"
        Me.chk_対処方針_易感染症.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_易感染症.Text = "対処方針_易感染症"
        Me.chk_対処方針_易感染症.UseVisualStyleBackColor = True
        Me.chk_対処方針_易感染症.Tag = "対処方針_易感染症,bit"
        '
        'chk_対処方針_がん等による疼痛
        '
        Me.chk_対処方針_がん等による疼痛.Location = New System.Drawing.Point(178, 404)
        Me.chk_対処方針_がん等による疼痛.Name = "chk_対処方針_がん等による疼痛"
        Me.chk_対処方針_がん等による疼痛.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_がん等による疼痛.Text = "対処方針_がん等による疼痛"
        Me.chk_対処方針_がん等による疼痛.UseVisualStyleBackColor = True
        Me.chk_対処方針_がん等による疼痛.Tag = "対処方針_がん等による疼痛,bit"
        '
        'chk_対処方針_その他
        '
        Me.chk_対処方針_その他.Location = New System.Drawing.Point(346, 404)
        Me.chk_対処方針_その他.Name = "chk_対処方針_その他"
        Me.chk_対処方針_その他.Size = New System.Drawing.Size(160, 22)
        Me.chk_対処方針_その他.Text = "対処方針_その他"
        Me.chk_対処方針_その他.UseVisualStyleBackColor = True
        Me.chk_対処方針_その他.Tag = "対処方針_その他,bit"
        '
        'lbl_対処方針_その他内容
        '
        Me.lbl_対処方針_その他内容.Location = New System.Drawing.Point(514, 404)
        Me.lbl_対処方針_その他内容.Name = "lbl_対処方針_その他内容"
        Me.lbl_対処方針_その他内容.Size = New System.Drawing.Size(160, 20)
        Me.lbl_対処方針_その他内容.Text = "対処方針_その他内容"
        '
        'txt_対処方針_その他内容
        '
        Me.txt_対処方針_その他内容.Location = New System.Drawing.Point(682, 404)
        Me.txt_対処方針_その他内容.Name = "txt_対処方針_その他内容"
        Me.txt_対処方針_その他内容.Size = New System.Drawing.Size(260, 24)
        Me.txt_対処方針_その他内容.Tag = "対処方針_その他内容,varchar"
        '
        'lbl_対処方針_文章
        '
        Me.lbl_対処方針_文章.Location = New System.Drawing.Point(10, 434)
        Me.lbl_対処方針_文章.Name = "lbl_対処方針_文章"
        Me.lbl_対処方針_文章.Size = New System.Drawing.Size(160, 20)
        Me.lbl_対処方針_文章.Text = "対処方針_文章"
        '
        'txt_対処方針_文章
        '
        Me.txt_対処方針_文章.Location = New System.Drawing.Point(178, 434)
        Me.txt_対処方針_文章.Name = "txt_対処方針_文章"
        Me.txt_対処方針_文章.Size = New System.Drawing.Size(260, 24)
        Me.txt_対処方針_文章.Tag = "対処方針_文章,varchar"
        '
        'lbl_改善の見通し
        '
        Me.lbl_改善の見通し.Location = New System.Drawing.Point(446, 434)
        Me.lbl_改善の見通し.Name = "lbl_改善の見通し"
        Me.lbl_改善の見通し.Size = New System.Drawing.Size(160, 20)
        Me.lbl_改善の見通し.Text = "改善の見通し"
        '
        'txt_改善の見通し
        '
        Me.txt_改善の見通し.Location = New System.Drawing.Point(614, 434)
        Me.txt_改善の見通し.Name = "txt_改善の見通し"
        Me.txt_改善の見通し.Size = New System.Drawing.Size(260, 24)
        Me.txt_改善の見通し.Tag = "改善の見通し,varchar"
        '
        'chk_医学的管理_訪問診療
        '
        Me.chk_医学的管理_訪問診療.Location = New System.Drawing.Point(10, 464)
        Me.chk_医学的管理_訪問診療.Name = "chk_医学的管理_訪問診療"
        Me.chk_医学的管理_訪問診療.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_訪問診療.Text = "医学的管理_訪問診療"
        Me.chk_医学的管理_訪問診療.UseVisualStyleBackColor = True
        Me.chk_医学的管理_訪問診療.Tag = "医学的管理_訪問診療,bit"
        '
        'chk_医学的管理_訪問看護
        '
        Me.chk_医学的管理_訪問看護.Location = New System.Drawing.Point(178, 464)
        Me.chk_医学的管理_訪問看護.Name = "chk_医学的管理_訪問看護"
        Me.chk_医学的管理_訪問看護.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_訪問看護.Text = "医学的管理_訪問看護"
        Me.chk_医学的管理_訪問看護.UseVisualStyleBackColor = True
        Me.chk_医学的管理_訪問看護.Tag = "医学的管理_訪問看護,bit"
        '
        'chk_医学的管理_訪問リハビリ
        '
        Me.chk_医学的管理_訪問リハビリ.Location = New System.Drawing.Point(346, 464)
        Me.chk_医学的管理_訪問リハビリ.Name = "chk_医学的管理_訪問リハビリ"
        Me.chk_医学的管理_訪問リハビリ.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_訪問リハビリ.Text = "医学的管理_訪問リハビリ"
        Me.chk_医学的管理_訪問リハビリ.UseVisualStyleBackColor = True
        Me.chk_医学的管理_訪問リハビリ.Tag = "医学的管理_訪問リハビリ,bit"
        '
        'chk_医学的管理_通所リハ
        '
        Me.chk_医学的管理_通所リハ.Location = New System.Drawing.Point(514, 464)
        Me.chk_医学的管理_通所リハ.Name = "chk_医学的管理_通所リハ"
        Me.chk_医学的管理_通所リハ.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_通所リハ.Text = "医学的管理_通所リハ"
        Me.chk_医学的管理_通所リハ.UseVisualStyleBackColor = True
        Me.chk_医学的管理_通所リハ.Tag = "医学的管理_通所リハ,bit"
        '
        'chk_医学的管理_短期入所療養介護
        '
        Me.chk_医学的管理_短期入所療養介護.Location = New System.Drawing.Point(682, 464)
        Me.chk_医学的管理_短期入所療養介護.Name = "chk_医学的管理_短期入所療養介護"
        Me.chk_医学的管理_短期入所療養介護.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_短期入所療養介護.Text = "医学的管理_短期入所療養介護"
        Me.chk_医学的管理_短期入所療養介護.UseVisualStyleBackColor = True
        Me.chk_医学的管理_短期入所療養介護.Tag = "医学的管理_短期入所療養介護,bit"
        '
        'chk_医学的管理_訪問歯科診療
        '
        Me.chk_医学的管理_訪問歯科診療.Location = New System.Drawing.Point(10, 492)
        Me.chk_医学的管理_訪問歯科診療.Name = "chk_医学的管理_訪問歯科診療"
        Me.chk_医学的管理_訪問歯科診療.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_訪問歯科診療.Text = "医学的管理_訪問歯科診療"
        Me.chk_医学的管理_訪問歯科診療.UseVisualStyleBackColor = True
        Me.chk_医学的管理_訪問歯科診療.Tag = "医学的管理_訪問歯科診療,bit"
        '
        'chk_医学的管理_訪問歯科衛生指導
        '
        Me.chk_医学的管理_訪問歯科衛生指導.Location = New System.Drawing.Point(178, 492)
        Me.chk_医学的管理_訪問歯科衛生指導.Name = "chk_医学的管理_訪問歯科衛生指導"
        Me.chk_医学的管理_訪問歯科衛生指導.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_訪問歯科衛生指導.Text = "医学的管理_訪問歯科衛生指導"
        Me.chk_医学的管理_訪問歯科衛生指導.UseVisualStyleBackColor = True
        Me.chk_医学的管理_訪問歯科衛生指導.Tag = "医学的管理_訪問歯科衛生指導,bit"
        '
        'chk_医学的管理_訪問薬剤管理指導
        '
        Me.chk_医学的管理_訪問薬剤管理指導.Location = New System.Drawing.Point(346, 492)
        Me.chk_医学的管理_訪問薬剤管理指導.Name = "chk_医学的管理_訪問薬剤管理指導"
        Me.chk_医学的管理_訪問薬剤管理指導.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_訪問薬剤管理指導.Text = "医学的管理_訪問薬剤管理指導"
        Me.chk_医学的管理_訪問薬剤管理指導.UseVisualStyleBackColor = True
        Me.chk_医学的管理_訪問薬剤管理指導.Tag = "医学的管理_訪問薬剤管理指導,bit"
        '
        'chk_医学的管理_栄養食事指導
        '
        Me.chk_医学的管理_栄養食事指導.Location = New System.Drawing.Point(514, 492)
        Me.chk_医学的管理_栄養食事指導.Name = "chk_医学的管理_栄養食事指導"
        Me.chk_医学的管理_栄養食事指導.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_栄養食事指導.Text = "医学的管理_栄養食事指導"
        Me.chk_医学的管理_栄養食事指導.UseVisualStyleBackColor = True
        Me.chk_医学的管理_栄養食事指導.Tag = "医学的管理_栄養食事指導,bit"
        '
        'chk_医学的管理_その他
        '
        Me.chk_医学的管理_その他.Location = New System.Drawing.Point(682, 492)
        Me.chk_医学的管理_その他.Name = "chk_医学的管理_その他"
        Me.chk_医学的管理_その他.Size = New System.Drawing.Size(160, 22)
        Me.chk_医学的管理_その他.Text = "医学的管理_その他"
        Me.chk_医学的管理_その他.UseVisualStyleBackColor = True
        Me.chk_医学的管理_その他.Tag = "医学的管理_その他,bit"
        '
        'lbl_医学的管理_その他_内容
        '
        Me.lbl_医学的管理_その他_内容.Location = New System.Drawing.Point(10, 520)
        Me.lbl_医学的管理_その他_内容.Name = "lbl_医学的管理_その他_内容"
        Me.lbl_医学的管理_その他_内容.Size = New System.Drawing.Size(160, 20)
        Me.lbl_医学的管理_その他_内容.Text = "医学的管理_その他_内容"
        '
        'txt_医学的管理_その他_内容
        '
        Me.txt_医学的管理_その他_内容.Location = New System.Drawing.Point(178, 520)
        Me.txt_医学的管理_その他_内容.Name = "txt_医学的管理_その他_内容"
        Me.txt_医学的管理_その他_内容.Size = New System.Drawing.Size(260, 24)
        Me.txt_医学的管理_その他_内容.Tag = "医学的管理_その他_内容,varchar"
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
        'f居宅療養管理指導計画書_在宅医療計画書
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
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.My療養管理_医師向け_計画書PageButton1)
        Me.Controls.Add(Me.btn切り替え)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.gb3)
        Me.Controls.Add(Me.gb5)
        Me.Controls.Add(Me.gb4)
        Me.Controls.Add(Me.gb7)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.gb8)
        Me.Controls.Add(Me.gb10)
        Me.Controls.Add(Me.gb11)
        Me.Controls.Add(Me.gb12)
        Me.Controls.Add(Me.gb13)
        Me.Controls.Add(Me.gb14)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Cmb要介護度)
        Me.Controls.Add(Me.Date有効FROM)
        Me.Controls.Add(Me.Date有効TO)
        Me.Controls.Add(Me.cmb医師名)
        Me.Controls.Add(Me.gbその他の項目)
        Me.Name = "f居宅療養管理指導計画書_在宅医療計画書"
        Me.Text = "在宅医療計画書"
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
        Me.gb14.ResumeLayout(False)
        Me.gb11.ResumeLayout(False)
        Me.gb10.ResumeLayout(False)
        Me.gb10_5.ResumeLayout(False)
        Me.gb10_4.ResumeLayout(False)
        Me.gb10_3.ResumeLayout(False)
        Me.gb10_2.ResumeLayout(False)
        Me.gb10_1.ResumeLayout(False)
        Me.gb8.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.gb7.ResumeLayout(False)
        Me.gb4.ResumeLayout(False)
        Me.gb5.ResumeLayout(False)
        Me.gb3.ResumeLayout(False)
        Me.gb1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My療養管理_医師向け_計画書PageButton1 As FirstCareV5.My療養管理_医師向け_計画書PageButton
    Friend WithEvents btn切り替え As FirstCareV5.MyButton
    Friend WithEvents tb1 As FirstCareV5.TransTextbox
    Friend WithEvents tb2 As FirstCareV5.TransTextbox
    Friend WithEvents tb7 As FirstCareV5.TransTextbox
    Friend WithEvents tb8 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_1 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_2 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_3 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_4 As FirstCareV5.TransTextbox
    Friend WithEvents tb10_5 As FirstCareV5.TransTextbox
    Friend WithEvents tb14 As FirstCareV5.TransTextbox
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb7 As System.Windows.Forms.GroupBox
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb8 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10_5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10 As System.Windows.Forms.GroupBox
    Friend WithEvents gb11 As System.Windows.Forms.GroupBox
    Friend WithEvents gb12 As System.Windows.Forms.GroupBox
    Friend WithEvents gb13 As System.Windows.Forms.GroupBox
    Friend WithEvents gb14 As System.Windows.Forms.GroupBox
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents Date有効FROM As FirstCareV5.MyDate
    Friend WithEvents Date有効TO As FirstCareV5.MyDate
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
    Friend WithEvents rb血圧_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb血圧_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb嚥下_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb嚥下_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb摂食_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb摂食_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_あり As System.Windows.Forms.RadioButton
    Friend WithEvents rb移動_なし As System.Windows.Forms.RadioButton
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
    Friend WithEvents cmb医師名 As System.Windows.Forms.ComboBox
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_作成年月日 As System.Windows.Forms.Label
    Friend WithEvents Date_作成年月日 As FirstCareV5.MyDate
    Friend WithEvents chk_看護有 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_看護回数 As System.Windows.Forms.Label
    Friend WithEvents txt_看護回数 As System.Windows.Forms.TextBox
    Friend WithEvents chk_必要度_自立 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_必要度_見守り As System.Windows.Forms.CheckBox
    Friend WithEvents chk_必要度_介助 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_必要度_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_必要度_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt_必要度_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents chk_介助_食事 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_介助_排泄 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_介助_起居 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_介助_入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_介助_歩行 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_緊急時連絡先 As System.Windows.Forms.Label
    Friend WithEvents txt_緊急時連絡先 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_不在時対処法 As System.Windows.Forms.Label
    Friend WithEvents txt_不在時対処法 As System.Windows.Forms.TextBox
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
    Friend WithEvents lbl_移動_屋外歩行 As System.Windows.Forms.Label
    Friend WithEvents txt_移動_屋外歩行 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_移動_車いすの使用 As System.Windows.Forms.Label
    Friend WithEvents txt_移動_車いすの使用 As System.Windows.Forms.TextBox
    Friend WithEvents chk_移動_装具使用_ない As System.Windows.Forms.CheckBox
    Friend WithEvents chk_移動_装具使用_屋外 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_移動_装具使用_屋内 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_栄養_食事行為 As System.Windows.Forms.Label
    Friend WithEvents txt_栄養_食事行為 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_栄養_栄養状態 As System.Windows.Forms.Label
    Friend WithEvents txt_栄養_栄養状態 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_栄養_留意点 As System.Windows.Forms.Label
    Friend WithEvents txt_栄養_留意点 As System.Windows.Forms.TextBox
    Friend WithEvents chk_対処方針_尿失禁 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_転倒骨折 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_移動能力低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_褥瘡 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_心肺機能低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_閉じこもり As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_意欲低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_徘徊 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_低栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_摂食嚥下機能低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_脱水 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_易感染症 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_がん等による疼痛 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_対処方針_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_対処方針_その他内容 As System.Windows.Forms.Label
    Friend WithEvents txt_対処方針_その他内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_対処方針_文章 As System.Windows.Forms.Label
    Friend WithEvents txt_対処方針_文章 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_改善の見通し As System.Windows.Forms.Label
    Friend WithEvents txt_改善の見通し As System.Windows.Forms.TextBox
    Friend WithEvents chk_医学的管理_訪問診療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_訪問リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_短期入所療養介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_訪問歯科診療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_訪問歯科衛生指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_訪問薬剤管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_栄養食事指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_医学的管理_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_医学的管理_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt_医学的管理_その他_内容 As System.Windows.Forms.TextBox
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
