<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgターミナルケア算定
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
        Me.Label16 = New System.Windows.Forms.Label()
        Me.date死亡日 = New FirstCareV5.MyDate()
        Me.btn取り消し = New System.Windows.Forms.Button()
        Me.chk訪問看護で算定 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbサテライト情報 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(222, 150)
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
        Me.OK_Button.Text = "算定"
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
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(40, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "死亡日："
        '
        'date死亡日
        '
        Me.date死亡日._MyIsReadOnly = False
        Me.date死亡日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date死亡日._MyIsボタン表示 = True
        Me.date死亡日._My日付 = New Date(CType(0, Long))
        Me.date死亡日.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.date死亡日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date死亡日.Location = New System.Drawing.Point(93, 18)
        Me.date死亡日.Name = "date死亡日"
        Me.date死亡日.NotChanging = False
        Me.date死亡日.Size = New System.Drawing.Size(126, 19)
        Me.date死亡日.TabIndex = 4
        Me.date死亡日.Tag = "死亡の状況_年月日,datetime"
        '
        'btn取り消し
        '
        Me.btn取り消し.Location = New System.Drawing.Point(12, 150)
        Me.btn取り消し.Name = "btn取り消し"
        Me.btn取り消し.Size = New System.Drawing.Size(75, 23)
        Me.btn取り消し.TabIndex = 12
        Me.btn取り消し.Text = "取り消し"
        Me.btn取り消し.UseVisualStyleBackColor = True
        '
        'chk訪問看護で算定
        '
        Me.chk訪問看護で算定.AutoSize = True
        Me.chk訪問看護で算定.Location = New System.Drawing.Point(140, 45)
        Me.chk訪問看護で算定.Name = "chk訪問看護で算定"
        Me.chk訪問看護で算定.Size = New System.Drawing.Size(120, 16)
        Me.chk訪問看護で算定.TabIndex = 13
        Me.chk訪問看護で算定.Text = "13.訪問看護で算定"
        Me.chk訪問看護で算定.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "サテライト："
        '
        'cmbサテライト情報
        '
        Me.cmbサテライト情報.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbサテライト情報.FormattingEnabled = True
        Me.cmbサテライト情報.Location = New System.Drawing.Point(93, 73)
        Me.cmbサテライト情報.Name = "cmbサテライト情報"
        Me.cmbサテライト情報.Size = New System.Drawing.Size(272, 20)
        Me.cmbサテライト情報.TabIndex = 343
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(53, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 12)
        Me.Label4.TabIndex = 345
        Me.Label4.Text = "「算定」ボタンを押してください。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 12)
        Me.Label2.TabIndex = 344
        Me.Label2.Text = "※ターミナルケア加算のみ算定する場合に死亡日を入力して"
        '
        'dlgターミナルケア算定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(380, 188)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbサテライト情報)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chk訪問看護で算定)
        Me.Controls.Add(Me.btn取り消し)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.date死亡日)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgターミナルケア算定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(介護保険)ターミナルケア加算のみ算定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents date死亡日 As FirstCareV5.MyDate
    Friend WithEvents btn取り消し As System.Windows.Forms.Button
    Friend WithEvents chk訪問看護で算定 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbサテライト情報 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
