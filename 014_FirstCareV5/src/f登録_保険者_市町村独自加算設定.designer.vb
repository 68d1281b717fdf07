<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_保険者_市町村独自加算設定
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
        Me.氏名ラベル = New System.Windows.Forms.Label()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.lbl保険者番号 = New System.Windows.Forms.Label()
        Me.pic氏名 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmb適用開始年月 = New System.Windows.Forms.ComboBox()
        Me.pnl画面切替 = New System.Windows.Forms.Panel()
        Me.btn単価設定画面へ = New FirstCareV5.MyButton()
        Me.btn保険者画面へ = New FirstCareV5.MyButton()
        Me.btn市町村独自加算設定へ = New FirstCareV5.MyButton()
        Me.date適用開始年月 = New FirstCareV5.MyDate()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grp市町村独自加算 = New System.Windows.Forms.GroupBox()
        Me.lbl77 = New System.Windows.Forms.Label()
        Me.chk種類73_市町村独自加算_日割算定無 = New System.Windows.Forms.CheckBox()
        Me.lbl76 = New System.Windows.Forms.Label()
        Me.chk種類76_市町村独自加算_日割算定無 = New System.Windows.Forms.CheckBox()
        Me.chk種類77_市町村独自加算_日割算定無 = New System.Windows.Forms.CheckBox()
        Me.lbl73 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl画面切替.SuspendLayout()
        Me.grp市町村独自加算.SuspendLayout()
        Me.SuspendLayout()
        '
        '氏名ラベル
        '
        Me.氏名ラベル.AutoSize = True
        Me.氏名ラベル.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.氏名ラベル.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.氏名ラベル.Location = New System.Drawing.Point(25, 72)
        Me.氏名ラベル.Name = "氏名ラベル"
        Me.氏名ラベル.Size = New System.Drawing.Size(72, 13)
        Me.氏名ラベル.TabIndex = 122
        Me.氏名ラベル.Text = "保険者名称"
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(738, 45)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Size = New System.Drawing.Size(74, 22)
        Me.btn新規作成.TabIndex = 0
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規"
        Me.btn新規作成.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(898, 45)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 22)
        Me.Button3.TabIndex = 2
        Me.Button3.Tag = "削除"
        Me.Button3.Text = "削除"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(818, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 22)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = "保存"
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.ネームプレート_8_登録
        Me.PictureBox2.Location = New System.Drawing.Point(18, 45)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(712, 57)
        Me.PictureBox2.TabIndex = 105
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1018, 669)
        Me.PictureBox1.TabIndex = 204
        Me.PictureBox1.TabStop = False
        '
        'lbl名称
        '
        Me.lbl名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称.Location = New System.Drawing.Point(114, 69)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(289, 16)
        Me.lbl名称.TabIndex = 207
        Me.lbl名称.Tag = ""
        '
        'lbl保険者番号
        '
        Me.lbl保険者番号.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl保険者番号.Location = New System.Drawing.Point(115, 57)
        Me.lbl保険者番号.Name = "lbl保険者番号"
        Me.lbl保険者番号.Size = New System.Drawing.Size(285, 12)
        Me.lbl保険者番号.TabIndex = 206
        Me.lbl保険者番号.Tag = ""
        '
        'pic氏名
        '
        Me.pic氏名.Image = My.Resources.Resources.名前欄_8各種登録_長
        Me.pic氏名.Location = New System.Drawing.Point(103, 51)
        Me.pic氏名.Name = "pic氏名"
        Me.pic氏名.Size = New System.Drawing.Size(309, 35)
        Me.pic氏名.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic氏名.TabIndex = 205
        Me.pic氏名.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 357
        Me.Label2.Text = "適用開始年月"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(747, 83)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 12)
        Me.Label34.TabIndex = 376
        Me.Label34.Text = "適用開始日"
        '
        'cmb適用開始年月
        '
        Me.cmb適用開始年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb適用開始年月.FormattingEnabled = True
        Me.cmb適用開始年月.Location = New System.Drawing.Point(818, 80)
        Me.cmb適用開始年月.Name = "cmb適用開始年月"
        Me.cmb適用開始年月.Size = New System.Drawing.Size(155, 20)
        Me.cmb適用開始年月.TabIndex = 3
        '
        'pnl画面切替
        '
        Me.pnl画面切替.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnl画面切替.Controls.Add(Me.btn単価設定画面へ)
        Me.pnl画面切替.Controls.Add(Me.btn保険者画面へ)
        Me.pnl画面切替.Controls.Add(Me.btn市町村独自加算設定へ)
        Me.pnl画面切替.Location = New System.Drawing.Point(18, 104)
        Me.pnl画面切替.Name = "pnl画面切替"
        Me.pnl画面切替.Size = New System.Drawing.Size(424, 29)
        Me.pnl画面切替.TabIndex = 4
        '
        'btn単価設定画面へ
        '
        Me.btn単価設定画面へ._MyIs選択中ダブルクリック不可 = True
        Me.btn単価設定画面へ._MyIs選択状態 = False
        Me.btn単価設定画面へ._Myツールチップ = ""
        Me.btn単価設定画面へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn単価設定画面へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._Myボタンタイプ = FCLib.en.ButtonType.標準色
        Me.btn単価設定画面へ._My文字列 = "単価設定"
        Me.btn単価設定画面へ._My文字列フォント = Nothing
        Me.btn単価設定画面へ._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn単価設定画面へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn単価設定画面へ._My無効_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn単価設定画面へ._My通常_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn単価設定画面へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn単価設定画面へ.Enabled = False
        Me.btn単価設定画面へ.Location = New System.Drawing.Point(143, 1)
        Me.btn単価設定画面へ.Name = "btn単価設定画面へ"
        Me.btn単価設定画面へ.Size = New System.Drawing.Size(117, 26)
        Me.btn単価設定画面へ.TabIndex = 2
        '
        'btn保険者画面へ
        '
        Me.btn保険者画面へ._MyIs選択中ダブルクリック不可 = True
        Me.btn保険者画面へ._MyIs選択状態 = False
        Me.btn保険者画面へ._Myツールチップ = ""
        Me.btn保険者画面へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn保険者画面へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保険者画面へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn保険者画面へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn保険者画面へ._Myボタンタイプ = FCLib.en.ButtonType.標準色
        Me.btn保険者画面へ._My文字列 = "保険者情報"
        Me.btn保険者画面へ._My文字列フォント = Nothing
        Me.btn保険者画面へ._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn保険者画面へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn保険者画面へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保険者画面へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn保険者画面へ._My無効_表面色 = System.Drawing.Color.White
        Me.btn保険者画面へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn保険者画面へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保険者画面へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn保険者画面へ._My通常_表面色 = System.Drawing.Color.White
        Me.btn保険者画面へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn保険者画面へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn保険者画面へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn保険者画面へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn保険者画面へ.Enabled = False
        Me.btn保険者画面へ.Location = New System.Drawing.Point(1, 1)
        Me.btn保険者画面へ.Name = "btn保険者画面へ"
        Me.btn保険者画面へ.Size = New System.Drawing.Size(117, 26)
        Me.btn保険者画面へ.TabIndex = 0
        '
        'btn市町村独自加算設定へ
        '
        Me.btn市町村独自加算設定へ._MyIs選択中ダブルクリック不可 = True
        Me.btn市町村独自加算設定へ._MyIs選択状態 = True
        Me.btn市町村独自加算設定へ._Myツールチップ = ""
        Me.btn市町村独自加算設定へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村独自加算設定へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn市町村独自加算設定へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._Myボタンタイプ = FCLib.en.ButtonType.標準色
        Me.btn市町村独自加算設定へ._My文字列 = "市町村独自加算設定"
        Me.btn市町村独自加算設定へ._My文字列フォント = Nothing
        Me.btn市町村独自加算設定へ._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn市町村独自加算設定へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村独自加算設定へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn市町村独自加算設定へ._My無効_表面色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村独自加算設定へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn市町村独自加算設定へ._My通常_表面色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn市町村独自加算設定へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn市町村独自加算設定へ.Location = New System.Drawing.Point(285, 1)
        Me.btn市町村独自加算設定へ.Name = "btn市町村独自加算設定へ"
        Me.btn市町村独自加算設定へ.Size = New System.Drawing.Size(134, 26)
        Me.btn市町村独自加算設定へ.TabIndex = 1
        '
        'date適用開始年月
        '
        Me.date適用開始年月._MyIsReadOnly = False
        Me.date適用開始年月._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date適用開始年月._MyIsボタン表示 = True
        Me.date適用開始年月._My日付 = New Date(0)
        Me.date適用開始年月.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.date適用開始年月.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date適用開始年月.Location = New System.Drawing.Point(216, 161)
        Me.date適用開始年月.Name = "date適用開始年月"
        Me.date適用開始年月.NotChanging = False
        Me.date適用開始年月.Size = New System.Drawing.Size(126, 19)
        Me.date適用開始年月.TabIndex = 5
        Me.date適用開始年月.Tag = "適用開始年月,datetime"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "サービス種類"
        Me.DataGridViewTextBoxColumn1.HeaderText = "サービス種類"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "適用開始年月"
        Me.DataGridViewTextBoxColumn2.HeaderText = "適用開始年月"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 110
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "地域区分"
        Me.DataGridViewTextBoxColumn3.HeaderText = "地域区分"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 110
        '
        'grp市町村独自加算
        '
        Me.grp市町村独自加算.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp市町村独自加算.Controls.Add(Me.lbl77)
        Me.grp市町村独自加算.Controls.Add(Me.chk種類73_市町村独自加算_日割算定無)
        Me.grp市町村独自加算.Controls.Add(Me.lbl76)
        Me.grp市町村独自加算.Controls.Add(Me.chk種類76_市町村独自加算_日割算定無)
        Me.grp市町村独自加算.Controls.Add(Me.chk種類77_市町村独自加算_日割算定無)
        Me.grp市町村独自加算.Controls.Add(Me.lbl73)
        Me.grp市町村独自加算.Location = New System.Drawing.Point(52, 208)
        Me.grp市町村独自加算.Name = "grp市町村独自加算"
        Me.grp市町村独自加算.Size = New System.Drawing.Size(290, 133)
        Me.grp市町村独自加算.TabIndex = 384
        Me.grp市町村独自加算.TabStop = False
        Me.grp市町村独自加算.Text = "市町村独自加算"
        '
        'lbl77
        '
        Me.lbl77.AutoSize = True
        Me.lbl77.Location = New System.Drawing.Point(22, 91)
        Me.lbl77.Name = "lbl77"
        Me.lbl77.Size = New System.Drawing.Size(115, 12)
        Me.lbl77.TabIndex = 398
        Me.lbl77.Text = "77.看護小規模多機能"
        '
        'chk種類73_市町村独自加算_日割算定無
        '
        Me.chk種類73_市町村独自加算_日割算定無.AutoSize = True
        Me.chk種類73_市町村独自加算_日割算定無.Location = New System.Drawing.Point(165, 30)
        Me.chk種類73_市町村独自加算_日割算定無.Name = "chk種類73_市町村独自加算_日割算定無"
        Me.chk種類73_市町村独自加算_日割算定無.Size = New System.Drawing.Size(91, 16)
        Me.chk種類73_市町村独自加算_日割算定無.TabIndex = 395
        Me.chk種類73_市町村独自加算_日割算定無.Tag = "種類_73_日割算定無,varchar,1"
        Me.chk種類73_市町村独自加算_日割算定無.Text = "日割算定なし"
        Me.chk種類73_市町村独自加算_日割算定無.UseVisualStyleBackColor = True
        '
        'lbl76
        '
        Me.lbl76.AutoSize = True
        Me.lbl76.Location = New System.Drawing.Point(22, 61)
        Me.lbl76.Name = "lbl76"
        Me.lbl76.Size = New System.Drawing.Size(121, 12)
        Me.lbl76.TabIndex = 396
        Me.lbl76.Text = "76.定期・随時介護看護"
        '
        'chk種類76_市町村独自加算_日割算定無
        '
        Me.chk種類76_市町村独自加算_日割算定無.AutoSize = True
        Me.chk種類76_市町村独自加算_日割算定無.Location = New System.Drawing.Point(165, 60)
        Me.chk種類76_市町村独自加算_日割算定無.Name = "chk種類76_市町村独自加算_日割算定無"
        Me.chk種類76_市町村独自加算_日割算定無.Size = New System.Drawing.Size(91, 16)
        Me.chk種類76_市町村独自加算_日割算定無.TabIndex = 397
        Me.chk種類76_市町村独自加算_日割算定無.Tag = "種類_76_日割算定無,varchar,1"
        Me.chk種類76_市町村独自加算_日割算定無.Text = "日割算定なし"
        Me.chk種類76_市町村独自加算_日割算定無.UseVisualStyleBackColor = True
        '
        'chk種類77_市町村独自加算_日割算定無
        '
        Me.chk種類77_市町村独自加算_日割算定無.AutoSize = True
        Me.chk種類77_市町村独自加算_日割算定無.Location = New System.Drawing.Point(165, 90)
        Me.chk種類77_市町村独自加算_日割算定無.Name = "chk種類77_市町村独自加算_日割算定無"
        Me.chk種類77_市町村独自加算_日割算定無.Size = New System.Drawing.Size(91, 16)
        Me.chk種類77_市町村独自加算_日割算定無.TabIndex = 399
        Me.chk種類77_市町村独自加算_日割算定無.Tag = "種類_77_日割算定無,varchar,1"
        Me.chk種類77_市町村独自加算_日割算定無.Text = "日割算定なし"
        Me.chk種類77_市町村独自加算_日割算定無.UseVisualStyleBackColor = True
        '
        'lbl73
        '
        Me.lbl73.AutoSize = True
        Me.lbl73.Location = New System.Drawing.Point(22, 31)
        Me.lbl73.Name = "lbl73"
        Me.lbl73.Size = New System.Drawing.Size(91, 12)
        Me.lbl73.TabIndex = 394
        Me.lbl73.Text = "73.小規模多機能"
        '
        'f登録_保険者_市町村独自加算設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 669)
        Me.Controls.Add(Me.grp市町村独自加算)
        Me.Controls.Add(Me.pnl画面切替)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmb適用開始年月)
        Me.Controls.Add(Me.date適用開始年月)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl名称)
        Me.Controls.Add(Me.lbl保険者番号)
        Me.Controls.Add(Me.pic氏名)
        Me.Controls.Add(Me.btn新規作成)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.氏名ラベル)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_保険者_市町村独自加算設定"
        Me.ShowInTaskbar = False
        Me.Text = "f登録_保険者画面"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl画面切替.ResumeLayout(False)
        Me.grp市町村独自加算.ResumeLayout(False)
        Me.grp市町村独自加算.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents 氏名ラベル As System.Windows.Forms.Label
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
    Friend WithEvents lbl保険者番号 As System.Windows.Forms.Label
    Friend WithEvents pic氏名 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents date適用開始年月 As FirstCareV5.MyDate
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmb適用開始年月 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保険者画面へ As FirstCareV5.MyButton
    Friend WithEvents btn市町村独自加算設定へ As FirstCareV5.MyButton
    Friend WithEvents pnl画面切替 As System.Windows.Forms.Panel
    Friend WithEvents btn単価設定画面へ As FirstCareV5.MyButton
    Friend WithEvents grp市町村独自加算 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl77 As Label
    Friend WithEvents chk種類73_市町村独自加算_日割算定無 As CheckBox
    Friend WithEvents lbl76 As Label
    Friend WithEvents chk種類76_市町村独自加算_日割算定無 As CheckBox
    Friend WithEvents chk種類77_市町村独自加算_日割算定無 As CheckBox
    Friend WithEvents lbl73 As Label
End Class
