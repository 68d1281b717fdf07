<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_サービス計画_居宅サービス計画_4_5_6
    Inherits AbstractDlg印刷_サービス計画_居宅サービス計画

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

    'メモ: 次のプロシージャは Windows フォーム デザイナーで必須です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb詳細_作成日 = New System.Windows.Forms.GroupBox()
        Me.cmb詳細_作成日 = New System.Windows.Forms.ComboBox()
        Me.gb利用者同意欄文章.SuspendLayout()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.gb詳細_作成日.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Location = New System.Drawing.Point(15, 451)
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(15, 511)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(516, 580)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(416, 580)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(15, 565)
        '
        'gb詳細_作成日
        '
        Me.gb詳細_作成日.BackColor = System.Drawing.SystemColors.Control
        Me.gb詳細_作成日.Controls.Add(Me.cmb詳細_作成日)
        Me.gb詳細_作成日.Location = New System.Drawing.Point(268, 80)
        Me.gb詳細_作成日.Name = "gb詳細_作成日"
        Me.gb詳細_作成日.Size = New System.Drawing.Size(297, 46)
        Me.gb詳細_作成日.TabIndex = 265
        Me.gb詳細_作成日.TabStop = False
        Me.gb詳細_作成日.Text = "＊＊＊　作成日"
        '
        'cmb詳細_作成日
        '
        Me.cmb詳細_作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb詳細_作成日.FormattingEnabled = True
        Me.cmb詳細_作成日.Location = New System.Drawing.Point(10, 18)
        Me.cmb詳細_作成日.Name = "cmb詳細_作成日"
        Me.cmb詳細_作成日.Size = New System.Drawing.Size(278, 20)
        Me.cmb詳細_作成日.TabIndex = 1
        '
        'Dlg印刷_サービス計画_居宅サービス計画_4_5_6
        '
        Me.ClientSize = New System.Drawing.Size(629, 616)
        Me.Controls.Add(Me.gb詳細_作成日)
        Me.Name = "Dlg印刷_サービス計画_居宅サービス計画_4_5_6"
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.gb利用者同意欄文章, 0)
        Me.Controls.SetChildIndex(Me.gb詳細_作成日, 0)
        Me.gb利用者同意欄文章.ResumeLayout(False)
        Me.gb利用者同意欄文章.PerformLayout()
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.gb詳細_作成日.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb詳細_作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb詳細_作成日 As System.Windows.Forms.ComboBox

End Class
