<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg日常業務_ケア記録_CSV出力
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoRiyosha_All = New System.Windows.Forms.RadioButton()
        Me.rdoRiyosha_Selected = New System.Windows.Forms.RadioButton()
        Me.btnCsv = New System.Windows.Forms.Button()
        Me.txtKensakuJoken = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(337, 266)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoRiyosha_All)
        Me.GroupBox2.Controls.Add(Me.rdoRiyosha_Selected)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 49)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'rdoRiyosha_All
        '
        Me.rdoRiyosha_All.AutoSize = True
        Me.rdoRiyosha_All.Location = New System.Drawing.Point(132, 18)
        Me.rdoRiyosha_All.Name = "rdoRiyosha_All"
        Me.rdoRiyosha_All.Size = New System.Drawing.Size(98, 16)
        Me.rdoRiyosha_All.TabIndex = 1
        Me.rdoRiyosha_All.TabStop = True
        Me.rdoRiyosha_All.Text = "すべての利用者"
        Me.rdoRiyosha_All.UseVisualStyleBackColor = True
        '
        'rdoRiyosha_Selected
        '
        Me.rdoRiyosha_Selected.AutoSize = True
        Me.rdoRiyosha_Selected.Location = New System.Drawing.Point(6, 18)
        Me.rdoRiyosha_Selected.Name = "rdoRiyosha_Selected"
        Me.rdoRiyosha_Selected.Size = New System.Drawing.Size(120, 16)
        Me.rdoRiyosha_Selected.TabIndex = 0
        Me.rdoRiyosha_Selected.TabStop = True
        Me.rdoRiyosha_Selected.Text = "選択している利用者"
        Me.rdoRiyosha_Selected.UseVisualStyleBackColor = True
        '
        'btnCsv
        '
        Me.btnCsv.Location = New System.Drawing.Point(256, 266)
        Me.btnCsv.Name = "btnCsv"
        Me.btnCsv.Size = New System.Drawing.Size(75, 23)
        Me.btnCsv.TabIndex = 2
        Me.btnCsv.Text = "出力"
        Me.btnCsv.UseVisualStyleBackColor = True
        '
        'txtKensakuJoken
        '
        Me.txtKensakuJoken.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKensakuJoken.Location = New System.Drawing.Point(6, 18)
        Me.txtKensakuJoken.MaxLength = 0
        Me.txtKensakuJoken.Multiline = True
        Me.txtKensakuJoken.Name = "txtKensakuJoken"
        Me.txtKensakuJoken.ReadOnly = True
        Me.txtKensakuJoken.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtKensakuJoken.Size = New System.Drawing.Size(388, 169)
        Me.txtKensakuJoken.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtKensakuJoken)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 193)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'Dlg日常業務_ケア記録_CSV出力
        '
        Me.AcceptButton = Me.btnCsv
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(429, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCsv)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg日常業務_ケア記録_CSV出力"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ケア記録CSV出力"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRiyosha_All As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRiyosha_Selected As System.Windows.Forms.RadioButton
    Friend WithEvents btnCsv As System.Windows.Forms.Button
    Friend WithEvents txtKensakuJoken As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
