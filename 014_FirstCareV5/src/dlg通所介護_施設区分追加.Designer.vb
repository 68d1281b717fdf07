<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg通所介護_施設区分追加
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox78 = New System.Windows.Forms.GroupBox()
        Me.Panel118 = New System.Windows.Forms.Panel()
        Me.radio_通所施設区分_大規模Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio_通所施設区分_大規模Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio_通所施設区分_通常規模 = New System.Windows.Forms.RadioButton()
        Me.radio24_通所施設区分_小規模 = New System.Windows.Forms.RadioButton()
        Me.MyDate適用開始日 = New FirstCareV5.MyDate()
        Me.Delete_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox78.SuspendLayout()
        Me.Panel118.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(98, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "登録"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(214, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(97, 21)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "キャンセル"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Delete_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(81, 122)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(318, 27)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "適用開始日："
        '
        'GroupBox78
        '
        Me.GroupBox78.Controls.Add(Me.Panel118)
        Me.GroupBox78.ForeColor = System.Drawing.Color.Black
        Me.GroupBox78.Location = New System.Drawing.Point(30, 51)
        Me.GroupBox78.Name = "GroupBox78"
        Me.GroupBox78.Size = New System.Drawing.Size(295, 56)
        Me.GroupBox78.TabIndex = 61
        Me.GroupBox78.TabStop = False
        Me.GroupBox78.Text = "施設等の区分"
        '
        'Panel118
        '
        Me.Panel118.Controls.Add(Me.radio_通所施設区分_大規模Ⅱ)
        Me.Panel118.Controls.Add(Me.radio_通所施設区分_大規模Ⅰ)
        Me.Panel118.Controls.Add(Me.radio_通所施設区分_通常規模)
        Me.Panel118.Controls.Add(Me.radio24_通所施設区分_小規模)
        Me.Panel118.Location = New System.Drawing.Point(18, 18)
        Me.Panel118.Name = "Panel118"
        Me.Panel118.Size = New System.Drawing.Size(253, 20)
        Me.Panel118.TabIndex = 1
        '
        'radio_通所施設区分_大規模Ⅱ
        '
        Me.radio_通所施設区分_大規模Ⅱ.AutoSize = True
        Me.radio_通所施設区分_大規模Ⅱ.ForeColor = System.Drawing.Color.Black
        Me.radio_通所施設区分_大規模Ⅱ.Location = New System.Drawing.Point(169, 3)
        Me.radio_通所施設区分_大規模Ⅱ.Name = "radio_通所施設区分_大規模Ⅱ"
        Me.radio_通所施設区分_大規模Ⅱ.Size = New System.Drawing.Size(79, 16)
        Me.radio_通所施設区分_大規模Ⅱ.TabIndex = 3
        Me.radio_通所施設区分_大規模Ⅱ.TabStop = True
        Me.radio_通所施設区分_大規模Ⅱ.Tag = "7.大規模型事業所（Ⅱ）"
        Me.radio_通所施設区分_大規模Ⅱ.Text = "大規模(Ⅱ)"
        Me.radio_通所施設区分_大規模Ⅱ.UseVisualStyleBackColor = True
        '
        'radio_通所施設区分_大規模Ⅰ
        '
        Me.radio_通所施設区分_大規模Ⅰ.AutoSize = True
        Me.radio_通所施設区分_大規模Ⅰ.ForeColor = System.Drawing.Color.Black
        Me.radio_通所施設区分_大規模Ⅰ.Location = New System.Drawing.Point(85, 3)
        Me.radio_通所施設区分_大規模Ⅰ.Name = "radio_通所施設区分_大規模Ⅰ"
        Me.radio_通所施設区分_大規模Ⅰ.Size = New System.Drawing.Size(79, 16)
        Me.radio_通所施設区分_大規模Ⅰ.TabIndex = 2
        Me.radio_通所施設区分_大規模Ⅰ.TabStop = True
        Me.radio_通所施設区分_大規模Ⅰ.Tag = "6.大規模型事業所（Ⅰ）"
        Me.radio_通所施設区分_大規模Ⅰ.Text = "大規模(Ⅰ)"
        Me.radio_通所施設区分_大規模Ⅰ.UseVisualStyleBackColor = True
        '
        'radio_通所施設区分_通常規模
        '
        Me.radio_通所施設区分_通常規模.AutoSize = True
        Me.radio_通所施設区分_通常規模.ForeColor = System.Drawing.Color.Black
        Me.radio_通所施設区分_通常規模.Location = New System.Drawing.Point(6, 3)
        Me.radio_通所施設区分_通常規模.Name = "radio_通所施設区分_通常規模"
        Me.radio_通所施設区分_通常規模.Size = New System.Drawing.Size(71, 16)
        Me.radio_通所施設区分_通常規模.TabIndex = 1
        Me.radio_通所施設区分_通常規模.TabStop = True
        Me.radio_通所施設区分_通常規模.Tag = "4.通常規模型事業所"
        Me.radio_通所施設区分_通常規模.Text = "通常規模"
        Me.radio_通所施設区分_通常規模.UseVisualStyleBackColor = True
        '
        'radio24_通所施設区分_小規模
        '
        Me.radio24_通所施設区分_小規模.AutoSize = True
        Me.radio24_通所施設区分_小規模.ForeColor = System.Drawing.Color.Black
        Me.radio24_通所施設区分_小規模.Location = New System.Drawing.Point(7, 3)
        Me.radio24_通所施設区分_小規模.Name = "radio24_通所施設区分_小規模"
        Me.radio24_通所施設区分_小規模.Size = New System.Drawing.Size(59, 16)
        Me.radio24_通所施設区分_小規模.TabIndex = 0
        Me.radio24_通所施設区分_小規模.TabStop = True
        Me.radio24_通所施設区分_小規模.Tag = "詳細_通所介護_平成30年度_施設区分,varchar,50,3.小規模型事業所"
        Me.radio24_通所施設区分_小規模.Text = "小規模"
        Me.radio24_通所施設区分_小規模.UseVisualStyleBackColor = True
        Me.radio24_通所施設区分_小規模.Visible = False
        '
        'MyDate適用開始日
        '
        Me.MyDate適用開始日._MyIsReadOnly = False
        Me.MyDate適用開始日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate適用開始日._MyIsボタン表示 = True
        Me.MyDate適用開始日._My日付 = New Date(CType(0, Long))
        Me.MyDate適用開始日.BackColor = System.Drawing.Color.White
        Me.MyDate適用開始日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate適用開始日.Location = New System.Drawing.Point(105, 15)
        Me.MyDate適用開始日.Name = "MyDate適用開始日"
        Me.MyDate適用開始日.NotChanging = False
        Me.MyDate適用開始日.Size = New System.Drawing.Size(126, 19)
        Me.MyDate適用開始日.TabIndex = 13
        '
        'Delete_Button
        '
        Me.Delete_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Delete_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Delete_Button.Location = New System.Drawing.Point(107, 3)
        Me.Delete_Button.Name = "Delete_Button"
        Me.Delete_Button.Size = New System.Drawing.Size(97, 21)
        Me.Delete_Button.TabIndex = 1
        Me.Delete_Button.Text = "削除"
        '
        'dlg通所介護_施設区分追加
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(420, 161)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox78)
        Me.Controls.Add(Me.MyDate適用開始日)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg通所介護_施設区分追加"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "通所介護　施設区分設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox78.ResumeLayout(False)
        Me.Panel118.ResumeLayout(False)
        Me.Panel118.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MyDate適用開始日 As FirstCareV5.MyDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox78 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel118 As System.Windows.Forms.Panel
    Friend WithEvents radio_通所施設区分_大規模Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio_通所施設区分_大規模Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio_通所施設区分_通常規模 As System.Windows.Forms.RadioButton
    Friend WithEvents radio24_通所施設区分_小規模 As System.Windows.Forms.RadioButton
    Friend WithEvents Delete_Button As Button
End Class
