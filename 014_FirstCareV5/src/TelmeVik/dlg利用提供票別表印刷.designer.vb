Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg利用提供票別表印刷
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panel条件設定 = New System.Windows.Forms.Panel()
        Me.grp提供票印刷単位 = New System.Windows.Forms.GroupBox()
        Me.cmb指定サービス = New System.Windows.Forms.ComboBox()
        Me.cmb指定事業所 = New System.Windows.Forms.ComboBox()
        Me.radio提供票印刷_指定サービスのみ = New System.Windows.Forms.RadioButton()
        Me.radio提供票印刷_指定事業所のみ = New System.Windows.Forms.RadioButton()
        Me.radio提供票印刷_サービス毎 = New System.Windows.Forms.RadioButton()
        Me.radio提供票印刷_全サービス一枚 = New System.Windows.Forms.RadioButton()
        Me.chk別表に償還払いの時文言印刷 = New System.Windows.Forms.CheckBox()
        Me.chk作成年月日有無 = New System.Windows.Forms.CheckBox()
        Me.grp作成年月日 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grp枠外作成日 = New System.Windows.Forms.GroupBox()
        Me.chk枠外作成日なし = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl枠外作成年月日タイトル = New System.Windows.Forms.Label()
        Me.txt枠外作成日タイトル = New System.Windows.Forms.TextBox()
        Me.chk性別表示有無 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radioAmikake_3 = New System.Windows.Forms.RadioButton()
        Me.radioAmikake_2 = New System.Windows.Forms.RadioButton()
        Me.radioAmikake_1 = New System.Windows.Forms.RadioButton()
        Me.chk福祉用具に商品名を印刷 = New System.Windows.Forms.CheckBox()
        Me.chk実施結果記入欄を印刷 = New System.Windows.Forms.CheckBox()
        Me.cmbTanto2 = New System.Windows.Forms.ComboBox()
        Me.chkSyurui99 = New System.Windows.Forms.CheckBox()
        Me.chkYoboKaisu = New System.Windows.Forms.CheckBox()
        Me.chkCalendarMoji = New System.Windows.Forms.CheckBox()
        Me.cmbBusu = New System.Windows.Forms.ComboBox()
        Me.lbl印刷部数 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chk提供票を事業所_時間順に印刷 = New System.Windows.Forms.CheckBox()
        Me.chkOptJigyosya = New System.Windows.Forms.CheckBox()
        Me.radioJigyosyo_2 = New System.Windows.Forms.RadioButton()
        Me.radioJigyosyo_1 = New System.Windows.Forms.RadioButton()
        Me.chkOptKohi = New System.Windows.Forms.CheckBox()
        Me.chkOptRiyoran = New System.Windows.Forms.CheckBox()
        Me.grp印刷対象 = New System.Windows.Forms.GroupBox()
        Me.chk月間予定表 = New System.Windows.Forms.CheckBox()
        Me.chkTeikyoBepyo = New System.Windows.Forms.CheckBox()
        Me.chkTeikyohyo = New System.Windows.Forms.CheckBox()
        Me.chkRiyoBepyo = New System.Windows.Forms.CheckBox()
        Me.chkRiyohyo = New System.Windows.Forms.CheckBox()
        Me.chkCalendar = New System.Windows.Forms.CheckBox()
        Me.chkSenmon = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chk小多機能サービス種別非表示 = New System.Windows.Forms.CheckBox()
        Me.panel対象利用者 = New System.Windows.Forms.Panel()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkプランが暫定のとき印刷しない = New System.Windows.Forms.CheckBox()
        Me.grpPDFファイル単位 = New System.Windows.Forms.GroupBox()
        Me.radioPdf事業所ごと = New System.Windows.Forms.RadioButton()
        Me.radioPdf利用者ごと = New System.Windows.Forms.RadioButton()
        Me.cmb包括支援センター別指定 = New System.Windows.Forms.ComboBox()
        Me.radio包括支援センター分一括印刷 = New System.Windows.Forms.RadioButton()
        Me.line = New System.Windows.Forms.Panel()
        Me.line_gray = New System.Windows.Forms.PictureBox()
        Me.line_white = New System.Windows.Forms.PictureBox()
        Me.Radio全利用者一括印刷 = New System.Windows.Forms.RadioButton()
        Me.grp一括印刷順序 = New System.Windows.Forms.GroupBox()
        Me.radioケアマネ名順 = New System.Windows.Forms.RadioButton()
        Me.chk支援事業所ごと = New System.Windows.Forms.CheckBox()
        Me.radio被保番号順 = New System.Windows.Forms.RadioButton()
        Me.radio名前順 = New System.Windows.Forms.RadioButton()
        Me.chk利用者の限定 = New System.Windows.Forms.CheckBox()
        Me.grp介護区分 = New System.Windows.Forms.GroupBox()
        Me.Radio限定なし = New System.Windows.Forms.RadioButton()
        Me.radio介護予防のみ = New System.Windows.Forms.RadioButton()
        Me.radio介護給付のみ = New System.Windows.Forms.RadioButton()
        Me.cmb担当者別指定 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl利用者 = New System.Windows.Forms.Label()
        Me.radio担当者分一括印刷 = New System.Windows.Forms.RadioButton()
        Me.radio利用者指定印刷 = New System.Windows.Forms.RadioButton()
        Me.panelBottom = New System.Windows.Forms.Panel()
        Me.grp個人情報印刷 = New System.Windows.Forms.GroupBox()
        Me.radio個人情報保護_塗り潰し = New System.Windows.Forms.RadioButton()
        Me.radio個人情報保護_虫食い = New System.Windows.Forms.RadioButton()
        Me.radio個人情報保護_なし = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.chk申請中請求対象外を除外 = New System.Windows.Forms.CheckBox()
        Me.txtPrintDate = New FirstCareV5.MyDate()
        Me.txtWakugaiInsatuBi = New FirstCareV5.MyDate()
        Me.panel条件設定.SuspendLayout()
        Me.grp提供票印刷単位.SuspendLayout()
        Me.grp作成年月日.SuspendLayout()
        Me.grp枠外作成日.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grp印刷対象.SuspendLayout()
        Me.panel対象利用者.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpPDFファイル単位.SuspendLayout()
        Me.line.SuspendLayout()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp一括印刷順序.SuspendLayout()
        Me.grp介護区分.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelBottom.SuspendLayout()
        Me.grp個人情報印刷.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel条件設定
        '
        Me.panel条件設定.Controls.Add(Me.grp提供票印刷単位)
        Me.panel条件設定.Controls.Add(Me.chk別表に償還払いの時文言印刷)
        Me.panel条件設定.Controls.Add(Me.chk作成年月日有無)
        Me.panel条件設定.Controls.Add(Me.grp作成年月日)
        Me.panel条件設定.Controls.Add(Me.grp枠外作成日)
        Me.panel条件設定.Controls.Add(Me.chk性別表示有無)
        Me.panel条件設定.Controls.Add(Me.GroupBox2)
        Me.panel条件設定.Controls.Add(Me.chk福祉用具に商品名を印刷)
        Me.panel条件設定.Controls.Add(Me.chk実施結果記入欄を印刷)
        Me.panel条件設定.Controls.Add(Me.cmbTanto2)
        Me.panel条件設定.Controls.Add(Me.chkSyurui99)
        Me.panel条件設定.Controls.Add(Me.chkYoboKaisu)
        Me.panel条件設定.Controls.Add(Me.chkCalendarMoji)
        Me.panel条件設定.Controls.Add(Me.cmbBusu)
        Me.panel条件設定.Controls.Add(Me.lbl印刷部数)
        Me.panel条件設定.Controls.Add(Me.GroupBox3)
        Me.panel条件設定.Controls.Add(Me.chkOptKohi)
        Me.panel条件設定.Controls.Add(Me.chkOptRiyoran)
        Me.panel条件設定.Controls.Add(Me.grp印刷対象)
        Me.panel条件設定.Controls.Add(Me.chkSenmon)
        Me.panel条件設定.Controls.Add(Me.Label6)
        Me.panel条件設定.Controls.Add(Me.Label5)
        Me.panel条件設定.Controls.Add(Me.chk小多機能サービス種別非表示)
        Me.panel条件設定.Location = New System.Drawing.Point(10, 4)
        Me.panel条件設定.Name = "panel条件設定"
        Me.panel条件設定.Size = New System.Drawing.Size(591, 423)
        Me.panel条件設定.TabIndex = 1
        '
        'grp提供票印刷単位
        '
        Me.grp提供票印刷単位.Controls.Add(Me.cmb指定サービス)
        Me.grp提供票印刷単位.Controls.Add(Me.cmb指定事業所)
        Me.grp提供票印刷単位.Controls.Add(Me.radio提供票印刷_指定サービスのみ)
        Me.grp提供票印刷単位.Controls.Add(Me.radio提供票印刷_指定事業所のみ)
        Me.grp提供票印刷単位.Controls.Add(Me.radio提供票印刷_サービス毎)
        Me.grp提供票印刷単位.Controls.Add(Me.radio提供票印刷_全サービス一枚)
        Me.grp提供票印刷単位.Location = New System.Drawing.Point(3, 298)
        Me.grp提供票印刷単位.Name = "grp提供票印刷単位"
        Me.grp提供票印刷単位.Size = New System.Drawing.Size(580, 78)
        Me.grp提供票印刷単位.TabIndex = 25
        Me.grp提供票印刷単位.TabStop = False
        '
        'cmb指定サービス
        '
        Me.cmb指定サービス.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb指定サービス.FormattingEnabled = True
        Me.cmb指定サービス.Location = New System.Drawing.Point(317, 52)
        Me.cmb指定サービス.Name = "cmb指定サービス"
        Me.cmb指定サービス.Size = New System.Drawing.Size(244, 20)
        Me.cmb指定サービス.TabIndex = 18
        '
        'cmb指定事業所
        '
        Me.cmb指定事業所.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb指定事業所.DropDownWidth = 530
        Me.cmb指定事業所.FormattingEnabled = True
        Me.cmb指定事業所.Location = New System.Drawing.Point(25, 52)
        Me.cmb指定事業所.Name = "cmb指定事業所"
        Me.cmb指定事業所.Size = New System.Drawing.Size(244, 20)
        Me.cmb指定事業所.TabIndex = 17
        '
        'radio提供票印刷_指定サービスのみ
        '
        Me.radio提供票印刷_指定サービスのみ.AutoSize = True
        Me.radio提供票印刷_指定サービスのみ.Location = New System.Drawing.Point(300, 34)
        Me.radio提供票印刷_指定サービスのみ.Name = "radio提供票印刷_指定サービスのみ"
        Me.radio提供票印刷_指定サービスのみ.Size = New System.Drawing.Size(237, 16)
        Me.radio提供票印刷_指定サービスのみ.TabIndex = 7
        Me.radio提供票印刷_指定サービスのみ.Text = "提供票/提供票別表：指定サービスのみ印刷"
        Me.radio提供票印刷_指定サービスのみ.UseVisualStyleBackColor = True
        '
        'radio提供票印刷_指定事業所のみ
        '
        Me.radio提供票印刷_指定事業所のみ.AutoSize = True
        Me.radio提供票印刷_指定事業所のみ.Location = New System.Drawing.Point(7, 34)
        Me.radio提供票印刷_指定事業所のみ.Name = "radio提供票印刷_指定事業所のみ"
        Me.radio提供票印刷_指定事業所のみ.Size = New System.Drawing.Size(194, 16)
        Me.radio提供票印刷_指定事業所のみ.TabIndex = 6
        Me.radio提供票印刷_指定事業所のみ.Text = "提供票別表：指定事業所のみ印刷"
        Me.radio提供票印刷_指定事業所のみ.UseVisualStyleBackColor = True
        '
        'radio提供票印刷_サービス毎
        '
        Me.radio提供票印刷_サービス毎.AutoSize = True
        Me.radio提供票印刷_サービス毎.Location = New System.Drawing.Point(300, 13)
        Me.radio提供票印刷_サービス毎.Name = "radio提供票印刷_サービス毎"
        Me.radio提供票印刷_サービス毎.Size = New System.Drawing.Size(213, 16)
        Me.radio提供票印刷_サービス毎.TabIndex = 5
        Me.radio提供票印刷_サービス毎.Text = "提供票/提供票別表：サービス毎に印刷"
        Me.radio提供票印刷_サービス毎.UseVisualStyleBackColor = True
        '
        'radio提供票印刷_全サービス一枚
        '
        Me.radio提供票印刷_全サービス一枚.AutoSize = True
        Me.radio提供票印刷_全サービス一枚.Checked = True
        Me.radio提供票印刷_全サービス一枚.Location = New System.Drawing.Point(7, 15)
        Me.radio提供票印刷_全サービス一枚.Name = "radio提供票印刷_全サービス一枚"
        Me.radio提供票印刷_全サービス一枚.Size = New System.Drawing.Size(244, 16)
        Me.radio提供票印刷_全サービス一枚.TabIndex = 4
        Me.radio提供票印刷_全サービス一枚.TabStop = True
        Me.radio提供票印刷_全サービス一枚.Text = "提供票/提供票別表：全サービス分1枚で印刷" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.radio提供票印刷_全サービス一枚.UseVisualStyleBackColor = True
        '
        'chk別表に償還払いの時文言印刷
        '
        Me.chk別表に償還払いの時文言印刷.AutoSize = True
        Me.chk別表に償還払いの時文言印刷.Location = New System.Drawing.Point(10, 400)
        Me.chk別表に償還払いの時文言印刷.Name = "chk別表に償還払いの時文言印刷"
        Me.chk別表に償還払いの時文言印刷.Size = New System.Drawing.Size(305, 16)
        Me.chk別表に償還払いの時文言印刷.TabIndex = 23
        Me.chk別表に償還払いの時文言印刷.Text = "利用票別表/提供票別表に「償還払い」時のコメントを印刷"
        Me.chk別表に償還払いの時文言印刷.UseVisualStyleBackColor = True
        '
        'chk作成年月日有無
        '
        Me.chk作成年月日有無.AutoSize = True
        Me.chk作成年月日有無.Location = New System.Drawing.Point(19, 1)
        Me.chk作成年月日有無.Name = "chk作成年月日有無"
        Me.chk作成年月日有無.Size = New System.Drawing.Size(136, 16)
        Me.chk作成年月日有無.TabIndex = 0
        Me.chk作成年月日有無.Text = "作成年月日を印刷する"
        Me.chk作成年月日有無.UseVisualStyleBackColor = True
        '
        'grp作成年月日
        '
        Me.grp作成年月日.Controls.Add(Me.Label9)
        Me.grp作成年月日.Controls.Add(Me.Label1)
        Me.grp作成年月日.Controls.Add(Me.txtPrintDate)
        Me.grp作成年月日.Controls.Add(Me.Label2)
        Me.grp作成年月日.Location = New System.Drawing.Point(2, 3)
        Me.grp作成年月日.Name = "grp作成年月日"
        Me.grp作成年月日.Size = New System.Drawing.Size(444, 37)
        Me.grp作成年月日.TabIndex = 0
        Me.grp作成年月日.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(210, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(201, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "　指定なしの場合は欄のみ印刷されます）"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "作成年月日："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "（サービス利用票・提供票に印刷されます"
        '
        'grp枠外作成日
        '
        Me.grp枠外作成日.Controls.Add(Me.chk枠外作成日なし)
        Me.grp枠外作成日.Controls.Add(Me.Label3)
        Me.grp枠外作成日.Controls.Add(Me.txtWakugaiInsatuBi)
        Me.grp枠外作成日.Controls.Add(Me.Label4)
        Me.grp枠外作成日.Controls.Add(Me.lbl枠外作成年月日タイトル)
        Me.grp枠外作成日.Controls.Add(Me.txt枠外作成日タイトル)
        Me.grp枠外作成日.Location = New System.Drawing.Point(2, 38)
        Me.grp枠外作成日.Name = "grp枠外作成日"
        Me.grp枠外作成日.Size = New System.Drawing.Size(575, 58)
        Me.grp枠外作成日.TabIndex = 2
        Me.grp枠外作成日.TabStop = False
        '
        'chk枠外作成日なし
        '
        Me.chk枠外作成日なし.AutoSize = True
        Me.chk枠外作成日なし.Location = New System.Drawing.Point(301, 34)
        Me.chk枠外作成日なし.Name = "chk枠外作成日なし"
        Me.chk枠外作成日なし.Size = New System.Drawing.Size(268, 16)
        Me.chk枠外作成日なし.TabIndex = 5
        Me.chk枠外作成日なし.Text = "利用票・提供票では枠外作成年月日を印刷しない"
        Me.chk枠外作成日なし.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "枠外作成年月日："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(234, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "（指定なしの場合は欄のみ印刷されます）"
        '
        'lbl枠外作成年月日タイトル
        '
        Me.lbl枠外作成年月日タイトル.AutoSize = True
        Me.lbl枠外作成年月日タイトル.Location = New System.Drawing.Point(6, 35)
        Me.lbl枠外作成年月日タイトル.Name = "lbl枠外作成年月日タイトル"
        Me.lbl枠外作成年月日タイトル.Size = New System.Drawing.Size(140, 12)
        Me.lbl枠外作成年月日タイトル.TabIndex = 3
        Me.lbl枠外作成年月日タイトル.Text = "枠外作成年月日のタイトル："
        '
        'txt枠外作成日タイトル
        '
        Me.txt枠外作成日タイトル.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt枠外作成日タイトル.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt枠外作成日タイトル.Location = New System.Drawing.Point(152, 32)
        Me.txt枠外作成日タイトル.MaxLength = 10
        Me.txt枠外作成日タイトル.Name = "txt枠外作成日タイトル"
        Me.txt枠外作成日タイトル.Size = New System.Drawing.Size(131, 19)
        Me.txt枠外作成日タイトル.TabIndex = 4
        '
        'chk性別表示有無
        '
        Me.chk性別表示有無.AutoSize = True
        Me.chk性別表示有無.Location = New System.Drawing.Point(10, 259)
        Me.chk性別表示有無.Name = "chk性別表示有無"
        Me.chk性別表示有無.Size = New System.Drawing.Size(110, 16)
        Me.chk性別表示有無.TabIndex = 13
        Me.chk性別表示有無.Text = "性別を表示しない"
        Me.chk性別表示有無.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radioAmikake_3)
        Me.GroupBox2.Controls.Add(Me.radioAmikake_2)
        Me.GroupBox2.Controls.Add(Me.radioAmikake_1)
        Me.GroupBox2.Location = New System.Drawing.Point(336, 143)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(161, 50)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "利用票／提供票網掛け指定"
        '
        'radioAmikake_3
        '
        Me.radioAmikake_3.AutoSize = True
        Me.radioAmikake_3.Location = New System.Drawing.Point(105, 22)
        Me.radioAmikake_3.Name = "radioAmikake_3"
        Me.radioAmikake_3.Size = New System.Drawing.Size(42, 16)
        Me.radioAmikake_3.TabIndex = 2
        Me.radioAmikake_3.TabStop = True
        Me.radioAmikake_3.Text = "なし"
        Me.radioAmikake_3.UseVisualStyleBackColor = True
        '
        'radioAmikake_2
        '
        Me.radioAmikake_2.AutoSize = True
        Me.radioAmikake_2.Location = New System.Drawing.Point(54, 22)
        Me.radioAmikake_2.Name = "radioAmikake_2"
        Me.radioAmikake_2.Size = New System.Drawing.Size(45, 16)
        Me.radioAmikake_2.TabIndex = 1
        Me.radioAmikake_2.TabStop = True
        Me.radioAmikake_2.Text = "薄い"
        Me.radioAmikake_2.UseVisualStyleBackColor = True
        '
        'radioAmikake_1
        '
        Me.radioAmikake_1.AutoSize = True
        Me.radioAmikake_1.Location = New System.Drawing.Point(6, 22)
        Me.radioAmikake_1.Name = "radioAmikake_1"
        Me.radioAmikake_1.Size = New System.Drawing.Size(45, 16)
        Me.radioAmikake_1.TabIndex = 0
        Me.radioAmikake_1.TabStop = True
        Me.radioAmikake_1.Text = "濃い"
        Me.radioAmikake_1.UseVisualStyleBackColor = True
        '
        'chk福祉用具に商品名を印刷
        '
        Me.chk福祉用具に商品名を印刷.AutoSize = True
        Me.chk福祉用具に商品名を印刷.Location = New System.Drawing.Point(336, 400)
        Me.chk福祉用具に商品名を印刷.Name = "chk福祉用具に商品名を印刷"
        Me.chk福祉用具に商品名を印刷.Size = New System.Drawing.Size(190, 16)
        Me.chk福祉用具に商品名を印刷.TabIndex = 19
        Me.chk福祉用具に商品名を印刷.Text = "福祉用具で2行目に商品名を印刷"
        Me.chk福祉用具に商品名を印刷.UseVisualStyleBackColor = True
        '
        'chk実施結果記入欄を印刷
        '
        Me.chk実施結果記入欄を印刷.AutoSize = True
        Me.chk実施結果記入欄を印刷.Location = New System.Drawing.Point(336, 379)
        Me.chk実施結果記入欄を印刷.Name = "chk実施結果記入欄を印刷"
        Me.chk実施結果記入欄を印刷.Size = New System.Drawing.Size(186, 16)
        Me.chk実施結果記入欄を印刷.TabIndex = 18
        Me.chk実施結果記入欄を印刷.Text = "提供票に実施結果記入欄を印刷"
        Me.chk実施結果記入欄を印刷.UseVisualStyleBackColor = True
        '
        'cmbTanto2
        '
        Me.cmbTanto2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTanto2.FormattingEnabled = True
        Me.cmbTanto2.Location = New System.Drawing.Point(80, 102)
        Me.cmbTanto2.Name = "cmbTanto2"
        Me.cmbTanto2.Size = New System.Drawing.Size(156, 20)
        Me.cmbTanto2.TabIndex = 4
        '
        'chkSyurui99
        '
        Me.chkSyurui99.AutoSize = True
        Me.chkSyurui99.Location = New System.Drawing.Point(10, 240)
        Me.chkSyurui99.Name = "chkSyurui99"
        Me.chkSyurui99.Size = New System.Drawing.Size(159, 16)
        Me.chkSyurui99.TabIndex = 12
        Me.chkSyurui99.Text = "保険外サービスを印刷しない"
        Me.chkSyurui99.UseVisualStyleBackColor = True
        '
        'chkYoboKaisu
        '
        Me.chkYoboKaisu.AutoSize = True
        Me.chkYoboKaisu.Location = New System.Drawing.Point(10, 379)
        Me.chkYoboKaisu.Name = "chkYoboKaisu"
        Me.chkYoboKaisu.Size = New System.Drawing.Size(308, 16)
        Me.chkYoboKaisu.TabIndex = 17
        Me.chkYoboKaisu.Text = "利用票/提供票：月1回サービスにカッコ付きで実回数も印刷" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkYoboKaisu.UseVisualStyleBackColor = True
        '
        'chkCalendarMoji
        '
        Me.chkCalendarMoji.AutoSize = True
        Me.chkCalendarMoji.Location = New System.Drawing.Point(10, 221)
        Me.chkCalendarMoji.Name = "chkCalendarMoji"
        Me.chkCalendarMoji.Size = New System.Drawing.Size(201, 16)
        Me.chkCalendarMoji.TabIndex = 11
        Me.chkCalendarMoji.Text = "カレンダー内に「認知症」を印刷しない"
        Me.chkCalendarMoji.UseVisualStyleBackColor = True
        '
        'cmbBusu
        '
        Me.cmbBusu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBusu.FormattingEnabled = True
        Me.cmbBusu.Items.AddRange(New Object() {"1部", "2部", "3部", "4部", "5部", "6部", "7部", "8部", "9部", "10部"})
        Me.cmbBusu.Location = New System.Drawing.Point(163, 199)
        Me.cmbBusu.Name = "cmbBusu"
        Me.cmbBusu.Size = New System.Drawing.Size(43, 20)
        Me.cmbBusu.TabIndex = 10
        '
        'lbl印刷部数
        '
        Me.lbl印刷部数.AutoSize = True
        Me.lbl印刷部数.Location = New System.Drawing.Point(9, 202)
        Me.lbl印刷部数.Name = "lbl印刷部数"
        Me.lbl印刷部数.Size = New System.Drawing.Size(153, 12)
        Me.lbl印刷部数.TabIndex = 9
        Me.lbl印刷部数.Text = "利用票／利用票別表の部数："
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chk提供票を事業所_時間順に印刷)
        Me.GroupBox3.Controls.Add(Me.chkOptJigyosya)
        Me.GroupBox3.Controls.Add(Me.radioJigyosyo_2)
        Me.GroupBox3.Controls.Add(Me.radioJigyosyo_1)
        Me.GroupBox3.Location = New System.Drawing.Point(238, 239)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(345, 60)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        '
        'chk提供票を事業所_時間順に印刷
        '
        Me.chk提供票を事業所_時間順に印刷.AutoSize = True
        Me.chk提供票を事業所_時間順に印刷.Location = New System.Drawing.Point(11, 39)
        Me.chk提供票を事業所_時間順に印刷.Name = "chk提供票を事業所_時間順に印刷"
        Me.chk提供票を事業所_時間順に印刷.Size = New System.Drawing.Size(186, 16)
        Me.chk提供票を事業所_時間順に印刷.TabIndex = 3
        Me.chk提供票を事業所_時間順に印刷.Text = "提供票を事業所→時間順に印刷"
        Me.chk提供票を事業所_時間順に印刷.UseVisualStyleBackColor = True
        '
        'chkOptJigyosya
        '
        Me.chkOptJigyosya.AutoSize = True
        Me.chkOptJigyosya.Location = New System.Drawing.Point(8, -1)
        Me.chkOptJigyosya.Name = "chkOptJigyosya"
        Me.chkOptJigyosya.Size = New System.Drawing.Size(214, 16)
        Me.chkOptJigyosya.TabIndex = 0
        Me.chkOptJigyosya.Text = "提供票/提供票別表：事業所順で印刷"
        Me.chkOptJigyosya.UseVisualStyleBackColor = True
        '
        'radioJigyosyo_2
        '
        Me.radioJigyosyo_2.AutoSize = True
        Me.radioJigyosyo_2.Location = New System.Drawing.Point(149, 18)
        Me.radioJigyosyo_2.Name = "radioJigyosyo_2"
        Me.radioJigyosyo_2.Size = New System.Drawing.Size(193, 16)
        Me.radioJigyosyo_2.TabIndex = 2
        Me.radioJigyosyo_2.TabStop = True
        Me.radioJigyosyo_2.Text = "提供票/提供票別表をセットで印刷"
        Me.radioJigyosyo_2.UseVisualStyleBackColor = True
        '
        'radioJigyosyo_1
        '
        Me.radioJigyosyo_1.AutoSize = True
        Me.radioJigyosyo_1.Location = New System.Drawing.Point(11, 18)
        Me.radioJigyosyo_1.Name = "radioJigyosyo_1"
        Me.radioJigyosyo_1.Size = New System.Drawing.Size(138, 16)
        Me.radioJigyosyo_1.TabIndex = 1
        Me.radioJigyosyo_1.TabStop = True
        Me.radioJigyosyo_1.Text = "提供票は一部のみ印刷"
        Me.radioJigyosyo_1.UseVisualStyleBackColor = True
        '
        'chkOptKohi
        '
        Me.chkOptKohi.AutoSize = True
        Me.chkOptKohi.Location = New System.Drawing.Point(246, 219)
        Me.chkOptKohi.Name = "chkOptKohi"
        Me.chkOptKohi.Size = New System.Drawing.Size(198, 16)
        Me.chkOptKohi.TabIndex = 21
        Me.chkOptKohi.Text = "提供票別表に公費関連情報を印刷"
        Me.chkOptKohi.UseVisualStyleBackColor = True
        '
        'chkOptRiyoran
        '
        Me.chkOptRiyoran.AutoSize = True
        Me.chkOptRiyoran.Location = New System.Drawing.Point(246, 200)
        Me.chkOptRiyoran.Name = "chkOptRiyoran"
        Me.chkOptRiyoran.Size = New System.Drawing.Size(174, 16)
        Me.chkOptRiyoran.TabIndex = 20
        Me.chkOptRiyoran.Text = "提供票に利用者確認欄を印刷"
        Me.chkOptRiyoran.UseVisualStyleBackColor = True
        '
        'grp印刷対象
        '
        Me.grp印刷対象.Controls.Add(Me.chk月間予定表)
        Me.grp印刷対象.Controls.Add(Me.chkTeikyoBepyo)
        Me.grp印刷対象.Controls.Add(Me.chkTeikyohyo)
        Me.grp印刷対象.Controls.Add(Me.chkRiyoBepyo)
        Me.grp印刷対象.Controls.Add(Me.chkRiyohyo)
        Me.grp印刷対象.Controls.Add(Me.chkCalendar)
        Me.grp印刷対象.Location = New System.Drawing.Point(2, 142)
        Me.grp印刷対象.Name = "grp印刷対象"
        Me.grp印刷対象.Size = New System.Drawing.Size(314, 51)
        Me.grp印刷対象.TabIndex = 7
        Me.grp印刷対象.TabStop = False
        Me.grp印刷対象.Text = "印刷対象"
        '
        'chk月間予定表
        '
        Me.chk月間予定表.AutoSize = True
        Me.chk月間予定表.Enabled = False
        Me.chk月間予定表.Location = New System.Drawing.Point(163, 16)
        Me.chk月間予定表.Name = "chk月間予定表"
        Me.chk月間予定表.Size = New System.Drawing.Size(97, 16)
        Me.chk月間予定表.TabIndex = 1
        Me.chk月間予定表.Text = "サービス予定表"
        Me.chk月間予定表.UseVisualStyleBackColor = True
        '
        'chkTeikyoBepyo
        '
        Me.chkTeikyoBepyo.AutoSize = True
        Me.chkTeikyoBepyo.Location = New System.Drawing.Point(228, 34)
        Me.chkTeikyoBepyo.Name = "chkTeikyoBepyo"
        Me.chkTeikyoBepyo.Size = New System.Drawing.Size(84, 16)
        Me.chkTeikyoBepyo.TabIndex = 5
        Me.chkTeikyoBepyo.Text = "提供票別表"
        Me.chkTeikyoBepyo.UseVisualStyleBackColor = True
        '
        'chkTeikyohyo
        '
        Me.chkTeikyohyo.AutoSize = True
        Me.chkTeikyohyo.Location = New System.Drawing.Point(163, 34)
        Me.chkTeikyohyo.Name = "chkTeikyohyo"
        Me.chkTeikyohyo.Size = New System.Drawing.Size(60, 16)
        Me.chkTeikyohyo.TabIndex = 4
        Me.chkTeikyohyo.Text = "提供票"
        Me.chkTeikyohyo.UseVisualStyleBackColor = True
        '
        'chkRiyoBepyo
        '
        Me.chkRiyoBepyo.AutoSize = True
        Me.chkRiyoBepyo.Location = New System.Drawing.Point(75, 34)
        Me.chkRiyoBepyo.Name = "chkRiyoBepyo"
        Me.chkRiyoBepyo.Size = New System.Drawing.Size(84, 16)
        Me.chkRiyoBepyo.TabIndex = 3
        Me.chkRiyoBepyo.Text = "利用票別表"
        Me.chkRiyoBepyo.UseVisualStyleBackColor = True
        '
        'chkRiyohyo
        '
        Me.chkRiyohyo.AutoSize = True
        Me.chkRiyohyo.Location = New System.Drawing.Point(10, 34)
        Me.chkRiyohyo.Name = "chkRiyohyo"
        Me.chkRiyohyo.Size = New System.Drawing.Size(60, 16)
        Me.chkRiyohyo.TabIndex = 2
        Me.chkRiyohyo.Text = "利用票"
        Me.chkRiyohyo.UseVisualStyleBackColor = True
        '
        'chkCalendar
        '
        Me.chkCalendar.AutoSize = True
        Me.chkCalendar.Enabled = False
        Me.chkCalendar.Location = New System.Drawing.Point(10, 16)
        Me.chkCalendar.Name = "chkCalendar"
        Me.chkCalendar.Size = New System.Drawing.Size(131, 16)
        Me.chkCalendar.TabIndex = 0
        Me.chkCalendar.Text = "サービス予定カレンダー"
        Me.chkCalendar.UseVisualStyleBackColor = True
        '
        'chkSenmon
        '
        Me.chkSenmon.AutoSize = True
        Me.chkSenmon.Location = New System.Drawing.Point(80, 128)
        Me.chkSenmon.Name = "chkSenmon"
        Me.chkSenmon.Size = New System.Drawing.Size(192, 16)
        Me.chkSenmon.TabIndex = 6
        Me.chkSenmon.Text = "担当者の専門員番号を印刷しない"
        Me.chkSenmon.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(242, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(206, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "（指定なしの場合は利用者情報から取得）"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "担当者氏名："
        '
        'chk小多機能サービス種別非表示
        '
        Me.chk小多機能サービス種別非表示.AutoSize = True
        Me.chk小多機能サービス種別非表示.Location = New System.Drawing.Point(10, 278)
        Me.chk小多機能サービス種別非表示.Name = "chk小多機能サービス種別非表示"
        Me.chk小多機能サービス種別非表示.Size = New System.Drawing.Size(226, 16)
        Me.chk小多機能サービス種別非表示.TabIndex = 14
        Me.chk小多機能サービス種別非表示.Text = "利用票/提供票に訪問・通い・宿泊を表示"
        Me.chk小多機能サービス種別非表示.UseVisualStyleBackColor = True
        '
        'panel対象利用者
        '
        Me.panel対象利用者.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel対象利用者.Controls.Add(Me.cmb対象年月)
        Me.panel対象利用者.Controls.Add(Me.Label8)
        Me.panel対象利用者.Controls.Add(Me.Panel2)
        Me.panel対象利用者.Location = New System.Drawing.Point(607, 5)
        Me.panel対象利用者.Name = "panel対象利用者"
        Me.panel対象利用者.Size = New System.Drawing.Size(591, 237)
        Me.panel対象利用者.TabIndex = 0
        Me.panel対象利用者.Visible = False
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Location = New System.Drawing.Point(89, 11)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(118, 23)
        Me.cmb対象年月.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "対象年月："
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chk申請中請求対象外を除外)
        Me.Panel2.Controls.Add(Me.chkプランが暫定のとき印刷しない)
        Me.Panel2.Controls.Add(Me.grpPDFファイル単位)
        Me.Panel2.Controls.Add(Me.cmb包括支援センター別指定)
        Me.Panel2.Controls.Add(Me.radio包括支援センター分一括印刷)
        Me.Panel2.Controls.Add(Me.line)
        Me.Panel2.Controls.Add(Me.Radio全利用者一括印刷)
        Me.Panel2.Controls.Add(Me.grp一括印刷順序)
        Me.Panel2.Controls.Add(Me.chk利用者の限定)
        Me.Panel2.Controls.Add(Me.grp介護区分)
        Me.Panel2.Controls.Add(Me.cmb担当者別指定)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.radio担当者分一括印刷)
        Me.Panel2.Controls.Add(Me.radio利用者指定印刷)
        Me.Panel2.Location = New System.Drawing.Point(6, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(578, 183)
        Me.Panel2.TabIndex = 2
        '
        'chkプランが暫定のとき印刷しない
        '
        Me.chkプランが暫定のとき印刷しない.AutoSize = True
        Me.chkプランが暫定のとき印刷しない.Location = New System.Drawing.Point(343, 7)
        Me.chkプランが暫定のとき印刷しない.Name = "chkプランが暫定のとき印刷しない"
        Me.chkプランが暫定のとき印刷しない.Size = New System.Drawing.Size(176, 16)
        Me.chkプランが暫定のとき印刷しない.TabIndex = 14
        Me.chkプランが暫定のとき印刷しない.Text = "プランが「暫定」のとき印刷しない"
        Me.chkプランが暫定のとき印刷しない.UseVisualStyleBackColor = True
        Me.chkプランが暫定のとき印刷しない.Visible = False
        '
        'grpPDFファイル単位
        '
        Me.grpPDFファイル単位.Controls.Add(Me.radioPdf事業所ごと)
        Me.grpPDFファイル単位.Controls.Add(Me.radioPdf利用者ごと)
        Me.grpPDFファイル単位.Location = New System.Drawing.Point(460, 120)
        Me.grpPDFファイル単位.Name = "grpPDFファイル単位"
        Me.grpPDFファイル単位.Size = New System.Drawing.Size(106, 53)
        Me.grpPDFファイル単位.TabIndex = 12
        Me.grpPDFファイル単位.TabStop = False
        Me.grpPDFファイル単位.Text = "PDFファイル単位"
        Me.grpPDFファイル単位.Visible = False
        '
        'radioPdf事業所ごと
        '
        Me.radioPdf事業所ごと.AutoSize = True
        Me.radioPdf事業所ごと.Location = New System.Drawing.Point(10, 34)
        Me.radioPdf事業所ごと.Name = "radioPdf事業所ごと"
        Me.radioPdf事業所ごと.Size = New System.Drawing.Size(76, 16)
        Me.radioPdf事業所ごと.TabIndex = 1
        Me.radioPdf事業所ごと.Text = "事業所ごと"
        Me.radioPdf事業所ごと.UseVisualStyleBackColor = True
        '
        'radioPdf利用者ごと
        '
        Me.radioPdf利用者ごと.AutoSize = True
        Me.radioPdf利用者ごと.Checked = True
        Me.radioPdf利用者ごと.Location = New System.Drawing.Point(10, 15)
        Me.radioPdf利用者ごと.Name = "radioPdf利用者ごと"
        Me.radioPdf利用者ごと.Size = New System.Drawing.Size(76, 16)
        Me.radioPdf利用者ごと.TabIndex = 0
        Me.radioPdf利用者ごと.TabStop = True
        Me.radioPdf利用者ごと.Text = "利用者ごと"
        Me.radioPdf利用者ごと.UseVisualStyleBackColor = True
        '
        'cmb包括支援センター別指定
        '
        Me.cmb包括支援センター別指定.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb包括支援センター別指定.DropDownWidth = 530
        Me.cmb包括支援センター別指定.FormattingEnabled = True
        Me.cmb包括支援センター別指定.Location = New System.Drawing.Point(203, 57)
        Me.cmb包括支援センター別指定.Name = "cmb包括支援センター別指定"
        Me.cmb包括支援センター別指定.Size = New System.Drawing.Size(244, 20)
        Me.cmb包括支援センター別指定.TabIndex = 5
        '
        'radio包括支援センター分一括印刷
        '
        Me.radio包括支援センター分一括印刷.AutoSize = True
        Me.radio包括支援センター分一括印刷.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radio包括支援センター分一括印刷.Location = New System.Drawing.Point(7, 59)
        Me.radio包括支援センター分一括印刷.Name = "radio包括支援センター分一括印刷"
        Me.radio包括支援センター分一括印刷.Size = New System.Drawing.Size(196, 17)
        Me.radio包括支援センター分一括印刷.TabIndex = 4
        Me.radio包括支援センター分一括印刷.TabStop = True
        Me.radio包括支援センター分一括印刷.Text = "包括支援センター分一括印刷"
        Me.radio包括支援センター分一括印刷.UseVisualStyleBackColor = True
        '
        'line
        '
        Me.line.Controls.Add(Me.line_gray)
        Me.line.Controls.Add(Me.line_white)
        Me.line.Location = New System.Drawing.Point(17, 147)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(420, 2)
        Me.line.TabIndex = 9
        '
        'line_gray
        '
        Me.line_gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.line_gray.Location = New System.Drawing.Point(0, 0)
        Me.line_gray.Name = "line_gray"
        Me.line_gray.Size = New System.Drawing.Size(420, 1)
        Me.line_gray.TabIndex = 331
        Me.line_gray.TabStop = False
        '
        'line_white
        '
        Me.line_white.BackColor = System.Drawing.Color.White
        Me.line_white.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.line_white.Location = New System.Drawing.Point(0, 1)
        Me.line_white.Name = "line_white"
        Me.line_white.Size = New System.Drawing.Size(420, 1)
        Me.line_white.TabIndex = 332
        Me.line_white.TabStop = False
        '
        'Radio全利用者一括印刷
        '
        Me.Radio全利用者一括印刷.AutoSize = True
        Me.Radio全利用者一括印刷.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio全利用者一括印刷.Location = New System.Drawing.Point(7, 15)
        Me.Radio全利用者一括印刷.Name = "Radio全利用者一括印刷"
        Me.Radio全利用者一括印刷.Size = New System.Drawing.Size(137, 17)
        Me.Radio全利用者一括印刷.TabIndex = 0
        Me.Radio全利用者一括印刷.TabStop = True
        Me.Radio全利用者一括印刷.Text = "全利用者一括印刷"
        Me.Radio全利用者一括印刷.UseVisualStyleBackColor = True
        '
        'grp一括印刷順序
        '
        Me.grp一括印刷順序.Controls.Add(Me.radioケアマネ名順)
        Me.grp一括印刷順序.Controls.Add(Me.chk支援事業所ごと)
        Me.grp一括印刷順序.Controls.Add(Me.radio被保番号順)
        Me.grp一括印刷順序.Controls.Add(Me.radio名前順)
        Me.grp一括印刷順序.Location = New System.Drawing.Point(8, 83)
        Me.grp一括印刷順序.Name = "grp一括印刷順序"
        Me.grp一括印刷順序.Size = New System.Drawing.Size(393, 56)
        Me.grp一括印刷順序.TabIndex = 7
        Me.grp一括印刷順序.TabStop = False
        Me.grp一括印刷順序.Text = "一括印刷の順序"
        '
        'radioケアマネ名順
        '
        Me.radioケアマネ名順.AutoSize = True
        Me.radioケアマネ名順.Location = New System.Drawing.Point(21, 33)
        Me.radioケアマネ名順.Name = "radioケアマネ名順"
        Me.radioケアマネ名順.Size = New System.Drawing.Size(112, 16)
        Me.radioケアマネ名順.TabIndex = 1
        Me.radioケアマネ名順.Text = "ケアマネジャー名順"
        Me.radioケアマネ名順.UseVisualStyleBackColor = True
        '
        'chk支援事業所ごと
        '
        Me.chk支援事業所ごと.AutoSize = True
        Me.chk支援事業所ごと.Location = New System.Drawing.Point(9, 15)
        Me.chk支援事業所ごと.Name = "chk支援事業所ごと"
        Me.chk支援事業所ごと.Size = New System.Drawing.Size(101, 16)
        Me.chk支援事業所ごと.TabIndex = 0
        Me.chk支援事業所ごと.Text = "支援事業所ごと"
        Me.chk支援事業所ごと.UseVisualStyleBackColor = True
        '
        'radio被保番号順
        '
        Me.radio被保番号順.AutoSize = True
        Me.radio被保番号順.Location = New System.Drawing.Point(229, 33)
        Me.radio被保番号順.Name = "radio被保番号順"
        Me.radio被保番号順.Size = New System.Drawing.Size(149, 16)
        Me.radio被保番号順.TabIndex = 3
        Me.radio被保番号順.Text = "保険者・被保険者番号順"
        Me.radio被保番号順.UseVisualStyleBackColor = True
        '
        'radio名前順
        '
        Me.radio名前順.AutoSize = True
        Me.radio名前順.Checked = True
        Me.radio名前順.Location = New System.Drawing.Point(139, 33)
        Me.radio名前順.Name = "radio名前順"
        Me.radio名前順.Size = New System.Drawing.Size(83, 16)
        Me.radio名前順.TabIndex = 2
        Me.radio名前順.TabStop = True
        Me.radio名前順.Text = "利用者名順"
        Me.radio名前順.UseVisualStyleBackColor = True
        '
        'chk利用者の限定
        '
        Me.chk利用者の限定.AutoSize = True
        Me.chk利用者の限定.Location = New System.Drawing.Point(154, 7)
        Me.chk利用者の限定.Name = "chk利用者の限定"
        Me.chk利用者の限定.Size = New System.Drawing.Size(138, 16)
        Me.chk利用者の限定.TabIndex = 1
        Me.chk利用者の限定.Text = "(非表示)利用者の限定"
        Me.chk利用者の限定.UseVisualStyleBackColor = True
        Me.chk利用者の限定.Visible = False
        '
        'grp介護区分
        '
        Me.grp介護区分.Controls.Add(Me.Radio限定なし)
        Me.grp介護区分.Controls.Add(Me.radio介護予防のみ)
        Me.grp介護区分.Controls.Add(Me.radio介護給付のみ)
        Me.grp介護区分.Location = New System.Drawing.Point(460, 49)
        Me.grp介護区分.Name = "grp介護区分"
        Me.grp介護区分.Size = New System.Drawing.Size(106, 65)
        Me.grp介護区分.TabIndex = 6
        Me.grp介護区分.TabStop = False
        '
        'Radio限定なし
        '
        Me.Radio限定なし.AutoSize = True
        Me.Radio限定なし.Location = New System.Drawing.Point(10, 45)
        Me.Radio限定なし.Name = "Radio限定なし"
        Me.Radio限定なし.Size = New System.Drawing.Size(66, 16)
        Me.Radio限定なし.TabIndex = 2
        Me.Radio限定なし.TabStop = True
        Me.Radio限定なし.Text = "限定なし"
        Me.Radio限定なし.UseVisualStyleBackColor = True
        '
        'radio介護予防のみ
        '
        Me.radio介護予防のみ.AutoSize = True
        Me.radio介護予防のみ.Location = New System.Drawing.Point(10, 28)
        Me.radio介護予防のみ.Name = "radio介護予防のみ"
        Me.radio介護予防のみ.Size = New System.Drawing.Size(92, 16)
        Me.radio介護予防のみ.TabIndex = 1
        Me.radio介護予防のみ.TabStop = True
        Me.radio介護予防のみ.Text = "介護予防のみ"
        Me.radio介護予防のみ.UseVisualStyleBackColor = True
        '
        'radio介護給付のみ
        '
        Me.radio介護給付のみ.AutoSize = True
        Me.radio介護給付のみ.Location = New System.Drawing.Point(10, 11)
        Me.radio介護給付のみ.Name = "radio介護給付のみ"
        Me.radio介護給付のみ.Size = New System.Drawing.Size(92, 16)
        Me.radio介護給付のみ.TabIndex = 0
        Me.radio介護給付のみ.TabStop = True
        Me.radio介護給付のみ.Text = "介護給付のみ"
        Me.radio介護給付のみ.UseVisualStyleBackColor = True
        '
        'cmb担当者別指定
        '
        Me.cmb担当者別指定.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者別指定.FormattingEnabled = True
        Me.cmb担当者別指定.Location = New System.Drawing.Point(152, 35)
        Me.cmb担当者別指定.Name = "cmb担当者別指定"
        Me.cmb担当者別指定.Size = New System.Drawing.Size(179, 20)
        Me.cmb担当者別指定.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl利用者)
        Me.Panel1.Location = New System.Drawing.Point(150, 154)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(181, 19)
        Me.Panel1.TabIndex = 11
        '
        'lbl利用者
        '
        Me.lbl利用者.ForeColor = System.Drawing.Color.Blue
        Me.lbl利用者.Location = New System.Drawing.Point(1, 3)
        Me.lbl利用者.Name = "lbl利用者"
        Me.lbl利用者.Size = New System.Drawing.Size(175, 12)
        Me.lbl利用者.TabIndex = 0
        Me.lbl利用者.Text = "（利用者リストから指定してください）"
        '
        'radio担当者分一括印刷
        '
        Me.radio担当者分一括印刷.AutoSize = True
        Me.radio担当者分一括印刷.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radio担当者分一括印刷.Location = New System.Drawing.Point(7, 37)
        Me.radio担当者分一括印刷.Name = "radio担当者分一括印刷"
        Me.radio担当者分一括印刷.Size = New System.Drawing.Size(137, 17)
        Me.radio担当者分一括印刷.TabIndex = 2
        Me.radio担当者分一括印刷.TabStop = True
        Me.radio担当者分一括印刷.Text = "担当者分一括印刷"
        Me.radio担当者分一括印刷.UseVisualStyleBackColor = True
        '
        'radio利用者指定印刷
        '
        Me.radio利用者指定印刷.AutoSize = True
        Me.radio利用者指定印刷.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radio利用者指定印刷.Location = New System.Drawing.Point(8, 156)
        Me.radio利用者指定印刷.Name = "radio利用者指定印刷"
        Me.radio利用者指定印刷.Size = New System.Drawing.Size(123, 17)
        Me.radio利用者指定印刷.TabIndex = 10
        Me.radio利用者指定印刷.TabStop = True
        Me.radio利用者指定印刷.Text = "利用者指定印刷"
        Me.radio利用者指定印刷.UseVisualStyleBackColor = True
        '
        'panelBottom
        '
        Me.panelBottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelBottom.Controls.Add(Me.grp個人情報印刷)
        Me.panelBottom.Controls.Add(Me.TableLayoutPanel1)
        Me.panelBottom.Location = New System.Drawing.Point(607, 387)
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.Size = New System.Drawing.Size(591, 40)
        Me.panelBottom.TabIndex = 4
        '
        'grp個人情報印刷
        '
        Me.grp個人情報印刷.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grp個人情報印刷.Controls.Add(Me.radio個人情報保護_塗り潰し)
        Me.grp個人情報印刷.Controls.Add(Me.radio個人情報保護_虫食い)
        Me.grp個人情報印刷.Controls.Add(Me.radio個人情報保護_なし)
        Me.grp個人情報印刷.Location = New System.Drawing.Point(8, 2)
        Me.grp個人情報印刷.Name = "grp個人情報印刷"
        Me.grp個人情報印刷.Size = New System.Drawing.Size(194, 32)
        Me.grp個人情報印刷.TabIndex = 5
        Me.grp個人情報印刷.TabStop = False
        Me.grp個人情報印刷.Text = "個人情報保護印刷(利用者名等)"
        '
        'radio個人情報保護_塗り潰し
        '
        Me.radio個人情報保護_塗り潰し.AutoSize = True
        Me.radio個人情報保護_塗り潰し.Location = New System.Drawing.Point(125, 14)
        Me.radio個人情報保護_塗り潰し.Name = "radio個人情報保護_塗り潰し"
        Me.radio個人情報保護_塗り潰し.Size = New System.Drawing.Size(64, 16)
        Me.radio個人情報保護_塗り潰し.TabIndex = 2
        Me.radio個人情報保護_塗り潰し.TabStop = True
        Me.radio個人情報保護_塗り潰し.Text = "塗り潰し"
        Me.radio個人情報保護_塗り潰し.UseVisualStyleBackColor = True
        '
        'radio個人情報保護_虫食い
        '
        Me.radio個人情報保護_虫食い.AutoSize = True
        Me.radio個人情報保護_虫食い.Location = New System.Drawing.Point(61, 15)
        Me.radio個人情報保護_虫食い.Name = "radio個人情報保護_虫食い"
        Me.radio個人情報保護_虫食い.Size = New System.Drawing.Size(57, 16)
        Me.radio個人情報保護_虫食い.TabIndex = 1
        Me.radio個人情報保護_虫食い.TabStop = True
        Me.radio個人情報保護_虫食い.Text = "虫食い"
        Me.radio個人情報保護_虫食い.UseVisualStyleBackColor = True
        '
        'radio個人情報保護_なし
        '
        Me.radio個人情報保護_なし.AutoSize = True
        Me.radio個人情報保護_なし.Location = New System.Drawing.Point(12, 15)
        Me.radio個人情報保護_なし.Name = "radio個人情報保護_なし"
        Me.radio個人情報保護_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio個人情報保護_なし.TabIndex = 0
        Me.radio個人情報保護_なし.TabStop = True
        Me.radio個人情報保護_なし.Text = "なし"
        Me.radio個人情報保護_なし.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(371, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(217, 27)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(117, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(91, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(8, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(91, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "次へ(ﾌﾟﾚﾋﾞｭｰ)"
        '
        'chk申請中請求対象外を除外
        '
        Me.chk申請中請求対象外を除外.AutoSize = True
        Me.chk申請中請求対象外を除外.Location = New System.Drawing.Point(343, 28)
        Me.chk申請中請求対象外を除外.Name = "chk申請中請求対象外を除外"
        Me.chk申請中請求対象外を除外.Size = New System.Drawing.Size(229, 16)
        Me.chk申請中請求対象外を除外.TabIndex = 15
        Me.chk申請中請求対象外を除外.Text = "申請中、その他、請求対象外を印刷しない"
        Me.chk申請中請求対象外を除外.UseVisualStyleBackColor = True
        '
        'txtPrintDate
        '
        Me.txtPrintDate._MyIsReadOnly = False
        Me.txtPrintDate._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.txtPrintDate._MyIsボタン表示 = True
        Me.txtPrintDate._My日付 = New Date(CType(0, Long))
        Me.txtPrintDate.BackColor = System.Drawing.Color.White
        Me.txtPrintDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPrintDate.Location = New System.Drawing.Point(78, 15)
        Me.txtPrintDate.Name = "txtPrintDate"
        Me.txtPrintDate.Size = New System.Drawing.Size(126, 19)
        Me.txtPrintDate.TabIndex = 1
        '
        'txtWakugaiInsatuBi
        '
        Me.txtWakugaiInsatuBi._MyIsReadOnly = False
        Me.txtWakugaiInsatuBi._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.txtWakugaiInsatuBi._MyIsボタン表示 = True
        Me.txtWakugaiInsatuBi._My日付 = New Date(CType(0, Long))
        Me.txtWakugaiInsatuBi.BackColor = System.Drawing.Color.White
        Me.txtWakugaiInsatuBi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWakugaiInsatuBi.Location = New System.Drawing.Point(105, 10)
        Me.txtWakugaiInsatuBi.Name = "txtWakugaiInsatuBi"
        Me.txtWakugaiInsatuBi.Size = New System.Drawing.Size(126, 19)
        Me.txtWakugaiInsatuBi.TabIndex = 1
        '
        'dlg利用提供票別表印刷
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1210, 429)
        Me.Controls.Add(Me.panelBottom)
        Me.Controls.Add(Me.panel対象利用者)
        Me.Controls.Add(Me.panel条件設定)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg利用提供票別表印刷"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "個別_利用提供票別表印刷"
        Me.panel条件設定.ResumeLayout(False)
        Me.panel条件設定.PerformLayout()
        Me.grp提供票印刷単位.ResumeLayout(False)
        Me.grp提供票印刷単位.PerformLayout()
        Me.grp作成年月日.ResumeLayout(False)
        Me.grp作成年月日.PerformLayout()
        Me.grp枠外作成日.ResumeLayout(False)
        Me.grp枠外作成日.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grp印刷対象.ResumeLayout(False)
        Me.grp印刷対象.PerformLayout()
        Me.panel対象利用者.ResumeLayout(False)
        Me.panel対象利用者.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpPDFファイル単位.ResumeLayout(False)
        Me.grpPDFファイル単位.PerformLayout()
        Me.line.ResumeLayout(False)
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp一括印刷順序.ResumeLayout(False)
        Me.grp一括印刷順序.PerformLayout()
        Me.grp介護区分.ResumeLayout(False)
        Me.grp介護区分.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.panelBottom.ResumeLayout(False)
        Me.grp個人情報印刷.ResumeLayout(False)
        Me.grp個人情報印刷.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
