<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg介護予防ケアマネジメント費_前月からの一括複写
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lbl対象年月 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.view一括複写データ = New System.Windows.Forms.DataGridView()
        Me.SelectedDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.氏名DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.選択状況DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.メッセージDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C介護予防ケアマネジメント費一括複写データBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btn全員のチェック = New System.Windows.Forms.Button()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.lbl注意書き = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.view一括複写データ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C介護予防ケアマネジメント費一括複写データBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(614, 476)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "実行"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'lbl対象年月
        '
        Me.lbl対象年月.AutoSize = True
        Me.lbl対象年月.Location = New System.Drawing.Point(22, 9)
        Me.lbl対象年月.Name = "lbl対象年月"
        Me.lbl対象年月.Size = New System.Drawing.Size(178, 12)
        Me.lbl対象年月.TabIndex = 1
        Me.lbl対象年月.Text = "の予定を前月データから複写します。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "利用者を選択してください。"
        '
        'view一括複写データ
        '
        Me.view一括複写データ.AllowUserToAddRows = False
        Me.view一括複写データ.AllowUserToDeleteRows = False
        Me.view一括複写データ.AllowUserToResizeColumns = False
        Me.view一括複写データ.AllowUserToResizeRows = False
        Me.view一括複写データ.AutoGenerateColumns = False
        Me.view一括複写データ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.view一括複写データ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelectedDataGridViewCheckBoxColumn, Me.氏名DataGridViewTextBoxColumn, Me.選択状況DataGridViewTextBoxColumn, Me.メッセージDataGridViewTextBoxColumn})
        Me.view一括複写データ.DataSource = Me.C介護予防ケアマネジメント費一括複写データBindingSource
        Me.view一括複写データ.Location = New System.Drawing.Point(15, 79)
        Me.view一括複写データ.Name = "view一括複写データ"
        Me.view一括複写データ.RowHeadersVisible = False
        Me.view一括複写データ.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.view一括複写データ.RowTemplate.Height = 21
        Me.view一括複写データ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.view一括複写データ.Size = New System.Drawing.Size(742, 363)
        Me.view一括複写データ.TabIndex = 3
        '
        'SelectedDataGridViewCheckBoxColumn
        '
        Me.SelectedDataGridViewCheckBoxColumn.DataPropertyName = "selected"
        Me.SelectedDataGridViewCheckBoxColumn.HeaderText = ""
        Me.SelectedDataGridViewCheckBoxColumn.Name = "SelectedDataGridViewCheckBoxColumn"
        Me.SelectedDataGridViewCheckBoxColumn.ReadOnly = True
        Me.SelectedDataGridViewCheckBoxColumn.Width = 20
        '
        '氏名DataGridViewTextBoxColumn
        '
        Me.氏名DataGridViewTextBoxColumn.DataPropertyName = "氏名"
        Me.氏名DataGridViewTextBoxColumn.HeaderText = "氏名"
        Me.氏名DataGridViewTextBoxColumn.Name = "氏名DataGridViewTextBoxColumn"
        Me.氏名DataGridViewTextBoxColumn.ReadOnly = True
        Me.氏名DataGridViewTextBoxColumn.Width = 130
        '
        '選択状況DataGridViewTextBoxColumn
        '
        Me.選択状況DataGridViewTextBoxColumn.DataPropertyName = "選択状況"
        Me.選択状況DataGridViewTextBoxColumn.HeaderText = "選択状況"
        Me.選択状況DataGridViewTextBoxColumn.Name = "選択状況DataGridViewTextBoxColumn"
        Me.選択状況DataGridViewTextBoxColumn.ReadOnly = True
        '
        'メッセージDataGridViewTextBoxColumn
        '
        Me.メッセージDataGridViewTextBoxColumn.DataPropertyName = "メッセージ"
        Me.メッセージDataGridViewTextBoxColumn.HeaderText = "メッセージ"
        Me.メッセージDataGridViewTextBoxColumn.Name = "メッセージDataGridViewTextBoxColumn"
        Me.メッセージDataGridViewTextBoxColumn.ReadOnly = True
        Me.メッセージDataGridViewTextBoxColumn.Width = 460
        '
        'C介護予防ケアマネジメント費一括複写データBindingSource
        '
        Me.C介護予防ケアマネジメント費一括複写データBindingSource.DataSource = GetType(FirstCareV5.c介護予防ケアマネジメント費_一括複写データ)
        '
        'btn全員のチェック
        '
        Me.btn全員のチェック.Location = New System.Drawing.Point(15, 478)
        Me.btn全員のチェック.Name = "btn全員のチェック"
        Me.btn全員のチェック.Size = New System.Drawing.Size(123, 23)
        Me.btn全員のチェック.TabIndex = 210
        Me.btn全員のチェック.Text = "全員のチェックをはずす"
        Me.btn全員のチェック.UseVisualStyleBackColor = True
        '
        'lbl件数
        '
        Me.lbl件数.AutoSize = True
        Me.lbl件数.Location = New System.Drawing.Point(22, 459)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(29, 12)
        Me.lbl件数.TabIndex = 209
        Me.lbl件数.Text = "件数"
        '
        'lbl注意書き
        '
        Me.lbl注意書き.AutoSize = True
        Me.lbl注意書き.ForeColor = System.Drawing.Color.Red
        Me.lbl注意書き.Location = New System.Drawing.Point(23, 37)
        Me.lbl注意書き.Name = "lbl注意書き"
        Me.lbl注意書き.Size = New System.Drawing.Size(422, 12)
        Me.lbl注意書き.TabIndex = 211
        Me.lbl注意書き.Text = "※前月に「初回加算」を設定している利用者様は、複写後「初回加算」を外してください。"
        '
        'dlg介護予防ケアマネジメント費_前月からの一括複写
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(772, 514)
        Me.Controls.Add(Me.lbl注意書き)
        Me.Controls.Add(Me.btn全員のチェック)
        Me.Controls.Add(Me.lbl件数)
        Me.Controls.Add(Me.view一括複写データ)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl対象年月)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg介護予防ケアマネジメント費_前月からの一括複写"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "前月からの一括複写"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.view一括複写データ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C介護予防ケアマネジメント費一括複写データBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lbl対象年月 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents view一括複写データ As System.Windows.Forms.DataGridView
    Friend WithEvents btn全員のチェック As System.Windows.Forms.Button
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents C介護予防ケアマネジメント費一括複写データBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SelectedDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents 氏名DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 選択状況DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents メッセージDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl注意書き As System.Windows.Forms.Label
End Class
