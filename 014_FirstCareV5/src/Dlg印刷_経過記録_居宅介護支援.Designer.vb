<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_経過記録_居宅介護支援
    Inherits AbstractDlg印刷_経過記録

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
        Me.gb題名 = New System.Windows.Forms.GroupBox()
        Me.check題名に介護予防をつける = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'gb題名
        '
        Me.Controls.Add(Me.gb題名)
        Me.gb題名.Location = New System.Drawing.Point(280, 195)
        Me.gb題名.Name = "gb題名"
        Me.gb題名.Size = New System.Drawing.Size(250, 48)
        Me.gb題名.Text = "題名"
        '
        'check題名に介護予防をつける
        '
        Me.gb題名.Controls.Add(Me.check題名に介護予防をつける)
        Me.check題名に介護予防をつける.Location = New System.Drawing.Point(10, 20)
        Me.check題名に介護予防をつける.Name = "check題名に介護予防をつける"
        Me.check題名に介護予防をつける.Size = New System.Drawing.Size(230, 18)
        Me.check題名に介護予防をつける.Text = "題名に介護予防をつける"
        Me.ClientSize = New System.Drawing.Size(545, 366)
        Me.Name = "Dlg印刷_経過記録_居宅介護支援"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb題名 As System.Windows.Forms.GroupBox
    Friend WithEvents check題名に介護予防をつける As System.Windows.Forms.CheckBox
End Class
