<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f実績管理_介護予防ケアマネジメント費設定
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.zBase担当者指定 = New System.Windows.Forms.Panel()
        Me.lbl担当者_支援事業者 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.grp検索条件 = New System.Windows.Forms.GroupBox()
        Me.view介護予防ケアマネジメント費_一覧 = New System.Windows.Forms.DataGridView()
        Me.btn前月からの一括複写 = New System.Windows.Forms.Button()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.lbl注意書き = New System.Windows.Forms.Label()
        Me.btn居宅介護支援費設定 = New FirstCareV5.MyButton()
        Me.btn介護予防ケアマネジメント費設定 = New FirstCareV5.MyButton()
        Me.c介護予防ケアマネジメント費_一覧データBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.利用者名DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.申請区分DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.要介護度DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.状態DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.証記載保険者DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.算定サービスコードDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zBase担当者指定.SuspendLayout()
        Me.grp検索条件.SuspendLayout()
        CType(Me.view介護予防ケアマネジメント費_一覧, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c介護予防ケアマネジメント費_一覧データBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_5_実績
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 556
        Me.PictureBox1.TabStop = False
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb基準年月.DropDownHeight = 92
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb基準年月.DropDownWidth = 110
        Me.cmb基準年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb基準年月.FormattingEnabled = True
        Me.cmb基準年月.IntegralHeight = False
        Me.cmb基準年月.Location = New System.Drawing.Point(60, 12)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(94, 20)
        Me.cmb基準年月.TabIndex = 368
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 369
        Me.Label37.Text = "基準年月"
        '
        'zBase担当者指定
        '
        Me.zBase担当者指定.Controls.Add(Me.lbl担当者_支援事業者)
        Me.zBase担当者指定.Controls.Add(Me.cmb担当者)
        Me.zBase担当者指定.Location = New System.Drawing.Point(161, 11)
        Me.zBase担当者指定.Name = "zBase担当者指定"
        Me.zBase担当者指定.Size = New System.Drawing.Size(186, 25)
        Me.zBase担当者指定.TabIndex = 370
        '
        'lbl担当者_支援事業者
        '
        Me.lbl担当者_支援事業者.AutoSize = True
        Me.lbl担当者_支援事業者.Location = New System.Drawing.Point(1, 6)
        Me.lbl担当者_支援事業者.Name = "lbl担当者_支援事業者"
        Me.lbl担当者_支援事業者.Size = New System.Drawing.Size(65, 12)
        Me.lbl担当者_支援事業者.TabIndex = 285
        Me.lbl担当者_支援事業者.Text = "担当者指定"
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.FormattingEnabled = True
        Me.cmb担当者.Location = New System.Drawing.Point(69, 2)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(112, 20)
        Me.cmb担当者.TabIndex = 284
        Me.cmb担当者.Tag = "担当者指定"
        '
        'grp検索条件
        '
        Me.grp検索条件.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp検索条件.Controls.Add(Me.zBase担当者指定)
        Me.grp検索条件.Controls.Add(Me.MySelectYomi1)
        Me.grp検索条件.Controls.Add(Me.Label37)
        Me.grp検索条件.Controls.Add(Me.cmb基準年月)
        Me.grp検索条件.Location = New System.Drawing.Point(26, 93)
        Me.grp検索条件.Name = "grp検索条件"
        Me.grp検索条件.Size = New System.Drawing.Size(949, 40)
        Me.grp検索条件.TabIndex = 621
        Me.grp検索条件.TabStop = False
        '
        'view介護予防ケアマネジメント費_一覧
        '
        Me.view介護予防ケアマネジメント費_一覧.AllowUserToAddRows = False
        Me.view介護予防ケアマネジメント費_一覧.AllowUserToDeleteRows = False
        Me.view介護予防ケアマネジメント費_一覧.AllowUserToResizeColumns = False
        Me.view介護予防ケアマネジメント費_一覧.AllowUserToResizeRows = False
        Me.view介護予防ケアマネジメント費_一覧.AutoGenerateColumns = False
        Me.view介護予防ケアマネジメント費_一覧.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.view介護予防ケアマネジメント費_一覧.ColumnHeadersHeight = 40
        Me.view介護予防ケアマネジメント費_一覧.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.view介護予防ケアマネジメント費_一覧.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.利用者名DataGridViewTextBoxColumn, Me.申請区分DataGridViewTextBoxColumn, Me.要介護度DataGridViewTextBoxColumn, Me.状態DataGridViewTextBoxColumn, Me.証記載保険者DataGridViewTextBoxColumn, Me.算定サービスコードDataGridViewTextBoxColumn})
        Me.view介護予防ケアマネジメント費_一覧.DataSource = Me.c介護予防ケアマネジメント費_一覧データBindingSource
        Me.view介護予防ケアマネジメント費_一覧.Location = New System.Drawing.Point(26, 138)
        Me.view介護予防ケアマネジメント費_一覧.MultiSelect = False
        Me.view介護予防ケアマネジメント費_一覧.Name = "view介護予防ケアマネジメント費_一覧"
        Me.view介護予防ケアマネジメント費_一覧.ReadOnly = True
        Me.view介護予防ケアマネジメント費_一覧.RowHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.view介護予防ケアマネジメント費_一覧.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.view介護予防ケアマネジメント費_一覧.RowTemplate.Height = 21
        Me.view介護予防ケアマネジメント費_一覧.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.view介護予防ケアマネジメント費_一覧.Size = New System.Drawing.Size(949, 408)
        Me.view介護予防ケアマネジメント費_一覧.TabIndex = 622
        '
        'btn前月からの一括複写
        '
        Me.btn前月からの一括複写.Location = New System.Drawing.Point(27, 599)
        Me.btn前月からの一括複写.Name = "btn前月からの一括複写"
        Me.btn前月からの一括複写.Size = New System.Drawing.Size(163, 33)
        Me.btn前月からの一括複写.TabIndex = 627
        Me.btn前月からの一括複写.Text = "前月からの一括複写"
        Me.btn前月からの一括複写.UseVisualStyleBackColor = True
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.Location = New System.Drawing.Point(27, 559)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(93, 12)
        Me.lbl表示件数.TabIndex = 628
        Me.lbl表示件数.Text = "表示件数：xxx 件"
        '
        'lbl注意書き
        '
        Me.lbl注意書き.AutoSize = True
        Me.lbl注意書き.ForeColor = System.Drawing.Color.Red
        Me.lbl注意書き.Location = New System.Drawing.Point(486, 559)
        Me.lbl注意書き.Name = "lbl注意書き"
        Me.lbl注意書き.Size = New System.Drawing.Size(489, 12)
        Me.lbl注意書き.TabIndex = 629
        Me.lbl注意書き.Text = "※委託手数料を計算する場合は、【居宅介護支援費設定】画面でも加算を設定する必要があります。"
        '
        'btn居宅介護支援費設定
        '
        Me.btn居宅介護支援費設定._MyIs選択中ダブルクリック不可 = False
        Me.btn居宅介護支援費設定._MyIs選択状態 = False
        Me.btn居宅介護支援費設定._Myツールチップ = ""
        Me.btn居宅介護支援費設定._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn居宅介護支援費設定._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn居宅介護支援費設定._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn居宅介護支援費設定._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn居宅介護支援費設定._My文字列 = "居宅介護支援費設定"
        Me.btn居宅介護支援費設定._My文字列フォント = Nothing
        Me.btn居宅介護支援費設定._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn居宅介護支援費設定._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn居宅介護支援費設定._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn居宅介護支援費設定._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn居宅介護支援費設定._My無効_表面色 = System.Drawing.Color.White
        Me.btn居宅介護支援費設定._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn居宅介護支援費設定._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn居宅介護支援費設定._My通常_文字色 = System.Drawing.Color.Black
        Me.btn居宅介護支援費設定._My通常_表面色 = System.Drawing.Color.White
        Me.btn居宅介護支援費設定._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn居宅介護支援費設定._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn居宅介護支援費設定._My選択中_文字色 = System.Drawing.Color.White
        Me.btn居宅介護支援費設定._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn居宅介護支援費設定.Location = New System.Drawing.Point(413, 46)
        Me.btn居宅介護支援費設定.Name = "btn居宅介護支援費設定"
        Me.btn居宅介護支援費設定.Size = New System.Drawing.Size(195, 22)
        Me.btn居宅介護支援費設定.TabIndex = 626
        '
        'btn介護予防ケアマネジメント費設定
        '
        Me.btn介護予防ケアマネジメント費設定._MyIs選択中ダブルクリック不可 = False
        Me.btn介護予防ケアマネジメント費設定._MyIs選択状態 = True
        Me.btn介護予防ケアマネジメント費設定._Myツールチップ = ""
        Me.btn介護予防ケアマネジメント費設定._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn介護予防ケアマネジメント費設定._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn介護予防ケアマネジメント費設定._My文字列 = "介護予防ケアマネジメント費設定"
        Me.btn介護予防ケアマネジメント費設定._My文字列フォント = Nothing
        Me.btn介護予防ケアマネジメント費設定._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn介護予防ケアマネジメント費設定._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._My無効_左上枠色 = System.Drawing.Color.Gray
        Me.btn介護予防ケアマネジメント費設定._My無効_文字色 = System.Drawing.Color.White
        Me.btn介護予防ケアマネジメント費設定._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn介護予防ケアマネジメント費設定._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._My通常_文字色 = System.Drawing.Color.Black
        Me.btn介護予防ケアマネジメント費設定._My通常_表面色 = System.Drawing.Color.White
        Me.btn介護予防ケアマネジメント費設定._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定._My選択中_文字色 = System.Drawing.Color.White
        Me.btn介護予防ケアマネジメント費設定._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn介護予防ケアマネジメント費設定.Enabled = False
        Me.btn介護予防ケアマネジメント費設定.Location = New System.Drawing.Point(614, 46)
        Me.btn介護予防ケアマネジメント費設定.Name = "btn介護予防ケアマネジメント費設定"
        Me.btn介護予防ケアマネジメント費設定.Size = New System.Drawing.Size(195, 22)
        Me.btn介護予防ケアマネジメント費設定.TabIndex = 625
        '
        'c介護予防ケアマネジメント費_一覧データBindingSource
        '
        Me.c介護予防ケアマネジメント費_一覧データBindingSource.DataSource = GetType(FirstCareV5.c介護予防ケアマネジメント費_一覧データ)
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(355, 14)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 287
        Me.MySelectYomi1.Tag = "五十音"
        '
        '利用者名DataGridViewTextBoxColumn
        '
        Me.利用者名DataGridViewTextBoxColumn.DataPropertyName = "利用者名"
        Me.利用者名DataGridViewTextBoxColumn.Frozen = True
        Me.利用者名DataGridViewTextBoxColumn.HeaderText = "利用者名"
        Me.利用者名DataGridViewTextBoxColumn.Name = "利用者名DataGridViewTextBoxColumn"
        Me.利用者名DataGridViewTextBoxColumn.ReadOnly = True
        Me.利用者名DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.利用者名DataGridViewTextBoxColumn.Width = 120
        '
        '申請区分DataGridViewTextBoxColumn
        '
        Me.申請区分DataGridViewTextBoxColumn.DataPropertyName = "申請区分"
        Me.申請区分DataGridViewTextBoxColumn.HeaderText = "申請区分"
        Me.申請区分DataGridViewTextBoxColumn.Name = "申請区分DataGridViewTextBoxColumn"
        Me.申請区分DataGridViewTextBoxColumn.ReadOnly = True
        Me.申請区分DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.申請区分DataGridViewTextBoxColumn.Width = 70
        '
        '要介護度DataGridViewTextBoxColumn
        '
        Me.要介護度DataGridViewTextBoxColumn.DataPropertyName = "要介護度"
        Me.要介護度DataGridViewTextBoxColumn.HeaderText = "要介護度"
        Me.要介護度DataGridViewTextBoxColumn.Name = "要介護度DataGridViewTextBoxColumn"
        Me.要介護度DataGridViewTextBoxColumn.ReadOnly = True
        Me.要介護度DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.要介護度DataGridViewTextBoxColumn.Width = 70
        '
        '状態DataGridViewTextBoxColumn
        '
        Me.状態DataGridViewTextBoxColumn.DataPropertyName = "状態"
        Me.状態DataGridViewTextBoxColumn.HeaderText = "状態"
        Me.状態DataGridViewTextBoxColumn.Name = "状態DataGridViewTextBoxColumn"
        Me.状態DataGridViewTextBoxColumn.ReadOnly = True
        Me.状態DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.状態DataGridViewTextBoxColumn.Width = 60
        '
        '証記載保険者DataGridViewTextBoxColumn
        '
        Me.証記載保険者DataGridViewTextBoxColumn.DataPropertyName = "証記載保険者"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.証記載保険者DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.証記載保険者DataGridViewTextBoxColumn.HeaderText = "証記載保険者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（施設所在保険者）"
        Me.証記載保険者DataGridViewTextBoxColumn.Name = "証記載保険者DataGridViewTextBoxColumn"
        Me.証記載保険者DataGridViewTextBoxColumn.ReadOnly = True
        Me.証記載保険者DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.証記載保険者DataGridViewTextBoxColumn.Width = 120
        '
        '算定サービスコードDataGridViewTextBoxColumn
        '
        Me.算定サービスコードDataGridViewTextBoxColumn.DataPropertyName = "算定サービスコード"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.算定サービスコードDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.算定サービスコードDataGridViewTextBoxColumn.HeaderText = "算定サービスコード"
        Me.算定サービスコードDataGridViewTextBoxColumn.Name = "算定サービスコードDataGridViewTextBoxColumn"
        Me.算定サービスコードDataGridViewTextBoxColumn.ReadOnly = True
        Me.算定サービスコードDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.算定サービスコードDataGridViewTextBoxColumn.Width = 485
        '
        'f実績管理_介護予防ケアマネジメント費設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.lbl注意書き)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Controls.Add(Me.btn前月からの一括複写)
        Me.Controls.Add(Me.btn居宅介護支援費設定)
        Me.Controls.Add(Me.btn介護予防ケアマネジメント費設定)
        Me.Controls.Add(Me.view介護予防ケアマネジメント費_一覧)
        Me.Controls.Add(Me.grp検索条件)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_介護予防ケアマネジメント費設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fケア実績_一覧"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase担当者指定.ResumeLayout(False)
        Me.zBase担当者指定.PerformLayout()
        Me.grp検索条件.ResumeLayout(False)
        Me.grp検索条件.PerformLayout()
        CType(Me.view介護予防ケアマネジメント費_一覧, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c介護予防ケアマネジメント費_一覧データBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents zBase担当者指定 As System.Windows.Forms.Panel
    Friend WithEvents lbl担当者_支援事業者 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents grp検索条件 As System.Windows.Forms.GroupBox
    Friend WithEvents view介護予防ケアマネジメント費_一覧 As System.Windows.Forms.DataGridView
    Friend WithEvents c介護予防ケアマネジメント費_一覧データBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents btn居宅介護支援費設定 As FirstCareV5.MyButton
    Friend WithEvents btn介護予防ケアマネジメント費設定 As FirstCareV5.MyButton
    Friend WithEvents btn前月からの一括複写 As System.Windows.Forms.Button
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl注意書き As System.Windows.Forms.Label
    Friend WithEvents 利用者名DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 申請区分DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 要介護度DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 状態DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 証記載保険者DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 算定サービスコードDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
