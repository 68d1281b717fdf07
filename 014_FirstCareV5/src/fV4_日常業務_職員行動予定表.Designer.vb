<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fV4_日常業務_職員行動予定表
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.cmb職員グループ = New System.Windows.Forms.ComboBox()
        Me.date対象年月日 = New FirstCareV5.MyDate()
        Me.grp_その他 = New System.Windows.Forms.GroupBox()
        Me.pnl_その他 = New System.Windows.Forms.Panel()
        Me.radio全員 = New System.Windows.Forms.RadioButton()
        Me.grp_その他.SuspendLayout()
        Me.pnl_その他.SuspendLayout()
        Me.SuspendLayout()
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 22)
        '
        'cmb職員グループ
        '
        Me.cmb職員グループ.Location = New System.Drawing.Point(166, 8)
        Me.cmb職員グループ.Name = "cmb職員グループ"
        Me.cmb職員グループ.Size = New System.Drawing.Size(200, 22)
        '
        'date対象年月日
        '
        Me.date対象年月日.Location = New System.Drawing.Point(374, 8)
        Me.date対象年月日.Name = "date対象年月日"
        Me.date対象年月日.Size = New System.Drawing.Size(150, 22)
        '
        'grp_その他
        '
        Me.grp_その他.Controls.Add(Me.pnl_その他)
        Me.grp_その他.Location = New System.Drawing.Point(532, 8)
        Me.grp_その他.Name = "grp_その他"
        Me.grp_その他.Size = New System.Drawing.Size(232, 78)
        Me.grp_その他.Text = "その他"
        '
        'pnl_その他
        '
        Me.pnl_その他.Controls.Add(Me.radio全員)
        Me.pnl_その他.Location = New System.Drawing.Point(8, 20)
        Me.pnl_その他.Name = "pnl_その他"
        Me.pnl_その他.Size = New System.Drawing.Size(216, 50)
        '
        'radio全員
        '
        Me.radio全員.Location = New System.Drawing.Point(8, 20)
        Me.radio全員.Name = "radio全員"
        Me.radio全員.Size = New System.Drawing.Size(200, 22)
        Me.radio全員.Text = "全員"
        '
        'fV4_日常業務_職員行動予定表
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.cmb職員グループ)
        Me.Controls.Add(Me.date対象年月日)
        Me.Controls.Add(Me.grp_その他)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fV4_日常業務_職員行動予定表"
        Me.ShowInTaskbar = False
        Me.Text = "fV4_日常業務_職員行動予定表"
        Me.grp_その他.ResumeLayout(False)
        Me.pnl_その他.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents cmb職員グループ As System.Windows.Forms.ComboBox
    Friend WithEvents date対象年月日 As FirstCareV5.MyDate
    Friend WithEvents grp_その他 As System.Windows.Forms.GroupBox
    Friend WithEvents pnl_その他 As System.Windows.Forms.Panel
    Friend WithEvents radio全員 As System.Windows.Forms.RadioButton
End Class
