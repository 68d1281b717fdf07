<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg期間挿入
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdo和暦略号 = New System.Windows.Forms.RadioButton()
        Me.rdo和暦漢字 = New System.Windows.Forms.RadioButton()
        Me.btn挿入 = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.lbl和暦漢字例 = New System.Windows.Forms.Label()
        Me.lbl和暦略号例 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl和暦略号例)
        Me.GroupBox1.Controls.Add(Me.lbl和暦漢字例)
        Me.GroupBox1.Controls.Add(Me.rdo和暦略号)
        Me.GroupBox1.Controls.Add(Me.rdo和暦漢字)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 58)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'rdo和暦略号
        '
        Me.rdo和暦略号.AutoSize = True
        Me.rdo和暦略号.Location = New System.Drawing.Point(22, 36)
        Me.rdo和暦略号.Name = "rdo和暦略号"
        Me.rdo和暦略号.Size = New System.Drawing.Size(127, 16)
        Me.rdo和暦略号.TabIndex = 1
        Me.rdo和暦略号.TabStop = True
        Me.rdo和暦略号.Text = "略形式で挿入　　・・・"
        Me.rdo和暦略号.UseVisualStyleBackColor = True
        '
        'rdo和暦漢字
        '
        Me.rdo和暦漢字.AutoSize = True
        Me.rdo和暦漢字.Location = New System.Drawing.Point(22, 13)
        Me.rdo和暦漢字.Name = "rdo和暦漢字"
        Me.rdo和暦漢字.Size = New System.Drawing.Size(127, 16)
        Me.rdo和暦漢字.TabIndex = 0
        Me.rdo和暦漢字.TabStop = True
        Me.rdo和暦漢字.Text = "和暦で挿入　　 　・・・"
        Me.rdo和暦漢字.UseVisualStyleBackColor = True
        '
        'btn挿入
        '
        Me.btn挿入.Location = New System.Drawing.Point(136, 101)
        Me.btn挿入.Name = "btn挿入"
        Me.btn挿入.Size = New System.Drawing.Size(75, 23)
        Me.btn挿入.TabIndex = 165
        Me.btn挿入.Text = "挿入"
        Me.btn挿入.UseVisualStyleBackColor = True
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Location = New System.Drawing.Point(217, 101)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(75, 23)
        Me.btnキャンセル.TabIndex = 166
        Me.btnキャンセル.Text = "キャンセル"
        Me.btnキャンセル.UseVisualStyleBackColor = True
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(142, 16)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(17, 12)
        Me.lbl1.TabIndex = 167
        Me.lbl1.Text = "～"
        '
        'MyDate2
        '
        Me.MyDate2._MyIsReadOnly = False
        Me.MyDate2._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate2._MyIsボタン表示 = True
        Me.MyDate2._My日付 = New Date(CType(0, Long))
        Me.MyDate2.BackColor = System.Drawing.Color.White
        Me.MyDate2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate2.Location = New System.Drawing.Point(168, 12)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.Size = New System.Drawing.Size(124, 19)
        Me.MyDate2.TabIndex = 169
        '
        'MyDate1
        '
        Me.MyDate1._MyIsReadOnly = False
        Me.MyDate1._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate1._MyIsボタン表示 = True
        Me.MyDate1._My日付 = New Date(CType(0, Long))
        Me.MyDate1.BackColor = System.Drawing.Color.White
        Me.MyDate1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate1.Location = New System.Drawing.Point(12, 12)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(124, 19)
        Me.MyDate1.TabIndex = 168
        '
        'lbl和暦漢字例
        '
        Me.lbl和暦漢字例.AutoSize = True
        Me.lbl和暦漢字例.Location = New System.Drawing.Point(150, 15)
        Me.lbl和暦漢字例.Name = "lbl和暦漢字例"
        Me.lbl和暦漢字例.Size = New System.Drawing.Size(101, 12)
        Me.lbl和暦漢字例.TabIndex = 2
        Me.lbl和暦漢字例.Text = "★★○年○月○日"
        '
        'lbl和暦略号例
        '
        Me.lbl和暦略号例.AutoSize = True
        Me.lbl和暦略号例.Location = New System.Drawing.Point(150, 37)
        Me.lbl和暦略号例.Name = "lbl和暦略号例"
        Me.lbl和暦略号例.Size = New System.Drawing.Size(57, 12)
        Me.lbl和暦略号例.TabIndex = 3
        Me.lbl和暦略号例.Text = "★○.○.○"
        '
        'Dlg期間挿入
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(310, 136)
        Me.Controls.Add(Me.MyDate2)
        Me.Controls.Add(Me.MyDate1)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.btn挿入)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg期間挿入"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "期間"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo和暦略号 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo和暦漢字 As System.Windows.Forms.RadioButton
    Friend WithEvents btn挿入 As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents MyDate1 As MyDate
    Friend WithEvents MyDate2 As MyDate
    Friend WithEvents lbl和暦漢字例 As System.Windows.Forms.Label
    Friend WithEvents lbl和暦略号例 As System.Windows.Forms.Label
End Class
