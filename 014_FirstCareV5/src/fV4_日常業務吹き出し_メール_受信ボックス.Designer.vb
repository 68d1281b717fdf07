' Designer part of fV4_日常業務吹き出し_メール_受信ボックス, written from the controls cV4_日常業務吹き出し_メール_受信ボックス uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fV4_日常業務吹き出し_メール_受信ボックス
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
        Me.lbl送信者 = New System.Windows.Forms.Label()
        Me.lbl送信日時 = New System.Windows.Forms.Label()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.txt内容 = New System.Windows.Forms.TextBox()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl送信者.Location = New System.Drawing.Point(12, 14)
        Me.lbl送信者.Name = "lbl送信者"
        Me.lbl送信者.Size = New System.Drawing.Size(440, 18)
        Me.lbl送信日時.Location = New System.Drawing.Point(12, 36)
        Me.lbl送信日時.Name = "lbl送信日時"
        Me.lbl送信日時.Size = New System.Drawing.Size(440, 18)
        Me.lblタイトル.Location = New System.Drawing.Point(12, 58)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Size = New System.Drawing.Size(440, 18)
        Me.txt内容.Location = New System.Drawing.Point(12, 82)
        Me.txt内容.Name = "txt内容"
        Me.txt内容.Size = New System.Drawing.Size(440, 180)
        Me.txt内容.Multiline = True
        Me.txt内容.ReadOnly = True
        Me.txt内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btn閉じる.Location = New System.Drawing.Point(372, 272)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(80, 26)
        Me.btn閉じる.Text = "閉じる"
        '
        'fV4_日常業務吹き出し_メール_受信ボックス
        '
        Me.AcceptButton = Me.btn閉じる
        Me.CancelButton = Me.btn閉じる
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 310)
        Me.Controls.Add(Me.lbl送信者)
        Me.Controls.Add(Me.lbl送信日時)
        Me.Controls.Add(Me.lblタイトル)
        Me.Controls.Add(Me.txt内容)
        Me.Controls.Add(Me.btn閉じる)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fV4_日常業務吹き出し_メール_受信ボックス"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "連絡メール"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl送信者 As System.Windows.Forms.Label
    Friend WithEvents lbl送信日時 As System.Windows.Forms.Label
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents txt内容 As System.Windows.Forms.TextBox
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
End Class
