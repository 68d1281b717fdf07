<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_飲食品軽減税率
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lnk操作手順 = New System.Windows.Forms.LinkLabel()
        Me.chk無効も表示 = New System.Windows.Forms.CheckBox()
        Me.btn列移動左 = New System.Windows.Forms.Button()
        Me.btn列移動右 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.My登録情報_その他情報PageButton1 = New FirstCareV5.My登録情報_その他情報PageButton()
        Me.dgv食事グループ課金 = New System.Windows.Forms.DataGridView()
        Me.col課金コード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col課金名称 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colグループ1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colグループ2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colグループ3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colグループ4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SuspendLayout()
        '
        'lnk操作手順
        '
        Me.lnk操作手順.Location = New System.Drawing.Point(10, 88)
        Me.lnk操作手順.Size = New System.Drawing.Size(120, 23)
        Me.lnk操作手順.Name = "lnk操作手順"
        Me.lnk操作手順.Text = "操作手順"
        Me.Controls.Add(Me.lnk操作手順)
        '
        'chk無効も表示
        '
        Me.chk無効も表示.Location = New System.Drawing.Point(140, 84)
        Me.chk無効も表示.Size = New System.Drawing.Size(120, 23)
        Me.chk無効も表示.Name = "chk無効も表示"
        Me.chk無効も表示.Text = "無効も表示"
        Me.chk無効も表示.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.chk無効も表示)
        '
        'btn列移動左
        '
        Me.btn列移動左.Location = New System.Drawing.Point(270, 84)
        Me.btn列移動左.Size = New System.Drawing.Size(120, 23)
        Me.btn列移動左.Name = "btn列移動左"
        Me.btn列移動左.Text = "← 列移動"
        Me.btn列移動左.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn列移動左)
        '
        'btn列移動右
        '
        Me.btn列移動右.Location = New System.Drawing.Point(400, 84)
        Me.btn列移動右.Size = New System.Drawing.Size(120, 23)
        Me.btn列移動右.Name = "btn列移動右"
        Me.btn列移動右.Text = "列移動 →"
        Me.btn列移動右.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn列移動右)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(10, 46)
        Me.btn保存.Size = New System.Drawing.Size(90, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'My登録情報_その他情報PageButton1
        '
        Me.My登録情報_その他情報PageButton1.Location = New System.Drawing.Point(106, 38)
        Me.My登録情報_その他情報PageButton1.Name = "My登録情報_その他情報PageButton1"
        Me.My登録情報_その他情報PageButton1.Size = New System.Drawing.Size(600, 42)
        Me.Controls.Add(Me.My登録情報_その他情報PageButton1)
        '
        'dgv食事グループ課金
        '
        Me.dgv食事グループ課金.Location = New System.Drawing.Point(10, 114)
        Me.dgv食事グループ課金.Size = New System.Drawing.Size(860, 500)
        Me.dgv食事グループ課金.Name = "dgv食事グループ課金"
        Me.dgv食事グループ課金.AllowUserToAddRows = False
        Me.dgv食事グループ課金.AllowUserToDeleteRows = False
        Me.dgv食事グループ課金.RowHeadersVisible = False
        Me.dgv食事グループ課金.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv食事グループ課金.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col課金コード, Me.col課金名称, Me.colグループ1, Me.colグループ2, Me.colグループ3, Me.colグループ4})
        Me.Controls.Add(Me.dgv食事グループ課金)
        '
        'col課金コード
        '
        Me.col課金コード.HeaderText = "課金コード"
        Me.col課金コード.Name = "col課金コード"
        Me.col課金コード.Width = 90
        Me.col課金コード.ReadOnly = True
        Me.col課金コード.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col課金名称
        '
        Me.col課金名称.HeaderText = "課金名称"
        Me.col課金名称.Name = "col課金名称"
        Me.col課金名称.Width = 220
        Me.col課金名称.ReadOnly = True
        Me.col課金名称.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colグループ1
        '
        Me.colグループ1.HeaderText = "グループ1"
        Me.colグループ1.Name = "colグループ1"
        Me.colグループ1.Width = 90
        Me.colグループ1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colグループ2
        '
        Me.colグループ2.HeaderText = "グループ2"
        Me.colグループ2.Name = "colグループ2"
        Me.colグループ2.Width = 90
        Me.colグループ2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colグループ3
        '
        Me.colグループ3.HeaderText = "グループ3"
        Me.colグループ3.Name = "colグループ3"
        Me.colグループ3.Width = 90
        Me.colグループ3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colグループ4
        '
        Me.colグループ4.HeaderText = "グループ4"
        Me.colグループ4.Name = "colグループ4"
        Me.colグループ4.Width = 90
        Me.colグループ4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgv食事グループ課金.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.ColumnHeaderSelect
        '
        'f登録_飲食品軽減税率
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Name = "f登録_飲食品軽減税率"
        Me.Text = "飲食品軽減税率"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lnk操作手順 As System.Windows.Forms.LinkLabel
    Friend WithEvents chk無効も表示 As System.Windows.Forms.CheckBox
    Friend WithEvents btn列移動左 As System.Windows.Forms.Button
    Friend WithEvents btn列移動右 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents My登録情報_その他情報PageButton1 As FirstCareV5.My登録情報_その他情報PageButton
    Friend WithEvents dgv食事グループ課金 As System.Windows.Forms.DataGridView
    Friend WithEvents col課金コード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col課金名称 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colグループ1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colグループ2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colグループ3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colグループ4 As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
