<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg区分支給限度額変更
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblvalidate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblYokaigo = New System.Windows.Forms.Label()
        Me.lblGendoGaku = New System.Windows.Forms.Label()
        Me.txt区分支給限度額 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(252, 111)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'lblvalidate
        '
        Me.lblvalidate.AutoSize = True
        Me.lblvalidate.ForeColor = System.Drawing.Color.Red
        Me.lblvalidate.Location = New System.Drawing.Point(197, 75)
        Me.lblvalidate.Name = "lblvalidate"
        Me.lblvalidate.Size = New System.Drawing.Size(38, 12)
        Me.lblvalidate.TabIndex = 2
        Me.lblvalidate.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "設定中の区分支給限度額"
        '
        'lblYokaigo
        '
        Me.lblYokaigo.AutoSize = True
        Me.lblYokaigo.Location = New System.Drawing.Point(14, 18)
        Me.lblYokaigo.Name = "lblYokaigo"
        Me.lblYokaigo.Size = New System.Drawing.Size(143, 12)
        Me.lblYokaigo.TabIndex = 5
        Me.lblYokaigo.Text = "要介護Nの区分支給限度額"
        '
        'lblGendoGaku
        '
        Me.lblGendoGaku.AutoSize = True
        Me.lblGendoGaku.ForeColor = System.Drawing.Color.Blue
        Me.lblGendoGaku.Location = New System.Drawing.Point(197, 18)
        Me.lblGendoGaku.Name = "lblGendoGaku"
        Me.lblGendoGaku.Size = New System.Drawing.Size(35, 12)
        Me.lblGendoGaku.TabIndex = 6
        Me.lblGendoGaku.Text = "99999"
        Me.lblGendoGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt区分支給限度額
        '
        Me.txt区分支給限度額.Location = New System.Drawing.Point(197, 45)
        Me.txt区分支給限度額.Name = "txt区分支給限度額"
        Me.txt区分支給限度額.Size = New System.Drawing.Size(37, 19)
        Me.txt区分支給限度額.TabIndex = 7
        Me.txt区分支給限度額.Text = "12345"
        Me.txt区分支給限度額.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dlg区分支給限度額変更
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(410, 149)
        Me.Controls.Add(Me.txt区分支給限度額)
        Me.Controls.Add(Me.lblGendoGaku)
        Me.Controls.Add(Me.lblYokaigo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblvalidate)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg区分支給限度額変更"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "区分支給限度額変更"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblvalidate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblYokaigo As System.Windows.Forms.Label
    Friend WithEvents lblGendoGaku As System.Windows.Forms.Label
    Friend WithEvents txt区分支給限度額 As System.Windows.Forms.TextBox

End Class
