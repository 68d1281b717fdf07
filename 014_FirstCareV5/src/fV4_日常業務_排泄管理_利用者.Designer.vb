' Designer part of fV4_日常業務_排泄管理_利用者, written from the controls cV4_日常業務_排泄管理_利用者 uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fV4_日常業務_排泄管理_利用者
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
        Me.lbl利用者 = New System.Windows.Forms.Label()
        Me.btn前週 = New System.Windows.Forms.Button()
        Me.lbl期間 = New System.Windows.Forms.Label()
        Me.btn翌週 = New System.Windows.Forms.Button()
        Me.Myビュー_日常業務_排泄管理1 = New FirstCareV5.Myビュー_日常業務_排泄管理()
        Me.SuspendLayout()
        Me.lbl利用者.Location = New System.Drawing.Point(8, 10)
        Me.lbl利用者.Name = "lbl利用者"
        Me.lbl利用者.Size = New System.Drawing.Size(300, 20)
        Me.btn前週.Location = New System.Drawing.Point(320, 6)
        Me.btn前週.Name = "btn前週"
        Me.btn前週.Size = New System.Drawing.Size(80, 24)
        Me.btn前週.Text = "◀前週"
        Me.lbl期間.Location = New System.Drawing.Point(408, 10)
        Me.lbl期間.Name = "lbl期間"
        Me.lbl期間.Size = New System.Drawing.Size(260, 20)
        Me.btn翌週.Location = New System.Drawing.Point(676, 6)
        Me.btn翌週.Name = "btn翌週"
        Me.btn翌週.Size = New System.Drawing.Size(80, 24)
        Me.btn翌週.Text = "翌週▶"
        Me.Myビュー_日常業務_排泄管理1.Location = New System.Drawing.Point(8, 40)
        Me.Myビュー_日常業務_排泄管理1.Name = "Myビュー_日常業務_排泄管理1"
        Me.Myビュー_日常業務_排泄管理1.Size = New System.Drawing.Size(1000, 600)
        '
        'fV4_日常業務_排泄管理_利用者
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 660)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.btn前週)
        Me.Controls.Add(Me.lbl期間)
        Me.Controls.Add(Me.btn翌週)
        Me.Controls.Add(Me.Myビュー_日常業務_排泄管理1)
        Me.Name = "fV4_日常業務_排泄管理_利用者"
        Me.Text = "排泄管理"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents btn前週 As System.Windows.Forms.Button
    Friend WithEvents lbl期間 As System.Windows.Forms.Label
    Friend WithEvents btn翌週 As System.Windows.Forms.Button
    Friend WithEvents Myビュー_日常業務_排泄管理1 As FirstCareV5.Myビュー_日常業務_排泄管理
End Class
