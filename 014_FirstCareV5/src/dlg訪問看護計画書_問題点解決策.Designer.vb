' Designer part of dlg訪問看護計画書_問題点解決策, written from the controls its code and its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg訪問看護計画書_問題点解決策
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
        Me.lblMyD日付_問題点解決策 = New System.Windows.Forms.Label()
        Me.MyD日付_問題点解決策 = New FirstCareV5.MyDate()
        Me.lblTtxt問題点 = New System.Windows.Forms.Label()
        Me.Ttxt問題点 = New FirstCareV5.TransTextbox()
        Me.lblTtxt解決策 = New System.Windows.Forms.Label()
        Me.Ttxt解決策 = New FirstCareV5.TransTextbox()
        Me.lblTtxt評価 = New System.Windows.Forms.Label()
        Me.Ttxt評価 = New FirstCareV5.TransTextbox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMyD日付_問題点解決策
        '
        Me.lblMyD日付_問題点解決策.Location = New System.Drawing.Point(12, 15)
        Me.lblMyD日付_問題点解決策.Size = New System.Drawing.Size(100, 20)
        Me.lblMyD日付_問題点解決策.Text = "日付"
        Me.lblMyD日付_問題点解決策.Name = "lblMyD日付_問題点解決策"
        '
        'MyD日付_問題点解決策
        '
        Me.MyD日付_問題点解決策.Location = New System.Drawing.Point(118, 12)
        Me.MyD日付_問題点解決策.Size = New System.Drawing.Size(150, 24)
        Me.MyD日付_問題点解決策.Name = "MyD日付_問題点解決策"
        '
        'lblTtxt問題点
        '
        Me.lblTtxt問題点.Location = New System.Drawing.Point(12, 47)
        Me.lblTtxt問題点.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt問題点.Text = "問題点"
        Me.lblTtxt問題点.Name = "lblTtxt問題点"
        '
        'Ttxt問題点
        '
        Me.Ttxt問題点.Location = New System.Drawing.Point(118, 44)
        Me.Ttxt問題点.Size = New System.Drawing.Size(400, 72)
        Me.Ttxt問題点.行数 = 4
        Me.Ttxt問題点.Name = "Ttxt問題点"
        '
        'lblTtxt解決策
        '
        Me.lblTtxt解決策.Location = New System.Drawing.Point(12, 127)
        Me.lblTtxt解決策.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt解決策.Text = "解決策"
        Me.lblTtxt解決策.Name = "lblTtxt解決策"
        '
        'Ttxt解決策
        '
        Me.Ttxt解決策.Location = New System.Drawing.Point(118, 124)
        Me.Ttxt解決策.Size = New System.Drawing.Size(400, 72)
        Me.Ttxt解決策.行数 = 4
        Me.Ttxt解決策.Name = "Ttxt解決策"
        '
        'lblTtxt評価
        '
        Me.lblTtxt評価.Location = New System.Drawing.Point(12, 207)
        Me.lblTtxt評価.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt評価.Text = "評価"
        Me.lblTtxt評価.Name = "lblTtxt評価"
        '
        'Ttxt評価
        '
        Me.Ttxt評価.Location = New System.Drawing.Point(118, 204)
        Me.Ttxt評価.Size = New System.Drawing.Size(400, 72)
        Me.Ttxt評価.行数 = 4
        Me.Ttxt評価.Name = "Ttxt評価"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(356, 288)
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(437, 288)
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        '
        'dlg訪問看護計画書_問題点解決策
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(530, 328)
        Me.Controls.Add(Me.lblMyD日付_問題点解決策)
        Me.Controls.Add(Me.MyD日付_問題点解決策)
        Me.Controls.Add(Me.lblTtxt問題点)
        Me.Controls.Add(Me.Ttxt問題点)
        Me.Controls.Add(Me.lblTtxt解決策)
        Me.Controls.Add(Me.Ttxt解決策)
        Me.Controls.Add(Me.lblTtxt評価)
        Me.Controls.Add(Me.Ttxt評価)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg訪問看護計画書_問題点解決策"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "問題点・解決策"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMyD日付_問題点解決策 As System.Windows.Forms.Label
    Friend WithEvents MyD日付_問題点解決策 As FirstCareV5.MyDate
    Friend WithEvents lblTtxt問題点 As System.Windows.Forms.Label
    Friend WithEvents Ttxt問題点 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt解決策 As System.Windows.Forms.Label
    Friend WithEvents Ttxt解決策 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt評価 As System.Windows.Forms.Label
    Friend WithEvents Ttxt評価 As FirstCareV5.TransTextbox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
