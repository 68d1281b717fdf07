<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Dlg印刷_日常業務_FAX連絡票
    Inherits AbstractDlg印刷_日常業務

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grp作成年月日 = New System.Windows.Forms.GroupBox()
        Me.chk日付有無 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt日付 = New FirstCareV5.MyDate()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk送付元都道府県名出力フラグ = New System.Windows.Forms.CheckBox()
        Me.grp作成年月日.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Text = "送付元"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(278, 217)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(178, 217)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 203)
        '
        'grp作成年月日
        '
        Me.grp作成年月日.Controls.Add(Me.chk日付有無)
        Me.grp作成年月日.Controls.Add(Me.Label9)
        Me.grp作成年月日.Controls.Add(Me.Label1)
        Me.grp作成年月日.Controls.Add(Me.txt日付)
        Me.grp作成年月日.Controls.Add(Me.Label2)
        Me.grp作成年月日.Location = New System.Drawing.Point(12, 89)
        Me.grp作成年月日.Name = "grp作成年月日"
        Me.grp作成年月日.Size = New System.Drawing.Size(353, 73)
        Me.grp作成年月日.TabIndex = 263
        Me.grp作成年月日.TabStop = False
        '
        'chk日付有無
        '
        Me.chk日付有無.AutoSize = True
        Me.chk日付有無.Location = New System.Drawing.Point(13, 18)
        Me.chk日付有無.Name = "chk日付有無"
        Me.chk日付有無.Size = New System.Drawing.Size(100, 16)
        Me.chk日付有無.TabIndex = 264
        Me.chk日付有無.Text = "日付を印刷する"
        Me.chk日付有無.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(184, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "　欄のみ印刷されます）"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日付："
        '
        'txt日付
        '
        Me.txt日付._MyIsReadOnly = False
        Me.txt日付._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.txt日付._MyIsボタン表示 = True
        Me.txt日付._My日付 = New Date(CType(0, Long))
        Me.txt日付.BackColor = System.Drawing.Color.White
        Me.txt日付.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt日付.Location = New System.Drawing.Point(52, 46)
        Me.txt日付.Name = "txt日付"
        Me.txt日付.Size = New System.Drawing.Size(126, 19)
        Me.txt日付.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(184, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "（指定なしの場合は"
        '
        'chk送付元都道府県名出力フラグ
        '
        Me.chk送付元都道府県名出力フラグ.AutoSize = True
        Me.chk送付元都道府県名出力フラグ.Location = New System.Drawing.Point(12, 67)
        Me.chk送付元都道府県名出力フラグ.Name = "chk送付元都道府県名出力フラグ"
        Me.chk送付元都道府県名出力フラグ.Size = New System.Drawing.Size(193, 16)
        Me.chk送付元都道府県名出力フラグ.TabIndex = 261
        Me.chk送付元都道府県名出力フラグ.Text = "送付元住所に都道府県を出力する"
        Me.chk送付元都道府県名出力フラグ.UseVisualStyleBackColor = True
        '
        'Dlg印刷_日常業務_FAX連絡票
        '
        Me.ClientSize = New System.Drawing.Size(386, 255)
        Me.Controls.Add(Me.grp作成年月日)
        Me.Controls.Add(Me.chk送付元都道府県名出力フラグ)
        Me.Name = "Dlg印刷_日常業務_FAX連絡票"
        Me.Controls.SetChildIndex(Me.chk送付元都道府県名出力フラグ, 0)
        Me.Controls.SetChildIndex(Me.grp作成年月日, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.grp作成年月日.ResumeLayout(False)
        Me.grp作成年月日.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grp作成年月日 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txt日付 As MyDate
    Friend WithEvents Label2 As Label
    Friend WithEvents chk日付有無 As CheckBox
    Friend WithEvents chk送付元都道府県名出力フラグ As CheckBox
End Class
