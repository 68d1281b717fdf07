<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f居宅療養管理指導計画書_訪問記録簿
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My居宅療養管理指導_計画書PageButton1 = New FirstCareV5.My居宅療養管理指導_計画書PageButton()
        Me.dgv訪問記録 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(360, 24)
        Me.cmb計画作成日.Location = New System.Drawing.Point(376, 72)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        Me.btn保存.Location = New System.Drawing.Point(698, 38)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(90, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn削除.Location = New System.Drawing.Point(794, 38)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(90, 24)
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn印刷.Location = New System.Drawing.Point(890, 38)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(90, 24)
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.My居宅療養管理指導_計画書PageButton1.Location = New System.Drawing.Point(10, 98)
        Me.My居宅療養管理指導_計画書PageButton1.Name = "My居宅療養管理指導_計画書PageButton1"
        Me.My居宅療養管理指導_計画書PageButton1.Size = New System.Drawing.Size(940, 42)
        Me.dgv訪問記録.Location = New System.Drawing.Point(10, 142)
        Me.dgv訪問記録.Name = "dgv訪問記録"
        Me.dgv訪問記録.Size = New System.Drawing.Size(960, 500)
        Me.dgv訪問記録.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'f居宅療養管理指導計画書_訪問記録簿
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My居宅療養管理指導_計画書PageButton1)
        Me.Controls.Add(Me.dgv訪問記録)
        Me.Name = "f居宅療養管理指導計画書_訪問記録簿"
        Me.Text = "訪問記録簿"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My居宅療養管理指導_計画書PageButton1 As FirstCareV5.My居宅療養管理指導_計画書PageButton
    Friend WithEvents dgv訪問記録 As System.Windows.Forms.DataGridView
End Class
