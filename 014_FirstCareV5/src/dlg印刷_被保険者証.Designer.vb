<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg印刷_被保険者証
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.grp個人情報印刷 = New System.Windows.Forms.GroupBox()
        Me.radio個人情報保護_塗り潰し = New System.Windows.Forms.RadioButton()
        Me.radio個人情報保護_虫食い = New System.Windows.Forms.RadioButton()
        Me.radio個人情報保護_なし = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grp個人情報印刷.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(110, 92)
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
        'grp個人情報印刷
        '
        Me.grp個人情報印刷.Controls.Add(Me.radio個人情報保護_塗り潰し)
        Me.grp個人情報印刷.Controls.Add(Me.radio個人情報保護_虫食い)
        Me.grp個人情報印刷.Controls.Add(Me.radio個人情報保護_なし)
        Me.grp個人情報印刷.Location = New System.Drawing.Point(12, 21)
        Me.grp個人情報印刷.Name = "grp個人情報印刷"
        Me.grp個人情報印刷.Size = New System.Drawing.Size(241, 51)
        Me.grp個人情報印刷.TabIndex = 52
        Me.grp個人情報印刷.TabStop = False
        Me.grp個人情報印刷.Text = "個人情報保護印刷(利用者名等)"
        '
        'radio個人情報保護_塗り潰し
        '
        Me.radio個人情報保護_塗り潰し.AutoSize = True
        Me.radio個人情報保護_塗り潰し.Location = New System.Drawing.Point(162, 20)
        Me.radio個人情報保護_塗り潰し.Name = "radio個人情報保護_塗り潰し"
        Me.radio個人情報保護_塗り潰し.Size = New System.Drawing.Size(64, 16)
        Me.radio個人情報保護_塗り潰し.TabIndex = 2
        Me.radio個人情報保護_塗り潰し.TabStop = True
        Me.radio個人情報保護_塗り潰し.Text = "塗り潰し"
        Me.radio個人情報保護_塗り潰し.UseVisualStyleBackColor = True
        '
        'radio個人情報保護_虫食い
        '
        Me.radio個人情報保護_虫食い.AutoSize = True
        Me.radio個人情報保護_虫食い.Location = New System.Drawing.Point(87, 20)
        Me.radio個人情報保護_虫食い.Name = "radio個人情報保護_虫食い"
        Me.radio個人情報保護_虫食い.Size = New System.Drawing.Size(57, 16)
        Me.radio個人情報保護_虫食い.TabIndex = 1
        Me.radio個人情報保護_虫食い.TabStop = True
        Me.radio個人情報保護_虫食い.Text = "虫食い"
        Me.radio個人情報保護_虫食い.UseVisualStyleBackColor = True
        '
        'radio個人情報保護_なし
        '
        Me.radio個人情報保護_なし.AutoSize = True
        Me.radio個人情報保護_なし.Location = New System.Drawing.Point(20, 20)
        Me.radio個人情報保護_なし.Name = "radio個人情報保護_なし"
        Me.radio個人情報保護_なし.Size = New System.Drawing.Size(42, 16)
        Me.radio個人情報保護_なし.TabIndex = 0
        Me.radio個人情報保護_なし.TabStop = True
        Me.radio個人情報保護_なし.Text = "なし"
        Me.radio個人情報保護_なし.UseVisualStyleBackColor = True
        '
        'dlg印刷_被保険者証
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(268, 130)
        Me.Controls.Add(Me.grp個人情報印刷)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg印刷_被保険者証"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "被保険者証の印刷"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grp個人情報印刷.ResumeLayout(False)
        Me.grp個人情報印刷.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grp個人情報印刷 As System.Windows.Forms.GroupBox
    Friend WithEvents radio個人情報保護_塗り潰し As System.Windows.Forms.RadioButton
    Friend WithEvents radio個人情報保護_虫食い As System.Windows.Forms.RadioButton
    Friend WithEvents radio個人情報保護_なし As System.Windows.Forms.RadioButton

End Class
