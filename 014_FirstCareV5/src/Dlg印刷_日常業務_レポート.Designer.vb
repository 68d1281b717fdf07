<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_日常業務_レポート
    Inherits FirstCareV5.AbstractDlg印刷_日常業務

    'AbstractDlg基本 は、Windows フォーム コンポーネント用のコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(277, 77)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(177, 77)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(11, 57)
        Me.GroupBox6.Visible = False
        '
        'Dlg印刷_日常業務_レポート
        '
        Me.ClientSize = New System.Drawing.Size(386, 111)
        Me.Name = "Dlg印刷_日常業務_レポート"
        Me.ResumeLayout(False)

    End Sub

End Class
