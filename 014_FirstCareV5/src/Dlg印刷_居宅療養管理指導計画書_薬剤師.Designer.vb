<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_居宅療養管理指導計画書_薬剤師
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
        Me.chk提供書 = New System.Windows.Forms.CheckBox()
        Me.chk指導計画書 = New System.Windows.Forms.CheckBox()
        Me.chk訪問記録簿 = New System.Windows.Forms.CheckBox()
        Me.chk指導記録簿 = New System.Windows.Forms.CheckBox()
        Me.chk指導報告書 = New System.Windows.Forms.CheckBox()
        Me.gb印刷対象 = New System.Windows.Forms.GroupBox()
        Me.chkすべての利用者 = New System.Windows.Forms.CheckBox()
        Me.chk提供書到着 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'gb印刷する帳票
        '
        Me.Controls.Add(Me.gb印刷する帳票)
        Me.gb印刷する帳票.Location = New System.Drawing.Point(430, 12)
        Me.gb印刷する帳票.Name = "gb印刷する帳票"
        Me.gb印刷する帳票.Size = New System.Drawing.Size(220, 150)
        Me.gb印刷する帳票.Text = "印刷する帳票"
        '
        'chk提供書
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk提供書)
        Me.chk提供書.Location = New System.Drawing.Point(10, 20)
        Me.chk提供書.Name = "chk提供書"
        Me.chk提供書.Size = New System.Drawing.Size(200, 20)
        Me.chk提供書.Text = "情報提供書"
        '
        'chk指導計画書
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk指導計画書)
        Me.chk指導計画書.Location = New System.Drawing.Point(10, 44)
        Me.chk指導計画書.Name = "chk指導計画書"
        Me.chk指導計画書.Size = New System.Drawing.Size(200, 20)
        Me.chk指導計画書.Text = "指導計画書"
        '
        'chk訪問記録簿
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk訪問記録簿)
        Me.chk訪問記録簿.Location = New System.Drawing.Point(10, 68)
        Me.chk訪問記録簿.Name = "chk訪問記録簿"
        Me.chk訪問記録簿.Size = New System.Drawing.Size(200, 20)
        Me.chk訪問記録簿.Text = "訪問記録簿"
        '
        'chk指導記録簿
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk指導記録簿)
        Me.chk指導記録簿.Location = New System.Drawing.Point(10, 92)
        Me.chk指導記録簿.Name = "chk指導記録簿"
        Me.chk指導記録簿.Size = New System.Drawing.Size(200, 20)
        Me.chk指導記録簿.Text = "指導記録簿"
        '
        'chk指導報告書
        '
        Me.gb印刷する帳票.Controls.Add(Me.chk指導報告書)
        Me.chk指導報告書.Location = New System.Drawing.Point(10, 116)
        Me.chk指導報告書.Name = "chk指導報告書"
        Me.chk指導報告書.Size = New System.Drawing.Size(200, 20)
        Me.chk指導報告書.Text = "指導報告書"
        '
        'gb印刷対象
        '
        Me.Controls.Add(Me.gb印刷対象)
        Me.gb印刷対象.Location = New System.Drawing.Point(430, 170)
        Me.gb印刷対象.Name = "gb印刷対象"
        Me.gb印刷対象.Size = New System.Drawing.Size(220, 78)
        Me.gb印刷対象.Text = "印刷対象"
        '
        'chkすべての利用者
        '
        Me.gb印刷対象.Controls.Add(Me.chkすべての利用者)
        Me.chkすべての利用者.Location = New System.Drawing.Point(10, 20)
        Me.chkすべての利用者.Name = "chkすべての利用者"
        Me.chkすべての利用者.Size = New System.Drawing.Size(200, 20)
        Me.chkすべての利用者.Text = "すべての利用者"
        '
        'chk提供書到着
        '
        Me.gb印刷対象.Controls.Add(Me.chk提供書到着)
        Me.chk提供書到着.Location = New System.Drawing.Point(10, 44)
        Me.chk提供書到着.Name = "chk提供書到着"
        Me.chk提供書到着.Size = New System.Drawing.Size(200, 20)
        Me.chk提供書到着.Text = "提供書が到着した利用者のみ"
        Me.ClientSize = New System.Drawing.Size(665, 458)
        Me.Name = "Dlg印刷_居宅療養管理指導計画書_薬剤師"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb印刷する帳票 As System.Windows.Forms.GroupBox
    Friend WithEvents chk提供書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk指導計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問記録簿 As System.Windows.Forms.CheckBox
    Friend WithEvents chk指導記録簿 As System.Windows.Forms.CheckBox
    Friend WithEvents chk指導報告書 As System.Windows.Forms.CheckBox
    Friend WithEvents gb印刷対象 As System.Windows.Forms.GroupBox
    Friend WithEvents chkすべての利用者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk提供書到着 As System.Windows.Forms.CheckBox
End Class
