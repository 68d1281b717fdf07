<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg居宅介護支援_体制加算設定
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label389 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.lbl特定事業所加算 = New System.Windows.Forms.Label()
        Me.lbl中山間事業所加算 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl特定事業所集中減算 = New System.Windows.Forms.Label()
        Me.lbl特定事業所加算Ⅳ = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(378, 252)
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
        Me.OK_Button.Text = "適用する"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "適用しない"
        '
        'Label389
        '
        Me.Label389.AutoSize = True
        Me.Label389.Location = New System.Drawing.Point(41, 170)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New System.Drawing.Size(53, 12)
        Me.Label389.TabIndex = 93
        Me.Label389.Text = "適用年月"
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(106, 166)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(111, 20)
        Me.ComboBox23.TabIndex = 92
        Me.ComboBox23.Tag = "詳細_ｻｰﾋﾞｽ計画_適用年月,int"
        '
        'lbl特定事業所加算
        '
        Me.lbl特定事業所加算.AutoSize = True
        Me.lbl特定事業所加算.Location = New System.Drawing.Point(41, 47)
        Me.lbl特定事業所加算.Name = "lbl特定事業所加算"
        Me.lbl特定事業所加算.Size = New System.Drawing.Size(89, 12)
        Me.lbl特定事業所加算.TabIndex = 94
        Me.lbl特定事業所加算.Text = "特定事業所加算"
        '
        'lbl中山間事業所加算
        '
        Me.lbl中山間事業所加算.AutoSize = True
        Me.lbl中山間事業所加算.Location = New System.Drawing.Point(41, 107)
        Me.lbl中山間事業所加算.Name = "lbl中山間事業所加算"
        Me.lbl中山間事業所加算.Size = New System.Drawing.Size(101, 12)
        Me.lbl中山間事業所加算.TabIndex = 95
        Me.lbl中山間事業所加算.Text = "中山間事業所加算"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(42, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(417, 13)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "作成済みの実績に居宅介護支援事業所の体制加算変更を適用します。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(43, 202)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(333, 12)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "※変更後の状態は《実績管理》〈加減算設定〉画面で確認できます。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(43, 221)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(476, 12)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "※「適用しない」場合は《実績管理》〈加減算設定〉画面で月ごとに手動で変更する必要があります。"
        '
        'lbl特定事業所集中減算
        '
        Me.lbl特定事業所集中減算.AutoSize = True
        Me.lbl特定事業所集中減算.Location = New System.Drawing.Point(41, 137)
        Me.lbl特定事業所集中減算.Name = "lbl特定事業所集中減算"
        Me.lbl特定事業所集中減算.Size = New System.Drawing.Size(113, 12)
        Me.lbl特定事業所集中減算.TabIndex = 99
        Me.lbl特定事業所集中減算.Text = "特定事業所集中減算"
        '
        'lbl特定事業所加算Ⅳ
        '
        Me.lbl特定事業所加算Ⅳ.AutoSize = True
        Me.lbl特定事業所加算Ⅳ.Location = New System.Drawing.Point(41, 77)
        Me.lbl特定事業所加算Ⅳ.Name = "lbl特定事業所加算Ⅳ"
        Me.lbl特定事業所加算Ⅳ.Size = New System.Drawing.Size(101, 12)
        Me.lbl特定事業所加算Ⅳ.TabIndex = 100
        Me.lbl特定事業所加算Ⅳ.Text = "特定事業所加算Ⅳ"
        '
        'dlg居宅介護支援_体制加算設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(536, 290)
        Me.Controls.Add(Me.lbl特定事業所加算Ⅳ)
        Me.Controls.Add(Me.lbl特定事業所集中減算)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl中山間事業所加算)
        Me.Controls.Add(Me.lbl特定事業所加算)
        Me.Controls.Add(Me.Label389)
        Me.Controls.Add(Me.ComboBox23)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg居宅介護支援_体制加算設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "居宅介護支援実績の反映"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label389 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl特定事業所加算 As System.Windows.Forms.Label
    Friend WithEvents lbl中山間事業所加算 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl特定事業所集中減算 As System.Windows.Forms.Label
    Friend WithEvents lbl特定事業所加算Ⅳ As System.Windows.Forms.Label
End Class
