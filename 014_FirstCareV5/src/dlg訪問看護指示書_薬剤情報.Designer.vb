' Designer part of dlg訪問看護指示書_薬剤情報, written from the controls its code and its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg訪問看護指示書_薬剤情報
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
        Me.lblhist薬剤名_訪問看護指示書 = New System.Windows.Forms.Label()
        Me.hist薬剤名_訪問看護指示書 = New FirstCareV5.MyHistoryCombo()
        Me.lblTtxt用量 = New System.Windows.Forms.Label()
        Me.Ttxt用量 = New FirstCareV5.TransTextbox()
        Me.lblTtxt用法 = New System.Windows.Forms.Label()
        Me.Ttxt用法 = New FirstCareV5.TransTextbox()
        Me.lblTtxt期間 = New System.Windows.Forms.Label()
        Me.Ttxt期間 = New FirstCareV5.TransTextbox()
        Me.lblTtxt備考 = New System.Windows.Forms.Label()
        Me.Ttxt備考 = New FirstCareV5.TransTextbox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblhist薬剤名_訪問看護指示書
        '
        Me.lblhist薬剤名_訪問看護指示書.Location = New System.Drawing.Point(12, 15)
        Me.lblhist薬剤名_訪問看護指示書.Size = New System.Drawing.Size(100, 20)
        Me.lblhist薬剤名_訪問看護指示書.Text = "薬剤名"
        Me.lblhist薬剤名_訪問看護指示書.Name = "lblhist薬剤名_訪問看護指示書"
        '
        'hist薬剤名_訪問看護指示書
        '
        Me.hist薬剤名_訪問看護指示書.Location = New System.Drawing.Point(118, 12)
        Me.hist薬剤名_訪問看護指示書.Size = New System.Drawing.Size(300, 24)
        Me.hist薬剤名_訪問看護指示書.Name = "hist薬剤名_訪問看護指示書"
        '
        'lblTtxt用量
        '
        Me.lblTtxt用量.Location = New System.Drawing.Point(12, 47)
        Me.lblTtxt用量.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt用量.Text = "用量"
        Me.lblTtxt用量.Name = "lblTtxt用量"
        '
        'Ttxt用量
        '
        Me.Ttxt用量.Location = New System.Drawing.Point(118, 44)
        Me.Ttxt用量.Size = New System.Drawing.Size(400, 36)
        Me.Ttxt用量.行数 = 2
        Me.Ttxt用量.Name = "Ttxt用量"
        '
        'lblTtxt用法
        '
        Me.lblTtxt用法.Location = New System.Drawing.Point(12, 91)
        Me.lblTtxt用法.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt用法.Text = "用法"
        Me.lblTtxt用法.Name = "lblTtxt用法"
        '
        'Ttxt用法
        '
        Me.Ttxt用法.Location = New System.Drawing.Point(118, 88)
        Me.Ttxt用法.Size = New System.Drawing.Size(400, 36)
        Me.Ttxt用法.行数 = 2
        Me.Ttxt用法.Name = "Ttxt用法"
        '
        'lblTtxt期間
        '
        Me.lblTtxt期間.Location = New System.Drawing.Point(12, 135)
        Me.lblTtxt期間.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt期間.Text = "期間"
        Me.lblTtxt期間.Name = "lblTtxt期間"
        '
        'Ttxt期間
        '
        Me.Ttxt期間.Location = New System.Drawing.Point(118, 132)
        Me.Ttxt期間.Size = New System.Drawing.Size(400, 36)
        Me.Ttxt期間.行数 = 2
        Me.Ttxt期間.Name = "Ttxt期間"
        '
        'lblTtxt備考
        '
        Me.lblTtxt備考.Location = New System.Drawing.Point(12, 179)
        Me.lblTtxt備考.Size = New System.Drawing.Size(100, 20)
        Me.lblTtxt備考.Text = "備考"
        Me.lblTtxt備考.Name = "lblTtxt備考"
        '
        'Ttxt備考
        '
        Me.Ttxt備考.Location = New System.Drawing.Point(118, 176)
        Me.Ttxt備考.Size = New System.Drawing.Size(400, 54)
        Me.Ttxt備考.行数 = 3
        Me.Ttxt備考.Name = "Ttxt備考"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(356, 242)
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(437, 242)
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        '
        'dlg訪問看護指示書_薬剤情報
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(530, 282)
        Me.Controls.Add(Me.lblhist薬剤名_訪問看護指示書)
        Me.Controls.Add(Me.hist薬剤名_訪問看護指示書)
        Me.Controls.Add(Me.lblTtxt用量)
        Me.Controls.Add(Me.Ttxt用量)
        Me.Controls.Add(Me.lblTtxt用法)
        Me.Controls.Add(Me.Ttxt用法)
        Me.Controls.Add(Me.lblTtxt期間)
        Me.Controls.Add(Me.Ttxt期間)
        Me.Controls.Add(Me.lblTtxt備考)
        Me.Controls.Add(Me.Ttxt備考)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg訪問看護指示書_薬剤情報"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "薬剤情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblhist薬剤名_訪問看護指示書 As System.Windows.Forms.Label
    Friend WithEvents hist薬剤名_訪問看護指示書 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lblTtxt用量 As System.Windows.Forms.Label
    Friend WithEvents Ttxt用量 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt用法 As System.Windows.Forms.Label
    Friend WithEvents Ttxt用法 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt期間 As System.Windows.Forms.Label
    Friend WithEvents Ttxt期間 As FirstCareV5.TransTextbox
    Friend WithEvents lblTtxt備考 As System.Windows.Forms.Label
    Friend WithEvents Ttxt備考 As FirstCareV5.TransTextbox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
