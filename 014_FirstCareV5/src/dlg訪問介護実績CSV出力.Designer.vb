<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg訪問介護実績CSV出力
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk利用者有効性 = New System.Windows.Forms.CheckBox()
        Me.cmb利用者名 = New System.Windows.Forms.ComboBox()
        Me.chk利用者名 = New System.Windows.Forms.CheckBox()
        Me.chk期間指定 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmb年月から = New System.Windows.Forms.ComboBox()
        Me.radio期日指定 = New System.Windows.Forms.RadioButton()
        Me.radio年月指定 = New System.Windows.Forms.RadioButton()
        Me.chk訪問介護職員情報CSV = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護実績CSV = New System.Windows.Forms.CheckBox()
        Me.btn検索条件のクリア = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.date期日まで = New FirstCareV5.MyDate()
        Me.date期日から = New FirstCareV5.MyDate()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(115, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(390, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "※賃金計算締め日で出力する場合は、初期値情報で締め日を設定してください。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(477, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "まで"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(316, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "から"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.51282!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.48718!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(369, 413)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(312, 27)
        Me.TableLayoutPanel1.TabIndex = 22
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(213, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "CSV出力"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(222, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(87, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "閉じる"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.chk利用者有効性)
        Me.GroupBox1.Controls.Add(Me.cmb利用者名)
        Me.GroupBox1.Controls.Add(Me.chk利用者名)
        Me.GroupBox1.Controls.Add(Me.chk期間指定)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(657, 266)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索キー"
        '
        'chk利用者有効性
        '
        Me.chk利用者有効性.AutoSize = True
        Me.chk利用者有効性.Location = New System.Drawing.Point(52, 182)
        Me.chk利用者有効性.Name = "chk利用者有効性"
        Me.chk利用者有効性.Size = New System.Drawing.Size(168, 16)
        Me.chk利用者有効性.TabIndex = 26
        Me.chk利用者有効性.Text = "「無効」の利用者を出力しない"
        Me.chk利用者有効性.UseVisualStyleBackColor = True
        '
        'cmb利用者名
        '
        Me.cmb利用者名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb利用者名.FormattingEnabled = True
        Me.cmb利用者名.Location = New System.Drawing.Point(154, 208)
        Me.cmb利用者名.Name = "cmb利用者名"
        Me.cmb利用者名.Size = New System.Drawing.Size(138, 20)
        Me.cmb利用者名.TabIndex = 16
        '
        'chk利用者名
        '
        Me.chk利用者名.AutoSize = True
        Me.chk利用者名.Location = New System.Drawing.Point(52, 210)
        Me.chk利用者名.Name = "chk利用者名"
        Me.chk利用者名.Size = New System.Drawing.Size(72, 16)
        Me.chk利用者名.TabIndex = 11
        Me.chk利用者名.Text = "利用者名"
        Me.chk利用者名.UseVisualStyleBackColor = True
        '
        'chk期間指定
        '
        Me.chk期間指定.AutoSize = True
        Me.chk期間指定.Location = New System.Drawing.Point(52, 29)
        Me.chk期間指定.Name = "chk期間指定"
        Me.chk期間指定.Size = New System.Drawing.Size(72, 16)
        Me.chk期間指定.TabIndex = 6
        Me.chk期間指定.Text = "期間指定"
        Me.chk期間指定.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.date期日まで)
        Me.GroupBox2.Controls.Add(Me.date期日から)
        Me.GroupBox2.Controls.Add(Me.cmb年月から)
        Me.GroupBox2.Controls.Add(Me.radio期日指定)
        Me.GroupBox2.Controls.Add(Me.radio年月指定)
        Me.GroupBox2.Location = New System.Drawing.Point(37, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(547, 125)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'cmb年月から
        '
        Me.cmb年月から.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb年月から.FormattingEnabled = True
        Me.cmb年月から.Location = New System.Drawing.Point(181, 25)
        Me.cmb年月から.Name = "cmb年月から"
        Me.cmb年月から.Size = New System.Drawing.Size(105, 20)
        Me.cmb年月から.TabIndex = 2
        '
        'radio期日指定
        '
        Me.radio期日指定.AutoSize = True
        Me.radio期日指定.Location = New System.Drawing.Point(104, 77)
        Me.radio期日指定.Name = "radio期日指定"
        Me.radio期日指定.Size = New System.Drawing.Size(71, 16)
        Me.radio期日指定.TabIndex = 1
        Me.radio期日指定.TabStop = True
        Me.radio期日指定.Text = "期日指定"
        Me.radio期日指定.UseVisualStyleBackColor = True
        '
        'radio年月指定
        '
        Me.radio年月指定.AutoSize = True
        Me.radio年月指定.Location = New System.Drawing.Point(104, 26)
        Me.radio年月指定.Name = "radio年月指定"
        Me.radio年月指定.Size = New System.Drawing.Size(71, 16)
        Me.radio年月指定.TabIndex = 0
        Me.radio年月指定.TabStop = True
        Me.radio年月指定.Text = "年月指定"
        Me.radio年月指定.UseVisualStyleBackColor = True
        '
        'chk訪問介護職員情報CSV
        '
        Me.chk訪問介護職員情報CSV.AutoSize = True
        Me.chk訪問介護職員情報CSV.Location = New System.Drawing.Point(51, 57)
        Me.chk訪問介護職員情報CSV.Name = "chk訪問介護職員情報CSV"
        Me.chk訪問介護職員情報CSV.Size = New System.Drawing.Size(143, 16)
        Me.chk訪問介護職員情報CSV.TabIndex = 24
        Me.chk訪問介護職員情報CSV.Text = "訪問介護職員情報CSV"
        Me.chk訪問介護職員情報CSV.UseVisualStyleBackColor = True
        '
        'chk訪問介護実績CSV
        '
        Me.chk訪問介護実績CSV.AutoSize = True
        Me.chk訪問介護実績CSV.Location = New System.Drawing.Point(51, 33)
        Me.chk訪問介護実績CSV.Name = "chk訪問介護実績CSV"
        Me.chk訪問介護実績CSV.Size = New System.Drawing.Size(119, 16)
        Me.chk訪問介護実績CSV.TabIndex = 23
        Me.chk訪問介護実績CSV.Text = "訪問介護実績CSV"
        Me.chk訪問介護実績CSV.UseVisualStyleBackColor = True
        '
        'btn検索条件のクリア
        '
        Me.btn検索条件のクリア.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn検索条件のクリア.Location = New System.Drawing.Point(15, 418)
        Me.btn検索条件のクリア.Name = "btn検索条件のクリア"
        Me.btn検索条件のクリア.Size = New System.Drawing.Size(133, 21)
        Me.btn検索条件のクリア.TabIndex = 25
        Me.btn検索条件のクリア.Text = "検索条件のクリア"
        Me.btn検索条件のクリア.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chk訪問介護実績CSV)
        Me.GroupBox3.Controls.Add(Me.chk訪問介護職員情報CSV)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 291)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(657, 101)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "出力ファイルオプション"
        '
        'date期日まで
        '
        Me.date期日まで._MyIsReadOnly = False
        Me.date期日まで._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date期日まで._MyIsボタン表示 = True
        Me.date期日まで._My日付 = New Date(CType(0, Long))
        Me.date期日まで.BackColor = System.Drawing.Color.White
        Me.date期日まで.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date期日まで.Location = New System.Drawing.Point(345, 74)
        Me.date期日まで.Name = "date期日まで"
        Me.date期日まで.NotChanging = False
        Me.date期日まで.Size = New System.Drawing.Size(126, 19)
        Me.date期日まで.TabIndex = 7
        '
        'date期日から
        '
        Me.date期日から._MyIsReadOnly = False
        Me.date期日から._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date期日から._MyIsボタン表示 = True
        Me.date期日から._My日付 = New Date(CType(0, Long))
        Me.date期日から.BackColor = System.Drawing.Color.White
        Me.date期日から.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date期日から.Location = New System.Drawing.Point(184, 75)
        Me.date期日から.Name = "date期日から"
        Me.date期日から.NotChanging = False
        Me.date期日から.Size = New System.Drawing.Size(126, 19)
        Me.date期日から.TabIndex = 6
        '
        'dlg訪問介護実績CSV出力
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn検索条件のクリア)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg訪問介護実績CSV出力"
        Me.Text = "訪問介護実績CSV出力"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents date期日まで As FirstCareV5.MyDate
    Friend WithEvents date期日から As FirstCareV5.MyDate
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb利用者名 As System.Windows.Forms.ComboBox
    Friend WithEvents chk利用者名 As System.Windows.Forms.CheckBox
    Friend WithEvents chk期間指定 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb年月から As System.Windows.Forms.ComboBox
    Friend WithEvents radio期日指定 As System.Windows.Forms.RadioButton
    Friend WithEvents radio年月指定 As System.Windows.Forms.RadioButton
    Friend WithEvents btn検索条件のクリア As System.Windows.Forms.Button
    Friend WithEvents chk訪問介護職員情報CSV As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問介護実績CSV As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用者有効性 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
