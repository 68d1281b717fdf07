' The designer frame of f簡易アセスメント (the attribute that makes the compiler's constructor call InitializeComponent, the component container and Dispose), which none of its designer parts carries; written in the form of the other forms' designer files.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f簡易アセスメント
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

End Class
