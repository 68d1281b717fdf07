<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_訪問看護計画書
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
        Me.grp対象年月 = New System.Windows.Forms.GroupBox()
        Me.cmb対象年月data = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmb管理者 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb計画書作成日 = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk精神_計画書 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl指示期間_表示用 = New System.Windows.Forms.Label()
        Me.lbl指示書種類_表示用 = New System.Windows.Forms.Label()
        Me.chkTeikiJunkai = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPerson = New System.Windows.Forms.Label()
        Me.pnl計画書 = New FirstCareV5.MyPanel()
        Me.grp訪問予定の職種 = New System.Windows.Forms.GroupBox()
        Me.Ttxt訪問予定の職種 = New FirstCareV5.TransTextbox()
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
        Me.grp3備考 = New System.Windows.Forms.GroupBox()
        Me.Ttxt3備考 = New FirstCareV5.TransTextbox()
        Me.grp4処置の内容 = New System.Windows.Forms.GroupBox()
        Me.lbl処置の内容_最大行数 = New System.Windows.Forms.Label()
        Me.lbl処置の内容_行数 = New System.Windows.Forms.Label()
        Me.lbl4_必要量 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.grp4_3必要量 = New System.Windows.Forms.GroupBox()
        Me.Ttxt4_3必要量 = New FirstCareV5.TransTextbox()
        Me.grp4_1処置の内容 = New System.Windows.Forms.GroupBox()
        Me.Ttxt4_1処置の内容 = New FirstCareV5.TransTextbox()
        Me.grp4_2衛生材料等 = New System.Windows.Forms.GroupBox()
        Me.Ttxt4_2衛生材料等 = New FirstCareV5.TransTextbox()
        Me.btn編集_処置の内容 = New System.Windows.Forms.Button()
        Me.btn削除_処置の内容 = New System.Windows.Forms.Button()
        Me.lbl4_衛生材料等 = New System.Windows.Forms.Label()
        Me.btn登録_処置の内容 = New System.Windows.Forms.Button()
        Me.lbl4_処置の内容 = New System.Windows.Forms.Label()
        Me.List登録済_処置の内容 = New System.Windows.Forms.ListBox()
        Me.lbl4_No = New System.Windows.Forms.Label()
        Me.grp1看護リハビリの目標 = New System.Windows.Forms.GroupBox()
        Me.Ttxt1看護リハ目標 = New FirstCareV5.TransTextbox()
        Me.grp3衛生材料が必要な処置の有無 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.grp2問題点解決策 = New System.Windows.Forms.GroupBox()
        Me.lbl問題点と解決策_最大行数 = New System.Windows.Forms.Label()
        Me.lbl問題点と解決策_行数 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.grp2_3評価 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_3評価 = New FirstCareV5.TransTextbox()
        Me.grp2_1問題点 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_1問題点 = New FirstCareV5.TransTextbox()
        Me.grp2_2解決策 = New System.Windows.Forms.GroupBox()
        Me.Ttxt2_2解決策 = New FirstCareV5.TransTextbox()
        Me.lbl年月日_問題点解決策 = New System.Windows.Forms.Label()
        Me.MyD2日付_問題点解決策 = New FirstCareV5.MyDate()
        Me.btn編集_問題点解決策 = New System.Windows.Forms.Button()
        Me.btn削除_問題点解決策 = New System.Windows.Forms.Button()
        Me.lbl解決策 = New System.Windows.Forms.Label()
        Me.btn登録_問題点解決策 = New System.Windows.Forms.Button()
        Me.lbl問題点 = New System.Windows.Forms.Label()
        Me.lbl年月日 = New System.Windows.Forms.Label()
        Me.List登録済_問題点解決策 = New System.Windows.Forms.ListBox()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.My提供サービス計画書ページ切り替え_訪問看護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.grp対象年月.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnl計画書.SuspendLayout()
        Me.grp訪問予定の職種.SuspendLayout()
        Me.grpPersonJob.SuspendLayout()
        Me.grp3備考.SuspendLayout()
        Me.grp4処置の内容.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.grp4_3必要量.SuspendLayout()
        Me.grp4_1処置の内容.SuspendLayout()
        Me.grp4_2衛生材料等.SuspendLayout()
        Me.grp1看護リハビリの目標.SuspendLayout()
        Me.grp3衛生材料が必要な処置の有無.SuspendLayout()
        Me.grp2問題点解決策.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grp2_3評価.SuspendLayout()
        Me.grp2_1問題点.SuspendLayout()
        Me.grp2_2解決策.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp対象年月
        '
        Me.grp対象年月.Controls.Add(Me.cmb対象年月data)
        Me.grp対象年月.Location = New System.Drawing.Point(513, 165)
        Me.grp対象年月.Name = "grp対象年月"
        Me.grp対象年月.Size = New System.Drawing.Size(156, 47)
        Me.grp対象年月.TabIndex = 10
        Me.grp対象年月.TabStop = False
        Me.grp対象年月.Text = "計画対象年月"
        '
        'cmb対象年月data
        '
        Me.cmb対象年月data.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月data.FormattingEnabled = True
        Me.cmb対象年月data.Location = New System.Drawing.Point(17, 17)
        Me.cmb対象年月data.Name = "cmb対象年月data"
        Me.cmb対象年月data.Size = New System.Drawing.Size(121, 20)
        Me.cmb対象年月data.TabIndex = 6
        Me.cmb対象年月data.Tag = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateS計画変更日)
        Me.GroupBox3.Location = New System.Drawing.Point(28, 165)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox3.TabIndex = 7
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
        Me.DateS計画変更日.Location = New System.Drawing.Point(16, 18)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.NotChanging = False
        Me.DateS計画変更日.Size = New System.Drawing.Size(125, 19)
        Me.DateS計画変更日.TabIndex = 4
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(189, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "作成者"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(19, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1.TabIndex = 7
        Me.ComboBox1.Tag = "作成者,varchar,25"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmb管理者)
        Me.GroupBox2.Location = New System.Drawing.Point(351, 165)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 47)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "管理者"
        '
        'cmb管理者
        '
        Me.cmb管理者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb管理者.FormattingEnabled = True
        Me.cmb管理者.Location = New System.Drawing.Point(19, 18)
        Me.cmb管理者.Name = "cmb管理者"
        Me.cmb管理者.Size = New System.Drawing.Size(121, 20)
        Me.cmb管理者.TabIndex = 5
        Me.cmb管理者.Tag = "管理者,varchar,25"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(740, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 12)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "計画対象年月"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.TabIndex = 1
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.TabIndex = 0
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 1000)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmb計画書作成日
        '
        Me.cmb計画書作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画書作成日.FormattingEnabled = True
        Me.cmb計画書作成日.Location = New System.Drawing.Point(823, 99)
        Me.cmb計画書作成日.Name = "cmb計画書作成日"
        Me.cmb計画書作成日.Size = New System.Drawing.Size(159, 20)
        Me.cmb計画書作成日.TabIndex = 5
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 45)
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
        Me.btn削除.Location = New System.Drawing.Point(925, 45)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 22)
        Me.btn削除.TabIndex = 3
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'chk精神_計画書
        '
        Me.chk精神_計画書.AutoSize = True
        Me.chk精神_計画書.Location = New System.Drawing.Point(17, 2)
        Me.chk精神_計画書.Name = "chk精神_計画書"
        Me.chk精神_計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk精神_計画書.TabIndex = 8
        Me.chk精神_計画書.TabStop = False
        Me.chk精神_計画書.Tag = "Is精神計画書,varchar,8,2.あり"
        Me.chk精神_計画書.Text = "精神(療養費Ⅱ)"
        Me.chk精神_計画書.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(803, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "年月指定"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Location = New System.Drawing.Point(862, 73)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(120, 20)
        Me.cmb対象年月.TabIndex = 4
        Me.cmb対象年月.Tag = ""
        Me.ToolTip1.SetToolTip(Me.cmb対象年月, "計画対象年月" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を対象に絞り込みます")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk精神_計画書)
        Me.Panel1.Location = New System.Drawing.Point(571, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(141, 20)
        Me.Panel1.TabIndex = 19
        Me.Panel1.Visible = False
        '
        'lbl区分
        '
        Me.lbl区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl区分.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl区分.Location = New System.Drawing.Point(852, 184)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.Size = New System.Drawing.Size(122, 19)
        Me.lbl区分.TabIndex = 20
        Me.lbl区分.Text = "区分を表示"
        Me.lbl区分.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl指示期間_表示用
        '
        Me.lbl指示期間_表示用.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl指示期間_表示用.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl指示期間_表示用.Location = New System.Drawing.Point(669, 164)
        Me.lbl指示期間_表示用.Name = "lbl指示期間_表示用"
        Me.lbl指示期間_表示用.Size = New System.Drawing.Size(313, 20)
        Me.lbl指示期間_表示用.TabIndex = 22
        Me.lbl指示期間_表示用.Text = "指示期間を表示"
        '
        'lbl指示書種類_表示用
        '
        Me.lbl指示書種類_表示用.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl指示書種類_表示用.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl指示書種類_表示用.Location = New System.Drawing.Point(669, 185)
        Me.lbl指示書種類_表示用.Name = "lbl指示書種類_表示用"
        Me.lbl指示書種類_表示用.Size = New System.Drawing.Size(148, 18)
        Me.lbl指示書種類_表示用.TabIndex = 26
        Me.lbl指示書種類_表示用.Text = "指示書種類を表示"
        '
        'chkTeikiJunkai
        '
        Me.chkTeikiJunkai.AutoSize = True
        Me.chkTeikiJunkai.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTeikiJunkai.Location = New System.Drawing.Point(672, 201)
        Me.chkTeikiJunkai.Name = "chkTeikiJunkai"
        Me.chkTeikiJunkai.Size = New System.Drawing.Size(296, 16)
        Me.chkTeikiJunkai.TabIndex = 0
        Me.chkTeikiJunkai.Tag = "定期巡回随時対応型訪問介護・看護計画書として作成,varchar,8,2.あり"
        Me.chkTeikiJunkai.Text = "定期巡回・随時対応型訪問介護看護計画書として作成"
        Me.chkTeikiJunkai.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "作成日"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(233, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "管理者"
        '
        'lblPerson
        '
        Me.lblPerson.Location = New System.Drawing.Point(22, 194)
        Me.lblPerson.Name = "lblPerson"
        Me.lblPerson.Size = New System.Drawing.Size(53, 12)
        Me.lblPerson.TabIndex = 30
        Me.lblPerson.Text = "作成者"
        Me.lblPerson.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnl計画書
        '
        Me.pnl計画書._IsマウスクリックによるAutoScroll不可 = True
        Me.pnl計画書.AutoScroll = True
        Me.pnl計画書.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl計画書.Controls.Add(Me.grp訪問予定の職種)
        Me.pnl計画書.Controls.Add(Me.grpPersonJob)
        Me.pnl計画書.Controls.Add(Me.grp3備考)
        Me.pnl計画書.Controls.Add(Me.grp4処置の内容)
        Me.pnl計画書.Controls.Add(Me.grp1看護リハビリの目標)
        Me.pnl計画書.Controls.Add(Me.grp3衛生材料が必要な処置の有無)
        Me.pnl計画書.Controls.Add(Me.grp2問題点解決策)
        Me.pnl計画書.Location = New System.Drawing.Point(18, 221)
        Me.pnl計画書.Name = "pnl計画書"
        Me.pnl計画書.Size = New System.Drawing.Size(964, 421)
        Me.pnl計画書.TabIndex = 11
        '
        'grp訪問予定の職種
        '
        Me.grp訪問予定の職種.Controls.Add(Me.Ttxt訪問予定の職種)
        Me.grp訪問予定の職種.Location = New System.Drawing.Point(470, 344)
        Me.grp訪問予定の職種.Name = "grp訪問予定の職種"
        Me.grp訪問予定の職種.Size = New System.Drawing.Size(458, 100)
        Me.grp訪問予定の職種.TabIndex = 4
        Me.grp訪問予定の職種.TabStop = False
        Me.grp訪問予定の職種.Text = "５．訪問予定の職種"
        '
        'Ttxt訪問予定の職種
        '
        Me.Ttxt訪問予定の職種._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt訪問予定の職種._hasMaxHeight = False
        Me.Ttxt訪問予定の職種._MyText = ""
        Me.Ttxt訪問予定の職種._ReadOnly = False
        Me.Ttxt訪問予定の職種.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt訪問予定の職種.MaxLength = 1000
        Me.Ttxt訪問予定の職種.Name = "Ttxt訪問予定の職種"
        Me.Ttxt訪問予定の職種.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt訪問予定の職種.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt訪問予定の職種.TabIndex = 0
        Me.Ttxt訪問予定の職種.Tag = "訪問予定の職種,varchar,2000"
        Me.Ttxt訪問予定の職種.入力行数 = 2
        Me.Ttxt訪問予定の職種.行数 = 5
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
        Me.grpPersonJob.Location = New System.Drawing.Point(470, 555)
        Me.grpPersonJob.Name = "grpPersonJob"
        Me.grpPersonJob.Size = New System.Drawing.Size(458, 100)
        Me.grpPersonJob.TabIndex = 6
        Me.grpPersonJob.TabStop = False
        '
        'chkGengo2
        '
        Me.chkGengo2.AutoSize = True
        Me.chkGengo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGengo2.Location = New System.Drawing.Point(360, 80)
        Me.chkGengo2.Name = "chkGengo2"
        Me.chkGengo2.Size = New System.Drawing.Size(84, 16)
        Me.chkGengo2.TabIndex = 64
        Me.chkGengo2.Tag = "言語聴覚士2,varchar,8,2.あり"
        Me.chkGengo2.Text = "言語聴覚士"
        Me.chkGengo2.UseVisualStyleBackColor = True
        '
        'chkSagyo2
        '
        Me.chkSagyo2.AutoSize = True
        Me.chkSagyo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSagyo2.Location = New System.Drawing.Point(264, 80)
        Me.chkSagyo2.Name = "chkSagyo2"
        Me.chkSagyo2.Size = New System.Drawing.Size(84, 16)
        Me.chkSagyo2.TabIndex = 63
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
        Me.chkRigaku2.TabIndex = 62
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
        Me.chkHoken2.TabIndex = 61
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
        Me.chkKango2.TabIndex = 60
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
        Me.chkGengo1.TabIndex = 46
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
        Me.chkSagyo1.TabIndex = 45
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
        Me.chkRigaku1.TabIndex = 44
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
        Me.chkHoken1.TabIndex = 43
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
        Me.chkKango1.TabIndex = 42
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
        Me.ComboBox2.TabIndex = 59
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
        'grp3備考
        '
        Me.grp3備考.Controls.Add(Me.Ttxt3備考)
        Me.grp3備考.Location = New System.Drawing.Point(470, 452)
        Me.grp3備考.Name = "grp3備考"
        Me.grp3備考.Size = New System.Drawing.Size(458, 100)
        Me.grp3備考.TabIndex = 5
        Me.grp3備考.TabStop = False
        Me.grp3備考.Text = "６．備考"
        '
        'Ttxt3備考
        '
        Me.Ttxt3備考._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt3備考._hasMaxHeight = False
        Me.Ttxt3備考._MyText = ""
        Me.Ttxt3備考._ReadOnly = False
        Me.Ttxt3備考.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt3備考.MaxLength = 1000
        Me.Ttxt3備考.Name = "Ttxt3備考"
        Me.Ttxt3備考.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt3備考.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt3備考.TabIndex = 0
        Me.Ttxt3備考.Tag = "備考,varchar,2000"
        Me.Ttxt3備考.入力行数 = 2
        Me.Ttxt3備考.行数 = 5
        '
        'grp4処置の内容
        '
        Me.grp4処置の内容.AutoSize = True
        Me.grp4処置の内容.Controls.Add(Me.lbl処置の内容_最大行数)
        Me.grp4処置の内容.Controls.Add(Me.lbl処置の内容_行数)
        Me.grp4処置の内容.Controls.Add(Me.lbl4_必要量)
        Me.grp4処置の内容.Controls.Add(Me.TableLayoutPanel2)
        Me.grp4処置の内容.Controls.Add(Me.btn編集_処置の内容)
        Me.grp4処置の内容.Controls.Add(Me.btn削除_処置の内容)
        Me.grp4処置の内容.Controls.Add(Me.lbl4_衛生材料等)
        Me.grp4処置の内容.Controls.Add(Me.btn登録_処置の内容)
        Me.grp4処置の内容.Controls.Add(Me.lbl4_処置の内容)
        Me.grp4処置の内容.Controls.Add(Me.List登録済_処置の内容)
        Me.grp4処置の内容.Controls.Add(Me.lbl4_No)
        Me.grp4処置の内容.Location = New System.Drawing.Point(469, 84)
        Me.grp4処置の内容.Name = "grp4処置の内容"
        Me.grp4処置の内容.Size = New System.Drawing.Size(459, 252)
        Me.grp4処置の内容.TabIndex = 3
        Me.grp4処置の内容.TabStop = False
        Me.grp4処置の内容.Text = "４．処置の内容"
        '
        'lbl処置の内容_最大行数
        '
        Me.lbl処置の内容_最大行数.AutoSize = True
        Me.lbl処置の内容_最大行数.Location = New System.Drawing.Point(50, 96)
        Me.lbl処置の内容_最大行数.Name = "lbl処置の内容_最大行数"
        Me.lbl処置の内容_最大行数.Size = New System.Drawing.Size(149, 12)
        Me.lbl処置の内容_最大行数.TabIndex = 21
        Me.lbl処置の内容_最大行数.Text = "/ ページ当たりの最大行数"
        '
        'lbl処置の内容_行数
        '
        Me.lbl処置の内容_行数.AutoSize = True
        Me.lbl処置の内容_行数.Location = New System.Drawing.Point(17, 96)
        Me.lbl処置の内容_行数.Name = "lbl処置の内容_行数"
        Me.lbl処置の内容_行数.Size = New System.Drawing.Size(29, 12)
        Me.lbl処置の内容_行数.TabIndex = 20
        Me.lbl処置の内容_行数.Text = "行数"
        '
        'lbl4_必要量
        '
        Me.lbl4_必要量.AutoSize = True
        Me.lbl4_必要量.Location = New System.Drawing.Point(321, 18)
        Me.lbl4_必要量.Name = "lbl4_必要量"
        Me.lbl4_必要量.Size = New System.Drawing.Size(41, 12)
        Me.lbl4_必要量.TabIndex = 18
        Me.lbl4_必要量.Text = "必要量"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.grp4_3必要量, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.grp4_1処置の内容, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.grp4_2衛生材料等, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(10, 120)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(439, 114)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'grp4_3必要量
        '
        Me.grp4_3必要量.AutoSize = True
        Me.grp4_3必要量.Controls.Add(Me.Ttxt4_3必要量)
        Me.grp4_3必要量.Location = New System.Drawing.Point(279, 3)
        Me.grp4_3必要量.Name = "grp4_3必要量"
        Me.grp4_3必要量.Size = New System.Drawing.Size(143, 108)
        Me.grp4_3必要量.TabIndex = 2
        Me.grp4_3必要量.TabStop = False
        Me.grp4_3必要量.Text = "必要量"
        '
        'Ttxt4_3必要量
        '
        Me.Ttxt4_3必要量._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_3必要量._hasMaxHeight = False
        Me.Ttxt4_3必要量._MyText = "１２３４５６７８"
        Me.Ttxt4_3必要量._ReadOnly = False
        Me.Ttxt4_3必要量.Location = New System.Drawing.Point(6, 18)
        Me.Ttxt4_3必要量.MaxLength = 32767
        Me.Ttxt4_3必要量.Name = "Ttxt4_3必要量"
        Me.Ttxt4_3必要量.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_3必要量.Size = New System.Drawing.Size(131, 72)
        Me.Ttxt4_3必要量.TabIndex = 0
        Me.Ttxt4_3必要量.TabStop = False
        Me.Ttxt4_3必要量.Tag = ""
        Me.Ttxt4_3必要量.入力行数 = 2
        Me.Ttxt4_3必要量.行数 = 5
        '
        'grp4_1処置の内容
        '
        Me.grp4_1処置の内容.AutoSize = True
        Me.grp4_1処置の内容.Controls.Add(Me.Ttxt4_1処置の内容)
        Me.grp4_1処置の内容.Location = New System.Drawing.Point(3, 3)
        Me.grp4_1処置の内容.Name = "grp4_1処置の内容"
        Me.grp4_1処置の内容.Size = New System.Drawing.Size(121, 108)
        Me.grp4_1処置の内容.TabIndex = 0
        Me.grp4_1処置の内容.TabStop = False
        Me.grp4_1処置の内容.Text = "処置の内容"
        '
        'Ttxt4_1処置の内容
        '
        Me.Ttxt4_1処置の内容._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_1処置の内容._hasMaxHeight = False
        Me.Ttxt4_1処置の内容._MyText = "１２３４５６７８９"
        Me.Ttxt4_1処置の内容._ReadOnly = False
        Me.Ttxt4_1処置の内容.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt4_1処置の内容.MaxLength = 32767
        Me.Ttxt4_1処置の内容.Name = "Ttxt4_1処置の内容"
        Me.Ttxt4_1処置の内容.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_1処置の内容.Size = New System.Drawing.Size(107, 72)
        Me.Ttxt4_1処置の内容.TabIndex = 0
        Me.Ttxt4_1処置の内容.TabStop = False
        Me.Ttxt4_1処置の内容.Tag = ""
        Me.Ttxt4_1処置の内容.入力行数 = 2
        Me.Ttxt4_1処置の内容.行数 = 5
        '
        'grp4_2衛生材料等
        '
        Me.grp4_2衛生材料等.AutoSize = True
        Me.grp4_2衛生材料等.Controls.Add(Me.Ttxt4_2衛生材料等)
        Me.grp4_2衛生材料等.Location = New System.Drawing.Point(130, 3)
        Me.grp4_2衛生材料等.Name = "grp4_2衛生材料等"
        Me.grp4_2衛生材料等.Size = New System.Drawing.Size(143, 108)
        Me.grp4_2衛生材料等.TabIndex = 1
        Me.grp4_2衛生材料等.TabStop = False
        Me.grp4_2衛生材料等.Text = "衛生材料等"
        '
        'Ttxt4_2衛生材料等
        '
        Me.Ttxt4_2衛生材料等._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt4_2衛生材料等._hasMaxHeight = False
        Me.Ttxt4_2衛生材料等._MyText = "１２３４５６７８９０"
        Me.Ttxt4_2衛生材料等._ReadOnly = False
        Me.Ttxt4_2衛生材料等.Location = New System.Drawing.Point(6, 18)
        Me.Ttxt4_2衛生材料等.MaxLength = 32767
        Me.Ttxt4_2衛生材料等.Name = "Ttxt4_2衛生材料等"
        Me.Ttxt4_2衛生材料等.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt4_2衛生材料等.Size = New System.Drawing.Size(131, 72)
        Me.Ttxt4_2衛生材料等.TabIndex = 0
        Me.Ttxt4_2衛生材料等.TabStop = False
        Me.Ttxt4_2衛生材料等.Tag = ""
        Me.Ttxt4_2衛生材料等.入力行数 = 2
        Me.Ttxt4_2衛生材料等.行数 = 5
        '
        'btn編集_処置の内容
        '
        Me.btn編集_処置の内容.Location = New System.Drawing.Point(293, 91)
        Me.btn編集_処置の内容.Name = "btn編集_処置の内容"
        Me.btn編集_処置の内容.Size = New System.Drawing.Size(75, 23)
        Me.btn編集_処置の内容.TabIndex = 2
        Me.btn編集_処置の内容.Text = "内容編集"
        Me.btn編集_処置の内容.UseVisualStyleBackColor = True
        '
        'btn削除_処置の内容
        '
        Me.btn削除_処置の内容.Location = New System.Drawing.Point(374, 91)
        Me.btn削除_処置の内容.Name = "btn削除_処置の内容"
        Me.btn削除_処置の内容.Size = New System.Drawing.Size(75, 23)
        Me.btn削除_処置の内容.TabIndex = 3
        Me.btn削除_処置の内容.Text = "削除"
        Me.btn削除_処置の内容.UseVisualStyleBackColor = True
        '
        'lbl4_衛生材料等
        '
        Me.lbl4_衛生材料等.AutoSize = True
        Me.lbl4_衛生材料等.Location = New System.Drawing.Point(135, 18)
        Me.lbl4_衛生材料等.Name = "lbl4_衛生材料等"
        Me.lbl4_衛生材料等.Size = New System.Drawing.Size(161, 12)
        Me.lbl4_衛生材料等.TabIndex = 13
        Me.lbl4_衛生材料等.Text = "衛生材料（種類・サイズ）等"
        '
        'btn登録_処置の内容
        '
        Me.btn登録_処置の内容.Location = New System.Drawing.Point(212, 91)
        Me.btn登録_処置の内容.Name = "btn登録_処置の内容"
        Me.btn登録_処置の内容.Size = New System.Drawing.Size(75, 23)
        Me.btn登録_処置の内容.TabIndex = 1
        Me.btn登録_処置の内容.Text = "新規登録"
        Me.btn登録_処置の内容.UseVisualStyleBackColor = True
        '
        'lbl4_処置の内容
        '
        Me.lbl4_処置の内容.AutoSize = True
        Me.lbl4_処置の内容.Location = New System.Drawing.Point(33, 18)
        Me.lbl4_処置の内容.Name = "lbl4_処置の内容"
        Me.lbl4_処置の内容.Size = New System.Drawing.Size(65, 12)
        Me.lbl4_処置の内容.TabIndex = 12
        Me.lbl4_処置の内容.Text = "処置の内容"
        '
        'List登録済_処置の内容
        '
        Me.List登録済_処置の内容.FormattingEnabled = True
        Me.List登録済_処置の内容.ItemHeight = 12
        Me.List登録済_処置の内容.Location = New System.Drawing.Point(13, 33)
        Me.List登録済_処置の内容.Name = "List登録済_処置の内容"
        Me.List登録済_処置の内容.Size = New System.Drawing.Size(440, 52)
        Me.List登録済_処置の内容.TabIndex = 0
        Me.List登録済_処置の内容.Tag = "問題点解決策,varchar,2000"
        '
        'lbl4_No
        '
        Me.lbl4_No.AutoSize = True
        Me.lbl4_No.Location = New System.Drawing.Point(14, 18)
        Me.lbl4_No.Name = "lbl4_No"
        Me.lbl4_No.Size = New System.Drawing.Size(17, 12)
        Me.lbl4_No.TabIndex = 10
        Me.lbl4_No.Text = "No"
        '
        'grp1看護リハビリの目標
        '
        Me.grp1看護リハビリの目標.Controls.Add(Me.Ttxt1看護リハ目標)
        Me.grp1看護リハビリの目標.Location = New System.Drawing.Point(3, 9)
        Me.grp1看護リハビリの目標.Name = "grp1看護リハビリの目標"
        Me.grp1看護リハビリの目標.Size = New System.Drawing.Size(458, 100)
        Me.grp1看護リハビリの目標.TabIndex = 0
        Me.grp1看護リハビリの目標.TabStop = False
        Me.grp1看護リハビリの目標.Text = "１．看護・リハビリテーションの目標"
        '
        'Ttxt1看護リハ目標
        '
        Me.Ttxt1看護リハ目標._BackColor = System.Drawing.SystemColors.Window
        Me.Ttxt1看護リハ目標._hasMaxHeight = False
        Me.Ttxt1看護リハ目標._MyText = ""
        Me.Ttxt1看護リハ目標._ReadOnly = False
        Me.Ttxt1看護リハ目標.Location = New System.Drawing.Point(9, 18)
        Me.Ttxt1看護リハ目標.MaxLength = 1000
        Me.Ttxt1看護リハ目標.Name = "Ttxt1看護リハ目標"
        Me.Ttxt1看護リハ目標.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt1看護リハ目標.Size = New System.Drawing.Size(442, 72)
        Me.Ttxt1看護リハ目標.TabIndex = 0
        Me.Ttxt1看護リハ目標.Tag = "看護リハ目標,varchar,2000"
        Me.Ttxt1看護リハ目標.入力行数 = 2
        Me.Ttxt1看護リハ目標.行数 = 5
        '
        'grp3衛生材料が必要な処置の有無
        '
        Me.grp3衛生材料が必要な処置の有無.Controls.Add(Me.Label3)
        Me.grp3衛生材料が必要な処置の有無.Controls.Add(Me.RadioButton2)
        Me.grp3衛生材料が必要な処置の有無.Controls.Add(Me.RadioButton1)
        Me.grp3衛生材料が必要な処置の有無.Location = New System.Drawing.Point(469, 12)
        Me.grp3衛生材料が必要な処置の有無.Name = "grp3衛生材料が必要な処置の有無"
        Me.grp3衛生材料が必要な処置の有無.Size = New System.Drawing.Size(458, 66)
        Me.grp3衛生材料が必要な処置の有無.TabIndex = 2
        Me.grp3衛生材料が必要な処置の有無.TabStop = False
        Me.grp3衛生材料が必要な処置の有無.Text = "３．衛生材料等の使用量および使用状況"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "衛生材料等が必要な処置の有無"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(325, 31)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "衛生材料等が必要な処置の有無,varchar,16,1.無"
        Me.RadioButton2.Text = "無"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(251, 31)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "衛生材料等が必要な処置の有無,varchar,16,2.有"
        Me.RadioButton1.Text = "有"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'grp2問題点解決策
        '
        Me.grp2問題点解決策.AutoSize = True
        Me.grp2問題点解決策.Controls.Add(Me.lbl問題点と解決策_最大行数)
        Me.grp2問題点解決策.Controls.Add(Me.lbl問題点と解決策_行数)
        Me.grp2問題点解決策.Controls.Add(Me.Label2)
        Me.grp2問題点解決策.Controls.Add(Me.TableLayoutPanel1)
        Me.grp2問題点解決策.Controls.Add(Me.lbl年月日_問題点解決策)
        Me.grp2問題点解決策.Controls.Add(Me.MyD2日付_問題点解決策)
        Me.grp2問題点解決策.Controls.Add(Me.btn編集_問題点解決策)
        Me.grp2問題点解決策.Controls.Add(Me.btn削除_問題点解決策)
        Me.grp2問題点解決策.Controls.Add(Me.lbl解決策)
        Me.grp2問題点解決策.Controls.Add(Me.btn登録_問題点解決策)
        Me.grp2問題点解決策.Controls.Add(Me.lbl問題点)
        Me.grp2問題点解決策.Controls.Add(Me.lbl年月日)
        Me.grp2問題点解決策.Controls.Add(Me.List登録済_問題点解決策)
        Me.grp2問題点解決策.Controls.Add(Me.lblNo)
        Me.grp2問題点解決策.Location = New System.Drawing.Point(3, 115)
        Me.grp2問題点解決策.Name = "grp2問題点解決策"
        Me.grp2問題点解決策.Size = New System.Drawing.Size(459, 376)
        Me.grp2問題点解決策.TabIndex = 1
        Me.grp2問題点解決策.TabStop = False
        Me.grp2問題点解決策.Text = "２．問題点と解決策"
        '
        'lbl問題点と解決策_最大行数
        '
        Me.lbl問題点と解決策_最大行数.AutoSize = True
        Me.lbl問題点と解決策_最大行数.Location = New System.Drawing.Point(50, 96)
        Me.lbl問題点と解決策_最大行数.Name = "lbl問題点と解決策_最大行数"
        Me.lbl問題点と解決策_最大行数.Size = New System.Drawing.Size(149, 12)
        Me.lbl問題点と解決策_最大行数.TabIndex = 20
        Me.lbl問題点と解決策_最大行数.Text = "/ ページ当たりの最大行数"
        '
        'lbl問題点と解決策_行数
        '
        Me.lbl問題点と解決策_行数.AutoSize = True
        Me.lbl問題点と解決策_行数.Location = New System.Drawing.Point(17, 96)
        Me.lbl問題点と解決策_行数.Name = "lbl問題点と解決策_行数"
        Me.lbl問題点と解決策_行数.Size = New System.Drawing.Size(29, 12)
        Me.lbl問題点と解決策_行数.TabIndex = 19
        Me.lbl問題点と解決策_行数.Text = "行数"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(345, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "評価"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.grp2_3評価, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.grp2_1問題点, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.grp2_2解決策, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 160)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(439, 198)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'grp2_3評価
        '
        Me.grp2_3評価.AutoSize = True
        Me.grp2_3評価.Controls.Add(Me.Ttxt2_3評価)
        Me.grp2_3評価.Location = New System.Drawing.Point(279, 3)
        Me.grp2_3評価.Name = "grp2_3評価"
        Me.grp2_3評価.Size = New System.Drawing.Size(143, 108)
        Me.grp2_3評価.TabIndex = 2
        Me.grp2_3評価.TabStop = False
        Me.grp2_3評価.Text = "評価"
        '
        'Ttxt2_3評価
        '
        Me.Ttxt2_3評価._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt2_3評価._hasMaxHeight = False
        Me.Ttxt2_3評価._MyText = "１２３４５６７８"
        Me.Ttxt2_3評価._ReadOnly = False
        Me.Ttxt2_3評価.Location = New System.Drawing.Point(6, 18)
        Me.Ttxt2_3評価.MaxLength = 32767
        Me.Ttxt2_3評価.Name = "Ttxt2_3評価"
        Me.Ttxt2_3評価.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_3評価.Size = New System.Drawing.Size(131, 72)
        Me.Ttxt2_3評価.TabIndex = 0
        Me.Ttxt2_3評価.TabStop = False
        Me.Ttxt2_3評価.Tag = ""
        Me.Ttxt2_3評価.入力行数 = 2
        Me.Ttxt2_3評価.行数 = 5
        '
        'grp2_1問題点
        '
        Me.grp2_1問題点.AutoSize = True
        Me.grp2_1問題点.Controls.Add(Me.Ttxt2_1問題点)
        Me.grp2_1問題点.Location = New System.Drawing.Point(3, 3)
        Me.grp2_1問題点.Name = "grp2_1問題点"
        Me.grp2_1問題点.Size = New System.Drawing.Size(121, 108)
        Me.grp2_1問題点.TabIndex = 0
        Me.grp2_1問題点.TabStop = False
        Me.grp2_1問題点.Text = "問題点"
        '
        'Ttxt2_1問題点
        '
        Me.Ttxt2_1問題点._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt2_1問題点._hasMaxHeight = False
        Me.Ttxt2_1問題点._MyText = "１２３４５６７８９０"
        Me.Ttxt2_1問題点._ReadOnly = False
        Me.Ttxt2_1問題点.Location = New System.Drawing.Point(8, 18)
        Me.Ttxt2_1問題点.MaxLength = 32767
        Me.Ttxt2_1問題点.Name = "Ttxt2_1問題点"
        Me.Ttxt2_1問題点.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_1問題点.Size = New System.Drawing.Size(107, 72)
        Me.Ttxt2_1問題点.TabIndex = 0
        Me.Ttxt2_1問題点.TabStop = False
        Me.Ttxt2_1問題点.Tag = ""
        Me.Ttxt2_1問題点.入力行数 = 3
        Me.Ttxt2_1問題点.行数 = 5
        '
        'grp2_2解決策
        '
        Me.grp2_2解決策.AutoSize = True
        Me.grp2_2解決策.Controls.Add(Me.Ttxt2_2解決策)
        Me.grp2_2解決策.Location = New System.Drawing.Point(130, 3)
        Me.grp2_2解決策.Name = "grp2_2解決策"
        Me.grp2_2解決策.Size = New System.Drawing.Size(143, 108)
        Me.grp2_2解決策.TabIndex = 1
        Me.grp2_2解決策.TabStop = False
        Me.grp2_2解決策.Text = "解決策"
        '
        'Ttxt2_2解決策
        '
        Me.Ttxt2_2解決策._BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Ttxt2_2解決策._hasMaxHeight = False
        Me.Ttxt2_2解決策._MyText = "１２３４５６７８９０"
        Me.Ttxt2_2解決策._ReadOnly = False
        Me.Ttxt2_2解決策.Location = New System.Drawing.Point(6, 18)
        Me.Ttxt2_2解決策.MaxLength = 32767
        Me.Ttxt2_2解決策.Name = "Ttxt2_2解決策"
        Me.Ttxt2_2解決策.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Ttxt2_2解決策.Size = New System.Drawing.Size(131, 72)
        Me.Ttxt2_2解決策.TabIndex = 0
        Me.Ttxt2_2解決策.TabStop = False
        Me.Ttxt2_2解決策.Tag = ""
        Me.Ttxt2_2解決策.入力行数 = 2
        Me.Ttxt2_2解決策.行数 = 5
        '
        'lbl年月日_問題点解決策
        '
        Me.lbl年月日_問題点解決策.AutoSize = True
        Me.lbl年月日_問題点解決策.Location = New System.Drawing.Point(17, 128)
        Me.lbl年月日_問題点解決策.Name = "lbl年月日_問題点解決策"
        Me.lbl年月日_問題点解決策.Size = New System.Drawing.Size(41, 12)
        Me.lbl年月日_問題点解決策.TabIndex = 17
        Me.lbl年月日_問題点解決策.Text = "年月日"
        '
        'MyD2日付_問題点解決策
        '
        Me.MyD2日付_問題点解決策._MyIsReadOnly = True
        Me.MyD2日付_問題点解決策._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD2日付_問題点解決策._MyIsボタン表示 = False
        Me.MyD2日付_問題点解決策._My日付 = New Date(CType(0, Long))
        Me.MyD2日付_問題点解決策.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.MyD2日付_問題点解決策.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MyD2日付_問題点解決策.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD2日付_問題点解決策.Location = New System.Drawing.Point(64, 125)
        Me.MyD2日付_問題点解決策.Name = "MyD2日付_問題点解決策"
        Me.MyD2日付_問題点解決策.NotChanging = False
        Me.MyD2日付_問題点解決策.Size = New System.Drawing.Size(126, 19)
        Me.MyD2日付_問題点解決策.TabIndex = 4
        Me.MyD2日付_問題点解決策.TabStop = False
        '
        'btn編集_問題点解決策
        '
        Me.btn編集_問題点解決策.Location = New System.Drawing.Point(293, 91)
        Me.btn編集_問題点解決策.Name = "btn編集_問題点解決策"
        Me.btn編集_問題点解決策.Size = New System.Drawing.Size(75, 23)
        Me.btn編集_問題点解決策.TabIndex = 2
        Me.btn編集_問題点解決策.Text = "内容編集"
        Me.btn編集_問題点解決策.UseVisualStyleBackColor = True
        '
        'btn削除_問題点解決策
        '
        Me.btn削除_問題点解決策.Location = New System.Drawing.Point(374, 91)
        Me.btn削除_問題点解決策.Name = "btn削除_問題点解決策"
        Me.btn削除_問題点解決策.Size = New System.Drawing.Size(75, 23)
        Me.btn削除_問題点解決策.TabIndex = 3
        Me.btn削除_問題点解決策.Text = "削除"
        Me.btn削除_問題点解決策.UseVisualStyleBackColor = True
        '
        'lbl解決策
        '
        Me.lbl解決策.AutoSize = True
        Me.lbl解決策.Location = New System.Drawing.Point(243, 18)
        Me.lbl解決策.Name = "lbl解決策"
        Me.lbl解決策.Size = New System.Drawing.Size(41, 12)
        Me.lbl解決策.TabIndex = 13
        Me.lbl解決策.Text = "解決策"
        '
        'btn登録_問題点解決策
        '
        Me.btn登録_問題点解決策.Location = New System.Drawing.Point(212, 91)
        Me.btn登録_問題点解決策.Name = "btn登録_問題点解決策"
        Me.btn登録_問題点解決策.Size = New System.Drawing.Size(75, 23)
        Me.btn登録_問題点解決策.TabIndex = 1
        Me.btn登録_問題点解決策.Text = "新規登録"
        Me.btn登録_問題点解決策.UseVisualStyleBackColor = True
        '
        'lbl問題点
        '
        Me.lbl問題点.AutoSize = True
        Me.lbl問題点.Location = New System.Drawing.Point(143, 18)
        Me.lbl問題点.Name = "lbl問題点"
        Me.lbl問題点.Size = New System.Drawing.Size(41, 12)
        Me.lbl問題点.TabIndex = 12
        Me.lbl問題点.Text = "問題点"
        '
        'lbl年月日
        '
        Me.lbl年月日.AutoSize = True
        Me.lbl年月日.Location = New System.Drawing.Point(33, 18)
        Me.lbl年月日.Name = "lbl年月日"
        Me.lbl年月日.Size = New System.Drawing.Size(41, 12)
        Me.lbl年月日.TabIndex = 11
        Me.lbl年月日.Text = "年月日"
        '
        'List登録済_問題点解決策
        '
        Me.List登録済_問題点解決策.FormattingEnabled = True
        Me.List登録済_問題点解決策.ItemHeight = 12
        Me.List登録済_問題点解決策.Location = New System.Drawing.Point(13, 33)
        Me.List登録済_問題点解決策.Name = "List登録済_問題点解決策"
        Me.List登録済_問題点解決策.Size = New System.Drawing.Size(440, 52)
        Me.List登録済_問題点解決策.TabIndex = 0
        Me.List登録済_問題点解決策.Tag = "問題点解決策,varchar,2000"
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.Location = New System.Drawing.Point(14, 18)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(17, 12)
        Me.lblNo.TabIndex = 10
        Me.lblNo.Text = "No"
        '
        'My提供サービス計画書ページ切り替え_訪問看護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Location = New System.Drawing.Point(28, 121)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Name = "My提供サービス計画書ページ切り替え_訪問看護1"
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Size = New System.Drawing.Size(936, 39)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabIndex = 6
        Me.My提供サービス計画書ページ切り替え_訪問看護1.TabStop = False
        Me.My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = en.タブシート_番号.提供サービス計画書_訪問看護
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
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 10
        Me.My利用者パネル1.TabStop = False
        '
        'f提供サービス計画書_訪問看護計画書
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 1000)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grp対象年月)
        Me.Controls.Add(Me.lblPerson)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkTeikiJunkai)
        Me.Controls.Add(Me.pnl計画書)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問看護1)
        Me.Controls.Add(Me.lbl指示書種類_表示用)
        Me.Controls.Add(Me.lbl指示期間_表示用)
        Me.Controls.Add(Me.cmb計画書作成日)
        Me.Controls.Add(Me.lbl区分)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_訪問看護計画書"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        Me.grp対象年月.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl計画書.ResumeLayout(False)
        Me.pnl計画書.PerformLayout()
        Me.grp訪問予定の職種.ResumeLayout(False)
        Me.grpPersonJob.ResumeLayout(False)
        Me.grpPersonJob.PerformLayout()
        Me.grp3備考.ResumeLayout(False)
        Me.grp4処置の内容.ResumeLayout(False)
        Me.grp4処置の内容.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.grp4_3必要量.ResumeLayout(False)
        Me.grp4_1処置の内容.ResumeLayout(False)
        Me.grp4_2衛生材料等.ResumeLayout(False)
        Me.grp1看護リハビリの目標.ResumeLayout(False)
        Me.grp3衛生材料が必要な処置の有無.ResumeLayout(False)
        Me.grp3衛生材料が必要な処置の有無.PerformLayout()
        Me.grp2問題点解決策.ResumeLayout(False)
        Me.grp2問題点解決策.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.grp2_3評価.ResumeLayout(False)
        Me.grp2_1問題点.ResumeLayout(False)
        Me.grp2_2解決策.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp対象年月 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents cmb計画書作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents grp1看護リハビリの目標 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt1看護リハ目標 As FirstCareV5.TransTextbox
    Friend WithEvents grp2問題点解決策 As System.Windows.Forms.GroupBox
    Friend WithEvents grp2_2解決策 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_2解決策 As FirstCareV5.TransTextbox
    Friend WithEvents grp2_1問題点 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_1問題点 As FirstCareV5.TransTextbox
    Friend WithEvents grp3備考 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt3備考 As FirstCareV5.TransTextbox
    Friend WithEvents btn登録_問題点解決策 As System.Windows.Forms.Button
    Friend WithEvents chk精神_計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents List登録済_問題点解決策 As System.Windows.Forms.ListBox
    Friend WithEvents lbl解決策 As System.Windows.Forms.Label
    Friend WithEvents lbl問題点 As System.Windows.Forms.Label
    Friend WithEvents lbl年月日 As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents btn編集_問題点解決策 As System.Windows.Forms.Button
    Friend WithEvents btn削除_問題点解決策 As System.Windows.Forms.Button
    Friend WithEvents MyD2日付_問題点解決策 As FirstCareV5.MyDate
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb対象年月data As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmb管理者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl年月日_問題点解決策 As System.Windows.Forms.Label
    Friend WithEvents lbl指示期間_表示用 As System.Windows.Forms.Label
    Friend WithEvents lbl指示書種類_表示用 As System.Windows.Forms.Label
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問看護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護
    Friend WithEvents grp2_3評価 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt2_3評価 As FirstCareV5.TransTextbox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grp3衛生材料が必要な処置の有無 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp4処置の内容 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl4_必要量 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grp4_3必要量 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt4_3必要量 As FirstCareV5.TransTextbox
    Friend WithEvents grp4_1処置の内容 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt4_1処置の内容 As FirstCareV5.TransTextbox
    Friend WithEvents grp4_2衛生材料等 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt4_2衛生材料等 As FirstCareV5.TransTextbox
    Friend WithEvents btn編集_処置の内容 As System.Windows.Forms.Button
    Friend WithEvents btn削除_処置の内容 As System.Windows.Forms.Button
    Friend WithEvents lbl4_衛生材料等 As System.Windows.Forms.Label
    Friend WithEvents btn登録_処置の内容 As System.Windows.Forms.Button
    Friend WithEvents lbl4_処置の内容 As System.Windows.Forms.Label
    Friend WithEvents List登録済_処置の内容 As System.Windows.Forms.ListBox
    Friend WithEvents lbl4_No As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl処置の内容_最大行数 As System.Windows.Forms.Label
    Friend WithEvents lbl処置の内容_行数 As System.Windows.Forms.Label
    Friend WithEvents lbl問題点と解決策_最大行数 As System.Windows.Forms.Label
    Friend WithEvents lbl問題点と解決策_行数 As System.Windows.Forms.Label
    Friend WithEvents pnl計画書 As FirstCareV5.MyPanel
    Friend WithEvents chkTeikiJunkai As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblPerson As System.Windows.Forms.Label
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents grpPersonJob As System.Windows.Forms.GroupBox
    Friend WithEvents lblPerson1 As System.Windows.Forms.Label
    Friend WithEvents chkKango1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblJob1 As System.Windows.Forms.Label
    Friend WithEvents lblJob2 As System.Windows.Forms.Label
    Friend WithEvents lblPerson2 As System.Windows.Forms.Label
    Friend WithEvents chkGengo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSagyo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRigaku2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHoken2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkKango2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGengo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSagyo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRigaku1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHoken1 As System.Windows.Forms.CheckBox
    Friend WithEvents grp訪問予定の職種 As System.Windows.Forms.GroupBox
    Friend WithEvents Ttxt訪問予定の職種 As FirstCareV5.TransTextbox
End Class
