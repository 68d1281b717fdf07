<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My提供サービス計画書ページ切り替え_H27通所介護
    Inherits FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン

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
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Size = New System.Drawing.Size(687, 42)
        '
        'My提供サービス計画書ページ切り替え_H27通所介護
        '
        Me.Name = "My提供サービス計画書ページ切り替え_H27通所介護"
        Me.Size = New System.Drawing.Size(687, 42)
        Me.タブシート_番号 = en.タブシート_番号.提供サービス計画書_通所介護
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
