' Designer part of d保存確認, written from its caller (the schedule screen asks before saving: Yes saves).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d保存確認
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnはい = New System.Windows.Forms.Button()
        Me.btnいいえ = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(16, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 36)
        Me.Label1.Text = "変更内容を保存します。よろしいですか？"
        Me.btnはい.Location = New System.Drawing.Point(140, 64)
        Me.btnはい.Name = "btnはい"
        Me.btnはい.Size = New System.Drawing.Size(80, 26)
        Me.btnはい.Text = "はい"
        Me.btnいいえ.Location = New System.Drawing.Point(228, 64)
        Me.btnいいえ.Name = "btnいいえ"
        Me.btnいいえ.Size = New System.Drawing.Size(80, 26)
        Me.btnいいえ.Text = "いいえ"
        '
        'd保存確認
        '
        Me.AcceptButton = Me.btnはい
        Me.CancelButton = Me.btnいいえ
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 102)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnはい)
        Me.Controls.Add(Me.btnいいえ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d保存確認"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "保存の確認"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnはい As System.Windows.Forms.Button
    Friend WithEvents btnいいえ As System.Windows.Forms.Button
End Class
