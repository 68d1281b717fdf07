<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg詳細_死亡の状況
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
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MyD死亡の状況_年月日 = New FirstCareV5.MyDate()
        Me.MyT死亡の状況_時刻 = New FirstCareV5.MyTime()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnクリア_死亡場所 = New System.Windows.Forms.Button()
        Me.rdo死亡の状況_場所_5 = New System.Windows.Forms.RadioButton()
        Me.rdo死亡の状況_場所_4 = New System.Windows.Forms.RadioButton()
        Me.rdo死亡の状況_場所_3 = New System.Windows.Forms.RadioButton()
        Me.rdo死亡の状況_場所_2 = New System.Windows.Forms.RadioButton()
        Me.rdo死亡の状況_場所_1 = New System.Windows.Forms.RadioButton()
        Me.txt死亡の状況_場所_その他 = New System.Windows.Forms.TextBox()
        Me.gb区分 = New System.Windows.Forms.GroupBox()
        Me.rb区分1 = New System.Windows.Forms.RadioButton()
        Me.rb区分2 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.gb区分.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(156, 217)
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
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Info
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.MyD死亡の状況_年月日)
        Me.GroupBox9.Controls.Add(Me.MyT死亡の状況_時刻)
        Me.GroupBox9.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(262, 43)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 12)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "死亡年月日："
        '
        'MyD死亡の状況_年月日
        '
        Me.MyD死亡の状況_年月日._MyIsReadOnly = False
        Me.MyD死亡の状況_年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.MyD死亡の状況_年月日._MyIsボタン表示 = True
        Me.MyD死亡の状況_年月日._My日付 = New Date(CType(0, Long))
        Me.MyD死亡の状況_年月日.BackColor = System.Drawing.Color.White
        Me.MyD死亡の状況_年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyD死亡の状況_年月日.Location = New System.Drawing.Point(81, 13)
        Me.MyD死亡の状況_年月日.Name = "MyD死亡の状況_年月日"
        Me.MyD死亡の状況_年月日.Size = New System.Drawing.Size(126, 19)
        Me.MyD死亡の状況_年月日.TabIndex = 1
        Me.MyD死亡の状況_年月日.Tag = "死亡の状況_年月日,datetime"
        '
        'MyT死亡の状況_時刻
        '
        Me.MyT死亡の状況_時刻.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MyT死亡の状況_時刻.Location = New System.Drawing.Point(213, 13)
        Me.MyT死亡の状況_時刻.Name = "MyT死亡の状況_時刻"
        Me.MyT死亡の状況_時刻.Size = New System.Drawing.Size(38, 19)
        Me.MyT死亡の状況_時刻.TabIndex = 2
        Me.MyT死亡の状況_時刻.Tag = "死亡の状況_時刻,datetime"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Info
        Me.GroupBox10.Controls.Add(Me.btnクリア_死亡場所)
        Me.GroupBox10.Controls.Add(Me.rdo死亡の状況_場所_5)
        Me.GroupBox10.Controls.Add(Me.rdo死亡の状況_場所_4)
        Me.GroupBox10.Controls.Add(Me.rdo死亡の状況_場所_3)
        Me.GroupBox10.Controls.Add(Me.rdo死亡の状況_場所_2)
        Me.GroupBox10.Controls.Add(Me.rdo死亡の状況_場所_1)
        Me.GroupBox10.Controls.Add(Me.txt死亡の状況_場所_その他)
        Me.GroupBox10.Location = New System.Drawing.Point(12, 133)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(290, 70)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "死亡場所"
        '
        'btnクリア_死亡場所
        '
        Me.btnクリア_死亡場所.Location = New System.Drawing.Point(241, 37)
        Me.btnクリア_死亡場所.Name = "btnクリア_死亡場所"
        Me.btnクリア_死亡場所.Size = New System.Drawing.Size(46, 23)
        Me.btnクリア_死亡場所.TabIndex = 7
        Me.btnクリア_死亡場所.Text = "クリア"
        Me.btnクリア_死亡場所.UseVisualStyleBackColor = True
        '
        'rdo死亡の状況_場所_5
        '
        Me.rdo死亡の状況_場所_5.AutoSize = True
        Me.rdo死亡の状況_場所_5.Location = New System.Drawing.Point(20, 37)
        Me.rdo死亡の状況_場所_5.Name = "rdo死亡の状況_場所_5"
        Me.rdo死亡の状況_場所_5.Size = New System.Drawing.Size(62, 16)
        Me.rdo死亡の状況_場所_5.TabIndex = 5
        Me.rdo死亡の状況_場所_5.TabStop = True
        Me.rdo死亡の状況_場所_5.Tag = "死亡の状況_場所,varchar,50,5.その他"
        Me.rdo死亡の状況_場所_5.Text = "5.その他"
        Me.rdo死亡の状況_場所_5.UseVisualStyleBackColor = True
        '
        'rdo死亡の状況_場所_4
        '
        Me.rdo死亡の状況_場所_4.AutoSize = True
        Me.rdo死亡の状況_場所_4.Location = New System.Drawing.Point(206, 15)
        Me.rdo死亡の状況_場所_4.Name = "rdo死亡の状況_場所_4"
        Me.rdo死亡の状況_場所_4.Size = New System.Drawing.Size(67, 16)
        Me.rdo死亡の状況_場所_4.TabIndex = 4
        Me.rdo死亡の状況_場所_4.TabStop = True
        Me.rdo死亡の状況_場所_4.Tag = "死亡の状況_場所,varchar,50,4.診療所"
        Me.rdo死亡の状況_場所_4.Text = "4.診療所"
        Me.rdo死亡の状況_場所_4.UseVisualStyleBackColor = True
        '
        'rdo死亡の状況_場所_3
        '
        Me.rdo死亡の状況_場所_3.AutoSize = True
        Me.rdo死亡の状況_場所_3.Location = New System.Drawing.Point(144, 15)
        Me.rdo死亡の状況_場所_3.Name = "rdo死亡の状況_場所_3"
        Me.rdo死亡の状況_場所_3.Size = New System.Drawing.Size(55, 16)
        Me.rdo死亡の状況_場所_3.TabIndex = 3
        Me.rdo死亡の状況_場所_3.TabStop = True
        Me.rdo死亡の状況_場所_3.Tag = "死亡の状況_場所,varchar,50,3.病院"
        Me.rdo死亡の状況_場所_3.Text = "3.病院"
        Me.rdo死亡の状況_場所_3.UseVisualStyleBackColor = True
        '
        'rdo死亡の状況_場所_2
        '
        Me.rdo死亡の状況_場所_2.AutoSize = True
        Me.rdo死亡の状況_場所_2.Location = New System.Drawing.Point(81, 15)
        Me.rdo死亡の状況_場所_2.Name = "rdo死亡の状況_場所_2"
        Me.rdo死亡の状況_場所_2.Size = New System.Drawing.Size(55, 16)
        Me.rdo死亡の状況_場所_2.TabIndex = 2
        Me.rdo死亡の状況_場所_2.TabStop = True
        Me.rdo死亡の状況_場所_2.Tag = "死亡の状況_場所,varchar,50,2.施設"
        Me.rdo死亡の状況_場所_2.Text = "2.施設"
        Me.rdo死亡の状況_場所_2.UseVisualStyleBackColor = True
        '
        'rdo死亡の状況_場所_1
        '
        Me.rdo死亡の状況_場所_1.AutoSize = True
        Me.rdo死亡の状況_場所_1.Location = New System.Drawing.Point(20, 15)
        Me.rdo死亡の状況_場所_1.Name = "rdo死亡の状況_場所_1"
        Me.rdo死亡の状況_場所_1.Size = New System.Drawing.Size(55, 16)
        Me.rdo死亡の状況_場所_1.TabIndex = 1
        Me.rdo死亡の状況_場所_1.TabStop = True
        Me.rdo死亡の状況_場所_1.Tag = "死亡の状況_場所,varchar,50,1.自宅"
        Me.rdo死亡の状況_場所_1.Text = "1.自宅"
        Me.rdo死亡の状況_場所_1.UseVisualStyleBackColor = True
        '
        'txt死亡の状況_場所_その他
        '
        Me.txt死亡の状況_場所_その他.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt死亡の状況_場所_その他.Location = New System.Drawing.Point(86, 36)
        Me.txt死亡の状況_場所_その他.Multiline = True
        Me.txt死亡の状況_場所_その他.Name = "txt死亡の状況_場所_その他"
        Me.txt死亡の状況_場所_その他.Size = New System.Drawing.Size(78, 22)
        Me.txt死亡の状況_場所_その他.TabIndex = 6
        Me.txt死亡の状況_場所_その他.Tag = "死亡の状況_場所_その他,varchar,200"
        '
        'gb区分
        '
        Me.gb区分.BackColor = System.Drawing.SystemColors.Info
        Me.gb区分.Controls.Add(Me.rb区分2)
        Me.gb区分.Controls.Add(Me.rb区分1)
        Me.gb区分.Location = New System.Drawing.Point(12, 12)
        Me.gb区分.Name = "gb区分"
        Me.gb区分.Size = New System.Drawing.Size(104, 53)
        Me.gb区分.TabIndex = 9
        Me.gb区分.TabStop = False
        Me.gb区分.Text = "区分"
        '
        'rb区分1
        '
        Me.rb区分1.AutoSize = True
        Me.rb区分1.Location = New System.Drawing.Point(18, 24)
        Me.rb区分1.Name = "rb区分1"
        Me.rb区分1.Size = New System.Drawing.Size(31, 16)
        Me.rb区分1.TabIndex = 0
        Me.rb区分1.TabStop = True
        Me.rb区分1.Text = "１"
        Me.rb区分1.UseVisualStyleBackColor = True
        '
        'rb区分2
        '
        Me.rb区分2.AutoSize = True
        Me.rb区分2.Location = New System.Drawing.Point(58, 24)
        Me.rb区分2.Name = "rb区分2"
        Me.rb区分2.Size = New System.Drawing.Size(31, 16)
        Me.rb区分2.TabIndex = 1
        Me.rb区分2.TabStop = True
        Me.rb区分2.Text = "２"
        Me.rb区分2.UseVisualStyleBackColor = True
        '
        'dlg詳細_死亡の状況
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(323, 256)
        Me.Controls.Add(Me.gb区分)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg詳細_死亡の状況"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "死亡の状況"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.gb区分.ResumeLayout(False)
        Me.gb区分.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents MyD死亡の状況_年月日 As FirstCareV5.MyDate
    Friend WithEvents MyT死亡の状況_時刻 As FirstCareV5.MyTime
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnクリア_死亡場所 As System.Windows.Forms.Button
    Friend WithEvents rdo死亡の状況_場所_5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo死亡の状況_場所_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo死亡の状況_場所_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo死亡の状況_場所_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo死亡の状況_場所_1 As System.Windows.Forms.RadioButton
    Friend WithEvents txt死亡の状況_場所_その他 As System.Windows.Forms.TextBox
    Friend WithEvents gb区分 As System.Windows.Forms.GroupBox
    Friend WithEvents rb区分2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb区分1 As System.Windows.Forms.RadioButton

End Class
