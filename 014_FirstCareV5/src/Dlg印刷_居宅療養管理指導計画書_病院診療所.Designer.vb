<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_居宅療養管理指導計画書_病院診療所
    Inherits AbstractDlg印刷_居宅療養管理指導計画書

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
        Me.gb印刷する帳票 = New System.Windows.Forms.GroupBox()
        Me.chk在宅医療計画書 = New System.Windows.Forms.CheckBox()
        Me.chk診療情報提供書 = New System.Windows.Forms.CheckBox()
        Me.chk日常生活自立度説明書 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'gb印刷する帳票
        '
        Me.Controls.Add(Me.gb印刷する帳票)
        Me.gb印刷する帳票.Location = New System.Drawing.Point(430, 12)
        Me.gb印刷する帳票.Name = "gb印刷する帳票"
        Me.gb印刷する帳票.Size = New System.Drawing.Size(220, 102)
        Me.gb印刷する帳票.Text = "印刷する帳票"
        '
        'chk在宅医療計画書
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk在宅医療計画書)
        Me.chk在宅医療計画書.Location = New System.Drawing.Point(10, 20)
        Me.chk在宅医療計画書.Name = "chk在宅医療計画書"
        Me.chk在宅医療計画書.Size = New System.Drawing.Size(200, 20)
        Me.chk在宅医療計画書.Text = "在宅医療計画書"
        '
        'chk診療情報提供書
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk診療情報提供書)
        Me.chk診療情報提供書.Location = New System.Drawing.Point(10, 44)
        Me.chk診療情報提供書.Name = "chk診療情報提供書"
        Me.chk診療情報提供書.Size = New System.Drawing.Size(200, 20)
        Me.chk診療情報提供書.Text = "診療情報提供書"
        '
        'chk日常生活自立度説明書
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk日常生活自立度説明書)
        Me.chk日常生活自立度説明書.Location = New System.Drawing.Point(10, 68)
        Me.chk日常生活自立度説明書.Name = "chk日常生活自立度説明書"
        Me.chk日常生活自立度説明書.Size = New System.Drawing.Size(200, 20)
        Me.chk日常生活自立度説明書.Text = "日常生活自立度説明書"
        Me.ClientSize = New System.Drawing.Size(665, 458)
        Me.Name = "Dlg印刷_居宅療養管理指導計画書_病院診療所"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb印刷する帳票 As System.Windows.Forms.GroupBox
    Friend WithEvents chk在宅医療計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk診療情報提供書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk日常生活自立度説明書 As System.Windows.Forms.CheckBox
End Class
