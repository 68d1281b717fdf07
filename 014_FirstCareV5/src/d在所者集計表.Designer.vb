<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d在所者集計表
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.GroupCsv = New System.Windows.Forms.GroupBox()
        Me.RadioCsv = New System.Windows.Forms.RadioButton()
        Me.RadioPrint = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyDate基準日 = New FirstCareV5.MyDate()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MyComboBox自社事業所名称リスト1 = New FirstCareV5.MyComboBox自社事業所名称リスト()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chk集計条件 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupCsv.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(119, 175)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(253, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(132, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(114, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(120, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "次へ(プレビュー)"
        '
        'GroupCsv
        '
        Me.GroupCsv.Controls.Add(Me.RadioCsv)
        Me.GroupCsv.Controls.Add(Me.RadioPrint)
        Me.GroupCsv.Location = New System.Drawing.Point(12, 3)
        Me.GroupCsv.Name = "GroupCsv"
        Me.GroupCsv.Size = New System.Drawing.Size(159, 37)
        Me.GroupCsv.TabIndex = 7
        Me.GroupCsv.TabStop = False
        Me.GroupCsv.Text = "出力形式"
        '
        'RadioCsv
        '
        Me.RadioCsv.AutoSize = True
        Me.RadioCsv.Location = New System.Drawing.Point(84, 18)
        Me.RadioCsv.Name = "RadioCsv"
        Me.RadioCsv.Size = New System.Drawing.Size(65, 16)
        Me.RadioCsv.TabIndex = 1
        Me.RadioCsv.TabStop = True
        Me.RadioCsv.Text = "CSV形式"
        Me.RadioCsv.UseVisualStyleBackColor = True
        '
        'RadioPrint
        '
        Me.RadioPrint.AutoSize = True
        Me.RadioPrint.Location = New System.Drawing.Point(7, 19)
        Me.RadioPrint.Name = "RadioPrint"
        Me.RadioPrint.Size = New System.Drawing.Size(71, 16)
        Me.RadioPrint.TabIndex = 0
        Me.RadioPrint.TabStop = True
        Me.RadioPrint.Text = "帳票形式"
        Me.RadioPrint.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.MyDate1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 32)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "印刷日付："
        '
        'MyDate1
        '
        Me.MyDate1._MyIsReadOnly = False
        Me.MyDate1._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate1._MyIsボタン表示 = True
        Me.MyDate1._My日付 = New Date(CType(0, Long))
        Me.MyDate1.BackColor = System.Drawing.Color.White
        Me.MyDate1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate1.Location = New System.Drawing.Point(91, 10)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(126, 19)
        Me.MyDate1.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.MyDate基準日)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 32)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "基準日："
        '
        'MyDate基準日
        '
        Me.MyDate基準日._MyIsReadOnly = False
        Me.MyDate基準日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyDate基準日._MyIsボタン表示 = True
        Me.MyDate基準日._My日付 = New Date(CType(0, Long))
        Me.MyDate基準日.BackColor = System.Drawing.Color.White
        Me.MyDate基準日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyDate基準日.Location = New System.Drawing.Point(91, 10)
        Me.MyDate基準日.Name = "MyDate基準日"
        Me.MyDate基準日.Size = New System.Drawing.Size(126, 19)
        Me.MyDate基準日.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MyComboBox自社事業所名称リスト1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(360, 44)
        Me.GroupBox3.TabIndex = 259
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "印刷時の事業所名称"
        '
        'MyComboBox自社事業所名称リスト1
        '
        Me.MyComboBox自社事業所名称リスト1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyComboBox自社事業所名称リスト1.FormattingEnabled = True
        Me.MyComboBox自社事業所名称リスト1.Location = New System.Drawing.Point(9, 18)
        Me.MyComboBox自社事業所名称リスト1.Name = "MyComboBox自社事業所名称リスト1"
        Me.MyComboBox自社事業所名称リスト1.Size = New System.Drawing.Size(343, 20)
        Me.MyComboBox自社事業所名称リスト1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chk集計条件)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 85)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 28)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'chk集計条件
        '
        Me.chk集計条件.AutoSize = True
        Me.chk集計条件.Location = New System.Drawing.Point(17, 9)
        Me.chk集計条件.Name = "chk集計条件"
        Me.chk集計条件.Size = New System.Drawing.Size(192, 16)
        Me.chk集計条件.TabIndex = 0
        Me.chk集計条件.Text = "仮予約利用者を出力対象とする"
        Me.chk集計条件.UseVisualStyleBackColor = True
        '
        'd在所者集計表
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(382, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupCsv)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d在所者集計表"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "入居者集計表・一覧表印刷"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupCsv.ResumeLayout(False)
        Me.GroupCsv.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupCsv As System.Windows.Forms.GroupBox
    Friend WithEvents RadioCsv As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPrint As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents MyDate基準日 As FirstCareV5.MyDate
    Protected WithEvents GroupBox3 As GroupBox
    Friend WithEvents MyComboBox自社事業所名称リスト1 As MyComboBox自社事業所名称リスト
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk集計条件 As System.Windows.Forms.CheckBox
End Class
