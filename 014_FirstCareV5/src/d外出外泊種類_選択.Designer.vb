' Designer part of d外出外泊種類_選択, written from the kinds cデータ_外出外泊 knows (外出, 外泊, 受診, 面会).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d外出外泊種類_選択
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
        Me.rdo外出 = New System.Windows.Forms.RadioButton()
        Me.rdo外泊 = New System.Windows.Forms.RadioButton()
        Me.rdo受診 = New System.Windows.Forms.RadioButton()
        Me.rdo面会 = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.rdo外出.Location = New System.Drawing.Point(20, 16)
        Me.rdo外出.Name = "rdo外出"
        Me.rdo外出.Size = New System.Drawing.Size(120, 20)
        Me.rdo外出.Text = "外出"
        Me.rdo外泊.Location = New System.Drawing.Point(20, 42)
        Me.rdo外泊.Name = "rdo外泊"
        Me.rdo外泊.Size = New System.Drawing.Size(120, 20)
        Me.rdo外泊.Text = "外泊"
        Me.rdo受診.Location = New System.Drawing.Point(20, 68)
        Me.rdo受診.Name = "rdo受診"
        Me.rdo受診.Size = New System.Drawing.Size(120, 20)
        Me.rdo受診.Text = "受診"
        Me.rdo面会.Location = New System.Drawing.Point(20, 94)
        Me.rdo面会.Name = "rdo面会"
        Me.rdo面会.Size = New System.Drawing.Size(120, 20)
        Me.rdo面会.Text = "面会"
        Me.btnOK.Location = New System.Drawing.Point(20, 128)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(108, 128)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'd外出外泊種類_選択
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(210, 168)
        Me.Controls.Add(Me.rdo外出)
        Me.Controls.Add(Me.rdo外泊)
        Me.Controls.Add(Me.rdo受診)
        Me.Controls.Add(Me.rdo面会)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d外出外泊種類_選択"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "種類の選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rdo外出 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo外泊 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo受診 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo面会 As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
