' Designer part of dlg機能訓練メニュー選択, written from the controls its code and its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg機能訓練メニュー選択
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
        Me.lbllst訓練内容 = New System.Windows.Forms.Label()
        Me.lst訓練内容 = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbllst訓練内容
        '
        Me.lbllst訓練内容.Location = New System.Drawing.Point(12, 15)
        Me.lbllst訓練内容.Size = New System.Drawing.Size(100, 20)
        Me.lbllst訓練内容.Text = "訓練内容"
        Me.lbllst訓練内容.Name = "lbllst訓練内容"
        '
        'lst訓練内容
        '
        Me.lst訓練内容.Location = New System.Drawing.Point(118, 12)
        Me.lst訓練内容.Size = New System.Drawing.Size(420, 260)
        Me.lst訓練内容.Name = "lst訓練内容"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(376, 284)
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(457, 284)
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        '
        'dlg機能訓練メニュー選択
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(550, 324)
        Me.Controls.Add(Me.lbllst訓練内容)
        Me.Controls.Add(Me.lst訓練内容)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg機能訓練メニュー選択"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "機能訓練メニューの選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbllst訓練内容 As System.Windows.Forms.Label
    Friend WithEvents lst訓練内容 As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
