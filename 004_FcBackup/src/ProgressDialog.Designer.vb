<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProgressDialog
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.messageLabel = New System.Windows.Forms.Label()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.cancelButton_ = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'messageLabel
        '
        Me.messageLabel.Location = New System.Drawing.Point(12, 12)
        Me.messageLabel.Name = "messageLabel"
        Me.messageLabel.Size = New System.Drawing.Size(396, 36)
        Me.messageLabel.TabIndex = 0
        Me.messageLabel.Text = "処理しています..."
        '
        'progressBar
        '
        Me.progressBar.Location = New System.Drawing.Point(12, 54)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(396, 23)
        Me.progressBar.TabIndex = 1
        '
        'cancelButton_
        '
        Me.cancelButton_.Location = New System.Drawing.Point(318, 86)
        Me.cancelButton_.Name = "cancelButton_"
        Me.cancelButton_.Size = New System.Drawing.Size(90, 26)
        Me.cancelButton_.TabIndex = 2
        Me.cancelButton_.Text = "キャンセル"
        Me.cancelButton_.Visible = False
        '
        'ProgressDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.cancelButton_)
        Me.Controls.Add(Me.progressBar)
        Me.Controls.Add(Me.messageLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ProgressDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "処理中"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents messageLabel As System.Windows.Forms.Label
    Friend WithEvents progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents cancelButton_ As System.Windows.Forms.Button
End Class
