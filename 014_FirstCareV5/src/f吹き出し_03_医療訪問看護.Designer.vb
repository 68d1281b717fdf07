<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f吹き出し_03_医療訪問看護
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
        Me.line_gray = New System.Windows.Forms.PictureBox()
        Me.line_white = New System.Windows.Forms.PictureBox()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.radio医療_情報提供療養費 = New System.Windows.Forms.RadioButton()
        Me.radio医療_ターミナルケア療養費 = New System.Windows.Forms.RadioButton()
        Me.chk医療_緊急訪問看護加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_在宅患者緊急時カンファレンス加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_乳幼児加算 = New System.Windows.Forms.CheckBox()
        Me.radio退院支援指導加算 = New System.Windows.Forms.RadioButton()
        Me.radio緊急訪問看護加算 = New System.Windows.Forms.RadioButton()
        Me.radio緊急訪問看護加算_精神科 = New System.Windows.Forms.RadioButton()
        Me.radio管理療養費_特例 = New System.Windows.Forms.RadioButton()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.line = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.btn医療_情報提供 = New System.Windows.Forms.Button()
        Me.Pnl管理療養費 = New System.Windows.Forms.Panel()
        Me.chk医療_特別管理加算_特例 = New System.Windows.Forms.CheckBox()
        Me.chk24時間対応体制加算 = New System.Windows.Forms.CheckBox()
        Me.pnl精神科重症患者支援管理連携加算 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rb精神科重症患者支援管理連携加算_なし = New System.Windows.Forms.RadioButton()
        Me.rb精神科重症患者支援管理連携加算_ロ = New System.Windows.Forms.RadioButton()
        Me.rb精神科重症患者支援管理連携加算_イ = New System.Windows.Forms.RadioButton()
        Me.chk看護介護職員連携強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_特別管理加算_重 = New System.Windows.Forms.CheckBox()
        Me.chk医療_特別管理加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_特別管理指導加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_退院時共同指導加算_月２回 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chk医療_退院支援指導加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_退院時共同指導加算 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chk医療_在宅患者連携指導加算 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chk管理療養費はすべて２回以上で算定 = New System.Windows.Forms.CheckBox()
        Me.btn医療_死亡の状況 = New System.Windows.Forms.Button()
        Me.pnl基本療養費 = New System.Windows.Forms.Panel()
        Me.cmb精神科複数回訪問加算_同一建物 = New System.Windows.Forms.ComboBox()
        Me.cmb複数名訪問看護加算_同一建物 = New System.Windows.Forms.ComboBox()
        Me.cmb難病等複数回訪問加算_同一建物 = New System.Windows.Forms.ComboBox()
        Me.cmb複数名訪問看護加算_回数 = New System.Windows.Forms.ComboBox()
        Me.chk精神科複数回訪問加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_複数名訪問看護加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_長時間訪問看護加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_延長時間加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療_難病複数回訪問加算 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl医療_サービス時間数 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.base医療 = New System.Windows.Forms.Panel()
        Me.gb機能強化型 = New System.Windows.Forms.GroupBox()
        Me.lbl機能強化型 = New System.Windows.Forms.Label()
        Me.rb機能強化型_3 = New System.Windows.Forms.RadioButton()
        Me.rb機能強化型_2 = New System.Windows.Forms.RadioButton()
        Me.rb機能強化型_1 = New System.Windows.Forms.RadioButton()
        Me.rb機能強化型_なし = New System.Windows.Forms.RadioButton()
        Me.btn詳細_緊急訪問加算_精神科 = New System.Windows.Forms.Button()
        Me.btn詳細_緊急訪問加算 = New System.Windows.Forms.Button()
        Me.gb提供事業所 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.cmb医療_資格者区分 = New FirstCareV5.cMyComboBox()
        Me.cmb医療_延長時間加算 = New FirstCareV5.cMyComboBox()
        Me.cmb医療_夜間早朝深夜加算 = New FirstCareV5.cMyComboBox()
        Me.cmb医療_複数名訪問_同行者区分 = New FirstCareV5.cMyComboBox()
        Me.cmb医療_療養費区分 = New FirstCareV5.cMyComboBox()
        Me.time医療_終了時間 = New FirstCareV5.MyTime()
        Me.time医療_開始時間 = New FirstCareV5.MyTime()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.line.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl管理療養費.SuspendLayout()
        Me.pnl精神科重症患者支援管理連携加算.SuspendLayout()
        Me.pnl基本療養費.SuspendLayout()
        Me.base医療.SuspendLayout()
        Me.gb機能強化型.SuspendLayout()
        Me.gb提供事業所.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'line_gray
        '
        Me.line_gray.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.line_gray.Location = New System.Drawing.Point(0, 0)
        Me.line_gray.Name = "line_gray"
        Me.line_gray.Size = New System.Drawing.Size(630, 1)
        Me.line_gray.TabIndex = 331
        Me.line_gray.TabStop = False
        '
        'line_white
        '
        Me.line_white.BackColor = System.Drawing.Color.White
        Me.line_white.Location = New System.Drawing.Point(0, 1)
        Me.line_white.Name = "line_white"
        Me.line_white.Size = New System.Drawing.Size(630, 1)
        Me.line_white.TabIndex = 332
        Me.line_white.TabStop = False
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.AutoSize = True
        Me.lblサービス種類タイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.lblサービス種類タイトル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(12, 6)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(98, 12)
        Me.lblサービス種類タイトル.TabIndex = 357
        Me.lblサービス種類タイトル.Text = "訪問看護サービス"
        Me.lblサービス種類タイトル.UseWaitCursor = True
        Me.lblサービス種類タイトル.Visible = False
        '
        'radio医療_情報提供療養費
        '
        Me.radio医療_情報提供療養費.AutoSize = True
        Me.radio医療_情報提供療養費.ForeColor = System.Drawing.Color.Green
        Me.radio医療_情報提供療養費.Location = New System.Drawing.Point(9, 4)
        Me.radio医療_情報提供療養費.Name = "radio医療_情報提供療養費"
        Me.radio医療_情報提供療養費.Size = New System.Drawing.Size(107, 16)
        Me.radio医療_情報提供療養費.TabIndex = 3
        Me.radio医療_情報提供療養費.TabStop = True
        Me.radio医療_情報提供療養費.Text = "情報提供療養費"
        Me.ToolTip1.SetToolTip(Me.radio医療_情報提供療養費, "実績画面で設定する項目")
        Me.radio医療_情報提供療養費.UseVisualStyleBackColor = True
        '
        'radio医療_ターミナルケア療養費
        '
        Me.radio医療_ターミナルケア療養費.AutoSize = True
        Me.radio医療_ターミナルケア療養費.ForeColor = System.Drawing.Color.Green
        Me.radio医療_ターミナルケア療養費.Location = New System.Drawing.Point(175, 4)
        Me.radio医療_ターミナルケア療養費.Name = "radio医療_ターミナルケア療養費"
        Me.radio医療_ターミナルケア療養費.Size = New System.Drawing.Size(122, 16)
        Me.radio医療_ターミナルケア療養費.TabIndex = 5
        Me.radio医療_ターミナルケア療養費.TabStop = True
        Me.radio医療_ターミナルケア療養費.Text = "ターミナルケア療養費"
        Me.ToolTip1.SetToolTip(Me.radio医療_ターミナルケア療養費, "実績画面で設定する項目")
        Me.radio医療_ターミナルケア療養費.UseVisualStyleBackColor = True
        '
        'chk医療_緊急訪問看護加算
        '
        Me.chk医療_緊急訪問看護加算.AutoSize = True
        Me.chk医療_緊急訪問看護加算.Location = New System.Drawing.Point(5, 123)
        Me.chk医療_緊急訪問看護加算.Name = "chk医療_緊急訪問看護加算"
        Me.chk医療_緊急訪問看護加算.Size = New System.Drawing.Size(120, 16)
        Me.chk医療_緊急訪問看護加算.TabIndex = 414
        Me.chk医療_緊急訪問看護加算.Text = "緊急訪問看護加算"
        Me.ToolTip1.SetToolTip(Me.chk医療_緊急訪問看護加算, "実績画面で入力する項目")
        Me.chk医療_緊急訪問看護加算.UseVisualStyleBackColor = True
        '
        'chk医療_在宅患者緊急時カンファレンス加算
        '
        Me.chk医療_在宅患者緊急時カンファレンス加算.AutoSize = True
        Me.chk医療_在宅患者緊急時カンファレンス加算.ForeColor = System.Drawing.Color.Green
        Me.chk医療_在宅患者緊急時カンファレンス加算.Location = New System.Drawing.Point(5, 112)
        Me.chk医療_在宅患者緊急時カンファレンス加算.Name = "chk医療_在宅患者緊急時カンファレンス加算"
        Me.chk医療_在宅患者緊急時カンファレンス加算.Size = New System.Drawing.Size(192, 16)
        Me.chk医療_在宅患者緊急時カンファレンス加算.TabIndex = 429
        Me.chk医療_在宅患者緊急時カンファレンス加算.Text = "在宅患者緊急時カンファレンス加算"
        Me.ToolTip1.SetToolTip(Me.chk医療_在宅患者緊急時カンファレンス加算, "実績画面で入力する項目")
        Me.chk医療_在宅患者緊急時カンファレンス加算.UseVisualStyleBackColor = True
        '
        'chk医療_乳幼児加算
        '
        Me.chk医療_乳幼児加算.AutoSize = True
        Me.chk医療_乳幼児加算.Location = New System.Drawing.Point(5, 148)
        Me.chk医療_乳幼児加算.Name = "chk医療_乳幼児加算"
        Me.chk医療_乳幼児加算.Size = New System.Drawing.Size(84, 16)
        Me.chk医療_乳幼児加算.TabIndex = 416
        Me.chk医療_乳幼児加算.Text = "乳幼児加算"
        Me.ToolTip1.SetToolTip(Me.chk医療_乳幼児加算, "利用者情報の生年月日より自動判定")
        Me.chk医療_乳幼児加算.UseVisualStyleBackColor = True
        '
        'radio退院支援指導加算
        '
        Me.radio退院支援指導加算.AutoSize = True
        Me.radio退院支援指導加算.ForeColor = System.Drawing.Color.Green
        Me.radio退院支援指導加算.Location = New System.Drawing.Point(377, 4)
        Me.radio退院支援指導加算.Name = "radio退院支援指導加算"
        Me.radio退院支援指導加算.Size = New System.Drawing.Size(119, 16)
        Me.radio退院支援指導加算.TabIndex = 436
        Me.radio退院支援指導加算.TabStop = True
        Me.radio退院支援指導加算.Text = "退院支援指導加算"
        Me.ToolTip1.SetToolTip(Me.radio退院支援指導加算, "実績画面で設定する項目")
        Me.radio退院支援指導加算.UseVisualStyleBackColor = True
        '
        'radio緊急訪問看護加算
        '
        Me.radio緊急訪問看護加算.AutoSize = True
        Me.radio緊急訪問看護加算.ForeColor = System.Drawing.Color.Black
        Me.radio緊急訪問看護加算.Location = New System.Drawing.Point(9, 25)
        Me.radio緊急訪問看護加算.Name = "radio緊急訪問看護加算"
        Me.radio緊急訪問看護加算.Size = New System.Drawing.Size(119, 16)
        Me.radio緊急訪問看護加算.TabIndex = 437
        Me.radio緊急訪問看護加算.TabStop = True
        Me.radio緊急訪問看護加算.Text = "緊急訪問看護加算"
        Me.ToolTip1.SetToolTip(Me.radio緊急訪問看護加算, "実績画面で設定する項目")
        Me.radio緊急訪問看護加算.UseVisualStyleBackColor = True
        '
        'radio緊急訪問看護加算_精神科
        '
        Me.radio緊急訪問看護加算_精神科.AutoSize = True
        Me.radio緊急訪問看護加算_精神科.ForeColor = System.Drawing.Color.Black
        Me.radio緊急訪問看護加算_精神科.Location = New System.Drawing.Point(175, 24)
        Me.radio緊急訪問看護加算_精神科.Name = "radio緊急訪問看護加算_精神科"
        Me.radio緊急訪問看護加算_精神科.Size = New System.Drawing.Size(155, 16)
        Me.radio緊急訪問看護加算_精神科.TabIndex = 440
        Me.radio緊急訪問看護加算_精神科.TabStop = True
        Me.radio緊急訪問看護加算_精神科.Text = "精神科緊急訪問看護加算"
        Me.ToolTip1.SetToolTip(Me.radio緊急訪問看護加算_精神科, "実績画面で設定する項目")
        Me.radio緊急訪問看護加算_精神科.UseVisualStyleBackColor = True
        '
        'radio管理療養費_特例
        '
        Me.radio管理療養費_特例.AutoSize = True
        Me.radio管理療養費_特例.ForeColor = System.Drawing.Color.Green
        Me.radio管理療養費_特例.Location = New System.Drawing.Point(377, 24)
        Me.radio管理療養費_特例.Name = "radio管理療養費_特例"
        Me.radio管理療養費_特例.Size = New System.Drawing.Size(119, 16)
        Me.radio管理療養費_特例.TabIndex = 441
        Me.radio管理療養費_特例.TabStop = True
        Me.radio管理療養費_特例.Text = "管理療養費（特例）"
        Me.ToolTip1.SetToolTip(Me.radio管理療養費_特例, "実績画面で設定する項目")
        Me.radio管理療養費_特例.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(410, 582)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(54, 19)
        Me.btn削除.TabIndex = 0
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'picタイトル
        '
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picタイトル.Location = New System.Drawing.Point(3, 3)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(651, 18)
        Me.picタイトル.TabIndex = 0
        Me.picタイトル.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(10, 572)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(197, 12)
        Me.lblMsg.TabIndex = 337
        Me.lblMsg.Text = "カレンダーから対象日を指定してください。"
        '
        'lbl単位数
        '
        Me.lbl単位数.AutoSize = True
        Me.lbl単位数.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl単位数.Location = New System.Drawing.Point(10, 589)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(217, 12)
        Me.lbl単位数.TabIndex = 334
        Me.lbl単位数.Text = "基本単位数 1,234単位×　2日= 2,468単位"
        '
        'line
        '
        Me.line.Controls.Add(Me.line_gray)
        Me.line.Controls.Add(Me.line_white)
        Me.line.Location = New System.Drawing.Point(15, 560)
        Me.line.Name = "line"
        Me.line.Size = New System.Drawing.Size(630, 2)
        Me.line.TabIndex = 333
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(490, 582)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 19)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(574, 582)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 19)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "ｷｬﾝｾﾙ"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'base背景
        '
        Me.base背景.BackColor = System.Drawing.Color.Gainsboro
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Location = New System.Drawing.Point(0, 0)
        Me.base背景.Name = "base背景"
        Me.base背景.Size = New System.Drawing.Size(657, 613)
        Me.base背景.TabIndex = 341
        Me.base背景.TabStop = False
        '
        'btn医療_情報提供
        '
        Me.btn医療_情報提供.Location = New System.Drawing.Point(127, 2)
        Me.btn医療_情報提供.Name = "btn医療_情報提供"
        Me.btn医療_情報提供.Size = New System.Drawing.Size(42, 20)
        Me.btn医療_情報提供.TabIndex = 4
        Me.btn医療_情報提供.Text = "詳細"
        Me.btn医療_情報提供.UseVisualStyleBackColor = True
        '
        'Pnl管理療養費
        '
        Me.Pnl管理療養費.BackColor = System.Drawing.Color.Gainsboro
        Me.Pnl管理療養費.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_特別管理加算_特例)
        Me.Pnl管理療養費.Controls.Add(Me.chk24時間対応体制加算)
        Me.Pnl管理療養費.Controls.Add(Me.pnl精神科重症患者支援管理連携加算)
        Me.Pnl管理療養費.Controls.Add(Me.chk看護介護職員連携強化加算)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_特別管理加算_重)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_特別管理加算)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_特別管理指導加算)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_退院時共同指導加算_月２回)
        Me.Pnl管理療養費.Controls.Add(Me.Label11)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_在宅患者緊急時カンファレンス加算)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_退院支援指導加算)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_退院時共同指導加算)
        Me.Pnl管理療養費.Controls.Add(Me.Label8)
        Me.Pnl管理療養費.Controls.Add(Me.chk医療_在宅患者連携指導加算)
        Me.Pnl管理療養費.Controls.Add(Me.Label9)
        Me.Pnl管理療養費.Location = New System.Drawing.Point(6, 302)
        Me.Pnl管理療養費.Name = "Pnl管理療養費"
        Me.Pnl管理療養費.Size = New System.Drawing.Size(481, 159)
        Me.Pnl管理療養費.TabIndex = 431
        '
        'chk医療_特別管理加算_特例
        '
        Me.chk医療_特別管理加算_特例.AutoSize = True
        Me.chk医療_特別管理加算_特例.ForeColor = System.Drawing.Color.Green
        Me.chk医療_特別管理加算_特例.Location = New System.Drawing.Point(314, 46)
        Me.chk医療_特別管理加算_特例.Name = "chk医療_特別管理加算_特例"
        Me.chk医療_特別管理加算_特例.Size = New System.Drawing.Size(132, 16)
        Me.chk医療_特別管理加算_特例.TabIndex = 441
        Me.chk医療_特別管理加算_特例.Text = "特別管理加算（特例）"
        Me.chk医療_特別管理加算_特例.UseVisualStyleBackColor = True
        '
        'chk24時間対応体制加算
        '
        Me.chk24時間対応体制加算.AutoSize = True
        Me.chk24時間対応体制加算.ForeColor = System.Drawing.Color.Green
        Me.chk24時間対応体制加算.Location = New System.Drawing.Point(5, 25)
        Me.chk24時間対応体制加算.Name = "chk24時間対応体制加算"
        Me.chk24時間対応体制加算.Size = New System.Drawing.Size(132, 16)
        Me.chk24時間対応体制加算.TabIndex = 440
        Me.chk24時間対応体制加算.Text = "24時間対応体制加算"
        Me.chk24時間対応体制加算.UseVisualStyleBackColor = True
        '
        'pnl精神科重症患者支援管理連携加算
        '
        Me.pnl精神科重症患者支援管理連携加算.Controls.Add(Me.Label2)
        Me.pnl精神科重症患者支援管理連携加算.Controls.Add(Me.rb精神科重症患者支援管理連携加算_なし)
        Me.pnl精神科重症患者支援管理連携加算.Controls.Add(Me.rb精神科重症患者支援管理連携加算_ロ)
        Me.pnl精神科重症患者支援管理連携加算.Controls.Add(Me.rb精神科重症患者支援管理連携加算_イ)
        Me.pnl精神科重症患者支援管理連携加算.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl精神科重症患者支援管理連携加算.Location = New System.Drawing.Point(4, 130)
        Me.pnl精神科重症患者支援管理連携加算.Name = "pnl精神科重症患者支援管理連携加算"
        Me.pnl精神科重症患者支援管理連携加算.Size = New System.Drawing.Size(346, 22)
        Me.pnl精神科重症患者支援管理連携加算.TabIndex = 439
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(4, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 12)
        Me.Label2.TabIndex = 437
        Me.Label2.Text = "精神科重症患者支援管理連携加算"
        '
        'rb精神科重症患者支援管理連携加算_なし
        '
        Me.rb精神科重症患者支援管理連携加算_なし.AutoSize = True
        Me.rb精神科重症患者支援管理連携加算_なし.Location = New System.Drawing.Point(203, 4)
        Me.rb精神科重症患者支援管理連携加算_なし.Name = "rb精神科重症患者支援管理連携加算_なし"
        Me.rb精神科重症患者支援管理連携加算_なし.Size = New System.Drawing.Size(47, 16)
        Me.rb精神科重症患者支援管理連携加算_なし.TabIndex = 2
        Me.rb精神科重症患者支援管理連携加算_なし.TabStop = True
        Me.rb精神科重症患者支援管理連携加算_なし.Tag = "1.なし"
        Me.rb精神科重症患者支援管理連携加算_なし.Text = "なし"
        Me.rb精神科重症患者支援管理連携加算_なし.UseVisualStyleBackColor = True
        '
        'rb精神科重症患者支援管理連携加算_ロ
        '
        Me.rb精神科重症患者支援管理連携加算_ロ.AutoSize = True
        Me.rb精神科重症患者支援管理連携加算_ロ.Location = New System.Drawing.Point(293, 4)
        Me.rb精神科重症患者支援管理連携加算_ロ.Name = "rb精神科重症患者支援管理連携加算_ロ"
        Me.rb精神科重症患者支援管理連携加算_ロ.Size = New System.Drawing.Size(35, 16)
        Me.rb精神科重症患者支援管理連携加算_ロ.TabIndex = 1
        Me.rb精神科重症患者支援管理連携加算_ロ.TabStop = True
        Me.rb精神科重症患者支援管理連携加算_ロ.Text = "ロ"
        Me.rb精神科重症患者支援管理連携加算_ロ.UseVisualStyleBackColor = True
        '
        'rb精神科重症患者支援管理連携加算_イ
        '
        Me.rb精神科重症患者支援管理連携加算_イ.AutoSize = True
        Me.rb精神科重症患者支援管理連携加算_イ.Location = New System.Drawing.Point(253, 4)
        Me.rb精神科重症患者支援管理連携加算_イ.Name = "rb精神科重症患者支援管理連携加算_イ"
        Me.rb精神科重症患者支援管理連携加算_イ.Size = New System.Drawing.Size(35, 16)
        Me.rb精神科重症患者支援管理連携加算_イ.TabIndex = 0
        Me.rb精神科重症患者支援管理連携加算_イ.TabStop = True
        Me.rb精神科重症患者支援管理連携加算_イ.Text = "イ"
        Me.rb精神科重症患者支援管理連携加算_イ.UseVisualStyleBackColor = True
        '
        'chk看護介護職員連携強化加算
        '
        Me.chk看護介護職員連携強化加算.AutoSize = True
        Me.chk看護介護職員連携強化加算.ForeColor = System.Drawing.Color.Green
        Me.chk看護介護職員連携強化加算.Location = New System.Drawing.Point(206, 68)
        Me.chk看護介護職員連携強化加算.Name = "chk看護介護職員連携強化加算"
        Me.chk看護介護職員連携強化加算.Size = New System.Drawing.Size(174, 16)
        Me.chk看護介護職員連携強化加算.TabIndex = 438
        Me.chk看護介護職員連携強化加算.Text = "看護・介護職員連携強化加算"
        Me.chk看護介護職員連携強化加算.UseVisualStyleBackColor = True
        '
        'chk医療_特別管理加算_重
        '
        Me.chk医療_特別管理加算_重.AutoSize = True
        Me.chk医療_特別管理加算_重.ForeColor = System.Drawing.Color.Green
        Me.chk医療_特別管理加算_重.Location = New System.Drawing.Point(141, 47)
        Me.chk医療_特別管理加算_重.Name = "chk医療_特別管理加算_重"
        Me.chk医療_特別管理加算_重.Size = New System.Drawing.Size(128, 16)
        Me.chk医療_特別管理加算_重.TabIndex = 434
        Me.chk医療_特別管理加算_重.Text = "重症度等の高い患者"
        Me.chk医療_特別管理加算_重.UseVisualStyleBackColor = True
        '
        'chk医療_特別管理加算
        '
        Me.chk医療_特別管理加算.AutoSize = True
        Me.chk医療_特別管理加算.ForeColor = System.Drawing.Color.Green
        Me.chk医療_特別管理加算.Location = New System.Drawing.Point(5, 47)
        Me.chk医療_特別管理加算.Name = "chk医療_特別管理加算"
        Me.chk医療_特別管理加算.Size = New System.Drawing.Size(96, 16)
        Me.chk医療_特別管理加算.TabIndex = 433
        Me.chk医療_特別管理加算.Text = "特別管理加算"
        Me.chk医療_特別管理加算.UseVisualStyleBackColor = True
        '
        'chk医療_特別管理指導加算
        '
        Me.chk医療_特別管理指導加算.AutoSize = True
        Me.chk医療_特別管理指導加算.ForeColor = System.Drawing.Color.Green
        Me.chk医療_特別管理指導加算.Location = New System.Drawing.Point(206, 90)
        Me.chk医療_特別管理指導加算.Name = "chk医療_特別管理指導加算"
        Me.chk医療_特別管理指導加算.Size = New System.Drawing.Size(120, 16)
        Me.chk医療_特別管理指導加算.TabIndex = 432
        Me.chk医療_特別管理指導加算.Text = "特別管理指導加算"
        Me.chk医療_特別管理指導加算.UseVisualStyleBackColor = True
        '
        'chk医療_退院時共同指導加算_月２回
        '
        Me.chk医療_退院時共同指導加算_月２回.AutoSize = True
        Me.chk医療_退院時共同指導加算_月２回.ForeColor = System.Drawing.Color.Green
        Me.chk医療_退院時共同指導加算_月２回.Location = New System.Drawing.Point(141, 90)
        Me.chk医療_退院時共同指導加算_月２回.Name = "chk医療_退院時共同指導加算_月２回"
        Me.chk医療_退院時共同指導加算_月２回.Size = New System.Drawing.Size(56, 16)
        Me.chk医療_退院時共同指導加算_月２回.TabIndex = 428
        Me.chk医療_退院時共同指導加算_月２回.Text = "月２回"
        Me.chk医療_退院時共同指導加算_月２回.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Gainsboro
        Me.Label11.ForeColor = System.Drawing.Color.Green
        Me.Label11.Location = New System.Drawing.Point(130, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 431
        Me.Label11.Text = "（　　　　　　　 ）"
        '
        'chk医療_退院支援指導加算
        '
        Me.chk医療_退院支援指導加算.AutoSize = True
        Me.chk医療_退院支援指導加算.ForeColor = System.Drawing.Color.Green
        Me.chk医療_退院支援指導加算.Location = New System.Drawing.Point(206, 112)
        Me.chk医療_退院支援指導加算.Name = "chk医療_退院支援指導加算"
        Me.chk医療_退院支援指導加算.Size = New System.Drawing.Size(120, 16)
        Me.chk医療_退院支援指導加算.TabIndex = 430
        Me.chk医療_退院支援指導加算.Text = "退院支援指導加算"
        Me.chk医療_退院支援指導加算.UseVisualStyleBackColor = True
        '
        'chk医療_退院時共同指導加算
        '
        Me.chk医療_退院時共同指導加算.AutoSize = True
        Me.chk医療_退院時共同指導加算.ForeColor = System.Drawing.Color.Green
        Me.chk医療_退院時共同指導加算.Location = New System.Drawing.Point(5, 90)
        Me.chk医療_退院時共同指導加算.Name = "chk医療_退院時共同指導加算"
        Me.chk医療_退院時共同指導加算.Size = New System.Drawing.Size(132, 16)
        Me.chk医療_退院時共同指導加算.TabIndex = 427
        Me.chk医療_退院時共同指導加算.Text = "退院時共同指導加算"
        Me.chk医療_退院時共同指導加算.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 12)
        Me.Label8.TabIndex = 355
        Me.Label8.Text = "管理療養費"
        '
        'chk医療_在宅患者連携指導加算
        '
        Me.chk医療_在宅患者連携指導加算.AutoSize = True
        Me.chk医療_在宅患者連携指導加算.ForeColor = System.Drawing.Color.Green
        Me.chk医療_在宅患者連携指導加算.Location = New System.Drawing.Point(5, 68)
        Me.chk医療_在宅患者連携指導加算.Name = "chk医療_在宅患者連携指導加算"
        Me.chk医療_在宅患者連携指導加算.Size = New System.Drawing.Size(144, 16)
        Me.chk医療_在宅患者連携指導加算.TabIndex = 3
        Me.chk医療_在宅患者連携指導加算.Text = "在宅患者連携指導加算"
        Me.chk医療_在宅患者連携指導加算.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Gainsboro
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(129, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(153, 12)
        Me.Label9.TabIndex = 425
        Me.Label9.Text = "（　　　　　　　　　　　　　　　　　）"
        '
        'chk管理療養費はすべて２回以上で算定
        '
        Me.chk管理療養費はすべて２回以上で算定.AutoSize = True
        Me.chk管理療養費はすべて２回以上で算定.BackColor = System.Drawing.Color.Gainsboro
        Me.chk管理療養費はすべて２回以上で算定.ForeColor = System.Drawing.Color.Black
        Me.chk管理療養費はすべて２回以上で算定.Location = New System.Drawing.Point(12, 497)
        Me.chk管理療養費はすべて２回以上で算定.Name = "chk管理療養費はすべて２回以上で算定"
        Me.chk管理療養費はすべて２回以上で算定.Size = New System.Drawing.Size(201, 16)
        Me.chk管理療養費はすべて２回以上で算定.TabIndex = 435
        Me.chk管理療養費はすべて２回以上で算定.Text = "管理療養費はすべて２回以上で算定"
        Me.chk管理療養費はすべて２回以上で算定.UseVisualStyleBackColor = False
        '
        'btn医療_死亡の状況
        '
        Me.btn医療_死亡の状況.Location = New System.Drawing.Point(327, 2)
        Me.btn医療_死亡の状況.Name = "btn医療_死亡の状況"
        Me.btn医療_死亡の状況.Size = New System.Drawing.Size(42, 20)
        Me.btn医療_死亡の状況.TabIndex = 6
        Me.btn医療_死亡の状況.Text = "詳細"
        Me.btn医療_死亡の状況.UseVisualStyleBackColor = True
        '
        'pnl基本療養費
        '
        Me.pnl基本療養費.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl基本療養費.Controls.Add(Me.cmb精神科複数回訪問加算_同一建物)
        Me.pnl基本療養費.Controls.Add(Me.cmb複数名訪問看護加算_同一建物)
        Me.pnl基本療養費.Controls.Add(Me.cmb難病等複数回訪問加算_同一建物)
        Me.pnl基本療養費.Controls.Add(Me.cmb複数名訪問看護加算_回数)
        Me.pnl基本療養費.Controls.Add(Me.chk精神科複数回訪問加算)
        Me.pnl基本療養費.Controls.Add(Me.cmb医療_資格者区分)
        Me.pnl基本療養費.Controls.Add(Me.cmb医療_延長時間加算)
        Me.pnl基本療養費.Controls.Add(Me.cmb医療_夜間早朝深夜加算)
        Me.pnl基本療養費.Controls.Add(Me.cmb医療_複数名訪問_同行者区分)
        Me.pnl基本療養費.Controls.Add(Me.chk医療_乳幼児加算)
        Me.pnl基本療養費.Controls.Add(Me.chk医療_複数名訪問看護加算)
        Me.pnl基本療養費.Controls.Add(Me.chk医療_長時間訪問看護加算)
        Me.pnl基本療養費.Controls.Add(Me.chk医療_緊急訪問看護加算)
        Me.pnl基本療養費.Controls.Add(Me.chk医療_延長時間加算)
        Me.pnl基本療養費.Controls.Add(Me.chk医療_難病複数回訪問加算)
        Me.pnl基本療養費.Controls.Add(Me.cmb医療_療養費区分)
        Me.pnl基本療養費.Controls.Add(Me.Label15)
        Me.pnl基本療養費.Controls.Add(Me.Label14)
        Me.pnl基本療養費.Controls.Add(Me.Label7)
        Me.pnl基本療養費.Controls.Add(Me.Label10)
        Me.pnl基本療養費.Controls.Add(Me.lbl医療_サービス時間数)
        Me.pnl基本療養費.Controls.Add(Me.Label13)
        Me.pnl基本療養費.Controls.Add(Me.time医療_終了時間)
        Me.pnl基本療養費.Controls.Add(Me.time医療_開始時間)
        Me.pnl基本療養費.Location = New System.Drawing.Point(6, 44)
        Me.pnl基本療養費.Name = "pnl基本療養費"
        Me.pnl基本療養費.Size = New System.Drawing.Size(481, 252)
        Me.pnl基本療養費.TabIndex = 407
        '
        'cmb精神科複数回訪問加算_同一建物
        '
        Me.cmb精神科複数回訪問加算_同一建物.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb精神科複数回訪問加算_同一建物.FormattingEnabled = True
        Me.cmb精神科複数回訪問加算_同一建物.Location = New System.Drawing.Point(150, 224)
        Me.cmb精神科複数回訪問加算_同一建物.Name = "cmb精神科複数回訪問加算_同一建物"
        Me.cmb精神科複数回訪問加算_同一建物.Size = New System.Drawing.Size(148, 20)
        Me.cmb精神科複数回訪問加算_同一建物.TabIndex = 431
        '
        'cmb複数名訪問看護加算_同一建物
        '
        Me.cmb複数名訪問看護加算_同一建物.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb複数名訪問看護加算_同一建物.FormattingEnabled = True
        Me.cmb複数名訪問看護加算_同一建物.Location = New System.Drawing.Point(236, 196)
        Me.cmb複数名訪問看護加算_同一建物.Name = "cmb複数名訪問看護加算_同一建物"
        Me.cmb複数名訪問看護加算_同一建物.Size = New System.Drawing.Size(148, 20)
        Me.cmb複数名訪問看護加算_同一建物.TabIndex = 421
        '
        'cmb難病等複数回訪問加算_同一建物
        '
        Me.cmb難病等複数回訪問加算_同一建物.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb難病等複数回訪問加算_同一建物.FormattingEnabled = True
        Me.cmb難病等複数回訪問加算_同一建物.Location = New System.Drawing.Point(150, 97)
        Me.cmb難病等複数回訪問加算_同一建物.Name = "cmb難病等複数回訪問加算_同一建物"
        Me.cmb難病等複数回訪問加算_同一建物.Size = New System.Drawing.Size(148, 20)
        Me.cmb難病等複数回訪問加算_同一建物.TabIndex = 431
        '
        'cmb複数名訪問看護加算_回数
        '
        Me.cmb複数名訪問看護加算_回数.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb複数名訪問看護加算_回数.FormattingEnabled = True
        Me.cmb複数名訪問看護加算_回数.Location = New System.Drawing.Point(150, 196)
        Me.cmb複数名訪問看護加算_回数.Name = "cmb複数名訪問看護加算_回数"
        Me.cmb複数名訪問看護加算_回数.Size = New System.Drawing.Size(82, 20)
        Me.cmb複数名訪問看護加算_回数.TabIndex = 420
        '
        'chk精神科複数回訪問加算
        '
        Me.chk精神科複数回訪問加算.AutoSize = True
        Me.chk精神科複数回訪問加算.Location = New System.Drawing.Point(5, 226)
        Me.chk精神科複数回訪問加算.Name = "chk精神科複数回訪問加算"
        Me.chk精神科複数回訪問加算.Size = New System.Drawing.Size(144, 16)
        Me.chk精神科複数回訪問加算.TabIndex = 422
        Me.chk精神科複数回訪問加算.Text = "精神科複数回訪問加算"
        Me.chk精神科複数回訪問加算.UseVisualStyleBackColor = True
        '
        'chk医療_複数名訪問看護加算
        '
        Me.chk医療_複数名訪問看護加算.AutoSize = True
        Me.chk医療_複数名訪問看護加算.Location = New System.Drawing.Point(5, 173)
        Me.chk医療_複数名訪問看護加算.Name = "chk医療_複数名訪問看護加算"
        Me.chk医療_複数名訪問看護加算.Size = New System.Drawing.Size(132, 16)
        Me.chk医療_複数名訪問看護加算.TabIndex = 418
        Me.chk医療_複数名訪問看護加算.Text = "複数名訪問看護加算"
        Me.chk医療_複数名訪問看護加算.UseVisualStyleBackColor = True
        '
        'chk医療_長時間訪問看護加算
        '
        Me.chk医療_長時間訪問看護加算.AutoSize = True
        Me.chk医療_長時間訪問看護加算.Location = New System.Drawing.Point(150, 148)
        Me.chk医療_長時間訪問看護加算.Name = "chk医療_長時間訪問看護加算"
        Me.chk医療_長時間訪問看護加算.Size = New System.Drawing.Size(132, 16)
        Me.chk医療_長時間訪問看護加算.TabIndex = 417
        Me.chk医療_長時間訪問看護加算.Text = "長時間訪問看護加算"
        Me.chk医療_長時間訪問看護加算.UseVisualStyleBackColor = True
        '
        'chk医療_延長時間加算
        '
        Me.chk医療_延長時間加算.AutoSize = True
        Me.chk医療_延長時間加算.Location = New System.Drawing.Point(150, 123)
        Me.chk医療_延長時間加算.Name = "chk医療_延長時間加算"
        Me.chk医療_延長時間加算.Size = New System.Drawing.Size(96, 16)
        Me.chk医療_延長時間加算.TabIndex = 415
        Me.chk医療_延長時間加算.Text = "延長時間加算"
        Me.chk医療_延長時間加算.UseVisualStyleBackColor = True
        '
        'chk医療_難病複数回訪問加算
        '
        Me.chk医療_難病複数回訪問加算.AutoSize = True
        Me.chk医療_難病複数回訪問加算.Location = New System.Drawing.Point(5, 99)
        Me.chk医療_難病複数回訪問加算.Name = "chk医療_難病複数回訪問加算"
        Me.chk医療_難病複数回訪問加算.Size = New System.Drawing.Size(144, 16)
        Me.chk医療_難病複数回訪問加算.TabIndex = 412
        Me.chk医療_難病複数回訪問加算.Text = "難病等複数回訪問加算"
        Me.chk医療_難病複数回訪問加算.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.Location = New System.Drawing.Point(3, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 410
        Me.Label15.Text = "療養費区分"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 12)
        Me.Label14.TabIndex = 409
        Me.Label14.Text = "基本療養費"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.Location = New System.Drawing.Point(3, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 408
        Me.Label7.Text = "資格者区分"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Gainsboro
        Me.Label10.Location = New System.Drawing.Point(4, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 396
        Me.Label10.Text = "提供時間"
        '
        'lbl医療_サービス時間数
        '
        Me.lbl医療_サービス時間数.AutoSize = True
        Me.lbl医療_サービス時間数.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl医療_サービス時間数.Location = New System.Drawing.Point(168, 74)
        Me.lbl医療_サービス時間数.Name = "lbl医療_サービス時間数"
        Me.lbl医療_サービス時間数.Size = New System.Drawing.Size(77, 12)
        Me.lbl医療_サービス時間数.TabIndex = 398
        Me.lbl医療_サービス時間数.Text = "【　　　分未満】"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Gainsboro
        Me.Label13.Location = New System.Drawing.Point(108, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 397
        Me.Label13.Text = "～"
        '
        'base医療
        '
        Me.base医療.BackColor = System.Drawing.Color.Gainsboro
        Me.base医療.Controls.Add(Me.radio管理療養費_特例)
        Me.base医療.Controls.Add(Me.gb機能強化型)
        Me.base医療.Controls.Add(Me.btn詳細_緊急訪問加算_精神科)
        Me.base医療.Controls.Add(Me.radio緊急訪問看護加算_精神科)
        Me.base医療.Controls.Add(Me.btn詳細_緊急訪問加算)
        Me.base医療.Controls.Add(Me.radio緊急訪問看護加算)
        Me.base医療.Controls.Add(Me.radio退院支援指導加算)
        Me.base医療.Controls.Add(Me.chk管理療養費はすべて２回以上で算定)
        Me.base医療.Controls.Add(Me.pnl基本療養費)
        Me.base医療.Controls.Add(Me.btn医療_死亡の状況)
        Me.base医療.Controls.Add(Me.radio医療_ターミナルケア療養費)
        Me.base医療.Controls.Add(Me.Pnl管理療養費)
        Me.base医療.Controls.Add(Me.radio医療_情報提供療養費)
        Me.base医療.Controls.Add(Me.btn医療_情報提供)
        Me.base医療.Location = New System.Drawing.Point(158, 22)
        Me.base医療.Name = "base医療"
        Me.base医療.Size = New System.Drawing.Size(497, 521)
        Me.base医療.TabIndex = 396
        '
        'gb機能強化型
        '
        Me.gb機能強化型.BackColor = System.Drawing.Color.Gainsboro
        Me.gb機能強化型.Controls.Add(Me.lbl機能強化型)
        Me.gb機能強化型.Controls.Add(Me.rb機能強化型_3)
        Me.gb機能強化型.Controls.Add(Me.rb機能強化型_2)
        Me.gb機能強化型.Controls.Add(Me.rb機能強化型_1)
        Me.gb機能強化型.Controls.Add(Me.rb機能強化型_なし)
        Me.gb機能強化型.Location = New System.Drawing.Point(6, 469)
        Me.gb機能強化型.Name = "gb機能強化型"
        Me.gb機能強化型.Size = New System.Drawing.Size(468, 20)
        Me.gb機能強化型.TabIndex = 442
        Me.gb機能強化型.TabStop = False
        '
        'lbl機能強化型
        '
        Me.lbl機能強化型.AutoSize = True
        Me.lbl機能強化型.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl機能強化型.Location = New System.Drawing.Point(20, 4)
        Me.lbl機能強化型.Name = "lbl機能強化型"
        Me.lbl機能強化型.Size = New System.Drawing.Size(65, 12)
        Me.lbl機能強化型.TabIndex = 443
        Me.lbl機能強化型.Text = "機能強化型"
        '
        'rb機能強化型_3
        '
        Me.rb機能強化型_3.AutoSize = True
        Me.rb機能強化型_3.Location = New System.Drawing.Point(365, 2)
        Me.rb機能強化型_3.Name = "rb機能強化型_3"
        Me.rb機能強化型_3.Size = New System.Drawing.Size(89, 16)
        Me.rb機能強化型_3.TabIndex = 3
        Me.rb機能強化型_3.TabStop = True
        Me.rb機能強化型_3.Tag = "4.機能強化型3"
        Me.rb機能強化型_3.Text = "機能強化型3"
        Me.rb機能強化型_3.UseVisualStyleBackColor = True
        '
        'rb機能強化型_2
        '
        Me.rb機能強化型_2.AutoSize = True
        Me.rb機能強化型_2.Location = New System.Drawing.Point(257, 2)
        Me.rb機能強化型_2.Name = "rb機能強化型_2"
        Me.rb機能強化型_2.Size = New System.Drawing.Size(89, 16)
        Me.rb機能強化型_2.TabIndex = 2
        Me.rb機能強化型_2.TabStop = True
        Me.rb機能強化型_2.Tag = "3.機能強化型2"
        Me.rb機能強化型_2.Text = "機能強化型2"
        Me.rb機能強化型_2.UseVisualStyleBackColor = True
        '
        'rb機能強化型_1
        '
        Me.rb機能強化型_1.AutoSize = True
        Me.rb機能強化型_1.Location = New System.Drawing.Point(155, 2)
        Me.rb機能強化型_1.Name = "rb機能強化型_1"
        Me.rb機能強化型_1.Size = New System.Drawing.Size(89, 16)
        Me.rb機能強化型_1.TabIndex = 1
        Me.rb機能強化型_1.TabStop = True
        Me.rb機能強化型_1.Tag = "2.機能強化型1"
        Me.rb機能強化型_1.Text = "機能強化型1"
        Me.rb機能強化型_1.UseVisualStyleBackColor = True
        '
        'rb機能強化型_なし
        '
        Me.rb機能強化型_なし.AutoSize = True
        Me.rb機能強化型_なし.Location = New System.Drawing.Point(94, 2)
        Me.rb機能強化型_なし.Name = "rb機能強化型_なし"
        Me.rb機能強化型_なし.Size = New System.Drawing.Size(42, 16)
        Me.rb機能強化型_なし.TabIndex = 0
        Me.rb機能強化型_なし.TabStop = True
        Me.rb機能強化型_なし.Tag = "1.なし"
        Me.rb機能強化型_なし.Text = "なし"
        Me.rb機能強化型_なし.UseVisualStyleBackColor = True
        '
        'btn詳細_緊急訪問加算_精神科
        '
        Me.btn詳細_緊急訪問加算_精神科.Location = New System.Drawing.Point(327, 22)
        Me.btn詳細_緊急訪問加算_精神科.Name = "btn詳細_緊急訪問加算_精神科"
        Me.btn詳細_緊急訪問加算_精神科.Size = New System.Drawing.Size(42, 20)
        Me.btn詳細_緊急訪問加算_精神科.TabIndex = 441
        Me.btn詳細_緊急訪問加算_精神科.Text = "詳細"
        Me.btn詳細_緊急訪問加算_精神科.UseVisualStyleBackColor = True
        '
        'btn詳細_緊急訪問加算
        '
        Me.btn詳細_緊急訪問加算.Location = New System.Drawing.Point(127, 23)
        Me.btn詳細_緊急訪問加算.Name = "btn詳細_緊急訪問加算"
        Me.btn詳細_緊急訪問加算.Size = New System.Drawing.Size(42, 20)
        Me.btn詳細_緊急訪問加算.TabIndex = 439
        Me.btn詳細_緊急訪問加算.Text = "詳細"
        Me.btn詳細_緊急訪問加算.UseVisualStyleBackColor = True
        '
        'gb提供事業所
        '
        Me.gb提供事業所.BackColor = System.Drawing.Color.Gainsboro
        Me.gb提供事業所.Controls.Add(Me.Panel1)
        Me.gb提供事業所.Location = New System.Drawing.Point(3, 6)
        Me.gb提供事業所.Name = "gb提供事業所"
        Me.gb提供事業所.Size = New System.Drawing.Size(340, 40)
        Me.gb提供事業所.TabIndex = 405
        Me.gb提供事業所.TabStop = False
        Me.gb提供事業所.Text = "提供事業所名称"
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
        'cmb医療_資格者区分
        '
        Me.cmb医療_資格者区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb医療_資格者区分.FormattingEnabled = True
        Me.cmb医療_資格者区分.Items.AddRange(New Object() {"", "正看護師等", "准看護師", "がん緩和ケア専門看護師", "褥瘡ケア専門看護師"})
        Me.cmb医療_資格者区分.Location = New System.Drawing.Point(69, 45)
        Me.cmb医療_資格者区分.Name = "cmb医療_資格者区分"
        Me.cmb医療_資格者区分.Size = New System.Drawing.Size(229, 20)
        Me.cmb医療_資格者区分.TabIndex = 425
        '
        'cmb医療_延長時間加算
        '
        Me.cmb医療_延長時間加算.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb医療_延長時間加算.FormattingEnabled = True
        Me.cmb医療_延長時間加算.Items.AddRange(New Object() {"", "1時間", "2時間", "3時間", "4時間", "5時間"})
        Me.cmb医療_延長時間加算.Location = New System.Drawing.Point(252, 121)
        Me.cmb医療_延長時間加算.Name = "cmb医療_延長時間加算"
        Me.cmb医療_延長時間加算.Size = New System.Drawing.Size(82, 20)
        Me.cmb医療_延長時間加算.TabIndex = 424
        '
        'cmb医療_夜間早朝深夜加算
        '
        Me.cmb医療_夜間早朝深夜加算.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb医療_夜間早朝深夜加算.FormattingEnabled = True
        Me.cmb医療_夜間早朝深夜加算.Items.AddRange(New Object() {"", "夜間・早朝", "深夜"})
        Me.cmb医療_夜間早朝深夜加算.Location = New System.Drawing.Point(252, 69)
        Me.cmb医療_夜間早朝深夜加算.Name = "cmb医療_夜間早朝深夜加算"
        Me.cmb医療_夜間早朝深夜加算.Size = New System.Drawing.Size(82, 20)
        Me.cmb医療_夜間早朝深夜加算.TabIndex = 424
        '
        'cmb医療_複数名訪問_同行者区分
        '
        Me.cmb医療_複数名訪問_同行者区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb医療_複数名訪問_同行者区分.FormattingEnabled = True
        Me.cmb医療_複数名訪問_同行者区分.Items.AddRange(New Object() {"", "正看護師等", "准看護師", "看護補助者", "精神保険福祉士"})
        Me.cmb医療_複数名訪問_同行者区分.Location = New System.Drawing.Point(150, 171)
        Me.cmb医療_複数名訪問_同行者区分.Name = "cmb医療_複数名訪問_同行者区分"
        Me.cmb医療_複数名訪問_同行者区分.Size = New System.Drawing.Size(184, 20)
        Me.cmb医療_複数名訪問_同行者区分.TabIndex = 419
        '
        'cmb医療_療養費区分
        '
        Me.cmb医療_療養費区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb医療_療養費区分.FormattingEnabled = True
        Me.cmb医療_療養費区分.Items.AddRange(New Object() {"", "基本療養費（Ⅰ）", "基本療養費（Ⅱ）", "基本療養費（Ⅲ）", "精神基本療養費（Ⅰ）", "精神基本療養費（Ⅱ）", "精神基本療養費（Ⅲ）", "精神基本療養費（Ⅳ）"})
        Me.cmb医療_療養費区分.Location = New System.Drawing.Point(69, 20)
        Me.cmb医療_療養費区分.Name = "cmb医療_療養費区分"
        Me.cmb医療_療養費区分.Size = New System.Drawing.Size(229, 20)
        Me.cmb医療_療養費区分.TabIndex = 411
        '
        'time医療_終了時間
        '
        Me.time医療_終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time医療_終了時間.Location = New System.Drawing.Point(127, 70)
        Me.time医療_終了時間.Name = "time医療_終了時間"
        Me.time医療_終了時間.Size = New System.Drawing.Size(40, 19)
        Me.time医療_終了時間.TabIndex = 2
        '
        'time医療_開始時間
        '
        Me.time医療_開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time医療_開始時間.Location = New System.Drawing.Point(69, 70)
        Me.time医療_開始時間.Name = "time医療_開始時間"
        Me.time医療_開始時間.Size = New System.Drawing.Size(40, 19)
        Me.time医療_開始時間.TabIndex = 1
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
        Me.dateカレンダー.Location = New System.Drawing.Point(5, 50)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(150, 150)
        Me.dateカレンダー.TabIndex = 396
        Me.dateカレンダー.Visible = False
        '
        'f吹き出し_03_医療訪問看護
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(657, 613)
        Me.Controls.Add(Me.base医療)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.line)
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.base背景)
        Me.Controls.Add(Me.gb提供事業所)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_03_医療訪問看護"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f吹き出し_13_訪問看護"
        Me.TopMost = True
        CType(Me.line_gray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.line_white, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.line.ResumeLayout(False)
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl管理療養費.ResumeLayout(False)
        Me.Pnl管理療養費.PerformLayout()
        Me.pnl精神科重症患者支援管理連携加算.ResumeLayout(False)
        Me.pnl精神科重症患者支援管理連携加算.PerformLayout()
        Me.pnl基本療養費.ResumeLayout(False)
        Me.pnl基本療養費.PerformLayout()
        Me.base医療.ResumeLayout(False)
        Me.base医療.PerformLayout()
        Me.gb機能強化型.ResumeLayout(False)
        Me.gb機能強化型.PerformLayout()
        Me.gb提供事業所.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents line_gray As System.Windows.Forms.PictureBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents btn医療_情報提供 As System.Windows.Forms.Button
    Friend WithEvents radio医療_情報提供療養費 As System.Windows.Forms.RadioButton
    Friend WithEvents chk医療_特別管理指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_退院時共同指導加算_月２回 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chk医療_在宅患者緊急時カンファレンス加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_退院支援指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_退院時共同指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chk医療_在宅患者連携指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents radio医療_ターミナルケア療養費 As System.Windows.Forms.RadioButton
    Friend WithEvents btn医療_死亡の状況 As System.Windows.Forms.Button
    Friend WithEvents cmb医療_夜間早朝深夜加算 As FirstCareV5.cMyComboBox
    Friend WithEvents cmb医療_複数名訪問_同行者区分 As FirstCareV5.cMyComboBox
    Friend WithEvents chk医療_乳幼児加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_複数名訪問看護加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_長時間訪問看護加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_緊急訪問看護加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_延長時間加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_難病複数回訪問加算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb医療_療養費区分 As FirstCareV5.cMyComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl医療_サービス時間数 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents time医療_終了時間 As FirstCareV5.MyTime
    Friend WithEvents time医療_開始時間 As FirstCareV5.MyTime
    Friend WithEvents cmb医療_資格者区分 As FirstCareV5.cMyComboBox
    Friend WithEvents cmb医療_延長時間加算 As FirstCareV5.cMyComboBox
    Friend WithEvents chk医療_特別管理加算_重 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療_特別管理加算 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Public WithEvents base背景 As System.Windows.Forms.PictureBox
    Public WithEvents Pnl管理療養費 As System.Windows.Forms.Panel
    Public WithEvents pnl基本療養費 As System.Windows.Forms.Panel
    Public WithEvents lblMsg As System.Windows.Forms.Label
    Public WithEvents lbl単位数 As System.Windows.Forms.Label
    Public WithEvents base医療 As System.Windows.Forms.Panel
    Public WithEvents gb提供事業所 As System.Windows.Forms.GroupBox
    Public WithEvents btn削除 As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Protected WithEvents line As System.Windows.Forms.Panel
    Friend WithEvents line_white As System.Windows.Forms.PictureBox
    Public WithEvents chk管理療養費はすべて２回以上で算定 As System.Windows.Forms.CheckBox
    Friend WithEvents radio退院支援指導加算 As System.Windows.Forms.RadioButton
    Friend WithEvents radio緊急訪問看護加算 As System.Windows.Forms.RadioButton
    Friend WithEvents btn詳細_緊急訪問加算 As System.Windows.Forms.Button
    Friend WithEvents btn詳細_緊急訪問加算_精神科 As System.Windows.Forms.Button
    Friend WithEvents radio緊急訪問看護加算_精神科 As System.Windows.Forms.RadioButton
    Friend WithEvents gb機能強化型 As System.Windows.Forms.GroupBox
    Friend WithEvents rb機能強化型_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb機能強化型_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb機能強化型_なし As System.Windows.Forms.RadioButton
    Friend WithEvents chk精神科複数回訪問加算 As CheckBox
    Friend WithEvents cmb複数名訪問看護加算_回数 As ComboBox
    Friend WithEvents chk看護介護職員連携強化加算 As CheckBox
    Friend WithEvents pnl精神科重症患者支援管理連携加算 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents rb精神科重症患者支援管理連携加算_なし As RadioButton
    Friend WithEvents rb精神科重症患者支援管理連携加算_ロ As RadioButton
    Friend WithEvents rb精神科重症患者支援管理連携加算_イ As RadioButton
    Friend WithEvents chk24時間対応体制加算 As CheckBox
    Friend WithEvents rb機能強化型_3 As RadioButton
    Friend WithEvents cmb難病等複数回訪問加算_同一建物 As ComboBox
    Friend WithEvents cmb精神科複数回訪問加算_同一建物 As ComboBox
    Friend WithEvents cmb複数名訪問看護加算_同一建物 As ComboBox
    Friend WithEvents lbl機能強化型 As Label
    Friend WithEvents radio管理療養費_特例 As RadioButton
    Friend WithEvents chk医療_特別管理加算_特例 As CheckBox
End Class
