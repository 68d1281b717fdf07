<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_総合事業サービスコード画面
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.氏名ラベル = New System.Windows.Forms.Label()
        Me.btnCSV取り込み = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.lbl保険者番号 = New System.Windows.Forms.Label()
        Me.pic氏名 = New System.Windows.Forms.PictureBox()
        Me.dgvサービスコード = New System.Windows.Forms.DataGridView()
        Me.サービス種類 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.サービス項目コード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.サービス名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.単位数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.給付率 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.利用者負担額 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.適用開始年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.適用終了年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.算定単位 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.制限日数回数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.算定回数制限期間 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.支給限度額対象区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.事業対象者実施区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.要支援１実施区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.要支援２実施区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.国保連合会委託区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.作成年月日 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ファイル名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbサービス種類 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.chk期限なし = New System.Windows.Forms.CheckBox()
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
        Me.btnサービスコード画面へ = New FirstCareV5.MyButton()
        Me.btn単価設定画面へ = New FirstCareV5.MyButton()
        Me.pnl検索 = New System.Windows.Forms.Panel()
        Me.pnl画面切替 = New System.Windows.Forms.Panel()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label最終更新日タイトル = New System.Windows.Forms.Label()
        Me.lbl最終更新日 = New System.Windows.Forms.Label()
        Me.btn標準マスタから取り込み = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvサービスコード, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl検索.SuspendLayout()
        Me.pnl画面切替.SuspendLayout()
        Me.SuspendLayout()
        '
        '氏名ラベル
        '
        Me.氏名ラベル.AutoSize = True
        Me.氏名ラベル.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.氏名ラベル.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.氏名ラベル.Location = New System.Drawing.Point(25, 72)
        Me.氏名ラベル.Name = "氏名ラベル"
        Me.氏名ラベル.Size = New System.Drawing.Size(72, 13)
        Me.氏名ラベル.TabIndex = 122
        Me.氏名ラベル.Text = "保険者名称"
        '
        'btnCSV取り込み
        '
        Me.btnCSV取り込み.Location = New System.Drawing.Point(765, 78)
        Me.btnCSV取り込み.Name = "btnCSV取り込み"
        Me.btnCSV取り込み.Size = New System.Drawing.Size(171, 26)
        Me.btnCSV取り込み.TabIndex = 0
        Me.btnCSV取り込み.Tag = ""
        Me.btnCSV取り込み.Text = "CSV取り込み"
        Me.btnCSV取り込み.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.ネームプレート_8_登録
        Me.PictureBox2.Location = New System.Drawing.Point(18, 45)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(712, 57)
        Me.PictureBox2.TabIndex = 105
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1018, 669)
        Me.PictureBox1.TabIndex = 204
        Me.PictureBox1.TabStop = False
        '
        'lbl名称
        '
        Me.lbl名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称.Location = New System.Drawing.Point(114, 69)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(289, 16)
        Me.lbl名称.TabIndex = 207
        Me.lbl名称.Tag = ""
        '
        'lbl保険者番号
        '
        Me.lbl保険者番号.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl保険者番号.Location = New System.Drawing.Point(115, 57)
        Me.lbl保険者番号.Name = "lbl保険者番号"
        Me.lbl保険者番号.Size = New System.Drawing.Size(285, 12)
        Me.lbl保険者番号.TabIndex = 206
        Me.lbl保険者番号.Tag = ""
        '
        'pic氏名
        '
        Me.pic氏名.Image = My.Resources.Resources.名前欄_8各種登録_長
        Me.pic氏名.Location = New System.Drawing.Point(103, 51)
        Me.pic氏名.Name = "pic氏名"
        Me.pic氏名.Size = New System.Drawing.Size(309, 35)
        Me.pic氏名.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic氏名.TabIndex = 205
        Me.pic氏名.TabStop = False
        '
        'dgvサービスコード
        '
        Me.dgvサービスコード.AllowUserToAddRows = False
        Me.dgvサービスコード.AllowUserToDeleteRows = False
        Me.dgvサービスコード.AllowUserToResizeColumns = False
        Me.dgvサービスコード.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvサービスコード.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvサービスコード.ColumnHeadersHeight = 35
        Me.dgvサービスコード.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvサービスコード.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.サービス種類, Me.サービス項目コード, Me.サービス名称, Me.単位数, Me.給付率, Me.利用者負担額, Me.適用開始年月, Me.適用終了年月, Me.算定単位, Me.制限日数回数, Me.算定回数制限期間, Me.支給限度額対象区分, Me.事業対象者実施区分, Me.要支援１実施区分, Me.要支援２実施区分, Me.国保連合会委託区分, Me.作成年月日, Me.ファイル名})
        Me.dgvサービスコード.Location = New System.Drawing.Point(21, 171)
        Me.dgvサービスコード.Name = "dgvサービスコード"
        Me.dgvサービスコード.ReadOnly = True
        Me.dgvサービスコード.RowHeadersVisible = False
        Me.dgvサービスコード.RowTemplate.Height = 21
        Me.dgvサービスコード.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvサービスコード.Size = New System.Drawing.Size(962, 456)
        Me.dgvサービスコード.TabIndex = 3
        '
        'サービス種類
        '
        Me.サービス種類.DataPropertyName = "サービス種類"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.サービス種類.DefaultCellStyle = DataGridViewCellStyle2
        Me.サービス種類.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "種類"
        Me.サービス種類.Name = "サービス種類"
        Me.サービス種類.ReadOnly = True
        Me.サービス種類.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービス種類.Width = 50
        '
        'サービス項目コード
        '
        Me.サービス項目コード.DataPropertyName = "サービス項目コード"
        Me.サービス項目コード.FillWeight = 70.0!
        Me.サービス項目コード.HeaderText = "サービス項目" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.サービス項目コード.Name = "サービス項目コード"
        Me.サービス項目コード.ReadOnly = True
        Me.サービス項目コード.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービス項目コード.Width = 80
        '
        'サービス名称
        '
        Me.サービス名称.DataPropertyName = "サービス名称"
        Me.サービス名称.HeaderText = "サービス名称"
        Me.サービス名称.Name = "サービス名称"
        Me.サービス名称.ReadOnly = True
        Me.サービス名称.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービス名称.Width = 330
        '
        '単位数
        '
        Me.単位数.DataPropertyName = "単位数"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.単位数.DefaultCellStyle = DataGridViewCellStyle3
        Me.単位数.HeaderText = "単位数"
        Me.単位数.Name = "単位数"
        Me.単位数.ReadOnly = True
        Me.単位数.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.単位数.Width = 50
        '
        '給付率
        '
        Me.給付率.DataPropertyName = "給付率"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.給付率.DefaultCellStyle = DataGridViewCellStyle4
        Me.給付率.HeaderText = "給付率"
        Me.給付率.Name = "給付率"
        Me.給付率.ReadOnly = True
        Me.給付率.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.給付率.Width = 50
        '
        '利用者負担額
        '
        Me.利用者負担額.DataPropertyName = "利用者負担額"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.利用者負担額.DefaultCellStyle = DataGridViewCellStyle5
        Me.利用者負担額.HeaderText = "利用者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "負担額"
        Me.利用者負担額.Name = "利用者負担額"
        Me.利用者負担額.ReadOnly = True
        Me.利用者負担額.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.利用者負担額.Width = 70
        '
        '適用開始年月
        '
        Me.適用開始年月.DataPropertyName = "適用開始年月"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.適用開始年月.DefaultCellStyle = DataGridViewCellStyle6
        Me.適用開始年月.HeaderText = "適用開始年月"
        Me.適用開始年月.Name = "適用開始年月"
        Me.適用開始年月.ReadOnly = True
        Me.適用開始年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.適用開始年月.Width = 90
        '
        '適用終了年月
        '
        Me.適用終了年月.DataPropertyName = "適用終了年月"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.適用終了年月.DefaultCellStyle = DataGridViewCellStyle7
        Me.適用終了年月.HeaderText = "適用終了年月"
        Me.適用終了年月.Name = "適用終了年月"
        Me.適用終了年月.ReadOnly = True
        Me.適用終了年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.適用終了年月.Width = 90
        '
        '算定単位
        '
        Me.算定単位.DataPropertyName = "算定単位"
        Me.算定単位.HeaderText = "算定" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "単位"
        Me.算定単位.Name = "算定単位"
        Me.算定単位.ReadOnly = True
        Me.算定単位.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.算定単位.Width = 40
        '
        '制限日数回数
        '
        Me.制限日数回数.DataPropertyName = "制限日数_回数"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.制限日数回数.DefaultCellStyle = DataGridViewCellStyle8
        Me.制限日数回数.HeaderText = "制限" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "日数・回数"
        Me.制限日数回数.Name = "制限日数回数"
        Me.制限日数回数.ReadOnly = True
        Me.制限日数回数.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.制限日数回数.Width = 80
        '
        '算定回数制限期間
        '
        Me.算定回数制限期間.DataPropertyName = "算定回数制限期間"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.算定回数制限期間.DefaultCellStyle = DataGridViewCellStyle9
        Me.算定回数制限期間.HeaderText = "算定回数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "制限期間"
        Me.算定回数制限期間.Name = "算定回数制限期間"
        Me.算定回数制限期間.ReadOnly = True
        Me.算定回数制限期間.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.算定回数制限期間.Width = 80
        '
        '支給限度額対象区分
        '
        Me.支給限度額対象区分.DataPropertyName = "支給限度額対象区分"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.支給限度額対象区分.DefaultCellStyle = DataGridViewCellStyle10
        Me.支給限度額対象区分.HeaderText = "支給限度額" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "対象"
        Me.支給限度額対象区分.Name = "支給限度額対象区分"
        Me.支給限度額対象区分.ReadOnly = True
        Me.支給限度額対象区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.支給限度額対象区分.Width = 80
        '
        '事業対象者実施区分
        '
        Me.事業対象者実施区分.DataPropertyName = "事業対象者実施区分"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.事業対象者実施区分.DefaultCellStyle = DataGridViewCellStyle11
        Me.事業対象者実施区分.HeaderText = "事業対象者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実施区分"
        Me.事業対象者実施区分.Name = "事業対象者実施区分"
        Me.事業対象者実施区分.ReadOnly = True
        Me.事業対象者実施区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.事業対象者実施区分.Width = 90
        '
        '要支援１実施区分
        '
        Me.要支援１実施区分.DataPropertyName = "要支援１受給者実施区分"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.要支援１実施区分.DefaultCellStyle = DataGridViewCellStyle12
        Me.要支援１実施区分.HeaderText = "要支援１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実施区分"
        Me.要支援１実施区分.Name = "要支援１実施区分"
        Me.要支援１実施区分.ReadOnly = True
        Me.要支援１実施区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.要支援１実施区分.Width = 70
        '
        '要支援２実施区分
        '
        Me.要支援２実施区分.DataPropertyName = "要支援２受給者実施区分"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.要支援２実施区分.DefaultCellStyle = DataGridViewCellStyle13
        Me.要支援２実施区分.HeaderText = "要支援２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実施区分"
        Me.要支援２実施区分.Name = "要支援２実施区分"
        Me.要支援２実施区分.ReadOnly = True
        Me.要支援２実施区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.要支援２実施区分.Width = 70
        '
        '国保連合会委託区分
        '
        Me.国保連合会委託区分.DataPropertyName = "国保連合会委託区分"
        Me.国保連合会委託区分.HeaderText = "国保連合会" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "委託区分"
        Me.国保連合会委託区分.Name = "国保連合会委託区分"
        Me.国保連合会委託区分.ReadOnly = True
        Me.国保連合会委託区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.国保連合会委託区分.Width = 80
        '
        '作成年月日
        '
        Me.作成年月日.DataPropertyName = "作成年月日"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.作成年月日.DefaultCellStyle = DataGridViewCellStyle14
        Me.作成年月日.HeaderText = "作成年月日"
        Me.作成年月日.Name = "作成年月日"
        Me.作成年月日.ReadOnly = True
        Me.作成年月日.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.作成年月日.Width = 110
        '
        'ファイル名
        '
        Me.ファイル名.DataPropertyName = "ファイル名"
        Me.ファイル名.HeaderText = "ファイル名"
        Me.ファイル名.Name = "ファイル名"
        Me.ファイル名.ReadOnly = True
        Me.ファイル名.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ファイル名.Width = 180
        '
        'cmbサービス種類
        '
        Me.cmbサービス種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbサービス種類.FormattingEnabled = True
        Me.cmbサービス種類.Location = New System.Drawing.Point(75, 7)
        Me.cmbサービス種類.Name = "cmbサービス種類"
        Me.cmbサービス種類.Size = New System.Drawing.Size(181, 20)
        Me.cmbサービス種類.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 12)
        Me.Label1.TabIndex = 347
        Me.Label1.Text = "サービス種類"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(324, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 349
        Me.Label2.Text = "対象年月"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Items.AddRange(New Object() {"201504", "201508"})
        Me.cmb対象年月.Location = New System.Drawing.Point(385, 7)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(97, 20)
        Me.cmb対象年月.TabIndex = 1
        '
        'chk期限なし
        '
        Me.chk期限なし.AutoSize = True
        Me.chk期限なし.Location = New System.Drawing.Point(563, 9)
        Me.chk期限なし.Name = "chk期限なし"
        Me.chk期限なし.Size = New System.Drawing.Size(160, 16)
        Me.chk期限なし.TabIndex = 2
        Me.chk期限なし.Text = "適用終了日未定だけを表示"
        Me.chk期限なし.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "サービス種類"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn1.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "種類"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "サービス項目コード"
        Me.DataGridViewTextBoxColumn2.FillWeight = 70.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "サービス項目" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "サービス名称"
        Me.DataGridViewTextBoxColumn3.HeaderText = "サービス名称"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 330
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "単位数"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn4.HeaderText = "単位数"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "給付率"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn5.HeaderText = "給付率"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "利用者負担額"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn6.HeaderText = "利用者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "負担額"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "適用開始年月"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn7.HeaderText = "適用開始年月"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 90
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "適用終了年月"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn8.HeaderText = "適用終了年月"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 90
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "算定単位"
        Me.DataGridViewTextBoxColumn9.HeaderText = "算定" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "単位"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "制限日数_回数"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn10.HeaderText = "制限" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "日数・回数"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "算定回数制限期間"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn11.HeaderText = "算定回数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "制限期間"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "支給限度額対象区分"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn12.HeaderText = "支給限度額" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "対象"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "事業対象者実施区分"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn13.HeaderText = "事業対象者" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実施区分"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 90
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "要支援１受給者実施区分"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn14.HeaderText = "要支援１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実施区分"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 70
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "要支援２受給者実施区分"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn15.HeaderText = "要支援２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実施区分"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 70
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "国保連合会委託区分"
        Me.DataGridViewTextBoxColumn16.HeaderText = "国保連合会" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "委託区分"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 90
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "作成年月日"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn17.HeaderText = "作成年月日"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 120
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "ファイル名"
        Me.DataGridViewTextBoxColumn18.HeaderText = "ファイル名"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 160
        '
        'btnサービスコード画面へ
        '
        Me.btnサービスコード画面へ._MyIs選択中ダブルクリック不可 = True
        Me.btnサービスコード画面へ._MyIs選択状態 = True
        Me.btnサービスコード画面へ._Myツールチップ = ""
        Me.btnサービスコード画面へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービスコード画面へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnサービスコード画面へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._Myボタンタイプ = FCLib.en.ButtonType.ファンクション青
        Me.btnサービスコード画面へ._My文字列 = "サービスコード"
        Me.btnサービスコード画面へ._My文字列フォント = Nothing
        Me.btnサービスコード画面へ._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btnサービスコード画面へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービスコード画面へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnサービスコード画面へ._My無効_表面色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービスコード画面へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btnサービスコード画面へ._My通常_表面色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnサービスコード画面へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnサービスコード画面へ.Location = New System.Drawing.Point(1, 1)
        Me.btnサービスコード画面へ.Name = "btnサービスコード画面へ"
        Me.btnサービスコード画面へ.Size = New System.Drawing.Size(117, 26)
        Me.btnサービスコード画面へ.TabIndex = 354
        '
        'btn単価設定画面へ
        '
        Me.btn単価設定画面へ._MyIs選択中ダブルクリック不可 = True
        Me.btn単価設定画面へ._MyIs選択状態 = False
        Me.btn単価設定画面へ._Myツールチップ = ""
        Me.btn単価設定画面へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn単価設定画面へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._Myボタンタイプ = FCLib.en.ButtonType.ファンクション青
        Me.btn単価設定画面へ._My文字列 = "単価設定"
        Me.btn単価設定画面へ._My文字列フォント = Nothing
        Me.btn単価設定画面へ._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn単価設定画面へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn単価設定画面へ._My無効_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn単価設定画面へ._My通常_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn単価設定画面へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn単価設定画面へ.Location = New System.Drawing.Point(143, 1)
        Me.btn単価設定画面へ.Name = "btn単価設定画面へ"
        Me.btn単価設定画面へ.Size = New System.Drawing.Size(117, 26)
        Me.btn単価設定画面へ.TabIndex = 352
        '
        'pnl検索
        '
        Me.pnl検索.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnl検索.Controls.Add(Me.Label1)
        Me.pnl検索.Controls.Add(Me.chk期限なし)
        Me.pnl検索.Controls.Add(Me.cmbサービス種類)
        Me.pnl検索.Controls.Add(Me.cmb対象年月)
        Me.pnl検索.Controls.Add(Me.Label2)
        Me.pnl検索.Location = New System.Drawing.Point(21, 140)
        Me.pnl検索.Name = "pnl検索"
        Me.pnl検索.Size = New System.Drawing.Size(726, 28)
        Me.pnl検索.TabIndex = 2
        '
        'pnl画面切替
        '
        Me.pnl画面切替.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnl画面切替.Controls.Add(Me.btnサービスコード画面へ)
        Me.pnl画面切替.Controls.Add(Me.btn単価設定画面へ)
        Me.pnl画面切替.Location = New System.Drawing.Point(18, 104)
        Me.pnl画面切替.Name = "pnl画面切替"
        Me.pnl画面切替.Size = New System.Drawing.Size(261, 29)
        Me.pnl画面切替.TabIndex = 1
        '
        'lbl件数
        '
        Me.lbl件数.Location = New System.Drawing.Point(930, 633)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(50, 12)
        Me.lbl件数.TabIndex = 358
        Me.lbl件数.Text = "0件"
        Me.lbl件数.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(871, 633)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 359
        Me.Label4.Text = "表示件数"
        '
        'Label最終更新日タイトル
        '
        Me.Label最終更新日タイトル.AutoSize = True
        Me.Label最終更新日タイトル.Location = New System.Drawing.Point(642, 633)
        Me.Label最終更新日タイトル.Name = "Label最終更新日タイトル"
        Me.Label最終更新日タイトル.Size = New System.Drawing.Size(53, 12)
        Me.Label最終更新日タイトル.TabIndex = 360
        Me.Label最終更新日タイトル.Text = "更新日時"
        '
        'lbl最終更新日
        '
        Me.lbl最終更新日.Location = New System.Drawing.Point(701, 633)
        Me.lbl最終更新日.Name = "lbl最終更新日"
        Me.lbl最終更新日.Size = New System.Drawing.Size(102, 12)
        Me.lbl最終更新日.TabIndex = 361
        Me.lbl最終更新日.Text = "平成28年01月10日"
        Me.lbl最終更新日.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn標準マスタから取り込み
        '
        Me.btn標準マスタから取り込み.Location = New System.Drawing.Point(765, 110)
        Me.btn標準マスタから取り込み.Name = "btn標準マスタから取り込み"
        Me.btn標準マスタから取り込み.Size = New System.Drawing.Size(171, 26)
        Me.btn標準マスタから取り込み.TabIndex = 362
        Me.btn標準マスタから取り込み.Text = "A2/A6：標準マスタから取り込み"
        Me.btn標準マスタから取り込み.UseVisualStyleBackColor = True
        '
        'f登録_総合事業サービスコード画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 669)
        Me.Controls.Add(Me.btn標準マスタから取り込み)
        Me.Controls.Add(Me.lbl最終更新日)
        Me.Controls.Add(Me.Label最終更新日タイトル)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl件数)
        Me.Controls.Add(Me.pnl画面切替)
        Me.Controls.Add(Me.pnl検索)
        Me.Controls.Add(Me.dgvサービスコード)
        Me.Controls.Add(Me.lbl名称)
        Me.Controls.Add(Me.lbl保険者番号)
        Me.Controls.Add(Me.pic氏名)
        Me.Controls.Add(Me.btnCSV取り込み)
        Me.Controls.Add(Me.氏名ラベル)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_総合事業サービスコード画面"
        Me.ShowInTaskbar = False
        Me.Text = "f登録_保険者画面"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvサービスコード, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl検索.ResumeLayout(False)
        Me.pnl検索.PerformLayout()
        Me.pnl画面切替.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents 氏名ラベル As System.Windows.Forms.Label
    Friend WithEvents btnCSV取り込み As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
    Friend WithEvents lbl保険者番号 As System.Windows.Forms.Label
    Friend WithEvents pic氏名 As System.Windows.Forms.PictureBox
    Friend WithEvents dgvサービスコード As System.Windows.Forms.DataGridView
    Friend WithEvents cmbサービス種類 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents btn単価設定画面へ As FirstCareV5.MyButton
    Friend WithEvents btnサービスコード画面へ As FirstCareV5.MyButton
    Friend WithEvents chk期限なし As System.Windows.Forms.CheckBox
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
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnl検索 As System.Windows.Forms.Panel
    Friend WithEvents pnl画面切替 As System.Windows.Forms.Panel
    Friend WithEvents サービス種類 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サービス項目コード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サービス名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 単位数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 給付率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 利用者負担額 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 適用開始年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 適用終了年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 算定単位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 制限日数回数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 算定回数制限期間 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 支給限度額対象区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 事業対象者実施区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 要支援１実施区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 要支援２実施区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 国保連合会委託区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 作成年月日 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ファイル名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label最終更新日タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl最終更新日 As System.Windows.Forms.Label
    Friend WithEvents btn標準マスタから取り込み As System.Windows.Forms.Button
End Class
