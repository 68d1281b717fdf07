<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_評価表
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_評価表: the user panel, the record list, the command buttons, the plan pages' buttons (My居宅_計画書PageButton, as 計画書1 has) and one input per field of cデータ_計画書_評価表, and the grid dgv評価 in which c計画書_評価表 lays out the
    ' plan's 計画書2 (one row per サービス種別 line) with its 結果 and コメント.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My居宅_計画書PageButton1 = New FirstCareV5.My居宅_計画書PageButton()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.cmb作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.date評価日 = New FirstCareV5.MyDate()
        Me.lbldate評価日 = New System.Windows.Forms.Label()
        Me.dgv評価 = New System.Windows.Forms.DataGridView()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(760, 56)
        '
        'lbl作成日
        '
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.AutoSize = True
        Me.lbl作成日.Location = New System.Drawing.Point(8, 108)
        Me.lbl作成日.Text = "作成日"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(52, 105)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(238, 104)
        Me.btn新規.Size = New System.Drawing.Size(80, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(324, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(410, 104)
        Me.btn削除.Size = New System.Drawing.Size(80, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(496, 104)
        Me.btn印刷.Size = New System.Drawing.Size(80, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 180)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 480)
        '
        'lbldate評価日
        '
        Me.lbldate評価日.AutoSize = True
        Me.lbldate評価日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate評価日.Name = "lbldate評価日"
        Me.lbldate評価日.Text = "評価日"
        '
        'date評価日
        '
        Me.date評価日.Name = "date評価日"
        Me.date評価日.Location = New System.Drawing.Point(180, 10)
        Me.date評価日.Size = New System.Drawing.Size(290, 19)
        Me.date評価日.Tag = "評価日,datetime"
        '
        'dgv評価
        '
        Me.dgv評価.Name = "dgv評価"
        Me.dgv評価.Location = New System.Drawing.Point(10, 40)
        Me.dgv評価.Size = New System.Drawing.Size(975, 420)
        Me.dgv評価.AllowUserToAddRows = False
        Me.dgv評価.AllowUserToDeleteRows = False
        Me.dgv評価.RowHeadersVisible = False
        Me.dgv評価.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv評価.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        For Each col As String() In {New String() {"長期目標", "160"}, New String() {"短期目標", "160"}, New String() {"サービス内容", "180"},
                                     New String() {"サービス種別", "110"}, New String() {"提供事業所", "110"}, New String() {"結果", "50"}, New String() {"コメント", "180"}}
            Dim c As New System.Windows.Forms.DataGridViewTextBoxColumn()
            c.Name = col(0)
            c.HeaderText = col(0)
            c.Width = CInt(col(1))
            c.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            c.ReadOnly = col(0) <> "結果" AndAlso col(0) <> "コメント"
            Me.dgv評価.Columns.Add(c)
        Next
        '
        'My居宅_計画書PageButton1
        '
        Me.My居宅_計画書PageButton1.Location = New System.Drawing.Point(10, 132)
        Me.My居宅_計画書PageButton1.Size = New System.Drawing.Size(647, 42)
        Me.My居宅_計画書PageButton1.Name = "My居宅_計画書PageButton1"
        '
        'f計画書_評価表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My居宅_計画書PageButton1)
        Me.Controls.Add(Me.lbl作成日)
        Me.Controls.Add(Me.cmb作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbldate評価日)
        Me.pnl項目.Controls.Add(Me.date評価日)
        Me.pnl項目.Controls.Add(Me.dgv評価)
        Me.Name = "f計画書_評価表"
        Me.Text = "評価表"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My居宅_計画書PageButton1 As FirstCareV5.My居宅_計画書PageButton
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents date評価日 As FirstCareV5.MyDate
    Friend WithEvents lbldate評価日 As System.Windows.Forms.Label
    Friend WithEvents dgv評価 As System.Windows.Forms.DataGridView
End Class
