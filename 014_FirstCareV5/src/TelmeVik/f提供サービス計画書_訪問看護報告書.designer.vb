Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_訪問看護報告書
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
        Me.cmb管理者 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.cmb報告書作成日 = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.grp保険区分 = New System.Windows.Forms.GroupBox()
        Me.chk精神_報告書 = New System.Windows.Forms.CheckBox()
        Me.rdo介護_報告書区分 = New System.Windows.Forms.RadioButton()
        Me.rdo医療_報告書区分 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl指示期間_表示用 = New System.Windows.Forms.Label()
        Me.lbl指示書種類_表示用 = New System.Windows.Forms.Label()
        Me.chkTeikiJunkai = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnl報告書 = New FirstCareV5.MyPanel()
        Me.grpGAF = New System.Windows.Forms.GroupBox()
        Me.num_GAF尺度判定値 = New FirstCareV5.MyNumeric()
        Me.lbl_GAF尺度判定日 = New System.Windows.Forms.Label()
        Me.date_GAF尺度判定日 = New FirstCareV5.MyDate()
        Me.btnGAF取得 = New System.Windows.Forms.Button()
        Me.lbl_GAF尺度判定値 = New System.Windows.Forms.Label()
        Me.grpPersonJob = New System.Windows.Forms.GroupBox()
        Me.chkGengo2 = New System.Windows.Forms.CheckBox()
        Me.chkSagyo2 = New System.Windows.Forms.CheckBox()
        Me.chkRigaku2 = New System.Windows.Forms.CheckBox()
        Me.chkHoken2 = New System.Windows.Forms.CheckBox()
        Me.chkKango2 = New System.Windows.Forms.CheckBox()
        Me.chkGengo1 = New System.Windows.Forms.CheckBox()
        Me.chkSagyo1 = New System.Windows.Forms.CheckBox()
        Me.chkRigaku1 = New System.Windows.Forms.CheckBox()
        Me.chkHoken1 = New System.Windows.Forms.CheckBox()
        Me.lblPerson1 = New System.Windows.Forms.Label()
        Me.chkKango1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.lblJob1 = New System.Windows.Forms.Label()
        Me.lblJob2 = New System.Windows.Forms.Label()
        Me.lblPerson2 = New System.Windows.Forms.Label()
        Me.grb7情報提供 = New System.Windows.Forms.GroupBox()
        Me.btn情報提供取得 = New System.Windows.Forms.Button()
        Me.lbl7_2情報提供日 = New System.Windows.Forms.Label()
        Me.lbl7_1情報提供先 = New System.Windows.Forms.Label()
        Me.Ttxt7_情報提供日 = New FirstCareV5.TransTextbox()
        Me.Ttxt7_情報提供先 = New FirstCareV5.TransTextbox()
        Me.grb6衛生材料等の種類_量の変更内容 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl6_2変更内容 = New System.Windows.Forms.Label()
        Me.Ttxt6_2変更内容 = New FirstCareV5.TransTextbox()
        Me.grb5衛生材料等の使用量および使用状況 = New System.Windows.Forms.GroupBox()
        Me.lbl5_3使用量 = New System.Windows.Forms.Label()
        Me.Ttxt5_3使用量 = New FirstCareV5.TransTextbox()
        Me.lbl5_2使用及び交換頻度 = New System.Windows.Forms.Label()
        Me.Ttxt5_2使用及び交換頻度 = New FirstCareV5.TransTextbox()
        Me.lbl5_1衛生材料等の名称 = New System.Windows.Forms.Label()
        Me.Ttxt5_1衛生材料等の名称 = New FirstCareV5.TransTextbox()
        Me.grp訪問日 = New System.Windows.Forms.GroupBox()
        Me.btnカレンダー2訪問日取得 = New System.Windows.Forms.Button()
        Me.btnカレンダー2クリア = New System.Windows.Forms.Button()
        Me.btnカレンダー1訪問日取得 = New System.Windows.Forms.Button()
        Me.btnカレンダー2 = New System.Windows.Forms.Button()
        Me.btnカレンダー1 = New System.Windows.Forms.Button()
        Me.btnカレンダー1クリア = New System.Windows.Forms.Button()
        Me.My訪問看護報告書_訪問日2 = New FirstCareV5.My訪問看護報告書_訪問日()
        Me.My訪問看護報告書_訪問日1 = New FirstCareV5.My訪問看護報告書_訪問日()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.grp2病状の経過 = New System.Windows.Forms.GroupBox()
        Me.tb1 = New FirstCareV5.TransTextbox()
        Me.lbl実績取得の記号_優先説明 = New System.Windows.Forms.Label()
        Me.grp3看護リハの目標 = New System.Windows.Forms.GroupBox()
        Me.tb2 = New FirstCareV5.TransTextbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grp4家庭での介護の状況 = New System.Windows.Forms.GroupBox()
        Me.tb3 = New FirstCareV5.TransTextbox()
        Me.lbl記号説明 = New System.Windows.Forms.Label()
        Me.grb5特記すべき事項 = New System.Windows.Forms.GroupBox()
        Me.tb4 = New FirstCareV5.TransTextbox()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.My提供サービス計画書ページ切り替え_訪問看護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.grp保険区分.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnl報告書.SuspendLayout()
        Me.grpGAF.SuspendLayout()
        Me.grpPersonJob.SuspendLayout()
        Me.grb7情報提供.SuspendLayout()
        Me.grb6衛生材料等の種類_量の変更内容.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grb5衛生材料等の使用量および使用状況.SuspendLayout()
        Me.grp訪問日.SuspendLayout()
        Me.grp2病状の経過.SuspendLayout()
        Me.grp3看護リハの目標.SuspendLayout()
        Me.grp4家庭での介護の状況.SuspendLayout()
        Me.grb5特記すべき事項.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb管理者
        '
        Me.cmb管理者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb管理者.FormattingEnabled = True
        Me.cmb管理者.Location = New System.Drawing.Point(14, 17)
        Me.cmb管理者.Name = "cmb管理者"
        Me.cmb管理者.Size = New System.Drawing.Size(121, 20)
        Me.cmb管理者.TabIndex = 0
        Me.cmb管理者.Tag = "管理者,varchar,25"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(741, 105)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 12)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "報告対象年月"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 5
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 4
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'cmb報告書作成日
        '
        Me.cmb報告書作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb報告書作成日.FormattingEnabled = True
        Me.cmb報告書作成日.Location = New System.Drawing.Point(824, 99)
        Me.cmb報告書作成日.Name = "cmb報告書作成日"
        Me.cmb報告書作成日.Size = New System.Drawing.Size(156, 20)
        Me.cmb報告書作成日.TabIndex = 9
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 6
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
        Me.btn削除.TabIndex = 7
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'grp保険区分
        '
        Me.grp保険区分.Controls.Add(Me.chk精神_報告書)
        Me.grp保険区分.Controls.Add(Me.rdo介護_報告書区分)
        Me.grp保険区分.Controls.Add(Me.rdo医療_報告書区分)
        Me.grp保険区分.Location = New System.Drawing.Point(12, 12)
        Me.grp保険区分.Name = "grp保険区分"
        Me.grp保険区分.Size = New System.Drawing.Size(290, 37)
        Me.grp保険区分.TabIndex = 12
        Me.grp保険区分.TabStop = False
        Me.grp保険区分.Text = "区分"
        Me.grp保険区分.Visible = False
        '
        'chk精神_報告書
        '
        Me.chk精神_報告書.AutoSize = True
        Me.chk精神_報告書.Location = New System.Drawing.Point(163, 15)
        Me.chk精神_報告書.Name = "chk精神_報告書"
        Me.chk精神_報告書.Size = New System.Drawing.Size(108, 16)
        Me.chk精神_報告書.TabIndex = 12
        Me.chk精神_報告書.Tag = "Is精神,varchar,8,2.あり"
        Me.chk精神_報告書.Text = "精神(療養費Ⅱ)"
        Me.chk精神_報告書.UseVisualStyleBackColor = True
        '
        'rdo介護_報告書区分
        '
        Me.rdo介護_報告書区分.AutoSize = True
        Me.rdo介護_報告書区分.Location = New System.Drawing.Point(9, 15)
        Me.rdo介護_報告書区分.Name = "rdo介護_報告書区分"
        Me.rdo介護_報告書区分.Size = New System.Drawing.Size(71, 16)
        Me.rdo介護_報告書区分.TabIndex = 9
        Me.rdo介護_報告書区分.TabStop = True
        Me.rdo介護_報告書区分.Tag = "保険区分,varchar,16,介護"
        Me.rdo介護_報告書区分.Text = "介護保険"
        Me.rdo介護_報告書区分.UseVisualStyleBackColor = True
        '
        'rdo医療_報告書区分
        '
        Me.rdo医療_報告書区分.AutoSize = True
        Me.rdo医療_報告書区分.Location = New System.Drawing.Point(86, 15)
        Me.rdo医療_報告書区分.Name = "rdo医療_報告書区分"
        Me.rdo医療_報告書区分.Size = New System.Drawing.Size(71, 16)
        Me.rdo医療_報告書区分.TabIndex = 10
        Me.rdo医療_報告書区分.TabStop = True
        Me.rdo医療_報告書区分.Tag = "保険区分,varchar,16,医療"
        Me.rdo医療_報告書区分.Text = "医療保険"
        Me.rdo医療_報告書区分.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(801, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "年月指定"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Location = New System.Drawing.Point(860, 73)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(120, 20)
        Me.cmb対象年月.TabIndex = 8
        Me.cmb対象年月.Tag = ""
        Me.ToolTip1.SetToolTip(Me.cmb対象年月, "報告対象年月(カレンダー左側)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を対象に絞り込みます")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grp保険区分)
        Me.Panel1.Location = New System.Drawing.Point(1036, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 52)
        Me.Panel1.TabIndex = 15
        Me.Panel1.Visible = False
        '
        'lbl指示期間_表示用
        '
        Me.lbl指示期間_表示用.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl指示期間_表示用.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl指示期間_表示用.Location = New System.Drawing.Point(661, 165)
        Me.lbl指示期間_表示用.Name = "lbl指示期間_表示用"
        Me.lbl指示期間_表示用.Size = New System.Drawing.Size(313, 24)
        Me.lbl指示期間_表示用.TabIndex = 23
        Me.lbl指示期間_表示用.Text = "指示期間を表示"
        '
        'lbl指示書種類_表示用
        '
        Me.lbl指示書種類_表示用.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl指示書種類_表示用.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl指示書種類_表示用.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl指示書種類_表示用.Location = New System.Drawing.Point(661, 185)
        Me.lbl指示書種類_表示用.Name = "lbl指示書種類_表示用"
        Me.lbl指示書種類_表示用.Size = New System.Drawing.Size(148, 24)
        Me.lbl指示書種類_表示用.TabIndex = 26
        Me.lbl指示書種類_表示用.Text = "指示書種類を表示"
        '
        'chkTeikiJunkai
        '
        Me.chkTeikiJunkai.AutoSize = True
        Me.chkTeikiJunkai.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTeikiJunkai.Location = New System.Drawing.Point(664, 208)
        Me.chkTeikiJunkai.Name = "chkTeikiJunkai"
        Me.chkTeikiJunkai.Size = New System.Drawing.Size(296, 16)
        Me.chkTeikiJunkai.TabIndex = 0
        Me.chkTeikiJunkai.Tag = "定期巡回随時対応型訪問介護・看護計画書として作成,varchar,8,2.あり"
        Me.chkTeikiJunkai.Text = "定期巡回・随時対応型訪問介護看護報告書として作成"
        Me.chkTeikiJunkai.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(17, 17)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Tag = "作成者,varchar,25"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1010, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateS計画変更日)
        Me.GroupBox3.Location = New System.Drawing.Point(29, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "作成日"
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日._MyIsReadOnly = False
        Me.DateS計画変更日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.DateS計画変更日._MyIsボタン表示 = True
        Me.DateS計画変更日._My日付 = New Date(0)
        Me.DateS計画変更日.BackColor = System.Drawing.Color.White
        Me.DateS計画変更日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DateS計画変更日.Location = New System.Drawing.Point(20, 17)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.NotChanging = False
        Me.DateS計画変更日.Size = New System.Drawing.Size(125, 19)
        Me.DateS計画変更日.TabIndex = 0
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(190, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "作成者"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmb管理者)
        Me.GroupBox2.Location = New System.Drawing.Point(352, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "管理者"
        '
        'pnl報告書
        '
        Me.pnl報告書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl報告書.AutoScroll = True
        Me.pnl報告書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl報告書.Controls.Add(Me.grpGAF)
        Me.pnl報告書.Controls.Add(Me.grpPersonJob)
        Me.pnl報告書.Controls.Add(Me.grb7情報提供)
        Me.pnl報告書.Controls.Add(Me.grb6衛生材料等の種類_量の変更内容)
        Me.pnl報告書.Controls.Add(Me.grb5衛生材料等の使用量および使用状況)
        Me.pnl報告書.Controls.Add(Me.grp訪問日)
        Me.pnl報告書.Controls.Add(Me.lbl区分)
        Me.pnl報告書.Controls.Add(Me.grp2病状の経過)
        Me.pnl報告書.Controls.Add(Me.grp3看護リハの目標)
        Me.pnl報告書.Controls.Add(Me.Label2)
        Me.pnl報告書.Controls.Add(Me.grp4家庭での介護の状況)
        Me.pnl報告書.Controls.Add(Me.lbl記号説明)
        Me.pnl報告書.Controls.Add(Me.grb5特記すべき事項)
        Me.pnl報告書.Controls.Add(Me.MyDate2)
        Me.pnl報告書.Controls.Add(Me.TextBox1)
        Me.pnl報告書.Controls.Add(Me.MyDate1)
        Me.pnl報告書.Controls.Add(Me.TextBox2)
        Me.pnl報告書.Controls.Add(Me.lbl実績取得の記号_優先説明)
        Me.pnl報告書.Location = New System.Drawing.Point(21, 227)
        Me.pnl報告書.Name = "pnl報告書"
        Me.pnl報告書.Size = New System.Drawing.Size(959, 425)
        Me.pnl報告書.TabIndex = 3
        '
        'grpGAF
        '
        Me.grpGAF.Controls.Add(Me.num_GAF尺度判定値)
        Me.grpGAF.Controls.Add(Me.lbl_GAF尺度判定日)
        Me.grpGAF.Controls.Add(Me.date_GAF尺度判定日)
        Me.grpGAF.Controls.Add(Me.btnGAF取得)
        Me.grpGAF.Controls.Add(Me.lbl_GAF尺度判定値)
        Me.grpGAF.Location = New System.Drawing.Point(470, 687)
        Me.grpGAF.Name = "grpGAF"
        Me.grpGAF.Size = New System.Drawing.Size(458, 48)
        Me.grpGAF.TabIndex = 8
        Me.grpGAF.TabStop = False
        Me.grpGAF.Text = "９．ＧＡＦ"
        '
        'num_GAF尺度判定値
        '
        Me.num_GAF尺度判定値._MyToolTip = ""
        Me.num_GAF尺度判定値.BackColor = System.Drawing.Color.White
        Me.num_GAF尺度判定値.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.num_GAF尺度判定値.Isピリオドを許可する = False
        Me.num_GAF尺度判定値.Isマイナスを許可する = False
        Me.num_GAF尺度判定値.Location = New System.Drawing.Point(115, 18)
        Me.num_GAF尺度判定値.Name = "num_GAF尺度判定値"
        Me.num_GAF尺度判定値.Size = New System.Drawing.Size(34, 19)
        Me.num_GAF尺度判定値.TabIndex = 0
        Me.num_GAF尺度判定値.Tag = ""
        '
        'lbl_GAF尺度判定日
        '
        Me.lbl_GAF尺度判定日.AutoSize = True
        Me.lbl_GAF尺度判定日.Location = New System.Drawing.Point(195, 22)
        Me.lbl_GAF尺度判定日.Name = "lbl_GAF尺度判定日"
        Me.lbl_GAF尺度判定日.Size = New System.Drawing.Size(41, 12)
        Me.lbl_GAF尺度判定日.TabIndex = 4
        Me.lbl_GAF尺度判定日.Text = "判定日"
        '
        'date_GAF尺度判定日
        '
        Me.date_GAF尺度判定日._MyIsReadOnly = False
        Me.date_GAF尺度判定日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date_GAF尺度判定日._MyIsボタン表示 = True
        Me.date_GAF尺度判定日._My日付 = New Date(0)
        Me.date_GAF尺度判定日.BackColor = System.Drawing.Color.White
        Me.date_GAF尺度判定日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date_GAF尺度判定日.Location = New System.Drawing.Point(241, 18)
        Me.date_GAF尺度判定日.Name = "date_GAF尺度判定日"
        Me.date_GAF尺度判定日.NotChanging = False
        Me.date_GAF尺度判定日.Size = New System.Drawing.Size(125, 19)
        Me.date_GAF尺度判定日.TabIndex = 1
        Me.date_GAF尺度判定日.Tag = "GAF尺度判定日,datetime"
        '
        'btnGAF取得
        '
        Me.btnGAF取得.Location = New System.Drawing.Point(377, 17)
        Me.btnGAF取得.Name = "btnGAF取得"
        Me.btnGAF取得.Size = New System.Drawing.Size(70, 23)
        Me.btnGAF取得.TabIndex = 2
        Me.btnGAF取得.TabStop = False
        Me.btnGAF取得.Text = "実績取得"
        Me.btnGAF取得.UseVisualStyleBackColor = True
        '
        'lbl_GAF尺度判定値
        '
        Me.lbl_GAF尺度判定値.AutoSize = True
        Me.lbl_GAF尺度判定値.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl_GAF尺度判定値.Location = New System.Drawing.Point(12, 22)
        Me.lbl_GAF尺度判定値.Name = "lbl_GAF尺度判定値"
        Me.lbl_GAF尺度判定値.Size = New System.Drawing.Size(161, 12)
        Me.lbl_GAF尺度判定値.TabIndex = 3
        Me.lbl_GAF尺度判定値.Text = "ＧＡＦ尺度判定値" & Global.Microsoft.VisualBasic.ChrW(12288) & Global.Microsoft.VisualBasic.ChrW(12288) & Global.Microsoft.VisualBasic.ChrW(12288) & Global.Microsoft.VisualBasic.ChrW(12288) & "点"
        '
        'grpPersonJob
        '
        Me.grpPersonJob.Controls.Add(Me.chkGengo2)
        Me.grpPersonJob.Controls.Add(Me.chkSagyo2)
        Me.grpPersonJob.Controls.Add(Me.chkRigaku2)
        Me.grpPersonJob.Controls.Add(Me.chkHoken2)
        Me.grpPersonJob.Controls.Add(Me.chkKango2)
        Me.grpPersonJob.Controls.Add(Me.chkGengo1)
        Me.grpPersonJob.Controls.Add(Me.chkSagyo1)
        Me.grpPersonJob.Controls.Add(Me.chkRigaku1)
        Me.grpPersonJob.Controls.Add(Me.chkHoken1)
        Me.grpPersonJob.Controls.Add(Me.lblPerson1)
        Me.grpPersonJob.Controls.Add(Me.chkKango1)
        Me.grpPersonJob.Controls.Add(Me.ComboBox5)
        Me.grpPersonJob.Controls.Add(Me.ComboBox2)
        Me.grpPersonJob.Controls.Add(Me.lblJob1)
        Me.grpPersonJob.Controls.Add(Me.lblJob2)
        Me.grpPersonJob.Controls.Add(Me.lblPerson2)
        Me.grpPersonJob.Location = New System.Drawing.Point(6, 532)
        Me.grpPersonJob.Name = "grpPersonJob"
        Me.grpPersonJob.Size = New System.Drawing.Size(458, 100)
        Me.grpPersonJob.TabIndex = 48
        Me.grpPersonJob.TabStop = False
        '
        'chkGengo2
        '
        Me.chkGengo2.AutoSize = True
        Me.chkGengo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGengo2.Location = New System.Drawing.Point(360, 80)
        Me.chkGengo2.Name = "chkGengo2"
        Me.chkGengo2.Size = New System.Drawing.Size(84, 16)
        Me.chkGengo2.TabIndex = 56
        Me.chkGengo2.Tag = "言語聴覚士2,varchar,8,2.あり"
        Me.chkGengo2.Text = "言語聴覚士"
        Me.chkGengo2.UseVisualStyleBackColor = True
        '
        'chkSagyo2
        '
        Me.chkSagyo2.AutoSize = True
        Me.chkSagyo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSagyo2.Location = New System.Drawing.Point(264, 81)
        Me.chkSagyo2.Name = "chkSagyo2"
        Me.chkSagyo2.Size = New System.Drawing.Size(84, 16)
        Me.chkSagyo2.TabIndex = 55
        Me.chkSagyo2.Tag = "作業療法士2,varchar,8,2.あり"
        Me.chkSagyo2.Text = "作業療法士"
        Me.chkSagyo2.UseVisualStyleBackColor = True
        '
        'chkRigaku2
        '
        Me.chkRigaku2.AutoSize = True
        Me.chkRigaku2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRigaku2.Location = New System.Drawing.Point(174, 81)
        Me.chkRigaku2.Name = "chkRigaku2"
        Me.chkRigaku2.Size = New System.Drawing.Size(84, 16)
        Me.chkRigaku2.TabIndex = 54
        Me.chkRigaku2.Tag = "理学療法士2,varchar,8,2.あり"
        Me.chkRigaku2.Text = "理学療法士"
        Me.chkRigaku2.UseVisualStyleBackColor = True
        '
        'chkHoken2
        '
        Me.chkHoken2.AutoSize = True
        Me.chkHoken2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkHoken2.Location = New System.Drawing.Point(108, 81)
        Me.chkHoken2.Name = "chkHoken2"
        Me.chkHoken2.Size = New System.Drawing.Size(60, 16)
        Me.chkHoken2.TabIndex = 53
        Me.chkHoken2.Tag = "保健師2,varchar,8,2.あり"
        Me.chkHoken2.Text = "保健師"
        Me.chkHoken2.UseVisualStyleBackColor = True
        '
        'chkKango2
        '
        Me.chkKango2.AutoSize = True
        Me.chkKango2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKango2.Location = New System.Drawing.Point(42, 81)
        Me.chkKango2.Name = "chkKango2"
        Me.chkKango2.Size = New System.Drawing.Size(60, 16)
        Me.chkKango2.TabIndex = 52
        Me.chkKango2.Tag = "看護師2,varchar,8,2.あり"
        Me.chkKango2.Text = "看護師"
        Me.chkKango2.UseVisualStyleBackColor = True
        '
        'chkGengo1
        '
        Me.chkGengo1.AutoSize = True
        Me.chkGengo1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGengo1.Location = New System.Drawing.Point(360, 33)
        Me.chkGengo1.Name = "chkGengo1"
        Me.chkGengo1.Size = New System.Drawing.Size(84, 16)
        Me.chkGengo1.TabIndex = 50
        Me.chkGengo1.Tag = "言語聴覚士1,varchar,8,2.あり"
        Me.chkGengo1.Text = "言語聴覚士"
        Me.chkGengo1.UseVisualStyleBackColor = True
        '
        'chkSagyo1
        '
        Me.chkSagyo1.AutoSize = True
        Me.chkSagyo1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSagyo1.Location = New System.Drawing.Point(264, 34)
        Me.chkSagyo1.Name = "chkSagyo1"
        Me.chkSagyo1.Size = New System.Drawing.Size(84, 16)
        Me.chkSagyo1.TabIndex = 49
        Me.chkSagyo1.Tag = "作業療法士1,varchar,8,2.あり"
        Me.chkSagyo1.Text = "作業療法士"
        Me.chkSagyo1.UseVisualStyleBackColor = True
        '
        'chkRigaku1
        '
        Me.chkRigaku1.AutoSize = True
        Me.chkRigaku1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRigaku1.Location = New System.Drawing.Point(174, 34)
        Me.chkRigaku1.Name = "chkRigaku1"
        Me.chkRigaku1.Size = New System.Drawing.Size(84, 16)
        Me.chkRigaku1.TabIndex = 48
        Me.chkRigaku1.Tag = "理学療法士1,varchar,8,2.あり"
        Me.chkRigaku1.Text = "理学療法士"
        Me.chkRigaku1.UseVisualStyleBackColor = True
        '
        'chkHoken1
        '
        Me.chkHoken1.AutoSize = True
        Me.chkHoken1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkHoken1.Location = New System.Drawing.Point(108, 33)
        Me.chkHoken1.Name = "chkHoken1"
        Me.chkHoken1.Size = New System.Drawing.Size(60, 16)
        Me.chkHoken1.TabIndex = 47
        Me.chkHoken1.Tag = "保健師1,varchar,8,2.あり"
        Me.chkHoken1.Text = "保健師"
        Me.chkHoken1.UseVisualStyleBackColor = True
        '
        'lblPerson1
        '
        Me.lblPerson1.AutoSize = True
        Me.lblPerson1.Location = New System.Drawing.Point(7, 15)
        Me.lblPerson1.Name = "lblPerson1"
        Me.lblPerson1.Size = New System.Drawing.Size(53, 12)
        Me.lblPerson1.TabIndex = 44
        Me.lblPerson1.Text = "作成者①"
        '
        'chkKango1
        '
        Me.chkKango1.AutoSize = True
        Me.chkKango1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKango1.Location = New System.Drawing.Point(42, 34)
        Me.chkKango1.Name = "chkKango1"
        Me.chkKango1.Size = New System.Drawing.Size(60, 16)
        Me.chkKango1.TabIndex = 46
        Me.chkKango1.Tag = "看護師1,varchar,8,2.あり"
        Me.chkKango1.Text = "看護師"
        Me.chkKango1.UseVisualStyleBackColor = True
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(62, 12)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox5.TabIndex = 41
        Me.ComboBox5.Tag = "作成者1,varchar,25"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(62, 56)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox2.TabIndex = 51
        Me.ComboBox2.Tag = "作成者2,varchar,25"
        '
        'lblJob1
        '
        Me.lblJob1.AutoSize = True
        Me.lblJob1.Location = New System.Drawing.Point(7, 34)
        Me.lblJob1.Name = "lblJob1"
        Me.lblJob1.Size = New System.Drawing.Size(29, 12)
        Me.lblJob1.TabIndex = 39
        Me.lblJob1.Text = "職種"
        '
        'lblJob2
        '
        Me.lblJob2.AutoSize = True
        Me.lblJob2.Location = New System.Drawing.Point(6, 81)
        Me.lblJob2.Name = "lblJob2"
        Me.lblJob2.Size = New System.Drawing.Size(29, 12)
        Me.lblJob2.TabIndex = 40
        Me.lblJob2.Text = "職種"
        '
        'lblPerson2
        '
        Me.lblPerson2.AutoSize = True
        Me.lblPerson2.Location = New System.Drawing.Point(7, 59)
        Me.lblPerson2.Name = "lblPerson2"
        Me.lblPerson2.Size = New System.Drawing.Size(53, 12)
        Me.lblPerson2.TabIndex = 38
        Me.lblPerson2.Text = "作成者②"
        '
        'grb7情報提供
        '
        Me.grb7情報提供.Controls.Add(Me.btn情報提供取得)
        Me.grb7情報提供.Controls.Add(Me.lbl7_2情報提供日)
        Me.grb7情報提供.Controls.Add(Me.lbl7_1情報提供先)
        Me.grb7情報提供.Controls.Add(Me.Ttxt7_情報提供日)
        Me.grb7情報提供.Controls.Add(Me.Ttxt7_情報提供先)
        Me.grb7情報提供.Location = New System.Drawing.Point(470, 468)
        Me.grb7情報提供.Name = "grb7情報提供"
        Me.grb7情報提供.Size = New System.Drawing.Size(458, 111)
        Me.grb7情報提供.TabIndex = 6
        Me.grb7情報提供.TabStop = False
        Me.grb7情報提供.Text = "７．情報提供"
        '
        'btn情報提供取得
        '
        Me.btn情報提供取得.Location = New System.Drawing.Point(377, 18)
        Me.btn情報提供取得.Name = "btn情報提供取得"
        Me.btn情報提供取得.Size = New System.Drawing.Size(70, 23)
        Me.btn情報提供取得.TabIndex = 19
        Me.btn情報提供取得.TabStop = False
        Me.btn情報提供取得.Text = "実績取得"
        Me.btn情報提供取得.UseVisualStyleBackColor = True
        '
        'lbl7_2情報提供日
        '
        Me.lbl7_2情報提供日.AutoSize = True
        Me.lbl7_2情報提供日.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl7_2情報提供日.Location = New System.Drawing.Point(20, 76)
        Me.lbl7_2情報提供日.Name = "lbl7_2情報提供日"
        Me.lbl7_2情報提供日.Size = New System.Drawing.Size(65, 12)
        Me.lbl7_2情報提供日.TabIndex = 16
        Me.lbl7_2情報提供日.Text = "情報提供日"
        '
        'lbl7_1情報提供先
        '
        Me.lbl7_1情報提供先.AutoSize = True
        Me.lbl7_1情報提供先.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl7_1情報提供先.Location = New System.Drawing.Point(20, 23)
        Me.lbl7_1情報提供先.Name = "lbl7_1情報提供先"
        Me.lbl7_1情報提供先.Size = New System.Drawing.Size(233, 12)
        Me.lbl7_1情報提供先.TabIndex = 15
        Me.lbl7_1情報提供先.Text = "訪問看護情報提供療養費に係る情報提供先"
        '
        'Ttxt7_情報提供日
        '
        Me.Ttxt7_情報提供日._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt7_情報提供日._hasMaxHeight = False
        Me.Ttxt7_情報提供日._MyText = ""
        Me.Ttxt7_情報提供日._ReadOnly = False
        Me.Ttxt7_情報提供日.Location = New System.Drawing.Point(91, 76)
        Me.Ttxt7_情報提供日.MaxLength = 1000
        Me.Ttxt7_情報提供日.Name = "Ttxt7_情報提供日"
        Me.Ttxt7_情報提供日.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt7_情報提供日.Size = New System.Drawing.Size(358, 24)
        Me.Ttxt7_情報提供日.TabIndex = 1
        Me.Ttxt7_情報提供日.Tag = "情報提供日,varchar,2000"
        Me.Ttxt7_情報提供日.入力行数 = 2
        Me.Ttxt7_情報提供日.行数 = 1
        '
        'Ttxt7_情報提供先
        '
        Me.Ttxt7_情報提供先._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt7_情報提供先._hasMaxHeight = False
        Me.Ttxt7_情報提供先._MyText = "あああああああああああああああああああああああああああああああああああ"
        Me.Ttxt7_情報提供先._ReadOnly = False
        Me.Ttxt7_情報提供先.Location = New System.Drawing.Point(5, 46)
        Me.Ttxt7_情報提供先.MaxLength = 1000
        Me.Ttxt7_情報提供先.Name = "Ttxt7_情報提供先"
        Me.Ttxt7_情報提供先.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt7_情報提供先.Size = New System.Drawing.Size(442, 24)
        Me.Ttxt7_情報提供先.TabIndex = 0
        Me.Ttxt7_情報提供先.Tag = "情報提供先,varchar,2000"
        Me.Ttxt7_情報提供先.入力行数 = 2
        Me.Ttxt7_情報提供先.行数 = 1
        '
        'grb6衛生材料等の種類_量の変更内容
        '
        Me.grb6衛生材料等の種類_量の変更内容.Controls.Add(Me.Panel2)
        Me.grb6衛生材料等の種類_量の変更内容.Controls.Add(Me.Label3)
        Me.grb6衛生材料等の種類_量の変更内容.Controls.Add(Me.lbl6_2変更内容)
        Me.grb6衛生材料等の種類_量の変更内容.Controls.Add(Me.Ttxt6_2変更内容)
        Me.grb6衛生材料等の種類_量の変更内容.Location = New System.Drawing.Point(470, 364)
        Me.grb6衛生材料等の種類_量の変更内容.Name = "grb6衛生材料等の種類_量の変更内容"
        Me.grb6衛生材料等の種類_量の変更内容.Size = New System.Drawing.Size(458, 100)
        Me.grb6衛生材料等の種類_量の変更内容.TabIndex = 5
        Me.grb6衛生材料等の種類_量の変更内容.TabStop = False
        Me.grb6衛生材料等の種類_量の変更内容.Text = "６．衛生材料等の種類・量の変更内容"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Location = New System.Drawing.Point(327, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(92, 18)
        Me.Panel2.TabIndex = 0
        Me.Panel2.TabStop = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(2, 1)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "衛生材料等が必要な処置の有無,varchar,16,2.有"
        Me.RadioButton1.Text = "有"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(54, 1)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "衛生材料等が必要な処置の有無,varchar,16,1.無"
        Me.RadioButton2.Text = "無"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(293, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "衛生材料等(種類・サイズ・必要量等)の変更の必要性"
        '
        'lbl6_2変更内容
        '
        Me.lbl6_2変更内容.AutoSize = True
        Me.lbl6_2変更内容.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl6_2変更内容.Location = New System.Drawing.Point(20, 56)
        Me.lbl6_2変更内容.Name = "lbl6_2変更内容"
        Me.lbl6_2変更内容.Size = New System.Drawing.Size(53, 12)
        Me.lbl6_2変更内容.TabIndex = 11
        Me.lbl6_2変更内容.Text = "変更内容"
        '
        'Ttxt6_2変更内容
        '
        Me.Ttxt6_2変更内容._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt6_2変更内容._hasMaxHeight = False
        Me.Ttxt6_2変更内容._MyText = ""
        Me.Ttxt6_2変更内容._ReadOnly = False
        Me.Ttxt6_2変更内容.Location = New System.Drawing.Point(90, 56)
        Me.Ttxt6_2変更内容.MaxLength = 1000
        Me.Ttxt6_2変更内容.Name = "Ttxt6_2変更内容"
        Me.Ttxt6_2変更内容.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt6_2変更内容.Size = New System.Drawing.Size(358, 36)
        Me.Ttxt6_2変更内容.TabIndex = 1
        Me.Ttxt6_2変更内容.Tag = "変更内容,varchar,2000"
        Me.Ttxt6_2変更内容.入力行数 = 2
        Me.Ttxt6_2変更内容.行数 = 2
        '
        'grb5衛生材料等の使用量および使用状況
        '
        Me.grb5衛生材料等の使用量および使用状況.Controls.Add(Me.lbl5_3使用量)
        Me.grb5衛生材料等の使用量および使用状況.Controls.Add(Me.Ttxt5_3使用量)
        Me.grb5衛生材料等の使用量および使用状況.Controls.Add(Me.lbl5_2使用及び交換頻度)
        Me.grb5衛生材料等の使用量および使用状況.Controls.Add(Me.Ttxt5_2使用及び交換頻度)
        Me.grb5衛生材料等の使用量および使用状況.Controls.Add(Me.lbl5_1衛生材料等の名称)
        Me.grb5衛生材料等の使用量および使用状況.Controls.Add(Me.Ttxt5_1衛生材料等の名称)
        Me.grb5衛生材料等の使用量および使用状況.Location = New System.Drawing.Point(470, 249)
        Me.grb5衛生材料等の使用量および使用状況.Name = "grb5衛生材料等の使用量および使用状況"
        Me.grb5衛生材料等の使用量および使用状況.Size = New System.Drawing.Size(458, 111)
        Me.grb5衛生材料等の使用量および使用状況.TabIndex = 4
        Me.grb5衛生材料等の使用量および使用状況.TabStop = False
        Me.grb5衛生材料等の使用量および使用状況.Text = "５．衛生材料等の使用量および使用状況"
        '
        'lbl5_3使用量
        '
        Me.lbl5_3使用量.AutoSize = True
        Me.lbl5_3使用量.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl5_3使用量.Location = New System.Drawing.Point(20, 81)
        Me.lbl5_3使用量.Name = "lbl5_3使用量"
        Me.lbl5_3使用量.Size = New System.Drawing.Size(41, 12)
        Me.lbl5_3使用量.TabIndex = 14
        Me.lbl5_3使用量.Text = "使用量"
        '
        'Ttxt5_3使用量
        '
        Me.Ttxt5_3使用量._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt5_3使用量._hasMaxHeight = False
        Me.Ttxt5_3使用量._MyText = ""
        Me.Ttxt5_3使用量._ReadOnly = False
        Me.Ttxt5_3使用量.Location = New System.Drawing.Point(137, 78)
        Me.Ttxt5_3使用量.MaxLength = 1000
        Me.Ttxt5_3使用量.Name = "Ttxt5_3使用量"
        Me.Ttxt5_3使用量.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt5_3使用量.Size = New System.Drawing.Size(310, 24)
        Me.Ttxt5_3使用量.TabIndex = 13
        Me.Ttxt5_3使用量.Tag = "使用量,varchar,2000"
        Me.Ttxt5_3使用量.入力行数 = 2
        Me.Ttxt5_3使用量.行数 = 1
        '
        'lbl5_2使用及び交換頻度
        '
        Me.lbl5_2使用及び交換頻度.AutoSize = True
        Me.lbl5_2使用及び交換頻度.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl5_2使用及び交換頻度.Location = New System.Drawing.Point(20, 51)
        Me.lbl5_2使用及び交換頻度.Name = "lbl5_2使用及び交換頻度"
        Me.lbl5_2使用及び交換頻度.Size = New System.Drawing.Size(101, 12)
        Me.lbl5_2使用及び交換頻度.TabIndex = 12
        Me.lbl5_2使用及び交換頻度.Text = "使用及び交換頻度"
        '
        'Ttxt5_2使用及び交換頻度
        '
        Me.Ttxt5_2使用及び交換頻度._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt5_2使用及び交換頻度._hasMaxHeight = False
        Me.Ttxt5_2使用及び交換頻度._MyText = ""
        Me.Ttxt5_2使用及び交換頻度._ReadOnly = False
        Me.Ttxt5_2使用及び交換頻度.Location = New System.Drawing.Point(137, 48)
        Me.Ttxt5_2使用及び交換頻度.MaxLength = 1000
        Me.Ttxt5_2使用及び交換頻度.Name = "Ttxt5_2使用及び交換頻度"
        Me.Ttxt5_2使用及び交換頻度.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt5_2使用及び交換頻度.Size = New System.Drawing.Size(310, 24)
        Me.Ttxt5_2使用及び交換頻度.TabIndex = 11
        Me.Ttxt5_2使用及び交換頻度.Tag = "使用及び交換頻度,varchar,2000"
        Me.Ttxt5_2使用及び交換頻度.入力行数 = 2
        Me.Ttxt5_2使用及び交換頻度.行数 = 1
        '
        'lbl5_1衛生材料等の名称
        '
        Me.lbl5_1衛生材料等の名称.AutoSize = True
        Me.lbl5_1衛生材料等の名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl5_1衛生材料等の名称.Location = New System.Drawing.Point(20, 21)
        Me.lbl5_1衛生材料等の名称.Name = "lbl5_1衛生材料等の名称"
        Me.lbl5_1衛生材料等の名称.Size = New System.Drawing.Size(101, 12)
        Me.lbl5_1衛生材料等の名称.TabIndex = 10
        Me.lbl5_1衛生材料等の名称.Text = "衛生材料等の名称"
        '
        'Ttxt5_1衛生材料等の名称
        '
        Me.Ttxt5_1衛生材料等の名称._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt5_1衛生材料等の名称._hasMaxHeight = False
        Me.Ttxt5_1衛生材料等の名称._MyText = ""
        Me.Ttxt5_1衛生材料等の名称._ReadOnly = False
        Me.Ttxt5_1衛生材料等の名称.Location = New System.Drawing.Point(137, 18)
        Me.Ttxt5_1衛生材料等の名称.MaxLength = 1000
        Me.Ttxt5_1衛生材料等の名称.Name = "Ttxt5_1衛生材料等の名称"
        Me.Ttxt5_1衛生材料等の名称.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt5_1衛生材料等の名称.Size = New System.Drawing.Size(310, 24)
        Me.Ttxt5_1衛生材料等の名称.TabIndex = 0
        Me.Ttxt5_1衛生材料等の名称.Tag = "衛生材料等の名称,varchar,2000"
        Me.Ttxt5_1衛生材料等の名称.入力行数 = 2
        Me.Ttxt5_1衛生材料等の名称.行数 = 1
        '
        'grp訪問日
        '
        Me.grp訪問日.Controls.Add(Me.btnカレンダー2訪問日取得)
        Me.grp訪問日.Controls.Add(Me.btnカレンダー2クリア)
        Me.grp訪問日.Controls.Add(Me.btnカレンダー1訪問日取得)
        Me.grp訪問日.Controls.Add(Me.btnカレンダー2)
        Me.grp訪問日.Controls.Add(Me.btnカレンダー1)
        Me.grp訪問日.Controls.Add(Me.btnカレンダー1クリア)
        Me.grp訪問日.Controls.Add(Me.My訪問看護報告書_訪問日2)
        Me.grp訪問日.Controls.Add(Me.My訪問看護報告書_訪問日1)
        Me.grp訪問日.Location = New System.Drawing.Point(6, 8)
        Me.grp訪問日.Name = "grp訪問日"
        Me.grp訪問日.Size = New System.Drawing.Size(458, 199)
        Me.grp訪問日.TabIndex = 0
        Me.grp訪問日.TabStop = False
        Me.grp訪問日.Text = "１．訪問日"
        '
        'btnカレンダー2訪問日取得
        '
        Me.btnカレンダー2訪問日取得.Location = New System.Drawing.Point(285, 171)
        Me.btnカレンダー2訪問日取得.Name = "btnカレンダー2訪問日取得"
        Me.btnカレンダー2訪問日取得.Size = New System.Drawing.Size(70, 23)
        Me.btnカレンダー2訪問日取得.TabIndex = 20
        Me.btnカレンダー2訪問日取得.TabStop = False
        Me.btnカレンダー2訪問日取得.Text = "実績取得"
        Me.btnカレンダー2訪問日取得.UseVisualStyleBackColor = True
        '
        'btnカレンダー2クリア
        '
        Me.btnカレンダー2クリア.Location = New System.Drawing.Point(213, 171)
        Me.btnカレンダー2クリア.Name = "btnカレンダー2クリア"
        Me.btnカレンダー2クリア.Size = New System.Drawing.Size(70, 23)
        Me.btnカレンダー2クリア.TabIndex = 19
        Me.btnカレンダー2クリア.TabStop = False
        Me.btnカレンダー2クリア.Text = "クリア"
        Me.btnカレンダー2クリア.UseVisualStyleBackColor = True
        '
        'btnカレンダー1訪問日取得
        '
        Me.btnカレンダー1訪問日取得.Location = New System.Drawing.Point(127, 172)
        Me.btnカレンダー1訪問日取得.Name = "btnカレンダー1訪問日取得"
        Me.btnカレンダー1訪問日取得.Size = New System.Drawing.Size(70, 23)
        Me.btnカレンダー1訪問日取得.TabIndex = 18
        Me.btnカレンダー1訪問日取得.TabStop = False
        Me.btnカレンダー1訪問日取得.Text = "実績取得"
        Me.btnカレンダー1訪問日取得.UseVisualStyleBackColor = True
        '
        'btnカレンダー2
        '
        Me.btnカレンダー2.Location = New System.Drawing.Point(360, 18)
        Me.btnカレンダー2.Name = "btnカレンダー2"
        Me.btnカレンダー2.Size = New System.Drawing.Size(41, 23)
        Me.btnカレンダー2.TabIndex = 3
        Me.btnカレンダー2.TabStop = False
        Me.btnカレンダー2.Text = ">>"
        Me.btnカレンダー2.UseVisualStyleBackColor = True
        '
        'btnカレンダー1
        '
        Me.btnカレンダー1.Location = New System.Drawing.Point(9, 18)
        Me.btnカレンダー1.Name = "btnカレンダー1"
        Me.btnカレンダー1.Size = New System.Drawing.Size(41, 23)
        Me.btnカレンダー1.TabIndex = 0
        Me.btnカレンダー1.TabStop = False
        Me.btnカレンダー1.Text = "<<"
        Me.btnカレンダー1.UseVisualStyleBackColor = True
        '
        'btnカレンダー1クリア
        '
        Me.btnカレンダー1クリア.Location = New System.Drawing.Point(55, 172)
        Me.btnカレンダー1クリア.Name = "btnカレンダー1クリア"
        Me.btnカレンダー1クリア.Size = New System.Drawing.Size(70, 23)
        Me.btnカレンダー1クリア.TabIndex = 4
        Me.btnカレンダー1クリア.TabStop = False
        Me.btnカレンダー1クリア.Text = "クリア"
        Me.btnカレンダー1クリア.UseVisualStyleBackColor = True
        '
        'My訪問看護報告書_訪問日2
        '
        Me.My訪問看護報告書_訪問日2._Isチェックのみ = False
        Me.My訪問看護報告書_訪問日2._MyIsExtraデータ表示 = False
        Me.My訪問看護報告書_訪問日2._MyIsクローズボタン = False
        Me.My訪問看護報告書_訪問日2._MyIs前月_前年ボタン表示 = True
        Me.My訪問看護報告書_訪問日2._MyIs日付複数選択可 = False
        Me.My訪問看護報告書_訪問日2._MyIs月固定 = True
        Me.My訪問看護報告書_訪問日2._MyIs月移動時にクリックイベントを発生させる = False
        Me.My訪問看護報告書_訪問日2._MyIs次月_翌年ボタン表示 = True
        Me.My訪問看護報告書_訪問日2._Myデフォルト年月 = New Date(2008, 4, 1, 0, 0, 0, 0)
        Me.My訪問看護報告書_訪問日2._Myデフォルト日付 = 0
        Me.My訪問看護報告書_訪問日2._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.My訪問看護報告書_訪問日2._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.My訪問看護報告書_訪問日2._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.My訪問看護報告書_訪問日2._My当日_右下枠色 = System.Drawing.Color.Empty
        Me.My訪問看護報告書_訪問日2._My当日_左上枠色 = System.Drawing.Color.Empty
        Me.My訪問看護報告書_訪問日2._My当日_文字色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My当日_表面色 = System.Drawing.Color.MistyRose
        Me.My訪問看護報告書_訪問日2._My文字フォント = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.My訪問看護報告書_訪問日2._My無効_右下枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My無効_左上枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.My訪問看護報告書_訪問日2._My無効_表面色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My無効日付リスト = Nothing
        Me.My訪問看護報告書_訪問日2._My通常_右下枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My通常_左上枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My通常_文字色 = System.Drawing.Color.Black
        Me.My訪問看護報告書_訪問日2._My通常_表面色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.My訪問看護報告書_訪問日2._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.My訪問看護報告書_訪問日2._My選択中_文字色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日2._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.My訪問看護報告書_訪問日2._My選択日リスト = New Boolean() {True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False}
        Me.My訪問看護報告書_訪問日2.Is選択済みの日付の再クリックを無視 = False
        Me.My訪問看護報告書_訪問日2.Location = New System.Drawing.Point(209, 18)
        Me.My訪問看護報告書_訪問日2.Name = "My訪問看護報告書_訪問日2"
        Me.My訪問看護報告書_訪問日2.Size = New System.Drawing.Size(150, 150)
        Me.My訪問看護報告書_訪問日2.TabIndex = 2
        Me.My訪問看護報告書_訪問日2.TabStop = False
        '
        'My訪問看護報告書_訪問日1
        '
        Me.My訪問看護報告書_訪問日1._Isチェックのみ = False
        Me.My訪問看護報告書_訪問日1._MyIsExtraデータ表示 = False
        Me.My訪問看護報告書_訪問日1._MyIsクローズボタン = False
        Me.My訪問看護報告書_訪問日1._MyIs前月_前年ボタン表示 = True
        Me.My訪問看護報告書_訪問日1._MyIs日付複数選択可 = False
        Me.My訪問看護報告書_訪問日1._MyIs月固定 = True
        Me.My訪問看護報告書_訪問日1._MyIs月移動時にクリックイベントを発生させる = False
        Me.My訪問看護報告書_訪問日1._MyIs次月_翌年ボタン表示 = True
        Me.My訪問看護報告書_訪問日1._Myデフォルト年月 = New Date(2008, 4, 1, 0, 0, 0, 0)
        Me.My訪問看護報告書_訪問日1._Myデフォルト日付 = 0
        Me.My訪問看護報告書_訪問日1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.My訪問看護報告書_訪問日1._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.My訪問看護報告書_訪問日1._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.My訪問看護報告書_訪問日1._My当日_右下枠色 = System.Drawing.Color.Empty
        Me.My訪問看護報告書_訪問日1._My当日_左上枠色 = System.Drawing.Color.Empty
        Me.My訪問看護報告書_訪問日1._My当日_文字色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My当日_表面色 = System.Drawing.Color.MistyRose
        Me.My訪問看護報告書_訪問日1._My文字フォント = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.My訪問看護報告書_訪問日1._My無効_右下枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My無効_左上枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.My訪問看護報告書_訪問日1._My無効_表面色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My無効日付リスト = Nothing
        Me.My訪問看護報告書_訪問日1._My通常_右下枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My通常_左上枠色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My通常_文字色 = System.Drawing.Color.Black
        Me.My訪問看護報告書_訪問日1._My通常_表面色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.My訪問看護報告書_訪問日1._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.My訪問看護報告書_訪問日1._My選択中_文字色 = System.Drawing.Color.White
        Me.My訪問看護報告書_訪問日1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.My訪問看護報告書_訪問日1._My選択日リスト = New Boolean() {True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False}
        Me.My訪問看護報告書_訪問日1.Is選択済みの日付の再クリックを無視 = False
        Me.My訪問看護報告書_訪問日1.Location = New System.Drawing.Point(53, 18)
        Me.My訪問看護報告書_訪問日1.Name = "My訪問看護報告書_訪問日1"
        Me.My訪問看護報告書_訪問日1.Size = New System.Drawing.Size(150, 150)
        Me.My訪問看護報告書_訪問日1.TabIndex = 1
        Me.My訪問看護報告書_訪問日1.TabStop = False
        '
        'lbl区分
        '
        Me.lbl区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl区分.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl区分.Location = New System.Drawing.Point(470, 16)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.Size = New System.Drawing.Size(209, 27)
        Me.lbl区分.TabIndex = 16
        Me.lbl区分.Text = "保険区分の表示用"
        Me.lbl区分.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp2病状の経過
        '
        Me.grp2病状の経過.Controls.Add(Me.tb1)
        Me.grp2病状の経過.Location = New System.Drawing.Point(6, 213)
        Me.grp2病状の経過.Name = "grp2病状の経過"
        Me.grp2病状の経過.Size = New System.Drawing.Size(458, 101)
        Me.grp2病状の経過.TabIndex = 1
        Me.grp2病状の経過.TabStop = False
        Me.grp2病状の経過.Text = "２．病状の経過"
        '
        'tb1
        '
        Me.tb1._BackColor = System.Drawing.SystemColors.Window
        Me.tb1._hasMaxHeight = False
        Me.tb1._MyText = ""
        Me.tb1._ReadOnly = False
        Me.tb1.Location = New System.Drawing.Point(9, 18)
        Me.tb1.MaxLength = 1000
        Me.tb1.Name = "tb1"
        Me.tb1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.tb1.Size = New System.Drawing.Size(442, 72)
        Me.tb1.TabIndex = 0
        Me.tb1.Tag = "症状の経過,varchar,2000"
        Me.tb1.入力行数 = 2
        Me.tb1.行数 = 5
        '
        'lbl実績取得の記号_優先説明
        '
        Me.lbl実績取得の記号_優先説明.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl実績取得の記号_優先説明.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl実績取得の記号_優先説明.Location = New System.Drawing.Point(490, 158)
        Me.lbl実績取得の記号_優先説明.Name = "lbl実績取得の記号_優先説明"
        Me.lbl実績取得の記号_優先説明.Size = New System.Drawing.Size(440, 85)
        Me.lbl実績取得の記号_優先説明.TabIndex = 19
        Me.lbl実績取得の記号_優先説明.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7"
        '
        'grp3看護リハの目標
        '
        Me.grp3看護リハの目標.Controls.Add(Me.tb2)
        Me.grp3看護リハの目標.Location = New System.Drawing.Point(6, 318)
        Me.grp3看護リハの目標.Name = "grp3看護リハの目標"
        Me.grp3看護リハの目標.Size = New System.Drawing.Size(458, 100)
        Me.grp3看護リハの目標.TabIndex = 2
        Me.grp3看護リハの目標.TabStop = False
        Me.grp3看護リハの目標.Text = "３．看護・リハビリテーションの内容"
        '
        'tb2
        '
        Me.tb2._BackColor = System.Drawing.SystemColors.Window
        Me.tb2._hasMaxHeight = False
        Me.tb2._MyText = ""
        Me.tb2._ReadOnly = False
        Me.tb2.Location = New System.Drawing.Point(9, 18)
        Me.tb2.MaxLength = 1000
        Me.tb2.Name = "tb2"
        Me.tb2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.tb2.Size = New System.Drawing.Size(442, 72)
        Me.tb2.TabIndex = 0
        Me.tb2.Tag = "看護リハ内容,varchar,2000"
        Me.tb2.入力行数 = 2
        Me.tb2.行数 = 5
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(474, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "実績取得時の記号の優先" & Global.Microsoft.VisualBasic.ChrW(12288)
        '
        'grp4家庭での介護の状況
        '
        Me.grp4家庭での介護の状況.Controls.Add(Me.tb3)
        Me.grp4家庭での介護の状況.Location = New System.Drawing.Point(6, 426)
        Me.grp4家庭での介護の状況.Name = "grp4家庭での介護の状況"
        Me.grp4家庭での介護の状況.Size = New System.Drawing.Size(458, 101)
        Me.grp4家庭での介護の状況.TabIndex = 3
        Me.grp4家庭での介護の状況.TabStop = False
        Me.grp4家庭での介護の状況.Text = "４．家庭での介護の状況"
        '
        'tb3
        '
        Me.tb3._BackColor = System.Drawing.SystemColors.Window
        Me.tb3._hasMaxHeight = False
        Me.tb3._MyText = ""
        Me.tb3._ReadOnly = False
        Me.tb3.Location = New System.Drawing.Point(6, 18)
        Me.tb3.MaxLength = 1000
        Me.tb3.Name = "tb3"
        Me.tb3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.tb3.Size = New System.Drawing.Size(442, 72)
        Me.tb3.TabIndex = 0
        Me.tb3.Tag = "家庭での療養と状況,varchar,2000"
        Me.tb3.入力行数 = 2
        Me.tb3.行数 = 5
        '
        'lbl記号説明
        '
        Me.lbl記号説明.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl記号説明.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl記号説明.Location = New System.Drawing.Point(473, 44)
        Me.lbl記号説明.Name = "lbl記号説明"
        Me.lbl記号説明.Size = New System.Drawing.Size(465, 88)
        Me.lbl記号説明.TabIndex = 17
        Me.lbl記号説明.Text = "種類により記号の記載ルールが異なるため、そのルールを表示するエリア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "２" & Global.Microsoft.VisualBasic.ChrW(13) &
    Global.Microsoft.VisualBasic.ChrW(10) & "３" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "４" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "５" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "６" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "７"
        '
        'grb5特記すべき事項
        '
        Me.grb5特記すべき事項.Controls.Add(Me.tb4)
        Me.grb5特記すべき事項.Location = New System.Drawing.Point(470, 583)
        Me.grb5特記すべき事項.Name = "grb5特記すべき事項"
        Me.grb5特記すべき事項.Size = New System.Drawing.Size(458, 100)
        Me.grb5特記すべき事項.TabIndex = 7
        Me.grb5特記すべき事項.TabStop = False
        Me.grb5特記すべき事項.Text = "８．特記すべき事項"
        '
        'tb4
        '
        Me.tb4._BackColor = System.Drawing.SystemColors.Window
        Me.tb4._hasMaxHeight = False
        Me.tb4._MyText = ""
        Me.tb4._ReadOnly = False
        Me.tb4.Location = New System.Drawing.Point(6, 18)
        Me.tb4.MaxLength = 1000
        Me.tb4.Name = "tb4"
        Me.tb4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.tb4.Size = New System.Drawing.Size(442, 72)
        Me.tb4.TabIndex = 0
        Me.tb4.Tag = "特記すべき事項,varchar,2000"
        Me.tb4.入力行数 = 2
        Me.tb4.行数 = 5
        '
        'MyDate2
        '
        Me.MyDate2._MyIsReadOnly = False
        Me.MyDate2._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate2._MyIsボタン表示 = True
        Me.MyDate2._My日付 = New Date(0)
        Me.MyDate2.BackColor = System.Drawing.Color.White
        Me.MyDate2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate2.Location = New System.Drawing.Point(805, 16)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.NotChanging = False
        Me.MyDate2.Size = New System.Drawing.Size(125, 19)
        Me.MyDate2.TabIndex = 4
        Me.MyDate2.Tag = "カレンダー日付2,datetime"
        Me.MyDate2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(699, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 19)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Tag = "訪問日1,varchar,500"
        Me.TextBox1.Visible = False
        '
        'MyDate1
        '
        Me.MyDate1._MyIsReadOnly = False
        Me.MyDate1._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate1._MyIsボタン表示 = True
        Me.MyDate1._My日付 = New Date(0)
        Me.MyDate1.BackColor = System.Drawing.Color.White
        Me.MyDate1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate1.Location = New System.Drawing.Point(805, 8)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.NotChanging = False
        Me.MyDate1.Size = New System.Drawing.Size(125, 19)
        Me.MyDate1.TabIndex = 3
        Me.MyDate1.Tag = "カレンダー日付1,datetime"
        Me.MyDate1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(699, 16)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 19)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.Tag = "訪問日2,varchar,500"
        Me.TextBox2.Visible = False
        '
        'My提供サービス計画書ページ切り替え_訪問看護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Location = New System.Drawing.Point(28, 120)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Name = "My提供サービス計画書ページ切り替え_訪問看護1"
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Size = New System.Drawing.Size(946, 40)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabIndex = 10
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabStop = False
        Me.My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = FCLib.en.タブシート_番号.提供サービス計画書_訪問看護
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
        Me.My利用者パネル1._My生年月日 = New Date(0)
        Me.My利用者パネル1._My申請区分 = Global.Microsoft.VisualBasic.ChrW(12288) & "----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(0)
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(0)
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 10
        Me.My利用者パネル1.TabStop = False
        '
        'f提供サービス計画書_訪問看護報告書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1010, 667)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkTeikiJunkai)
        Me.Controls.Add(Me.pnl報告書)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問看護1)
        Me.Controls.Add(Me.lbl指示書種類_表示用)
        Me.Controls.Add(Me.lbl指示期間_表示用)
        Me.Controls.Add(Me.cmb報告書作成日)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_訪問看護報告書"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        Me.grp保険区分.ResumeLayout(False)
        Me.grp保険区分.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnl報告書.ResumeLayout(False)
        Me.pnl報告書.PerformLayout()
        Me.grpGAF.ResumeLayout(False)
        Me.grpGAF.PerformLayout()
        Me.grpPersonJob.ResumeLayout(False)
        Me.grpPersonJob.PerformLayout()
        Me.grb7情報提供.ResumeLayout(False)
        Me.grb7情報提供.PerformLayout()
        Me.grb6衛生材料等の種類_量の変更内容.ResumeLayout(False)
        Me.grb6衛生材料等の種類_量の変更内容.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grb5衛生材料等の使用量および使用状況.ResumeLayout(False)
        Me.grb5衛生材料等の使用量および使用状況.PerformLayout()
        Me.grp訪問日.ResumeLayout(False)
        Me.grp2病状の経過.ResumeLayout(False)
        Me.grp3看護リハの目標.ResumeLayout(False)
        Me.grp4家庭での介護の状況.ResumeLayout(False)
        Me.grb5特記すべき事項.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents cmb報告書作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents grp訪問日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp2病状の経過 As System.Windows.Forms.GroupBox
    Friend WithEvents tb1 As FirstCareV5.TransTextbox
    Friend WithEvents grb5特記すべき事項 As System.Windows.Forms.GroupBox
    Friend WithEvents tb4 As FirstCareV5.TransTextbox
    Friend WithEvents grp4家庭での介護の状況 As System.Windows.Forms.GroupBox
    Friend WithEvents tb3 As FirstCareV5.TransTextbox
    Friend WithEvents grp3看護リハの目標 As System.Windows.Forms.GroupBox
    Friend WithEvents tb2 As FirstCareV5.TransTextbox
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents My訪問看護報告書_訪問日1 As FirstCareV5.My訪問看護報告書_訪問日
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents MyDate2 As FirstCareV5.MyDate
    Friend WithEvents My訪問看護報告書_訪問日2 As FirstCareV5.My訪問看護報告書_訪問日
    Friend WithEvents btnカレンダー1クリア As System.Windows.Forms.Button
    Friend WithEvents btnカレンダー1 As System.Windows.Forms.Button
    Friend WithEvents btnカレンダー2 As System.Windows.Forms.Button
    Friend WithEvents chk精神_報告書 As System.Windows.Forms.CheckBox
    Friend WithEvents grp保険区分 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo介護_報告書区分 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo医療_報告書区分 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl記号説明 As System.Windows.Forms.Label
    Friend WithEvents cmb管理者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl指示期間_表示用 As System.Windows.Forms.Label
    Friend WithEvents lbl指示書種類_表示用 As System.Windows.Forms.Label
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問看護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護
    Friend WithEvents btnカレンダー1訪問日取得 As System.Windows.Forms.Button
    Friend WithEvents btnカレンダー2訪問日取得 As System.Windows.Forms.Button
    Friend WithEvents btnカレンダー2クリア As System.Windows.Forms.Button
    Friend WithEvents lbl実績取得の記号_優先説明 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grb6衛生材料等の種類_量の変更内容 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl6_2変更内容 As System.Windows.Forms.Label
    Friend WithEvents Ttxt6_2変更内容 As FirstCareV5.TransTextbox
    Friend WithEvents grb5衛生材料等の使用量および使用状況 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl5_3使用量 As System.Windows.Forms.Label
    Friend WithEvents Ttxt5_3使用量 As FirstCareV5.TransTextbox
    Friend WithEvents lbl5_2使用及び交換頻度 As System.Windows.Forms.Label
    Friend WithEvents Ttxt5_2使用及び交換頻度 As FirstCareV5.TransTextbox
    Friend WithEvents lbl5_1衛生材料等の名称 As System.Windows.Forms.Label
    Friend WithEvents Ttxt5_1衛生材料等の名称 As FirstCareV5.TransTextbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl報告書 As FirstCareV5.MyPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkTeikiJunkai As System.Windows.Forms.CheckBox
    Friend WithEvents grb7情報提供 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt7_情報提供先 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt7_情報提供日 As FirstCareV5.TransTextbox
    Friend WithEvents lbl7_2情報提供日 As System.Windows.Forms.Label
    Friend WithEvents lbl7_1情報提供先 As System.Windows.Forms.Label
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents grpPersonJob As System.Windows.Forms.GroupBox
    Friend WithEvents chkGengo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSagyo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRigaku2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHoken2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKango2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGengo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSagyo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRigaku1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHoken1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblPerson1 As System.Windows.Forms.Label
    Friend WithEvents chkKango1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblJob1 As System.Windows.Forms.Label
    Friend WithEvents lblJob2 As System.Windows.Forms.Label
    Friend WithEvents lblPerson2 As System.Windows.Forms.Label
    Friend WithEvents btn情報提供取得 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpGAF As System.Windows.Forms.GroupBox
    Friend WithEvents btnGAF取得 As System.Windows.Forms.Button
    Friend WithEvents lbl_GAF尺度判定値 As System.Windows.Forms.Label
    Friend WithEvents lbl_GAF尺度判定日 As System.Windows.Forms.Label
    Friend WithEvents date_GAF尺度判定日 As FirstCareV5.MyDate
    Friend WithEvents num_GAF尺度判定値 As FirstCareV5.MyNumeric
End Class
