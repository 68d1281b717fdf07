' Designer part of dlg訪問看護計画書_処置の内容, written from the controls its code and its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg訪問看護計画書_処置の内容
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
        Me.lblTtxt処置の内容 = New System.Windows.Forms.Label()
        Me.Ttxt処置の内容 = New FirstCareV5.TransTextbox()
        Me.lblTtxt衛生材料等 = New System.Windows.Forms.Label()
        Me.Ttxt衛生材料等 = New FirstCareV5.TransTextbox()
        Me.lblTtxt必要量 = New System.Windows.Forms.Label()
        Me.Ttxt必要量 = New FirstCareV5.TransTextbox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTtxt処置の内容
        '
        Me.lblTtxt処置の内容.Location = New System.Drawing.Point(12, 15)
        Me.lblTtxt処置の内容.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt処置の内容.Text = "処置の内容"
        Me.lblTtxt処置の内容.Name = "lblTtxt処置の内容"
        '
        'Ttxt処置の内容
        '
        Me.Ttxt処置の内容.Location = New System.Drawing.Point(118, 12)
        Me.Ttxt処置の内容.Size = New System.Drawing.Size(400, 72)
        Me.Ttxt処置の内容.行数 = 4
        Me.Ttxt処置の内容.Name = "Ttxt処置の内容"
        '
        'lblTtxt衛生材料等
        '
        Me.lblTtxt衛生材料等.Location = New System.Drawing.Point(12, 95)
        Me.lblTtxt衛生材料等.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt衛生材料等.Text = "衛生材料等"
        Me.lblTtxt衛生材料等.Name = "lblTtxt衛生材料等"
        '
        'Ttxt衛生材料等
        '
        Me.Ttxt衛生材料等.Location = New System.Drawing.Point(118, 92)
        Me.Ttxt衛生材料等.Size = New System.Drawing.Size(400, 54)
        Me.Ttxt衛生材料等.行数 = 3
        Me.Ttxt衛生材料等.Name = "Ttxt衛生材料等"
        '
        'lblTtxt必要量
        '
        Me.lblTtxt必要量.Location = New System.Drawing.Point(12, 157)
        Me.lblTtxt必要量.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt必要量.Text = "必要量"
        Me.lblTtxt必要量.Name = "lblTtxt必要量"
        '
        'Ttxt必要量
        '
        Me.Ttxt必要量.Location = New System.Drawing.Point(118, 154)
        Me.Ttxt必要量.Size = New System.Drawing.Size(400, 36)
        Me.Ttxt必要量.行数 = 2
        Me.Ttxt必要量.Name = "Ttxt必要量"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(356, 202)
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(437, 202)
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        '
        'dlg訪問看護計画書_処置の内容
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(530, 242)
        Me.Controls.Add(Me.lblTtxt処置の内容)
        Me.Controls.Add(Me.Ttxt処置の内容)
        Me.Controls.Add(Me.lblTtxt衛生材料等)
        Me.Controls.Add(Me.Ttxt衛生材料等)
        Me.Controls.Add(Me.lblTtxt必要量)
        Me.Controls.Add(Me.Ttxt必要量)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg訪問看護計画書_処置の内容"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "処置の内容"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTtxt処置の内容 As System.Windows.Forms.Label
    Friend WithEvents Ttxt処置の内容 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt衛生材料等 As System.Windows.Forms.Label
    Friend WithEvents Ttxt衛生材料等 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt必要量 As System.Windows.Forms.Label
    Friend WithEvents Ttxt必要量 As FirstCareV5.TransTextbox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
