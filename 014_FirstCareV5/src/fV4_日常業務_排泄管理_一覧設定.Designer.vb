' Designer part of fV4_日常業務_排泄管理_一覧設定, written from the controls cV4_日常業務_排泄管理_一覧設定 uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fV4_日常業務_排泄管理_一覧設定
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
        Me.btn前日 = New System.Windows.Forms.Button()
        Me.lbl対象日 = New System.Windows.Forms.Label()
        Me.btn翌日 = New System.Windows.Forms.Button()
        Me.btn本日 = New System.Windows.Forms.Button()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.Myビュー_日常業務_排泄一覧1 = New FirstCareV5.Myビュー_日常業務_排泄一覧()
        Me.SuspendLayout()
        Me.btn前日.Location = New System.Drawing.Point(8, 6)
        Me.btn前日.Name = "btn前日"
        Me.btn前日.Size = New System.Drawing.Size(80, 24)
        Me.btn前日.Text = "◀前日"
        Me.lbl対象日.Location = New System.Drawing.Point(96, 10)
        Me.lbl対象日.Name = "lbl対象日"
        Me.lbl対象日.Size = New System.Drawing.Size(200, 20)
        Me.btn翌日.Location = New System.Drawing.Point(304, 6)
        Me.btn翌日.Name = "btn翌日"
        Me.btn翌日.Size = New System.Drawing.Size(80, 24)
        Me.btn翌日.Text = "翌日▶"
        Me.btn本日.Location = New System.Drawing.Point(392, 6)
        Me.btn本日.Name = "btn本日"
        Me.btn本日.Size = New System.Drawing.Size(80, 24)
        Me.btn本日.Text = "本日"
        Me.lbl件数.Location = New System.Drawing.Point(488, 10)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(300, 20)
        Me.Myビュー_日常業務_排泄一覧1.Location = New System.Drawing.Point(8, 40)
        Me.Myビュー_日常業務_排泄一覧1.Name = "Myビュー_日常業務_排泄一覧1"
        Me.Myビュー_日常業務_排泄一覧1.Size = New System.Drawing.Size(788, 479)
        '
        'fV4_日常業務_排泄管理_一覧設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 530)
        Me.Controls.Add(Me.btn前日)
        Me.Controls.Add(Me.lbl対象日)
        Me.Controls.Add(Me.btn翌日)
        Me.Controls.Add(Me.btn本日)
        Me.Controls.Add(Me.lbl件数)
        Me.Controls.Add(Me.Myビュー_日常業務_排泄一覧1)
        Me.Name = "fV4_日常業務_排泄管理_一覧設定"
        Me.Text = "排泄管理 一覧"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn前日 As System.Windows.Forms.Button
    Friend WithEvents lbl対象日 As System.Windows.Forms.Label
    Friend WithEvents btn翌日 As System.Windows.Forms.Button
    Friend WithEvents btn本日 As System.Windows.Forms.Button
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents Myビュー_日常業務_排泄一覧1 As FirstCareV5.Myビュー_日常業務_排泄一覧
End Class
