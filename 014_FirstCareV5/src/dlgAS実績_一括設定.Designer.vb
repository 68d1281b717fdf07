<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAS実績_一括設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAS実績_一括設定))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnチェックをはずす = New System.Windows.Forms.Button()
        Me.btn最初に戻す = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lbl実績差分 = New System.Windows.Forms.Label()
        Me.lblAS実績 = New System.Windows.Forms.Label()
        Me.lbl確認 = New System.Windows.Forms.Label()
        Me.lblサービス名称 = New System.Windows.Forms.Label()
        Me.lblサービス種類 = New System.Windows.Forms.Label()
        Me.My一覧SelectList1 = New My一覧SelectList()
        Me.lbl見出し = New System.Windows.Forms.Label()
        Me.lbl開始終了時間 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lbl利用者名 = New System.Windows.Forms.Label()
        Me.lbl対象年月日 = New System.Windows.Forms.Label()
        Me.lbl操作説明 = New System.Windows.Forms.Label()
        Me.lbl操作説明2 = New System.Windows.Forms.Label()
        Me.lbl操作説明3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnチェックをはずす_差分有 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(520, 405)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(158, 27)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(6, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(85, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'btnチェックをはずす
        '
        Me.btnチェックをはずす.Location = New System.Drawing.Point(97, 3)
        Me.btnチェックをはずす.Name = "btnチェックをはずす"
        Me.btnチェックをはずす.Size = New System.Drawing.Size(86, 35)
        Me.btnチェックをはずす.TabIndex = 1
        Me.btnチェックをはずす.Text = "チェックをはずす" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(全件)"
        Me.btnチェックをはずす.UseVisualStyleBackColor = True
        '
        'btn最初に戻す
        '
        Me.btn最初に戻す.Location = New System.Drawing.Point(191, 3)
        Me.btn最初に戻す.Name = "btn最初に戻す"
        Me.btn最初に戻す.Size = New System.Drawing.Size(81, 35)
        Me.btn最初に戻す.TabIndex = 2
        Me.btn最初に戻す.Text = "最初に戻す"
        Me.btn最初に戻す.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.lbl実績差分)
        Me.Panel14.Controls.Add(Me.lblAS実績)
        Me.Panel14.Controls.Add(Me.lbl確認)
        Me.Panel14.Controls.Add(Me.lblサービス名称)
        Me.Panel14.Controls.Add(Me.lblサービス種類)
        Me.Panel14.Controls.Add(Me.My一覧SelectList1)
        Me.Panel14.Controls.Add(Me.lbl見出し)
        Me.Panel14.Controls.Add(Me.lbl開始終了時間)
        Me.Panel14.Controls.Add(Me.PictureBox3)
        Me.Panel14.Location = New System.Drawing.Point(10, 58)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(673, 279)
        Me.Panel14.TabIndex = 1
        '
        'lbl実績差分
        '
        Me.lbl実績差分.AutoSize = True
        Me.lbl実績差分.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl実績差分.Location = New System.Drawing.Point(585, 4)
        Me.lbl実績差分.Name = "lbl実績差分"
        Me.lbl実績差分.Size = New System.Drawing.Size(53, 12)
        Me.lbl実績差分.TabIndex = 8
        Me.lbl実績差分.Text = "実績差分"
        '
        'lblAS実績
        '
        Me.lblAS実績.AutoSize = True
        Me.lblAS実績.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblAS実績.Location = New System.Drawing.Point(460, 4)
        Me.lblAS実績.Name = "lblAS実績"
        Me.lblAS実績.Size = New System.Drawing.Size(107, 12)
        Me.lblAS実績.TabIndex = 7
        Me.lblAS実績.Text = "アサインPro訪問実績"
        '
        'lbl確認
        '
        Me.lbl確認.AutoSize = True
        Me.lbl確認.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl確認.Location = New System.Drawing.Point(15, 4)
        Me.lbl確認.Name = "lbl確認"
        Me.lbl確認.Size = New System.Drawing.Size(29, 12)
        Me.lbl確認.TabIndex = 2
        Me.lbl確認.Text = "確認"
        '
        'lblサービス名称
        '
        Me.lblサービス名称.AutoSize = True
        Me.lblサービス名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblサービス名称.Location = New System.Drawing.Point(333, 4)
        Me.lblサービス名称.Name = "lblサービス名称"
        Me.lblサービス名称.Size = New System.Drawing.Size(114, 12)
        Me.lblサービス名称.TabIndex = 6
        Me.lblサービス名称.Text = "介護保険サービス名称"
        '
        'lblサービス種類
        '
        Me.lblサービス種類.AutoSize = True
        Me.lblサービス種類.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblサービス種類.Location = New System.Drawing.Point(245, 4)
        Me.lblサービス種類.Name = "lblサービス種類"
        Me.lblサービス種類.Size = New System.Drawing.Size(66, 12)
        Me.lblサービス種類.TabIndex = 5
        Me.lblサービス種類.Text = "サービス種類"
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
        Me.My一覧SelectList1.Size = New System.Drawing.Size(670, 255)
        Me.My一覧SelectList1.TabIndex = 1
        '
        'lbl見出し
        '
        Me.lbl見出し.AutoSize = True
        Me.lbl見出し.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl見出し.Location = New System.Drawing.Point(50, 4)
        Me.lbl見出し.Name = "lbl見出し"
        Me.lbl見出し.Size = New System.Drawing.Size(53, 12)
        Me.lbl見出し.TabIndex = 3
        Me.lbl見出し.Text = "利用者名"
        '
        'lbl開始終了時間
        '
        Me.lbl開始終了時間.AutoSize = True
        Me.lbl開始終了時間.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl開始終了時間.Location = New System.Drawing.Point(157, 4)
        Me.lbl開始終了時間.Name = "lbl開始終了時間"
        Me.lbl開始終了時間.Size = New System.Drawing.Size(77, 12)
        Me.lbl開始終了時間.TabIndex = 4
        Me.lbl開始終了時間.Text = "開始終了時間"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(671, 19)
        Me.PictureBox3.TabIndex = 182
        Me.PictureBox3.TabStop = False
        '
        'lbl件数
        '
        Me.lbl件数.BackColor = System.Drawing.SystemColors.Control
        Me.lbl件数.Location = New System.Drawing.Point(170, 341)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(469, 12)
        Me.lbl件数.TabIndex = 1
        Me.lbl件数.Text = "1/1 件"
        Me.lbl件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.lbl利用者名)
        Me.Panel13.Controls.Add(Me.lbl対象年月日)
        Me.Panel13.Location = New System.Drawing.Point(10, 11)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(673, 37)
        Me.Panel13.TabIndex = 0
        '
        'lbl利用者名
        '
        Me.lbl利用者名.AutoSize = True
        Me.lbl利用者名.BackColor = System.Drawing.Color.Transparent
        Me.lbl利用者名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl利用者名.ForeColor = System.Drawing.Color.White
        Me.lbl利用者名.Location = New System.Drawing.Point(148, 8)
        Me.lbl利用者名.Name = "lbl利用者名"
        Me.lbl利用者名.Size = New System.Drawing.Size(149, 16)
        Me.lbl利用者名.TabIndex = 1
        Me.lbl利用者名.Text = "利用者名：○○ ○○"
        Me.lbl利用者名.Visible = False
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
        Me.lbl対象年月日.TabIndex = 0
        Me.lbl対象年月日.Text = "平成23年10月11日"
        '
        'lbl操作説明
        '
        Me.lbl操作説明.AutoSize = True
        Me.lbl操作説明.Location = New System.Drawing.Point(13, 341)
        Me.lbl操作説明.Name = "lbl操作説明"
        Me.lbl操作説明.Size = New System.Drawing.Size(468, 12)
        Me.lbl操作説明.TabIndex = 5
        Me.lbl操作説明.Text = "※表示されている「開始終了時間」「サービス種類」「介護保険サービス名称」を実績に反映します。"
        '
        'lbl操作説明2
        '
        Me.lbl操作説明2.AutoSize = True
        Me.lbl操作説明2.Location = New System.Drawing.Point(25, 358)
        Me.lbl操作説明2.Name = "lbl操作説明2"
        Me.lbl操作説明2.Size = New System.Drawing.Size(445, 12)
        Me.lbl操作説明2.TabIndex = 7
        Me.lbl操作説明2.Text = "「アサインPro訪問実績」の時間を実績に反映したい場合は、「編集」ボタンで操作してください。"
        '
        'lbl操作説明3
        '
        Me.lbl操作説明3.AutoSize = True
        Me.lbl操作説明3.Location = New System.Drawing.Point(12, 375)
        Me.lbl操作説明3.Name = "lbl操作説明3"
        Me.lbl操作説明3.Size = New System.Drawing.Size(289, 12)
        Me.lbl操作説明3.TabIndex = 8
        Me.lbl操作説明3.Text = "※表示されていない記録は「編集」ボタンで操作してください。"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnチェックをはずす_差分有, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btn最初に戻す, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnチェックをはずす, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(214, 392)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(283, 41)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'btnチェックをはずす_差分有
        '
        Me.btnチェックをはずす_差分有.Location = New System.Drawing.Point(3, 3)
        Me.btnチェックをはずす_差分有.Name = "btnチェックをはずす_差分有"
        Me.btnチェックをはずす_差分有.Size = New System.Drawing.Size(86, 35)
        Me.btnチェックをはずす_差分有.TabIndex = 0
        Me.btnチェックをはずす_差分有.Text = "チェックをはずす" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(実績差分有)"
        Me.btnチェックをはずす_差分有.UseVisualStyleBackColor = True
        '
        'dlgAS実績_一括設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(695, 443)
        Me.Controls.Add(Me.lbl操作説明3)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.lbl操作説明2)
        Me.Controls.Add(Me.lbl操作説明)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lbl件数)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAS実績_一括設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "【アサインPro実績】 "
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents My一覧SelectList1 As My一覧SelectList
    Friend WithEvents lbl見出し As System.Windows.Forms.Label
    Friend WithEvents lbl開始終了時間 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnチェックをはずす As System.Windows.Forms.Button
    Friend WithEvents btn最初に戻す As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lbl対象年月日 As System.Windows.Forms.Label
    Friend WithEvents lblサービス名称 As System.Windows.Forms.Label
    Friend WithEvents lbl操作説明 As System.Windows.Forms.Label
    Friend WithEvents lbl操作説明2 As System.Windows.Forms.Label
    Friend WithEvents lbl操作説明3 As System.Windows.Forms.Label
    Friend WithEvents lbl利用者名 As System.Windows.Forms.Label
    Friend WithEvents lbl確認 As System.Windows.Forms.Label
    Friend WithEvents lbl実績差分 As System.Windows.Forms.Label
    Friend WithEvents lblAS実績 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnチェックをはずす_差分有 As System.Windows.Forms.Button
End Class
