<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_TOP
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic背景_機能説明.Location = New System.Drawing.Point(0, 38)
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Size = New System.Drawing.Size(980, 600)
        Me.pic背景_機能説明.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic背景_機能説明.TabStop = False
        '
        'f提供サービス計画書_TOP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.pic背景_機能説明)
        Me.Name = "f提供サービス計画書_TOP"
        Me.Text = "提供サービス計画書 TOP"
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
End Class
