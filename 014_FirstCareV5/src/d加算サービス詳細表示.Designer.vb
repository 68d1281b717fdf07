' Designer part of d加算サービス詳細表示, written from its caller (the 付帯サービス list's double-click).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d加算サービス詳細表示
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt詳細 = New System.Windows.Forms.TextBox()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.txt詳細.Location = New System.Drawing.Point(12, 12)
        Me.txt詳細.Name = "txt詳細"
        Me.txt詳細.Size = New System.Drawing.Size(420, 260)
        Me.txt詳細.Multiline = True
        Me.txt詳細.ReadOnly = True
        Me.txt詳細.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btn閉じる.Location = New System.Drawing.Point(352, 282)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(80, 26)
        Me.btn閉じる.Text = "閉じる"
        '
        'd加算サービス詳細表示
        '
        Me.AcceptButton = Me.btn閉じる
        Me.CancelButton = Me.btn閉じる
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 320)
        Me.Controls.Add(Me.txt詳細)
        Me.Controls.Add(Me.btn閉じる)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d加算サービス詳細表示"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "付帯サービスの詳細"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt詳細 As System.Windows.Forms.TextBox
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
End Class
