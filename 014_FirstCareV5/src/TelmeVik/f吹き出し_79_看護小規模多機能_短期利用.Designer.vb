Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f吹き出し_79_看護小規模多機能_短期利用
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
        Me.line_white = New System.Windows.Forms.PictureBox()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.line_gray = New System.Windows.Forms.PictureBox()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.line = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PnlNo初期加算 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lbl日１ = New System.Windows.Forms.Label()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lbl日２ = New System.Windows.Forms.Label()
        Me.lbl提供期間 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlダミー時間枠_非表示中 = New System.Windows.Forms.Panel()
        Me.pnl期間_非表示中 = New System.Windows.Forms.Panel()
        Me.panel前月以前の入所日 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panel翌月以降の退所日 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk前月以前の入所日 = New System.Windows.Forms.CheckBox()
        Me.chk翌月以降の退所日 = New System.Windows.Forms.CheckBox()
        Me.pnl生活機能向上連携加算 = New System.Windows.Forms.Panel()
        Me.radio生活機能向上連携加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.radio生活機能向上連携加算_なし = New System.Windows.Forms.RadioButton()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.date翌月以降の退所日 = New FirstCareV5.MyDate()
        Me.date前月以前の入所日 = New FirstCareV5.MyDate()
        Me.lbl期間_終了日 = New FirstCareV5.My3Dパネル()
        Me.lbl期間_開始日 = New FirstCareV5.My3Dパネル()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.line.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PnlNo初期加算.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlダミー時間枠_非表示中.SuspendLayout()
        Me.pnl期間_非表示中.SuspendLayout()
        Me.panel前月以前の入所日.SuspendLayout()
        Me.panel翌月以降の退所日.SuspendLayout()
        Me.pnl生活機能向上連携加算.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.AutoSize = True
        Me.lblサービス種類タイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblサービス種類タイトル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(13, 8)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(236, 12)
        Me.lblサービス種類タイトル.TabIndex = 357
        Me.lblサービス種類タイトル.Text = "看護小規模多機能型居宅介護(短期利用)"
        Me.lblサービス種類タイトル.UseWaitCursor = True
        Me.lblサービス種類タイトル.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(9, 261)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(197, 12)
        Me.lblMsg.TabIndex = 337
        Me.lblMsg.Text = "カレンダーから対象日を指定してください。"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(396, 275)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(54, 19)
        Me.btn削除.TabIndex = 342
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'line_white
        '
        Me.line_white.BackColor = System.Drawing.Color.White
        Me.line_white.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.line_white.Location = New System.Drawing.Point(0, 1)
        Me.line_white.Name = "line_white"
        Me.line_white.Size = New System.Drawing.Size(628, 1)
        Me.line_white.TabIndex = 332
        Me.line_white.TabStop = False
        '
        'picタイトル
        '
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picタイトル.Location = New System.Drawing.Point(4, 5)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(644, 18)
        Me.picタイトル.TabIndex = 0
        Me.picタイトル.TabStop = False
        '
        'line_gray
        '
        Me.line_gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.line_gray.Dock = System.Windows.Forms.DockStyle.Fill
        Me.line_gray.Location = New System.Drawing.Point(0, 0)
        Me.line_gray.Name = "line_gray"
        Me.line_gray.Size = New System.Drawing.Size(628, 1)
        Me.line_gray.TabIndex = 331
        Me.line_gray.TabStop = False
        '
        'lbl単位数
        '
        Me.lbl単位数.AutoSize = True
        Me.lbl単位数.Location = New System.Drawing.Point(9, 281)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(217, 12)
        Me.lbl単位数.TabIndex = 334
        Me.lbl単位数.Text = "基本単位数 1,234単位×　2日= 2,468単位"
        '
        'line
        '
        Me.line.Controls.Add(Me.line_gray)
        Me.line.Controls.Add(Me.line_white)
        Me.line.Location = New System.Drawing.Point(10, 250)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(628, 2)
        Me.line.TabIndex = 333
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(476, 275)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 19)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(560, 275)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 19)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Location = New System.Drawing.Point(164, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(482, 44)
        Me.GroupBox2.TabIndex = 404
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "提供事業所名称"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl事業所名称)
        Me.Panel1.Location = New System.Drawing.Point(11, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 19)
        Me.Panel1.TabIndex = 342
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.ForeColor = System.Drawing.Color.Blue
        Me.lbl事業所名称.Location = New System.Drawing.Point(2, 3)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(406, 12)
        Me.lbl事業所名称.TabIndex = 0
        Me.lbl事業所名称.Text = "事業所一覧からお選び下さい"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Location = New System.Drawing.Point(430, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(45, 19)
        Me.Panel5.TabIndex = 403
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PnlNo初期加算)
        Me.GroupBox1.Location = New System.Drawing.Point(165, 130)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(474, 115)
        Me.GroupBox1.TabIndex = 359
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "提供事業所情報"
        '
        'PnlNo初期加算
        '
        Me.PnlNo初期加算.Controls.Add(Me.pnl特定処遇改善加算)
        Me.PnlNo初期加算.Controls.Add(Me.Panel2)
        Me.PnlNo初期加算.Controls.Add(Me.Panel9)
        Me.PnlNo初期加算.Controls.Add(Me.Panel10)
        Me.PnlNo初期加算.Controls.Add(Me.Panel4)
        Me.PnlNo初期加算.Location = New System.Drawing.Point(10, 14)
        Me.PnlNo初期加算.Name = "PnlNo初期加算"
        Me.PnlNo初期加算.Size = New System.Drawing.Size(384, 93)
        Me.PnlNo初期加算.TabIndex = 389
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.radio減算_職員欠員)
        Me.Panel2.Controls.Add(Me.radio減算_定員超過)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.radio減算_なし)
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(303, 20)
        Me.Panel2.TabIndex = 346
        '
        'radio減算_職員欠員
        '
        Me.radio減算_職員欠員.AutoSize = True
        Me.radio減算_職員欠員.Location = New System.Drawing.Point(227, 3)
        Me.radio減算_職員欠員.Name = "radio減算_職員欠員"
        Me.radio減算_職員欠員.Size = New System.Drawing.Size(71, 16)
        Me.radio減算_職員欠員.TabIndex = 2
        Me.radio減算_職員欠員.TabStop = True
        Me.radio減算_職員欠員.Text = "職員欠員"
        Me.radio減算_職員欠員.UseVisualStyleBackColor = True
        '
        'radio減算_定員超過
        '
        Me.radio減算_定員超過.AutoSize = True
        Me.radio減算_定員超過.Location = New System.Drawing.Point(143, 3)
        Me.radio減算_定員超過.Name = "radio減算_定員超過"
        Me.radio減算_定員超過.Size = New System.Drawing.Size(71, 16)
        Me.radio減算_定員超過.TabIndex = 1
        Me.radio減算_定員超過.TabStop = True
        Me.radio減算_定員超過.Text = "定員超過"
        Me.radio減算_定員超過.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Gainsboro
        Me.Label30.Location = New System.Drawing.Point(3, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 347
        Me.Label30.Text = "減算指定"
        '
        'radio減算_なし
        '
        Me.radio減算_なし.AutoSize = True
        Me.radio減算_なし.Location = New System.Drawing.Point(93, 3)
        Me.radio減算_なし.Name = "radio減算_なし"
        Me.radio減算_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio減算_なし.TabIndex = 0
        Me.radio減算_なし.TabStop = True
        Me.radio減算_なし.Text = "なし"
        Me.radio減算_なし.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.Panel9.Controls.Add(Me.RadioButton16)
        Me.Panel9.Controls.Add(Me.RadioButton8)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.RadioButton9)
        Me.Panel9.Controls.Add(Me.RadioButton10)
        Me.Panel9.Controls.Add(Me.RadioButton11)
        Me.Panel9.Location = New System.Drawing.Point(4, 46)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(378, 20)
        Me.Panel9.TabIndex = 420
        '
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.AutoSize = True
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(340, 3)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(35, 16)
        Me.rb処遇改善加算Ⅴ.TabIndex = 423
        Me.rb処遇改善加算Ⅴ.TabStop = True
        Me.rb処遇改善加算Ⅴ.Text = "Ⅴ"
        Me.rb処遇改善加算Ⅴ.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(301, 3)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton16.TabIndex = 422
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "Ⅳ"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(263, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton8.TabIndex = 3
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Ⅲ"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 12)
        Me.Label5.TabIndex = 421
        Me.Label5.Text = "介護職員処遇改善加算"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(224, 3)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton9.TabIndex = 2
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "Ⅱ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(188, 3)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton10.TabIndex = 1
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Ⅰ"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(143, 3)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton11.TabIndex = 0
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "なし"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.RadioButton17)
        Me.Panel10.Controls.Add(Me.RadioButton12)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.RadioButton13)
        Me.Panel10.Controls.Add(Me.RadioButton14)
        Me.Panel10.Controls.Add(Me.RadioButton15)
        Me.Panel10.Location = New System.Drawing.Point(4, 25)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(378, 20)
        Me.Panel10.TabIndex = 394
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(340, 3)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton17.TabIndex = 423
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "Ⅲ"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(295, 3)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton12.TabIndex = 391
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Tag = ""
        Me.RadioButton12.Text = "Ⅱ"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 12)
        Me.Label6.TabIndex = 390
        Me.Label6.Text = "サービス提供体制強化加算"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(241, 3)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(44, 16)
        Me.RadioButton13.TabIndex = 2
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Tag = ""
        Me.RadioButton13.Text = "Ⅰロ"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(188, 3)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(44, 16)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Tag = ""
        Me.RadioButton14.Text = "Ⅰイ"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(143, 3)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton15.TabIndex = 0
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Tag = ""
        Me.RadioButton15.Text = "なし"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.RadioButton3)
        Me.Panel4.Controls.Add(Me.RadioButton4)
        Me.Panel4.Controls.Add(Me.RadioButton5)
        Me.Panel4.Location = New System.Drawing.Point(4, 25)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(314, 20)
        Me.Panel4.TabIndex = 394
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(270, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 391
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton2.Text = "Ⅲ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 12)
        Me.Label1.TabIndex = 390
        Me.Label1.Text = "サービス提供体制強化加算"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(227, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton3.Text = "Ⅱ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(186, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,2.あり"
        Me.RadioButton4.Text = "Ⅰ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(143, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Tag = "詳細_訪問入浴_サービス提供体制強化加算,varchar,10,1.なし"
        Me.RadioButton5.Text = "なし"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Location = New System.Drawing.Point(0, 0)
        Me.base背景.Name = "base背景"
        Me.base背景.Size = New System.Drawing.Size(650, 310)
        Me.base背景.TabIndex = 342
        Me.base背景.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Gainsboro
        Me.Label35.Location = New System.Drawing.Point(3, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 406
        Me.Label35.Text = "提供期間"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFrom.Location = New System.Drawing.Point(121, 5)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(17, 12)
        Me.lblFrom.TabIndex = 407
        Me.lblFrom.Text = "～"
        '
        'lbl日１
        '
        Me.lbl日１.AutoSize = True
        Me.lbl日１.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl日１.Location = New System.Drawing.Point(99, 5)
        Me.lbl日１.Name = "lbl日１"
        Me.lbl日１.Size = New System.Drawing.Size(17, 12)
        Me.lbl日１.TabIndex = 410
        Me.lbl日１.Text = "日"
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDuration.Location = New System.Drawing.Point(193, 5)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(65, 12)
        Me.lblDuration.TabIndex = 408
        Me.lblDuration.Text = "【　　　日間】"
        '
        'lbl日２
        '
        Me.lbl日２.AutoSize = True
        Me.lbl日２.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl日２.Location = New System.Drawing.Point(174, 5)
        Me.lbl日２.Name = "lbl日２"
        Me.lbl日２.Size = New System.Drawing.Size(17, 12)
        Me.lbl日２.TabIndex = 409
        Me.lbl日２.Text = "日"
        '
        'lbl提供期間
        '
        Me.lbl提供期間.AutoSize = True
        Me.lbl提供期間.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl提供期間.Location = New System.Drawing.Point(5, 8)
        Me.lbl提供期間.Name = "lbl提供期間"
        Me.lbl提供期間.Size = New System.Drawing.Size(53, 12)
        Me.lbl提供期間.TabIndex = 415
        Me.lbl提供期間.Text = "提供時間"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Location = New System.Drawing.Point(101, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 416
        Me.Label2.Text = "～"
        '
        'pnlダミー時間枠_非表示中
        '
        Me.pnlダミー時間枠_非表示中.Controls.Add(Me.lbl提供期間)
        Me.pnlダミー時間枠_非表示中.Controls.Add(Me.time終了時間)
        Me.pnlダミー時間枠_非表示中.Controls.Add(Me.Label2)
        Me.pnlダミー時間枠_非表示中.Controls.Add(Me.time開始時間)
        Me.pnlダミー時間枠_非表示中.Location = New System.Drawing.Point(429, 79)
        Me.pnlダミー時間枠_非表示中.Name = "pnlダミー時間枠_非表示中"
        Me.pnlダミー時間枠_非表示中.Size = New System.Drawing.Size(190, 26)
        Me.pnlダミー時間枠_非表示中.TabIndex = 417
        Me.pnlダミー時間枠_非表示中.Visible = False
        '
        'pnl期間_非表示中
        '
        Me.pnl期間_非表示中.Controls.Add(Me.Label35)
        Me.pnl期間_非表示中.Controls.Add(Me.lbl日２)
        Me.pnl期間_非表示中.Controls.Add(Me.lblDuration)
        Me.pnl期間_非表示中.Controls.Add(Me.lbl期間_終了日)
        Me.pnl期間_非表示中.Controls.Add(Me.lbl日１)
        Me.pnl期間_非表示中.Controls.Add(Me.lbl期間_開始日)
        Me.pnl期間_非表示中.Controls.Add(Me.lblFrom)
        Me.pnl期間_非表示中.Location = New System.Drawing.Point(170, 79)
        Me.pnl期間_非表示中.Name = "pnl期間_非表示中"
        Me.pnl期間_非表示中.Size = New System.Drawing.Size(253, 20)
        Me.pnl期間_非表示中.TabIndex = 418
        Me.pnl期間_非表示中.Visible = False
        '
        'panel前月以前の入所日
        '
        Me.panel前月以前の入所日.BackColor = System.Drawing.Color.Gainsboro
        Me.panel前月以前の入所日.Controls.Add(Me.date前月以前の入所日)
        Me.panel前月以前の入所日.Controls.Add(Me.Label7)
        Me.panel前月以前の入所日.Location = New System.Drawing.Point(39, 29)
        Me.panel前月以前の入所日.Name = "panel前月以前の入所日"
        Me.panel前月以前の入所日.Size = New System.Drawing.Size(203, 24)
        Me.panel前月以前の入所日.TabIndex = 419
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "(前月)入所日"
        '
        'panel翌月以降の退所日
        '
        Me.panel翌月以降の退所日.BackColor = System.Drawing.Color.Gainsboro
        Me.panel翌月以降の退所日.Controls.Add(Me.date翌月以降の退所日)
        Me.panel翌月以降の退所日.Controls.Add(Me.Label3)
        Me.panel翌月以降の退所日.Location = New System.Drawing.Point(36, 56)
        Me.panel翌月以降の退所日.Name = "panel翌月以降の退所日"
        Me.panel翌月以降の退所日.Size = New System.Drawing.Size(235, 24)
        Me.panel翌月以降の退所日.TabIndex = 420
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "(翌月)退所予定日"
        '
        'chk前月以前の入所日
        '
        Me.chk前月以前の入所日.AutoSize = True
        Me.chk前月以前の入所日.Location = New System.Drawing.Point(20, 31)
        Me.chk前月以前の入所日.Name = "chk前月以前の入所日"
        Me.chk前月以前の入所日.Size = New System.Drawing.Size(15, 14)
        Me.chk前月以前の入所日.TabIndex = 421
        Me.chk前月以前の入所日.UseVisualStyleBackColor = True
        '
        'chk翌月以降の退所日
        '
        Me.chk翌月以降の退所日.AutoSize = True
        Me.chk翌月以降の退所日.Location = New System.Drawing.Point(20, 58)
        Me.chk翌月以降の退所日.Name = "chk翌月以降の退所日"
        Me.chk翌月以降の退所日.Size = New System.Drawing.Size(15, 14)
        Me.chk翌月以降の退所日.TabIndex = 422
        Me.chk翌月以降の退所日.UseVisualStyleBackColor = True
        '
        'pnl生活機能向上連携加算
        '
        Me.pnl生活機能向上連携加算.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_Ⅱ)
        Me.pnl生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_Ⅰ)
        Me.pnl生活機能向上連携加算.Controls.Add(Me.Label8)
        Me.pnl生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_なし)
        Me.pnl生活機能向上連携加算.Location = New System.Drawing.Point(179, 102)
        Me.pnl生活機能向上連携加算.Name = "pnl生活機能向上連携加算"
        Me.pnl生活機能向上連携加算.Size = New System.Drawing.Size(449, 20)
        Me.pnl生活機能向上連携加算.TabIndex = 423
        Me.pnl生活機能向上連携加算.Visible = False
        '
        'radio生活機能向上連携加算_Ⅱ
        '
        Me.radio生活機能向上連携加算_Ⅱ.AutoSize = True
        Me.radio生活機能向上連携加算_Ⅱ.Location = New System.Drawing.Point(227, 3)
        Me.radio生活機能向上連携加算_Ⅱ.Name = "radio生活機能向上連携加算_Ⅱ"
        Me.radio生活機能向上連携加算_Ⅱ.Size = New System.Drawing.Size(35, 16)
        Me.radio生活機能向上連携加算_Ⅱ.TabIndex = 2
        Me.radio生活機能向上連携加算_Ⅱ.TabStop = True
        Me.radio生活機能向上連携加算_Ⅱ.Text = "Ⅱ"
        Me.radio生活機能向上連携加算_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio生活機能向上連携加算_Ⅰ
        '
        Me.radio生活機能向上連携加算_Ⅰ.AutoSize = True
        Me.radio生活機能向上連携加算_Ⅰ.Location = New System.Drawing.Point(188, 3)
        Me.radio生活機能向上連携加算_Ⅰ.Name = "radio生活機能向上連携加算_Ⅰ"
        Me.radio生活機能向上連携加算_Ⅰ.Size = New System.Drawing.Size(35, 16)
        Me.radio生活機能向上連携加算_Ⅰ.TabIndex = 1
        Me.radio生活機能向上連携加算_Ⅰ.TabStop = True
        Me.radio生活機能向上連携加算_Ⅰ.Text = "Ⅰ"
        Me.radio生活機能向上連携加算_Ⅰ.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.Location = New System.Drawing.Point(3, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 12)
        Me.Label8.TabIndex = 347
        Me.Label8.Text = "生活機能向上連携加算"
        '
        'radio生活機能向上連携加算_なし
        '
        Me.radio生活機能向上連携加算_なし.AutoSize = True
        Me.radio生活機能向上連携加算_なし.Location = New System.Drawing.Point(143, 3)
        Me.radio生活機能向上連携加算_なし.Name = "radio生活機能向上連携加算_なし"
        Me.radio生活機能向上連携加算_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio生活機能向上連携加算_なし.TabIndex = 0
        Me.radio生活機能向上連携加算_なし.TabStop = True
        Me.radio生活機能向上連携加算_なし.Text = "なし"
        Me.radio生活機能向上連携加算_なし.UseVisualStyleBackColor = True
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.Label9)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(4, 66)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(343, 20)
        Me.pnl特定処遇改善加算.TabIndex = 421
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 12)
        Me.Label9.TabIndex = 410
        Me.Label9.Text = "介護職員等特定処遇改善加算"
        '
        'radio特定処遇改善加算_Ⅱ
        '
        Me.radio特定処遇改善加算_Ⅱ.AutoSize = True
        Me.radio特定処遇改善加算_Ⅱ.Location = New System.Drawing.Point(282, 3)
        Me.radio特定処遇改善加算_Ⅱ.Name = "radio特定処遇改善加算_Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.Size = New System.Drawing.Size(35, 16)
        Me.radio特定処遇改善加算_Ⅱ.TabIndex = 2
        Me.radio特定処遇改善加算_Ⅱ.TabStop = True
        Me.radio特定処遇改善加算_Ⅱ.Text = "Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.UseVisualStyleBackColor = True
        '
        'radio特定処遇改善加算_Ⅰ
        '
        Me.radio特定処遇改善加算_Ⅰ.AutoSize = True
        Me.radio特定処遇改善加算_Ⅰ.Location = New System.Drawing.Point(241, 3)
        Me.radio特定処遇改善加算_Ⅰ.Name = "radio特定処遇改善加算_Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.Size = New System.Drawing.Size(35, 16)
        Me.radio特定処遇改善加算_Ⅰ.TabIndex = 1
        Me.radio特定処遇改善加算_Ⅰ.TabStop = True
        Me.radio特定処遇改善加算_Ⅰ.Text = "Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.UseVisualStyleBackColor = True
        '
        'radio特定処遇改善加算_なし
        '
        Me.radio特定処遇改善加算_なし.AutoSize = True
        Me.radio特定処遇改善加算_なし.Location = New System.Drawing.Point(188, 3)
        Me.radio特定処遇改善加算_なし.Name = "radio特定処遇改善加算_なし"
        Me.radio特定処遇改善加算_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio特定処遇改善加算_なし.TabIndex = 0
        Me.radio特定処遇改善加算_なし.TabStop = True
        Me.radio特定処遇改善加算_なし.Text = "なし"
        Me.radio特定処遇改善加算_なし.UseVisualStyleBackColor = True
        '
        'date翌月以降の退所日
        '
        Me.date翌月以降の退所日._MyIsReadOnly = False
        Me.date翌月以降の退所日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date翌月以降の退所日._MyIsボタン表示 = True
        Me.date翌月以降の退所日._My日付 = New Date(CType(0, Long))
        Me.date翌月以降の退所日.BackColor = System.Drawing.Color.White
        Me.date翌月以降の退所日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date翌月以降の退所日.Location = New System.Drawing.Point(97, 2)
        Me.date翌月以降の退所日.Name = "date翌月以降の退所日"
        Me.date翌月以降の退所日.NotChanging = False
        Me.date翌月以降の退所日.Size = New System.Drawing.Size(130, 16)
        Me.date翌月以降の退所日.TabIndex = 2
        '
        'date前月以前の入所日
        '
        Me.date前月以前の入所日._MyIsReadOnly = False
        Me.date前月以前の入所日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date前月以前の入所日._MyIsボタン表示 = True
        Me.date前月以前の入所日._My日付 = New Date(CType(0, Long))
        Me.date前月以前の入所日.BackColor = System.Drawing.Color.White
        Me.date前月以前の入所日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date前月以前の入所日.Location = New System.Drawing.Point(73, 2)
        Me.date前月以前の入所日.Name = "date前月以前の入所日"
        Me.date前月以前の入所日.NotChanging = False
        Me.date前月以前の入所日.Size = New System.Drawing.Size(130, 16)
        Me.date前月以前の入所日.TabIndex = 2
        '
        'lbl期間_終了日
        '
        Me.lbl期間_終了日._Myツールチップ = ""
        Me.lbl期間_終了日._My文字列 = ""
        Me.lbl期間_終了日._My文字列フォント = Nothing
        Me.lbl期間_終了日._My文字表示位置 = FCLib.en.文字列表示位置.中央左
        Me.lbl期間_終了日._My通常_右下枠色 = System.Drawing.Color.Black
        Me.lbl期間_終了日._My通常_左上枠色 = System.Drawing.Color.Black
        Me.lbl期間_終了日._My通常_文字色 = System.Drawing.Color.Black
        Me.lbl期間_終了日._My通常_表面色 = System.Drawing.Color.White
        Me.lbl期間_終了日.Location = New System.Drawing.Point(146, 2)
        Me.lbl期間_終了日.Name = "lbl期間_終了日"
        Me.lbl期間_終了日.Size = New System.Drawing.Size(24, 17)
        Me.lbl期間_終了日.TabIndex = 412
        '
        'lbl期間_開始日
        '
        Me.lbl期間_開始日._Myツールチップ = ""
        Me.lbl期間_開始日._My文字列 = ""
        Me.lbl期間_開始日._My文字列フォント = Nothing
        Me.lbl期間_開始日._My文字表示位置 = FCLib.en.文字列表示位置.中央左
        Me.lbl期間_開始日._My通常_右下枠色 = System.Drawing.Color.Black
        Me.lbl期間_開始日._My通常_左上枠色 = System.Drawing.Color.Black
        Me.lbl期間_開始日._My通常_文字色 = System.Drawing.Color.Black
        Me.lbl期間_開始日._My通常_表面色 = System.Drawing.Color.White
        Me.lbl期間_開始日.Location = New System.Drawing.Point(71, 2)
        Me.lbl期間_開始日.Name = "lbl期間_開始日"
        Me.lbl期間_開始日.Size = New System.Drawing.Size(24, 17)
        Me.lbl期間_開始日.TabIndex = 411
        '
        'time終了時間
        '
        Me.time終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time終了時間.Location = New System.Drawing.Point(121, 4)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(38, 19)
        Me.time終了時間.TabIndex = 414
        '
        'time開始時間
        '
        Me.time開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time開始時間.Location = New System.Drawing.Point(61, 4)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(38, 19)
        Me.time開始時間.TabIndex = 413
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
        Me.dateカレンダー._My選択日リスト = New Boolean(31) {True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False}
        Me.dateカレンダー.Is選択済みの日付の再クリックを無視 = False
        Me.dateカレンダー.Location = New System.Drawing.Point(6, 49)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(150, 150)
        Me.dateカレンダー.TabIndex = 340
        Me.dateカレンダー.Visible = False
        '
        'f吹き出し_79_看護小規模多機能_短期利用
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(650, 310)
        Me.Controls.Add(Me.pnl生活機能向上連携加算)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk翌月以降の退所日)
        Me.Controls.Add(Me.chk前月以前の入所日)
        Me.Controls.Add(Me.panel翌月以降の退所日)
        Me.Controls.Add(Me.panel前月以前の入所日)
        Me.Controls.Add(Me.pnl期間_非表示中)
        Me.Controls.Add(Me.pnlダミー時間枠_非表示中)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.line)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_79_看護小規模多機能_短期利用"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f吹き出し_73_小規模多機能"
        Me.TopMost = True
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.line.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.PnlNo初期加算.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlダミー時間枠_非表示中.ResumeLayout(False)
        Me.pnlダミー時間枠_非表示中.PerformLayout()
        Me.pnl期間_非表示中.ResumeLayout(False)
        Me.pnl期間_非表示中.PerformLayout()
        Me.panel前月以前の入所日.ResumeLayout(False)
        Me.panel前月以前の入所日.PerformLayout()
        Me.panel翌月以降の退所日.ResumeLayout(False)
        Me.panel翌月以降の退所日.PerformLayout()
        Me.pnl生活機能向上連携加算.ResumeLayout(False)
        Me.pnl生活機能向上連携加算.PerformLayout()
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents line_white As System.Windows.Forms.PictureBox
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents line_gray As System.Windows.Forms.PictureBox
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents line As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PnlNo初期加算 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lbl期間_終了日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl期間_開始日 As FirstCareV5.My3Dパネル
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lbl日１ As System.Windows.Forms.Label
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lbl日２ As System.Windows.Forms.Label
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents lbl提供期間 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlダミー時間枠_非表示中 As System.Windows.Forms.Panel
    Friend WithEvents pnl期間_非表示中 As System.Windows.Forms.Panel
    Friend WithEvents panel前月以前の入所日 As System.Windows.Forms.Panel
    Friend WithEvents date前月以前の入所日 As FirstCareV5.MyDate
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents panel翌月以降の退所日 As System.Windows.Forms.Panel
    Friend WithEvents date翌月以降の退所日 As FirstCareV5.MyDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk前月以前の入所日 As System.Windows.Forms.CheckBox
    Friend WithEvents chk翌月以降の退所日 As System.Windows.Forms.CheckBox
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents pnl生活機能向上連携加算 As System.Windows.Forms.Panel
    Friend WithEvents radio生活機能向上連携加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents radio生活機能向上連携加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
End Class
