<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d実時間数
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.num実時間数 = New System.Windows.Forms.NumericUpDown()
        Me.lbl範囲 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.num実時間数, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "実サービス時間数"
        '
        'num実時間数
        '
        Me.num実時間数.Location = New System.Drawing.Point(128, 12)
        Me.num実時間数.Name = "num実時間数"
        Me.num実時間数.Size = New System.Drawing.Size(80, 22)
        Me.num実時間数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl範囲
        '
        Me.lbl範囲.Location = New System.Drawing.Point(214, 15)
        Me.lbl範囲.Name = "lbl範囲"
        Me.lbl範囲.Size = New System.Drawing.Size(100, 20)
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(128, 48)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(90, 28)
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(224, 48)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(90, 28)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'd実時間数
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(326, 88)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.num実時間数)
        Me.Controls.Add(Me.lbl範囲)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d実時間数"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "実サービス時間数"
        CType(Me.num実時間数, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents num実時間数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl範囲 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
