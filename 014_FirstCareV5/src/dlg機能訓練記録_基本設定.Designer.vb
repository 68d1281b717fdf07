<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg機能訓練記録_基本設定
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
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.btn続けて課金を登録 = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Report_Button = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Myサービス種別ComboBox1 = New FirstCareV5.Myサービス種別ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MyCombo職員情報1 = New FirstCareV5.MyCombo職員情報_検索()
        Me.time記録日時 = New FirstCareV5.MyTime()
        Me.date記録日時 = New FirstCareV5.MyDate()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lbl対象年月日 = New System.Windows.Forms.Label()
        Me.lbl氏名 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.view機能訓練記録_詳細 = New System.Windows.Forms.DataGridView()
        Me.lblレポート未設定 = New System.Windows.Forms.Label()
        Me.lbl通知期限_年月日 = New System.Windows.Forms.Label()
        Me.lbl通知期限 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.view機能訓練記録_詳細, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.30284!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 87.69716!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 169.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btn削除, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn続けて課金を登録, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Report_Button, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(7, 388)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(903, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(3, 3)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(64, 21)
        Me.btn削除.TabIndex = 2
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(627, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "保存"
        '
        'btn続けて課金を登録
        '
        Me.btn続けて課金を登録.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn続けて課金を登録.Location = New System.Drawing.Point(455, 3)
        Me.btn続けて課金を登録.Name = "btn続けて課金を登録"
        Me.btn続けて課金を登録.Size = New System.Drawing.Size(160, 21)
        Me.btn続けて課金を登録.TabIndex = 432
        Me.btn続けて課金を登録.Text = "続けて○○サービスを登録"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Location = New System.Drawing.Point(829, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 433
        Me.Cancel_Button.Text = "閉じる"
        '
        'Report_Button
        '
        Me.Report_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Report_Button.Location = New System.Drawing.Point(708, 3)
        Me.Report_Button.Name = "Report_Button"
        Me.Report_Button.Size = New System.Drawing.Size(107, 21)
        Me.Report_Button.TabIndex = 434
        Me.Report_Button.Text = "レポート期間を変更"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Myサービス種別ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.MyCombo職員情報1)
        Me.GroupBox2.Controls.Add(Me.time記録日時)
        Me.GroupBox2.Controls.Add(Me.date記録日時)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(703, 44)
        Me.GroupBox2.TabIndex = 548
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "記録日時"
        '
        'Myサービス種別ComboBox1
        '
        Me.Myサービス種別ComboBox1._Selectedbyサービス種別番号 = ""
        Me.Myサービス種別ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Myサービス種別ComboBox1.FormattingEnabled = True
        Me.Myサービス種別ComboBox1.Location = New System.Drawing.Point(509, 16)
        Me.Myサービス種別ComboBox1.Name = "Myサービス種別ComboBox1"
        Me.Myサービス種別ComboBox1.Size = New System.Drawing.Size(180, 20)
        Me.Myサービス種別ComboBox1.TabIndex = 409
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(437, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 12)
        Me.Label19.TabIndex = 406
        Me.Label19.Text = "サービス種類"
        '
        'MyCombo職員情報1
        '
        Me.MyCombo職員情報1._Isリスト先頭に空行あり = True
        Me.MyCombo職員情報1._Selected職員Key = ""
        Me.MyCombo職員情報1._指定サービス種類 = FirstCareV5.MyCombo職員情報_検索._指定サービス種類列挙体.未設定
        Me.MyCombo職員情報1._空行のキャプション = ""
        Me.MyCombo職員情報1.BackColor = System.Drawing.Color.White
        Me.MyCombo職員情報1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyCombo職員情報1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.MyCombo職員情報1.FormattingEnabled = True
        Me.MyCombo職員情報1.Location = New System.Drawing.Point(283, 14)
        Me.MyCombo職員情報1.Name = "MyCombo職員情報1"
        Me.MyCombo職員情報1.Size = New System.Drawing.Size(129, 23)
        Me.MyCombo職員情報1.TabIndex = 395
        Me.MyCombo職員情報1.Tag = ""
        '
        'time記録日時
        '
        Me.time記録日時.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time記録日時.Location = New System.Drawing.Point(170, 18)
        Me.time記録日時.Name = "time記録日時"
        Me.time記録日時.Size = New System.Drawing.Size(38, 19)
        Me.time記録日時.TabIndex = 1
        '
        'date記録日時
        '
        Me.date記録日時._MyIsReadOnly = False
        Me.date記録日時._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date記録日時._MyIsボタン表示 = True
        Me.date記録日時._My日付 = New Date(CType(0, Long))
        Me.date記録日時.BackColor = System.Drawing.Color.White
        Me.date記録日時.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date記録日時.Location = New System.Drawing.Point(36, 18)
        Me.date記録日時.Name = "date記録日時"
        Me.date記録日時.Size = New System.Drawing.Size(126, 19)
        Me.date記録日時.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(223, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 12)
        Me.Label26.TabIndex = 391
        Me.Label26.Text = "報告者名"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.lbl対象年月日)
        Me.Panel13.Controls.Add(Me.lbl氏名)
        Me.Panel13.Location = New System.Drawing.Point(12, 12)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(888, 37)
        Me.Panel13.TabIndex = 547
        '
        'lbl対象年月日
        '
        Me.lbl対象年月日.AutoSize = True
        Me.lbl対象年月日.BackColor = System.Drawing.Color.Transparent
        Me.lbl対象年月日.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl対象年月日.ForeColor = System.Drawing.Color.White
        Me.lbl対象年月日.Location = New System.Drawing.Point(6, 8)
        Me.lbl対象年月日.Name = "lbl対象年月日"
        Me.lbl対象年月日.Size = New System.Drawing.Size(136, 16)
        Me.lbl対象年月日.TabIndex = 515
        Me.lbl対象年月日.Text = "平成23年10月11日"
        '
        'lbl氏名
        '
        Me.lbl氏名.AutoSize = True
        Me.lbl氏名.BackColor = System.Drawing.Color.Transparent
        Me.lbl氏名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl氏名.ForeColor = System.Drawing.Color.White
        Me.lbl氏名.Location = New System.Drawing.Point(195, 8)
        Me.lbl氏名.Name = "lbl氏名"
        Me.lbl氏名.Size = New System.Drawing.Size(115, 16)
        Me.lbl氏名.TabIndex = 511
        Me.lbl氏名.Text = "山田　花子"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(887, 44)
        Me.GroupBox1.TabIndex = 549
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "個別機能訓練加算の算定"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(278, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(79, 16)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "加算ⅠとⅡ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(189, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "加算Ⅱ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(103, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "加算Ⅰ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(35, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "なし"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'view機能訓練記録_詳細
        '
        Me.view機能訓練記録_詳細.AllowUserToAddRows = False
        Me.view機能訓練記録_詳細.AllowUserToDeleteRows = False
        Me.view機能訓練記録_詳細.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.view機能訓練記録_詳細.Location = New System.Drawing.Point(13, 158)
        Me.view機能訓練記録_詳細.Name = "view機能訓練記録_詳細"
        Me.view機能訓練記録_詳細.ReadOnly = True
        Me.view機能訓練記録_詳細.RowTemplate.Height = 21
        Me.view機能訓練記録_詳細.Size = New System.Drawing.Size(887, 218)
        Me.view機能訓練記録_詳細.TabIndex = 550
        '
        'lblレポート未設定
        '
        Me.lblレポート未設定.AutoSize = True
        Me.lblレポート未設定.Location = New System.Drawing.Point(721, 69)
        Me.lblレポート未設定.Name = "lblレポート未設定"
        Me.lblレポート未設定.Size = New System.Drawing.Size(78, 12)
        Me.lblレポート未設定.TabIndex = 551
        Me.lblレポート未設定.Text = "レポート未設定"
        '
        'lbl通知期限_年月日
        '
        Me.lbl通知期限_年月日.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl通知期限_年月日.ForeColor = System.Drawing.Color.Blue
        Me.lbl通知期限_年月日.Location = New System.Drawing.Point(721, 69)
        Me.lbl通知期限_年月日.Name = "lbl通知期限_年月日"
        Me.lbl通知期限_年月日.Size = New System.Drawing.Size(170, 21)
        Me.lbl通知期限_年月日.TabIndex = 552
        Me.lbl通知期限_年月日.Text = "和暦YY年MM月DD日まで掲載"
        '
        'lbl通知期限
        '
        Me.lbl通知期限.AutoSize = True
        Me.lbl通知期限.Location = New System.Drawing.Point(852, 90)
        Me.lbl通知期限.Name = "lbl通知期限"
        Me.lbl通知期限.Size = New System.Drawing.Size(48, 12)
        Me.lbl通知期限.TabIndex = 554
        Me.lbl通知期限.Text = "まで掲載"
        '
        'dlg機能訓練記録_基本設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(913, 426)
        Me.Controls.Add(Me.lbl通知期限)
        Me.Controls.Add(Me.lblレポート未設定)
        Me.Controls.Add(Me.lbl通知期限_年月日)
        Me.Controls.Add(Me.view機能訓練記録_詳細)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg機能訓練記録_基本設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "機能訓練記録 設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.view機能訓練記録_詳細, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MyCombo職員情報1 As FirstCareV5.MyCombo職員情報_検索
    Friend WithEvents time記録日時 As FirstCareV5.MyTime
    Friend WithEvents date記録日時 As FirstCareV5.MyDate
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lbl対象年月日 As System.Windows.Forms.Label
    Friend WithEvents lbl氏名 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents view機能訓練記録_詳細 As System.Windows.Forms.DataGridView
    Friend WithEvents btn続けて課金を登録 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Myサービス種別ComboBox1 As FirstCareV5.Myサービス種別ComboBox
    Friend WithEvents lblレポート未設定 As System.Windows.Forms.Label
    Friend WithEvents lbl通知期限_年月日 As System.Windows.Forms.Label
    Friend WithEvents lbl通知期限 As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Report_Button As System.Windows.Forms.Button
End Class
