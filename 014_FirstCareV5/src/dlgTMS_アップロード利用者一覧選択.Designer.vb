<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTMS_アップロード利用者一覧選択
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTMS_アップロード利用者一覧選択))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btn最初に戻す = New System.Windows.Forms.Button()
        Me.btn全員を選択 = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lbl請求対象外_事由 = New System.Windows.Forms.Label()
        Me.lbl申請区分 = New System.Windows.Forms.Label()
        Me.lbl氏名 = New System.Windows.Forms.Label()
        Me.lbl被保険者番号 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.cmb請求対象年月 = New System.Windows.Forms.ComboBox()
        Me.lbl対象年月日 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.radio個別 = New System.Windows.Forms.RadioButton()
        Me.radio一括 = New System.Windows.Forms.RadioButton()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.22478!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.08934!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.20749!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.05475!))
        Me.TableLayoutPanel1.Controls.Add(Me.btn最初に戻す, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn全員を選択, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(201, 391)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(446, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btn最初に戻す
        '
        Me.btn最初に戻す.Location = New System.Drawing.Point(116, 3)
        Me.btn最初に戻す.Name = "btn最初に戻す"
        Me.btn最初に戻す.Size = New System.Drawing.Size(81, 21)
        Me.btn最初に戻す.TabIndex = 4
        Me.btn最初に戻す.Text = "最初に戻す"
        Me.btn最初に戻す.UseVisualStyleBackColor = True
        '
        'btn全員を選択
        '
        Me.btn全員を選択.Location = New System.Drawing.Point(3, 3)
        Me.btn全員を選択.Name = "btn全員を選択"
        Me.btn全員を選択.Size = New System.Drawing.Size(86, 21)
        Me.btn全員を選択.TabIndex = 1
        Me.btn全員を選択.Text = "チェックをはずす"
        Me.btn全員を選択.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(242, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(99, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "次へ(アップロード)"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(347, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(96, 21)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.lbl請求対象外_事由)
        Me.Panel14.Controls.Add(Me.lbl申請区分)
        Me.Panel14.Controls.Add(Me.My一覧SelectList1)
        Me.Panel14.Controls.Add(Me.lbl氏名)
        Me.Panel14.Controls.Add(Me.lbl被保険者番号)
        Me.Panel14.Controls.Add(Me.PictureBox3)
        Me.Panel14.Location = New System.Drawing.Point(9, 83)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(631, 279)
        Me.Panel14.TabIndex = 196
        '
        'lbl請求対象外_事由
        '
        Me.lbl請求対象外_事由.AutoSize = True
        Me.lbl請求対象外_事由.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl請求対象外_事由.Location = New System.Drawing.Point(303, 4)
        Me.lbl請求対象外_事由.Name = "lbl請求対象外_事由"
        Me.lbl請求対象外_事由.Size = New System.Drawing.Size(99, 12)
        Me.lbl請求対象外_事由.TabIndex = 185
        Me.lbl請求対象外_事由.Text = "請求対象外の事由"
        '
        'lbl申請区分
        '
        Me.lbl申請区分.AutoSize = True
        Me.lbl申請区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl申請区分.Location = New System.Drawing.Point(211, 4)
        Me.lbl申請区分.Name = "lbl申請区分"
        Me.lbl申請区分.Size = New System.Drawing.Size(53, 12)
        Me.lbl申請区分.TabIndex = 184
        Me.lbl申請区分.Text = "申請区分"
        '
        'lbl氏名
        '
        Me.lbl氏名.AutoSize = True
        Me.lbl氏名.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl氏名.Location = New System.Drawing.Point(24, 4)
        Me.lbl氏名.Name = "lbl氏名"
        Me.lbl氏名.Size = New System.Drawing.Size(29, 12)
        Me.lbl氏名.TabIndex = 181
        Me.lbl氏名.Text = "氏名"
        '
        'lbl被保険者番号
        '
        Me.lbl被保険者番号.AutoSize = True
        Me.lbl被保険者番号.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl被保険者番号.Location = New System.Drawing.Point(131, 4)
        Me.lbl被保険者番号.Name = "lbl被保険者番号"
        Me.lbl被保険者番号.Size = New System.Drawing.Size(77, 12)
        Me.lbl被保険者番号.TabIndex = 180
        Me.lbl被保険者番号.Text = "被保険者番号"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(672, 19)
        Me.PictureBox3.TabIndex = 182
        Me.PictureBox3.TabStop = False
        '
        'lbl件数
        '
        Me.lbl件数.BackColor = System.Drawing.SystemColors.Control
        Me.lbl件数.Location = New System.Drawing.Point(7, 367)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(618, 12)
        Me.lbl件数.TabIndex = 1
        Me.lbl件数.Text = "1/1 件"
        Me.lbl件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.cmb請求対象年月)
        Me.Panel13.Controls.Add(Me.lbl対象年月日)
        Me.Panel13.Location = New System.Drawing.Point(10, 11)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(630, 37)
        Me.Panel13.TabIndex = 545
        '
        'cmb請求対象年月
        '
        Me.cmb請求対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb請求対象年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb請求対象年月.FormattingEnabled = True
        Me.cmb請求対象年月.Location = New System.Drawing.Point(84, 3)
        Me.cmb請求対象年月.Name = "cmb請求対象年月"
        Me.cmb請求対象年月.Size = New System.Drawing.Size(153, 27)
        Me.cmb請求対象年月.TabIndex = 517
        '
        'lbl対象年月日
        '
        Me.lbl対象年月日.AutoSize = True
        Me.lbl対象年月日.BackColor = System.Drawing.Color.Transparent
        Me.lbl対象年月日.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl対象年月日.ForeColor = System.Drawing.Color.White
        Me.lbl対象年月日.Location = New System.Drawing.Point(6, 8)
        Me.lbl対象年月日.Name = "lbl対象年月日"
        Me.lbl対象年月日.Size = New System.Drawing.Size(72, 16)
        Me.lbl対象年月日.TabIndex = 515
        Me.lbl対象年月日.Text = "対象年月"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.radio個別)
        Me.Panel3.Controls.Add(Me.radio一括)
        Me.Panel3.Location = New System.Drawing.Point(10, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(112, 23)
        Me.Panel3.TabIndex = 547
        '
        'radio個別
        '
        Me.radio個別.AutoSize = True
        Me.radio個別.ForeColor = System.Drawing.Color.Black
        Me.radio個別.Location = New System.Drawing.Point(56, 4)
        Me.radio個別.Name = "radio個別"
        Me.radio個別.Size = New System.Drawing.Size(47, 16)
        Me.radio個別.TabIndex = 1
        Me.radio個別.TabStop = True
        Me.radio個別.Text = "個別"
        Me.radio個別.UseVisualStyleBackColor = True
        '
        'radio一括
        '
        Me.radio一括.AutoSize = True
        Me.radio一括.ForeColor = System.Drawing.Color.Black
        Me.radio一括.Location = New System.Drawing.Point(3, 4)
        Me.radio一括.Name = "radio一括"
        Me.radio一括.Size = New System.Drawing.Size(47, 16)
        Me.radio一括.TabIndex = 0
        Me.radio一括.TabStop = True
        Me.radio一括.Text = "一括"
        Me.radio一括.UseVisualStyleBackColor = True
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(144, 55)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 548
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1._Button_X = 0
        Me.My一覧SelectList1._CheckBox_X = 0
        Me.My一覧SelectList1._Myチェックボックスを非表示にする = False
        Me.My一覧SelectList1._My行頭Index = -1
        Me.My一覧SelectList1.List = Nothing
        Me.My一覧SelectList1.ListIndex = -1
        Me.My一覧SelectList1.Location = New System.Drawing.Point(1, 20)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.Size = New System.Drawing.Size(628, 255)
        Me.My一覧SelectList1.TabIndex = 183
        '
        'dlgTMS_アップロード利用者一覧選択
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(659, 429)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lbl件数)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTMS_アップロード利用者一覧選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "利用者一覧"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents My一覧SelectList1 As My一覧SelectList
    Friend WithEvents lbl氏名 As System.Windows.Forms.Label
    Friend WithEvents lbl被保険者番号 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btn全員を選択 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents lbl申請区分 As System.Windows.Forms.Label
    Friend WithEvents btn最初に戻す As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lbl対象年月日 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radio個別 As System.Windows.Forms.RadioButton
    Friend WithEvents radio一括 As System.Windows.Forms.RadioButton
    Friend WithEvents MySelectYomi1 As MySelectYomi
    Friend WithEvents cmb請求対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl請求対象外_事由 As System.Windows.Forms.Label

End Class
