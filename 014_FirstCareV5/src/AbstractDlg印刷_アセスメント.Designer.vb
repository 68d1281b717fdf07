<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_アセスメント
    Inherits AbstractDlg印刷_計画書関連_作成リストあり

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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(275, 80)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(259, 147)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(159, 147)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(15, 132)
        '
        'AbstractDlg印刷_アセスメント
        '
        Me.ClientSize = New System.Drawing.Size(364, 186)
        Me.Name = "AbstractDlg印刷_アセスメント"
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
