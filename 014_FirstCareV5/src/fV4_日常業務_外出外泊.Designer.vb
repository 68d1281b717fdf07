<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fV4_日常業務_外出外泊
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MyGradSelectList1 = New FirstCareV5.MyGradSelectList()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.baseビュー_日常業務 = New System.Windows.Forms.Panel()
        Me.cmbフロア = New System.Windows.Forms.ComboBox()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.lbl件数_全スケジュール = New System.Windows.Forms.Label()
        Me.lbl件数_外出外泊 = New System.Windows.Forms.Label()
        Me.pnl表示種別 = New System.Windows.Forms.Panel()
        Me.Myビュー_日常業務_外出外泊 = New FirstCareV5.Myビュー_日常業務_外出外泊管理()
        Me.radioなし = New System.Windows.Forms.RadioButton()
        Me.radio受診 = New System.Windows.Forms.RadioButton()
        Me.radio外出 = New System.Windows.Forms.RadioButton()
        Me.radio外泊 = New System.Windows.Forms.RadioButton()
        Me.radio面会 = New System.Windows.Forms.RadioButton()
        Me.baseビュー_日常業務.SuspendLayout()
        Me.pnl表示種別.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyGradSelectList1
        '
        Me.MyGradSelectList1.Location = New System.Drawing.Point(8, 8)
        Me.MyGradSelectList1.Name = "MyGradSelectList1"
        Me.MyGradSelectList1.Size = New System.Drawing.Size(250, 400)
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(266, 8)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(150, 22)
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(424, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 22)
        '
        'baseビュー_日常業務
        '
        Me.baseビュー_日常業務.Controls.Add(Me.Myビュー_日常業務_外出外泊)
        Me.baseビュー_日常業務.Location = New System.Drawing.Point(8, 414)
        Me.baseビュー_日常業務.Name = "baseビュー_日常業務"
        Me.baseビュー_日常業務.Size = New System.Drawing.Size(1000, 450)
        '
        'cmbフロア
        '
        Me.cmbフロア.Location = New System.Drawing.Point(8, 870)
        Me.cmbフロア.Name = "cmbフロア"
        Me.cmbフロア.Size = New System.Drawing.Size(200, 22)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(216, 870)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'lbl件数_全スケジュール
        '
        Me.lbl件数_全スケジュール.Location = New System.Drawing.Point(424, 870)
        Me.lbl件数_全スケジュール.Name = "lbl件数_全スケジュール"
        Me.lbl件数_全スケジュール.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_全スケジュール.Text = "件数_全スケジュール"
        '
        'lbl件数_外出外泊
        '
        Me.lbl件数_外出外泊.Location = New System.Drawing.Point(582, 870)
        Me.lbl件数_外出外泊.Name = "lbl件数_外出外泊"
        Me.lbl件数_外出外泊.Size = New System.Drawing.Size(150, 20)
        Me.lbl件数_外出外泊.Text = "件数_外出外泊"
        '
        'pnl表示種別
        '
        Me.pnl表示種別.Controls.Add(Me.radioなし)
        Me.pnl表示種別.Controls.Add(Me.radio受診)
        Me.pnl表示種別.Controls.Add(Me.radio外出)
        Me.pnl表示種別.Controls.Add(Me.radio外泊)
        Me.pnl表示種別.Controls.Add(Me.radio面会)
        Me.pnl表示種別.Location = New System.Drawing.Point(8, 898)
        Me.pnl表示種別.Name = "pnl表示種別"
        Me.pnl表示種別.Size = New System.Drawing.Size(424, 106)
        '
        'Myビュー_日常業務_外出外泊
        '
        Me.Myビュー_日常業務_外出外泊.Name = "Myビュー_日常業務_外出外泊"
        Me.Myビュー_日常業務_外出外泊.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'radioなし
        '
        Me.radioなし.Location = New System.Drawing.Point(8, 20)
        Me.radioなし.Name = "radioなし"
        Me.radioなし.Size = New System.Drawing.Size(200, 22)
        Me.radioなし.Text = "なし"
        '
        'radio受診
        '
        Me.radio受診.Location = New System.Drawing.Point(216, 20)
        Me.radio受診.Name = "radio受診"
        Me.radio受診.Size = New System.Drawing.Size(200, 22)
        Me.radio受診.Text = "受診"
        '
        'radio外出
        '
        Me.radio外出.Location = New System.Drawing.Point(8, 48)
        Me.radio外出.Name = "radio外出"
        Me.radio外出.Size = New System.Drawing.Size(200, 22)
        Me.radio外出.Text = "外出"
        '
        'radio外泊
        '
        Me.radio外泊.Location = New System.Drawing.Point(216, 48)
        Me.radio外泊.Name = "radio外泊"
        Me.radio外泊.Size = New System.Drawing.Size(200, 22)
        Me.radio外泊.Text = "外泊"
        '
        'radio面会
        '
        Me.radio面会.Location = New System.Drawing.Point(8, 76)
        Me.radio面会.Name = "radio面会"
        Me.radio面会.Size = New System.Drawing.Size(200, 22)
        Me.radio面会.Text = "面会"
        '
        'fV4_日常業務_外出外泊
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.MyGradSelectList1)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.baseビュー_日常業務)
        Me.Controls.Add(Me.cmbフロア)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.lbl件数_全スケジュール)
        Me.Controls.Add(Me.lbl件数_外出外泊)
        Me.Controls.Add(Me.pnl表示種別)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fV4_日常業務_外出外泊"
        Me.ShowInTaskbar = False
        Me.Text = "fV4_日常業務_外出外泊"
        Me.baseビュー_日常業務.ResumeLayout(False)
        Me.pnl表示種別.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MyGradSelectList1 As FirstCareV5.MyGradSelectList
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents baseビュー_日常業務 As System.Windows.Forms.Panel
    Friend WithEvents cmbフロア As System.Windows.Forms.ComboBox
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl件数_全スケジュール As System.Windows.Forms.Label
    Friend WithEvents lbl件数_外出外泊 As System.Windows.Forms.Label
    Friend WithEvents pnl表示種別 As System.Windows.Forms.Panel
    Friend WithEvents Myビュー_日常業務_外出外泊 As FirstCareV5.Myビュー_日常業務_外出外泊管理
    Friend WithEvents radioなし As System.Windows.Forms.RadioButton
    Friend WithEvents radio受診 As System.Windows.Forms.RadioButton
    Friend WithEvents radio外出 As System.Windows.Forms.RadioButton
    Friend WithEvents radio外泊 As System.Windows.Forms.RadioButton
    Friend WithEvents radio面会 As System.Windows.Forms.RadioButton
End Class
