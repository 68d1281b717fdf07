Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg介護予防ケアマネジメント費設定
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.grp証記載保険者 = New System.Windows.Forms.GroupBox()
        Me.lbl証記載保険者 = New System.Windows.Forms.Label()
        Me.lbl事業所所在地保険者 = New System.Windows.Forms.Label()
        Me.grp事業所所在地保険者 = New System.Windows.Forms.GroupBox()
        Me.dgvサービスコード = New System.Windows.Forms.DataGridView()
        Me.c介護予防ケアマネジメント費_コード設定データBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.grp利用者名 = New System.Windows.Forms.GroupBox()
        Me.lbl利用者名 = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.算定DataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.サービスコードDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.サービス名称DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.単位数DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grp証記載保険者.SuspendLayout()
        Me.grp事業所所在地保険者.SuspendLayout()
        CType(Me.dgvサービスコード, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c介護予防ケアマネジメント費_コード設定データBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp利用者名.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(504, 434)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(67, 21)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "保存"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'grp証記載保険者
        '
        Me.grp証記載保険者.BackColor = System.Drawing.SystemColors.Control
        Me.grp証記載保険者.Controls.Add(Me.lbl証記載保険者)
        Me.grp証記載保険者.ForeColor = System.Drawing.Color.Blue
        Me.grp証記載保険者.Location = New System.Drawing.Point(12, 62)
        Me.grp証記載保険者.Name = "grp証記載保険者"
        Me.grp証記載保険者.Size = New System.Drawing.Size(187, 37)
        Me.grp証記載保険者.TabIndex = 346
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
        Me.lbl証記載保険者.TabIndex = 26
        Me.lbl証記載保険者.Text = "141010 横浜市鶴見区"
        '
        'lbl事業所所在地保険者
        '
        Me.lbl事業所所在地保険者.AutoSize = True
        Me.lbl事業所所在地保険者.ForeColor = System.Drawing.Color.Black
        Me.lbl事業所所在地保険者.Location = New System.Drawing.Point(17, 20)
        Me.lbl事業所所在地保険者.Name = "lbl事業所所在地保険者"
        Me.lbl事業所所在地保険者.Size = New System.Drawing.Size(117, 12)
        Me.lbl事業所所在地保険者.TabIndex = 26
        Me.lbl事業所所在地保険者.Text = "141093 横浜市港北区"
        '
        'grp事業所所在地保険者
        '
        Me.grp事業所所在地保険者.BackColor = System.Drawing.SystemColors.Control
        Me.grp事業所所在地保険者.Controls.Add(Me.lbl事業所所在地保険者)
        Me.grp事業所所在地保険者.ForeColor = System.Drawing.Color.Blue
        Me.grp事業所所在地保険者.Location = New System.Drawing.Point(202, 62)
        Me.grp事業所所在地保険者.Name = "grp事業所所在地保険者"
        Me.grp事業所所在地保険者.Size = New System.Drawing.Size(186, 37)
        Me.grp事業所所在地保険者.TabIndex = 347
        Me.grp事業所所在地保険者.TabStop = False
        Me.grp事業所所在地保険者.Text = "施設所在保険者"
        '
        'dgvサービスコード
        '
        Me.dgvサービスコード.AllowUserToAddRows = False
        Me.dgvサービスコード.AllowUserToDeleteRows = False
        Me.dgvサービスコード.AllowUserToResizeColumns = False
        Me.dgvサービスコード.AllowUserToResizeRows = False
        Me.dgvサービスコード.AutoGenerateColumns = False
        Me.dgvサービスコード.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvサービスコード.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.算定DataGridViewCheckBoxColumn, Me.サービスコードDataGridViewTextBoxColumn, Me.サービス名称DataGridViewTextBoxColumn, Me.単位数DataGridViewTextBoxColumn})
        Me.dgvサービスコード.DataSource = Me.c介護予防ケアマネジメント費_コード設定データBindingSource
        Me.dgvサービスコード.Location = New System.Drawing.Point(12, 125)
        Me.dgvサービスコード.MultiSelect = False
        Me.dgvサービスコード.Name = "dgvサービスコード"
        Me.dgvサービスコード.RowHeadersVisible = False
        Me.dgvサービスコード.RowTemplate.Height = 21
        Me.dgvサービスコード.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvサービスコード.Size = New System.Drawing.Size(637, 255)
        Me.dgvサービスコード.TabIndex = 348
        '
        'c介護予防ケアマネジメント費_コード設定データBindingSource
        '
        Me.c介護予防ケアマネジメント費_コード設定データBindingSource.DataSource = GetType(FirstCareV5.c介護予防ケアマネジメント費_コード設定データ)
        '
        'grp利用者名
        '
        Me.grp利用者名.BackColor = System.Drawing.SystemColors.Control
        Me.grp利用者名.Controls.Add(Me.lbl利用者名)
        Me.grp利用者名.ForeColor = System.Drawing.Color.Blue
        Me.grp利用者名.Location = New System.Drawing.Point(12, 12)
        Me.grp利用者名.Name = "grp利用者名"
        Me.grp利用者名.Size = New System.Drawing.Size(187, 37)
        Me.grp利用者名.TabIndex = 347
        Me.grp利用者名.TabStop = False
        Me.grp利用者名.Text = "利用者名"
        '
        'lbl利用者名
        '
        Me.lbl利用者名.AutoSize = True
        Me.lbl利用者名.ForeColor = System.Drawing.Color.Black
        Me.lbl利用者名.Location = New System.Drawing.Point(15, 20)
        Me.lbl利用者名.Name = "lbl利用者名"
        Me.lbl利用者名.Size = New System.Drawing.Size(53, 12)
        Me.lbl利用者名.TabIndex = 26
        Me.lbl利用者名.Text = "利用者名"
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(12, 394)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(363, 24)
        Me.lblMsg.TabIndex = 349
        Me.lblMsg.Text = "「AF：介護予防ケアマネジメント費」の単位数表マスタが登録されていません。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【各種登録情報・総合事業サービス】よりマスタを取り込ん" &
    "でください。"
        '
        '算定DataGridViewCheckBoxColumn
        '
        Me.算定DataGridViewCheckBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.算定DataGridViewCheckBoxColumn.DataPropertyName = "算定"
        Me.算定DataGridViewCheckBoxColumn.HeaderText = "算定"
        Me.算定DataGridViewCheckBoxColumn.Name = "算定DataGridViewCheckBoxColumn"
        Me.算定DataGridViewCheckBoxColumn.ReadOnly = True
        Me.算定DataGridViewCheckBoxColumn.Width = 50
        '
        'サービスコードDataGridViewTextBoxColumn
        '
        Me.サービスコードDataGridViewTextBoxColumn.DataPropertyName = "サービスコード"
        Me.サービスコードDataGridViewTextBoxColumn.HeaderText = "サービスコード"
        Me.サービスコードDataGridViewTextBoxColumn.Name = "サービスコードDataGridViewTextBoxColumn"
        Me.サービスコードDataGridViewTextBoxColumn.ReadOnly = True
        Me.サービスコードDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービスコードDataGridViewTextBoxColumn.Width = 94
        '
        'サービス名称DataGridViewTextBoxColumn
        '
        Me.サービス名称DataGridViewTextBoxColumn.DataPropertyName = "サービス名称"
        Me.サービス名称DataGridViewTextBoxColumn.HeaderText = "サービス名称"
        Me.サービス名称DataGridViewTextBoxColumn.Name = "サービス名称DataGridViewTextBoxColumn"
        Me.サービス名称DataGridViewTextBoxColumn.ReadOnly = True
        Me.サービス名称DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.サービス名称DataGridViewTextBoxColumn.Width = 400
        '
        '単位数DataGridViewTextBoxColumn
        '
        Me.単位数DataGridViewTextBoxColumn.DataPropertyName = "単位数"
        Me.単位数DataGridViewTextBoxColumn.HeaderText = "単位数"
        Me.単位数DataGridViewTextBoxColumn.Name = "単位数DataGridViewTextBoxColumn"
        Me.単位数DataGridViewTextBoxColumn.ReadOnly = True
        Me.単位数DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.単位数DataGridViewTextBoxColumn.Width = 66
        '
        'dlg介護予防ケアマネジメント費設定
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(662, 472)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.grp利用者名)
        Me.Controls.Add(Me.dgvサービスコード)
        Me.Controls.Add(Me.grp証記載保険者)
        Me.Controls.Add(Me.grp事業所所在地保険者)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg介護予防ケアマネジメント費設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "介護予防ケアマネジメント費"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grp証記載保険者.ResumeLayout(False)
        Me.grp証記載保険者.PerformLayout()
        Me.grp事業所所在地保険者.ResumeLayout(False)
        Me.grp事業所所在地保険者.PerformLayout()
        CType(Me.dgvサービスコード, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c介護予防ケアマネジメント費_コード設定データBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp利用者名.ResumeLayout(False)
        Me.grp利用者名.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grp証記載保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl証記載保険者 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所所在地保険者 As System.Windows.Forms.Label
    Friend WithEvents grp事業所所在地保険者 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvサービスコード As System.Windows.Forms.DataGridView
    Friend WithEvents c介護予防ケアマネジメント費_コード設定データBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents grp利用者名 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl利用者名 As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents 算定DataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents サービスコードDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サービス名称DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 単位数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
