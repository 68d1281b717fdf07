<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg短期利用サービス種類選択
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radio28_地域密着型特定施設 = New System.Windows.Forms.RadioButton()
        Me.radio27_特定施設 = New System.Windows.Forms.RadioButton()
        Me.radio38_GH = New System.Windows.Forms.RadioButton()
        Me.Radio68_小規模多機能 = New System.Windows.Forms.RadioButton()
        Me.Radio79_看護小規模多機能 = New System.Windows.Forms.RadioButton()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(170, 170)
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
        Me.GroupBox1.Controls.Add(Me.Radio79_看護小規模多機能)
        Me.GroupBox1.Controls.Add(Me.Radio68_小規模多機能)
        Me.GroupBox1.Controls.Add(Me.radio28_地域密着型特定施設)
        Me.GroupBox1.Controls.Add(Me.radio27_特定施設)
        Me.GroupBox1.Controls.Add(Me.radio38_GH)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 145)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'radio28_地域密着型特定施設
        '
        Me.radio28_地域密着型特定施設.AutoSize = True
        Me.radio28_地域密着型特定施設.Location = New System.Drawing.Point(22, 63)
        Me.radio28_地域密着型特定施設.Name = "radio28_地域密着型特定施設"
        Me.radio28_地域密着型特定施設.Size = New System.Drawing.Size(205, 16)
        Me.radio28_地域密着型特定施設.TabIndex = 5
        Me.radio28_地域密着型特定施設.TabStop = True
        Me.radio28_地域密着型特定施設.Text = "28.地域密着型特定施設（短期利用）"
        Me.radio28_地域密着型特定施設.UseVisualStyleBackColor = True
        '
        'radio27_特定施設
        '
        Me.radio27_特定施設.AutoSize = True
        Me.radio27_特定施設.Location = New System.Drawing.Point(22, 41)
        Me.radio27_特定施設.Name = "radio27_特定施設"
        Me.radio27_特定施設.Size = New System.Drawing.Size(229, 16)
        Me.radio27_特定施設.TabIndex = 4
        Me.radio27_特定施設.TabStop = True
        Me.radio27_特定施設.Text = "27.特定施設入居者生活介護（短期利用）"
        Me.radio27_特定施設.UseVisualStyleBackColor = True
        '
        'radio38_GH
        '
        Me.radio38_GH.AutoSize = True
        Me.radio38_GH.Location = New System.Drawing.Point(22, 18)
        Me.radio38_GH.Name = "radio38_GH"
        Me.radio38_GH.Size = New System.Drawing.Size(257, 16)
        Me.radio38_GH.TabIndex = 3
        Me.radio38_GH.TabStop = True
        Me.radio38_GH.Text = "38.グループホーム(認知症対応型共同生活介護)"
        Me.radio38_GH.UseVisualStyleBackColor = True
        '
        'Radio68_小規模多機能
        '
        Me.Radio68_小規模多機能.AutoSize = True
        Me.Radio68_小規模多機能.Location = New System.Drawing.Point(22, 85)
        Me.Radio68_小規模多機能.Name = "Radio68_小規模多機能"
        Me.Radio68_小規模多機能.Size = New System.Drawing.Size(213, 16)
        Me.Radio68_小規模多機能.TabIndex = 6
        Me.Radio68_小規模多機能.TabStop = True
        Me.Radio68_小規模多機能.Text = "68.小規模多機能居宅介護(短期利用)"
        Me.Radio68_小規模多機能.UseVisualStyleBackColor = True
        '
        'Radio79_看護小規模多機能
        '
        Me.Radio79_看護小規模多機能.AutoSize = True
        Me.Radio79_看護小規模多機能.Location = New System.Drawing.Point(22, 107)
        Me.Radio79_看護小規模多機能.Name = "Radio79_看護小規模多機能"
        Me.Radio79_看護小規模多機能.Size = New System.Drawing.Size(237, 16)
        Me.Radio79_看護小規模多機能.TabIndex = 8
        Me.Radio79_看護小規模多機能.TabStop = True
        Me.Radio79_看護小規模多機能.Text = "79.看護小規模多機能居宅介護(短期利用)"
        Me.Radio79_看護小規模多機能.UseVisualStyleBackColor = True
        '
        'dlg短期利用サービス種類選択
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(328, 208)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg短期利用サービス種類選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "短期利用サービスを選択してください..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radio27_特定施設 As System.Windows.Forms.RadioButton
    Friend WithEvents radio38_GH As System.Windows.Forms.RadioButton
    Friend WithEvents radio28_地域密着型特定施設 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio79_看護小規模多機能 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio68_小規模多機能 As System.Windows.Forms.RadioButton

End Class
