<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_計画書関連_作成リストあり
    Inherits AbstractDlg印刷_計画書関連_基本

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb対象帳票作成日 = New System.Windows.Forms.GroupBox()
        Me.cmb対象帳票作成日 = New System.Windows.Forms.ComboBox()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(15, 142)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(314, 226)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(214, 226)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(15, 211)
        '
        'gb対象帳票作成日
        '
        Me.gb対象帳票作成日.Controls.Add(Me.cmb対象帳票作成日)
        Me.gb対象帳票作成日.Location = New System.Drawing.Point(15, 80)
        Me.gb対象帳票作成日.Name = "gb対象帳票作成日"
        Me.gb対象帳票作成日.Size = New System.Drawing.Size(244, 46)
        Me.gb対象帳票作成日.TabIndex = 260
        Me.gb対象帳票作成日.TabStop = False
        Me.gb対象帳票作成日.Text = "**作成状況リスト"
        '
        'cmb対象帳票作成日
        '
        Me.cmb対象帳票作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象帳票作成日.FormattingEnabled = True
        Me.cmb対象帳票作成日.Location = New System.Drawing.Point(8, 17)
        Me.cmb対象帳票作成日.Name = "cmb対象帳票作成日"
        Me.cmb対象帳票作成日.Size = New System.Drawing.Size(228, 20)
        Me.cmb対象帳票作成日.TabIndex = 0
        '
        'AbstractDlg印刷_計画書関連_作成リストあり
        '
        Me.ClientSize = New System.Drawing.Size(423, 264)
        Me.Controls.Add(Me.gb対象帳票作成日)
        Me.Name = "AbstractDlg印刷_計画書関連_作成リストあり"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents gb対象帳票作成日 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents cmb対象帳票作成日 As System.Windows.Forms.ComboBox
End Class
