<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_居宅療養管理指導計画書
    Inherits AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.chk控印刷 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chk控印刷
        '
        Me.chk控印刷.Location = New System.Drawing.Point(230, 290)
        Me.chk控印刷.Name = "chk控印刷"
        Me.chk控印刷.Size = New System.Drawing.Size(178, 16)
        Me.chk控印刷.TabIndex = 262
        Me.chk控印刷.AutoSize = True
        Me.chk控印刷.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.chk控印刷)
        Me.ClientSize = New System.Drawing.Size(423, 458)
        Me.Name = "AbstractDlg印刷_居宅療養管理指導計画書"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents chk控印刷 As System.Windows.Forms.CheckBox
End Class
