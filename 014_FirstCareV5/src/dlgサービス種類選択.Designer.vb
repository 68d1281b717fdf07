<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgサービス種類選択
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radio総合事業_独自 = New System.Windows.Forms.RadioButton()
        Me.radio地域密着 = New System.Windows.Forms.RadioButton()
        Me.radio居宅 = New System.Windows.Forms.RadioButton()
        Me.radio総合事業みなし = New System.Windows.Forms.RadioButton()
        Me.radio予防 = New System.Windows.Forms.RadioButton()
        Me.radio総合事業_定率 = New System.Windows.Forms.RadioButton()
        Me.radio総合事業_定額 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(179, 196)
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
        Me.OK_Button.Text = "決定"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radio総合事業_定額)
        Me.GroupBox1.Controls.Add(Me.radio総合事業_定率)
        Me.GroupBox1.Controls.Add(Me.radio総合事業_独自)
        Me.GroupBox1.Controls.Add(Me.radio地域密着)
        Me.GroupBox1.Controls.Add(Me.radio居宅)
        Me.GroupBox1.Controls.Add(Me.radio総合事業みなし)
        Me.GroupBox1.Controls.Add(Me.radio予防)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 170)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'radio総合事業_独自
        '
        Me.radio総合事業_独自.AutoSize = True
        Me.radio総合事業_独自.Enabled = False
        Me.radio総合事業_独自.Location = New System.Drawing.Point(22, 102)
        Me.radio総合事業_独自.Name = "radio総合事業_独自"
        Me.radio総合事業_独自.Size = New System.Drawing.Size(148, 16)
        Me.radio総合事業_独自.TabIndex = 6
        Me.radio総合事業_独自.TabStop = True
        Me.radio総合事業_独自.Text = "A2.訪問型サービス（独自）"
        Me.radio総合事業_独自.UseVisualStyleBackColor = True
        Me.radio総合事業_独自.Visible = False
        '
        'radio地域密着
        '
        Me.radio地域密着.AutoSize = True
        Me.radio地域密着.Enabled = False
        Me.radio地域密着.Location = New System.Drawing.Point(22, 36)
        Me.radio地域密着.Name = "radio地域密着"
        Me.radio地域密着.Size = New System.Drawing.Size(145, 16)
        Me.radio地域密着.TabIndex = 5
        Me.radio地域密着.TabStop = True
        Me.radio地域密着.Text = "78.地域密着型通所介護"
        Me.radio地域密着.UseVisualStyleBackColor = True
        Me.radio地域密着.Visible = False
        '
        'radio居宅
        '
        Me.radio居宅.AutoSize = True
        Me.radio居宅.Enabled = False
        Me.radio居宅.Location = New System.Drawing.Point(22, 14)
        Me.radio居宅.Name = "radio居宅"
        Me.radio居宅.Size = New System.Drawing.Size(85, 16)
        Me.radio居宅.TabIndex = 5
        Me.radio居宅.TabStop = True
        Me.radio居宅.Text = "11.訪問介護"
        Me.radio居宅.UseVisualStyleBackColor = True
        Me.radio居宅.Visible = False
        '
        'radio総合事業みなし
        '
        Me.radio総合事業みなし.AutoSize = True
        Me.radio総合事業みなし.Enabled = False
        Me.radio総合事業みなし.Location = New System.Drawing.Point(22, 80)
        Me.radio総合事業みなし.Name = "radio総合事業みなし"
        Me.radio総合事業みなし.Size = New System.Drawing.Size(154, 16)
        Me.radio総合事業みなし.TabIndex = 4
        Me.radio総合事業みなし.TabStop = True
        Me.radio総合事業みなし.Text = "A1.訪問型サービス（みなし）"
        Me.radio総合事業みなし.UseVisualStyleBackColor = True
        Me.radio総合事業みなし.Visible = False
        '
        'radio予防
        '
        Me.radio予防.AutoSize = True
        Me.radio予防.Enabled = False
        Me.radio予防.Location = New System.Drawing.Point(22, 58)
        Me.radio予防.Name = "radio予防"
        Me.radio予防.Size = New System.Drawing.Size(133, 16)
        Me.radio予防.TabIndex = 3
        Me.radio予防.TabStop = True
        Me.radio予防.Text = "61.介護予防訪問介護"
        Me.radio予防.UseVisualStyleBackColor = True
        Me.radio予防.Visible = False
        '
        'radio総合事業_定率
        '
        Me.radio総合事業_定率.AutoSize = True
        Me.radio総合事業_定率.Enabled = False
        Me.radio総合事業_定率.Location = New System.Drawing.Point(22, 124)
        Me.radio総合事業_定率.Name = "radio総合事業_定率"
        Me.radio総合事業_定率.Size = New System.Drawing.Size(184, 16)
        Me.radio総合事業_定率.TabIndex = 7
        Me.radio総合事業_定率.TabStop = True
        Me.radio総合事業_定率.Text = "A3.訪問型サービス（独自／定率）"
        Me.radio総合事業_定率.UseVisualStyleBackColor = True
        Me.radio総合事業_定率.Visible = False
        '
        'radio総合事業_定額
        '
        Me.radio総合事業_定額.AutoSize = True
        Me.radio総合事業_定額.Enabled = False
        Me.radio総合事業_定額.Location = New System.Drawing.Point(22, 146)
        Me.radio総合事業_定額.Name = "radio総合事業_定額"
        Me.radio総合事業_定額.Size = New System.Drawing.Size(184, 16)
        Me.radio総合事業_定額.TabIndex = 8
        Me.radio総合事業_定額.TabStop = True
        Me.radio総合事業_定額.Text = "A4.訪問型サービス（独自／定額）"
        Me.radio総合事業_定額.UseVisualStyleBackColor = True
        Me.radio総合事業_定額.Visible = False
        '
        'dlgサービス種類選択
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(337, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgサービス種類選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "訪問介護サービスを選択してください..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radio総合事業みなし As System.Windows.Forms.RadioButton
    Friend WithEvents radio予防 As System.Windows.Forms.RadioButton
    Friend WithEvents radio居宅 As System.Windows.Forms.RadioButton
    Friend WithEvents radio総合事業_独自 As System.Windows.Forms.RadioButton
    Friend WithEvents radio地域密着 As System.Windows.Forms.RadioButton
    Friend WithEvents radio総合事業_定率 As RadioButton
    Friend WithEvents radio総合事業_定額 As RadioButton
End Class
