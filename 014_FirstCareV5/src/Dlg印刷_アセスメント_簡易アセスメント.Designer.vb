<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Dlg印刷_アセスメント_簡易アセスメント
    Inherits FirstCareV5.AbstractDlg印刷_アセスメント

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdo旧様式 = New System.Windows.Forms.RadioButton()
        Me.rdo新様式 = New System.Windows.Forms.RadioButton()
        Me.chk課題希望のみ印刷 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(260, 296)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(160, 296)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(16, 281)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdo旧様式)
        Me.GroupBox1.Controls.Add(Me.rdo新様式)
        Me.GroupBox1.Controls.Add(Me.chk課題希望のみ印刷)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 132)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 103)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'rdo旧様式
        '
        Me.rdo旧様式.AutoSize = True
        Me.rdo旧様式.Location = New System.Drawing.Point(17, 72)
        Me.rdo旧様式.Name = "rdo旧様式"
        Me.rdo旧様式.Size = New System.Drawing.Size(251, 16)
        Me.rdo旧様式.TabIndex = 3
        Me.rdo旧様式.TabStop = True
        Me.rdo旧様式.Text = "旧フォーマット（簡易アセスメント）形式で印刷する"
        Me.rdo旧様式.UseVisualStyleBackColor = True
        '
        'rdo新様式
        '
        Me.rdo新様式.AutoSize = True
        Me.rdo新様式.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.rdo新様式.Location = New System.Drawing.Point(17, 18)
        Me.rdo新様式.Name = "rdo新様式"
        Me.rdo新様式.Size = New System.Drawing.Size(251, 16)
        Me.rdo新様式.TabIndex = 1
        Me.rdo新様式.TabStop = True
        Me.rdo新様式.Text = "新フォーマット（標準アセスメント）形式で印刷する"
        Me.rdo新様式.UseVisualStyleBackColor = True
        '
        'chk課題希望のみ印刷
        '
        Me.chk課題希望のみ印刷.AutoSize = True
        Me.chk課題希望のみ印刷.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.chk課題希望のみ印刷.Location = New System.Drawing.Point(34, 41)
        Me.chk課題希望のみ印刷.Name = "chk課題希望のみ印刷"
        Me.chk課題希望のみ印刷.Size = New System.Drawing.Size(234, 16)
        Me.chk課題希望のみ印刷.TabIndex = 2
        Me.chk課題希望のみ印刷.Text = "「フェースシート」・「課題・希望」のみ印刷する"
        Me.chk課題希望のみ印刷.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 245)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 24)
        Me.Label1.TabIndex = 261
        Me.Label1.Text = "作成したアセスメントと異なる形式で印刷した場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "対応していない箇所は印刷されません。ご注意ください。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "※"
        '
        'Dlg印刷_アセスメント_簡易アセスメント
        '
        Me.ClientSize = New System.Drawing.Size(364, 332)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Dlg印刷_アセスメント_簡易アセスメント"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo旧様式 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo新様式 As System.Windows.Forms.RadioButton
    Friend WithEvents chk課題希望のみ印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
End Class
