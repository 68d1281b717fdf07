<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f吹き出し_A3A4A6A7_総合事業独自定率定額
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.line_white = New System.Windows.Forms.PictureBox()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.line_gray = New System.Windows.Forms.PictureBox()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.line = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pnl時間単位 = New System.Windows.Forms.Panel()
        Me.radio単位3_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位2_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位1_提供時間 = New System.Windows.Forms.RadioButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.cmb本体サービス = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp事業所所在地保険者 = New System.Windows.Forms.GroupBox()
        Me.lbl事業所所在地保険者 = New System.Windows.Forms.Label()
        Me.grp証記載保険者 = New System.Windows.Forms.GroupBox()
        Me.lbl証記載保険者 = New System.Windows.Forms.Label()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
        Me.lbl日割り期間 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl選択中_開始年月 = New System.Windows.Forms.Label()
        Me.lbl選択中_終了年月 = New System.Windows.Forms.Label()
        Me.lbl選択中_算定単位 = New System.Windows.Forms.Label()
        Me.lbl選択中_算定回数制限期間 = New System.Windows.Forms.Label()
        Me.lbl選択中_制限日数回数 = New System.Windows.Forms.Label()
        Me.lbl支給限度額対象 = New System.Windows.Forms.Label()
        Me.lbl事業対象者実施区分 = New System.Windows.Forms.Label()
        Me.lbl要支援１実施区分 = New System.Windows.Forms.Label()
        Me.lbl要支援２実施区分 = New System.Windows.Forms.Label()
        Me.pnl日割 = New System.Windows.Forms.Panel()
        Me.lbl検索_表示給付率 = New System.Windows.Forms.Label()
        Me.cmb絞込_給付率 = New System.Windows.Forms.ComboBox()
        Me.check絞込_給付率 = New System.Windows.Forms.CheckBox()
        Me.Grp絞り込み = New System.Windows.Forms.GroupBox()
        Me.grp利用者負担割合 = New System.Windows.Forms.GroupBox()
        Me.lbl利用者負担割合 = New System.Windows.Forms.Label()
        Me.My総合事業サービスList = New FirstCareV5.My総合事業サービス_一覧()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.line.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnl時間単位.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp事業所所在地保険者.SuspendLayout()
        Me.grp証記載保険者.SuspendLayout()
        Me.pnl日割.SuspendLayout()
        Me.Grp絞り込み.SuspendLayout()
        Me.grp利用者負担割合.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.AutoSize = True
        Me.lblサービス種類タイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblサービス種類タイトル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(13, 7)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(160, 12)
        Me.lblサービス種類タイトル.TabIndex = 0
        Me.lblサービス種類タイトル.Text = "通所型サービス(独自／定率)"
        Me.lblサービス種類タイトル.UseWaitCursor = True
        Me.lblサービス種類タイトル.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(10, 668)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(197, 12)
        Me.lblMsg.TabIndex = 18
        Me.lblMsg.Text = "カレンダーから対象日を指定してください。"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(756, 682)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(54, 19)
        Me.btn削除.TabIndex = 19
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl事業所名称)
        Me.Panel1.Location = New System.Drawing.Point(11, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(292, 19)
        Me.Panel1.TabIndex = 0
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.ForeColor = System.Drawing.Color.Blue
        Me.lbl事業所名称.Location = New System.Drawing.Point(2, 3)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(285, 12)
        Me.lbl事業所名称.TabIndex = 0
        Me.lbl事業所名称.Text = "事業所一覧からお選び下さい"
        '
        'line_white
        '
        Me.line_white.BackColor = System.Drawing.Color.White
        Me.line_white.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.line_white.Location = New System.Drawing.Point(0, 1)
        Me.line_white.Name = "line_white"
        Me.line_white.Size = New System.Drawing.Size(980, 1)
        Me.line_white.TabIndex = 332
        Me.line_white.TabStop = False
        '
        'picタイトル
        '
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picタイトル.Location = New System.Drawing.Point(4, 4)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(998, 18)
        Me.picタイトル.TabIndex = 0
        Me.picタイトル.TabStop = False
        '
        'line_gray
        '
        Me.line_gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.line_gray.Dock = System.Windows.Forms.DockStyle.Fill
        Me.line_gray.Location = New System.Drawing.Point(0, 0)
        Me.line_gray.Name = "line_gray"
        Me.line_gray.Size = New System.Drawing.Size(980, 1)
        Me.line_gray.TabIndex = 331
        Me.line_gray.TabStop = False
        '
        'lbl単位数
        '
        Me.lbl単位数.AutoSize = True
        Me.lbl単位数.Location = New System.Drawing.Point(10, 532)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(0, 12)
        Me.lbl単位数.TabIndex = 16
        Me.lbl単位数.Visible = False
        '
        'line
        '
        Me.line.Controls.Add(Me.line_gray)
        Me.line.Controls.Add(Me.line_white)
        Me.line.Location = New System.Drawing.Point(12, 656)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(980, 2)
        Me.line.TabIndex = 17
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Location = New System.Drawing.Point(306, 17)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(45, 19)
        Me.Panel7.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "地域内"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(836, 682)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 19)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(920, 682)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 19)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Panel7)
        Me.GroupBox3.Location = New System.Drawing.Point(165, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(358, 43)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "提供事業所名称"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pnl時間単位)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.lblFrom)
        Me.GroupBox2.Controls.Add(Me.lblDuration)
        Me.GroupBox2.Controls.Add(Me.time開始時間)
        Me.GroupBox2.Controls.Add(Me.time終了時間)
        Me.GroupBox2.Location = New System.Drawing.Point(165, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(359, 90)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'pnl時間単位
        '
        Me.pnl時間単位.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl時間単位.Controls.Add(Me.radio単位3_提供時間)
        Me.pnl時間単位.Controls.Add(Me.radio単位2_提供時間)
        Me.pnl時間単位.Controls.Add(Me.radio単位1_提供時間)
        Me.pnl時間単位.Location = New System.Drawing.Point(20, 31)
        Me.pnl時間単位.Name = "pnl時間単位"
        Me.pnl時間単位.Size = New System.Drawing.Size(289, 56)
        Me.pnl時間単位.TabIndex = 5
        '
        'radio単位3_提供時間
        '
        Me.radio単位3_提供時間.AutoSize = True
        Me.radio単位3_提供時間.Location = New System.Drawing.Point(4, 39)
        Me.radio単位3_提供時間.Name = "radio単位3_提供時間"
        Me.radio単位3_提供時間.Size = New System.Drawing.Size(243, 16)
        Me.radio単位3_提供時間.TabIndex = 2
        Me.radio単位3_提供時間.TabStop = True
        Me.radio単位3_提供時間.Text = "単位3提供時間　13:00 ～ 15:35(155分未満)"
        Me.radio単位3_提供時間.UseVisualStyleBackColor = True
        '
        'radio単位2_提供時間
        '
        Me.radio単位2_提供時間.AutoSize = True
        Me.radio単位2_提供時間.Location = New System.Drawing.Point(4, 21)
        Me.radio単位2_提供時間.Name = "radio単位2_提供時間"
        Me.radio単位2_提供時間.Size = New System.Drawing.Size(243, 16)
        Me.radio単位2_提供時間.TabIndex = 1
        Me.radio単位2_提供時間.TabStop = True
        Me.radio単位2_提供時間.Text = "単位2提供時間　09:30 ～ 12:35(180分未満)"
        Me.radio単位2_提供時間.UseVisualStyleBackColor = True
        '
        'radio単位1_提供時間
        '
        Me.radio単位1_提供時間.AutoSize = True
        Me.radio単位1_提供時間.Location = New System.Drawing.Point(4, 3)
        Me.radio単位1_提供時間.Name = "radio単位1_提供時間"
        Me.radio単位1_提供時間.Size = New System.Drawing.Size(243, 16)
        Me.radio単位1_提供時間.TabIndex = 0
        Me.radio単位1_提供時間.TabStop = True
        Me.radio単位1_提供時間.Text = "単位1提供時間　09:30 ～ 15:35(365分未満)"
        Me.radio単位1_提供時間.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Gainsboro
        Me.Label35.Location = New System.Drawing.Point(7, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "提供時間"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFrom.Location = New System.Drawing.Point(123, 13)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(17, 12)
        Me.lblFrom.TabIndex = 2
        Me.lblFrom.Text = "～"
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDuration.Location = New System.Drawing.Point(199, 14)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(77, 12)
        Me.lblDuration.TabIndex = 4
        Me.lblDuration.Text = "【　　　分未満】"
        '
        'time開始時間
        '
        Me.time開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time開始時間.Location = New System.Drawing.Point(78, 10)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(38, 19)
        Me.time開始時間.TabIndex = 1
        '
        'time終了時間
        '
        Me.time終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time終了時間.Location = New System.Drawing.Point(144, 10)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(38, 19)
        Me.time終了時間.TabIndex = 3
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Location = New System.Drawing.Point(0, 0)
        Me.base背景.Name = "base背景"
        Me.base背景.Size = New System.Drawing.Size(1007, 708)
        Me.base背景.TabIndex = 342
        Me.base背景.TabStop = False
        '
        'cmb本体サービス
        '
        Me.cmb本体サービス.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb本体サービス.DropDownWidth = 650
        Me.cmb本体サービス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb本体サービス.FormattingEnabled = True
        Me.cmb本体サービス.Location = New System.Drawing.Point(174, 231)
        Me.cmb本体サービス.Name = "cmb本体サービス"
        Me.cmb本体サービス.Size = New System.Drawing.Size(650, 20)
        Me.cmb本体サービス.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(174, 213)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "基本報酬"
        '
        'grp事業所所在地保険者
        '
        Me.grp事業所所在地保険者.BackColor = System.Drawing.Color.Gainsboro
        Me.grp事業所所在地保険者.Controls.Add(Me.lbl事業所所在地保険者)
        Me.grp事業所所在地保険者.ForeColor = System.Drawing.Color.Blue
        Me.grp事業所所在地保険者.Location = New System.Drawing.Point(466, 73)
        Me.grp事業所所在地保険者.Name = "grp事業所所在地保険者"
        Me.grp事業所所在地保険者.Size = New System.Drawing.Size(186, 37)
        Me.grp事業所所在地保険者.TabIndex = 4
        Me.grp事業所所在地保険者.TabStop = False
        Me.grp事業所所在地保険者.Text = "施設所在保険者"
        '
        'lbl事業所所在地保険者
        '
        Me.lbl事業所所在地保険者.AutoSize = True
        Me.lbl事業所所在地保険者.ForeColor = System.Drawing.Color.Black
        Me.lbl事業所所在地保険者.Location = New System.Drawing.Point(17, 20)
        Me.lbl事業所所在地保険者.Name = "lbl事業所所在地保険者"
        Me.lbl事業所所在地保険者.Size = New System.Drawing.Size(117, 12)
        Me.lbl事業所所在地保険者.TabIndex = 0
        Me.lbl事業所所在地保険者.Text = "141093 横浜市港北区"
        '
        'grp証記載保険者
        '
        Me.grp証記載保険者.BackColor = System.Drawing.Color.Gainsboro
        Me.grp証記載保険者.Controls.Add(Me.lbl証記載保険者)
        Me.grp証記載保険者.ForeColor = System.Drawing.Color.Blue
        Me.grp証記載保険者.Location = New System.Drawing.Point(275, 73)
        Me.grp証記載保険者.Name = "grp証記載保険者"
        Me.grp証記載保険者.Size = New System.Drawing.Size(187, 37)
        Me.grp証記載保険者.TabIndex = 3
        Me.grp証記載保険者.TabStop = False
        Me.grp証記載保険者.Text = "証記載保険者"
        '
        'lbl証記載保険者
        '
        Me.lbl証記載保険者.AutoSize = True
        Me.lbl証記載保険者.ForeColor = System.Drawing.Color.Black
        Me.lbl証記載保険者.Location = New System.Drawing.Point(15, 20)
        Me.lbl証記載保険者.Name = "lbl証記載保険者"
        Me.lbl証記載保険者.Size = New System.Drawing.Size(117, 12)
        Me.lbl証記載保険者.TabIndex = 0
        Me.lbl証記載保険者.Text = "141010 横浜市鶴見区"
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日割_終了日.FormattingEnabled = True
        Me.cmb日割_終了日.Location = New System.Drawing.Point(134, 0)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(35, 20)
        Me.cmb日割_終了日.TabIndex = 12
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb日割_開始日.FormattingEnabled = True
        Me.cmb日割_開始日.Location = New System.Drawing.Point(69, 0)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(35, 20)
        Me.cmb日割_開始日.TabIndex = 10
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.AutoSize = True
        Me.lbl日割り期間.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl日割り期間.Location = New System.Drawing.Point(183, 4)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(65, 12)
        Me.lbl日割り期間.TabIndex = 14
        Me.lbl日割り期間.Text = "【　　　日間】"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Gainsboro
        Me.Label27.Location = New System.Drawing.Point(169, 4)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 12)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "日"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Gainsboro
        Me.Label32.Location = New System.Drawing.Point(104, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "日～"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Gainsboro
        Me.Label24.Location = New System.Drawing.Point(3, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 12)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "日割り期間"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(10, 320)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 15)
        Me.Label3.TabIndex = 343
        Me.Label3.Text = "加算"
        '
        'lbl選択中_開始年月
        '
        Me.lbl選択中_開始年月.AutoSize = True
        Me.lbl選択中_開始年月.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl選択中_開始年月.Location = New System.Drawing.Point(187, 254)
        Me.lbl選択中_開始年月.Name = "lbl選択中_開始年月"
        Me.lbl選択中_開始年月.Size = New System.Drawing.Size(155, 12)
        Me.lbl選択中_開始年月.TabIndex = 344
        Me.lbl選択中_開始年月.Text = "適用開始年月：平成27年12月"
        '
        'lbl選択中_終了年月
        '
        Me.lbl選択中_終了年月.AutoSize = True
        Me.lbl選択中_終了年月.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl選択中_終了年月.Location = New System.Drawing.Point(359, 254)
        Me.lbl選択中_終了年月.Name = "lbl選択中_終了年月"
        Me.lbl選択中_終了年月.Size = New System.Drawing.Size(155, 12)
        Me.lbl選択中_終了年月.TabIndex = 345
        Me.lbl選択中_終了年月.Text = "適用終了年月：平成27年12月"
        '
        'lbl選択中_算定単位
        '
        Me.lbl選択中_算定単位.AutoSize = True
        Me.lbl選択中_算定単位.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl選択中_算定単位.Location = New System.Drawing.Point(531, 254)
        Me.lbl選択中_算定単位.Name = "lbl選択中_算定単位"
        Me.lbl選択中_算定単位.Size = New System.Drawing.Size(71, 12)
        Me.lbl選択中_算定単位.TabIndex = 346
        Me.lbl選択中_算定単位.Text = "算定単位：回"
        '
        'lbl選択中_算定回数制限期間
        '
        Me.lbl選択中_算定回数制限期間.AutoSize = True
        Me.lbl選択中_算定回数制限期間.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl選択中_算定回数制限期間.Location = New System.Drawing.Point(737, 254)
        Me.lbl選択中_算定回数制限期間.Name = "lbl選択中_算定回数制限期間"
        Me.lbl選択中_算定回数制限期間.Size = New System.Drawing.Size(113, 12)
        Me.lbl選択中_算定回数制限期間.TabIndex = 347
        Me.lbl選択中_算定回数制限期間.Text = "算定回数制限期間：1"
        '
        'lbl選択中_制限日数回数
        '
        Me.lbl選択中_制限日数回数.AutoSize = True
        Me.lbl選択中_制限日数回数.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl選択中_制限日数回数.Location = New System.Drawing.Point(619, 254)
        Me.lbl選択中_制限日数回数.Name = "lbl選択中_制限日数回数"
        Me.lbl選択中_制限日数回数.Size = New System.Drawing.Size(101, 12)
        Me.lbl選択中_制限日数回数.TabIndex = 348
        Me.lbl選択中_制限日数回数.Text = "制限日数・回数：10"
        '
        'lbl支給限度額対象
        '
        Me.lbl支給限度額対象.AutoSize = True
        Me.lbl支給限度額対象.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl支給限度額対象.Location = New System.Drawing.Point(187, 270)
        Me.lbl支給限度額対象.Name = "lbl支給限度額対象"
        Me.lbl支給限度額対象.Size = New System.Drawing.Size(107, 12)
        Me.lbl支給限度額対象.TabIndex = 349
        Me.lbl支給限度額対象.Text = "支給限度額対象：○"
        '
        'lbl事業対象者実施区分
        '
        Me.lbl事業対象者実施区分.AutoSize = True
        Me.lbl事業対象者実施区分.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl事業対象者実施区分.Location = New System.Drawing.Point(323, 270)
        Me.lbl事業対象者実施区分.Name = "lbl事業対象者実施区分"
        Me.lbl事業対象者実施区分.Size = New System.Drawing.Size(131, 12)
        Me.lbl事業対象者実施区分.TabIndex = 350
        Me.lbl事業対象者実施区分.Text = "事業対象者実施区分：○"
        '
        'lbl要支援１実施区分
        '
        Me.lbl要支援１実施区分.AutoSize = True
        Me.lbl要支援１実施区分.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl要支援１実施区分.Location = New System.Drawing.Point(483, 270)
        Me.lbl要支援１実施区分.Name = "lbl要支援１実施区分"
        Me.lbl要支援１実施区分.Size = New System.Drawing.Size(115, 12)
        Me.lbl要支援１実施区分.TabIndex = 351
        Me.lbl要支援１実施区分.Text = "要支援１実施区分：○"
        '
        'lbl要支援２実施区分
        '
        Me.lbl要支援２実施区分.AutoSize = True
        Me.lbl要支援２実施区分.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl要支援２実施区分.Location = New System.Drawing.Point(627, 270)
        Me.lbl要支援２実施区分.Name = "lbl要支援２実施区分"
        Me.lbl要支援２実施区分.Size = New System.Drawing.Size(115, 12)
        Me.lbl要支援２実施区分.TabIndex = 352
        Me.lbl要支援２実施区分.Text = "要支援２実施区分：○"
        '
        'pnl日割
        '
        Me.pnl日割.Controls.Add(Me.Label24)
        Me.pnl日割.Controls.Add(Me.Label32)
        Me.pnl日割.Controls.Add(Me.Label27)
        Me.pnl日割.Controls.Add(Me.lbl日割り期間)
        Me.pnl日割.Controls.Add(Me.cmb日割_開始日)
        Me.pnl日割.Controls.Add(Me.cmb日割_終了日)
        Me.pnl日割.Location = New System.Drawing.Point(185, 289)
        Me.pnl日割.Name = "pnl日割"
        Me.pnl日割.Size = New System.Drawing.Size(256, 21)
        Me.pnl日割.TabIndex = 353
        '
        'lbl検索_表示給付率
        '
        Me.lbl検索_表示給付率.AutoSize = True
        Me.lbl検索_表示給付率.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl検索_表示給付率.Location = New System.Drawing.Point(6, 15)
        Me.lbl検索_表示給付率.Name = "lbl検索_表示給付率"
        Me.lbl検索_表示給付率.Size = New System.Drawing.Size(84, 12)
        Me.lbl検索_表示給付率.TabIndex = 354
        Me.lbl検索_表示給付率.Text = "表示する給付率"
        '
        'cmb絞込_給付率
        '
        Me.cmb絞込_給付率.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb絞込_給付率.FormattingEnabled = True
        Me.cmb絞込_給付率.Location = New System.Drawing.Point(91, 11)
        Me.cmb絞込_給付率.Name = "cmb絞込_給付率"
        Me.cmb絞込_給付率.Size = New System.Drawing.Size(61, 20)
        Me.cmb絞込_給付率.TabIndex = 15
        '
        'check絞込_給付率
        '
        Me.check絞込_給付率.AutoSize = True
        Me.check絞込_給付率.Location = New System.Drawing.Point(163, 14)
        Me.check絞込_給付率.Name = "check絞込_給付率"
        Me.check絞込_給付率.Size = New System.Drawing.Size(232, 16)
        Me.check絞込_給付率.TabIndex = 355
        Me.check絞込_給付率.Text = "給付率90%、80%、70%、60%以外を表示する"
        Me.check絞込_給付率.UseVisualStyleBackColor = True
        '
        'Grp絞り込み
        '
        Me.Grp絞り込み.Controls.Add(Me.lbl検索_表示給付率)
        Me.Grp絞り込み.Controls.Add(Me.check絞込_給付率)
        Me.Grp絞り込み.Controls.Add(Me.cmb絞込_給付率)
        Me.Grp絞り込み.Location = New System.Drawing.Point(605, 187)
        Me.Grp絞り込み.Name = "Grp絞り込み"
        Me.Grp絞り込み.Size = New System.Drawing.Size(395, 36)
        Me.Grp絞り込み.TabIndex = 356
        Me.Grp絞り込み.TabStop = False
        '
        'grp利用者負担割合
        '
        Me.grp利用者負担割合.BackColor = System.Drawing.Color.Gainsboro
        Me.grp利用者負担割合.Controls.Add(Me.lbl利用者負担割合)
        Me.grp利用者負担割合.ForeColor = System.Drawing.Color.Blue
        Me.grp利用者負担割合.Location = New System.Drawing.Point(165, 73)
        Me.grp利用者負担割合.Name = "grp利用者負担割合"
        Me.grp利用者負担割合.Size = New System.Drawing.Size(105, 37)
        Me.grp利用者負担割合.TabIndex = 5
        Me.grp利用者負担割合.TabStop = False
        Me.grp利用者負担割合.Text = "利用者負担割合"
        '
        'lbl利用者負担割合
        '
        Me.lbl利用者負担割合.ForeColor = System.Drawing.Color.Black
        Me.lbl利用者負担割合.Location = New System.Drawing.Point(20, 20)
        Me.lbl利用者負担割合.Name = "lbl利用者負担割合"
        Me.lbl利用者負担割合.Size = New System.Drawing.Size(77, 12)
        Me.lbl利用者負担割合.TabIndex = 0
        Me.lbl利用者負担割合.Text = "1割(償還払い)"
        Me.lbl利用者負担割合.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'My総合事業サービスList
        '
        Me.My総合事業サービスList.Location = New System.Drawing.Point(5, 336)
        Me.My総合事業サービスList.Name = "My総合事業サービスList"
        Me.My総合事業サービスList.Size = New System.Drawing.Size(995, 314)
        Me.My総合事業サービスList.TabIndex = 15
        '
        'dateカレンダー
        '
        Me.dateカレンダー._MyIsExtraデータ表示 = False
        Me.dateカレンダー._MyIsクローズボタン = False
        Me.dateカレンダー._MyIs前月_前年ボタン表示 = True
        Me.dateカレンダー._MyIs日付複数選択可 = False
        Me.dateカレンダー._MyIs月固定 = True
        Me.dateカレンダー._MyIs月移動時にクリックイベントを発生させる = False
        Me.dateカレンダー._MyIs次月_翌年ボタン表示 = True
        Me.dateカレンダー._Myデフォルト年月 = New Date(2007, 8, 19, 0, 0, 0, 0)
        Me.dateカレンダー._Myデフォルト日付 = 0
        Me.dateカレンダー._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.dateカレンダー._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.dateカレンダー._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.dateカレンダー._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dateカレンダー._My当日_右下枠色 = System.Drawing.Color.Empty
        Me.dateカレンダー._My当日_左上枠色 = System.Drawing.Color.Empty
        Me.dateカレンダー._My当日_文字色 = System.Drawing.Color.White
        Me.dateカレンダー._My当日_表面色 = System.Drawing.Color.MistyRose
        Me.dateカレンダー._My文字フォント = New System.Drawing.Font("ＭＳ 明朝", 9.0!)
        Me.dateカレンダー._My無効_右下枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My無効_左上枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dateカレンダー._My無効_表面色 = System.Drawing.Color.White
        Me.dateカレンダー._My無効日付リスト = Nothing
        Me.dateカレンダー._My通常_右下枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My通常_左上枠色 = System.Drawing.Color.White
        Me.dateカレンダー._My通常_文字色 = System.Drawing.Color.Black
        Me.dateカレンダー._My通常_表面色 = System.Drawing.Color.White
        Me.dateカレンダー._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.dateカレンダー._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.dateカレンダー._My選択中_文字色 = System.Drawing.Color.White
        Me.dateカレンダー._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.dateカレンダー._My選択日リスト = New Boolean() {True, _
            False, False, False, False, False, False, False, False, False, False, _
            False, False, False, False, False, False, False, False, False, False, _
            False, False, False, False, False, False, False, False, False, False, _
            False}
        Me.dateカレンダー.Is選択済みの日付の再クリックを無視 = False
        Me.dateカレンダー.Location = New System.Drawing.Point(6, 48)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(150, 150)
        Me.dateカレンダー.TabIndex = 1
        Me.dateカレンダー.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "サービス項目コード"
        Me.DataGridViewTextBoxColumn1.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "サービス項目コード"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "サービス名称"
        Me.DataGridViewTextBoxColumn2.HeaderText = "サービス名称"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 130
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "単位数"
        Me.DataGridViewTextBoxColumn3.HeaderText = "単位数"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "給付率"
        Me.DataGridViewTextBoxColumn4.HeaderText = "給付率"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "利用者負担額"
        Me.DataGridViewTextBoxColumn5.HeaderText = "利用者負担額"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "適用開始年月"
        Me.DataGridViewTextBoxColumn6.HeaderText = "適用開始年月"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 110
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "算定単位"
        Me.DataGridViewTextBoxColumn7.HeaderText = "算定単位"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "制限日数_回数"
        Me.DataGridViewTextBoxColumn8.HeaderText = "制限日数・回数"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "算定回数制限期間"
        Me.DataGridViewTextBoxColumn9.HeaderText = "算定回数制限期間"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "支給限度額対象区分"
        Me.DataGridViewTextBoxColumn10.HeaderText = "支給限度額対象"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "事業対象者実施区分"
        Me.DataGridViewTextBoxColumn11.HeaderText = "事業対象者実施区分"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "要支援１受給者実施区分"
        Me.DataGridViewTextBoxColumn12.HeaderText = "要支援１実施区分"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "要支援２受給者実施区分"
        Me.DataGridViewTextBoxColumn13.HeaderText = "要支援２実施区分"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'f吹き出し_A3A4A6A7_総合事業独自定率定額
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1007, 708)
        Me.Controls.Add(Me.grp利用者負担割合)
        Me.Controls.Add(Me.Grp絞り込み)
        Me.Controls.Add(Me.pnl日割)
        Me.Controls.Add(Me.lbl要支援２実施区分)
        Me.Controls.Add(Me.lbl要支援１実施区分)
        Me.Controls.Add(Me.lbl事業対象者実施区分)
        Me.Controls.Add(Me.lbl支給限度額対象)
        Me.Controls.Add(Me.lbl選択中_制限日数回数)
        Me.Controls.Add(Me.lbl選択中_算定回数制限期間)
        Me.Controls.Add(Me.lbl選択中_算定単位)
        Me.Controls.Add(Me.lbl選択中_終了年月)
        Me.Controls.Add(Me.lbl選択中_開始年月)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.My総合事業サービスList)
        Me.Controls.Add(Me.grp事業所所在地保険者)
        Me.Controls.Add(Me.grp証記載保険者)
        Me.Controls.Add(Me.cmb本体サービス)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.line)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_A3A4A6A7_総合事業独自定率定額"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f吹き出し_65_予防通所介護"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.line.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnl時間単位.ResumeLayout(False)
        Me.pnl時間単位.PerformLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp事業所所在地保険者.ResumeLayout(False)
        Me.grp事業所所在地保険者.PerformLayout()
        Me.grp証記載保険者.ResumeLayout(False)
        Me.grp証記載保険者.PerformLayout()
        Me.pnl日割.ResumeLayout(False)
        Me.pnl日割.PerformLayout()
        Me.Grp絞り込み.ResumeLayout(False)
        Me.Grp絞り込み.PerformLayout()
        Me.grp利用者負担割合.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents line_white As System.Windows.Forms.PictureBox
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents line_gray As System.Windows.Forms.PictureBox
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents line As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pnl時間単位 As System.Windows.Forms.Panel
    Friend WithEvents radio単位3_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位2_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位1_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents cmb本体サービス As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grp事業所所在地保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl事業所所在地保険者 As System.Windows.Forms.Label
    Friend WithEvents grp証記載保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl証記載保険者 As System.Windows.Forms.Label
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl日割り期間 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents My総合事業サービスList As FirstCareV5.My総合事業サービス_一覧
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl選択中_開始年月 As System.Windows.Forms.Label
    Friend WithEvents lbl選択中_終了年月 As System.Windows.Forms.Label
    Friend WithEvents lbl選択中_算定単位 As System.Windows.Forms.Label
    Friend WithEvents lbl選択中_算定回数制限期間 As System.Windows.Forms.Label
    Friend WithEvents lbl選択中_制限日数回数 As System.Windows.Forms.Label
    Friend WithEvents lbl支給限度額対象 As System.Windows.Forms.Label
    Friend WithEvents lbl事業対象者実施区分 As System.Windows.Forms.Label
    Friend WithEvents lbl要支援１実施区分 As System.Windows.Forms.Label
    Friend WithEvents lbl要支援２実施区分 As System.Windows.Forms.Label
    Friend WithEvents pnl日割 As System.Windows.Forms.Panel
    Friend WithEvents lbl検索_表示給付率 As System.Windows.Forms.Label
    Friend WithEvents cmb絞込_給付率 As System.Windows.Forms.ComboBox
    Friend WithEvents check絞込_給付率 As System.Windows.Forms.CheckBox
    Friend WithEvents Grp絞り込み As System.Windows.Forms.GroupBox
    Friend WithEvents grp利用者負担割合 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl利用者負担割合 As System.Windows.Forms.Label
End Class
