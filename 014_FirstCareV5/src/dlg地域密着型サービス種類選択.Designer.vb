' Designer part of dlg地域密着型サービス種類選択, written from its caller (the schedule screen picks 71/72/73/76/77 by which radio is checked).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg地域密着型サービス種類選択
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
        Me.radio71_夜間対応型訪問介護 = New System.Windows.Forms.RadioButton()
        Me.radio72_認知症対応型通所介護 = New System.Windows.Forms.RadioButton()
        Me.radio73_小規模多機能型居宅介護 = New System.Windows.Forms.RadioButton()
        Me.radio76_定期巡回随時訪問介護看護 = New System.Windows.Forms.RadioButton()
        Me.radio77_複合型サービス = New System.Windows.Forms.RadioButton()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.radio71_夜間対応型訪問介護.Location = New System.Drawing.Point(16, 12)
        Me.radio71_夜間対応型訪問介護.Name = "radio71_夜間対応型訪問介護"
        Me.radio71_夜間対応型訪問介護.Size = New System.Drawing.Size(280, 20)
        Me.radio71_夜間対応型訪問介護.Text = "71.夜間対応型訪問介護"
        Me.radio72_認知症対応型通所介護.Location = New System.Drawing.Point(16, 38)
        Me.radio72_認知症対応型通所介護.Name = "radio72_認知症対応型通所介護"
        Me.radio72_認知症対応型通所介護.Size = New System.Drawing.Size(280, 20)
        Me.radio72_認知症対応型通所介護.Text = "72.認知症対応型通所介護"
        Me.radio73_小規模多機能型居宅介護.Location = New System.Drawing.Point(16, 64)
        Me.radio73_小規模多機能型居宅介護.Name = "radio73_小規模多機能型居宅介護"
        Me.radio73_小規模多機能型居宅介護.Size = New System.Drawing.Size(280, 20)
        Me.radio73_小規模多機能型居宅介護.Text = "73.小規模多機能型居宅介護"
        Me.radio76_定期巡回随時訪問介護看護.Location = New System.Drawing.Point(16, 90)
        Me.radio76_定期巡回随時訪問介護看護.Name = "radio76_定期巡回随時訪問介護看護"
        Me.radio76_定期巡回随時訪問介護看護.Size = New System.Drawing.Size(280, 20)
        Me.radio76_定期巡回随時訪問介護看護.Text = "76.定期巡回・随時対応型訪問介護看護"
        Me.radio77_複合型サービス.Location = New System.Drawing.Point(16, 116)
        Me.radio77_複合型サービス.Name = "radio77_複合型サービス"
        Me.radio77_複合型サービス.Size = New System.Drawing.Size(280, 20)
        Me.radio77_複合型サービス.Text = "77.看護小規模多機能型居宅介護"
        Me.OK_Button.Location = New System.Drawing.Point(130, 150)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.Location = New System.Drawing.Point(216, 150)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dlg地域密着型サービス種類選択
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 188)
        Me.Controls.Add(Me.radio71_夜間対応型訪問介護)
        Me.Controls.Add(Me.radio72_認知症対応型通所介護)
        Me.Controls.Add(Me.radio73_小規模多機能型居宅介護)
        Me.Controls.Add(Me.radio76_定期巡回随時訪問介護看護)
        Me.Controls.Add(Me.radio77_複合型サービス)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg地域密着型サービス種類選択"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "地域密着型サービスの選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents radio71_夜間対応型訪問介護 As System.Windows.Forms.RadioButton
    Friend WithEvents radio72_認知症対応型通所介護 As System.Windows.Forms.RadioButton
    Friend WithEvents radio73_小規模多機能型居宅介護 As System.Windows.Forms.RadioButton
    Friend WithEvents radio76_定期巡回随時訪問介護看護 As System.Windows.Forms.RadioButton
    Friend WithEvents radio77_複合型サービス As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
