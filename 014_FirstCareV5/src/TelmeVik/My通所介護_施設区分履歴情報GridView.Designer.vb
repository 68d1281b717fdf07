Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My通所介護_施設区分履歴情報GridView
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
        Me.dgv通所介護_施設区分履歴 = New System.Windows.Forms.DataGridView()
        Me.適用開始日 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.施設区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv通所介護_施設区分履歴, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv通所介護_施設区分履歴
        '
        Me.dgv通所介護_施設区分履歴.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv通所介護_施設区分履歴.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.適用開始日, Me.施設区分})
        Me.dgv通所介護_施設区分履歴.Location = New System.Drawing.Point(0, 0)
        Me.dgv通所介護_施設区分履歴.Name = "dgv通所介護_施設区分履歴"
        Me.dgv通所介護_施設区分履歴.RowHeadersVisible = False
        Me.dgv通所介護_施設区分履歴.RowTemplate.Height = 21
        Me.dgv通所介護_施設区分履歴.Size = New System.Drawing.Size(315, 85)
        Me.dgv通所介護_施設区分履歴.TabIndex = 379
        '
        '適用開始日
        '
        Me.適用開始日.DataPropertyName = "表示用_適用年月日"
        Me.適用開始日.HeaderText = "適用開始日"
        Me.適用開始日.Name = "適用開始日"
        Me.適用開始日.Width = 130
        '
        '施設区分
        '
        Me.施設区分.DataPropertyName = "施設区分"
        Me.施設区分.HeaderText = "施設区分"
        Me.施設区分.Name = "施設区分"
        Me.施設区分.Width = 165
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "表示用_適用開始日"
        Me.DataGridViewTextBoxColumn1.HeaderText = "名称"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 350
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "施設区分"
        Me.DataGridViewTextBoxColumn2.HeaderText = "施設区分"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'My通所介護_施設区分履歴情報GridView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.dgv通所介護_施設区分履歴)
        Me.Name = "My通所介護_施設区分履歴情報GridView"
        Me.Size = New System.Drawing.Size(316, 90)
        CType(Me.dgv通所介護_施設区分履歴, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents dgv通所介護_施設区分履歴 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents 適用開始日 As DataGridViewTextBoxColumn
    Friend WithEvents 施設区分 As DataGridViewTextBoxColumn
End Class
