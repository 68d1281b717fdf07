<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_福祉用具画面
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f登録_福祉用具画面))
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt新価格 = New System.Windows.Forms.TextBox()
        Me.txt価格 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmb新価格適用開始年月 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmb価格適用開始年月 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grid価格履歴 = New System.Windows.Forms.DataGridView()
        Me._価格適用開始年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._価格適用終了年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.価格適用年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._全国平均貸与価格 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._貸与価格の上限 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._商品名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._商品コード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._型番 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._法人名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rb税区分_非課税 = New System.Windows.Forms.RadioButton()
        Me.rb税区分_課税 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmb事業者 = New System.Windows.Forms.ComboBox()
        Me.txt商品コード = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmb貸与品の種類 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt商品名_カナ = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MyHistoryCombo3 = New FirstCareV5.MyHistoryCombo()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.MyHistoryCombo2 = New FirstCareV5.MyHistoryCombo()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.MyTel11 = New FirstCareV5.MyTel()
        Me.MyTel12 = New FirstCareV5.MyTel()
        Me.MyTel7 = New FirstCareV5.MyTel()
        Me.MyTel8 = New FirstCareV5.MyTel()
        Me.MyTel3 = New FirstCareV5.MyTel()
        Me.MyTel1 = New FirstCareV5.MyTel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt商品名 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn上限一覧取り込み = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.My登録情報_その他情報PageButton1 = New FirstCareV5.My登録情報_その他情報PageButton()
        Me.txt登録コード = New FirstCareV5.MyNumeric()
        Me.bindingSource福祉用具厚労省 = New System.Windows.Forms.BindingSource(Me.components)
        Me.btn新価格一括取込 = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grid価格履歴, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bindingSource福祉用具厚労省, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.txt新価格)
        Me.Panel3.Controls.Add(Me.txt価格)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.cmb新価格適用開始年月)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.cmb価格適用開始年月)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.cmb事業者)
        Me.Panel3.Controls.Add(Me.txt商品コード)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.cmb貸与品の種類)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txt商品名_カナ)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txt商品名)
        Me.Panel3.Location = New System.Drawing.Point(35, 124)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(941, 514)
        Me.Panel3.TabIndex = 0
        '
        'txt新価格
        '
        Me.txt新価格.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt新価格.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt新価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt新価格.Location = New System.Drawing.Point(127, 166)
        Me.txt新価格.Margin = New System.Windows.Forms.Padding(0)
        Me.txt新価格.MaxLength = 10
        Me.txt新価格.Multiline = True
        Me.txt新価格.Name = "txt新価格"
        Me.txt新価格.Size = New System.Drawing.Size(80, 20)
        Me.txt新価格.TabIndex = 5
        Me.txt新価格.Tag = "価格_201910,varchar,10"
        '
        'txt価格
        '
        Me.txt価格.BackColor = System.Drawing.Color.White
        Me.txt価格.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt価格.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt価格.Location = New System.Drawing.Point(127, 189)
        Me.txt価格.Margin = New System.Windows.Forms.Padding(0)
        Me.txt価格.MaxLength = 10
        Me.txt価格.Multiline = True
        Me.txt価格.Name = "txt価格"
        Me.txt価格.Size = New System.Drawing.Size(80, 20)
        Me.txt価格.TabIndex = 7
        Me.txt価格.Tag = "価格,varchar,10"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 169)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 13)
        Me.Label20.TabIndex = 373
        Me.Label20.Text = "令和元年10月以降"
        '
        'cmb新価格適用開始年月
        '
        Me.cmb新価格適用開始年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb新価格適用開始年月.DropDownWidth = 100
        Me.cmb新価格適用開始年月.FormattingEnabled = True
        Me.cmb新価格適用開始年月.Location = New System.Drawing.Point(213, 166)
        Me.cmb新価格適用開始年月.Name = "cmb新価格適用開始年月"
        Me.cmb新価格適用開始年月.Size = New System.Drawing.Size(127, 20)
        Me.cmb新価格適用開始年月.TabIndex = 6
        Me.cmb新価格適用開始年月.Tag = "価格適用開始年月_201910,varchar,8"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(12, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 13)
        Me.Label19.TabIndex = 370
        Me.Label19.Text = "令和元年9月以前"
        '
        'cmb価格適用開始年月
        '
        Me.cmb価格適用開始年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb価格適用開始年月.DropDownWidth = 100
        Me.cmb価格適用開始年月.FormattingEnabled = True
        Me.cmb価格適用開始年月.Location = New System.Drawing.Point(213, 189)
        Me.cmb価格適用開始年月.Name = "cmb価格適用開始年月"
        Me.cmb価格適用開始年月.Size = New System.Drawing.Size(127, 20)
        Me.cmb価格適用開始年月.TabIndex = 8
        Me.cmb価格適用開始年月.Tag = "価格適用開始年月,varchar,8"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(238, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 367
        Me.Label14.Text = "上限一覧年月"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.grid価格履歴)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 367)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(895, 139)
        Me.GroupBox2.TabIndex = 366
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "価格設定履歴"
        '
        'grid価格履歴
        '
        Me.grid価格履歴.AllowUserToAddRows = False
        Me.grid価格履歴.AllowUserToDeleteRows = False
        Me.grid価格履歴.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.grid価格履歴.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("メイリオ", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid価格履歴.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid価格履歴.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grid価格履歴.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._価格適用開始年月, Me._価格適用終了年月, Me.価格適用年月, Me._全国平均貸与価格, Me._貸与価格の上限, Me._商品名, Me._商品コード, Me._型番, Me._法人名})
        Me.grid価格履歴.Location = New System.Drawing.Point(2, 18)
        Me.grid価格履歴.MultiSelect = False
        Me.grid価格履歴.Name = "grid価格履歴"
        Me.grid価格履歴.ReadOnly = True
        Me.grid価格履歴.RowHeadersVisible = False
        Me.grid価格履歴.RowHeadersWidth = 4
        Me.grid価格履歴.RowTemplate.Height = 21
        Me.grid価格履歴.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid価格履歴.Size = New System.Drawing.Size(887, 115)
        Me.grid価格履歴.TabIndex = 195
        Me.grid価格履歴.TabStop = False
        '
        '_価格適用開始年月
        '
        Me._価格適用開始年月.DataPropertyName = "_価格適用開始年月"
        Me._価格適用開始年月.Frozen = True
        Me._価格適用開始年月.HeaderText = "価格適用開始年月"
        Me._価格適用開始年月.Name = "_価格適用開始年月"
        Me._価格適用開始年月.ReadOnly = True
        Me._価格適用開始年月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._価格適用開始年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._価格適用開始年月.Visible = False
        Me._価格適用開始年月.Width = 200
        '
        '_価格適用終了年月
        '
        Me._価格適用終了年月.DataPropertyName = "_価格適用終了年月"
        Me._価格適用終了年月.HeaderText = "価格適用終了年月"
        Me._価格適用終了年月.Name = "_価格適用終了年月"
        Me._価格適用終了年月.ReadOnly = True
        Me._価格適用終了年月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._価格適用終了年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._価格適用終了年月.Visible = False
        '
        '価格適用年月
        '
        Me.価格適用年月.DataPropertyName = "_価格適用年月"
        Me.価格適用年月.Frozen = True
        Me.価格適用年月.HeaderText = "価格適用年月"
        Me.価格適用年月.Name = "価格適用年月"
        Me.価格適用年月.ReadOnly = True
        Me.価格適用年月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.価格適用年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.価格適用年月.Width = 175
        '
        '_全国平均貸与価格
        '
        Me._全国平均貸与価格.DataPropertyName = "_全国平均貸与価格"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._全国平均貸与価格.DefaultCellStyle = DataGridViewCellStyle2
        Me._全国平均貸与価格.HeaderText = "全国平均貸与価格"
        Me._全国平均貸与価格.Name = "_全国平均貸与価格"
        Me._全国平均貸与価格.ReadOnly = True
        Me._全国平均貸与価格.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._全国平均貸与価格.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._全国平均貸与価格.Width = 105
        '
        '_貸与価格の上限
        '
        Me._貸与価格の上限.DataPropertyName = "_貸与価格の上限"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me._貸与価格の上限.DefaultCellStyle = DataGridViewCellStyle3
        Me._貸与価格の上限.HeaderText = "貸与価格の上限"
        Me._貸与価格の上限.Name = "_貸与価格の上限"
        Me._貸与価格の上限.ReadOnly = True
        Me._貸与価格の上限.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._貸与価格の上限.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._貸与価格の上限.Width = 105
        '
        '_商品名
        '
        Me._商品名.DataPropertyName = "_商品名"
        Me._商品名.HeaderText = "商品名"
        Me._商品名.Name = "_商品名"
        Me._商品名.ReadOnly = True
        Me._商品名.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._商品名.Width = 250
        '
        '_商品コード
        '
        Me._商品コード.DataPropertyName = "_商品コード"
        Me._商品コード.HeaderText = "商品コード"
        Me._商品コード.Name = "_商品コード"
        Me._商品コード.ReadOnly = True
        Me._商品コード.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._商品コード.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._商品コード.Visible = False
        '
        '_型番
        '
        Me._型番.DataPropertyName = "_型番"
        Me._型番.HeaderText = "型番"
        Me._型番.Name = "_型番"
        Me._型番.ReadOnly = True
        Me._型番.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._型番.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._型番.Width = 80
        '
        '_法人名
        '
        Me._法人名.DataPropertyName = "_法人名"
        Me._法人名.HeaderText = "法人名"
        Me._法人名.Name = "_法人名"
        Me._法人名.ReadOnly = True
        Me._法人名.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._法人名.Width = 153
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rb税区分_非課税)
        Me.Panel2.Controls.Add(Me.rb税区分_課税)
        Me.Panel2.Location = New System.Drawing.Point(128, 210)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(154, 22)
        Me.Panel2.TabIndex = 9
        Me.Panel2.TabStop = True
        '
        'rb税区分_非課税
        '
        Me.rb税区分_非課税.AutoSize = True
        Me.rb税区分_非課税.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb税区分_非課税.Location = New System.Drawing.Point(3, 3)
        Me.rb税区分_非課税.Name = "rb税区分_非課税"
        Me.rb税区分_非課税.Size = New System.Drawing.Size(59, 16)
        Me.rb税区分_非課税.TabIndex = 10
        Me.rb税区分_非課税.TabStop = True
        Me.rb税区分_非課税.Tag = "税区分,varchar,10,非課税"
        Me.rb税区分_非課税.Text = "非課税"
        Me.rb税区分_非課税.UseVisualStyleBackColor = True
        '
        'rb税区分_課税
        '
        Me.rb税区分_課税.AutoSize = True
        Me.rb税区分_課税.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb税区分_課税.Location = New System.Drawing.Point(68, 3)
        Me.rb税区分_課税.Name = "rb税区分_課税"
        Me.rb税区分_課税.Size = New System.Drawing.Size(83, 16)
        Me.rb税区分_課税.TabIndex = 11
        Me.rb税区分_課税.TabStop = True
        Me.rb税区分_課税.Tag = "税区分,varchar,10,課税"
        Me.rb税区分_課税.Text = "課税（内税）"
        Me.rb税区分_課税.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 214)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 364
        Me.Label13.Text = "税区分"
        '
        'cmb事業者
        '
        Me.cmb事業者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業者.DropDownWidth = 530
        Me.cmb事業者.FormattingEnabled = True
        Me.cmb事業者.Items.AddRange(New Object() {"1.車いす", "2.車いす付属品", "3.特殊寝台", "4.特殊寝台付属品", "5.床ずれ防止用具", "6.体位変換器", "7.手すり", "8.スロープ", "9.歩行器", "10.歩行補助つえ", "11.徘徊感知機器", "12.移動用リフト"})
        Me.cmb事業者.Location = New System.Drawing.Point(127, 35)
        Me.cmb事業者.Name = "cmb事業者"
        Me.cmb事業者.Size = New System.Drawing.Size(421, 20)
        Me.cmb事業者.TabIndex = 0
        Me.cmb事業者.Tag = "FK_サービス事業者,varchar,50"
        '
        'txt商品コード
        '
        Me.txt商品コード.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt商品コード.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt商品コード.Location = New System.Drawing.Point(127, 126)
        Me.txt商品コード.Name = "txt商品コード"
        Me.txt商品コード.Size = New System.Drawing.Size(128, 19)
        Me.txt商品コード.TabIndex = 4
        Me.txt商品コード.Tag = "商品コード,varchar,20"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(578, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(335, 116)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "備考"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox2.Location = New System.Drawing.Point(10, 17)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(313, 89)
        Me.TextBox2.TabIndex = 16
        Me.TextBox2.Tag = "備考,varchar,2000"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(8, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(926, 27)
        Me.Panel1.TabIndex = 363
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(15, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "福祉用具貸与品情報"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 361
        Me.Label12.Text = "提供事業所"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(257, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 12)
        Me.Label17.TabIndex = 359
        Me.Label17.Text = "（TAISコードなど半角文字20桁）"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(853, 39)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox1.TabIndex = 40
        Me.CheckBox1.Tag = "有効フラグ,varchar,1,反"
        Me.CheckBox1.Text = "無効"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(153, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 355
        Me.Label18.Text = "価格"
        '
        'cmb貸与品の種類
        '
        Me.cmb貸与品の種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb貸与品の種類.FormattingEnabled = True
        Me.cmb貸与品の種類.Items.AddRange(New Object() {"1.車いす", "2.車いす付属品", "3.特殊寝台", "4.特殊寝台付属品", "5.床ずれ防止用具", "6.体位変換器", "7.手すり", "8.スロープ", "9.歩行器", "10.歩行補助つえ", "11.徘徊感知機器", "12.移動用リフト", "13.自動排泄処理装置"})
        Me.cmb貸与品の種類.Location = New System.Drawing.Point(127, 58)
        Me.cmb貸与品の種類.Name = "cmb貸与品の種類"
        Me.cmb貸与品の種類.Size = New System.Drawing.Size(152, 20)
        Me.cmb貸与品の種類.TabIndex = 1
        Me.cmb貸与品の種類.Tag = "貸与品の種類,varchar,50"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "貸与品の種類"
        '
        'txt商品名_カナ
        '
        Me.txt商品名_カナ.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt商品名_カナ.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品名_カナ.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt商品名_カナ.Location = New System.Drawing.Point(127, 81)
        Me.txt商品名_カナ.MaxLength = 70
        Me.txt商品名_カナ.Name = "txt商品名_カナ"
        Me.txt商品名_カナ.Size = New System.Drawing.Size(421, 18)
        Me.txt商品名_カナ.TabIndex = 2
        Me.txt商品名_カナ.Tag = "商品名_カナ,varchar,100"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Controls.Add(Me.MyHistoryCombo3)
        Me.GroupBox5.Controls.Add(Me.TextBox5)
        Me.GroupBox5.Controls.Add(Me.MyHistoryCombo2)
        Me.GroupBox5.Controls.Add(Me.TextBox6)
        Me.GroupBox5.Controls.Add(Me.MyHistoryCombo1)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Controls.Add(Me.TextBox4)
        Me.GroupBox5.Controls.Add(Me.TextBox3)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.PictureBox3)
        Me.GroupBox5.Controls.Add(Me.MyTel11)
        Me.GroupBox5.Controls.Add(Me.MyTel12)
        Me.GroupBox5.Controls.Add(Me.MyTel7)
        Me.GroupBox5.Controls.Add(Me.MyTel8)
        Me.GroupBox5.Controls.Add(Me.MyTel3)
        Me.GroupBox5.Controls.Add(Me.MyTel1)
        Me.GroupBox5.Location = New System.Drawing.Point(19, 244)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(894, 115)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "商品に関する連絡先"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(264, 90)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(79, 19)
        Me.TextBox1.TabIndex = 32
        Me.TextBox1.Tag = "会社_担当者名3,varchar,50"
        '
        'MyHistoryCombo3
        '
        Me.MyHistoryCombo3._MyMax漢字文字数 = 30
        Me.MyHistoryCombo3._Myかな漢字モード = True
        Me.MyHistoryCombo3._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo3._Myツールチップ = Nothing
        Me.MyHistoryCombo3._Myデータ取得または設定 = ""
        Me.MyHistoryCombo3._Myヒストリ項目名 = "用具貸与_会社名"
        Me.MyHistoryCombo3.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo3.Location = New System.Drawing.Point(16, 89)
        Me.MyHistoryCombo3.Name = "MyHistoryCombo3"
        Me.MyHistoryCombo3.Size = New System.Drawing.Size(241, 20)
        Me.MyHistoryCombo3.TabIndex = 31
        Me.MyHistoryCombo3.Tag = "会社名3,varchar,100"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(264, 67)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(79, 19)
        Me.TextBox5.TabIndex = 27
        Me.TextBox5.Tag = "会社_担当者名2,varchar,50"
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2._MyMax漢字文字数 = 30
        Me.MyHistoryCombo2._Myかな漢字モード = True
        Me.MyHistoryCombo2._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo2._Myツールチップ = Nothing
        Me.MyHistoryCombo2._Myデータ取得または設定 = ""
        Me.MyHistoryCombo2._Myヒストリ項目名 = "用具貸与_会社名"
        Me.MyHistoryCombo2.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(16, 66)
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(241, 20)
        Me.MyHistoryCombo2.TabIndex = 26
        Me.MyHistoryCombo2.Tag = "会社名2,varchar,100"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(263, 45)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(80, 19)
        Me.TextBox6.TabIndex = 22
        Me.TextBox6.Tag = "会社_担当者名1,varchar,50"
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1._MyMax漢字文字数 = 30
        Me.MyHistoryCombo1._Myかな漢字モード = True
        Me.MyHistoryCombo1._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHistoryCombo1._Myツールチップ = Nothing
        Me.MyHistoryCombo1._Myデータ取得または設定 = ""
        Me.MyHistoryCombo1._Myヒストリ項目名 = "用具貸与_会社名"
        Me.MyHistoryCombo1.BackColor = System.Drawing.Color.White
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(16, 44)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(241, 20)
        Me.MyHistoryCombo1.TabIndex = 21
        Me.MyHistoryCombo1.Tag = "会社名1,varchar,100"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(529, 89)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(345, 19)
        Me.TextBox7.TabIndex = 35
        Me.TextBox7.Tag = "会社_コメント3,varchar,200"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(529, 66)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(345, 19)
        Me.TextBox4.TabIndex = 30
        Me.TextBox4.Tag = "会社_コメント2,varchar,200"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(528, 44)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(346, 19)
        Me.TextBox3.TabIndex = 25
        Me.TextBox3.Tag = "会社_コメント1,varchar,200"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(271, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 128
        Me.Label8.Text = "担当者名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(679, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "コメント"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(118, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "会社名"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(378, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "TEL"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(465, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "FAX"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(16, 18)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(858, 19)
        Me.PictureBox3.TabIndex = 183
        Me.PictureBox3.TabStop = False
        '
        'MyTel11
        '
        Me.MyTel11._My電話番号 = ""
        Me.MyTel11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel11.Location = New System.Drawing.Point(438, 89)
        Me.MyTel11.Name = "MyTel11"
        Me.MyTel11.Size = New System.Drawing.Size(85, 20)
        Me.MyTel11.TabIndex = 34
        Me.MyTel11.Tag = "会社_FAX3,varchar,20"
        '
        'MyTel12
        '
        Me.MyTel12._My電話番号 = ""
        Me.MyTel12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel12.Location = New System.Drawing.Point(350, 89)
        Me.MyTel12.Name = "MyTel12"
        Me.MyTel12.Size = New System.Drawing.Size(85, 20)
        Me.MyTel12.TabIndex = 33
        Me.MyTel12.Tag = "会社_TEL3,varchar,20"
        '
        'MyTel7
        '
        Me.MyTel7._My電話番号 = ""
        Me.MyTel7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel7.Location = New System.Drawing.Point(438, 66)
        Me.MyTel7.Name = "MyTel7"
        Me.MyTel7.Size = New System.Drawing.Size(85, 20)
        Me.MyTel7.TabIndex = 29
        Me.MyTel7.Tag = "会社_FAX2,varchar,20"
        '
        'MyTel8
        '
        Me.MyTel8._My電話番号 = ""
        Me.MyTel8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel8.Location = New System.Drawing.Point(350, 66)
        Me.MyTel8.Name = "MyTel8"
        Me.MyTel8.Size = New System.Drawing.Size(85, 20)
        Me.MyTel8.TabIndex = 28
        Me.MyTel8.Tag = "会社_TEL2,varchar,20"
        '
        'MyTel3
        '
        Me.MyTel3._My電話番号 = ""
        Me.MyTel3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel3.Location = New System.Drawing.Point(438, 44)
        Me.MyTel3.Name = "MyTel3"
        Me.MyTel3.Size = New System.Drawing.Size(85, 20)
        Me.MyTel3.TabIndex = 24
        Me.MyTel3.Tag = "会社_FAX1,varchar,20"
        '
        'MyTel1
        '
        Me.MyTel1._My電話番号 = ""
        Me.MyTel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyTel1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyTel1.Location = New System.Drawing.Point(350, 44)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(85, 20)
        Me.MyTel1.TabIndex = 23
        Me.MyTel1.Tag = "会社_TEL1,varchar,20"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 122
        Me.Label10.Text = "商品名"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(11, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "名称（カナ）"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "商品コード"
        '
        'txt商品名
        '
        Me.txt商品名.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt商品名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt商品名.Location = New System.Drawing.Point(127, 101)
        Me.txt商品名.MaxLength = 32
        Me.txt商品名.Name = "txt商品名"
        Me.txt商品名.Size = New System.Drawing.Size(421, 23)
        Me.txt商品名.TabIndex = 3
        Me.txt商品名.Tag = "商品名,varchar,200"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(645, 131)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(74, 22)
        Me.Button4.TabIndex = 1
        Me.Button4.Tag = "新規"
        Me.Button4.Text = "新規"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(805, 131)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(74, 22)
        Me.Button5.TabIndex = 3
        Me.Button5.Tag = "削除"
        Me.Button5.Text = "削除"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(725, 131)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(74, 22)
        Me.Button6.TabIndex = 2
        Me.Button6.Tag = "保存"
        Me.Button6.Text = "保存"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(884, 131)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(74, 22)
        Me.Button7.TabIndex = 4
        Me.Button7.Tag = "印刷"
        Me.Button7.Text = "印刷"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(337, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 357
        Me.Label16.Text = "登録コード"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(479, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "（英数字6桁）"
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
        'btn上限一覧取り込み
        '
        Me.btn上限一覧取り込み.Location = New System.Drawing.Point(839, 91)
        Me.btn上限一覧取り込み.Name = "btn上限一覧取り込み"
        Me.btn上限一覧取り込み.Size = New System.Drawing.Size(119, 26)
        Me.btn上限一覧取り込み.TabIndex = 359
        Me.btn上限一覧取り込み.Text = "上限一覧取り込み"
        Me.btn上限一覧取り込み.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "_価格適用開始年月"
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "価格適用    開始年月"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "_価格適用終了年月"
        Me.DataGridViewTextBoxColumn2.HeaderText = "価格適用    終了年月"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "_全国平均貸与価格"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "全国平均    貸与価格"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "_貸与価格の上限"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn4.HeaderText = "貸与価格の    上限"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "_商品名"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.HeaderText = "商品名"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "_商品コード"
        Me.DataGridViewTextBoxColumn6.HeaderText = "商品コード"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "_型番"
        Me.DataGridViewTextBoxColumn7.HeaderText = "型番"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 150
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "_法人名"
        Me.DataGridViewTextBoxColumn8.HeaderText = "法人名"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "_法人名"
        Me.DataGridViewTextBoxColumn9.HeaderText = "法人名"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 160
        '
        'My登録情報_その他情報PageButton1
        '
        Me.My登録情報_その他情報PageButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My登録情報_その他情報PageButton1.Location = New System.Drawing.Point(35, 38)
        Me.My登録情報_その他情報PageButton1.Name = "My登録情報_その他情報PageButton1"
        Me.My登録情報_その他情報PageButton1.Size = New System.Drawing.Size(941, 42)
        Me.My登録情報_その他情報PageButton1.TabIndex = 358
        '
        'txt登録コード
        '
        Me.txt登録コード._MyToolTip = ""
        Me.txt登録コード.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txt登録コード.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt登録コード.Isピリオドを許可する = True
        Me.txt登録コード.Isマイナスを許可する = True
        Me.txt登録コード.Location = New System.Drawing.Point(424, 3)
        Me.txt登録コード.Name = "txt登録コード"
        Me.txt登録コード.Size = New System.Drawing.Size(51, 19)
        Me.txt登録コード.TabIndex = 0
        Me.txt登録コード.Tag = "登録コード,varchar,6"
        '
        'bindingSource福祉用具厚労省
        '
        Me.bindingSource福祉用具厚労省.DataSource = GetType(FirstCareV5.cデータ_上限価格)
        '
        'btn新価格一括取込
        '
        Me.btn新価格一括取込.Location = New System.Drawing.Point(714, 91)
        Me.btn新価格一括取込.Name = "btn新価格一括取込"
        Me.btn新価格一括取込.Size = New System.Drawing.Size(119, 26)
        Me.btn新価格一括取込.TabIndex = 364
        Me.btn新価格一括取込.Text = "新価格一括登録"
        Me.btn新価格一括取込.UseVisualStyleBackColor = True
        '
        'f登録_福祉用具画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 669)
        Me.Controls.Add(Me.btn新価格一括取込)
        Me.Controls.Add(Me.btn上限一覧取り込み)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.My登録情報_その他情報PageButton1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt登録コード)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_福祉用具画面"
        Me.ShowInTaskbar = False
        Me.Text = "f登録_保険者画面"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grid価格履歴, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bindingSource福祉用具厚労省, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt商品名 As System.Windows.Forms.TextBox
    Friend WithEvents MyTel3 As FirstCareV5.MyTel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyTel1 As FirstCareV5.MyTel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MyTel11 As FirstCareV5.MyTel
    Friend WithEvents MyTel12 As FirstCareV5.MyTel
    Friend WithEvents MyTel7 As FirstCareV5.MyTel
    Friend WithEvents MyTel8 As FirstCareV5.MyTel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txt商品名_カナ As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents MyHistoryCombo3 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb貸与品の種類 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt登録コード As FirstCareV5.MyNumeric
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents txt商品コード As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents cmb事業者 As System.Windows.Forms.ComboBox
    Friend WithEvents My登録情報_その他情報PageButton1 As FirstCareV5.My登録情報_その他情報PageButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb税区分_非課税 As System.Windows.Forms.RadioButton
    Friend WithEvents rb税区分_課税 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn上限一覧取り込み As System.Windows.Forms.Button
    Friend WithEvents cmb価格適用開始年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grid価格履歴 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bindingSource福祉用具厚労省 As System.Windows.Forms.BindingSource
    Friend WithEvents cmb新価格適用開始年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt価格 As System.Windows.Forms.TextBox
    Friend WithEvents txt新価格 As System.Windows.Forms.TextBox
    Friend WithEvents _価格適用開始年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _価格適用終了年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 価格適用年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _全国平均貸与価格 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _貸与価格の上限 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _商品名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _商品コード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _型番 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _法人名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn新価格一括取込 As System.Windows.Forms.Button
End Class
