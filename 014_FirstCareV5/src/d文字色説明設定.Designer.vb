' Designer part of d文字色説明設定, written from its caller (the day schedule reads txt_黒色/青色/緑色/赤色 after OK).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d文字色説明設定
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
        Me.lbl黒 = New System.Windows.Forms.Label()
        Me.txt_黒色 = New System.Windows.Forms.TextBox()
        Me.lbl青 = New System.Windows.Forms.Label()
        Me.txt_青色 = New System.Windows.Forms.TextBox()
        Me.lbl緑 = New System.Windows.Forms.Label()
        Me.txt_緑色 = New System.Windows.Forms.TextBox()
        Me.lbl赤 = New System.Windows.Forms.Label()
        Me.txt_赤色 = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl黒.Location = New System.Drawing.Point(12, 16)
        Me.lbl黒.Name = "lbl黒"
        Me.lbl黒.Size = New System.Drawing.Size(60, 18)
        Me.lbl黒.Text = "黒"
        Me.txt_黒色.Location = New System.Drawing.Point(76, 14)
        Me.txt_黒色.Name = "txt_黒色"
        Me.txt_黒色.Size = New System.Drawing.Size(220, 19)
        Me.lbl青.Location = New System.Drawing.Point(12, 42)
        Me.lbl青.Name = "lbl青"
        Me.lbl青.Size = New System.Drawing.Size(60, 18)
        Me.lbl青.Text = "青"
        Me.txt_青色.Location = New System.Drawing.Point(76, 40)
        Me.txt_青色.Name = "txt_青色"
        Me.txt_青色.Size = New System.Drawing.Size(220, 19)
        Me.lbl緑.Location = New System.Drawing.Point(12, 68)
        Me.lbl緑.Name = "lbl緑"
        Me.lbl緑.Size = New System.Drawing.Size(60, 18)
        Me.lbl緑.Text = "緑"
        Me.txt_緑色.Location = New System.Drawing.Point(76, 66)
        Me.txt_緑色.Name = "txt_緑色"
        Me.txt_緑色.Size = New System.Drawing.Size(220, 19)
        Me.lbl赤.Location = New System.Drawing.Point(12, 94)
        Me.lbl赤.Name = "lbl赤"
        Me.lbl赤.Size = New System.Drawing.Size(60, 18)
        Me.lbl赤.Text = "赤"
        Me.txt_赤色.Location = New System.Drawing.Point(76, 92)
        Me.txt_赤色.Name = "txt_赤色"
        Me.txt_赤色.Size = New System.Drawing.Size(220, 19)
        Me.OK_Button.Location = New System.Drawing.Point(130, 126)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.Location = New System.Drawing.Point(216, 126)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'd文字色説明設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 164)
        Me.Controls.Add(Me.lbl黒)
        Me.Controls.Add(Me.txt_黒色)
        Me.Controls.Add(Me.lbl青)
        Me.Controls.Add(Me.txt_青色)
        Me.Controls.Add(Me.lbl緑)
        Me.Controls.Add(Me.txt_緑色)
        Me.Controls.Add(Me.lbl赤)
        Me.Controls.Add(Me.txt_赤色)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d文字色説明設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "文字色の説明"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl黒 As System.Windows.Forms.Label
    Friend WithEvents txt_黒色 As System.Windows.Forms.TextBox
    Friend WithEvents lbl青 As System.Windows.Forms.Label
    Friend WithEvents txt_青色 As System.Windows.Forms.TextBox
    Friend WithEvents lbl緑 As System.Windows.Forms.Label
    Friend WithEvents txt_緑色 As System.Windows.Forms.TextBox
    Friend WithEvents lbl赤 As System.Windows.Forms.Label
    Friend WithEvents txt_赤色 As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
