<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f吹き出し_31_療養指導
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

    'Windows フォーム デザイナーで必要です
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.line_gray = New System.Windows.Forms.PictureBox()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.line = New System.Windows.Forms.Panel()
        Me.line_white = New System.Windows.Forms.PictureBox()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Pnl中山間地域 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk中山間_居住者サービス加算 = New System.Windows.Forms.CheckBox()
        Me.chk中山間_小規模事業所加算 = New System.Windows.Forms.CheckBox()
        Me.lbl建物居住者区分 = New System.Windows.Forms.Label()
        Me.Pnl同一建物居住減算 = New System.Windows.Forms.Panel()
        Me.rb同一建物居住減算_1 = New System.Windows.Forms.RadioButton()
        Me.rb同一建物居住減算_3 = New System.Windows.Forms.RadioButton()
        Me.rb同一建物居住減算_2 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.baseサービス種類 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.grp薬剤師 = New System.Windows.Forms.GroupBox()
        Me.chkサポート薬局 = New System.Windows.Forms.CheckBox()
        Me.chk末期がん患者 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lbl薬剤師_補足 = New System.Windows.Forms.Label()
        Me.chk薬学的管理指導加算 = New System.Windows.Forms.CheckBox()
        Me.radio薬剤師_施設入所者 = New System.Windows.Forms.RadioButton()
        Me.radio薬剤師_在宅の利用者 = New System.Windows.Forms.RadioButton()
        Me.grp医師まはた歯科医師 = New System.Windows.Forms.GroupBox()
        Me.radio居宅療養管理指導費_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio居宅療養管理指導費_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmb資格者区分 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.line.SuspendLayout()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Pnl中山間地域.SuspendLayout()
        Me.Pnl同一建物居住減算.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.baseサービス種類.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grp薬剤師.SuspendLayout()
        Me.grp医師まはた歯科医師.SuspendLayout()
        Me.SuspendLayout()
        '
        'line_gray
        '
        Me.line_gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.line_gray.Location = New System.Drawing.Point(0, 0)
        Me.line_gray.Name = "line_gray"
        Me.line_gray.Size = New System.Drawing.Size(500, 1)
        Me.line_gray.TabIndex = 331
        Me.line_gray.TabStop = False
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.AutoSize = True
        Me.lblサービス種類タイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.lblサービス種類タイトル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(12, 6)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 12)
        Me.lblサービス種類タイトル.TabIndex = 357
        Me.lblサービス種類タイトル.Text = "居宅療養管理指導サービス"
        Me.lblサービス種類タイトル.UseWaitCursor = True
        Me.lblサービス種類タイトル.Visible = False
        '
        'picタイトル
        '
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picタイトル.Location = New System.Drawing.Point(3, 3)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(522, 18)
        Me.picタイトル.TabIndex = 0
        Me.picタイトル.TabStop = False
        '
        'line
        '
        Me.line.Controls.Add(Me.line_gray)
        Me.line.Controls.Add(Me.line_white)
        Me.line.Location = New System.Drawing.Point(14, 540)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(500, 2)
        Me.line.TabIndex = 333
        '
        'line_white
        '
        Me.line_white.BackColor = System.Drawing.Color.White
        Me.line_white.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.line_white.Location = New System.Drawing.Point(0, 1)
        Me.line_white.Name = "line_white"
        Me.line_white.Size = New System.Drawing.Size(500, 1)
        Me.line_white.TabIndex = 332
        Me.line_white.TabStop = False
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Location = New System.Drawing.Point(0, 0)
        Me.base背景.Name = "base背景"
        Me.base背景.Size = New System.Drawing.Size(528, 600)
        Me.base背景.TabIndex = 341
        Me.base背景.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Pnl中山間地域)
        Me.GroupBox1.Controls.Add(Me.lbl建物居住者区分)
        Me.GroupBox1.Controls.Add(Me.Pnl同一建物居住減算)
        Me.GroupBox1.Location = New System.Drawing.Point(163, 366)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(353, 157)
        Me.GroupBox1.TabIndex = 331
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "提供事業所情報"
        '
        'Pnl中山間地域
        '
        Me.Pnl中山間地域.BackColor = System.Drawing.Color.Gainsboro
        Me.Pnl中山間地域.Controls.Add(Me.Label2)
        Me.Pnl中山間地域.Controls.Add(Me.chk中山間_居住者サービス加算)
        Me.Pnl中山間地域.Controls.Add(Me.chk中山間_小規模事業所加算)
        Me.Pnl中山間地域.Location = New System.Drawing.Point(136, 116)
        Me.Pnl中山間地域.Name = "Pnl中山間地域"
        Me.Pnl中山間地域.Size = New System.Drawing.Size(210, 35)
        Me.Pnl中山間地域.TabIndex = 399
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 394
        Me.Label2.Text = "中山間地域等："
        '
        'chk中山間_居住者サービス加算
        '
        Me.chk中山間_居住者サービス加算.AutoSize = True
        Me.chk中山間_居住者サービス加算.BackColor = System.Drawing.Color.Gainsboro
        Me.chk中山間_居住者サービス加算.Location = New System.Drawing.Point(86, 17)
        Me.chk中山間_居住者サービス加算.Name = "chk中山間_居住者サービス加算"
        Me.chk中山間_居住者サービス加算.Size = New System.Drawing.Size(121, 16)
        Me.chk中山間_居住者サービス加算.TabIndex = 396
        Me.chk中山間_居住者サービス加算.Text = "居住者サービス加算"
        Me.chk中山間_居住者サービス加算.UseVisualStyleBackColor = False
        '
        'chk中山間_小規模事業所加算
        '
        Me.chk中山間_小規模事業所加算.AutoSize = True
        Me.chk中山間_小規模事業所加算.BackColor = System.Drawing.Color.Gainsboro
        Me.chk中山間_小規模事業所加算.Location = New System.Drawing.Point(86, 1)
        Me.chk中山間_小規模事業所加算.Name = "chk中山間_小規模事業所加算"
        Me.chk中山間_小規模事業所加算.Size = New System.Drawing.Size(120, 16)
        Me.chk中山間_小規模事業所加算.TabIndex = 395
        Me.chk中山間_小規模事業所加算.Text = "小規模事業所加算"
        Me.chk中山間_小規模事業所加算.UseVisualStyleBackColor = False
        '
        'lbl建物居住者区分
        '
        Me.lbl建物居住者区分.AutoSize = True
        Me.lbl建物居住者区分.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl建物居住者区分.Location = New System.Drawing.Point(23, 19)
        Me.lbl建物居住者区分.Name = "lbl建物居住者区分"
        Me.lbl建物居住者区分.Size = New System.Drawing.Size(89, 12)
        Me.lbl建物居住者区分.TabIndex = 417
        Me.lbl建物居住者区分.Text = "建物居住者区分"
        '
        'Pnl同一建物居住減算
        '
        Me.Pnl同一建物居住減算.Controls.Add(Me.rb同一建物居住減算_1)
        Me.Pnl同一建物居住減算.Controls.Add(Me.rb同一建物居住減算_3)
        Me.Pnl同一建物居住減算.Controls.Add(Me.rb同一建物居住減算_2)
        Me.Pnl同一建物居住減算.Location = New System.Drawing.Point(22, 34)
        Me.Pnl同一建物居住減算.Name = "Pnl同一建物居住減算"
        Me.Pnl同一建物居住減算.Size = New System.Drawing.Size(323, 69)
        Me.Pnl同一建物居住減算.TabIndex = 0
        '
        'rb同一建物居住減算_1
        '
        Me.rb同一建物居住減算_1.AutoSize = True
        Me.rb同一建物居住減算_1.Location = New System.Drawing.Point(8, 6)
        Me.rb同一建物居住減算_1.Name = "rb同一建物居住減算_1"
        Me.rb同一建物居住減算_1.Size = New System.Drawing.Size(237, 16)
        Me.rb同一建物居住減算_1.TabIndex = 414
        Me.rb同一建物居住減算_1.TabStop = True
        Me.rb同一建物居住減算_1.Text = "（一） 単一建物居住者１人に対して行う場合"
        Me.rb同一建物居住減算_1.UseVisualStyleBackColor = True
        '
        'rb同一建物居住減算_3
        '
        Me.rb同一建物居住減算_3.AutoSize = True
        Me.rb同一建物居住減算_3.Location = New System.Drawing.Point(8, 50)
        Me.rb同一建物居住減算_3.Name = "rb同一建物居住減算_3"
        Me.rb同一建物居住減算_3.Size = New System.Drawing.Size(179, 16)
        Me.rb同一建物居住減算_3.TabIndex = 416
        Me.rb同一建物居住減算_3.TabStop = True
        Me.rb同一建物居住減算_3.Text = "（三） （一）及び（二）以外の場合"
        Me.rb同一建物居住減算_3.UseVisualStyleBackColor = True
        '
        'rb同一建物居住減算_2
        '
        Me.rb同一建物居住減算_2.AutoSize = True
        Me.rb同一建物居住減算_2.Location = New System.Drawing.Point(8, 28)
        Me.rb同一建物居住減算_2.Name = "rb同一建物居住減算_2"
        Me.rb同一建物居住減算_2.Size = New System.Drawing.Size(305, 16)
        Me.rb同一建物居住減算_2.TabIndex = 415
        Me.rb同一建物居住減算_2.TabStop = True
        Me.rb同一建物居住減算_2.Text = "（二） 単一建物居住者２人以上９人以下に対して行う場合"
        Me.rb同一建物居住減算_2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(287, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(45, 19)
        Me.Panel2.TabIndex = 403
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 399
        Me.Label4.Text = "地域内"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl事業所名称)
        Me.Panel1.Location = New System.Drawing.Point(11, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(273, 19)
        Me.Panel1.TabIndex = 342
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.ForeColor = System.Drawing.Color.Blue
        Me.lbl事業所名称.Location = New System.Drawing.Point(2, 3)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(235, 12)
        Me.lbl事業所名称.TabIndex = 0
        Me.lbl事業所名称.Text = "事業所一覧からお選び下さい"
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDuration.Location = New System.Drawing.Point(361, 92)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(77, 12)
        Me.lblDuration.TabIndex = 18
        Me.lblDuration.Text = "【　　　分未満】"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFrom.Location = New System.Drawing.Point(285, 91)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(17, 12)
        Me.lblFrom.TabIndex = 17
        Me.lblFrom.Text = "～"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(353, 571)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 19)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(437, 571)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 19)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Gainsboro
        Me.Label35.Location = New System.Drawing.Point(169, 91)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "提供時間"
        '
        'lbl単位数
        '
        Me.lbl単位数.AutoSize = True
        Me.lbl単位数.Location = New System.Drawing.Point(13, 577)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(217, 12)
        Me.lbl単位数.TabIndex = 334
        Me.lbl単位数.Text = "基本単位数 1,234単位×　2日= 2,468単位"
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(13, 557)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(197, 12)
        Me.lblMsg.TabIndex = 337
        Me.lblMsg.Text = "カレンダーから対象日を指定してください。"
        '
        'baseサービス種類
        '
        Me.baseサービス種類.BackColor = System.Drawing.Color.Gainsboro
        Me.baseサービス種類.Controls.Add(Me.GroupBox3)
        Me.baseサービス種類.Controls.Add(Me.GroupBox2)
        Me.baseサービス種類.Controls.Add(Me.grp薬剤師)
        Me.baseサービス種類.Controls.Add(Me.grp医師まはた歯科医師)
        Me.baseサービス種類.Controls.Add(Me.cmb資格者区分)
        Me.baseサービス種類.Controls.Add(Me.Label12)
        Me.baseサービス種類.Controls.Add(Me.lblサービス種類タイトル)
        Me.baseサービス種類.Controls.Add(Me.btn削除)
        Me.baseサービス種類.Controls.Add(Me.dateカレンダー)
        Me.baseサービス種類.Controls.Add(Me.picタイトル)
        Me.baseサービス種類.Controls.Add(Me.time終了時間)
        Me.baseサービス種類.Controls.Add(Me.time開始時間)
        Me.baseサービス種類.Controls.Add(Me.lblMsg)
        Me.baseサービス種類.Controls.Add(Me.lbl単位数)
        Me.baseサービス種類.Controls.Add(Me.line)
        Me.baseサービス種類.Controls.Add(Me.GroupBox1)
        Me.baseサービス種類.Controls.Add(Me.lblDuration)
        Me.baseサービス種類.Controls.Add(Me.lblFrom)
        Me.baseサービス種類.Controls.Add(Me.btnOK)
        Me.baseサービス種類.Controls.Add(Me.btnCancel)
        Me.baseサービス種類.Controls.Add(Me.Label35)
        Me.baseサービス種類.Controls.Add(Me.base背景)
        Me.baseサービス種類.Dock = System.Windows.Forms.DockStyle.Fill
        Me.baseサービス種類.Location = New System.Drawing.Point(0, 0)
        Me.baseサービス種類.Name = "baseサービス種類"
        Me.baseサービス種類.Size = New System.Drawing.Size(528, 600)
        Me.baseサービス種類.TabIndex = 329
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Location = New System.Drawing.Point(163, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 43)
        Me.GroupBox3.TabIndex = 404
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "提供事業所名"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(163, 318)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 41)
        Me.GroupBox2.TabIndex = 387
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "看護師の場合"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(23, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 384
        Me.CheckBox1.Text = "准看護師"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'grp薬剤師
        '
        Me.grp薬剤師.Controls.Add(Me.chkサポート薬局)
        Me.grp薬剤師.Controls.Add(Me.chk末期がん患者)
        Me.grp薬剤師.Controls.Add(Me.Label28)
        Me.grp薬剤師.Controls.Add(Me.lbl薬剤師_補足)
        Me.grp薬剤師.Controls.Add(Me.chk薬学的管理指導加算)
        Me.grp薬剤師.Controls.Add(Me.radio薬剤師_施設入所者)
        Me.grp薬剤師.Controls.Add(Me.radio薬剤師_在宅の利用者)
        Me.grp薬剤師.Location = New System.Drawing.Point(163, 225)
        Me.grp薬剤師.Name = "grp薬剤師"
        Me.grp薬剤師.Size = New System.Drawing.Size(353, 87)
        Me.grp薬剤師.TabIndex = 384
        Me.grp薬剤師.TabStop = False
        Me.grp薬剤師.Text = "薬剤師の場合"
        '
        'chkサポート薬局
        '
        Me.chkサポート薬局.AutoSize = True
        Me.chkサポート薬局.Location = New System.Drawing.Point(257, 63)
        Me.chkサポート薬局.Name = "chkサポート薬局"
        Me.chkサポート薬局.Size = New System.Drawing.Size(86, 16)
        Me.chkサポート薬局.TabIndex = 386
        Me.chkサポート薬局.Text = "サポート薬局"
        Me.chkサポート薬局.UseVisualStyleBackColor = True
        '
        'chk末期がん患者
        '
        Me.chk末期がん患者.AutoSize = True
        Me.chk末期がん患者.Location = New System.Drawing.Point(164, 20)
        Me.chk末期がん患者.Name = "chk末期がん患者"
        Me.chk末期がん患者.Size = New System.Drawing.Size(92, 16)
        Me.chk末期がん患者.TabIndex = 385
        Me.chk末期がん患者.Text = "末期がん患者"
        Me.chk末期がん患者.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Green
        Me.Label28.Location = New System.Drawing.Point(166, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(177, 12)
        Me.Label28.TabIndex = 351
        Me.Label28.Text = "（薬局のみ週2回かつ月8回算定可）"
        '
        'lbl薬剤師_補足
        '
        Me.lbl薬剤師_補足.AutoSize = True
        Me.lbl薬剤師_補足.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl薬剤師_補足.ForeColor = System.Drawing.Color.Green
        Me.lbl薬剤師_補足.Location = New System.Drawing.Point(83, 0)
        Me.lbl薬剤師_補足.Name = "lbl薬剤師_補足"
        Me.lbl薬剤師_補足.Size = New System.Drawing.Size(173, 12)
        Me.lbl薬剤師_補足.TabIndex = 384
        Me.lbl薬剤師_補足.Text = "（麻薬管理指導を除き月2回限度）"
        '
        'chk薬学的管理指導加算
        '
        Me.chk薬学的管理指導加算.AutoSize = True
        Me.chk薬学的管理指導加算.Location = New System.Drawing.Point(23, 63)
        Me.chk薬学的管理指導加算.Name = "chk薬学的管理指導加算"
        Me.chk薬学的管理指導加算.Size = New System.Drawing.Size(132, 16)
        Me.chk薬学的管理指導加算.TabIndex = 383
        Me.chk薬学的管理指導加算.Text = "薬学的管理指導加算"
        Me.chk薬学的管理指導加算.UseVisualStyleBackColor = True
        '
        'radio薬剤師_施設入所者
        '
        Me.radio薬剤師_施設入所者.AutoSize = True
        Me.radio薬剤師_施設入所者.Location = New System.Drawing.Point(107, 19)
        Me.radio薬剤師_施設入所者.Name = "radio薬剤師_施設入所者"
        Me.radio薬剤師_施設入所者.Size = New System.Drawing.Size(47, 16)
        Me.radio薬剤師_施設入所者.TabIndex = 1
        Me.radio薬剤師_施設入所者.TabStop = True
        Me.radio薬剤師_施設入所者.Text = "薬局"
        Me.radio薬剤師_施設入所者.UseVisualStyleBackColor = True
        '
        'radio薬剤師_在宅の利用者
        '
        Me.radio薬剤師_在宅の利用者.AutoSize = True
        Me.radio薬剤師_在宅の利用者.Location = New System.Drawing.Point(23, 19)
        Me.radio薬剤師_在宅の利用者.Name = "radio薬剤師_在宅の利用者"
        Me.radio薬剤師_在宅の利用者.Size = New System.Drawing.Size(71, 16)
        Me.radio薬剤師_在宅の利用者.TabIndex = 0
        Me.radio薬剤師_在宅の利用者.TabStop = True
        Me.radio薬剤師_在宅の利用者.Text = "医療機関"
        Me.radio薬剤師_在宅の利用者.UseVisualStyleBackColor = True
        '
        'grp医師まはた歯科医師
        '
        Me.grp医師まはた歯科医師.Controls.Add(Me.radio居宅療養管理指導費_Ⅰ)
        Me.grp医師まはた歯科医師.Controls.Add(Me.radio居宅療養管理指導費_Ⅱ)
        Me.grp医師まはた歯科医師.Controls.Add(Me.Label15)
        Me.grp医師まはた歯科医師.Location = New System.Drawing.Point(163, 143)
        Me.grp医師まはた歯科医師.Name = "grp医師まはた歯科医師"
        Me.grp医師まはた歯科医師.Size = New System.Drawing.Size(353, 76)
        Me.grp医師まはた歯科医師.TabIndex = 383
        Me.grp医師まはた歯科医師.TabStop = False
        Me.grp医師まはた歯科医師.Text = "医師の場合"
        '
        'radio居宅療養管理指導費_Ⅰ
        '
        Me.radio居宅療養管理指導費_Ⅰ.AutoSize = True
        Me.radio居宅療養管理指導費_Ⅰ.Location = New System.Drawing.Point(23, 23)
        Me.radio居宅療養管理指導費_Ⅰ.Name = "radio居宅療養管理指導費_Ⅰ"
        Me.radio居宅療養管理指導費_Ⅰ.Size = New System.Drawing.Size(151, 16)
        Me.radio居宅療養管理指導費_Ⅰ.TabIndex = 0
        Me.radio居宅療養管理指導費_Ⅰ.TabStop = True
        Me.radio居宅療養管理指導費_Ⅰ.Text = "居宅療養管理指導費(Ⅰ)"
        Me.radio居宅療養管理指導費_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio居宅療養管理指導費_Ⅱ
        '
        Me.radio居宅療養管理指導費_Ⅱ.AutoSize = True
        Me.radio居宅療養管理指導費_Ⅱ.Location = New System.Drawing.Point(23, 45)
        Me.radio居宅療養管理指導費_Ⅱ.Name = "radio居宅療養管理指導費_Ⅱ"
        Me.radio居宅療養管理指導費_Ⅱ.Size = New System.Drawing.Size(151, 16)
        Me.radio居宅療養管理指導費_Ⅱ.TabIndex = 1
        Me.radio居宅療養管理指導費_Ⅱ.TabStop = True
        Me.radio居宅療養管理指導費_Ⅱ.Text = "居宅療養管理指導費(Ⅱ)"
        Me.radio居宅療養管理指導費_Ⅱ.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.ForeColor = System.Drawing.Color.Green
        Me.Label15.Location = New System.Drawing.Point(85, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 12)
        Me.Label15.TabIndex = 381
        Me.Label15.Text = "（月2回限度）"
        '
        'cmb資格者区分
        '
        Me.cmb資格者区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb資格者区分.FormattingEnabled = True
        Me.cmb資格者区分.Items.AddRange(New Object() {"", "1.医師", "2.歯科医師", "3.薬剤師", "4.管理栄養士", "5.歯科衛生士等", "6.看護職員"})
        Me.cmb資格者区分.Location = New System.Drawing.Point(242, 115)
        Me.cmb資格者区分.Name = "cmb資格者区分"
        Me.cmb資格者区分.Size = New System.Drawing.Size(253, 20)
        Me.cmb資格者区分.TabIndex = 361
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Gainsboro
        Me.Label12.Location = New System.Drawing.Point(169, 118)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 360
        Me.Label12.Text = "資格者区分"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(273, 571)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(54, 19)
        Me.btn削除.TabIndex = 342
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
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
        Me.dateカレンダー._My選択日リスト = New Boolean() {True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False}
        Me.dateカレンダー.Is選択済みの日付の再クリックを無視 = False
        Me.dateカレンダー.Location = New System.Drawing.Point(5, 47)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(150, 150)
        Me.dateカレンダー.TabIndex = 340
        Me.dateカレンダー.Visible = False
        '
        'time終了時間
        '
        Me.time終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time終了時間.Location = New System.Drawing.Point(306, 88)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(38, 19)
        Me.time終了時間.TabIndex = 3
        '
        'time開始時間
        '
        Me.time開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time開始時間.Location = New System.Drawing.Point(240, 88)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(38, 19)
        Me.time開始時間.TabIndex = 2
        '
        'f吹き出し_31_療養指導
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(528, 600)
        Me.Controls.Add(Me.baseサービス種類)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_31_療養指導"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f吹き出し_31_療養指導"
        Me.TopMost = True
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.line.ResumeLayout(False)
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Pnl中山間地域.ResumeLayout(False)
        Me.Pnl中山間地域.PerformLayout()
        Me.Pnl同一建物居住減算.ResumeLayout(False)
        Me.Pnl同一建物居住減算.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.baseサービス種類.ResumeLayout(False)
        Me.baseサービス種類.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grp薬剤師.ResumeLayout(False)
        Me.grp薬剤師.PerformLayout()
        Me.grp医師まはた歯科医師.ResumeLayout(False)
        Me.grp医師まはた歯科医師.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents line_gray As System.Windows.Forms.PictureBox
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents line As System.Windows.Forms.Panel
    Friend WithEvents line_white As System.Windows.Forms.PictureBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents baseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents grp薬剤師 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl薬剤師_補足 As System.Windows.Forms.Label
    Friend WithEvents chk薬学的管理指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents grp医師まはた歯科医師 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents radio居宅療養管理指導費_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio居宅療養管理指導費_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents cmb資格者区分 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk末期がん患者 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents radio薬剤師_施設入所者 As System.Windows.Forms.RadioButton
    Friend WithEvents radio薬剤師_在宅の利用者 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkサポート薬局 As System.Windows.Forms.CheckBox
    Friend WithEvents rb同一建物居住減算_1 As RadioButton
    Friend WithEvents Pnl同一建物居住減算 As Panel
    Friend WithEvents lbl建物居住者区分 As Label
    Friend WithEvents rb同一建物居住減算_3 As RadioButton
    Friend WithEvents rb同一建物居住減算_2 As RadioButton
    Friend WithEvents Pnl中山間地域 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents chk中山間_居住者サービス加算 As CheckBox
    Friend WithEvents chk中山間_小規模事業所加算 As CheckBox
End Class
