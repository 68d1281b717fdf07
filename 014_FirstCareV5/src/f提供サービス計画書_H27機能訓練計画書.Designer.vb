<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_H27機能訓練計画書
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
        Me.grp作成日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate作成日 = New FirstCareV5.MyDate()
        Me.grp前回作成日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate前回作成日 = New FirstCareV5.MyDate()
        Me.grp計画作成者 = New System.Windows.Forms.GroupBox()
        Me.cmb計画作成者 = New System.Windows.Forms.ComboBox()
        Me.tab機能訓練計画書 = New System.Windows.Forms.TabControl()
        Me.tab状況 = New System.Windows.Forms.TabPage()
        Me.grp自宅での活動 = New System.Windows.Forms.GroupBox()
        Me.tb生活課題 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tb在宅環境 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tb運動時のリスク = New System.Windows.Forms.TextBox()
        Me.grp健康状態 = New System.Windows.Forms.GroupBox()
        Me.tb病名合併症 = New System.Windows.Forms.TextBox()
        Me.grp家族の希望 = New System.Windows.Forms.GroupBox()
        Me.tb家族の希望 = New System.Windows.Forms.TextBox()
        Me.grp本人の希望 = New System.Windows.Forms.GroupBox()
        Me.tb本人の希望 = New System.Windows.Forms.TextBox()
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
        Me.tab加算１目標 = New System.Windows.Forms.TabPage()
        Me.grp短期目標 = New System.Windows.Forms.GroupBox()
        Me.tb加算1短期目標 = New System.Windows.Forms.TextBox()
        Me.grp短期達成日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算1短期達成日 = New FirstCareV5.MyDate()
        Me.grp短期設定日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算1短期設定日 = New FirstCareV5.MyDate()
        Me.grp長期目標 = New System.Windows.Forms.GroupBox()
        Me.tb加算1長期目標 = New System.Windows.Forms.TextBox()
        Me.grp長期達成日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算1長期達成日 = New FirstCareV5.MyDate()
        Me.grp長期設定日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算1長期設定日 = New FirstCareV5.MyDate()
        Me.tab加算１内容 = New System.Windows.Forms.TabPage()
        Me.tlp内容メニュー1Header = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpプログラム立案者 = New System.Windows.Forms.GroupBox()
        Me.cmb加算1立案者 = New System.Windows.Forms.ComboBox()
        Me.lbl内容1件数 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.panel提供内容 = New System.Windows.Forms.Panel()
        Me.tableLayoutH27内容1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn上移動 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.btn下移動 = New System.Windows.Forms.Button()
        Me.tab加算２目標 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算2長期達成日 = New FirstCareV5.MyDate()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.tb加算2長期目標 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算2長期設定日 = New FirstCareV5.MyDate()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算2短期達成日 = New FirstCareV5.MyDate()
        Me.tb加算2短期目標 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.SMyDate加算2短期設定日 = New FirstCareV5.MyDate()
        Me.tab加算２内容 = New System.Windows.Forms.TabPage()
        Me.tlp内容メニュー2Header = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.grpプログラム立案者2 = New System.Windows.Forms.GroupBox()
        Me.cmb加算2立案者 = New System.Windows.Forms.ComboBox()
        Me.lbl内容2件数 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblプログラム件数 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.panel提供内容2 = New System.Windows.Forms.Panel()
        Me.tableLayoutH27内容2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn行追加2 = New System.Windows.Forms.Button()
        Me.btn上移動2 = New System.Windows.Forms.Button()
        Me.btn行削除2 = New System.Windows.Forms.Button()
        Me.btn下移動2 = New System.Windows.Forms.Button()
        Me.tab特記事項 = New System.Windows.Forms.TabPage()
        Me.grp特記事項 = New System.Windows.Forms.GroupBox()
        Me.tb特記事項 = New System.Windows.Forms.TextBox()
        Me.cmb機能訓練計画書 = New System.Windows.Forms.ComboBox()
        Me.grp開始日 = New System.Windows.Forms.GroupBox()
        Me.MyDate開始日 = New FirstCareV5.MyDate()
        Me.grp終了日 = New System.Windows.Forms.GroupBox()
        Me.MyDate終了日 = New FirstCareV5.MyDate()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp共同作成者 = New System.Windows.Forms.GroupBox()
        Me.MyHcmb機能訓練共同作成者 = New FirstCareV5.MyHistoryCombo()
        Me.lbl通所介護機能訓練計画書 = New System.Windows.Forms.Label()
        Me.cmb通所介護計画書 = New System.Windows.Forms.ComboBox()
        Me.My提供サービス_H27計画書ページ切り替えボタン1 = New FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp作成日.SuspendLayout()
        Me.grp前回作成日.SuspendLayout()
        Me.grp計画作成者.SuspendLayout()
        Me.tab機能訓練計画書.SuspendLayout()
        Me.tab状況.SuspendLayout()
        Me.grp自宅での活動.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp健康状態.SuspendLayout()
        Me.grp家族の希望.SuspendLayout()
        Me.grp本人の希望.SuspendLayout()
        Me.grp認知症老人.SuspendLayout()
        Me.grp障害老人.SuspendLayout()
        Me.tab加算１目標.SuspendLayout()
        Me.grp短期目標.SuspendLayout()
        Me.grp短期達成日.SuspendLayout()
        Me.grp短期設定日.SuspendLayout()
        Me.grp長期目標.SuspendLayout()
        Me.grp長期達成日.SuspendLayout()
        Me.grp長期設定日.SuspendLayout()
        Me.tab加算１内容.SuspendLayout()
        Me.tlp内容メニュー1Header.SuspendLayout()
        Me.grpプログラム立案者.SuspendLayout()
        Me.panel提供内容.SuspendLayout()
        Me.tab加算２目標.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tab加算２内容.SuspendLayout()
        Me.tlp内容メニュー2Header.SuspendLayout()
        Me.grpプログラム立案者2.SuspendLayout()
        Me.panel提供内容2.SuspendLayout()
        Me.tab特記事項.SuspendLayout()
        Me.grp特記事項.SuspendLayout()
        Me.grp開始日.SuspendLayout()
        Me.grp終了日.SuspendLayout()
        Me.grp共同作成者.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.FirstCareV5.My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 23)
        Me.btn新規.TabIndex = 260
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(798, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 23)
        Me.btn保存.TabIndex = 260
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(861, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 23)
        Me.btn印刷.TabIndex = 260
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(933, 45)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 23)
        Me.btn削除.TabIndex = 260
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'grp作成日
        '
        Me.grp作成日.Controls.Add(Me.SMyDate作成日)
        Me.grp作成日.Location = New System.Drawing.Point(28, 135)
        Me.grp作成日.Name = "grp作成日"
        Me.grp作成日.Size = New System.Drawing.Size(140, 40)
        Me.grp作成日.TabIndex = 0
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
        Me.grp前回作成日.Location = New System.Drawing.Point(174, 135)
        Me.grp前回作成日.Name = "grp前回作成日"
        Me.grp前回作成日.Size = New System.Drawing.Size(140, 40)
        Me.grp前回作成日.TabIndex = 7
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
        Me.grp計画作成者.Location = New System.Drawing.Point(340, 136)
        Me.grp計画作成者.Name = "grp計画作成者"
        Me.grp計画作成者.Size = New System.Drawing.Size(214, 38)
        Me.grp計画作成者.TabIndex = 2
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
        Me.cmb計画作成者.Tag = "作成者,varchar,50"
        '
        'tab機能訓練計画書
        '
        Me.tab機能訓練計画書.Controls.Add(Me.tab状況)
        Me.tab機能訓練計画書.Controls.Add(Me.tab加算１目標)
        Me.tab機能訓練計画書.Controls.Add(Me.tab加算１内容)
        Me.tab機能訓練計画書.Controls.Add(Me.tab加算２目標)
        Me.tab機能訓練計画書.Controls.Add(Me.tab加算２内容)
        Me.tab機能訓練計画書.Controls.Add(Me.tab特記事項)
        Me.tab機能訓練計画書.Location = New System.Drawing.Point(29, 264)
        Me.tab機能訓練計画書.Name = "tab機能訓練計画書"
        Me.tab機能訓練計画書.SelectedIndex = 0
        Me.tab機能訓練計画書.Size = New System.Drawing.Size(942, 385)
        Me.tab機能訓練計画書.TabIndex = 5
        '
        'tab状況
        '
        Me.tab状況.AutoScroll = True
        Me.tab状況.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.tab状況.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab状況.Controls.Add(Me.grp自宅での活動)
        Me.tab状況.Controls.Add(Me.GroupBox2)
        Me.tab状況.Controls.Add(Me.GroupBox1)
        Me.tab状況.Controls.Add(Me.grp健康状態)
        Me.tab状況.Controls.Add(Me.grp家族の希望)
        Me.tab状況.Controls.Add(Me.grp本人の希望)
        Me.tab状況.Controls.Add(Me.grp認知症老人)
        Me.tab状況.Controls.Add(Me.grp障害老人)
        Me.tab状況.Location = New System.Drawing.Point(4, 22)
        Me.tab状況.Name = "tab状況"
        Me.tab状況.Padding = New System.Windows.Forms.Padding(3)
        Me.tab状況.Size = New System.Drawing.Size(934, 359)
        Me.tab状況.TabIndex = 0
        Me.tab状況.Text = "状況"
        '
        'grp自宅での活動
        '
        Me.grp自宅での活動.Controls.Add(Me.tb生活課題)
        Me.grp自宅での活動.Location = New System.Drawing.Point(26, 475)
        Me.grp自宅での活動.Name = "grp自宅での活動"
        Me.grp自宅での活動.Size = New System.Drawing.Size(590, 90)
        Me.grp自宅での活動.TabIndex = 6
        Me.grp自宅での活動.TabStop = False
        Me.grp自宅での活動.Text = "生活課題"
        '
        'tb生活課題
        '
        Me.tb生活課題.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb生活課題.Location = New System.Drawing.Point(12, 14)
        Me.tb生活課題.Multiline = True
        Me.tb生活課題.Name = "tb生活課題"
        Me.tb生活課題.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb生活課題.Size = New System.Drawing.Size(570, 71)
        Me.tb生活課題.TabIndex = 0
        Me.tb生活課題.Tag = "生活課題,varchar,4000"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tb在宅環境)
        Me.GroupBox2.Location = New System.Drawing.Point(26, 580)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(590, 90)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "在宅環境（生活課題に関連する在宅環境課題）"
        '
        'tb在宅環境
        '
        Me.tb在宅環境.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb在宅環境.Location = New System.Drawing.Point(10, 14)
        Me.tb在宅環境.Multiline = True
        Me.tb在宅環境.Name = "tb在宅環境"
        Me.tb在宅環境.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb在宅環境.Size = New System.Drawing.Size(570, 71)
        Me.tb在宅環境.TabIndex = 0
        Me.tb在宅環境.Tag = "在宅環境,varchar,4000"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tb運動時のリスク)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 368)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 90)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "運動時のリスク（血圧、不整脈、呼吸等）"
        '
        'tb運動時のリスク
        '
        Me.tb運動時のリスク.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb運動時のリスク.Location = New System.Drawing.Point(10, 14)
        Me.tb運動時のリスク.Multiline = True
        Me.tb運動時のリスク.Name = "tb運動時のリスク"
        Me.tb運動時のリスク.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb運動時のリスク.Size = New System.Drawing.Size(570, 71)
        Me.tb運動時のリスク.TabIndex = 0
        Me.tb運動時のリスク.Tag = "運動時のリスク,varchar,4000"
        '
        'grp健康状態
        '
        Me.grp健康状態.Controls.Add(Me.tb病名合併症)
        Me.grp健康状態.Location = New System.Drawing.Point(25, 267)
        Me.grp健康状態.Name = "grp健康状態"
        Me.grp健康状態.Size = New System.Drawing.Size(590, 90)
        Me.grp健康状態.TabIndex = 4
        Me.grp健康状態.TabStop = False
        Me.grp健康状態.Text = "病名、合併症（心疾患、呼吸器疾患等）"
        '
        'tb病名合併症
        '
        Me.tb病名合併症.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb病名合併症.Location = New System.Drawing.Point(10, 14)
        Me.tb病名合併症.Multiline = True
        Me.tb病名合併症.Name = "tb病名合併症"
        Me.tb病名合併症.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb病名合併症.Size = New System.Drawing.Size(570, 71)
        Me.tb病名合併症.TabIndex = 0
        Me.tb病名合併症.Tag = "病名_合併症,varchar,4000"
        '
        'grp家族の希望
        '
        Me.grp家族の希望.Controls.Add(Me.tb家族の希望)
        Me.grp家族の希望.Location = New System.Drawing.Point(25, 115)
        Me.grp家族の希望.Name = "grp家族の希望"
        Me.grp家族の希望.Size = New System.Drawing.Size(590, 90)
        Me.grp家族の希望.TabIndex = 1
        Me.grp家族の希望.TabStop = False
        Me.grp家族の希望.Text = "家族の希望"
        '
        'tb家族の希望
        '
        Me.tb家族の希望.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb家族の希望.Location = New System.Drawing.Point(10, 14)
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
        Me.grp本人の希望.Location = New System.Drawing.Point(25, 15)
        Me.grp本人の希望.Name = "grp本人の希望"
        Me.grp本人の希望.Size = New System.Drawing.Size(590, 90)
        Me.grp本人の希望.TabIndex = 0
        Me.grp本人の希望.TabStop = False
        Me.grp本人の希望.Text = "本人の希望"
        '
        'tb本人の希望
        '
        Me.tb本人の希望.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb本人の希望.Location = New System.Drawing.Point(10, 14)
        Me.tb本人の希望.Multiline = True
        Me.tb本人の希望.Name = "tb本人の希望"
        Me.tb本人の希望.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb本人の希望.Size = New System.Drawing.Size(570, 71)
        Me.tb本人の希望.TabIndex = 0
        Me.tb本人の希望.Tag = "本人の希望,varchar,4000"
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
        Me.grp認知症老人.Location = New System.Drawing.Point(450, 216)
        Me.grp認知症老人.Name = "grp認知症老人"
        Me.grp認知症老人.Size = New System.Drawing.Size(360, 37)
        Me.grp認知症老人.TabIndex = 3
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
        Me.grp障害老人.Location = New System.Drawing.Point(25, 216)
        Me.grp障害老人.Name = "grp障害老人"
        Me.grp障害老人.Size = New System.Drawing.Size(400, 37)
        Me.grp障害老人.TabIndex = 2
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
        'tab加算１目標
        '
        Me.tab加算１目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab加算１目標.Controls.Add(Me.grp短期目標)
        Me.tab加算１目標.Controls.Add(Me.grp長期目標)
        Me.tab加算１目標.Location = New System.Drawing.Point(4, 22)
        Me.tab加算１目標.Name = "tab加算１目標"
        Me.tab加算１目標.Padding = New System.Windows.Forms.Padding(3)
        Me.tab加算１目標.Size = New System.Drawing.Size(934, 359)
        Me.tab加算１目標.TabIndex = 1
        Me.tab加算１目標.Text = "加算Ⅰ（目標）"
        '
        'grp短期目標
        '
        Me.grp短期目標.Controls.Add(Me.tb加算1短期目標)
        Me.grp短期目標.Controls.Add(Me.grp短期達成日)
        Me.grp短期目標.Controls.Add(Me.grp短期設定日)
        Me.grp短期目標.Location = New System.Drawing.Point(32, 190)
        Me.grp短期目標.Name = "grp短期目標"
        Me.grp短期目標.Size = New System.Drawing.Size(598, 156)
        Me.grp短期目標.TabIndex = 1
        Me.grp短期目標.TabStop = False
        Me.grp短期目標.Text = "短期目標"
        '
        'tb加算1短期目標
        '
        Me.tb加算1短期目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb加算1短期目標.Location = New System.Drawing.Point(14, 64)
        Me.tb加算1短期目標.MaxLength = 2000
        Me.tb加算1短期目標.Multiline = True
        Me.tb加算1短期目標.Name = "tb加算1短期目標"
        Me.tb加算1短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算1短期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算1短期目標.TabIndex = 2
        '
        'grp短期達成日
        '
        Me.grp短期達成日.Controls.Add(Me.SMyDate加算1短期達成日)
        Me.grp短期達成日.Location = New System.Drawing.Point(175, 18)
        Me.grp短期達成日.Name = "grp短期達成日"
        Me.grp短期達成日.Size = New System.Drawing.Size(140, 40)
        Me.grp短期達成日.TabIndex = 1
        Me.grp短期達成日.TabStop = False
        Me.grp短期達成日.Text = "達成予定日"
        '
        'SMyDate加算1短期達成日
        '
        Me.SMyDate加算1短期達成日._MyIsReadOnly = False
        Me.SMyDate加算1短期達成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算1短期達成日._MyIsボタン表示 = True
        Me.SMyDate加算1短期達成日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算1短期達成日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算1短期達成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算1短期達成日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算1短期達成日.Name = "SMyDate加算1短期達成日"
        Me.SMyDate加算1短期達成日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算1短期達成日.TabIndex = 0
        Me.SMyDate加算1短期達成日.Tag = "加算1_短期_達成予定日,datetime"
        '
        'grp短期設定日
        '
        Me.grp短期設定日.Controls.Add(Me.SMyDate加算1短期設定日)
        Me.grp短期設定日.Location = New System.Drawing.Point(14, 18)
        Me.grp短期設定日.Name = "grp短期設定日"
        Me.grp短期設定日.Size = New System.Drawing.Size(140, 40)
        Me.grp短期設定日.TabIndex = 0
        Me.grp短期設定日.TabStop = False
        Me.grp短期設定日.Text = "設定日"
        '
        'SMyDate加算1短期設定日
        '
        Me.SMyDate加算1短期設定日._MyIsReadOnly = False
        Me.SMyDate加算1短期設定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算1短期設定日._MyIsボタン表示 = True
        Me.SMyDate加算1短期設定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算1短期設定日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算1短期設定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算1短期設定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算1短期設定日.Name = "SMyDate加算1短期設定日"
        Me.SMyDate加算1短期設定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算1短期設定日.TabIndex = 0
        Me.SMyDate加算1短期設定日.Tag = "加算1_短期_設定日,datetime"
        '
        'grp長期目標
        '
        Me.grp長期目標.Controls.Add(Me.tb加算1長期目標)
        Me.grp長期目標.Controls.Add(Me.grp長期達成日)
        Me.grp長期目標.Controls.Add(Me.grp長期設定日)
        Me.grp長期目標.Location = New System.Drawing.Point(32, 18)
        Me.grp長期目標.Name = "grp長期目標"
        Me.grp長期目標.Size = New System.Drawing.Size(598, 156)
        Me.grp長期目標.TabIndex = 0
        Me.grp長期目標.TabStop = False
        Me.grp長期目標.Text = "長期目標"
        '
        'tb加算1長期目標
        '
        Me.tb加算1長期目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb加算1長期目標.Location = New System.Drawing.Point(14, 64)
        Me.tb加算1長期目標.MaxLength = 2000
        Me.tb加算1長期目標.Multiline = True
        Me.tb加算1長期目標.Name = "tb加算1長期目標"
        Me.tb加算1長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算1長期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算1長期目標.TabIndex = 2
        '
        'grp長期達成日
        '
        Me.grp長期達成日.Controls.Add(Me.SMyDate加算1長期達成日)
        Me.grp長期達成日.Location = New System.Drawing.Point(175, 18)
        Me.grp長期達成日.Name = "grp長期達成日"
        Me.grp長期達成日.Size = New System.Drawing.Size(140, 40)
        Me.grp長期達成日.TabIndex = 1
        Me.grp長期達成日.TabStop = False
        Me.grp長期達成日.Text = "達成予定日"
        '
        'SMyDate加算1長期達成日
        '
        Me.SMyDate加算1長期達成日._MyIsReadOnly = False
        Me.SMyDate加算1長期達成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算1長期達成日._MyIsボタン表示 = True
        Me.SMyDate加算1長期達成日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算1長期達成日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算1長期達成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算1長期達成日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算1長期達成日.Name = "SMyDate加算1長期達成日"
        Me.SMyDate加算1長期達成日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算1長期達成日.TabIndex = 0
        Me.SMyDate加算1長期達成日.Tag = ""
        '
        'grp長期設定日
        '
        Me.grp長期設定日.Controls.Add(Me.SMyDate加算1長期設定日)
        Me.grp長期設定日.Location = New System.Drawing.Point(14, 18)
        Me.grp長期設定日.Name = "grp長期設定日"
        Me.grp長期設定日.Size = New System.Drawing.Size(140, 40)
        Me.grp長期設定日.TabIndex = 0
        Me.grp長期設定日.TabStop = False
        Me.grp長期設定日.Text = "設定日"
        '
        'SMyDate加算1長期設定日
        '
        Me.SMyDate加算1長期設定日._MyIsReadOnly = False
        Me.SMyDate加算1長期設定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算1長期設定日._MyIsボタン表示 = True
        Me.SMyDate加算1長期設定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算1長期設定日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算1長期設定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算1長期設定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算1長期設定日.Name = "SMyDate加算1長期設定日"
        Me.SMyDate加算1長期設定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算1長期設定日.TabIndex = 0
        Me.SMyDate加算1長期設定日.Tag = ""
        '
        'tab加算１内容
        '
        Me.tab加算１内容.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab加算１内容.Controls.Add(Me.tlp内容メニュー1Header)
        Me.tab加算１内容.Controls.Add(Me.grpプログラム立案者)
        Me.tab加算１内容.Controls.Add(Me.lbl内容1件数)
        Me.tab加算１内容.Controls.Add(Me.Label12)
        Me.tab加算１内容.Controls.Add(Me.panel提供内容)
        Me.tab加算１内容.Controls.Add(Me.btn行追加)
        Me.tab加算１内容.Controls.Add(Me.btn上移動)
        Me.tab加算１内容.Controls.Add(Me.btn行削除)
        Me.tab加算１内容.Controls.Add(Me.btn下移動)
        Me.tab加算１内容.Location = New System.Drawing.Point(4, 22)
        Me.tab加算１内容.Name = "tab加算１内容"
        Me.tab加算１内容.Padding = New System.Windows.Forms.Padding(3)
        Me.tab加算１内容.Size = New System.Drawing.Size(934, 359)
        Me.tab加算１内容.TabIndex = 2
        Me.tab加算１内容.Text = "加算Ⅰ（内容）"
        '
        'tlp内容メニュー1Header
        '
        Me.tlp内容メニュー1Header.BackColor = System.Drawing.Color.LightGray
        Me.tlp内容メニュー1Header.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp内容メニュー1Header.ColumnCount = 5
        Me.tlp内容メニュー1Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlp内容メニュー1Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.tlp内容メニュー1Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 270.0!))
        Me.tlp内容メニュー1Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 437.0!))
        Me.tlp内容メニュー1Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 352.0!))
        Me.tlp内容メニュー1Header.Controls.Add(Me.Label7, 1, 0)
        Me.tlp内容メニュー1Header.Controls.Add(Me.Label10, 2, 0)
        Me.tlp内容メニュー1Header.Controls.Add(Me.Label11, 3, 0)
        Me.tlp内容メニュー1Header.Controls.Add(Me.Label1, 0, 0)
        Me.tlp内容メニュー1Header.Controls.Add(Me.Label3, 4, 0)
        Me.tlp内容メニュー1Header.Location = New System.Drawing.Point(1, 70)
        Me.tlp内容メニュー1Header.Name = "tlp内容メニュー1Header"
        Me.tlp内容メニュー1Header.RowCount = 1
        Me.tlp内容メニュー1Header.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp内容メニュー1Header.Size = New System.Drawing.Size(1350, 32)
        Me.tlp内容メニュー1Header.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(47, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(344, 30)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "プログラム内容"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(398, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(264, 30)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "留意点"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(669, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(431, 30)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "頻度・時間" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（強度の目標／強度の単位／量の目標／量の単位）"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "No"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1107, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "主な実施者"
        '
        'grpプログラム立案者
        '
        Me.grpプログラム立案者.Controls.Add(Me.cmb加算1立案者)
        Me.grpプログラム立案者.Location = New System.Drawing.Point(20, 13)
        Me.grpプログラム立案者.Name = "grpプログラム立案者"
        Me.grpプログラム立案者.Size = New System.Drawing.Size(219, 42)
        Me.grpプログラム立案者.TabIndex = 0
        Me.grpプログラム立案者.TabStop = False
        Me.grpプログラム立案者.Text = "プログラム立案者"
        '
        'cmb加算1立案者
        '
        Me.cmb加算1立案者.FormattingEnabled = True
        Me.cmb加算1立案者.Location = New System.Drawing.Point(10, 15)
        Me.cmb加算1立案者.Name = "cmb加算1立案者"
        Me.cmb加算1立案者.Size = New System.Drawing.Size(200, 20)
        Me.cmb加算1立案者.TabIndex = 0
        Me.cmb加算1立案者.Tag = "加算1_プログラム立案者,varchar,50"
        '
        'lbl内容1件数
        '
        Me.lbl内容1件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl内容1件数.ForeColor = System.Drawing.Color.Gray
        Me.lbl内容1件数.Location = New System.Drawing.Point(861, 337)
        Me.lbl内容1件数.Name = "lbl内容1件数"
        Me.lbl内容1件数.Size = New System.Drawing.Size(56, 12)
        Me.lbl内容1件数.TabIndex = 398
        Me.lbl内容1件数.Text = "5件"
        Me.lbl内容1件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(764, 337)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 397
        Me.Label12.Text = "登録件数"
        '
        'panel提供内容
        '
        Me.panel提供内容.AutoScroll = True
        Me.panel提供内容.BackColor = System.Drawing.Color.Gainsboro
        Me.panel提供内容.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel提供内容.Controls.Add(Me.tableLayoutH27内容1)
        Me.panel提供内容.Location = New System.Drawing.Point(1, 102)
        Me.panel提供内容.Name = "panel提供内容"
        Me.panel提供内容.Size = New System.Drawing.Size(933, 220)
        Me.panel提供内容.TabIndex = 395
        '
        'tableLayoutH27内容1
        '
        Me.tableLayoutH27内容1.AutoSize = True
        Me.tableLayoutH27内容1.BackColor = System.Drawing.Color.Gainsboro
        Me.tableLayoutH27内容1.ColumnCount = 1
        Me.tableLayoutH27内容1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1330.0!))
        Me.tableLayoutH27内容1.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutH27内容1.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayoutH27内容1.Name = "tableLayoutH27内容1"
        Me.tableLayoutH27内容1.RowCount = 1
        Me.tableLayoutH27内容1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutH27内容1.Size = New System.Drawing.Size(1330, 45)
        Me.tableLayoutH27内容1.TabIndex = 0
        '
        'btn行追加
        '
        Me.btn行追加.Location = New System.Drawing.Point(599, 33)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.Size = New System.Drawing.Size(74, 22)
        Me.btn行追加.TabIndex = 1
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.UseVisualStyleBackColor = True
        '
        'btn上移動
        '
        Me.btn上移動.Location = New System.Drawing.Point(679, 33)
        Me.btn上移動.Name = "btn上移動"
        Me.btn上移動.Size = New System.Drawing.Size(74, 22)
        Me.btn上移動.TabIndex = 2
        Me.btn上移動.Text = "上へ移動"
        Me.btn上移動.UseVisualStyleBackColor = True
        '
        'btn行削除
        '
        Me.btn行削除.Location = New System.Drawing.Point(839, 33)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.Size = New System.Drawing.Size(74, 22)
        Me.btn行削除.TabIndex = 4
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.UseVisualStyleBackColor = True
        '
        'btn下移動
        '
        Me.btn下移動.Location = New System.Drawing.Point(759, 33)
        Me.btn下移動.Name = "btn下移動"
        Me.btn下移動.Size = New System.Drawing.Size(74, 22)
        Me.btn下移動.TabIndex = 3
        Me.btn下移動.Text = "下へ移動"
        Me.btn下移動.UseVisualStyleBackColor = True
        '
        'tab加算２目標
        '
        Me.tab加算２目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab加算２目標.Controls.Add(Me.GroupBox3)
        Me.tab加算２目標.Controls.Add(Me.GroupBox5)
        Me.tab加算２目標.Location = New System.Drawing.Point(4, 22)
        Me.tab加算２目標.Name = "tab加算２目標"
        Me.tab加算２目標.Size = New System.Drawing.Size(934, 359)
        Me.tab加算２目標.TabIndex = 5
        Me.tab加算２目標.Text = "加算Ⅱ（目標）"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.tb加算2長期目標)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(32, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(597, 155)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "長期目標"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.SMyDate加算2長期達成日)
        Me.GroupBox7.Location = New System.Drawing.Point(174, 18)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(140, 40)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "達成予定日"
        '
        'SMyDate加算2長期達成日
        '
        Me.SMyDate加算2長期達成日._MyIsReadOnly = False
        Me.SMyDate加算2長期達成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算2長期達成日._MyIsボタン表示 = True
        Me.SMyDate加算2長期達成日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算2長期達成日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算2長期達成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算2長期達成日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算2長期達成日.Name = "SMyDate加算2長期達成日"
        Me.SMyDate加算2長期達成日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算2長期達成日.TabIndex = 0
        Me.SMyDate加算2長期達成日.Tag = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.MyDate2)
        Me.GroupBox8.Location = New System.Drawing.Point(177, 18)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(140, 40)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "達成日"
        '
        'MyDate2
        '
        Me.MyDate2._MyIsReadOnly = False
        Me.MyDate2._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate2._MyIsボタン表示 = True
        Me.MyDate2._My日付 = New Date(CType(0, Long))
        Me.MyDate2.BackColor = System.Drawing.Color.White
        Me.MyDate2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate2.Location = New System.Drawing.Point(7, 13)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.Size = New System.Drawing.Size(125, 19)
        Me.MyDate2.TabIndex = 0
        Me.MyDate2.Tag = ""
        '
        'tb加算2長期目標
        '
        Me.tb加算2長期目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb加算2長期目標.Location = New System.Drawing.Point(14, 64)
        Me.tb加算2長期目標.MaxLength = 2000
        Me.tb加算2長期目標.Multiline = True
        Me.tb加算2長期目標.Name = "tb加算2長期目標"
        Me.tb加算2長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算2長期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算2長期目標.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.SMyDate加算2長期設定日)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 18)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(140, 40)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "設定日"
        '
        'SMyDate加算2長期設定日
        '
        Me.SMyDate加算2長期設定日._MyIsReadOnly = False
        Me.SMyDate加算2長期設定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算2長期設定日._MyIsボタン表示 = True
        Me.SMyDate加算2長期設定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算2長期設定日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算2長期設定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算2長期設定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算2長期設定日.Name = "SMyDate加算2長期設定日"
        Me.SMyDate加算2長期設定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算2長期設定日.TabIndex = 0
        Me.SMyDate加算2長期設定日.Tag = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.tb加算2短期目標)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Location = New System.Drawing.Point(32, 190)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(597, 160)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "短期目標"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.SMyDate加算2短期達成日)
        Me.GroupBox9.Location = New System.Drawing.Point(176, 18)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(140, 40)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "達成予定日"
        '
        'SMyDate加算2短期達成日
        '
        Me.SMyDate加算2短期達成日._MyIsReadOnly = False
        Me.SMyDate加算2短期達成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算2短期達成日._MyIsボタン表示 = True
        Me.SMyDate加算2短期達成日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算2短期達成日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算2短期達成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算2短期達成日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算2短期達成日.Name = "SMyDate加算2短期達成日"
        Me.SMyDate加算2短期達成日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算2短期達成日.TabIndex = 0
        Me.SMyDate加算2短期達成日.Tag = "加算2_短期_達成予定日,datetime"
        '
        'tb加算2短期目標
        '
        Me.tb加算2短期目標.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb加算2短期目標.Location = New System.Drawing.Point(14, 64)
        Me.tb加算2短期目標.MaxLength = 2000
        Me.tb加算2短期目標.Multiline = True
        Me.tb加算2短期目標.Name = "tb加算2短期目標"
        Me.tb加算2短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算2短期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算2短期目標.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SMyDate加算2短期設定日)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(140, 40)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "設定日"
        '
        'SMyDate加算2短期設定日
        '
        Me.SMyDate加算2短期設定日._MyIsReadOnly = False
        Me.SMyDate加算2短期設定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate加算2短期設定日._MyIsボタン表示 = True
        Me.SMyDate加算2短期設定日._My日付 = New Date(CType(0, Long))
        Me.SMyDate加算2短期設定日.BackColor = System.Drawing.Color.White
        Me.SMyDate加算2短期設定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate加算2短期設定日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate加算2短期設定日.Name = "SMyDate加算2短期設定日"
        Me.SMyDate加算2短期設定日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate加算2短期設定日.TabIndex = 0
        Me.SMyDate加算2短期設定日.Tag = "加算2_短期_設定日,datetime"
        '
        'tab加算２内容
        '
        Me.tab加算２内容.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab加算２内容.Controls.Add(Me.tlp内容メニュー2Header)
        Me.tab加算２内容.Controls.Add(Me.grpプログラム立案者2)
        Me.tab加算２内容.Controls.Add(Me.lbl内容2件数)
        Me.tab加算２内容.Controls.Add(Me.Label16)
        Me.tab加算２内容.Controls.Add(Me.lblプログラム件数)
        Me.tab加算２内容.Controls.Add(Me.Label9)
        Me.tab加算２内容.Controls.Add(Me.panel提供内容2)
        Me.tab加算２内容.Controls.Add(Me.btn行追加2)
        Me.tab加算２内容.Controls.Add(Me.btn上移動2)
        Me.tab加算２内容.Controls.Add(Me.btn行削除2)
        Me.tab加算２内容.Controls.Add(Me.btn下移動2)
        Me.tab加算２内容.Location = New System.Drawing.Point(4, 22)
        Me.tab加算２内容.Name = "tab加算２内容"
        Me.tab加算２内容.Padding = New System.Windows.Forms.Padding(3)
        Me.tab加算２内容.Size = New System.Drawing.Size(934, 359)
        Me.tab加算２内容.TabIndex = 3
        Me.tab加算２内容.Text = "加算Ⅱ（内容）"
        '
        'tlp内容メニュー2Header
        '
        Me.tlp内容メニュー2Header.BackColor = System.Drawing.Color.LightGray
        Me.tlp内容メニュー2Header.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp内容メニュー2Header.ColumnCount = 5
        Me.tlp内容メニュー2Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlp内容メニュー2Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.tlp内容メニュー2Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 270.0!))
        Me.tlp内容メニュー2Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 437.0!))
        Me.tlp内容メニュー2Header.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 352.0!))
        Me.tlp内容メニュー2Header.Controls.Add(Me.Label2, 1, 0)
        Me.tlp内容メニュー2Header.Controls.Add(Me.Label4, 2, 0)
        Me.tlp内容メニュー2Header.Controls.Add(Me.Label5, 3, 0)
        Me.tlp内容メニュー2Header.Controls.Add(Me.Label8, 0, 0)
        Me.tlp内容メニュー2Header.Controls.Add(Me.Label18, 4, 0)
        Me.tlp内容メニュー2Header.Location = New System.Drawing.Point(1, 70)
        Me.tlp内容メニュー2Header.Name = "tlp内容メニュー2Header"
        Me.tlp内容メニュー2Header.RowCount = 1
        Me.tlp内容メニュー2Header.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp内容メニュー2Header.Size = New System.Drawing.Size(1350, 32)
        Me.tlp内容メニュー2Header.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(47, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 30)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "プログラム内容"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(398, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 30)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "留意点"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(669, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(431, 30)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "頻度・時間" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（強度の目標／強度の単位／量の目標／量の単位）"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "No"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(1107, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 12)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "主な実施者"
        '
        'grpプログラム立案者2
        '
        Me.grpプログラム立案者2.Controls.Add(Me.cmb加算2立案者)
        Me.grpプログラム立案者2.Location = New System.Drawing.Point(20, 13)
        Me.grpプログラム立案者2.Name = "grpプログラム立案者2"
        Me.grpプログラム立案者2.Size = New System.Drawing.Size(219, 42)
        Me.grpプログラム立案者2.TabIndex = 0
        Me.grpプログラム立案者2.TabStop = False
        Me.grpプログラム立案者2.Text = "プログラム立案者"
        '
        'cmb加算2立案者
        '
        Me.cmb加算2立案者.FormattingEnabled = True
        Me.cmb加算2立案者.Location = New System.Drawing.Point(10, 15)
        Me.cmb加算2立案者.Name = "cmb加算2立案者"
        Me.cmb加算2立案者.Size = New System.Drawing.Size(200, 20)
        Me.cmb加算2立案者.TabIndex = 0
        Me.cmb加算2立案者.Tag = "加算2_プログラム立案者,varchar,50"
        '
        'lbl内容2件数
        '
        Me.lbl内容2件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl内容2件数.ForeColor = System.Drawing.Color.Gray
        Me.lbl内容2件数.Location = New System.Drawing.Point(861, 337)
        Me.lbl内容2件数.Name = "lbl内容2件数"
        Me.lbl内容2件数.Size = New System.Drawing.Size(56, 12)
        Me.lbl内容2件数.TabIndex = 406
        Me.lbl内容2件数.Text = "5件"
        Me.lbl内容2件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(764, 337)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 405
        Me.Label16.Text = "登録件数"
        '
        'lblプログラム件数
        '
        Me.lblプログラム件数.BackColor = System.Drawing.SystemColors.ControlLight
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
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(759, 366)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 401
        Me.Label9.Text = "登録件数"
        '
        'panel提供内容2
        '
        Me.panel提供内容2.AutoScroll = True
        Me.panel提供内容2.BackColor = System.Drawing.Color.Gainsboro
        Me.panel提供内容2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel提供内容2.Controls.Add(Me.tableLayoutH27内容2)
        Me.panel提供内容2.Location = New System.Drawing.Point(1, 102)
        Me.panel提供内容2.Name = "panel提供内容2"
        Me.panel提供内容2.Size = New System.Drawing.Size(933, 220)
        Me.panel提供内容2.TabIndex = 400
        '
        'tableLayoutH27内容2
        '
        Me.tableLayoutH27内容2.AutoSize = True
        Me.tableLayoutH27内容2.BackColor = System.Drawing.Color.Gainsboro
        Me.tableLayoutH27内容2.ColumnCount = 1
        Me.tableLayoutH27内容2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1330.0!))
        Me.tableLayoutH27内容2.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutH27内容2.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayoutH27内容2.Name = "tableLayoutH27内容2"
        Me.tableLayoutH27内容2.RowCount = 1
        Me.tableLayoutH27内容2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutH27内容2.Size = New System.Drawing.Size(1330, 45)
        Me.tableLayoutH27内容2.TabIndex = 0
        '
        'btn行追加2
        '
        Me.btn行追加2.Location = New System.Drawing.Point(599, 33)
        Me.btn行追加2.Name = "btn行追加2"
        Me.btn行追加2.Size = New System.Drawing.Size(74, 22)
        Me.btn行追加2.TabIndex = 1
        Me.btn行追加2.Text = "行追加"
        Me.btn行追加2.UseVisualStyleBackColor = True
        '
        'btn上移動2
        '
        Me.btn上移動2.Location = New System.Drawing.Point(679, 33)
        Me.btn上移動2.Name = "btn上移動2"
        Me.btn上移動2.Size = New System.Drawing.Size(74, 22)
        Me.btn上移動2.TabIndex = 2
        Me.btn上移動2.Text = "上へ移動"
        Me.btn上移動2.UseVisualStyleBackColor = True
        '
        'btn行削除2
        '
        Me.btn行削除2.Location = New System.Drawing.Point(839, 33)
        Me.btn行削除2.Name = "btn行削除2"
        Me.btn行削除2.Size = New System.Drawing.Size(74, 22)
        Me.btn行削除2.TabIndex = 4
        Me.btn行削除2.Text = "行削除"
        Me.btn行削除2.UseVisualStyleBackColor = True
        '
        'btn下移動2
        '
        Me.btn下移動2.Location = New System.Drawing.Point(759, 33)
        Me.btn下移動2.Name = "btn下移動2"
        Me.btn下移動2.Size = New System.Drawing.Size(74, 22)
        Me.btn下移動2.TabIndex = 3
        Me.btn下移動2.Text = "下へ移動"
        Me.btn下移動2.UseVisualStyleBackColor = True
        '
        'tab特記事項
        '
        Me.tab特記事項.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tab特記事項.Controls.Add(Me.grp特記事項)
        Me.tab特記事項.Location = New System.Drawing.Point(4, 22)
        Me.tab特記事項.Name = "tab特記事項"
        Me.tab特記事項.Padding = New System.Windows.Forms.Padding(3)
        Me.tab特記事項.Size = New System.Drawing.Size(934, 359)
        Me.tab特記事項.TabIndex = 4
        Me.tab特記事項.Text = "特記事項"
        '
        'grp特記事項
        '
        Me.grp特記事項.Controls.Add(Me.tb特記事項)
        Me.grp特記事項.Location = New System.Drawing.Point(25, 20)
        Me.grp特記事項.Name = "grp特記事項"
        Me.grp特記事項.Size = New System.Drawing.Size(594, 147)
        Me.grp特記事項.TabIndex = 0
        Me.grp特記事項.TabStop = False
        Me.grp特記事項.Text = "特記事項"
        '
        'tb特記事項
        '
        Me.tb特記事項.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb特記事項.Location = New System.Drawing.Point(11, 16)
        Me.tb特記事項.Multiline = True
        Me.tb特記事項.Name = "tb特記事項"
        Me.tb特記事項.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb特記事項.Size = New System.Drawing.Size(570, 121)
        Me.tb特記事項.TabIndex = 0
        Me.tb特記事項.Tag = "特記事項,varchar,4000"
        '
        'cmb機能訓練計画書
        '
        Me.cmb機能訓練計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb機能訓練計画書.FormattingEnabled = True
        Me.cmb機能訓練計画書.Location = New System.Drawing.Point(661, 149)
        Me.cmb機能訓練計画書.Name = "cmb機能訓練計画書"
        Me.cmb機能訓練計画書.Size = New System.Drawing.Size(310, 20)
        Me.cmb機能訓練計画書.TabIndex = 5
        Me.cmb機能訓練計画書.Tag = ""
        '
        'grp開始日
        '
        Me.grp開始日.Controls.Add(Me.MyDate開始日)
        Me.grp開始日.Location = New System.Drawing.Point(28, 220)
        Me.grp開始日.Name = "grp開始日"
        Me.grp開始日.Size = New System.Drawing.Size(139, 38)
        Me.grp開始日.TabIndex = 272
        Me.grp開始日.TabStop = False
        Me.grp開始日.Text = "開始日"
        '
        'MyDate開始日
        '
        Me.MyDate開始日._MyIsReadOnly = False
        Me.MyDate開始日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate開始日._MyIsボタン表示 = True
        Me.MyDate開始日._My日付 = New Date(CType(0, Long))
        Me.MyDate開始日.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.MyDate開始日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate開始日.Location = New System.Drawing.Point(8, 15)
        Me.MyDate開始日.Name = "MyDate開始日"
        Me.MyDate開始日.Size = New System.Drawing.Size(125, 19)
        Me.MyDate開始日.TabIndex = 274
        Me.MyDate開始日.Tag = "開始日,datetime"
        '
        'grp終了日
        '
        Me.grp終了日.Controls.Add(Me.MyDate終了日)
        Me.grp終了日.Location = New System.Drawing.Point(174, 220)
        Me.grp終了日.Name = "grp終了日"
        Me.grp終了日.Size = New System.Drawing.Size(140, 38)
        Me.grp終了日.TabIndex = 273
        Me.grp終了日.TabStop = False
        Me.grp終了日.Text = "終了日"
        '
        'MyDate終了日
        '
        Me.MyDate終了日._MyIsReadOnly = False
        Me.MyDate終了日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate終了日._MyIsボタン表示 = True
        Me.MyDate終了日._My日付 = New Date(CType(0, Long))
        Me.MyDate終了日.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.MyDate終了日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate終了日.Location = New System.Drawing.Point(8, 15)
        Me.MyDate終了日.Name = "MyDate終了日"
        Me.MyDate終了日.Size = New System.Drawing.Size(125, 19)
        Me.MyDate終了日.TabIndex = 271
        Me.MyDate終了日.Tag = "終了日,datetime"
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
        Me.grp共同作成者.Controls.Add(Me.MyHcmb機能訓練共同作成者)
        Me.grp共同作成者.Location = New System.Drawing.Point(28, 177)
        Me.grp共同作成者.Name = "grp共同作成者"
        Me.grp共同作成者.Size = New System.Drawing.Size(497, 40)
        Me.grp共同作成者.TabIndex = 274
        Me.grp共同作成者.TabStop = False
        Me.grp共同作成者.Text = "共同作成者"
        '
        'MyHcmb機能訓練共同作成者
        '
        Me.MyHcmb機能訓練共同作成者._MyMax漢字文字数 = 38
        Me.MyHcmb機能訓練共同作成者._Myかな漢字モード = True
        Me.MyHcmb機能訓練共同作成者._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHcmb機能訓練共同作成者._Myツールチップ = Nothing
        Me.MyHcmb機能訓練共同作成者._Myデータ取得または設定 = ""
        Me.MyHcmb機能訓練共同作成者._Myヒストリ項目名 = "H27_機能訓練共同作成者"
        Me.MyHcmb機能訓練共同作成者.BackColor = System.Drawing.Color.White
        Me.MyHcmb機能訓練共同作成者.Location = New System.Drawing.Point(7, 14)
        Me.MyHcmb機能訓練共同作成者.Name = "MyHcmb機能訓練共同作成者"
        Me.MyHcmb機能訓練共同作成者.Size = New System.Drawing.Size(484, 20)
        Me.MyHcmb機能訓練共同作成者.TabIndex = 0
        Me.MyHcmb機能訓練共同作成者.Tag = "共同作成者,varchar,76"
        '
        'lbl通所介護機能訓練計画書
        '
        Me.lbl通所介護機能訓練計画書.AutoSize = True
        Me.lbl通所介護機能訓練計画書.Location = New System.Drawing.Point(658, 136)
        Me.lbl通所介護機能訓練計画書.Name = "lbl通所介護機能訓練計画書"
        Me.lbl通所介護機能訓練計画書.Size = New System.Drawing.Size(215, 12)
        Me.lbl通所介護機能訓練計画書.TabIndex = 281
        Me.lbl通所介護機能訓練計画書.Text = "通所介護計画書No - 機能訓練計画書No"
        '
        'cmb通所介護計画書
        '
        Me.cmb通所介護計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb通所介護計画書.FormattingEnabled = True
        Me.cmb通所介護計画書.Location = New System.Drawing.Point(797, 103)
        Me.cmb通所介護計画書.Name = "cmb通所介護計画書"
        Me.cmb通所介護計画書.Size = New System.Drawing.Size(170, 20)
        Me.cmb通所介護計画書.TabIndex = 4
        Me.cmb通所介護計画書.Tag = ""
        Me.cmb通所介護計画書.Visible = False
        '
        'My提供サービス_H27計画書ページ切り替えボタン1
        '
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Location = New System.Drawing.Point(28, 96)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Name = "My提供サービス_H27計画書ページ切り替えボタン1"
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Size = New System.Drawing.Size(710, 35)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.TabIndex = 258
        Me.My提供サービス_H27計画書ページ切り替えボタン1.タブシート_番号 = en.タブシート_番号.提供サービス計画書_通所介護
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.TOP画面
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
        Me.My利用者パネル1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 257
        Me.My利用者パネル1.TabStop = False
        Me.My利用者パネル1.Tag = ""
        '
        'f提供サービス計画書_H27機能訓練計画書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.lbl通所介護機能訓練計画書)
        Me.Controls.Add(Me.grp共同作成者)
        Me.Controls.Add(Me.tab機能訓練計画書)
        Me.Controls.Add(Me.cmb機能訓練計画書)
        Me.Controls.Add(Me.cmb通所介護計画書)
        Me.Controls.Add(Me.grp終了日)
        Me.Controls.Add(Me.grp開始日)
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
        Me.Name = "f提供サービス計画書_H27機能訓練計画書"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp作成日.ResumeLayout(False)
        Me.grp前回作成日.ResumeLayout(False)
        Me.grp計画作成者.ResumeLayout(False)
        Me.tab機能訓練計画書.ResumeLayout(False)
        Me.tab状況.ResumeLayout(False)
        Me.grp自宅での活動.ResumeLayout(False)
        Me.grp自宅での活動.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp健康状態.ResumeLayout(False)
        Me.grp健康状態.PerformLayout()
        Me.grp家族の希望.ResumeLayout(False)
        Me.grp家族の希望.PerformLayout()
        Me.grp本人の希望.ResumeLayout(False)
        Me.grp本人の希望.PerformLayout()
        Me.grp認知症老人.ResumeLayout(False)
        Me.grp認知症老人.PerformLayout()
        Me.grp障害老人.ResumeLayout(False)
        Me.grp障害老人.PerformLayout()
        Me.tab加算１目標.ResumeLayout(False)
        Me.grp短期目標.ResumeLayout(False)
        Me.grp短期目標.PerformLayout()
        Me.grp短期達成日.ResumeLayout(False)
        Me.grp短期設定日.ResumeLayout(False)
        Me.grp長期目標.ResumeLayout(False)
        Me.grp長期目標.PerformLayout()
        Me.grp長期達成日.ResumeLayout(False)
        Me.grp長期設定日.ResumeLayout(False)
        Me.tab加算１内容.ResumeLayout(False)
        Me.tab加算１内容.PerformLayout()
        Me.tlp内容メニュー1Header.ResumeLayout(False)
        Me.tlp内容メニュー1Header.PerformLayout()
        Me.grpプログラム立案者.ResumeLayout(False)
        Me.panel提供内容.ResumeLayout(False)
        Me.panel提供内容.PerformLayout()
        Me.tab加算２目標.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.tab加算２内容.ResumeLayout(False)
        Me.tab加算２内容.PerformLayout()
        Me.tlp内容メニュー2Header.ResumeLayout(False)
        Me.tlp内容メニュー2Header.PerformLayout()
        Me.grpプログラム立案者2.ResumeLayout(False)
        Me.panel提供内容2.ResumeLayout(False)
        Me.panel提供内容2.PerformLayout()
        Me.tab特記事項.ResumeLayout(False)
        Me.grp特記事項.ResumeLayout(False)
        Me.grp特記事項.PerformLayout()
        Me.grp開始日.ResumeLayout(False)
        Me.grp終了日.ResumeLayout(False)
        Me.grp共同作成者.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My提供サービス_H27計画書ページ切り替えボタン1 As Abstract提供サービス_H27計画書ページ切り替えボタン
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents SMyDate作成日 As FirstCareV5.MyDate
    Friend WithEvents SMyDate前回作成日 As FirstCareV5.MyDate
    Friend WithEvents grp作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp前回作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp計画作成者 As System.Windows.Forms.GroupBox
    Friend WithEvents tab機能訓練計画書 As System.Windows.Forms.TabControl
    Friend WithEvents tab状況 As System.Windows.Forms.TabPage
    Friend WithEvents tab加算１目標 As System.Windows.Forms.TabPage
    Friend WithEvents tab加算１内容 As System.Windows.Forms.TabPage
    Friend WithEvents tab加算２内容 As System.Windows.Forms.TabPage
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
    Friend WithEvents grp短期設定日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算1短期設定日 As FirstCareV5.MyDate
    Friend WithEvents grp長期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents grp長期設定日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算1長期設定日 As FirstCareV5.MyDate
    Friend WithEvents grp特記事項 As System.Windows.Forms.GroupBox
    Friend WithEvents grp自宅での活動 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp健康状態 As System.Windows.Forms.GroupBox
    Friend WithEvents grp家族の希望 As System.Windows.Forms.GroupBox
    Friend WithEvents grp本人の希望 As System.Windows.Forms.GroupBox
    Friend WithEvents tb家族の希望 As System.Windows.Forms.TextBox
    Friend WithEvents tb本人の希望 As System.Windows.Forms.TextBox
    Friend WithEvents tb生活課題 As System.Windows.Forms.TextBox
    Friend WithEvents tb運動時のリスク As System.Windows.Forms.TextBox
    Friend WithEvents tb病名合併症 As System.Windows.Forms.TextBox
    Friend WithEvents tb加算1短期目標 As System.Windows.Forms.TextBox
    Friend WithEvents tb加算1長期目標 As System.Windows.Forms.TextBox
    Friend WithEvents tb特記事項 As System.Windows.Forms.TextBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn上移動 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents btn下移動 As System.Windows.Forms.Button
    Friend WithEvents panel提供内容 As System.Windows.Forms.Panel
    Friend WithEvents tableLayoutH27内容1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl内容1件数 As System.Windows.Forms.Label
    Friend WithEvents btn行追加2 As System.Windows.Forms.Button
    Friend WithEvents btn上移動2 As System.Windows.Forms.Button
    Friend WithEvents btn行削除2 As System.Windows.Forms.Button
    Friend WithEvents btn下移動2 As System.Windows.Forms.Button
    Friend WithEvents panel提供内容2 As System.Windows.Forms.Panel
    Friend WithEvents lblプログラム件数 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb在宅環境 As System.Windows.Forms.TextBox
    Friend WithEvents grpプログラム立案者 As System.Windows.Forms.GroupBox
    Friend WithEvents tab加算２目標 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tb加算2長期目標 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算2長期設定日 As FirstCareV5.MyDate
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tb加算2短期目標 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算2短期設定日 As FirstCareV5.MyDate
    Friend WithEvents cmb機能訓練計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents MyDate3 As FirstCareV5.MyDate
    Friend WithEvents MyDate終了日 As FirstCareV5.MyDate
    Friend WithEvents grp開始日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp終了日 As System.Windows.Forms.GroupBox
    Friend WithEvents MyDate開始日 As FirstCareV5.MyDate
    Friend WithEvents tlp内容メニュー1Header As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl内容2件数 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tableLayoutH27内容2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpプログラム立案者2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb加算1立案者 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb加算2立案者 As System.Windows.Forms.ComboBox
    Friend WithEvents grp短期達成日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算1短期達成日 As FirstCareV5.MyDate
    Friend WithEvents grp長期達成日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算1長期達成日 As FirstCareV5.MyDate
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算2長期達成日 As FirstCareV5.MyDate
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents MyDate2 As FirstCareV5.MyDate
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate加算2短期達成日 As FirstCareV5.MyDate
    Friend WithEvents tlp内容メニュー2Header As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grp共同作成者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl通所介護機能訓練計画書 As System.Windows.Forms.Label
    Friend WithEvents cmb通所介護計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents MyHcmb機能訓練共同作成者 As FirstCareV5.MyHistoryCombo
End Class
