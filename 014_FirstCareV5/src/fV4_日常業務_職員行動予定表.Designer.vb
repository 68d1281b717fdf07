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
        Me.radio職員グループ指定 = New System.Windows.Forms.RadioButton()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.btn前日へ = New System.Windows.Forms.Button()
        Me.btn翌日へ = New System.Windows.Forms.Button()
        Me.lbl前日 = New System.Windows.Forms.Label()
        Me.lbl当日行動予定 = New System.Windows.Forms.Label()
        Me.lbl翌日 = New System.Windows.Forms.Label()
        Me.lst行動予定 = New FirstCareV5.MyGradSelectList()
        Me.lbl対象者_合計 = New System.Windows.Forms.Label()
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
        Me.radio職員グループ指定.Location = New System.Drawing.Point(8, 0)
        Me.radio職員グループ指定.Name = "radio職員グループ指定"
        Me.radio職員グループ指定.Size = New System.Drawing.Size(200, 20)
        Me.radio職員グループ指定.Text = "職員グループ指定"
        Me.pnl_その他.Controls.Add(Me.radio職員グループ指定)
        Me.MySelectYomi1.Location = New System.Drawing.Point(8, 40)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(520, 40)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.btn前日へ.Location = New System.Drawing.Point(8, 90)
        Me.btn前日へ.Name = "btn前日へ"
        Me.btn前日へ.Size = New System.Drawing.Size(80, 24)
        Me.btn前日へ.Text = "◀前日へ"
        Me.Controls.Add(Me.btn前日へ)
        Me.btn翌日へ.Location = New System.Drawing.Point(932, 90)
        Me.btn翌日へ.Name = "btn翌日へ"
        Me.btn翌日へ.Size = New System.Drawing.Size(80, 24)
        Me.btn翌日へ.Text = "翌日へ▶"
        Me.Controls.Add(Me.btn翌日へ)
        Me.lbl前日.Location = New System.Drawing.Point(180, 120)
        Me.lbl前日.Name = "lbl前日"
        Me.lbl前日.Size = New System.Drawing.Size(220, 18)
        Me.Controls.Add(Me.lbl前日)
        Me.lbl当日行動予定.Location = New System.Drawing.Point(410, 120)
        Me.lbl当日行動予定.Name = "lbl当日行動予定"
        Me.lbl当日行動予定.Size = New System.Drawing.Size(380, 18)
        Me.Controls.Add(Me.lbl当日行動予定)
        Me.lbl翌日.Location = New System.Drawing.Point(800, 120)
        Me.lbl翌日.Name = "lbl翌日"
        Me.lbl翌日.Size = New System.Drawing.Size(212, 18)
        Me.Controls.Add(Me.lbl翌日)
        Me.lst行動予定.Location = New System.Drawing.Point(8, 140)
        Me.lst行動予定.Name = "lst行動予定"
        Me.lst行動予定.Size = New System.Drawing.Size(1004, 490)
        Me.Controls.Add(Me.lst行動予定)
        Me.lbl対象者_合計.Location = New System.Drawing.Point(8, 638)
        Me.lbl対象者_合計.Name = "lbl対象者_合計"
        Me.lbl対象者_合計.Size = New System.Drawing.Size(200, 18)
        Me.Controls.Add(Me.lbl対象者_合計)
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
    Friend WithEvents radio職員グループ指定 As System.Windows.Forms.RadioButton
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents btn前日へ As System.Windows.Forms.Button
    Friend WithEvents btn翌日へ As System.Windows.Forms.Button
    Friend WithEvents lbl前日 As System.Windows.Forms.Label
    Friend WithEvents lbl当日行動予定 As System.Windows.Forms.Label
    Friend WithEvents lbl翌日 As System.Windows.Forms.Label
    Friend WithEvents lst行動予定 As FirstCareV5.MyGradSelectList
    Friend WithEvents lbl対象者_合計 As System.Windows.Forms.Label
End Class
