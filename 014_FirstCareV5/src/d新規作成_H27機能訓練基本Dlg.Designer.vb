<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d新規作成_H27機能訓練基本Dlg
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
        Me.gbタイトル = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkデータ取り込み = New System.Windows.Forms.CheckBox()
        Me.gb作成日 = New System.Windows.Forms.GroupBox()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.grp計画書 = New System.Windows.Forms.GroupBox()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbタイトル.SuspendLayout()
        Me.gb作成日.SuspendLayout()
        Me.grp計画書.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(224, 261)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'gbタイトル
        '
        Me.gbタイトル.Controls.Add(Me.Label3)
        Me.gbタイトル.Controls.Add(Me.Label2)
        Me.gbタイトル.Controls.Add(Me.Label1)
        Me.gbタイトル.Controls.Add(Me.chkデータ取り込み)
        Me.gbタイトル.Controls.Add(Me.gb作成日)
        Me.gbタイトル.Controls.Add(Me.grp計画書)
        Me.gbタイトル.Controls.Add(Me.RadioButton2)
        Me.gbタイトル.Controls.Add(Me.RadioButton1)
        Me.gbタイトル.Location = New System.Drawing.Point(15, 17)
        Me.gbタイトル.Name = "gbタイトル"
        Me.gbタイトル.Size = New System.Drawing.Size(355, 229)
        Me.gbタイトル.TabIndex = 1
        Me.gbタイトル.TabStop = False
        Me.gbタイトル.Text = "新規作成時のオプション"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(41, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 205
        Me.Label3.Text = "対象項目"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(237, 12)
        Me.Label2.TabIndex = 204
        Me.Label2.Text = "「健康状態」「ケア上の医学的リスク」「特記事項」"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 182)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 12)
        Me.Label1.TabIndex = 204
        Me.Label1.Text = "「本人の希望」「家族の希望」「日常生活自立度」"
        '
        'chkデータ取り込み
        '
        Me.chkデータ取り込み.AutoSize = True
        Me.chkデータ取り込み.Location = New System.Drawing.Point(24, 143)
        Me.chkデータ取り込み.Name = "chkデータ取り込み"
        Me.chkデータ取り込み.Size = New System.Drawing.Size(248, 16)
        Me.chkデータ取り込み.TabIndex = 203
        Me.chkデータ取り込み.Text = "対応する通所介護計画書からデータを取り込む"
        Me.chkデータ取り込み.UseVisualStyleBackColor = True
        '
        'gb作成日
        '
        Me.gb作成日.Controls.Add(Me.Date作成日)
        Me.gb作成日.Location = New System.Drawing.Point(129, 69)
        Me.gb作成日.Name = "gb作成日"
        Me.gb作成日.Size = New System.Drawing.Size(150, 46)
        Me.gb作成日.TabIndex = 202
        Me.gb作成日.TabStop = False
        Me.gb作成日.Text = "作成日"
        '
        'Date作成日
        '
        Me.Date作成日._MyIsReadOnly = False
        Me.Date作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date作成日._MyIsボタン表示 = True
        Me.Date作成日._My日付 = New Date(CType(0, Long))
        Me.Date作成日.BackColor = System.Drawing.Color.White
        Me.Date作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date作成日.Location = New System.Drawing.Point(13, 18)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.Size = New System.Drawing.Size(128, 20)
        Me.Date作成日.TabIndex = 2
        '
        'grp計画書
        '
        Me.grp計画書.Controls.Add(Me.cmb計画作成日)
        Me.grp計画書.Location = New System.Drawing.Point(129, 18)
        Me.grp計画書.Name = "grp計画書"
        Me.grp計画書.Size = New System.Drawing.Size(203, 46)
        Me.grp計画書.TabIndex = 201
        Me.grp計画書.TabStop = False
        Me.grp計画書.Text = "対応する通所介護計画書"
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.FormattingEnabled = True
        Me.cmb計画作成日.Location = New System.Drawing.Point(12, 18)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(170, 20)
        Me.cmb計画作成日.TabIndex = 199
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(24, 77)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(75, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "複写します"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(24, 37)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(99, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "新規作成します"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'd新規作成_H27機能訓練基本Dlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(382, 300)
        Me.Controls.Add(Me.gbタイトル)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d新規作成_H27機能訓練基本Dlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "新規作成します..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbタイトル.ResumeLayout(False)
        Me.gbタイトル.PerformLayout()
        Me.gb作成日.ResumeLayout(False)
        Me.grp計画書.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbタイトル As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents gb作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp計画書 As System.Windows.Forms.GroupBox
    Friend WithEvents chkデータ取り込み As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
