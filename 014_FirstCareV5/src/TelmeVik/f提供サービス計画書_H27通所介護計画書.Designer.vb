Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_H27通所介護計画書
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
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.cmb通所介護計画書 = New System.Windows.Forms.ComboBox()
        Me.grp作成日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate作成日 = New FirstCareV5.MyDate()
        Me.grp前回作成日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate前回作成日 = New FirstCareV5.MyDate()
        Me.grp計画作成者 = New System.Windows.Forms.GroupBox()
        Me.cmb計画作成者 = New System.Windows.Forms.ComboBox()
        Me.tab通所介護計画書 = New System.Windows.Forms.TabControl()
        Me.tab状況 = New System.Windows.Forms.TabPage()
        Me.grp自宅での活動 = New System.Windows.Forms.GroupBox()
        Me.tb自宅での活動 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbケアの上での医学的リスク = New System.Windows.Forms.TextBox()
        Me.grp健康状態 = New System.Windows.Forms.GroupBox()
        Me.tb健康状態 = New System.Windows.Forms.TextBox()
        Me.grp家族の希望 = New System.Windows.Forms.GroupBox()
        Me.tb家族の希望 = New System.Windows.Forms.TextBox()
        Me.grp本人の希望 = New System.Windows.Forms.GroupBox()
        Me.tb本人の希望 = New System.Windows.Forms.TextBox()
        Me.grp通所介護利用までの経緯 = New System.Windows.Forms.GroupBox()
        Me.tb通所介護利用までの経緯 = New System.Windows.Forms.TextBox()
        Me.grp認知症老人 = New System.Windows.Forms.GroupBox()
        Me.rdoⅣ = New System.Windows.Forms.RadioButton()
        Me.rdoⅢa = New System.Windows.Forms.RadioButton()
        Me.rdoM = New System.Windows.Forms.RadioButton()
        Me.rdoⅢb = New System.Windows.Forms.RadioButton()
        Me.rdoⅡb = New System.Windows.Forms.RadioButton()
        Me.rdoⅡa = New System.Windows.Forms.RadioButton()
        Me.rdoⅠ = New System.Windows.Forms.RadioButton()
        Me.rdo認知症正常 = New System.Windows.Forms.RadioButton()
        Me.grp障害老人 = New System.Windows.Forms.GroupBox()
        Me.rdoC2 = New System.Windows.Forms.RadioButton()
        Me.rdoB2 = New System.Windows.Forms.RadioButton()
        Me.rdoA2 = New System.Windows.Forms.RadioButton()
        Me.rdoC1 = New System.Windows.Forms.RadioButton()
        Me.rdoB1 = New System.Windows.Forms.RadioButton()
        Me.rdoA1 = New System.Windows.Forms.RadioButton()
        Me.rdoJ2 = New System.Windows.Forms.RadioButton()
        Me.rdoJ1 = New System.Windows.Forms.RadioButton()
        Me.rdo障害正常 = New System.Windows.Forms.RadioButton()
        Me.tab利用目標 = New System.Windows.Forms.TabPage()
        Me.grp短期目標 = New System.Windows.Forms.GroupBox()
        Me.tb短期目標 = New System.Windows.Forms.TextBox()
        Me.grp短期達成予定日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate短期達成予定日 = New FirstCareV5.MyDate()
        Me.grp短期設定日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate短期設定日 = New FirstCareV5.MyDate()
        Me.grp長期目標 = New System.Windows.Forms.GroupBox()
        Me.tb長期目標 = New System.Windows.Forms.TextBox()
        Me.grp長期達成予定日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate長期達成予定日 = New FirstCareV5.MyDate()
        Me.grp長期設定日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate長期設定日 = New FirstCareV5.MyDate()
        Me.tabサービス提供内容_1 = New System.Windows.Forms.TabPage()
        Me.lbl提供内容件数 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tlp内容１メニューHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panel提供内容 = New System.Windows.Forms.Panel()
        Me.tableLayoutH27方針 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn上移動 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.btn下移動 = New System.Windows.Forms.Button()
        Me.tabサービス提供内容_2 = New System.Windows.Forms.TabPage()
        Me.lblプログラム件数 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panelプログラム = New System.Windows.Forms.Panel()
        Me.TableLayoutH27プログラム = New System.Windows.Forms.TableLayoutPanel()
        Me.tlp内容２メニューHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn行追加2 = New System.Windows.Forms.Button()
        Me.btn上移動2 = New System.Windows.Forms.Button()
        Me.btn行削除2 = New System.Windows.Forms.Button()
        Me.btn下移動2 = New System.Windows.Forms.Button()
        Me.grp送り = New System.Windows.Forms.GroupBox()
        Me.rdo送り無 = New System.Windows.Forms.RadioButton()
        Me.rdo送り有 = New System.Windows.Forms.RadioButton()
        Me.grp迎え = New System.Windows.Forms.GroupBox()
        Me.rdo迎え無 = New System.Windows.Forms.RadioButton()
        Me.rdo迎え有 = New System.Windows.Forms.RadioButton()
        Me.tab特記事項 = New System.Windows.Forms.TabPage()
        Me.grp特記事項 = New System.Windows.Forms.GroupBox()
        Me.tb特記事項 = New System.Windows.Forms.TextBox()
        Me.tab居宅介護支援事業者 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb居宅介護支援事業者 = New System.Windows.Forms.ComboBox()
        Me.cmb介護支援専門員 = New FirstCareV5.MyHistoryCombo()
        Me.Cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.lbl通所介護計画書 = New System.Windows.Forms.Label()
        Me.grp要介護度 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp共同作成者 = New System.Windows.Forms.GroupBox()
        Me.MyHcmb通所介護共同作成者 = New FirstCareV5.MyHistoryCombo()
        Me.My提供サービス_H27計画書ページ切り替えボタン1 = New FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp作成日.SuspendLayout()
        Me.grp前回作成日.SuspendLayout()
        Me.grp計画作成者.SuspendLayout()
        Me.tab通所介護計画書.SuspendLayout()
        Me.tab状況.SuspendLayout()
        Me.grp自宅での活動.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp健康状態.SuspendLayout()
        Me.grp家族の希望.SuspendLayout()
        Me.grp本人の希望.SuspendLayout()
        Me.grp通所介護利用までの経緯.SuspendLayout()
        Me.grp認知症老人.SuspendLayout()
        Me.grp障害老人.SuspendLayout()
        Me.tab利用目標.SuspendLayout()
        Me.grp短期目標.SuspendLayout()
        Me.grp短期達成予定日.SuspendLayout()
        Me.grp短期設定日.SuspendLayout()
        Me.grp長期目標.SuspendLayout()
        Me.grp長期達成予定日.SuspendLayout()
        Me.grp長期設定日.SuspendLayout()
        Me.tabサービス提供内容_1.SuspendLayout()
        Me.tlp内容１メニューHeader.SuspendLayout()
        Me.panel提供内容.SuspendLayout()
        Me.tabサービス提供内容_2.SuspendLayout()
        Me.Panelプログラム.SuspendLayout()
        Me.tlp内容２メニューHeader.SuspendLayout()
        Me.grp送り.SuspendLayout()
        Me.grp迎え.SuspendLayout()
        Me.tab特記事項.SuspendLayout()
        Me.grp特記事項.SuspendLayout()
        Me.tab居宅介護支援事業者.SuspendLayout()
        Me.grp要介護度.SuspendLayout()
        Me.grp共同作成者.SuspendLayout()
        Me.SuspendLayout()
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
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(730, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 260
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(791, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 260
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(852, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 260
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(925, 45)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 22)
        Me.btn削除.TabIndex = 260
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'cmb通所介護計画書
        '
        Me.cmb通所介護計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb通所介護計画書.FormattingEnabled = True
        Me.cmb通所介護計画書.Location = New System.Drawing.Point(800, 111)
        Me.cmb通所介護計画書.Name = "cmb通所介護計画書"
        Me.cmb通所介護計画書.Size = New System.Drawing.Size(170, 20)
        Me.cmb通所介護計画書.TabIndex = 4
        Me.cmb通所介護計画書.Tag = ""
        '
        'grp作成日
        '
        Me.grp作成日.Controls.Add(Me.SMyDate作成日)
        Me.grp作成日.Location = New System.Drawing.Point(28, 136)
        Me.grp作成日.Name = "grp作成日"
        Me.grp作成日.Size = New System.Drawing.Size(140, 40)
        Me.grp作成日.TabIndex = 264
        Me.grp作成日.TabStop = False
        Me.grp作成日.Text = "作成日"
        '
        'SMyDate作成日
        '
        Me.SMyDate作成日._MyIsReadOnly = False
        Me.SMyDate作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate作成日._MyIsボタン表示 = True
        Me.SMyDate作成日._My日付 = New Date(CType(0, Long))
        Me.SMyDate作成日.BackColor = System.Drawing.Color.White
        Me.SMyDate作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate作成日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate作成日.Name = "SMyDate作成日"
        Me.SMyDate作成日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate作成日.TabIndex = 1
        Me.SMyDate作成日.Tag = "作成日,datetime"
        '
        'grp前回作成日
        '
        Me.grp前回作成日.Controls.Add(Me.SMyDate前回作成日)
        Me.grp前回作成日.Location = New System.Drawing.Point(177, 137)
        Me.grp前回作成日.Name = "grp前回作成日"
        Me.grp前回作成日.Size = New System.Drawing.Size(140, 39)
        Me.grp前回作成日.TabIndex = 265
        Me.grp前回作成日.TabStop = False
        Me.grp前回作成日.Text = "前回作成日"
        '
        'SMyDate前回作成日
        '
        Me.SMyDate前回作成日._MyIsReadOnly = False
        Me.SMyDate前回作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate前回作成日._MyIsボタン表示 = True
        Me.SMyDate前回作成日._My日付 = New Date(CType(0, Long))
        Me.SMyDate前回作成日.BackColor = System.Drawing.Color.White
        Me.SMyDate前回作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate前回作成日.Location = New System.Drawing.Point(6, 14)
        Me.SMyDate前回作成日.Name = "SMyDate前回作成日"
        Me.SMyDate前回作成日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate前回作成日.TabIndex = 2
        Me.SMyDate前回作成日.Tag = "前回作成日,datetime"
        '
        'grp計画作成者
        '
        Me.grp計画作成者.Controls.Add(Me.cmb計画作成者)
        Me.grp計画作成者.Location = New System.Drawing.Point(342, 137)
        Me.grp計画作成者.Name = "grp計画作成者"
        Me.grp計画作成者.Size = New System.Drawing.Size(216, 38)
        Me.grp計画作成者.TabIndex = 266
        Me.grp計画作成者.TabStop = False
        Me.grp計画作成者.Text = "計画作成者"
        '
        'cmb計画作成者
        '
        Me.cmb計画作成者.FormattingEnabled = True
        Me.cmb計画作成者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb計画作成者.Location = New System.Drawing.Point(7, 13)
        Me.cmb計画作成者.Name = "cmb計画作成者"
        Me.cmb計画作成者.Size = New System.Drawing.Size(200, 20)
        Me.cmb計画作成者.TabIndex = 3
        Me.cmb計画作成者.Tag = "計画作成者,varchar,50"
        '
        'tab通所介護計画書
        '
        Me.tab通所介護計画書.Controls.Add(Me.tab状況)
        Me.tab通所介護計画書.Controls.Add(Me.tab利用目標)
        Me.tab通所介護計画書.Controls.Add(Me.tabサービス提供内容_1)
        Me.tab通所介護計画書.Controls.Add(Me.tabサービス提供内容_2)
        Me.tab通所介護計画書.Controls.Add(Me.tab特記事項)
        Me.tab通所介護計画書.Controls.Add(Me.tab居宅介護支援事業者)
        Me.tab通所介護計画書.Location = New System.Drawing.Point(28, 224)
        Me.tab通所介護計画書.Name = "tab通所介護計画書"
        Me.tab通所介護計画書.SelectedIndex = 0
        Me.tab通所介護計画書.Size = New System.Drawing.Size(942, 420)
        Me.tab通所介護計画書.TabIndex = 4
        '
        'tab状況
        '
        Me.tab状況.AutoScroll = True
        Me.tab状況.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.tab状況.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab状況.Controls.Add(Me.grp自宅での活動)
        Me.tab状況.Controls.Add(Me.grp健康状態)
        Me.tab状況.Controls.Add(Me.GroupBox1)
        Me.tab状況.Controls.Add(Me.grp家族の希望)
        Me.tab状況.Controls.Add(Me.grp本人の希望)
        Me.tab状況.Controls.Add(Me.grp通所介護利用までの経緯)
        Me.tab状況.Controls.Add(Me.grp認知症老人)
        Me.tab状況.Controls.Add(Me.grp障害老人)
        Me.tab状況.Location = New System.Drawing.Point(4, 22)
        Me.tab状況.Name = "tab状況"
        Me.tab状況.Padding = New System.Windows.Forms.Padding(3)
        Me.tab状況.Size = New System.Drawing.Size(934, 394)
        Me.tab状況.TabIndex = 0
        Me.tab状況.Text = "状況"
        '
        'grp自宅での活動
        '
        Me.grp自宅での活動.Controls.Add(Me.tb自宅での活動)
        Me.grp自宅での活動.Location = New System.Drawing.Point(25, 575)
        Me.grp自宅での活動.Name = "grp自宅での活動"
        Me.grp自宅での活動.Size = New System.Drawing.Size(590, 90)
        Me.grp自宅での活動.TabIndex = 7
        Me.grp自宅での活動.TabStop = False
        Me.grp自宅での活動.Text = "自宅での活動・参加の状況（役割など）"
        '
        'tb自宅での活動
        '
        Me.tb自宅での活動.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb自宅での活動.Location = New System.Drawing.Point(12, 14)
        Me.tb自宅での活動.MaxLength = 2000
        Me.tb自宅での活動.Multiline = True
        Me.tb自宅での活動.Name = "tb自宅での活動"
        Me.tb自宅での活動.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb自宅での活動.Size = New System.Drawing.Size(570, 71)
        Me.tb自宅での活動.TabIndex = 0
        Me.tb自宅での活動.Tag = "自宅での活動_参加の状況,varchar,2048"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbケアの上での医学的リスク)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 471)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 90)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ケアの上での医学的リスク（血圧、転倒、嚥下障害等）・留意事項"
        '
        'tbケアの上での医学的リスク
        '
        Me.tbケアの上での医学的リスク.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tbケアの上での医学的リスク.Location = New System.Drawing.Point(10, 14)
        Me.tbケアの上での医学的リスク.Multiline = True
        Me.tbケアの上での医学的リスク.Name = "tbケアの上での医学的リスク"
        Me.tbケアの上での医学的リスク.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbケアの上での医学的リスク.Size = New System.Drawing.Size(570, 71)
        Me.tbケアの上での医学的リスク.TabIndex = 0
        Me.tbケアの上での医学的リスク.Tag = "ケアの上での医学的リスク_留意事項,varchar,4000"
        '
        'grp健康状態
        '
        Me.grp健康状態.Controls.Add(Me.tb健康状態)
        Me.grp健康状態.Location = New System.Drawing.Point(25, 369)
        Me.grp健康状態.Name = "grp健康状態"
        Me.grp健康状態.Size = New System.Drawing.Size(590, 90)
        Me.grp健康状態.TabIndex = 5
        Me.grp健康状態.TabStop = False
        Me.grp健康状態.Text = "健康状態（病名、合併症（心疾患、呼吸器疾患等）、服薬状況等）"
        '
        'tb健康状態
        '
        Me.tb健康状態.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb健康状態.Location = New System.Drawing.Point(10, 14)
        Me.tb健康状態.Multiline = True
        Me.tb健康状態.Name = "tb健康状態"
        Me.tb健康状態.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb健康状態.Size = New System.Drawing.Size(570, 71)
        Me.tb健康状態.TabIndex = 0
        Me.tb健康状態.Tag = "健康状態,varchar,4000"
        '
        'grp家族の希望
        '
        Me.grp家族の希望.Controls.Add(Me.tb家族の希望)
        Me.grp家族の希望.Location = New System.Drawing.Point(25, 215)
        Me.grp家族の希望.Name = "grp家族の希望"
        Me.grp家族の希望.Size = New System.Drawing.Size(590, 90)
        Me.grp家族の希望.TabIndex = 2
        Me.grp家族の希望.TabStop = False
        Me.grp家族の希望.Text = "家族の希望"
        '
        'tb家族の希望
        '
        Me.tb家族の希望.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb家族の希望.Location = New System.Drawing.Point(10, 13)
        Me.tb家族の希望.Multiline = True
        Me.tb家族の希望.Name = "tb家族の希望"
        Me.tb家族の希望.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb家族の希望.Size = New System.Drawing.Size(570, 71)
        Me.tb家族の希望.TabIndex = 0
        Me.tb家族の希望.Tag = "家族の希望,varchar,4000"
        '
        'grp本人の希望
        '
        Me.grp本人の希望.Controls.Add(Me.tb本人の希望)
        Me.grp本人の希望.Location = New System.Drawing.Point(25, 115)
        Me.grp本人の希望.Name = "grp本人の希望"
        Me.grp本人の希望.Size = New System.Drawing.Size(590, 90)
        Me.grp本人の希望.TabIndex = 1
        Me.grp本人の希望.TabStop = False
        Me.grp本人の希望.Text = "本人の希望"
        '
        'tb本人の希望
        '
        Me.tb本人の希望.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb本人の希望.Location = New System.Drawing.Point(10, 13)
        Me.tb本人の希望.Multiline = True
        Me.tb本人の希望.Name = "tb本人の希望"
        Me.tb本人の希望.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb本人の希望.Size = New System.Drawing.Size(570, 71)
        Me.tb本人の希望.TabIndex = 0
        Me.tb本人の希望.Tag = "本人の希望,varchar,4000"
        '
        'grp通所介護利用までの経緯
        '
        Me.grp通所介護利用までの経緯.Controls.Add(Me.tb通所介護利用までの経緯)
        Me.grp通所介護利用までの経緯.Location = New System.Drawing.Point(25, 15)
        Me.grp通所介護利用までの経緯.Name = "grp通所介護利用までの経緯"
        Me.grp通所介護利用までの経緯.Size = New System.Drawing.Size(590, 90)
        Me.grp通所介護利用までの経緯.TabIndex = 0
        Me.grp通所介護利用までの経緯.TabStop = False
        Me.grp通所介護利用までの経緯.Text = "通所介護利用までの経緯"
        '
        'tb通所介護利用までの経緯
        '
        Me.tb通所介護利用までの経緯.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb通所介護利用までの経緯.Location = New System.Drawing.Point(10, 13)
        Me.tb通所介護利用までの経緯.Multiline = True
        Me.tb通所介護利用までの経緯.Name = "tb通所介護利用までの経緯"
        Me.tb通所介護利用までの経緯.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb通所介護利用までの経緯.Size = New System.Drawing.Size(570, 71)
        Me.tb通所介護利用までの経緯.TabIndex = 0
        Me.tb通所介護利用までの経緯.Tag = "通所介護利用までの経緯,varchar,4000"
        '
        'grp認知症老人
        '
        Me.grp認知症老人.Controls.Add(Me.rdoⅣ)
        Me.grp認知症老人.Controls.Add(Me.rdoⅢa)
        Me.grp認知症老人.Controls.Add(Me.rdoM)
        Me.grp認知症老人.Controls.Add(Me.rdoⅢb)
        Me.grp認知症老人.Controls.Add(Me.rdoⅡb)
        Me.grp認知症老人.Controls.Add(Me.rdoⅡa)
        Me.grp認知症老人.Controls.Add(Me.rdoⅠ)
        Me.grp認知症老人.Controls.Add(Me.rdo認知症正常)
        Me.grp認知症老人.Location = New System.Drawing.Point(450, 317)
        Me.grp認知症老人.Name = "grp認知症老人"
        Me.grp認知症老人.Size = New System.Drawing.Size(360, 37)
        Me.grp認知症老人.TabIndex = 4
        Me.grp認知症老人.TabStop = False
        Me.grp認知症老人.Text = "認知症老人の日常生活自立度"
        '
        'rdoⅣ
        '
        Me.rdoⅣ.AutoSize = True
        Me.rdoⅣ.Location = New System.Drawing.Point(280, 15)
        Me.rdoⅣ.Name = "rdoⅣ"
        Me.rdoⅣ.Size = New System.Drawing.Size(35, 16)
        Me.rdoⅣ.TabIndex = 6
        Me.rdoⅣ.TabStop = True
        Me.rdoⅣ.Tag = "認知症老人の日常生活自立度,varchar,2,Ⅳ"
        Me.rdoⅣ.Text = "Ⅳ"
        Me.rdoⅣ.UseVisualStyleBackColor = True
        '
        'rdoⅢa
        '
        Me.rdoⅢa.AutoSize = True
        Me.rdoⅢa.Location = New System.Drawing.Point(189, 15)
        Me.rdoⅢa.Name = "rdoⅢa"
        Me.rdoⅢa.Size = New System.Drawing.Size(41, 16)
        Me.rdoⅢa.TabIndex = 4
        Me.rdoⅢa.TabStop = True
        Me.rdoⅢa.Tag = "認知症老人の日常生活自立度,varchar,2,Ⅲa"
        Me.rdoⅢa.Text = "Ⅲa"
        Me.rdoⅢa.UseVisualStyleBackColor = True
        '
        'rdoM
        '
        Me.rdoM.AutoSize = True
        Me.rdoM.Location = New System.Drawing.Point(319, 15)
        Me.rdoM.Name = "rdoM"
        Me.rdoM.Size = New System.Drawing.Size(29, 16)
        Me.rdoM.TabIndex = 7
        Me.rdoM.TabStop = True
        Me.rdoM.Tag = "認知症老人の日常生活自立度,varchar,2,M"
        Me.rdoM.Text = "M"
        Me.rdoM.UseVisualStyleBackColor = True
        '
        'rdoⅢb
        '
        Me.rdoⅢb.AutoSize = True
        Me.rdoⅢb.Location = New System.Drawing.Point(232, 15)
        Me.rdoⅢb.Name = "rdoⅢb"
        Me.rdoⅢb.Size = New System.Drawing.Size(41, 16)
        Me.rdoⅢb.TabIndex = 5
        Me.rdoⅢb.TabStop = True
        Me.rdoⅢb.Tag = "認知症老人の日常生活自立度,varchar,2,Ⅲb"
        Me.rdoⅢb.Text = "Ⅲb"
        Me.rdoⅢb.UseVisualStyleBackColor = True
        '
        'rdoⅡb
        '
        Me.rdoⅡb.AutoSize = True
        Me.rdoⅡb.Location = New System.Drawing.Point(145, 15)
        Me.rdoⅡb.Name = "rdoⅡb"
        Me.rdoⅡb.Size = New System.Drawing.Size(41, 16)
        Me.rdoⅡb.TabIndex = 3
        Me.rdoⅡb.TabStop = True
        Me.rdoⅡb.Tag = "認知症老人の日常生活自立度,varchar,2,Ⅱb"
        Me.rdoⅡb.Text = "Ⅱb"
        Me.rdoⅡb.UseVisualStyleBackColor = True
        '
        'rdoⅡa
        '
        Me.rdoⅡa.AutoSize = True
        Me.rdoⅡa.Location = New System.Drawing.Point(101, 15)
        Me.rdoⅡa.Name = "rdoⅡa"
        Me.rdoⅡa.Size = New System.Drawing.Size(41, 16)
        Me.rdoⅡa.TabIndex = 2
        Me.rdoⅡa.TabStop = True
        Me.rdoⅡa.Tag = "認知症老人の日常生活自立度,varchar,2,Ⅱa"
        Me.rdoⅡa.Text = "Ⅱa"
        Me.rdoⅡa.UseVisualStyleBackColor = True
        '
        'rdoⅠ
        '
        Me.rdoⅠ.AutoSize = True
        Me.rdoⅠ.Location = New System.Drawing.Point(64, 15)
        Me.rdoⅠ.Name = "rdoⅠ"
        Me.rdoⅠ.Size = New System.Drawing.Size(35, 16)
        Me.rdoⅠ.TabIndex = 1
        Me.rdoⅠ.TabStop = True
        Me.rdoⅠ.Tag = "認知症老人の日常生活自立度,varchar,2,Ⅰ"
        Me.rdoⅠ.Text = "Ⅰ"
        Me.rdoⅠ.UseVisualStyleBackColor = True
        '
        'rdo認知症正常
        '
        Me.rdo認知症正常.AutoSize = True
        Me.rdo認知症正常.Location = New System.Drawing.Point(13, 15)
        Me.rdo認知症正常.Name = "rdo認知症正常"
        Me.rdo認知症正常.Size = New System.Drawing.Size(47, 16)
        Me.rdo認知症正常.TabIndex = 0
        Me.rdo認知症正常.TabStop = True
        Me.rdo認知症正常.Tag = "認知症老人の日常生活自立度,varchar,2,正常"
        Me.rdo認知症正常.Text = "正常"
        Me.rdo認知症正常.UseVisualStyleBackColor = True
        '
        'grp障害老人
        '
        Me.grp障害老人.Controls.Add(Me.rdoC2)
        Me.grp障害老人.Controls.Add(Me.rdoB2)
        Me.grp障害老人.Controls.Add(Me.rdoA2)
        Me.grp障害老人.Controls.Add(Me.rdoC1)
        Me.grp障害老人.Controls.Add(Me.rdoB1)
        Me.grp障害老人.Controls.Add(Me.rdoA1)
        Me.grp障害老人.Controls.Add(Me.rdoJ2)
        Me.grp障害老人.Controls.Add(Me.rdoJ1)
        Me.grp障害老人.Controls.Add(Me.rdo障害正常)
        Me.grp障害老人.Location = New System.Drawing.Point(25, 317)
        Me.grp障害老人.Name = "grp障害老人"
        Me.grp障害老人.Size = New System.Drawing.Size(400, 37)
        Me.grp障害老人.TabIndex = 3
        Me.grp障害老人.TabStop = False
        Me.grp障害老人.Text = "障害老人の日常生活自立度"
        '
        'rdoC2
        '
        Me.rdoC2.AutoSize = True
        Me.rdoC2.Location = New System.Drawing.Point(349, 15)
        Me.rdoC2.Name = "rdoC2"
        Me.rdoC2.Size = New System.Drawing.Size(35, 16)
        Me.rdoC2.TabIndex = 8
        Me.rdoC2.TabStop = True
        Me.rdoC2.Tag = "障害老人の日常生活自立度,varchar,2,C2"
        Me.rdoC2.Text = "C2"
        Me.rdoC2.UseVisualStyleBackColor = True
        '
        'rdoB2
        '
        Me.rdoB2.AutoSize = True
        Me.rdoB2.Location = New System.Drawing.Point(267, 15)
        Me.rdoB2.Name = "rdoB2"
        Me.rdoB2.Size = New System.Drawing.Size(35, 16)
        Me.rdoB2.TabIndex = 6
        Me.rdoB2.TabStop = True
        Me.rdoB2.Tag = "障害老人の日常生活自立度,varchar,2,B2"
        Me.rdoB2.Text = "B2"
        Me.rdoB2.UseVisualStyleBackColor = True
        '
        'rdoA2
        '
        Me.rdoA2.AutoSize = True
        Me.rdoA2.Location = New System.Drawing.Point(188, 15)
        Me.rdoA2.Name = "rdoA2"
        Me.rdoA2.Size = New System.Drawing.Size(35, 16)
        Me.rdoA2.TabIndex = 4
        Me.rdoA2.TabStop = True
        Me.rdoA2.Tag = "障害老人の日常生活自立度,varchar,2,A2"
        Me.rdoA2.Text = "A2"
        Me.rdoA2.UseVisualStyleBackColor = True
        '
        'rdoC1
        '
        Me.rdoC1.AutoSize = True
        Me.rdoC1.Location = New System.Drawing.Point(308, 15)
        Me.rdoC1.Name = "rdoC1"
        Me.rdoC1.Size = New System.Drawing.Size(35, 16)
        Me.rdoC1.TabIndex = 7
        Me.rdoC1.TabStop = True
        Me.rdoC1.Tag = "障害老人の日常生活自立度,varchar,2,C1"
        Me.rdoC1.Text = "C1"
        Me.rdoC1.UseVisualStyleBackColor = True
        '
        'rdoB1
        '
        Me.rdoB1.AutoSize = True
        Me.rdoB1.Location = New System.Drawing.Point(229, 15)
        Me.rdoB1.Name = "rdoB1"
        Me.rdoB1.Size = New System.Drawing.Size(35, 16)
        Me.rdoB1.TabIndex = 5
        Me.rdoB1.TabStop = True
        Me.rdoB1.Tag = "障害老人の日常生活自立度,varchar,2,B1"
        Me.rdoB1.Text = "B1"
        Me.rdoB1.UseVisualStyleBackColor = True
        '
        'rdoA1
        '
        Me.rdoA1.AutoSize = True
        Me.rdoA1.Location = New System.Drawing.Point(147, 15)
        Me.rdoA1.Name = "rdoA1"
        Me.rdoA1.Size = New System.Drawing.Size(35, 16)
        Me.rdoA1.TabIndex = 3
        Me.rdoA1.TabStop = True
        Me.rdoA1.Tag = "障害老人の日常生活自立度,varchar,2,A1"
        Me.rdoA1.Text = "A1"
        Me.rdoA1.UseVisualStyleBackColor = True
        '
        'rdoJ2
        '
        Me.rdoJ2.AutoSize = True
        Me.rdoJ2.Location = New System.Drawing.Point(106, 15)
        Me.rdoJ2.Name = "rdoJ2"
        Me.rdoJ2.Size = New System.Drawing.Size(35, 16)
        Me.rdoJ2.TabIndex = 2
        Me.rdoJ2.TabStop = True
        Me.rdoJ2.Tag = "障害老人の日常生活自立度,varchar,2,J2"
        Me.rdoJ2.Text = "J2"
        Me.rdoJ2.UseVisualStyleBackColor = True
        '
        'rdoJ1
        '
        Me.rdoJ1.AutoSize = True
        Me.rdoJ1.Location = New System.Drawing.Point(65, 15)
        Me.rdoJ1.Name = "rdoJ1"
        Me.rdoJ1.Size = New System.Drawing.Size(35, 16)
        Me.rdoJ1.TabIndex = 1
        Me.rdoJ1.TabStop = True
        Me.rdoJ1.Tag = "障害老人の日常生活自立度,varchar,2,J1"
        Me.rdoJ1.Text = "J1"
        Me.rdoJ1.UseVisualStyleBackColor = True
        '
        'rdo障害正常
        '
        Me.rdo障害正常.AutoSize = True
        Me.rdo障害正常.Location = New System.Drawing.Point(12, 15)
        Me.rdo障害正常.Name = "rdo障害正常"
        Me.rdo障害正常.Size = New System.Drawing.Size(47, 16)
        Me.rdo障害正常.TabIndex = 0
        Me.rdo障害正常.TabStop = True
        Me.rdo障害正常.Tag = "障害老人の日常生活自立度,varchar,2,正常"
        Me.rdo障害正常.Text = "正常"
        Me.rdo障害正常.UseVisualStyleBackColor = True
        '
        'tab利用目標
        '
        Me.tab利用目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab利用目標.Controls.Add(Me.grp短期目標)
        Me.tab利用目標.Controls.Add(Me.grp長期目標)
        Me.tab利用目標.Location = New System.Drawing.Point(4, 22)
        Me.tab利用目標.Name = "tab利用目標"
        Me.tab利用目標.Padding = New System.Windows.Forms.Padding(3)
        Me.tab利用目標.Size = New System.Drawing.Size(934, 394)
        Me.tab利用目標.TabIndex = 1
        Me.tab利用目標.Text = "利用目標"
        '
        'grp短期目標
        '
        Me.grp短期目標.Controls.Add(Me.tb短期目標)
        Me.grp短期目標.Controls.Add(Me.grp短期達成予定日)
        Me.grp短期目標.Controls.Add(Me.grp短期設定日)
        Me.grp短期目標.Location = New System.Drawing.Point(25, 187)
        Me.grp短期目標.Name = "grp短期目標"
        Me.grp短期目標.Size = New System.Drawing.Size(593, 160)
        Me.grp短期目標.TabIndex = 1
        Me.grp短期目標.TabStop = False
        Me.grp短期目標.Text = "短期目標"
        '
        'tb短期目標
        '
        Me.tb短期目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb短期目標.Location = New System.Drawing.Point(12, 64)
        Me.tb短期目標.MaxLength = 2000
        Me.tb短期目標.Multiline = True
        Me.tb短期目標.Name = "tb短期目標"
        Me.tb短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb短期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb短期目標.TabIndex = 2
        '
        'grp短期達成予定日
        '
        Me.grp短期達成予定日.Controls.Add(Me.SMyDate短期達成予定日)
        Me.grp短期達成予定日.Location = New System.Drawing.Point(208, 18)
        Me.grp短期達成予定日.Name = "grp短期達成予定日"
        Me.grp短期達成予定日.Size = New System.Drawing.Size(140, 40)
        Me.grp短期達成予定日.TabIndex = 1
        Me.grp短期達成予定日.TabStop = False
        Me.grp短期達成予定日.Text = "達成予定日"
        '
        'SMyDate短期達成予定日
        '
        Me.SMyDate短期達成予定日._MyIsReadOnly = False
        Me.SMyDate短期達成予定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate短期達成予定日._MyIsボタン表示 = True
        Me.SMyDate短期達成予定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate短期達成予定日.BackColor = System.Drawing.Color.White
        Me.SMyDate短期達成予定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate短期達成予定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate短期達成予定日.Name = "SMyDate短期達成予定日"
        Me.SMyDate短期達成予定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate短期達成予定日.TabIndex = 0
        Me.SMyDate短期達成予定日.Tag = "短期目標_達成予定日,datetime"
        '
        'grp短期設定日
        '
        Me.grp短期設定日.Controls.Add(Me.SMyDate短期設定日)
        Me.grp短期設定日.Location = New System.Drawing.Point(12, 18)
        Me.grp短期設定日.Name = "grp短期設定日"
        Me.grp短期設定日.Size = New System.Drawing.Size(140, 40)
        Me.grp短期設定日.TabIndex = 0
        Me.grp短期設定日.TabStop = False
        Me.grp短期設定日.Text = "設定日"
        '
        'SMyDate短期設定日
        '
        Me.SMyDate短期設定日._MyIsReadOnly = False
        Me.SMyDate短期設定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate短期設定日._MyIsボタン表示 = True
        Me.SMyDate短期設定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate短期設定日.BackColor = System.Drawing.Color.White
        Me.SMyDate短期設定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate短期設定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate短期設定日.Name = "SMyDate短期設定日"
        Me.SMyDate短期設定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate短期設定日.TabIndex = 0
        Me.SMyDate短期設定日.Tag = "短期目標_設定日,datetime"
        '
        'grp長期目標
        '
        Me.grp長期目標.Controls.Add(Me.tb長期目標)
        Me.grp長期目標.Controls.Add(Me.grp長期達成予定日)
        Me.grp長期目標.Controls.Add(Me.grp長期設定日)
        Me.grp長期目標.Location = New System.Drawing.Point(25, 15)
        Me.grp長期目標.Name = "grp長期目標"
        Me.grp長期目標.Size = New System.Drawing.Size(593, 155)
        Me.grp長期目標.TabIndex = 0
        Me.grp長期目標.TabStop = False
        Me.grp長期目標.Text = "長期目標"
        '
        'tb長期目標
        '
        Me.tb長期目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb長期目標.Location = New System.Drawing.Point(12, 64)
        Me.tb長期目標.MaxLength = 2000
        Me.tb長期目標.Multiline = True
        Me.tb長期目標.Name = "tb長期目標"
        Me.tb長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb長期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb長期目標.TabIndex = 2
        '
        'grp長期達成予定日
        '
        Me.grp長期達成予定日.Controls.Add(Me.SMyDate長期達成予定日)
        Me.grp長期達成予定日.Location = New System.Drawing.Point(208, 18)
        Me.grp長期達成予定日.Name = "grp長期達成予定日"
        Me.grp長期達成予定日.Size = New System.Drawing.Size(140, 40)
        Me.grp長期達成予定日.TabIndex = 1
        Me.grp長期達成予定日.TabStop = False
        Me.grp長期達成予定日.Text = "達成予定日"
        '
        'SMyDate長期達成予定日
        '
        Me.SMyDate長期達成予定日._MyIsReadOnly = False
        Me.SMyDate長期達成予定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate長期達成予定日._MyIsボタン表示 = True
        Me.SMyDate長期達成予定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate長期達成予定日.BackColor = System.Drawing.Color.White
        Me.SMyDate長期達成予定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate長期達成予定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate長期達成予定日.Name = "SMyDate長期達成予定日"
        Me.SMyDate長期達成予定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate長期達成予定日.TabIndex = 0
        Me.SMyDate長期達成予定日.Tag = ""
        '
        'grp長期設定日
        '
        Me.grp長期設定日.Controls.Add(Me.SMyDate長期設定日)
        Me.grp長期設定日.Location = New System.Drawing.Point(12, 18)
        Me.grp長期設定日.Name = "grp長期設定日"
        Me.grp長期設定日.Size = New System.Drawing.Size(140, 40)
        Me.grp長期設定日.TabIndex = 0
        Me.grp長期設定日.TabStop = False
        Me.grp長期設定日.Text = "設定日"
        '
        'SMyDate長期設定日
        '
        Me.SMyDate長期設定日._MyIsReadOnly = False
        Me.SMyDate長期設定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate長期設定日._MyIsボタン表示 = True
        Me.SMyDate長期設定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate長期設定日.BackColor = System.Drawing.Color.White
        Me.SMyDate長期設定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate長期設定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate長期設定日.Name = "SMyDate長期設定日"
        Me.SMyDate長期設定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate長期設定日.TabIndex = 0
        Me.SMyDate長期設定日.Tag = ""
        '
        'tabサービス提供内容_1
        '
        Me.tabサービス提供内容_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tabサービス提供内容_1.Controls.Add(Me.lbl提供内容件数)
        Me.tabサービス提供内容_1.Controls.Add(Me.Label12)
        Me.tabサービス提供内容_1.Controls.Add(Me.tlp内容１メニューHeader)
        Me.tabサービス提供内容_1.Controls.Add(Me.panel提供内容)
        Me.tabサービス提供内容_1.Controls.Add(Me.btn行追加)
        Me.tabサービス提供内容_1.Controls.Add(Me.btn上移動)
        Me.tabサービス提供内容_1.Controls.Add(Me.btn行削除)
        Me.tabサービス提供内容_1.Controls.Add(Me.btn下移動)
        Me.tabサービス提供内容_1.Location = New System.Drawing.Point(4, 22)
        Me.tabサービス提供内容_1.Name = "tabサービス提供内容_1"
        Me.tabサービス提供内容_1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabサービス提供内容_1.Size = New System.Drawing.Size(934, 394)
        Me.tabサービス提供内容_1.TabIndex = 2
        Me.tabサービス提供内容_1.Text = "サービス提供内容①"
        '
        'lbl提供内容件数
        '
        Me.lbl提供内容件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl提供内容件数.ForeColor = System.Drawing.Color.Gray
        Me.lbl提供内容件数.Location = New System.Drawing.Point(861, 361)
        Me.lbl提供内容件数.Name = "lbl提供内容件数"
        Me.lbl提供内容件数.Size = New System.Drawing.Size(56, 12)
        Me.lbl提供内容件数.TabIndex = 398
        Me.lbl提供内容件数.Text = "5件"
        Me.lbl提供内容件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(764, 361)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 397
        Me.Label12.Text = "登録件数"
        '
        'tlp内容１メニューHeader
        '
        Me.tlp内容１メニューHeader.BackColor = System.Drawing.Color.LightGray
        Me.tlp内容１メニューHeader.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp内容１メニューHeader.ColumnCount = 4
        Me.tlp内容１メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlp内容１メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 560.0!))
        Me.tlp内容１メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlp内容１メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 256.0!))
        Me.tlp内容１メニューHeader.Controls.Add(Me.Label3, 1, 0)
        Me.tlp内容１メニューHeader.Controls.Add(Me.Label4, 2, 0)
        Me.tlp内容１メニューHeader.Controls.Add(Me.Label1, 0, 0)
        Me.tlp内容１メニューHeader.Controls.Add(Me.Label5, 3, 0)
        Me.tlp内容１メニューHeader.Location = New System.Drawing.Point(2, 34)
        Me.tlp内容１メニューHeader.Name = "tlp内容１メニューHeader"
        Me.tlp内容１メニューHeader.RowCount = 1
        Me.tlp内容１メニューHeader.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlp内容１メニューHeader.Size = New System.Drawing.Size(930, 32)
        Me.tlp内容１メニューHeader.TabIndex = 396
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(47, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(554, 30)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "目的とケアの提供方針・内容"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(608, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 30)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "開始年月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(4, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "No"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.Location = New System.Drawing.Point(762, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 30)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "終了年月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel提供内容
        '
        Me.panel提供内容.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.panel提供内容.AutoScroll = True
        Me.panel提供内容.BackColor = System.Drawing.Color.Gainsboro
        Me.panel提供内容.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel提供内容.Controls.Add(Me.tableLayoutH27方針)
        Me.panel提供内容.Location = New System.Drawing.Point(1, 66)
        Me.panel提供内容.Name = "panel提供内容"
        Me.panel提供内容.Size = New System.Drawing.Size(930, 284)
        Me.panel提供内容.TabIndex = 395
        '
        'tableLayoutH27方針
        '
        Me.tableLayoutH27方針.AutoSize = True
        Me.tableLayoutH27方針.BackColor = System.Drawing.Color.Gainsboro
        Me.tableLayoutH27方針.ColumnCount = 1
        Me.tableLayoutH27方針.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 910.0!))
        Me.tableLayoutH27方針.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutH27方針.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayoutH27方針.Name = "tableLayoutH27方針"
        Me.tableLayoutH27方針.RowCount = 1
        Me.tableLayoutH27方針.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutH27方針.Size = New System.Drawing.Size(910, 45)
        Me.tableLayoutH27方針.TabIndex = 0
        '
        'btn行追加
        '
        Me.btn行追加.Location = New System.Drawing.Point(598, 6)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn行追加.TabIndex = 393
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.UseVisualStyleBackColor = True
        '
        'btn上移動
        '
        Me.btn上移動.Location = New System.Drawing.Point(678, 6)
        Me.btn上移動.Name = "btn上移動"
        Me.btn上移動.Size = New System.Drawing.Size(74, 22)
        Me.btn上移動.TabIndex = 391
        Me.btn上移動.Text = "上へ移動"
        Me.btn上移動.UseVisualStyleBackColor = True
        '
        'btn行削除
        '
        Me.btn行削除.Location = New System.Drawing.Point(838, 6)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn行削除.TabIndex = 394
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.UseVisualStyleBackColor = True
        '
        'btn下移動
        '
        Me.btn下移動.Location = New System.Drawing.Point(758, 6)
        Me.btn下移動.Name = "btn下移動"
        Me.btn下移動.Size = New System.Drawing.Size(74, 22)
        Me.btn下移動.TabIndex = 392
        Me.btn下移動.Text = "下へ移動"
        Me.btn下移動.UseVisualStyleBackColor = True
        '
        'tabサービス提供内容_2
        '
        Me.tabサービス提供内容_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tabサービス提供内容_2.Controls.Add(Me.lblプログラム件数)
        Me.tabサービス提供内容_2.Controls.Add(Me.Label9)
        Me.tabサービス提供内容_2.Controls.Add(Me.Panelプログラム)
        Me.tabサービス提供内容_2.Controls.Add(Me.tlp内容２メニューHeader)
        Me.tabサービス提供内容_2.Controls.Add(Me.btn行追加2)
        Me.tabサービス提供内容_2.Controls.Add(Me.btn上移動2)
        Me.tabサービス提供内容_2.Controls.Add(Me.btn行削除2)
        Me.tabサービス提供内容_2.Controls.Add(Me.btn下移動2)
        Me.tabサービス提供内容_2.Controls.Add(Me.grp送り)
        Me.tabサービス提供内容_2.Controls.Add(Me.grp迎え)
        Me.tabサービス提供内容_2.Location = New System.Drawing.Point(4, 22)
        Me.tabサービス提供内容_2.Name = "tabサービス提供内容_2"
        Me.tabサービス提供内容_2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabサービス提供内容_2.Size = New System.Drawing.Size(934, 394)
        Me.tabサービス提供内容_2.TabIndex = 3
        Me.tabサービス提供内容_2.Text = "サービス提供内容②"
        '
        'lblプログラム件数
        '
        Me.lblプログラム件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblプログラム件数.ForeColor = System.Drawing.Color.Gray
        Me.lblプログラム件数.Location = New System.Drawing.Point(872, 366)
        Me.lblプログラム件数.Name = "lblプログラム件数"
        Me.lblプログラム件数.Size = New System.Drawing.Size(56, 12)
        Me.lblプログラム件数.TabIndex = 402
        Me.lblプログラム件数.Text = "5件"
        Me.lblプログラム件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(759, 366)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "登録件数"
        '
        'Panelプログラム
        '
        Me.Panelプログラム.AutoScroll = True
        Me.Panelプログラム.BackColor = System.Drawing.Color.Gainsboro
        Me.Panelプログラム.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelプログラム.Controls.Add(Me.TableLayoutH27プログラム)
        Me.Panelプログラム.Location = New System.Drawing.Point(1, 118)
        Me.Panelプログラム.Name = "Panelプログラム"
        Me.Panelプログラム.Size = New System.Drawing.Size(930, 235)
        Me.Panelプログラム.TabIndex = 400
        '
        'TableLayoutH27プログラム
        '
        Me.TableLayoutH27プログラム.AutoSize = True
        Me.TableLayoutH27プログラム.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutH27プログラム.ColumnCount = 1
        Me.TableLayoutH27プログラム.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 910.0!))
        Me.TableLayoutH27プログラム.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutH27プログラム.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutH27プログラム.Name = "TableLayoutH27プログラム"
        Me.TableLayoutH27プログラム.RowCount = 1
        Me.TableLayoutH27プログラム.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutH27プログラム.Size = New System.Drawing.Size(910, 45)
        Me.TableLayoutH27プログラム.TabIndex = 0
        '
        'tlp内容２メニューHeader
        '
        Me.tlp内容２メニューHeader.BackColor = System.Drawing.Color.LightGray
        Me.tlp内容２メニューHeader.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp内容２メニューHeader.ColumnCount = 3
        Me.tlp内容２メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlp内容２メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlp内容２メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 917.0!))
        Me.tlp内容２メニューHeader.Controls.Add(Me.Label2, 1, 0)
        Me.tlp内容２メニューHeader.Controls.Add(Me.Label6, 2, 0)
        Me.tlp内容２メニューHeader.Controls.Add(Me.Label8, 0, 0)
        Me.tlp内容２メニューHeader.Location = New System.Drawing.Point(1, 86)
        Me.tlp内容２メニューHeader.Name = "tlp内容２メニューHeader"
        Me.tlp内容２メニューHeader.RowCount = 1
        Me.tlp内容２メニューHeader.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlp内容２メニューHeader.Size = New System.Drawing.Size(930, 32)
        Me.tlp内容２メニューHeader.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "予定時間"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Location = New System.Drawing.Point(106, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 30)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "サービス内容"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(4, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "No"
        '
        'btn行追加2
        '
        Me.btn行追加2.Location = New System.Drawing.Point(600, 58)
        Me.btn行追加2.Name = "btn行追加2"
        Me.btn行追加2.Size = New System.Drawing.Size(74, 22)
        Me.btn行追加2.TabIndex = 2
        Me.btn行追加2.Text = "行追加"
        Me.btn行追加2.UseVisualStyleBackColor = True
        '
        'btn上移動2
        '
        Me.btn上移動2.Location = New System.Drawing.Point(680, 58)
        Me.btn上移動2.Name = "btn上移動2"
        Me.btn上移動2.Size = New System.Drawing.Size(74, 22)
        Me.btn上移動2.TabIndex = 3
        Me.btn上移動2.Text = "上へ移動"
        Me.btn上移動2.UseVisualStyleBackColor = True
        '
        'btn行削除2
        '
        Me.btn行削除2.Location = New System.Drawing.Point(840, 58)
        Me.btn行削除2.Name = "btn行削除2"
        Me.btn行削除2.Size = New System.Drawing.Size(74, 22)
        Me.btn行削除2.TabIndex = 5
        Me.btn行削除2.Text = "行削除"
        Me.btn行削除2.UseVisualStyleBackColor = True
        '
        'btn下移動2
        '
        Me.btn下移動2.Location = New System.Drawing.Point(760, 58)
        Me.btn下移動2.Name = "btn下移動2"
        Me.btn下移動2.Size = New System.Drawing.Size(74, 22)
        Me.btn下移動2.TabIndex = 4
        Me.btn下移動2.Text = "下へ移動"
        Me.btn下移動2.UseVisualStyleBackColor = True
        '
        'grp送り
        '
        Me.grp送り.Controls.Add(Me.rdo送り無)
        Me.grp送り.Controls.Add(Me.rdo送り有)
        Me.grp送り.Location = New System.Drawing.Point(237, 16)
        Me.grp送り.Name = "grp送り"
        Me.grp送り.Size = New System.Drawing.Size(179, 45)
        Me.grp送り.TabIndex = 1
        Me.grp送り.TabStop = False
        Me.grp送り.Text = "送り"
        '
        'rdo送り無
        '
        Me.rdo送り無.AutoSize = True
        Me.rdo送り無.Location = New System.Drawing.Point(97, 18)
        Me.rdo送り無.Name = "rdo送り無"
        Me.rdo送り無.Size = New System.Drawing.Size(47, 16)
        Me.rdo送り無.TabIndex = 0
        Me.rdo送り無.TabStop = True
        Me.rdo送り無.Tag = "送り,varchar,2,0"
        Me.rdo送り無.Text = "無し"
        Me.rdo送り無.UseVisualStyleBackColor = True
        '
        'rdo送り有
        '
        Me.rdo送り有.AutoSize = True
        Me.rdo送り有.Location = New System.Drawing.Point(24, 18)
        Me.rdo送り有.Name = "rdo送り有"
        Me.rdo送り有.Size = New System.Drawing.Size(47, 16)
        Me.rdo送り有.TabIndex = 0
        Me.rdo送り有.TabStop = True
        Me.rdo送り有.Tag = "送り,varchar,2,1"
        Me.rdo送り有.Text = "有り"
        Me.rdo送り有.UseVisualStyleBackColor = True
        '
        'grp迎え
        '
        Me.grp迎え.Controls.Add(Me.rdo迎え無)
        Me.grp迎え.Controls.Add(Me.rdo迎え有)
        Me.grp迎え.Location = New System.Drawing.Point(33, 16)
        Me.grp迎え.Name = "grp迎え"
        Me.grp迎え.Size = New System.Drawing.Size(179, 45)
        Me.grp迎え.TabIndex = 0
        Me.grp迎え.TabStop = False
        Me.grp迎え.Text = "迎え"
        '
        'rdo迎え無
        '
        Me.rdo迎え無.AutoSize = True
        Me.rdo迎え無.Location = New System.Drawing.Point(97, 18)
        Me.rdo迎え無.Name = "rdo迎え無"
        Me.rdo迎え無.Size = New System.Drawing.Size(47, 16)
        Me.rdo迎え無.TabIndex = 0
        Me.rdo迎え無.TabStop = True
        Me.rdo迎え無.Tag = "迎え,varchar,2,0"
        Me.rdo迎え無.Text = "無し"
        Me.rdo迎え無.UseVisualStyleBackColor = True
        '
        'rdo迎え有
        '
        Me.rdo迎え有.AutoSize = True
        Me.rdo迎え有.Location = New System.Drawing.Point(24, 18)
        Me.rdo迎え有.Name = "rdo迎え有"
        Me.rdo迎え有.Size = New System.Drawing.Size(47, 16)
        Me.rdo迎え有.TabIndex = 0
        Me.rdo迎え有.TabStop = True
        Me.rdo迎え有.Tag = "迎え,varchar,2,1"
        Me.rdo迎え有.Text = "有り"
        Me.rdo迎え有.UseVisualStyleBackColor = True
        '
        'tab特記事項
        '
        Me.tab特記事項.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab特記事項.Controls.Add(Me.grp特記事項)
        Me.tab特記事項.Location = New System.Drawing.Point(4, 22)
        Me.tab特記事項.Name = "tab特記事項"
        Me.tab特記事項.Padding = New System.Windows.Forms.Padding(3)
        Me.tab特記事項.Size = New System.Drawing.Size(934, 394)
        Me.tab特記事項.TabIndex = 4
        Me.tab特記事項.Text = "特記事項"
        '
        'grp特記事項
        '
        Me.grp特記事項.Controls.Add(Me.tb特記事項)
        Me.grp特記事項.Location = New System.Drawing.Point(25, 20)
        Me.grp特記事項.Name = "grp特記事項"
        Me.grp特記事項.Size = New System.Drawing.Size(594, 147)
        Me.grp特記事項.TabIndex = 1
        Me.grp特記事項.TabStop = False
        Me.grp特記事項.Text = "特記事項"
        '
        'tb特記事項
        '
        Me.tb特記事項.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb特記事項.Location = New System.Drawing.Point(12, 19)
        Me.tb特記事項.Multiline = True
        Me.tb特記事項.Name = "tb特記事項"
        Me.tb特記事項.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb特記事項.Size = New System.Drawing.Size(570, 121)
        Me.tb特記事項.TabIndex = 51
        Me.tb特記事項.Tag = "特記事項,varchar,4000"
        '
        'tab居宅介護支援事業者
        '
        Me.tab居宅介護支援事業者.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab居宅介護支援事業者.Controls.Add(Me.Label11)
        Me.tab居宅介護支援事業者.Controls.Add(Me.Label7)
        Me.tab居宅介護支援事業者.Controls.Add(Me.cmb居宅介護支援事業者)
        Me.tab居宅介護支援事業者.Controls.Add(Me.cmb介護支援専門員)
        Me.tab居宅介護支援事業者.Location = New System.Drawing.Point(4, 22)
        Me.tab居宅介護支援事業者.Name = "tab居宅介護支援事業者"
        Me.tab居宅介護支援事業者.Padding = New System.Windows.Forms.Padding(3)
        Me.tab居宅介護支援事業者.Size = New System.Drawing.Size(934, 394)
        Me.tab居宅介護支援事業者.TabIndex = 5
        Me.tab居宅介護支援事業者.Text = "居宅介護支援事業者"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(29, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "介護支援専門員"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(29, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "居宅介護支援事業者"
        '
        'cmb居宅介護支援事業者
        '
        Me.cmb居宅介護支援事業者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb居宅介護支援事業者.FormattingEnabled = True
        Me.cmb居宅介護支援事業者.Location = New System.Drawing.Point(145, 26)
        Me.cmb居宅介護支援事業者.Name = "cmb居宅介護支援事業者"
        Me.cmb居宅介護支援事業者.Size = New System.Drawing.Size(402, 20)
        Me.cmb居宅介護支援事業者.TabIndex = 5
        Me.cmb居宅介護支援事業者.Tag = "FK_介護支援事業所,varchar,16"
        '
        'cmb介護支援専門員
        '
        Me.cmb介護支援専門員._MyMax漢字文字数 = 10
        Me.cmb介護支援専門員._Myかな漢字モード = True
        Me.cmb介護支援専門員._Myかな漢字モード_半角カタカナ固定 = False
        Me.cmb介護支援専門員._Myツールチップ = Nothing
        Me.cmb介護支援専門員._Myデータ取得または設定 = ""
        Me.cmb介護支援専門員._Myヒストリ項目名 = "提供サービス計画書_ケアマネ"
        Me.cmb介護支援専門員.BackColor = System.Drawing.Color.White
        Me.cmb介護支援専門員.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb介護支援専門員.Location = New System.Drawing.Point(145, 62)
        Me.cmb介護支援専門員.Name = "cmb介護支援専門員"
        Me.cmb介護支援専門員.Size = New System.Drawing.Size(172, 20)
        Me.cmb介護支援専門員.TabIndex = 6
        Me.cmb介護支援専門員.Tag = "介護支援専門員名称,varchar,50"
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb要介護度.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmb要介護度.FormattingEnabled = True
        Me.Cmb要介護度.Location = New System.Drawing.Point(12, 14)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(93, 20)
        Me.Cmb要介護度.TabIndex = 9
        Me.Cmb要介護度.Tag = "要介護度,varchar,50"
        '
        'lbl通所介護計画書
        '
        Me.lbl通所介護計画書.AutoSize = True
        Me.lbl通所介護計画書.Location = New System.Drawing.Point(798, 95)
        Me.lbl通所介護計画書.Name = "lbl通所介護計画書"
        Me.lbl通所介護計画書.Size = New System.Drawing.Size(89, 12)
        Me.lbl通所介護計画書.TabIndex = 269
        Me.lbl通所介護計画書.Text = "通所介護計画書"
        '
        'grp要介護度
        '
        Me.grp要介護度.Controls.Add(Me.Cmb要介護度)
        Me.grp要介護度.Location = New System.Drawing.Point(581, 138)
        Me.grp要介護度.Name = "grp要介護度"
        Me.grp要介護度.Size = New System.Drawing.Size(116, 38)
        Me.grp要介護度.TabIndex = 270
        Me.grp要介護度.TabStop = False
        Me.grp要介護度.Text = "要介護度"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 500000
        Me.ToolTip1.AutoPopDelay = 50000000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.ReshowDelay = 100000
        '
        'grp共同作成者
        '
        Me.grp共同作成者.Controls.Add(Me.MyHcmb通所介護共同作成者)
        Me.grp共同作成者.Location = New System.Drawing.Point(28, 178)
        Me.grp共同作成者.Name = "grp共同作成者"
        Me.grp共同作成者.Size = New System.Drawing.Size(497, 40)
        Me.grp共同作成者.TabIndex = 271
        Me.grp共同作成者.TabStop = False
        Me.grp共同作成者.Text = "共同作成者"
        '
        'MyHcmb通所介護共同作成者
        '
        Me.MyHcmb通所介護共同作成者._MyMax漢字文字数 = 38
        Me.MyHcmb通所介護共同作成者._Myかな漢字モード = True
        Me.MyHcmb通所介護共同作成者._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHcmb通所介護共同作成者._Myツールチップ = Nothing
        Me.MyHcmb通所介護共同作成者._Myデータ取得または設定 = ""
        Me.MyHcmb通所介護共同作成者._Myヒストリ項目名 = "H27_通所介護共同作成者"
        Me.MyHcmb通所介護共同作成者.BackColor = System.Drawing.Color.White
        Me.MyHcmb通所介護共同作成者.Location = New System.Drawing.Point(6, 13)
        Me.MyHcmb通所介護共同作成者.Name = "MyHcmb通所介護共同作成者"
        Me.MyHcmb通所介護共同作成者.Size = New System.Drawing.Size(484, 20)
        Me.MyHcmb通所介護共同作成者.TabIndex = 0
        Me.MyHcmb通所介護共同作成者.Tag = "共同作成者,varchar,76"
        '
        'My提供サービス_H27計画書ページ切り替えボタン1
        '
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Location = New System.Drawing.Point(28, 96)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Name = "My提供サービス_H27計画書ページ切り替えボタン1"
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Size = New System.Drawing.Size(710, 35)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.TabIndex = 258
        Me.My提供サービス_H27計画書ページ切り替えボタン1.タブシート_番号 = FCLib.en.タブシート_番号.提供サービス計画書_通所介護
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = FCLib.en.タブボタン_番号.TOP画面
        Me.My利用者パネル1._Myケアマネージャ = ""
        Me.My利用者パネル1._My他支援事業所_担当者名 = Nothing
        Me.My利用者パネル1._My他支援事業所名 = Nothing
        Me.My利用者パネル1._My他支援事業所番号 = Nothing
        Me.My利用者パネル1._My利用者連絡先ツールチップ情報 = ""
        Me.My利用者パネル1._My包括支援センター名 = Nothing
        Me.My利用者パネル1._My性別 = ""
        Me.My利用者パネル1._My氏名_名 = ""
        Me.My利用者パネル1._My氏名_名_カナ = ""
        Me.My利用者パネル1._My氏名_姓 = ""
        Me.My利用者パネル1._My氏名_姓_カナ = ""
        Me.My利用者パネル1._My生年月日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(CType(0, Long))
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 257
        Me.My利用者パネル1.TabStop = False
        Me.My利用者パネル1.Tag = ""
        '
        'f提供サービス計画書_H27通所介護計画書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.grp共同作成者)
        Me.Controls.Add(Me.grp要介護度)
        Me.Controls.Add(Me.lbl通所介護計画書)
        Me.Controls.Add(Me.cmb通所介護計画書)
        Me.Controls.Add(Me.tab通所介護計画書)
        Me.Controls.Add(Me.grp計画作成者)
        Me.Controls.Add(Me.grp前回作成日)
        Me.Controls.Add(Me.grp作成日)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.My提供サービス_H27計画書ページ切り替えボタン1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_H27通所介護計画書"
        Me.ShowInTaskbar = False
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp作成日.ResumeLayout(False)
        Me.grp前回作成日.ResumeLayout(False)
        Me.grp計画作成者.ResumeLayout(False)
        Me.tab通所介護計画書.ResumeLayout(False)
        Me.tab状況.ResumeLayout(False)
        Me.grp自宅での活動.ResumeLayout(False)
        Me.grp自宅での活動.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp健康状態.ResumeLayout(False)
        Me.grp健康状態.PerformLayout()
        Me.grp家族の希望.ResumeLayout(False)
        Me.grp家族の希望.PerformLayout()
        Me.grp本人の希望.ResumeLayout(False)
        Me.grp本人の希望.PerformLayout()
        Me.grp通所介護利用までの経緯.ResumeLayout(False)
        Me.grp通所介護利用までの経緯.PerformLayout()
        Me.grp認知症老人.ResumeLayout(False)
        Me.grp認知症老人.PerformLayout()
        Me.grp障害老人.ResumeLayout(False)
        Me.grp障害老人.PerformLayout()
        Me.tab利用目標.ResumeLayout(False)
        Me.grp短期目標.ResumeLayout(False)
        Me.grp短期目標.PerformLayout()
        Me.grp短期達成予定日.ResumeLayout(False)
        Me.grp短期設定日.ResumeLayout(False)
        Me.grp長期目標.ResumeLayout(False)
        Me.grp長期目標.PerformLayout()
        Me.grp長期達成予定日.ResumeLayout(False)
        Me.grp長期設定日.ResumeLayout(False)
        Me.tabサービス提供内容_1.ResumeLayout(False)
        Me.tabサービス提供内容_1.PerformLayout()
        Me.tlp内容１メニューHeader.ResumeLayout(False)
        Me.tlp内容１メニューHeader.PerformLayout()
        Me.panel提供内容.ResumeLayout(False)
        Me.panel提供内容.PerformLayout()
        Me.tabサービス提供内容_2.ResumeLayout(False)
        Me.tabサービス提供内容_2.PerformLayout()
        Me.Panelプログラム.ResumeLayout(False)
        Me.Panelプログラム.PerformLayout()
        Me.tlp内容２メニューHeader.ResumeLayout(False)
        Me.tlp内容２メニューHeader.PerformLayout()
        Me.grp送り.ResumeLayout(False)
        Me.grp送り.PerformLayout()
        Me.grp迎え.ResumeLayout(False)
        Me.grp迎え.PerformLayout()
        Me.tab特記事項.ResumeLayout(False)
        Me.grp特記事項.ResumeLayout(False)
        Me.grp特記事項.PerformLayout()
        Me.tab居宅介護支援事業者.ResumeLayout(False)
        Me.tab居宅介護支援事業者.PerformLayout()
        Me.grp要介護度.ResumeLayout(False)
        Me.grp共同作成者.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My提供サービス_H27計画書ページ切り替えボタン1 As FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents SMyDate作成日 As FirstCareV5.MyDate
    Friend WithEvents SMyDate前回作成日 As FirstCareV5.MyDate
    Friend WithEvents cmb通所介護計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents grp作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp前回作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp計画作成者 As System.Windows.Forms.GroupBox
    Friend WithEvents tab通所介護計画書 As System.Windows.Forms.TabControl
    Friend WithEvents tab状況 As System.Windows.Forms.TabPage
    Friend WithEvents tab利用目標 As System.Windows.Forms.TabPage
    Friend WithEvents tabサービス提供内容_1 As System.Windows.Forms.TabPage
    Friend WithEvents tabサービス提供内容_2 As System.Windows.Forms.TabPage
    Friend WithEvents tab特記事項 As System.Windows.Forms.TabPage
    Friend WithEvents grp障害老人 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoJ1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo障害正常 As System.Windows.Forms.RadioButton
    Friend WithEvents grp認知症老人 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoⅣ As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅢa As System.Windows.Forms.RadioButton
    Friend WithEvents rdoM As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅢb As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅡb As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅡa As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅠ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo認知症正常 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoC2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoB2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoA2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoC1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoB1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoA1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoJ2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp短期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents grp短期達成予定日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate短期達成予定日 As FirstCareV5.MyDate
    Friend WithEvents grp短期設定日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate短期設定日 As FirstCareV5.MyDate
    Friend WithEvents grp長期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents grp長期達成予定日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate長期達成予定日 As FirstCareV5.MyDate
    Friend WithEvents grp長期設定日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate長期設定日 As FirstCareV5.MyDate
    Friend WithEvents grp特記事項 As System.Windows.Forms.GroupBox
    Friend WithEvents grp自宅での活動 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp健康状態 As System.Windows.Forms.GroupBox
    Friend WithEvents grp家族の希望 As System.Windows.Forms.GroupBox
    Friend WithEvents grp本人の希望 As System.Windows.Forms.GroupBox
    Friend WithEvents grp通所介護利用までの経緯 As System.Windows.Forms.GroupBox
    Friend WithEvents tb家族の希望 As System.Windows.Forms.TextBox
    Friend WithEvents tb本人の希望 As System.Windows.Forms.TextBox
    Friend WithEvents tb通所介護利用までの経緯 As System.Windows.Forms.TextBox
    Friend WithEvents tb自宅での活動 As System.Windows.Forms.TextBox
    Friend WithEvents tbケアの上での医学的リスク As System.Windows.Forms.TextBox
    Friend WithEvents tb健康状態 As System.Windows.Forms.TextBox
    Friend WithEvents tb短期目標 As System.Windows.Forms.TextBox
    Friend WithEvents tb長期目標 As System.Windows.Forms.TextBox
    Friend WithEvents tb特記事項 As System.Windows.Forms.TextBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn上移動 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents btn下移動 As System.Windows.Forms.Button
    Friend WithEvents panel提供内容 As System.Windows.Forms.Panel
    Friend WithEvents tableLayoutH27方針 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlp内容１メニューHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl提供内容件数 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tlp内容２メニューHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn行追加2 As System.Windows.Forms.Button
    Friend WithEvents btn上移動2 As System.Windows.Forms.Button
    Friend WithEvents btn行削除2 As System.Windows.Forms.Button
    Friend WithEvents btn下移動2 As System.Windows.Forms.Button
    Friend WithEvents grp送り As System.Windows.Forms.GroupBox
    Friend WithEvents rdo送り無 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo送り有 As System.Windows.Forms.RadioButton
    Friend WithEvents grp迎え As System.Windows.Forms.GroupBox
    Friend WithEvents rdo迎え無 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo迎え有 As System.Windows.Forms.RadioButton
    Friend WithEvents Panelプログラム As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutH27プログラム As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblプログラム件数 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl通所介護計画書 As System.Windows.Forms.Label
    Friend WithEvents tab居宅介護支援事業者 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb介護支援専門員 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb居宅介護支援事業者 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents grp要介護度 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grp共同作成者 As System.Windows.Forms.GroupBox
    Friend WithEvents MyHcmb通所介護共同作成者 As FirstCareV5.MyHistoryCombo
End Class
