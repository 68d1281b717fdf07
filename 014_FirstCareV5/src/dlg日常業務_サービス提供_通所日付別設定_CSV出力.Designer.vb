<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg日常業務_サービス提供_通所日付別設定_CSV出力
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCsv = New System.Windows.Forms.Button()
        Me.gbKikan = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.radio開始日 = New System.Windows.Forms.RadioButton()
        Me.radio利用者 = New System.Windows.Forms.RadioButton()
        Me.lblKikanGuide = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.date終了日 = New FirstCareV5.MyDate()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.date開始日 = New FirstCareV5.MyDate()
        Me.gbKikan.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(164, 159)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnCsv
        '
        Me.btnCsv.Location = New System.Drawing.Point(83, 159)
        Me.btnCsv.Name = "btnCsv"
        Me.btnCsv.Size = New System.Drawing.Size(75, 23)
        Me.btnCsv.TabIndex = 2
        Me.btnCsv.Text = "出力"
        Me.btnCsv.UseVisualStyleBackColor = True
        '
        'gbKikan
        '
        Me.gbKikan.Controls.Add(Me.Label6)
        Me.gbKikan.Controls.Add(Me.radio開始日)
        Me.gbKikan.Controls.Add(Me.radio利用者)
        Me.gbKikan.Controls.Add(Me.lblKikanGuide)
        Me.gbKikan.Controls.Add(Me.Label3)
        Me.gbKikan.Controls.Add(Me.Label4)
        Me.gbKikan.Controls.Add(Me.date終了日)
        Me.gbKikan.Controls.Add(Me.Label2)
        Me.gbKikan.Controls.Add(Me.Label1)
        Me.gbKikan.Controls.Add(Me.date開始日)
        Me.gbKikan.Location = New System.Drawing.Point(12, 12)
        Me.gbKikan.Name = "gbKikan"
        Me.gbKikan.Size = New System.Drawing.Size(227, 141)
        Me.gbKikan.TabIndex = 4
        Me.gbKikan.TabStop = False
        Me.gbKikan.Text = "出力期間"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 12)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "ソート："
        '
        'radio開始日
        '
        Me.radio開始日.AutoSize = True
        Me.radio開始日.Location = New System.Drawing.Point(147, 121)
        Me.radio開始日.Name = "radio開始日"
        Me.radio開始日.Size = New System.Drawing.Size(71, 16)
        Me.radio開始日.TabIndex = 208
        Me.radio開始日.Text = "開始日順"
        Me.radio開始日.UseVisualStyleBackColor = True
        '
        'radio利用者
        '
        Me.radio利用者.AutoSize = True
        Me.radio利用者.Checked = True
        Me.radio利用者.Location = New System.Drawing.Point(58, 121)
        Me.radio利用者.Name = "radio利用者"
        Me.radio利用者.Size = New System.Drawing.Size(83, 16)
        Me.radio利用者.TabIndex = 207
        Me.radio利用者.TabStop = True
        Me.radio利用者.Text = "利用者名順"
        Me.radio利用者.UseVisualStyleBackColor = True
        '
        'lblKikanGuide
        '
        Me.lblKikanGuide.AutoSize = True
        Me.lblKikanGuide.Location = New System.Drawing.Point(17, 23)
        Me.lblKikanGuide.Name = "lblKikanGuide"
        Me.lblKikanGuide.Size = New System.Drawing.Size(148, 12)
        Me.lblKikanGuide.TabIndex = 6
        Me.lblKikanGuide.Text = "※最大{0}か月分を出力します"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(178, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "まで"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "終了："
        '
        'date終了日
        '
        Me.date終了日._MyIsReadOnly = False
        Me.date終了日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date終了日._MyIsボタン表示 = True
        Me.date終了日._My日付 = New Date(0)
        Me.date終了日.BackColor = System.Drawing.Color.White
        Me.date終了日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date終了日.Location = New System.Drawing.Point(52, 79)
        Me.date終了日.Name = "date終了日"
        Me.date終了日.Size = New System.Drawing.Size(126, 21)
        Me.date終了日.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(178, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "から"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "開始："
        '
        'date開始日
        '
        Me.date開始日._MyIsReadOnly = False
        Me.date開始日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date開始日._MyIsボタン表示 = True
        Me.date開始日._My日付 = New Date(0)
        Me.date開始日.BackColor = System.Drawing.Color.White
        Me.date開始日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date開始日.Location = New System.Drawing.Point(52, 45)
        Me.date開始日.Name = "date開始日"
        Me.date開始日.Size = New System.Drawing.Size(126, 21)
        Me.date開始日.TabIndex = 0
        '
        'dlg日常業務_サービス提供_通所日付別設定_CSV出力
        '
        Me.AcceptButton = Me.btnCsv
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(254, 194)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbKikan)
        Me.Controls.Add(Me.btnCsv)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg日常業務_サービス提供_通所日付別設定_CSV出力"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "通所日付別CSV出力"
        Me.gbKikan.ResumeLayout(False)
        Me.gbKikan.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnCsv As System.Windows.Forms.Button
    Friend WithEvents gbKikan As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents date終了日 As FirstCareV5.MyDate
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents date開始日 As FirstCareV5.MyDate
    Friend WithEvents lblKikanGuide As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents radio開始日 As System.Windows.Forms.RadioButton
    Friend WithEvents radio利用者 As System.Windows.Forms.RadioButton
End Class
