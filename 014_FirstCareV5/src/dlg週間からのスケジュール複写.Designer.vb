' Designer part of dlg週間からのスケジュール複写, written from the controls its code and its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg週間からのスケジュール複写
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
        Me.lbllstプラン = New System.Windows.Forms.Label()
        Me.lstプラン = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbllstプラン
        '
        Me.lbllstプラン.Location = New System.Drawing.Point(12, 15)
        Me.lbllstプラン.Size = New System.Drawing.Size(100, 20)
        Me.lbllstプラン.Text = "プラン"
        Me.lbllstプラン.Name = "lbllstプラン"
        '
        'lstプラン
        '
        Me.lstプラン.Location = New System.Drawing.Point(118, 12)
        Me.lstプラン.Size = New System.Drawing.Size(300, 200)
        Me.lstプラン.Name = "lstプラン"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 224)
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(337, 224)
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        '
        'dlg週間からのスケジュール複写
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 264)
        Me.Controls.Add(Me.lbllstプラン)
        Me.Controls.Add(Me.lstプラン)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg週間からのスケジュール複写"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "週間プランから複写"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbllstプラン As System.Windows.Forms.Label
    Friend WithEvents lstプラン As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
