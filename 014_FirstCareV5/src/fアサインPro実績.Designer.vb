<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fアサインPro実績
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
        Dim dgv基準_訪問実績_対象利用者DataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.zBase列ヘッダ = New System.Windows.Forms.Panel()
        Me.lbl基準年月 = New System.Windows.Forms.Label()
        Me.view実績_訪問実績リスト = New System.Windows.Forms.DataGridView()
        Me.利用者名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.月日 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファーストケア実績_開始終了時間 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファーストケア実績_サービス種類 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファーストケア実績_サービスコード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファーストケア実績_介護保険サービス名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファーストケア実績_編集 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ファーストケア実績_確認 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.アサインPro訪問実績_開始終了時間 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問実績_サービス種類 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問実績_担当職員1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問実績_担当職員2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問実績_担当職員3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問実績_担当職員4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.実績差分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.実績更新キー = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.利用者キー = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.サービス開始日時 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.サービス終了日時 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.メイン更新キー = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.予定外追加フラグ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問実績_詳細 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.アサインPro訪問実績_サービスコード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.担当者ID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.担当者ID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.担当者ID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.担当者ID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_更新キー = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.アサインPro訪問予定_開始終了時間 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.chk実績差分有りのみ表示 = New System.Windows.Forms.CheckBox()
        Me.chk無効表示 = New System.Windows.Forms.CheckBox()
        Me.lbl対象日 = New System.Windows.Forms.Label()
        Me.zBaseフッタ = New System.Windows.Forms.Panel()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.lbl編集説明 = New System.Windows.Forms.Label()
        Me.btnダウンロード = New System.Windows.Forms.Button()
        Me.btn一括確認 = New System.Windows.Forms.Button()
        Me.btn一括解除 = New System.Windows.Forms.Button()
        Me.lbl担当者_支援事業者 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.chkアサインPro訪問実績のみ表示 = New System.Windows.Forms.CheckBox()
        Me.chk担当職員表示 = New System.Windows.Forms.CheckBox()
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
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.btn日付別設定_全利用者 = New FirstCareV5.MyButton()
        Me.btn利用者別設定_基準年月 = New FirstCareV5.MyButton()
        Me.date対象年月日 = New FirstCareV5.MyDate()
        Me.MyBtn今日へ = New FirstCareV5.MyImageボタン()
        Me.MyBtn翌日へ = New FirstCareV5.MyImageボタン()
        Me.MyBtn前日へ = New FirstCareV5.MyImageボタン()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn種類_99 = New FirstCareV5.MyButton()
        Me.btn種類_13 = New FirstCareV5.MyButton()
        Me.btn種類_11 = New FirstCareV5.MyButton()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl加算説明 = New System.Windows.Forms.Label()
        Me.lbl補足 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.view実績_訪問実績リスト, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zBaseフッタ.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_5_実績
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'zBase列ヘッダ
        '
        Me.zBase列ヘッダ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zBase列ヘッダ.Location = New System.Drawing.Point(28, 140)
        Me.zBase列ヘッダ.Name = "zBase列ヘッダ"
        Me.zBase列ヘッダ.Size = New System.Drawing.Size(934, 43)
        Me.zBase列ヘッダ.TabIndex = 14
        '
        'lbl基準年月
        '
        Me.lbl基準年月.AutoSize = True
        Me.lbl基準年月.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.lbl基準年月.Location = New System.Drawing.Point(416, 70)
        Me.lbl基準年月.Name = "lbl基準年月"
        Me.lbl基準年月.Size = New System.Drawing.Size(53, 12)
        Me.lbl基準年月.TabIndex = 415
        Me.lbl基準年月.Text = "基準年月"
        '
        'view実績_訪問実績リスト
        '
        Me.view実績_訪問実績リスト.AllowUserToAddRows = False
        Me.view実績_訪問実績リスト.AllowUserToDeleteRows = False
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.BackColor = System.Drawing.SystemColors.Control
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dgv基準_訪問実績_対象利用者DataGridViewCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.view実績_訪問実績リスト.ColumnHeadersDefaultCellStyle = dgv基準_訪問実績_対象利用者DataGridViewCellStyle
        Me.view実績_訪問実績リスト.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.view実績_訪問実績リスト.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.利用者名, Me.月日, Me.ファーストケア実績_開始終了時間, Me.ファーストケア実績_サービス種類, Me.ファーストケア実績_サービスコード, Me.ファーストケア実績_介護保険サービス名称, Me.ファーストケア実績_編集, Me.ファーストケア実績_確認, Me.アサインPro訪問実績_開始終了時間, Me.アサインPro訪問実績_サービス種類, Me.アサインPro訪問実績_担当職員1, Me.アサインPro訪問実績_担当職員2, Me.アサインPro訪問実績_担当職員3, Me.アサインPro訪問実績_担当職員4, Me.実績差分, Me.実績更新キー, Me.利用者キー, Me.サービス開始日時, Me.サービス終了日時, Me.メイン更新キー, Me.予定外追加フラグ, Me.アサインPro訪問実績_詳細, Me.アサインPro訪問実績_サービスコード, Me.担当者ID1, Me.担当者ID2, Me.担当者ID3, Me.担当者ID4, Me.AP_更新キー, Me.アサインPro訪問予定_開始終了時間})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.view実績_訪問実績リスト.DefaultCellStyle = DataGridViewCellStyle30
        Me.view実績_訪問実績リスト.Location = New System.Drawing.Point(28, 183)
        Me.view実績_訪問実績リスト.Name = "view実績_訪問実績リスト"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.view実績_訪問実績リスト.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.view実績_訪問実績リスト.RowHeadersVisible = False
        Me.view実績_訪問実績リスト.RowTemplate.Height = 21
        Me.view実績_訪問実績リスト.Size = New System.Drawing.Size(933, 393)
        Me.view実績_訪問実績リスト.TabIndex = 15
        '
        '利用者名
        '
        Me.利用者名.Frozen = True
        Me.利用者名.HeaderText = "利用者名"
        Me.利用者名.Name = "利用者名"
        Me.利用者名.ReadOnly = True
        '
        '月日
        '
        Me.月日.HeaderText = "月日"
        Me.月日.Name = "月日"
        Me.月日.ReadOnly = True
        '
        'ファーストケア実績_開始終了時間
        '
        Me.ファーストケア実績_開始終了時間.HeaderText = "開始終了時間"
        Me.ファーストケア実績_開始終了時間.Name = "ファーストケア実績_開始終了時間"
        Me.ファーストケア実績_開始終了時間.ReadOnly = True
        '
        'ファーストケア実績_サービス種類
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ファーストケア実績_サービス種類.DefaultCellStyle = DataGridViewCellStyle32
        Me.ファーストケア実績_サービス種類.HeaderText = "サービス種類"
        Me.ファーストケア実績_サービス種類.Name = "ファーストケア実績_サービス種類"
        Me.ファーストケア実績_サービス種類.ReadOnly = True
        '
        'ファーストケア実績_サービスコード
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ファーストケア実績_サービスコード.DefaultCellStyle = DataGridViewCellStyle33
        Me.ファーストケア実績_サービスコード.HeaderText = "サービスコード"
        Me.ファーストケア実績_サービスコード.Name = "ファーストケア実績_サービスコード"
        Me.ファーストケア実績_サービスコード.ReadOnly = True
        '
        'ファーストケア実績_介護保険サービス名称
        '
        Me.ファーストケア実績_介護保険サービス名称.HeaderText = "介護保険サービス名称"
        Me.ファーストケア実績_介護保険サービス名称.Name = "ファーストケア実績_介護保険サービス名称"
        Me.ファーストケア実績_介護保険サービス名称.ReadOnly = True
        '
        'ファーストケア実績_編集
        '
        Me.ファーストケア実績_編集.HeaderText = "編集"
        Me.ファーストケア実績_編集.Name = "ファーストケア実績_編集"
        Me.ファーストケア実績_編集.ReadOnly = True
        Me.ファーストケア実績_編集.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ファーストケア実績_編集.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ファーストケア実績_確認
        '
        Me.ファーストケア実績_確認.HeaderText = "確認"
        Me.ファーストケア実績_確認.Name = "ファーストケア実績_確認"
        Me.ファーストケア実績_確認.ReadOnly = True
        Me.ファーストケア実績_確認.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ファーストケア実績_確認.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'アサインPro訪問実績_開始終了時間
        '
        Me.アサインPro訪問実績_開始終了時間.HeaderText = "開始終了時間"
        Me.アサインPro訪問実績_開始終了時間.Name = "アサインPro訪問実績_開始終了時間"
        Me.アサインPro訪問実績_開始終了時間.ReadOnly = True
        '
        'アサインPro訪問実績_サービス種類
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.アサインPro訪問実績_サービス種類.DefaultCellStyle = DataGridViewCellStyle34
        Me.アサインPro訪問実績_サービス種類.HeaderText = "サービス種類"
        Me.アサインPro訪問実績_サービス種類.Name = "アサインPro訪問実績_サービス種類"
        Me.アサインPro訪問実績_サービス種類.ReadOnly = True
        '
        'アサインPro訪問実績_担当職員1
        '
        Me.アサインPro訪問実績_担当職員1.HeaderText = "担当職員1"
        Me.アサインPro訪問実績_担当職員1.Name = "アサインPro訪問実績_担当職員1"
        Me.アサインPro訪問実績_担当職員1.ReadOnly = True
        '
        'アサインPro訪問実績_担当職員2
        '
        Me.アサインPro訪問実績_担当職員2.HeaderText = "担当職員2"
        Me.アサインPro訪問実績_担当職員2.Name = "アサインPro訪問実績_担当職員2"
        Me.アサインPro訪問実績_担当職員2.ReadOnly = True
        '
        'アサインPro訪問実績_担当職員3
        '
        Me.アサインPro訪問実績_担当職員3.HeaderText = "担当職員3"
        Me.アサインPro訪問実績_担当職員3.Name = "アサインPro訪問実績_担当職員3"
        Me.アサインPro訪問実績_担当職員3.ReadOnly = True
        '
        'アサインPro訪問実績_担当職員4
        '
        Me.アサインPro訪問実績_担当職員4.HeaderText = "担当職員4"
        Me.アサインPro訪問実績_担当職員4.Name = "アサインPro訪問実績_担当職員4"
        Me.アサインPro訪問実績_担当職員4.ReadOnly = True
        '
        '実績差分
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.実績差分.DefaultCellStyle = DataGridViewCellStyle35
        Me.実績差分.HeaderText = "実績差分"
        Me.実績差分.Name = "実績差分"
        Me.実績差分.ReadOnly = True
        '
        '実績更新キー
        '
        Me.実績更新キー.HeaderText = "実績更新キー"
        Me.実績更新キー.Name = "実績更新キー"
        Me.実績更新キー.Visible = False
        Me.実績更新キー.Width = 5
        '
        '利用者キー
        '
        Me.利用者キー.HeaderText = "利用者キー"
        Me.利用者キー.Name = "利用者キー"
        Me.利用者キー.Visible = False
        Me.利用者キー.Width = 5
        '
        'サービス開始日時
        '
        Me.サービス開始日時.HeaderText = "サービス開始日時"
        Me.サービス開始日時.Name = "サービス開始日時"
        Me.サービス開始日時.Visible = False
        Me.サービス開始日時.Width = 5
        '
        'サービス終了日時
        '
        Me.サービス終了日時.HeaderText = "サービス終了日時"
        Me.サービス終了日時.Name = "サービス終了日時"
        Me.サービス終了日時.Visible = False
        Me.サービス終了日時.Width = 5
        '
        'メイン更新キー
        '
        Me.メイン更新キー.HeaderText = "メイン更新キー"
        Me.メイン更新キー.Name = "メイン更新キー"
        Me.メイン更新キー.Visible = False
        Me.メイン更新キー.Width = 5
        '
        '予定外追加フラグ
        '
        Me.予定外追加フラグ.HeaderText = "予定外追加フラグ"
        Me.予定外追加フラグ.Name = "予定外追加フラグ"
        Me.予定外追加フラグ.Visible = False
        Me.予定外追加フラグ.Width = 5
        '
        'アサインPro訪問実績_詳細
        '
        Me.アサインPro訪問実績_詳細.HeaderText = "　"
        Me.アサインPro訪問実績_詳細.Name = "アサインPro訪問実績_詳細"
        Me.アサインPro訪問実績_詳細.ReadOnly = True
        Me.アサインPro訪問実績_詳細.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.アサインPro訪問実績_詳細.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.アサインPro訪問実績_詳細.Visible = False
        '
        'アサインPro訪問実績_サービスコード
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.アサインPro訪問実績_サービスコード.DefaultCellStyle = DataGridViewCellStyle36
        Me.アサインPro訪問実績_サービスコード.HeaderText = "サービスコード"
        Me.アサインPro訪問実績_サービスコード.Name = "アサインPro訪問実績_サービスコード"
        Me.アサインPro訪問実績_サービスコード.ReadOnly = True
        Me.アサインPro訪問実績_サービスコード.Visible = False
        Me.アサインPro訪問実績_サービスコード.Width = 5
        '
        '担当者ID1
        '
        Me.担当者ID1.HeaderText = "担当者ID1"
        Me.担当者ID1.Name = "担当者ID1"
        Me.担当者ID1.ReadOnly = True
        Me.担当者ID1.Visible = False
        Me.担当者ID1.Width = 5
        '
        '担当者ID2
        '
        Me.担当者ID2.HeaderText = "担当者ID2"
        Me.担当者ID2.Name = "担当者ID2"
        Me.担当者ID2.ReadOnly = True
        Me.担当者ID2.Visible = False
        Me.担当者ID2.Width = 5
        '
        '担当者ID3
        '
        Me.担当者ID3.HeaderText = "担当者ID3"
        Me.担当者ID3.Name = "担当者ID3"
        Me.担当者ID3.ReadOnly = True
        Me.担当者ID3.Visible = False
        Me.担当者ID3.Width = 5
        '
        '担当者ID4
        '
        Me.担当者ID4.HeaderText = "担当者ID4"
        Me.担当者ID4.Name = "担当者ID4"
        Me.担当者ID4.ReadOnly = True
        Me.担当者ID4.Visible = False
        Me.担当者ID4.Width = 5
        '
        'AP_更新キー
        '
        Me.AP_更新キー.HeaderText = "AP_更新キー"
        Me.AP_更新キー.Name = "AP_更新キー"
        Me.AP_更新キー.ReadOnly = True
        Me.AP_更新キー.Visible = False
        Me.AP_更新キー.Width = 5
        '
        'アサインPro訪問予定_開始終了時間
        '
        Me.アサインPro訪問予定_開始終了時間.HeaderText = "開始終了時間"
        Me.アサインPro訪問予定_開始終了時間.Name = "アサインPro訪問予定_開始終了時間"
        Me.アサインPro訪問予定_開始終了時間.ReadOnly = True
        Me.アサインPro訪問予定_開始終了時間.Visible = False
        Me.アサインPro訪問予定_開始終了時間.Width = 5
        '
        'cmb基準年月
        '
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb基準年月.FormattingEnabled = True
        Me.cmb基準年月.Location = New System.Drawing.Point(482, 66)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(121, 20)
        Me.cmb基準年月.TabIndex = 416
        '
        'chk実績差分有りのみ表示
        '
        Me.chk実績差分有りのみ表示.AutoSize = True
        Me.chk実績差分有りのみ表示.Location = New System.Drawing.Point(746, 118)
        Me.chk実績差分有りのみ表示.Name = "chk実績差分有りのみ表示"
        Me.chk実績差分有りのみ表示.Size = New System.Drawing.Size(113, 16)
        Me.chk実績差分有りのみ表示.TabIndex = 12
        Me.chk実績差分有りのみ表示.Text = "差分有りのみ表示"
        Me.chk実績差分有りのみ表示.UseVisualStyleBackColor = True
        '
        'chk無効表示
        '
        Me.chk無効表示.AutoSize = True
        Me.chk無効表示.Location = New System.Drawing.Point(889, 118)
        Me.chk無効表示.Name = "chk無効表示"
        Me.chk無効表示.Size = New System.Drawing.Size(72, 16)
        Me.chk無効表示.TabIndex = 13
        Me.chk無効表示.Text = "無効表示"
        Me.chk無効表示.UseVisualStyleBackColor = True
        '
        'lbl対象日
        '
        Me.lbl対象日.AutoSize = True
        Me.lbl対象日.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.lbl対象日.Location = New System.Drawing.Point(424, 70)
        Me.lbl対象日.Name = "lbl対象日"
        Me.lbl対象日.Size = New System.Drawing.Size(41, 12)
        Me.lbl対象日.TabIndex = 630
        Me.lbl対象日.Text = "対象日"
        '
        'zBaseフッタ
        '
        Me.zBaseフッタ.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.zBaseフッタ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zBaseフッタ.Controls.Add(Me.lbl表示件数)
        Me.zBaseフッタ.Location = New System.Drawing.Point(27, 573)
        Me.zBaseフッタ.Name = "zBaseフッタ"
        Me.zBaseフッタ.Size = New System.Drawing.Size(934, 20)
        Me.zBaseフッタ.TabIndex = 16
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.lbl表示件数.Location = New System.Drawing.Point(14, 3)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(117, 12)
        Me.lbl表示件数.TabIndex = 560
        Me.lbl表示件数.Text = "表示利用者数：xxx 件"
        Me.lbl表示件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl編集説明
        '
        Me.lbl編集説明.AutoSize = True
        Me.lbl編集説明.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl編集説明.Location = New System.Drawing.Point(26, 599)
        Me.lbl編集説明.Name = "lbl編集説明"
        Me.lbl編集説明.Size = New System.Drawing.Size(550, 12)
        Me.lbl編集説明.TabIndex = 20
        Me.lbl編集説明.Text = "※「編集」または「一括確認」を行うことで表示されているスケジュールと担当職員をファーストケアの実績に反映します。"
        '
        'btnダウンロード
        '
        Me.btnダウンロード.Location = New System.Drawing.Point(620, 599)
        Me.btnダウンロード.Name = "btnダウンロード"
        Me.btnダウンロード.Size = New System.Drawing.Size(99, 33)
        Me.btnダウンロード.TabIndex = 17
        Me.btnダウンロード.Text = "アサインPro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実績ダウンロード"
        Me.btnダウンロード.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnダウンロード.UseVisualStyleBackColor = True
        '
        'btn一括確認
        '
        Me.btn一括確認.Location = New System.Drawing.Point(741, 599)
        Me.btn一括確認.Name = "btn一括確認"
        Me.btn一括確認.Size = New System.Drawing.Size(99, 33)
        Me.btn一括確認.TabIndex = 18
        Me.btn一括確認.Text = "一括確認"
        Me.btn一括確認.UseVisualStyleBackColor = True
        '
        'btn一括解除
        '
        Me.btn一括解除.Location = New System.Drawing.Point(862, 599)
        Me.btn一括解除.Name = "btn一括解除"
        Me.btn一括解除.Size = New System.Drawing.Size(99, 33)
        Me.btn一括解除.TabIndex = 19
        Me.btn一括解除.Text = "一括解除"
        Me.btn一括解除.UseVisualStyleBackColor = True
        '
        'lbl担当者_支援事業者
        '
        Me.lbl担当者_支援事業者.AutoSize = True
        Me.lbl担当者_支援事業者.Location = New System.Drawing.Point(411, 113)
        Me.lbl担当者_支援事業者.Name = "lbl担当者_支援事業者"
        Me.lbl担当者_支援事業者.Size = New System.Drawing.Size(65, 12)
        Me.lbl担当者_支援事業者.TabIndex = 3
        Me.lbl担当者_支援事業者.Text = "担当者指定"
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.FormattingEnabled = True
        Me.cmb担当者.Location = New System.Drawing.Point(482, 109)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(112, 20)
        Me.cmb担当者.TabIndex = 4
        Me.cmb担当者.Tag = "担当者指定"
        '
        'chkアサインPro訪問実績のみ表示
        '
        Me.chkアサインPro訪問実績のみ表示.AutoSize = True
        Me.chkアサインPro訪問実績のみ表示.Location = New System.Drawing.Point(746, 96)
        Me.chkアサインPro訪問実績のみ表示.Name = "chkアサインPro訪問実績のみ表示"
        Me.chkアサインPro訪問実績のみ表示.Size = New System.Drawing.Size(171, 16)
        Me.chkアサインPro訪問実績のみ表示.TabIndex = 11
        Me.chkアサインPro訪問実績のみ表示.Text = "アサインPro訪問実績のみ表示"
        Me.chkアサインPro訪問実績のみ表示.UseVisualStyleBackColor = True
        '
        'chk担当職員表示
        '
        Me.chk担当職員表示.AutoSize = True
        Me.chk担当職員表示.Location = New System.Drawing.Point(746, 74)
        Me.chk担当職員表示.Name = "chk担当職員表示"
        Me.chk担当職員表示.Size = New System.Drawing.Size(159, 16)
        Me.chk担当職員表示.TabIndex = 10
        Me.chk担当職員表示.Text = "担当職員2人目以降を表示"
        Me.chk担当職員表示.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "利用者名"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "月日"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "開始終了時間"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn4.Frozen = True
        Me.DataGridViewTextBoxColumn4.HeaderText = "サービス種類"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn5.Frozen = True
        Me.DataGridViewTextBoxColumn5.HeaderText = "サービスコード"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Frozen = True
        Me.DataGridViewTextBoxColumn6.HeaderText = "サービス名称"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn7.Frozen = True
        Me.DataGridViewTextBoxColumn7.HeaderText = "　"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn8.Frozen = True
        Me.DataGridViewTextBoxColumn8.HeaderText = "開始終了時間"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn9.Frozen = True
        Me.DataGridViewTextBoxColumn9.HeaderText = "サービス種類"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn10.Frozen = True
        Me.DataGridViewTextBoxColumn10.HeaderText = "サービスコード"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.Frozen = True
        Me.DataGridViewTextBoxColumn11.HeaderText = "　"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 5
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn12.Frozen = True
        Me.DataGridViewTextBoxColumn12.HeaderText = "実績差分"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        Me.DataGridViewTextBoxColumn12.Width = 5
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn13.Frozen = True
        Me.DataGridViewTextBoxColumn13.HeaderText = "実績更新キー"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 5
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn14.HeaderText = "利用者キー"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 5
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn15.HeaderText = "サービス開始日時"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 5
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "サービス終了日時"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        Me.DataGridViewTextBoxColumn16.Width = 5
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "FK_メイン"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        Me.DataGridViewTextBoxColumn17.Width = 5
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "サービス終了日時"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        Me.DataGridViewTextBoxColumn18.Width = 5
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "メイン更新キー"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        Me.DataGridViewTextBoxColumn19.Width = 5
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn20.HeaderText = "予定外追加フラグ"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 5
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "予定外追加フラグ"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Visible = False
        Me.DataGridViewTextBoxColumn21.Width = 5
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "担当者ID1"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Visible = False
        Me.DataGridViewTextBoxColumn22.Width = 5
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "担当者ID2"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Visible = False
        Me.DataGridViewTextBoxColumn23.Width = 5
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "担当者ID3"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        Me.DataGridViewTextBoxColumn24.Width = 5
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "担当者ID4"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        Me.DataGridViewTextBoxColumn25.Width = 5
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "AP_更新キー"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn26.Width = 5
        '
        'MyBtn予防
        '
        Me.MyBtn予防._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn予防._MyIs選択状態 = False
        Me.MyBtn予防._Myツールチップ = ""
        Me.MyBtn予防._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.チェックボタン_トグル式
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防._My文字列フォント = Nothing
        Me.MyBtn予防._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.MyBtn予防._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn予防._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn予防._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn予防.Location = New System.Drawing.Point(661, 109)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn予防.TabIndex = 6
        Me.MyBtn予防.Tag = "予防ボタン"
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn居宅._MyIs選択状態 = False
        Me.MyBtn居宅._Myツールチップ = ""
        Me.MyBtn居宅._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.チェックボタン_トグル式
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅._My文字列フォント = Nothing
        Me.MyBtn居宅._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.MyBtn居宅._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn居宅._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn居宅._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn居宅.Location = New System.Drawing.Point(600, 109)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn居宅.TabIndex = 5
        Me.MyBtn居宅.Tag = "居宅ボタン"
        '
        'btn日付別設定_全利用者
        '
        Me.btn日付別設定_全利用者._MyIs選択中ダブルクリック不可 = False
        Me.btn日付別設定_全利用者._MyIs選択状態 = True
        Me.btn日付別設定_全利用者._Myツールチップ = ""
        Me.btn日付別設定_全利用者._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn日付別設定_全利用者._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn日付別設定_全利用者._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn日付別設定_全利用者._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn日付別設定_全利用者._My文字列 = "日付別設定（全利用者）"
        Me.btn日付別設定_全利用者._My文字列フォント = Nothing
        Me.btn日付別設定_全利用者._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn日付別設定_全利用者._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn日付別設定_全利用者._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn日付別設定_全利用者._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn日付別設定_全利用者._My無効_表面色 = System.Drawing.Color.White
        Me.btn日付別設定_全利用者._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn日付別設定_全利用者._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn日付別設定_全利用者._My通常_文字色 = System.Drawing.Color.Black
        Me.btn日付別設定_全利用者._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn日付別設定_全利用者._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn日付別設定_全利用者._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn日付別設定_全利用者._My選択中_文字色 = System.Drawing.Color.White
        Me.btn日付別設定_全利用者._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn日付別設定_全利用者.Location = New System.Drawing.Point(39, 109)
        Me.btn日付別設定_全利用者.Name = "btn日付別設定_全利用者"
        Me.btn日付別設定_全利用者.Size = New System.Drawing.Size(180, 22)
        Me.btn日付別設定_全利用者.TabIndex = 1
        '
        'btn利用者別設定_基準年月
        '
        Me.btn利用者別設定_基準年月._MyIs選択中ダブルクリック不可 = False
        Me.btn利用者別設定_基準年月._MyIs選択状態 = False
        Me.btn利用者別設定_基準年月._Myツールチップ = ""
        Me.btn利用者別設定_基準年月._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者別設定_基準年月._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別設定_基準年月._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者別設定_基準年月._Myフォーカス_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn利用者別設定_基準年月._My文字列 = "利用者別設定（基準年月）"
        Me.btn利用者別設定_基準年月._My文字列フォント = Nothing
        Me.btn利用者別設定_基準年月._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn利用者別設定_基準年月._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別設定_基準年月._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別設定_基準年月._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn利用者別設定_基準年月._My無効_表面色 = System.Drawing.Color.White
        Me.btn利用者別設定_基準年月._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別設定_基準年月._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別設定_基準年月._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者別設定_基準年月._My通常_表面色 = System.Drawing.Color.PapayaWhip
        Me.btn利用者別設定_基準年月._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別設定_基準年月._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別設定_基準年月._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者別設定_基準年月._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者別設定_基準年月.Location = New System.Drawing.Point(225, 109)
        Me.btn利用者別設定_基準年月.Name = "btn利用者別設定_基準年月"
        Me.btn利用者別設定_基準年月.Size = New System.Drawing.Size(180, 22)
        Me.btn利用者別設定_基準年月.TabIndex = 2
        '
        'date対象年月日
        '
        Me.date対象年月日._MyIsReadOnly = False
        Me.date対象年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date対象年月日._MyIsボタン表示 = True
        Me.date対象年月日._My日付 = New Date(CType(0, Long))
        Me.date対象年月日.BackColor = System.Drawing.Color.White
        Me.date対象年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date対象年月日.Location = New System.Drawing.Point(467, 67)
        Me.date対象年月日.Name = "date対象年月日"
        Me.date対象年月日.NotChanging = False
        Me.date対象年月日.Size = New System.Drawing.Size(125, 19)
        Me.date対象年月日.TabIndex = 631
        Me.date対象年月日.Tag = ""
        '
        'MyBtn今日へ
        '
        Me.MyBtn今日へ._MyIs選択状態 = False
        Me.MyBtn今日へ._MyToolTip = "本日へ移動"
        Me.MyBtn今日へ._Myイメージ_クリック = My.Resources.Resources.today_click
        Me.MyBtn今日へ._Myイメージ_フォーカス = My.Resources.Resources.today_mo
        Me.MyBtn今日へ._Myイメージ_無効 = My.Resources.Resources.today
        Me.MyBtn今日へ._Myイメージ_通常 = My.Resources.Resources.today
        Me.MyBtn今日へ._Myイメージ_選択 = My.Resources.Resources.today_click
        Me.MyBtn今日へ._Myボタンタイプ = FCLib.en.ButtonType.プッシュボタン
        Me.MyBtn今日へ._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択中
        Me.MyBtn今日へ._My文字列 = Nothing
        Me.MyBtn今日へ.Location = New System.Drawing.Point(622, 67)
        Me.MyBtn今日へ.Name = "MyBtn今日へ"
        Me.MyBtn今日へ.Size = New System.Drawing.Size(61, 17)
        Me.MyBtn今日へ.TabIndex = 644
        '
        'MyBtn翌日へ
        '
        Me.MyBtn翌日へ._MyIs選択状態 = False
        Me.MyBtn翌日へ._MyToolTip = "翌日へ移動"
        Me.MyBtn翌日へ._Myイメージ_クリック = My.Resources.Resources.susumu_click_yellow
        Me.MyBtn翌日へ._Myイメージ_フォーカス = My.Resources.Resources.susumu_mo_yellow
        Me.MyBtn翌日へ._Myイメージ_無効 = My.Resources.Resources.susumu_yellow
        Me.MyBtn翌日へ._Myイメージ_通常 = My.Resources.Resources.susumu_yellow
        Me.MyBtn翌日へ._Myイメージ_選択 = My.Resources.Resources.susumu_click_yellow
        Me.MyBtn翌日へ._Myボタンタイプ = FCLib.en.ButtonType.プッシュボタン
        Me.MyBtn翌日へ._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択中
        Me.MyBtn翌日へ._My文字列 = Nothing
        Me.MyBtn翌日へ.BackColor = System.Drawing.SystemColors.Control
        Me.MyBtn翌日へ.Location = New System.Drawing.Point(688, 67)
        Me.MyBtn翌日へ.Name = "MyBtn翌日へ"
        Me.MyBtn翌日へ.Size = New System.Drawing.Size(23, 16)
        Me.MyBtn翌日へ.TabIndex = 643
        '
        'MyBtn前日へ
        '
        Me.MyBtn前日へ._MyIs選択状態 = False
        Me.MyBtn前日へ._MyToolTip = "前日へ移動"
        Me.MyBtn前日へ._Myイメージ_クリック = My.Resources.Resources.modoru_click_yellow
        Me.MyBtn前日へ._Myイメージ_フォーカス = My.Resources.Resources.modoru_mo_yellow
        Me.MyBtn前日へ._Myイメージ_無効 = My.Resources.Resources.modoru_yellow
        Me.MyBtn前日へ._Myイメージ_通常 = My.Resources.Resources.modoru_yellow
        Me.MyBtn前日へ._Myイメージ_選択 = My.Resources.Resources.modoru_click_yellow
        Me.MyBtn前日へ._Myボタンタイプ = FCLib.en.ButtonType.プッシュボタン
        Me.MyBtn前日へ._Myボタン現在状態 = FCLib.en.ボタン_表示状態.選択中
        Me.MyBtn前日へ._My文字列 = Nothing
        Me.MyBtn前日へ.BackColor = System.Drawing.SystemColors.Control
        Me.MyBtn前日へ.Location = New System.Drawing.Point(594, 67)
        Me.MyBtn前日へ.Name = "MyBtn前日へ"
        Me.MyBtn前日へ.Size = New System.Drawing.Size(23, 16)
        Me.MyBtn前日へ.TabIndex = 642
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1._MyMajorNo = en.タブボタン_番号.実績管理
        Me.My日付表示パネル1._My日付 = New Date(2012, 4, 30, 22, 20, 57, 282)
        Me.My日付表示パネル1._My日付情報_表示 = True
        Me.My日付表示パネル1._My表示パターン = FirstCareV5.My日付表示パネル.en日付表示パネル_表示パターン.年月日_曜日
        Me.My日付表示パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My日付表示パネル1.TabIndex = 0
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
        Me.My利用者パネル1.TabIndex = 629
        '
        'btn種類_99
        '
        Me.btn種類_99._MyIs選択中ダブルクリック不可 = False
        Me.btn種類_99._MyIs選択状態 = False
        Me.btn種類_99._Myツールチップ = ""
        Me.btn種類_99._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn種類_99._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_99._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn種類_99._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn種類_99._Myボタンタイプ = FCLib.en.ButtonType.比較ボタン
        Me.btn種類_99._My文字列 = "保険外"
        Me.btn種類_99._My文字列フォント = Nothing
        Me.btn種類_99._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn種類_99._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn種類_99._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_99._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn種類_99._My無効_表面色 = System.Drawing.Color.White
        Me.btn種類_99._My通常_右下枠色 = System.Drawing.Color.Gray
        Me.btn種類_99._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.btn種類_99._My通常_文字色 = System.Drawing.Color.Black
        Me.btn種類_99._My通常_表面色 = System.Drawing.Color.White
        Me.btn種類_99._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_99._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn種類_99._My選択中_文字色 = System.Drawing.Color.White
        Me.btn種類_99._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn種類_99.Location = New System.Drawing.Point(866, 45)
        Me.btn種類_99.Name = "btn種類_99"
        Me.btn種類_99.Size = New System.Drawing.Size(56, 18)
        Me.btn種類_99.TabIndex = 9
        '
        'btn種類_13
        '
        Me.btn種類_13._MyIs選択中ダブルクリック不可 = False
        Me.btn種類_13._MyIs選択状態 = False
        Me.btn種類_13._Myツールチップ = ""
        Me.btn種類_13._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn種類_13._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_13._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn種類_13._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn種類_13._Myボタンタイプ = FCLib.en.ButtonType.比較ボタン
        Me.btn種類_13._My文字列 = "訪問看護"
        Me.btn種類_13._My文字列フォント = Nothing
        Me.btn種類_13._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn種類_13._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn種類_13._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_13._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn種類_13._My無効_表面色 = System.Drawing.Color.White
        Me.btn種類_13._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn種類_13._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.btn種類_13._My通常_文字色 = System.Drawing.Color.Black
        Me.btn種類_13._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(131, Byte), Integer))
        Me.btn種類_13._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_13._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn種類_13._My選択中_文字色 = System.Drawing.Color.White
        Me.btn種類_13._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn種類_13.Location = New System.Drawing.Point(806, 45)
        Me.btn種類_13.Name = "btn種類_13"
        Me.btn種類_13.Size = New System.Drawing.Size(56, 18)
        Me.btn種類_13.TabIndex = 8
        '
        'btn種類_11
        '
        Me.btn種類_11._MyIs選択中ダブルクリック不可 = False
        Me.btn種類_11._MyIs選択状態 = False
        Me.btn種類_11._Myツールチップ = ""
        Me.btn種類_11._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn種類_11._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_11._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn種類_11._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn種類_11._Myボタンタイプ = FCLib.en.ButtonType.比較ボタン
        Me.btn種類_11._My文字列 = "訪問介護"
        Me.btn種類_11._My文字列フォント = Nothing
        Me.btn種類_11._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn種類_11._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn種類_11._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_11._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn種類_11._My無効_表面色 = System.Drawing.Color.White
        Me.btn種類_11._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.btn種類_11._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.btn種類_11._My通常_文字色 = System.Drawing.Color.Black
        Me.btn種類_11._My通常_表面色 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btn種類_11._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn種類_11._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn種類_11._My選択中_文字色 = System.Drawing.Color.White
        Me.btn種類_11._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn種類_11.Location = New System.Drawing.Point(746, 45)
        Me.btn種類_11.Name = "btn種類_11"
        Me.btn種類_11.Size = New System.Drawing.Size(56, 18)
        Me.btn種類_11.TabIndex = 7
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "開始終了時間"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Visible = False
        Me.DataGridViewTextBoxColumn27.Width = 5
        '
        'lbl加算説明
        '
        Me.lbl加算説明.AutoSize = True
        Me.lbl加算説明.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl加算説明.Location = New System.Drawing.Point(26, 615)
        Me.lbl加算説明.Name = "lbl加算説明"
        Me.lbl加算説明.Size = New System.Drawing.Size(296, 12)
        Me.lbl加算説明.TabIndex = 21
        Me.lbl加算説明.Text = "※月単位情報の加算については当該画面で編集できません。"
        '
        'lbl補足
        '
        Me.lbl補足.AutoSize = True
        Me.lbl補足.ForeColor = System.Drawing.Color.Red
        Me.lbl補足.Location = New System.Drawing.Point(26, 631)
        Me.lbl補足.Name = "lbl補足"
        Me.lbl補足.Size = New System.Drawing.Size(468, 12)
        Me.lbl補足.TabIndex = 22
        Me.lbl補足.Text = "※加算ならびに給付単位（月単位・日割りの切り替え）に関しては【月間個人実績】画面でご確認ください。"
        '
        'fアサインPro実績
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl補足)
        Me.Controls.Add(Me.lbl加算説明)
        Me.Controls.Add(Me.chk担当職員表示)
        Me.Controls.Add(Me.chkアサインPro訪問実績のみ表示)
        Me.Controls.Add(Me.MyBtn予防)
        Me.Controls.Add(Me.MyBtn居宅)
        Me.Controls.Add(Me.lbl担当者_支援事業者)
        Me.Controls.Add(Me.cmb担当者)
        Me.Controls.Add(Me.btnダウンロード)
        Me.Controls.Add(Me.btn一括確認)
        Me.Controls.Add(Me.btn一括解除)
        Me.Controls.Add(Me.lbl編集説明)
        Me.Controls.Add(Me.zBaseフッタ)
        Me.Controls.Add(Me.btn日付別設定_全利用者)
        Me.Controls.Add(Me.btn利用者別設定_基準年月)
        Me.Controls.Add(Me.date対象年月日)
        Me.Controls.Add(Me.lbl対象日)
        Me.Controls.Add(Me.MyBtn今日へ)
        Me.Controls.Add(Me.MyBtn翌日へ)
        Me.Controls.Add(Me.MyBtn前日へ)
        Me.Controls.Add(Me.lbl基準年月)
        Me.Controls.Add(Me.cmb基準年月)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.chk無効表示)
        Me.Controls.Add(Me.zBase列ヘッダ)
        Me.Controls.Add(Me.btn種類_99)
        Me.Controls.Add(Me.btn種類_13)
        Me.Controls.Add(Me.btn種類_11)
        Me.Controls.Add(Me.view実績_訪問実績リスト)
        Me.Controls.Add(Me.chk実績差分有りのみ表示)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fアサインPro実績"
        Me.ShowIcon = False
        Me.Text = "d"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.view実績_訪問実績リスト, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBaseフッタ.ResumeLayout(False)
        Me.zBaseフッタ.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents zBase列ヘッダ As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn種類_99 As FirstCareV5.MyButton
    Friend WithEvents btn種類_13 As FirstCareV5.MyButton
    Friend WithEvents btn種類_11 As FirstCareV5.MyButton
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl基準年月 As System.Windows.Forms.Label
    Friend WithEvents view実績_訪問実績リスト As System.Windows.Forms.DataGridView
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents chk実績差分有りのみ表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chk無効表示 As System.Windows.Forms.CheckBox
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lbl対象日 As System.Windows.Forms.Label
    Friend WithEvents date対象年月日 As FirstCareV5.MyDate
    Friend WithEvents MyBtn今日へ As FirstCareV5.MyImageボタン
    Friend WithEvents MyBtn翌日へ As FirstCareV5.MyImageボタン
    Friend WithEvents MyBtn前日へ As FirstCareV5.MyImageボタン
    Friend WithEvents btn日付別設定_全利用者 As FirstCareV5.MyButton
    Friend WithEvents btn利用者別設定_基準年月 As FirstCareV5.MyButton
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents zBaseフッタ As System.Windows.Forms.Panel
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnダウンロード As System.Windows.Forms.Button
    Friend WithEvents btn一括確認 As System.Windows.Forms.Button
    Friend WithEvents btn一括解除 As System.Windows.Forms.Button
    Friend WithEvents lbl編集説明 As System.Windows.Forms.Label
    Friend WithEvents lbl担当者_支援事業者 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkアサインPro訪問実績のみ表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chk担当職員表示 As System.Windows.Forms.CheckBox
    Friend WithEvents 利用者名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 月日 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファーストケア実績_開始終了時間 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファーストケア実績_サービス種類 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファーストケア実績_サービスコード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファーストケア実績_介護保険サービス名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファーストケア実績_編集 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ファーストケア実績_確認 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents アサインPro訪問実績_開始終了時間 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問実績_サービス種類 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問実績_担当職員1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問実績_担当職員2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問実績_担当職員3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問実績_担当職員4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 実績差分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 実績更新キー As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 利用者キー As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サービス開始日時 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サービス終了日時 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents メイン更新キー As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 予定外追加フラグ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問実績_詳細 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents アサインPro訪問実績_サービスコード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 担当者ID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 担当者ID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 担当者ID3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 担当者ID4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_更新キー As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アサインPro訪問予定_開始終了時間 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl加算説明 As System.Windows.Forms.Label
    Friend WithEvents lbl補足 As System.Windows.Forms.Label
End Class
