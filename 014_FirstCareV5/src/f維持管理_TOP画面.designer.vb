<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f維持管理_TOP画面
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chk自動バージョンアップ確認する = New System.Windows.Forms.CheckBox()
        Me.btnリモートメンテナンス = New System.Windows.Forms.Button()
        Me.btnFAX連絡票印刷 = New System.Windows.Forms.Button()
        Me.btnホームページ = New System.Windows.Forms.Button()
        Me.lbl初期インストール日時 = New System.Windows.Forms.Label()
        Me.btn認証番号 = New System.Windows.Forms.Button()
        Me.btnMireTraSetting = New System.Windows.Forms.Button()
        Me.lblバージョンや製品タイプ = New System.Windows.Forms.Label()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.btnファーストケア解約手続き = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btn体験版データクリア = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblヘルプデスク有効期限 = New System.Windows.Forms.Label()
        Me.grpVer移行 = New System.Windows.Forms.GroupBox()
        Me.btnMigrateToFilestream = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnMireTraBackup = New System.Windows.Forms.Button()
        Me.picあずけてねっと文言 = New System.Windows.Forms.PictureBox()
        Me.lblあずけて未設定 = New System.Windows.Forms.Label()
        Me.lnkMigrateToFilestream = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpVer移行.SuspendLayout()
        CType(Me.picあずけてねっと文言, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.維持管理_TOP
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'chk自動バージョンアップ確認する
        '
        Me.chk自動バージョンアップ確認する.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.chk自動バージョンアップ確認する.ForeColor = System.Drawing.Color.Black
        Me.chk自動バージョンアップ確認する.Location = New System.Drawing.Point(15, 33)
        Me.chk自動バージョンアップ確認する.Name = "chk自動バージョンアップ確認する"
        Me.chk自動バージョンアップ確認する.Size = New System.Drawing.Size(287, 16)
        Me.chk自動バージョンアップ確認する.TabIndex = 10
        Me.chk自動バージョンアップ確認する.Text = "ログイン時に最新バージョンの自動ダウンロードを行う。"
        Me.chk自動バージョンアップ確認する.UseVisualStyleBackColor = False
        '
        'btnリモートメンテナンス
        '
        Me.btnリモートメンテナンス.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnリモートメンテナンス.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnリモートメンテナンス.Location = New System.Drawing.Point(291, 22)
        Me.btnリモートメンテナンス.Name = "btnリモートメンテナンス"
        Me.btnリモートメンテナンス.Size = New System.Drawing.Size(168, 26)
        Me.btnリモートメンテナンス.TabIndex = 9
        Me.btnリモートメンテナンス.Text = "遠隔サポートを利用する"
        Me.btnリモートメンテナンス.UseVisualStyleBackColor = True
        '
        'btnFAX連絡票印刷
        '
        Me.btnFAX連絡票印刷.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnFAX連絡票印刷.Location = New System.Drawing.Point(291, 36)
        Me.btnFAX連絡票印刷.Name = "btnFAX連絡票印刷"
        Me.btnFAX連絡票印刷.Size = New System.Drawing.Size(168, 26)
        Me.btnFAX連絡票印刷.TabIndex = 7
        Me.btnFAX連絡票印刷.Text = "ＦＡＸ連絡票を印刷する"
        Me.btnFAX連絡票印刷.UseVisualStyleBackColor = True
        '
        'btnホームページ
        '
        Me.btnホームページ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnホームページ.Location = New System.Drawing.Point(291, 19)
        Me.btnホームページ.Name = "btnホームページ"
        Me.btnホームページ.Size = New System.Drawing.Size(168, 26)
        Me.btnホームページ.TabIndex = 8
        Me.btnホームページ.Text = "ホームページを開く"
        Me.btnホームページ.UseVisualStyleBackColor = True
        '
        'lbl初期インストール日時
        '
        Me.lbl初期インストール日時.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.lbl初期インストール日時.ForeColor = System.Drawing.Color.Black
        Me.lbl初期インストール日時.Location = New System.Drawing.Point(166, 620)
        Me.lbl初期インストール日時.Name = "lbl初期インストール日時"
        Me.lbl初期インストール日時.Size = New System.Drawing.Size(170, 12)
        Me.lbl初期インストール日時.TabIndex = 23
        Me.lbl初期インストール日時.Text = "label2"
        Me.lbl初期インストール日時.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn認証番号
        '
        Me.btn認証番号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn認証番号.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btn認証番号.Location = New System.Drawing.Point(75, 312)
        Me.btn認証番号.Name = "btn認証番号"
        Me.btn認証番号.Size = New System.Drawing.Size(148, 26)
        Me.btn認証番号.TabIndex = 4
        Me.btn認証番号.Text = "認証番号の設定"
        Me.btn認証番号.UseVisualStyleBackColor = True
        '
        'btnMireTraSetting
        '
        Me.btnMireTraSetting.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMireTraSetting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnMireTraSetting.Location = New System.Drawing.Point(75, 373)
        Me.btnMireTraSetting.Name = "btnMireTraSetting"
        Me.btnMireTraSetting.Size = New System.Drawing.Size(148, 26)
        Me.btnMireTraSetting.TabIndex = 5
        Me.btnMireTraSetting.Text = "あずけてねっと設定"
        Me.btnMireTraSetting.UseVisualStyleBackColor = True
        '
        'lblバージョンや製品タイプ
        '
        Me.lblバージョンや製品タイプ.AutoSize = True
        Me.lblバージョンや製品タイプ.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.lblバージョンや製品タイプ.ForeColor = System.Drawing.Color.Black
        Me.lblバージョンや製品タイプ.Location = New System.Drawing.Point(505, 620)
        Me.lblバージョンや製品タイプ.Name = "lblバージョンや製品タイプ"
        Me.lblバージョンや製品タイプ.Size = New System.Drawing.Size(38, 12)
        Me.lblバージョンや製品タイプ.TabIndex = 29
        Me.lblバージョンや製品タイプ.Text = "Label1"
        Me.lblバージョンや製品タイプ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBackup
        '
        Me.btnBackup.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBackup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnBackup.Location = New System.Drawing.Point(78, 175)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(148, 26)
        Me.btnBackup.TabIndex = 2
        Me.btnBackup.Text = "バックアップ"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRestore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnRestore.Location = New System.Drawing.Point(75, 252)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(148, 26)
        Me.btnRestore.TabIndex = 3
        Me.btnRestore.Text = "復旧"
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'btnファーストケア解約手続き
        '
        Me.btnファーストケア解約手続き.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnファーストケア解約手続き.Location = New System.Drawing.Point(754, 102)
        Me.btnファーストケア解約手続き.Name = "btnファーストケア解約手続き"
        Me.btnファーストケア解約手続き.Size = New System.Drawing.Size(191, 26)
        Me.btnファーストケア解約手続き.TabIndex = 1
        Me.btnファーストケア解約手続き.Text = "ファーストケア解約手続き"
        Me.btnファーストケア解約手続き.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnFAX連絡票印刷)
        Me.GroupBox1.Location = New System.Drawing.Point(78, 439)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 72)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(253, 12)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "受付10：00-12：00/13：00-18：00　土日祝祭日除く"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 12)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "TEL：製品版マニュアルに記載　FAX："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "電話＆FAXサポート"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(76, 430)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(355, 12)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "操作に関してご不明な点は下記までお気軽にお問い合わせください。"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.btnホームページ)
        Me.GroupBox2.Location = New System.Drawing.Point(78, 508)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 53)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(158, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 12)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "情報Q&&Aをご覧ください。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 12)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "困ったときは、ユーザーサポート"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 12)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "WEBサポート"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.btnリモートメンテナンス)
        Me.GroupBox3.Location = New System.Drawing.Point(78, 559)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(470, 54)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 12)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "お客様のパソコンと接続します。"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 12)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "遠隔サポート"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.chk自動バージョンアップ確認する)
        Me.GroupBox4.Location = New System.Drawing.Point(553, 439)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(396, 55)
        Me.GroupBox4.TabIndex = 39
        Me.GroupBox4.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(154, 12)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "最新版自動ダウンロードの設定"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(76, 620)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 12)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "インストール日時："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(402, 620)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 12)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "ご利用の製品タイプ："
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.btn体験版データクリア)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Location = New System.Drawing.Point(554, 559)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(396, 54)
        Me.GroupBox5.TabIndex = 42
        Me.GroupBox5.TabStop = False
        '
        'btn体験版データクリア
        '
        Me.btn体験版データクリア.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn体験版データクリア.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btn体験版データクリア.Location = New System.Drawing.Point(225, 22)
        Me.btn体験版データクリア.Name = "btn体験版データクリア"
        Me.btn体験版データクリア.Size = New System.Drawing.Size(165, 26)
        Me.btn体験版データクリア.TabIndex = 14
        Me.btn体験版データクリア.Text = "体験版データをクリアする"
        Me.btn体験版データクリア.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 12)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "体験版データクリア"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(551, 430)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(361, 12)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "ファーストケアを最新版に保つには「自動ダウンロード」をお勧めします。"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(760, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 12)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "保守契約期限："
        '
        'lblヘルプデスク有効期限
        '
        Me.lblヘルプデスク有効期限.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.lblヘルプデスク有効期限.ForeColor = System.Drawing.Color.Black
        Me.lblヘルプデスク有効期限.Location = New System.Drawing.Point(840, 71)
        Me.lblヘルプデスク有効期限.Name = "lblヘルプデスク有効期限"
        Me.lblヘルプデスク有効期限.Size = New System.Drawing.Size(105, 12)
        Me.lblヘルプデスク有効期限.TabIndex = 47
        Me.lblヘルプデスク有効期限.Text = "label2"
        Me.lblヘルプデスク有効期限.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpVer移行
        '
        Me.grpVer移行.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.grpVer移行.Controls.Add(Me.lnkMigrateToFilestream)
        Me.grpVer移行.Controls.Add(Me.btnMigrateToFilestream)
        Me.grpVer移行.Controls.Add(Me.Label1)
        Me.grpVer移行.Location = New System.Drawing.Point(554, 494)
        Me.grpVer移行.Name = "grpVer移行"
        Me.grpVer移行.Size = New System.Drawing.Size(395, 69)
        Me.grpVer移行.TabIndex = 343
        Me.grpVer移行.TabStop = False
        Me.grpVer移行.Visible = False
        '
        'btnMigrateToFilestream
        '
        Me.btnMigrateToFilestream.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMigrateToFilestream.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnMigrateToFilestream.Location = New System.Drawing.Point(164, 15)
        Me.btnMigrateToFilestream.Name = "btnMigrateToFilestream"
        Me.btnMigrateToFilestream.Size = New System.Drawing.Size(225, 26)
        Me.btnMigrateToFilestream.TabIndex = 11
        Me.btnMigrateToFilestream.Text = "データベース（SQLServer）の更新を行う"
        Me.btnMigrateToFilestream.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 12)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "データベースの更新"
        '
        'btnMireTraBackup
        '
        Me.btnMireTraBackup.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMireTraBackup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnMireTraBackup.Location = New System.Drawing.Point(690, 373)
        Me.btnMireTraBackup.Name = "btnMireTraBackup"
        Me.btnMireTraBackup.Size = New System.Drawing.Size(162, 26)
        Me.btnMireTraBackup.TabIndex = 345
        Me.btnMireTraBackup.Text = "あずけてねっと即時送信"
        Me.btnMireTraBackup.UseVisualStyleBackColor = True
        '
        'picあずけてねっと文言
        '
        Me.picあずけてねっと文言.BackColor = System.Drawing.Color.Transparent
        Me.picあずけてねっと文言.Image = My.Resources.Resources.維持管理_TOP_あずけてねっと
        Me.picあずけてねっと文言.Location = New System.Drawing.Point(232, 373)
        Me.picあずけてねっと文言.Name = "picあずけてねっと文言"
        Me.picあずけてねっと文言.Size = New System.Drawing.Size(388, 25)
        Me.picあずけてねっと文言.TabIndex = 346
        Me.picあずけてねっと文言.TabStop = False
        '
        'lblあずけて未設定
        '
        Me.lblあずけて未設定.AutoSize = True
        Me.lblあずけて未設定.BackColor = System.Drawing.Color.LightGray
        Me.lblあずけて未設定.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblあずけて未設定.ForeColor = System.Drawing.Color.Red
        Me.lblあずけて未設定.Location = New System.Drawing.Point(622, 376)
        Me.lblあずけて未設定.Name = "lblあずけて未設定"
        Me.lblあずけて未設定.Padding = New System.Windows.Forms.Padding(4)
        Me.lblあずけて未設定.Size = New System.Drawing.Size(61, 20)
        Me.lblあずけて未設定.TabIndex = 347
        Me.lblあずけて未設定.Text = "【未設定】"
        '
        'lnkMigrateToFilestream
        '
        Me.lnkMigrateToFilestream.AutoSize = True
        Me.lnkMigrateToFilestream.Location = New System.Drawing.Point(12, 47)
        Me.lnkMigrateToFilestream.Name = "lnkMigrateToFilestream"
        Me.lnkMigrateToFilestream.Size = New System.Drawing.Size(229, 12)
        Me.lnkMigrateToFilestream.TabIndex = 44
        Me.lnkMigrateToFilestream.TabStop = True
        Me.lnkMigrateToFilestream.Text = "更新手順のご案内はこちらをクリックしてください。"
        '
        'f維持管理_TOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.lblあずけて未設定)
        Me.Controls.Add(Me.picあずけてねっと文言)
        Me.Controls.Add(Me.btnMireTraBackup)
        Me.Controls.Add(Me.grpVer移行)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblヘルプデスク有効期限)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnファーストケア解約手続き)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.lblバージョンや製品タイプ)
        Me.Controls.Add(Me.btnMireTraSetting)
        Me.Controls.Add(Me.btn認証番号)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.lbl初期インストール日時)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f維持管理_TOP画面"
        Me.ShowInTaskbar = False
        Me.Text = "f維持管理_TOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grpVer移行.ResumeLayout(False)
        Me.grpVer移行.PerformLayout()
        CType(Me.picあずけてねっと文言, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chk自動バージョンアップ確認する As System.Windows.Forms.CheckBox
    Friend WithEvents btnリモートメンテナンス As System.Windows.Forms.Button
    Friend WithEvents btnFAX連絡票印刷 As System.Windows.Forms.Button
    Friend WithEvents btnホームページ As System.Windows.Forms.Button
    Friend WithEvents lbl初期インストール日時 As System.Windows.Forms.Label
    Friend WithEvents btn認証番号 As System.Windows.Forms.Button
    Friend WithEvents btnMireTraSetting As System.Windows.Forms.Button
    Friend WithEvents lblバージョンや製品タイプ As System.Windows.Forms.Label
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnファーストケア解約手続き As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblヘルプデスク有効期限 As System.Windows.Forms.Label
    Friend WithEvents btn体験版データクリア As System.Windows.Forms.Button
    Friend WithEvents grpVer移行 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMireTraBackup As System.Windows.Forms.Button
    Friend WithEvents picあずけてねっと文言 As System.Windows.Forms.PictureBox
    Friend WithEvents lblあずけて未設定 As System.Windows.Forms.Label
    Friend WithEvents btnMigrateToFilestream As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkMigrateToFilestream As System.Windows.Forms.LinkLabel
End Class
