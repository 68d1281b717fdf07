<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg個別_通所系設定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg個別_通所系設定))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnクリア = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.btn続けて課金を登録 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lbl対象年月日 = New System.Windows.Forms.Label()
        Me.lbl出欠席 = New System.Windows.Forms.Label()
        Me.lbl氏名 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chk日常生活上の世話 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.time時間変更_終了時間 = New MyTime()
        Me.time時間変更_開始時間 = New MyTime()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.radio終了_時間指定 = New System.Windows.Forms.RadioButton()
        Me.radio〆 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.radio欠席 = New System.Windows.Forms.RadioButton()
        Me.radioキャンセル = New System.Windows.Forms.RadioButton()
        Me.radio中止 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtメモ = New System.Windows.Forms.TextBox()
        Me.radio終了 = New System.Windows.Forms.RadioButton()
        Me.radio開始 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtおたより = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lbl件数 = New System.Windows.Forms.Label()
        Me.lbl報告者 = New System.Windows.Forms.Label()
        Me.MySelectList1 = New MySelectList()
        Me.lblメモ = New System.Windows.Forms.Label()
        Me.lbl区分 = New System.Windows.Forms.Label()
        Me.lbl記録日時 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MyCombo職員情報1 = New MyCombo職員情報_検索()
        Me.time記録日時 = New MyTime()
        Me.date記録日時 = New MyDate()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grp関連情報への登録 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chk注意事項にも反映 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chk連絡メールで通知 = New System.Windows.Forms.CheckBox()
        Me.cmb連絡メール_グループ = New System.Windows.Forms.ComboBox()
        Me.txt内容 = New System.Windows.Forms.TextBox()
        Me.btnサービス開始終了入力内容複写 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnおたより削除 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grp関連情報への登録.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.17467!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 59.82533!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnクリア, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn続けて課金を登録, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btn削除, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 601)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(494, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnクリア
        '
        Me.btnクリア.Location = New System.Drawing.Point(3, 3)
        Me.btnクリア.Name = "btnクリア"
        Me.btnクリア.Size = New System.Drawing.Size(69, 21)
        Me.btnクリア.TabIndex = 546
        Me.btnクリア.Text = "クリア"
        Me.btnクリア.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(416, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "閉じる"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(329, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "登録"
        '
        'btn続けて課金を登録
        '
        Me.btn続けて課金を登録.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn続けて課金を登録.Location = New System.Drawing.Point(177, 3)
        Me.btn続けて課金を登録.Name = "btn続けて課金を登録"
        Me.btn続けて課金を登録.Size = New System.Drawing.Size(141, 21)
        Me.btn続けて課金を登録.TabIndex = 548
        Me.btn続けて課金を登録.Text = "続けて○○サービスを登録"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(78, 3)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(69, 21)
        Me.btn削除.TabIndex = 547
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.lbl対象年月日)
        Me.Panel13.Controls.Add(Me.lbl出欠席)
        Me.Panel13.Controls.Add(Me.lbl氏名)
        Me.Panel13.Location = New System.Drawing.Point(11, 10)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(495, 37)
        Me.Panel13.TabIndex = 543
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
        'lbl出欠席
        '
        Me.lbl出欠席.AutoSize = True
        Me.lbl出欠席.BackColor = System.Drawing.Color.Transparent
        Me.lbl出欠席.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl出欠席.ForeColor = System.Drawing.Color.White
        Me.lbl出欠席.Location = New System.Drawing.Point(410, 8)
        Me.lbl出欠席.Name = "lbl出欠席"
        Me.lbl出欠席.Size = New System.Drawing.Size(70, 16)
        Me.lbl出欠席.TabIndex = 514
        Me.lbl出欠席.Text = "キャンセル"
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
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.chk日常生活上の世話)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.time時間変更_終了時間)
        Me.Panel1.Controls.Add(Me.time時間変更_開始時間)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.radio終了_時間指定)
        Me.Panel1.Controls.Add(Me.radio〆)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.radio欠席)
        Me.Panel1.Controls.Add(Me.radioキャンセル)
        Me.Panel1.Controls.Add(Me.radio中止)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtメモ)
        Me.Panel1.Controls.Add(Me.radio終了)
        Me.Panel1.Controls.Add(Me.radio開始)
        Me.Panel1.Location = New System.Drawing.Point(11, 184)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(493, 97)
        Me.Panel1.TabIndex = 544
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(376, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 12)
        Me.Label5.TabIndex = 549
        Me.Label5.Text = "(９時間以上の算定)"
        '
        'chk日常生活上の世話
        '
        Me.chk日常生活上の世話.AutoSize = True
        Me.chk日常生活上の世話.Location = New System.Drawing.Point(359, 29)
        Me.chk日常生活上の世話.Name = "chk日常生活上の世話"
        Me.chk日常生活上の世話.Size = New System.Drawing.Size(118, 16)
        Me.chk日常生活上の世話.TabIndex = 397
        Me.chk日常生活上の世話.Text = "日常生活上の世話" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chk日常生活上の世話.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(399, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 212
        Me.Label4.Text = "～"
        '
        'time時間変更_終了時間
        '
        Me.time時間変更_終了時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time時間変更_終了時間.Location = New System.Drawing.Point(418, 6)
        Me.time時間変更_終了時間.Name = "time時間変更_終了時間"
        Me.time時間変更_終了時間.Size = New System.Drawing.Size(38, 19)
        Me.time時間変更_終了時間.TabIndex = 211
        '
        'time時間変更_開始時間
        '
        Me.time時間変更_開始時間.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.time時間変更_開始時間.Location = New System.Drawing.Point(357, 6)
        Me.time時間変更_開始時間.Name = "time時間変更_開始時間"
        Me.time時間変更_開始時間.Size = New System.Drawing.Size(38, 19)
        Me.time時間変更_開始時間.TabIndex = 210
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(277, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 12)
        Me.Label2.TabIndex = 209
        Me.Label2.Text = "(時間変更あり　　　　　　　　　　　　　　)"
        '
        'radio終了_時間指定
        '
        Me.radio終了_時間指定.AutoSize = True
        Me.radio終了_時間指定.Location = New System.Drawing.Point(234, 8)
        Me.radio終了_時間指定.Name = "radio終了_時間指定"
        Me.radio終了_時間指定.Size = New System.Drawing.Size(47, 16)
        Me.radio終了_時間指定.TabIndex = 208
        Me.radio終了_時間指定.TabStop = True
        Me.radio終了_時間指定.Text = "終了"
        Me.radio終了_時間指定.UseVisualStyleBackColor = True
        '
        'radio〆
        '
        Me.radio〆.AutoSize = True
        Me.radio〆.Location = New System.Drawing.Point(78, 51)
        Me.radio〆.Name = "radio〆"
        Me.radio〆.Size = New System.Drawing.Size(35, 16)
        Me.radio〆.TabIndex = 207
        Me.radio〆.TabStop = True
        Me.radio〆.Text = "〆"
        Me.radio〆.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 206
        Me.Label6.Text = "区分："
        '
        'radio欠席
        '
        Me.radio欠席.AutoSize = True
        Me.radio欠席.Location = New System.Drawing.Point(234, 30)
        Me.radio欠席.Name = "radio欠席"
        Me.radio欠席.Size = New System.Drawing.Size(47, 16)
        Me.radio欠席.TabIndex = 205
        Me.radio欠席.TabStop = True
        Me.radio欠席.Text = "欠席"
        Me.radio欠席.UseVisualStyleBackColor = True
        '
        'radioキャンセル
        '
        Me.radioキャンセル.AutoSize = True
        Me.radioキャンセル.Location = New System.Drawing.Point(148, 30)
        Me.radioキャンセル.Name = "radioキャンセル"
        Me.radioキャンセル.Size = New System.Drawing.Size(70, 16)
        Me.radioキャンセル.TabIndex = 204
        Me.radioキャンセル.TabStop = True
        Me.radioキャンセル.Text = "キャンセル"
        Me.radioキャンセル.UseVisualStyleBackColor = True
        '
        'radio中止
        '
        Me.radio中止.AutoSize = True
        Me.radio中止.Location = New System.Drawing.Point(78, 30)
        Me.radio中止.Name = "radio中止"
        Me.radio中止.Size = New System.Drawing.Size(47, 16)
        Me.radio中止.TabIndex = 203
        Me.radio中止.TabStop = True
        Me.radio中止.Text = "中止"
        Me.radio中止.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 12)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "メモ："
        '
        'txtメモ
        '
        Me.txtメモ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメモ.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtメモ.Location = New System.Drawing.Point(78, 71)
        Me.txtメモ.MaxLength = 30
        Me.txtメモ.Name = "txtメモ"
        Me.txtメモ.Size = New System.Drawing.Size(371, 19)
        Me.txtメモ.TabIndex = 199
        '
        'radio終了
        '
        Me.radio終了.AutoSize = True
        Me.radio終了.Location = New System.Drawing.Point(148, 8)
        Me.radio終了.Name = "radio終了"
        Me.radio終了.Size = New System.Drawing.Size(47, 16)
        Me.radio終了.TabIndex = 1
        Me.radio終了.TabStop = True
        Me.radio終了.Text = "終了"
        Me.radio終了.UseVisualStyleBackColor = True
        '
        'radio開始
        '
        Me.radio開始.AutoSize = True
        Me.radio開始.Location = New System.Drawing.Point(78, 8)
        Me.radio開始.Name = "radio開始"
        Me.radio開始.Size = New System.Drawing.Size(47, 16)
        Me.radio開始.TabIndex = 0
        Me.radio開始.TabStop = True
        Me.radio開始.Text = "開始"
        Me.radio開始.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "お便り："
        '
        'txtおたより
        '
        Me.txtおたより.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtおたより.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtおたより.Location = New System.Drawing.Point(76, 4)
        Me.txtおたより.Multiline = True
        Me.txtおたより.Name = "txtおたより"
        Me.txtおたより.Size = New System.Drawing.Size(371, 57)
        Me.txtおたより.TabIndex = 199
        Me.txtおたより.Text = "１２３４５６７８９あ１２３４５６７８９い１２３４５６７８９うZ１２３４５６７８９え１２３４５６７８９お１２３４５６７８９あ１" & _
            "２３４５６７８９い１２３４５６７８９う１２３４５６７８９え１２３４５６７８９お"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.lbl件数)
        Me.Panel14.Controls.Add(Me.lbl報告者)
        Me.Panel14.Controls.Add(Me.MySelectList1)
        Me.Panel14.Controls.Add(Me.lblメモ)
        Me.Panel14.Controls.Add(Me.lbl区分)
        Me.Panel14.Controls.Add(Me.lbl記録日時)
        Me.Panel14.Controls.Add(Me.PictureBox3)
        Me.Panel14.Location = New System.Drawing.Point(11, 104)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(495, 73)
        Me.Panel14.TabIndex = 545
        '
        'lbl件数
        '
        Me.lbl件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl件数.Location = New System.Drawing.Point(399, 5)
        Me.lbl件数.Name = "lbl件数"
        Me.lbl件数.Size = New System.Drawing.Size(81, 12)
        Me.lbl件数.TabIndex = 187
        Me.lbl件数.Text = "XX件"
        Me.lbl件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl報告者
        '
        Me.lbl報告者.AutoSize = True
        Me.lbl報告者.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl報告者.Location = New System.Drawing.Point(196, 5)
        Me.lbl報告者.Name = "lbl報告者"
        Me.lbl報告者.Size = New System.Drawing.Size(41, 12)
        Me.lbl報告者.TabIndex = 186
        Me.lbl報告者.Text = "報告者"
        '
        'MySelectList1
        '
        Me.MySelectList1._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.MySelectList1._Myフォーカス_左上枠色 = System.Drawing.Color.White
        Me.MySelectList1._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MySelectList1._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.MySelectList1._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.MySelectList1._My無効_左上枠色 = System.Drawing.Color.White
        Me.MySelectList1._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MySelectList1._My無効_表面色 = System.Drawing.Color.White
        Me.MySelectList1._My行の高さ = 17
        Me.MySelectList1._My行間 = 0
        Me.MySelectList1._My行頭Index = -1
        Me.MySelectList1._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.MySelectList1._My通常_左上枠色 = System.Drawing.Color.White
        Me.MySelectList1._My通常_文字色 = System.Drawing.Color.Black
        Me.MySelectList1._My通常_表面色 = System.Drawing.Color.White
        Me.MySelectList1._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MySelectList1._My選択中_左上枠色 = System.Drawing.Color.Black
        Me.MySelectList1._My選択中_文字色 = System.Drawing.Color.White
        Me.MySelectList1._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.MySelectList1.ListIndex = -1
        Me.MySelectList1.Location = New System.Drawing.Point(-1, 20)
        Me.MySelectList1.Name = "MySelectList1"
        Me.MySelectList1.Size = New System.Drawing.Size(494, 52)
        Me.MySelectList1.TabIndex = 185
        '
        'lblメモ
        '
        Me.lblメモ.AutoSize = True
        Me.lblメモ.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblメモ.Location = New System.Drawing.Point(246, 5)
        Me.lblメモ.Name = "lblメモ"
        Me.lblメモ.Size = New System.Drawing.Size(22, 12)
        Me.lblメモ.TabIndex = 184
        Me.lblメモ.Text = "メモ"
        '
        'lbl区分
        '
        Me.lbl区分.AutoSize = True
        Me.lbl区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl区分.Location = New System.Drawing.Point(13, 5)
        Me.lbl区分.Name = "lbl区分"
        Me.lbl区分.Size = New System.Drawing.Size(29, 12)
        Me.lbl区分.TabIndex = 181
        Me.lbl区分.Text = "区分"
        '
        'lbl記録日時
        '
        Me.lbl記録日時.AutoSize = True
        Me.lbl記録日時.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lbl記録日時.Location = New System.Drawing.Point(83, 5)
        Me.lbl記録日時.Name = "lbl記録日時"
        Me.lbl記録日時.Size = New System.Drawing.Size(53, 12)
        Me.lbl記録日時.TabIndex = 180
        Me.lbl記録日時.Text = "記録日時"
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(491, 19)
        Me.PictureBox3.TabIndex = 182
        Me.PictureBox3.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.MyCombo職員情報1)
        Me.GroupBox2.Controls.Add(Me.time記録日時)
        Me.GroupBox2.Controls.Add(Me.date記録日時)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 53)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(495, 44)
        Me.GroupBox2.TabIndex = 546
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "記録日時"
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
        Me.MyCombo職員情報1.Location = New System.Drawing.Point(354, 14)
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
        Me.Label26.Location = New System.Drawing.Point(294, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 12)
        Me.Label26.TabIndex = 391
        Me.Label26.Text = "報告者名"
        '
        'grp関連情報への登録
        '
        Me.grp関連情報への登録.Controls.Add(Me.Panel3)
        Me.grp関連情報への登録.Location = New System.Drawing.Point(11, 365)
        Me.grp関連情報への登録.Name = "grp関連情報への登録"
        Me.grp関連情報への登録.Size = New System.Drawing.Size(493, 227)
        Me.grp関連情報への登録.TabIndex = 547
        Me.grp関連情報への登録.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.chk注意事項にも反映)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.txt内容)
        Me.Panel3.Controls.Add(Me.btnサービス開始終了入力内容複写)
        Me.Panel3.Location = New System.Drawing.Point(11, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(471, 202)
        Me.Panel3.TabIndex = 396
        '
        'chk注意事項にも反映
        '
        Me.chk注意事項にも反映.AutoSize = True
        Me.chk注意事項にも反映.Location = New System.Drawing.Point(8, 1)
        Me.chk注意事項にも反映.Name = "chk注意事項にも反映"
        Me.chk注意事項にも反映.Size = New System.Drawing.Size(310, 16)
        Me.chk注意事項にも反映.TabIndex = 396
        Me.chk注意事項にも反映.Text = "保存時に「注意事項」に追加する（分類：ｻｰﾋﾞｽ開始・終了）"
        Me.chk注意事項にも反映.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.chk連絡メールで通知)
        Me.Panel2.Controls.Add(Me.cmb連絡メール_グループ)
        Me.Panel2.Location = New System.Drawing.Point(3, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(388, 48)
        Me.Panel2.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(26, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 12)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "送信先の職員グループ："
        '
        'chk連絡メールで通知
        '
        Me.chk連絡メールで通知.AutoSize = True
        Me.chk連絡メールで通知.Location = New System.Drawing.Point(5, 3)
        Me.chk連絡メールで通知.Name = "chk連絡メールで通知"
        Me.chk連絡メールで通知.Size = New System.Drawing.Size(325, 16)
        Me.chk連絡メールで通知.TabIndex = 9
        Me.chk連絡メールで通知.Text = "保存時に「連絡メール」を送信する（タイトル：ｻｰﾋﾞｽ開始・終了）"
        Me.chk連絡メールで通知.UseVisualStyleBackColor = True
        '
        'cmb連絡メール_グループ
        '
        Me.cmb連絡メール_グループ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb連絡メール_グループ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb連絡メール_グループ.FormattingEnabled = True
        Me.cmb連絡メール_グループ.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb連絡メール_グループ.Location = New System.Drawing.Point(151, 21)
        Me.cmb連絡メール_グループ.MaxLength = 3
        Me.cmb連絡メール_グループ.Name = "cmb連絡メール_グループ"
        Me.cmb連絡メール_グループ.Size = New System.Drawing.Size(182, 23)
        Me.cmb連絡メール_グループ.TabIndex = 10
        '
        'txt内容
        '
        Me.txt内容.AcceptsReturn = True
        Me.txt内容.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt内容.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt内容.Location = New System.Drawing.Point(31, 95)
        Me.txt内容.MaxLength = 400
        Me.txt内容.Multiline = True
        Me.txt内容.Name = "txt内容"
        Me.txt内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt内容.Size = New System.Drawing.Size(360, 93)
        Me.txt内容.TabIndex = 386
        '
        'btnサービス開始終了入力内容複写
        '
        Me.btnサービス開始終了入力内容複写.Location = New System.Drawing.Point(31, 67)
        Me.btnサービス開始終了入力内容複写.Name = "btnサービス開始終了入力内容複写"
        Me.btnサービス開始終了入力内容複写.Size = New System.Drawing.Size(168, 22)
        Me.btnサービス開始終了入力内容複写.TabIndex = 392
        Me.btnサービス開始終了入力内容複写.Text = "入力内容を複写"
        Me.btnサービス開始終了入力内容複写.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.btnおたより削除)
        Me.Panel4.Controls.Add(Me.txtおたより)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(13, 289)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(491, 70)
        Me.Panel4.TabIndex = 548
        '
        'btnおたより削除
        '
        Me.btnおたより削除.Location = New System.Drawing.Point(17, 40)
        Me.btnおたより削除.Name = "btnおたより削除"
        Me.btnおたより削除.Size = New System.Drawing.Size(46, 21)
        Me.btnおたより削除.TabIndex = 548
        Me.btnおたより削除.Text = "削除"
        Me.btnおたより削除.UseVisualStyleBackColor = True
        '
        'dlg個別_通所系設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(518, 639)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.grp関連情報への登録)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg個別_通所系設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "個別設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grp関連情報への登録.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lbl氏名 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtおたより As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtメモ As System.Windows.Forms.TextBox
    Friend WithEvents radio終了 As System.Windows.Forms.RadioButton
    Friend WithEvents radio開始 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents lblメモ As System.Windows.Forms.Label
    Friend WithEvents lbl区分 As System.Windows.Forms.Label
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnクリア As System.Windows.Forms.Button
    Friend WithEvents MySelectList1 As MySelectList
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents radio欠席 As System.Windows.Forms.RadioButton
    Friend WithEvents radioキャンセル As System.Windows.Forms.RadioButton
    Friend WithEvents radio中止 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl出欠席 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MyCombo職員情報1 As MyCombo職員情報_検索
    Friend WithEvents time記録日時 As MyTime
    Friend WithEvents date記録日時 As MyDate
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grp関連情報への登録 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chk注意事項にも反映 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chk連絡メールで通知 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb連絡メール_グループ As System.Windows.Forms.ComboBox
    Friend WithEvents txt内容 As System.Windows.Forms.TextBox
    Friend WithEvents btnサービス開始終了入力内容複写 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents lbl報告者 As System.Windows.Forms.Label
    Friend WithEvents radio〆 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents time時間変更_終了時間 As MyTime
    Friend WithEvents time時間変更_開始時間 As MyTime
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radio終了_時間指定 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk日常生活上の世話 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl対象年月日 As System.Windows.Forms.Label
    Friend WithEvents btn続けて課金を登録 As System.Windows.Forms.Button
    Friend WithEvents btnおたより削除 As System.Windows.Forms.Button
End Class
