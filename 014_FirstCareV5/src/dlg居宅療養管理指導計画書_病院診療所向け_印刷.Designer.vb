<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg居宅療養管理指導計画書_病院診療所向け_印刷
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk日常生活自立度説明書 = New System.Windows.Forms.CheckBox()
        Me.chk診療情報提供書 = New System.Windows.Forms.CheckBox()
        Me.chk在宅医療計画書 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.date印刷日 = New FirstCareV5.MyDate()
        Me.cmb利用者 = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmb印刷部数 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk控印刷 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(166, 313)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(253, 27)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk日常生活自立度説明書)
        Me.GroupBox1.Controls.Add(Me.chk診療情報提供書)
        Me.GroupBox1.Controls.Add(Me.chk在宅医療計画書)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 131)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 99)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "印刷対象"
        '
        'chk日常生活自立度説明書
        '
        Me.chk日常生活自立度説明書.AutoSize = True
        Me.chk日常生活自立度説明書.Location = New System.Drawing.Point(16, 23)
        Me.chk日常生活自立度説明書.Name = "chk日常生活自立度説明書"
        Me.chk日常生活自立度説明書.Size = New System.Drawing.Size(156, 16)
        Me.chk日常生活自立度説明書.TabIndex = 5
        Me.chk日常生活自立度説明書.Text = "日常生活自立度の説明書"
        Me.chk日常生活自立度説明書.UseVisualStyleBackColor = True
        '
        'chk診療情報提供書
        '
        Me.chk診療情報提供書.AutoSize = True
        Me.chk診療情報提供書.Location = New System.Drawing.Point(16, 67)
        Me.chk診療情報提供書.Name = "chk診療情報提供書"
        Me.chk診療情報提供書.Size = New System.Drawing.Size(216, 16)
        Me.chk診療情報提供書.TabIndex = 4
        Me.chk診療情報提供書.Text = "診療情報提供書（支援事業所向け）"
        Me.chk診療情報提供書.UseVisualStyleBackColor = True
        '
        'chk在宅医療計画書
        '
        Me.chk在宅医療計画書.AutoSize = True
        Me.chk在宅医療計画書.Location = New System.Drawing.Point(16, 45)
        Me.chk在宅医療計画書.Name = "chk在宅医療計画書"
        Me.chk在宅医療計画書.Size = New System.Drawing.Size(216, 16)
        Me.chk在宅医療計画書.TabIndex = 1
        Me.chk在宅医療計画書.Text = "在宅医療計画書（訪問診療同意書）"
        Me.chk在宅医療計画書.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.date印刷日)
        Me.GroupBox2.Location = New System.Drawing.Point(194, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(178, 47)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "印刷日付"
        Me.GroupBox2.Visible = False
        '
        'date印刷日
        '
        Me.date印刷日._MyIsボタン表示 = True
        Me.date印刷日._My日付 = New Date(CType(0, Long))
        Me.date印刷日.BackColor = System.Drawing.Color.White
        Me.date印刷日.Location = New System.Drawing.Point(32, 19)
        Me.date印刷日.Name = "date印刷日"
        Me.date印刷日.Size = New System.Drawing.Size(126, 19)
        Me.date印刷日.TabIndex = 3
        '
        'cmb利用者
        '
        Me.cmb利用者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb利用者.FormattingEnabled = True
        Me.cmb利用者.Location = New System.Drawing.Point(8, 18)
        Me.cmb利用者.Name = "cmb利用者"
        Me.cmb利用者.Size = New System.Drawing.Size(162, 20)
        Me.cmb利用者.TabIndex = 356
        Me.cmb利用者.Tag = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmb利用者)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 76)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(176, 49)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "利用者氏名"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.Location = New System.Drawing.Point(20, 25)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(105, 20)
        Me.cmb対象年月.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmb対象年月)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(142, 58)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "対象年月"
        '
        'cmb印刷部数
        '
        Me.cmb印刷部数.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb印刷部数.FormattingEnabled = True
        Me.cmb印刷部数.Items.AddRange(New Object() {"1部", "2部", "3部", "4部", "5部", "6部", "7部", "8部", "9部"})
        Me.cmb印刷部数.Location = New System.Drawing.Point(76, 316)
        Me.cmb印刷部数.MaxDropDownItems = 6
        Me.cmb印刷部数.Name = "cmb印刷部数"
        Me.cmb印刷部数.Size = New System.Drawing.Size(61, 20)
        Me.cmb印刷部数.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "印刷部数："
        '
        'chk控印刷
        '
        Me.chk控印刷.AutoSize = True
        Me.chk控印刷.Location = New System.Drawing.Point(25, 275)
        Me.chk控印刷.Name = "chk控印刷"
        Me.chk控印刷.Size = New System.Drawing.Size(264, 16)
        Me.chk控印刷.TabIndex = 18
        Me.chk控印刷.Text = "在宅医療計画書の利用者控・事業者控を印刷"
        Me.chk控印刷.UseVisualStyleBackColor = True
        '
        'dlg居宅療養管理指導計画書_病院診療所向け_印刷
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(431, 352)
        Me.ControlBox = False
        Me.Controls.Add(Me.chk控印刷)
        Me.Controls.Add(Me.cmb印刷部数)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg居宅療養管理指導計画書_病院診療所向け_印刷"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "居宅療養管理指導（病院・診療所）"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb利用者 As System.Windows.Forms.ComboBox
    Friend WithEvents date印刷日 As FirstCareV5.MyDate
    Friend WithEvents chk診療情報提供書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk在宅医療計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb印刷部数 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk控印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents chk日常生活自立度説明書 As System.Windows.Forms.CheckBox

End Class
