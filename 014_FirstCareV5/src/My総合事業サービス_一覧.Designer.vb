<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My総合事業サービス_一覧
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvサービスコード = New System.Windows.Forms.DataGridView()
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
        Me.算定 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.日割適用 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.算定回数 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.サービス項目コード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.サービス名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.単位数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.給付率 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.利用者負担額 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.算定単位 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.制限日数回数 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.算定回数制限期間 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.支給限度額対象 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.事業対象者実施区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.要支援１実施区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.要支援２実施区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.適用開始年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.適用終了年月 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvサービスコード, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvサービスコード
        '
        Me.dgvサービスコード.AllowUserToAddRows = False
        Me.dgvサービスコード.AllowUserToDeleteRows = False
        Me.dgvサービスコード.AllowUserToResizeColumns = False
        Me.dgvサービスコード.AllowUserToResizeRows = False
        Me.dgvサービスコード.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvサービスコード.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvサービスコード.ColumnHeadersHeight = 30
        Me.dgvサービスコード.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvサービスコード.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.算定, Me.日割適用, Me.算定回数, Me.サービス項目コード, Me.サービス名称, Me.単位数, Me.給付率, Me.利用者負担額, Me.算定単位, Me.制限日数回数, Me.算定回数制限期間, Me.支給限度額対象, Me.事業対象者実施区分, Me.要支援１実施区分, Me.要支援２実施区分, Me.適用開始年月, Me.適用終了年月})
        Me.dgvサービスコード.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgvサービスコード.Location = New System.Drawing.Point(0, 0)
        Me.dgvサービスコード.MultiSelect = False
        Me.dgvサービスコード.Name = "dgvサービスコード"
        Me.dgvサービスコード.RowHeadersVisible = False
        Me.dgvサービスコード.RowTemplate.Height = 20
        Me.dgvサービスコード.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvサービスコード.Size = New System.Drawing.Size(995, 313)
        Me.dgvサービスコード.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "サービス項目コード"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 2
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 48
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "サービス名称"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "サービス名称"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 212
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "単位数"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn3.HeaderText = "単位数"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 48
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "給付率"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn4.HeaderText = "給付率"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 48
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "利用者負担額"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn5.HeaderText = "利用者負担額"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 56
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "適用開始年月"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn6.HeaderText = "適用開始年月"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 83
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "適用終了年月"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn7.HeaderText = "適用終了年月"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 83
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "算定単位"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn8.HeaderText = "算定単位"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 36
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "制限日数_回数"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn9.HeaderText = "制限日数・回数"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "算定回数制限期間"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn10.HeaderText = "算定回数制限期間"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "支給限度額対象区分"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn11.HeaderText = "支給限度額対象"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 71
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "事業対象者実施区分"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn12.HeaderText = "事業対象者実施区分"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 71
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "要支援１受給者実施区分"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn13.HeaderText = "要支援１実施区分"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 59
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "要支援２受給者実施区分"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn14.HeaderText = "要支援２実施区分"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 59
        '
        '算定
        '
        Me.算定.DataPropertyName = "算定"
        Me.算定.Frozen = True
        Me.算定.HeaderText = "算定"
        Me.算定.Name = "算定"
        Me.算定.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.算定.Width = 33
        '
        '日割適用
        '
        Me.日割適用.DataPropertyName = "日割適用"
        Me.日割適用.Frozen = True
        Me.日割適用.HeaderText = "日割適用"
        Me.日割適用.Name = "日割適用"
        Me.日割適用.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.日割適用.Width = 33
        '
        '算定回数
        '
        Me.算定回数.DataPropertyName = "算定回数"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.算定回数.DefaultCellStyle = DataGridViewCellStyle10
        Me.算定回数.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.算定回数.Frozen = True
        Me.算定回数.HeaderText = "算定" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "回数"
        Me.算定回数.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.算定回数.Name = "算定回数"
        Me.算定回数.ReadOnly = True
        Me.算定回数.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.算定回数.Width = 37
        '
        'サービス項目コード
        '
        Me.サービス項目コード.DataPropertyName = "サービス項目コード"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.サービス項目コード.DefaultCellStyle = DataGridViewCellStyle11
        Me.サービス項目コード.Frozen = True
        Me.サービス項目コード.HeaderText = "サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.サービス項目コード.MaxInputLength = 2
        Me.サービス項目コード.Name = "サービス項目コード"
        Me.サービス項目コード.ReadOnly = True
        Me.サービス項目コード.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.サービス項目コード.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービス項目コード.Width = 46
        '
        'サービス名称
        '
        Me.サービス名称.DataPropertyName = "サービス名称"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.サービス名称.DefaultCellStyle = DataGridViewCellStyle12
        Me.サービス名称.Frozen = True
        Me.サービス名称.HeaderText = "サービス名称"
        Me.サービス名称.Name = "サービス名称"
        Me.サービス名称.ReadOnly = True
        Me.サービス名称.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.サービス名称.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービス名称.Width = 350
        '
        '単位数
        '
        Me.単位数.DataPropertyName = "単位数"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.単位数.DefaultCellStyle = DataGridViewCellStyle13
        Me.単位数.HeaderText = "単位数"
        Me.単位数.Name = "単位数"
        Me.単位数.ReadOnly = True
        Me.単位数.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.単位数.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.単位数.Width = 44
        '
        '給付率
        '
        Me.給付率.DataPropertyName = "給付率"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.給付率.DefaultCellStyle = DataGridViewCellStyle16
        Me.給付率.HeaderText = "給付率"
        Me.給付率.Name = "給付率"
        Me.給付率.ReadOnly = True
        Me.給付率.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.給付率.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.給付率.Width = 44
        '
        '利用者負担額
        '
        Me.利用者負担額.DataPropertyName = "利用者負担額"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.利用者負担額.DefaultCellStyle = DataGridViewCellStyle21
        Me.利用者負担額.HeaderText = "利用者負担額"
        Me.利用者負担額.Name = "利用者負担額"
        Me.利用者負担額.ReadOnly = True
        Me.利用者負担額.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.利用者負担額.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.利用者負担額.Width = 48
        '
        '算定単位
        '
        Me.算定単位.DataPropertyName = "算定単位"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.算定単位.DefaultCellStyle = DataGridViewCellStyle22
        Me.算定単位.HeaderText = "算定単位"
        Me.算定単位.Name = "算定単位"
        Me.算定単位.ReadOnly = True
        Me.算定単位.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.算定単位.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.算定単位.Width = 33
        '
        '制限日数回数
        '
        Me.制限日数回数.DataPropertyName = "制限日数_回数"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.制限日数回数.DefaultCellStyle = DataGridViewCellStyle23
        Me.制限日数回数.HeaderText = "制限日数・回数"
        Me.制限日数回数.Name = "制限日数回数"
        Me.制限日数回数.ReadOnly = True
        Me.制限日数回数.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.制限日数回数.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.制限日数回数.Width = 55
        '
        '算定回数制限期間
        '
        Me.算定回数制限期間.DataPropertyName = "算定回数制限期間"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.算定回数制限期間.DefaultCellStyle = DataGridViewCellStyle24
        Me.算定回数制限期間.HeaderText = "算定回数制限期間"
        Me.算定回数制限期間.Name = "算定回数制限期間"
        Me.算定回数制限期間.ReadOnly = True
        Me.算定回数制限期間.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.算定回数制限期間.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.算定回数制限期間.Width = 55
        '
        '支給限度額対象
        '
        Me.支給限度額対象.DataPropertyName = "支給限度額対象区分"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.支給限度額対象.DefaultCellStyle = DataGridViewCellStyle25
        Me.支給限度額対象.HeaderText = "支給限度額対象"
        Me.支給限度額対象.Name = "支給限度額対象"
        Me.支給限度額対象.ReadOnly = True
        Me.支給限度額対象.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.支給限度額対象.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.支給限度額対象.Width = 66
        '
        '事業対象者実施区分
        '
        Me.事業対象者実施区分.DataPropertyName = "事業対象者実施区分"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.事業対象者実施区分.DefaultCellStyle = DataGridViewCellStyle26
        Me.事業対象者実施区分.HeaderText = "事業対象者実施区分"
        Me.事業対象者実施区分.Name = "事業対象者実施区分"
        Me.事業対象者実施区分.ReadOnly = True
        Me.事業対象者実施区分.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.事業対象者実施区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.事業対象者実施区分.Width = 66
        '
        '要支援１実施区分
        '
        Me.要支援１実施区分.DataPropertyName = "要支援１受給者実施区分"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.要支援１実施区分.DefaultCellStyle = DataGridViewCellStyle27
        Me.要支援１実施区分.HeaderText = "要支援１実施区分"
        Me.要支援１実施区分.Name = "要支援１実施区分"
        Me.要支援１実施区分.ReadOnly = True
        Me.要支援１実施区分.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.要支援１実施区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.要支援１実施区分.Width = 55
        '
        '要支援２実施区分
        '
        Me.要支援２実施区分.DataPropertyName = "要支援２受給者実施区分"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.要支援２実施区分.DefaultCellStyle = DataGridViewCellStyle28
        Me.要支援２実施区分.HeaderText = "要支援２実施区分"
        Me.要支援２実施区分.Name = "要支援２実施区分"
        Me.要支援２実施区分.ReadOnly = True
        Me.要支援２実施区分.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.要支援２実施区分.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.要支援２実施区分.Width = 55
        '
        '適用開始年月
        '
        Me.適用開始年月.DataPropertyName = "適用開始年月"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.適用開始年月.DefaultCellStyle = DataGridViewCellStyle29
        Me.適用開始年月.HeaderText = "適用開始年月"
        Me.適用開始年月.Name = "適用開始年月"
        Me.適用開始年月.ReadOnly = True
        Me.適用開始年月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.適用開始年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.適用開始年月.Width = 83
        '
        '適用終了年月
        '
        Me.適用終了年月.DataPropertyName = "適用終了年月"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.適用終了年月.DefaultCellStyle = DataGridViewCellStyle30
        Me.適用終了年月.HeaderText = "適用終了年月"
        Me.適用終了年月.Name = "適用終了年月"
        Me.適用終了年月.ReadOnly = True
        Me.適用終了年月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.適用終了年月.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.適用終了年月.Width = 83
        '
        'My総合事業サービス_一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.dgvサービスコード)
        Me.Name = "My総合事業サービス_一覧"
        Me.Size = New System.Drawing.Size(995, 315)
        CType(Me.dgvサービスコード, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvサービスコード As System.Windows.Forms.DataGridView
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
    Friend WithEvents 算定 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 日割適用 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 算定回数 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents サービス項目コード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サービス名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 単位数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 給付率 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 利用者負担額 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 算定単位 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 制限日数回数 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 算定回数制限期間 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 支給限度額対象 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 事業対象者実施区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 要支援１実施区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 要支援２実施区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 適用開始年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 適用終了年月 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
