<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class d委託手数料
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupCsv = New System.Windows.Forms.GroupBox()
        Me.rdoCsv = New System.Windows.Forms.RadioButton()
        Me.rdoPrint = New System.Windows.Forms.RadioButton()
        Me.chk包括事業所ごと改ページ = New System.Windows.Forms.CheckBox()
        Me.lbl注意書き = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupCsv.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(117, 106)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(253, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(132, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(114, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "キャンセル"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Location = New System.Drawing.Point(3, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 21)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "次へ(プレビュー)"
        '
        'GroupCsv
        '
        Me.GroupCsv.Controls.Add(Me.rdoCsv)
        Me.GroupCsv.Controls.Add(Me.rdoPrint)
        Me.GroupCsv.Location = New System.Drawing.Point(12, 5)
        Me.GroupCsv.Name = "GroupCsv"
        Me.GroupCsv.Size = New System.Drawing.Size(159, 37)
        Me.GroupCsv.TabIndex = 7
        Me.GroupCsv.TabStop = False
        Me.GroupCsv.Text = "出力形式"
        '
        'rdoCsv
        '
        Me.rdoCsv.AutoSize = True
        Me.rdoCsv.Location = New System.Drawing.Point(84, 18)
        Me.rdoCsv.Name = "rdoCsv"
        Me.rdoCsv.Size = New System.Drawing.Size(65, 16)
        Me.rdoCsv.TabIndex = 1
        Me.rdoCsv.Text = "CSV形式"
        Me.rdoCsv.UseVisualStyleBackColor = True
        '
        'rdoPrint
        '
        Me.rdoPrint.AutoSize = True
        Me.rdoPrint.Checked = True
        Me.rdoPrint.Location = New System.Drawing.Point(7, 19)
        Me.rdoPrint.Name = "rdoPrint"
        Me.rdoPrint.Size = New System.Drawing.Size(71, 16)
        Me.rdoPrint.TabIndex = 0
        Me.rdoPrint.TabStop = True
        Me.rdoPrint.Text = "帳票形式"
        Me.rdoPrint.UseVisualStyleBackColor = True
        '
        'chk包括事業所ごと改ページ
        '
        Me.chk包括事業所ごと改ページ.AutoSize = True
        Me.chk包括事業所ごと改ページ.Location = New System.Drawing.Point(51, 48)
        Me.chk包括事業所ごと改ページ.Name = "chk包括事業所ごと改ページ"
        Me.chk包括事業所ごと改ページ.Size = New System.Drawing.Size(204, 16)
        Me.chk包括事業所ごと改ページ.TabIndex = 8
        Me.chk包括事業所ごと改ページ.Text = "地域包括支援センターごとに印刷"
        Me.chk包括事業所ごと改ページ.UseVisualStyleBackColor = True
        '
        'lbl注意書き
        '
        Me.lbl注意書き.AutoSize = True
        Me.lbl注意書き.ForeColor = System.Drawing.Color.Red
        Me.lbl注意書き.Location = New System.Drawing.Point(26, 71)
        Me.lbl注意書き.Name = "lbl注意書き"
        Me.lbl注意書き.Size = New System.Drawing.Size(317, 24)
        Me.lbl注意書き.TabIndex = 9
        Me.lbl注意書き.Text = "※ 委託手数料計算は、【実績管理・加減算設定】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　「居宅介護支援費設定」" &
    "画面の設定を反映いたします。"
        '
        'd委託手数料
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(382, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl注意書き)
        Me.Controls.Add(Me.chk包括事業所ごと改ページ)
        Me.Controls.Add(Me.GroupCsv)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d委託手数料"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "包括手数料印刷・CSV出力"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupCsv.ResumeLayout(False)
        Me.GroupCsv.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents GroupCsv As GroupBox
    Friend WithEvents rdoCsv As RadioButton
    Friend WithEvents rdoPrint As RadioButton
    Friend WithEvents chk包括事業所ごと改ページ As CheckBox
    Friend WithEvents lbl注意書き As Label
End Class
