<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f維持管理_ログインユーザー設定画面
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl姓 = New System.Windows.Forms.Label()
        Me.lbl名 = New System.Windows.Forms.Label()
        Me.lbl姓_かな = New System.Windows.Forms.Label()
        Me.lbl名_かな = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.Tab権限 = New System.Windows.Forms.TabPage()
        Me.Tab利用状況 = New System.Windows.Forms.TabPage()
        Me.lbl_パスワード = New System.Windows.Forms.Label()
        Me.txtパスワード = New System.Windows.Forms.TextBox()
        Me.chkAdmin = New System.Windows.Forms.CheckBox()
        Me.lblサービス43 = New System.Windows.Forms.Label()
        Me.lblサービス11 = New System.Windows.Forms.Label()
        Me.lblサービス12 = New System.Windows.Forms.Label()
        Me.lblサービス13 = New System.Windows.Forms.Label()
        Me.lblサービス14 = New System.Windows.Forms.Label()
        Me.lblサービス15 = New System.Windows.Forms.Label()
        Me.lblサービス78 = New System.Windows.Forms.Label()
        Me.lblサービス16 = New System.Windows.Forms.Label()
        Me.lblサービス17 = New System.Windows.Forms.Label()
        Me.lblサービス71 = New System.Windows.Forms.Label()
        Me.lblサービス72 = New System.Windows.Forms.Label()
        Me.lblサービス73 = New System.Windows.Forms.Label()
        Me.lblサービス31 = New System.Windows.Forms.Label()
        Me.lblサービス76 = New System.Windows.Forms.Label()
        Me.lblサービス77 = New System.Windows.Forms.Label()
        Me.grp機能毎の利用権限 = New System.Windows.Forms.GroupBox()
        Me.chk居宅介護支援版 = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハ = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk地域通所 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk福祉用具 = New System.Windows.Forms.CheckBox()
        Me.chk夜間訪問 = New System.Windows.Forms.CheckBox()
        Me.chk認知通所 = New System.Windows.Forms.CheckBox()
        Me.chk小規模多 = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回随時訪問介護看護 = New System.Windows.Forms.CheckBox()
        Me.chk複合型サービス = New System.Windows.Forms.CheckBox()
        Me.chk療養指導 = New System.Windows.Forms.CheckBox()
        Me.chk利用者情報機能 = New System.Windows.Forms.CheckBox()
        Me.chk各種登録機能 = New System.Windows.Forms.CheckBox()
        Me.chk職員情報機能 = New System.Windows.Forms.CheckBox()
        Me.chkHelper_Admin = New System.Windows.Forms.CheckBox()
        Me.chk統計情報_利用者情報 = New System.Windows.Forms.CheckBox()
        Me.chk統計情報_アセスメント = New System.Windows.Forms.CheckBox()
        Me.chk統計情報_スケジュール実績 = New System.Windows.Forms.CheckBox()
        Me.chk統計情報_各種登録情報 = New System.Windows.Forms.CheckBox()
        Me.chk設定現況_サービス計画 = New System.Windows.Forms.CheckBox()
        Me.chk設定現況_月間スケジュール = New System.Windows.Forms.CheckBox()
        Me.chk設定現況_スケジュール実績 = New System.Windows.Forms.CheckBox()
        Me.chk推移グラフ_利用者別 = New System.Windows.Forms.CheckBox()
        Me.chk推移グラフ_事業者別 = New System.Windows.Forms.CheckBox()
        Me.chk推移グラフ_自社実績推移 = New System.Windows.Forms.CheckBox()
        Me.chkMCS連携 = New System.Windows.Forms.CheckBox()
        Me.chk加減算設定 = New System.Windows.Forms.CheckBox()
        Me.chkマスタ管理 = New System.Windows.Forms.CheckBox()
        Me.chk高齢者専用住宅版 = New System.Windows.Forms.CheckBox()
        Me.chk居住者情報 = New System.Windows.Forms.CheckBox()
        Me.chk入居状況管理 = New System.Windows.Forms.CheckBox()
        Me.chk健康管理 = New System.Windows.Forms.CheckBox()
        Me.chk利用管理 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.chkお薬手帳 = New System.Windows.Forms.CheckBox()
        Me.chkアサインProデータ連携 = New System.Windows.Forms.CheckBox()
        Me.chkFCP連携先管理 = New System.Windows.Forms.CheckBox()
        Me.grp請求処理機能 = New System.Windows.Forms.GroupBox()
        Me.chk医療保険請求 = New System.Windows.Forms.CheckBox()
        Me.chk利用者請求 = New System.Windows.Forms.CheckBox()
        Me.chk売掛入金管理 = New System.Windows.Forms.CheckBox()
        Me.chk売上データ出力 = New System.Windows.Forms.CheckBox()
        Me.dgv事業所請求権限 = New System.Windows.Forms.DataGridView()
        Me.col事業所番号 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colサービス種類 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col請求処理請求 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col請求処理FC伝送 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.grp日誌の閲覧 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.lblログイン数 = New System.Windows.Forms.Label()
        Me.btn選択行のPCを削除 = New FirstCareV5.MyButton()
        Me.MyGradSelectList1 = New FirstCareV5.MyGradSelectList()
        Me.SuspendLayout()
        '
        'lbl姓
        '
        Me.lbl姓.Location = New System.Drawing.Point(10, 10)
        Me.lbl姓.Size = New System.Drawing.Size(120, 23)
        Me.lbl姓.Name = "lbl姓"
        Me.lbl姓.Text = ""
        Me.lbl姓.AutoSize = True
        Me.Controls.Add(Me.lbl姓)
        '
        'lbl名
        '
        Me.lbl名.Location = New System.Drawing.Point(140, 10)
        Me.lbl名.Size = New System.Drawing.Size(120, 23)
        Me.lbl名.Name = "lbl名"
        Me.lbl名.Text = ""
        Me.lbl名.AutoSize = True
        Me.Controls.Add(Me.lbl名)
        '
        'lbl姓_かな
        '
        Me.lbl姓_かな.Location = New System.Drawing.Point(270, 10)
        Me.lbl姓_かな.Size = New System.Drawing.Size(120, 23)
        Me.lbl姓_かな.Name = "lbl姓_かな"
        Me.lbl姓_かな.Text = ""
        Me.lbl姓_かな.AutoSize = True
        Me.Controls.Add(Me.lbl姓_かな)
        '
        'lbl名_かな
        '
        Me.lbl名_かな.Location = New System.Drawing.Point(400, 10)
        Me.lbl名_かな.Size = New System.Drawing.Size(120, 23)
        Me.lbl名_かな.Name = "lbl名_かな"
        Me.lbl名_かな.Text = ""
        Me.lbl名_かな.AutoSize = True
        Me.Controls.Add(Me.lbl名_かな)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(530, 10)
        Me.btn保存.Size = New System.Drawing.Size(120, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'TabMain
        '
        Me.TabMain.Location = New System.Drawing.Point(10, 40)
        Me.TabMain.Size = New System.Drawing.Size(980, 630)
        Me.TabMain.Name = "TabMain"
        Me.Controls.Add(Me.TabMain)
        '
        'Tab権限
        '
        Me.Tab権限.Name = "Tab権限"
        Me.Tab権限.Text = "利用権限"
        Me.Tab権限.AutoScroll = True
        Me.TabMain.TabPages.Add(Me.Tab権限)
        '
        'Tab利用状況
        '
        Me.Tab利用状況.Name = "Tab利用状況"
        Me.Tab利用状況.Text = "利用状況"
        Me.Tab利用状況.AutoScroll = True
        Me.TabMain.TabPages.Add(Me.Tab利用状況)
        '
        'lbl_パスワード
        '
        Me.lbl_パスワード.Location = New System.Drawing.Point(10, 22)
        Me.lbl_パスワード.Size = New System.Drawing.Size(120, 23)
        Me.lbl_パスワード.Name = "lbl_パスワード"
        Me.lbl_パスワード.Text = "パスワード"
        Me.lbl_パスワード.AutoSize = True
        Me.Tab権限.Controls.Add(Me.lbl_パスワード)
        '
        'txtパスワード
        '
        Me.txtパスワード.Location = New System.Drawing.Point(140, 22)
        Me.txtパスワード.Size = New System.Drawing.Size(120, 23)
        Me.txtパスワード.Name = "txtパスワード"
        Me.txtパスワード.Tag = "パスワード,varchar,20"
        Me.txtパスワード.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Tab権限.Controls.Add(Me.txtパスワード)
        '
        'chkAdmin
        '
        Me.chkAdmin.Location = New System.Drawing.Point(270, 22)
        Me.chkAdmin.Size = New System.Drawing.Size(120, 23)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Tag = "権限_Admin,varchar,1"
        Me.chkAdmin.Text = "Admin"
        Me.chkAdmin.UseVisualStyleBackColor = True
        Me.Tab権限.Controls.Add(Me.chkAdmin)
        '
        'lblサービス43
        '
        Me.lblサービス43.Location = New System.Drawing.Point(400, 22)
        Me.lblサービス43.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス43.Name = "lblサービス43"
        Me.lblサービス43.Text = "43"
        Me.Tab権限.Controls.Add(Me.lblサービス43)
        '
        'lblサービス11
        '
        Me.lblサービス11.Location = New System.Drawing.Point(438, 22)
        Me.lblサービス11.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス11.Name = "lblサービス11"
        Me.lblサービス11.Text = "11"
        Me.Tab権限.Controls.Add(Me.lblサービス11)
        '
        'lblサービス12
        '
        Me.lblサービス12.Location = New System.Drawing.Point(476, 22)
        Me.lblサービス12.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス12.Name = "lblサービス12"
        Me.lblサービス12.Text = "12"
        Me.Tab権限.Controls.Add(Me.lblサービス12)
        '
        'lblサービス13
        '
        Me.lblサービス13.Location = New System.Drawing.Point(514, 22)
        Me.lblサービス13.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス13.Name = "lblサービス13"
        Me.lblサービス13.Text = "13"
        Me.Tab権限.Controls.Add(Me.lblサービス13)
        '
        'lblサービス14
        '
        Me.lblサービス14.Location = New System.Drawing.Point(552, 22)
        Me.lblサービス14.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス14.Name = "lblサービス14"
        Me.lblサービス14.Text = "14"
        Me.Tab権限.Controls.Add(Me.lblサービス14)
        '
        'lblサービス15
        '
        Me.lblサービス15.Location = New System.Drawing.Point(590, 22)
        Me.lblサービス15.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス15.Name = "lblサービス15"
        Me.lblサービス15.Text = "15"
        Me.Tab権限.Controls.Add(Me.lblサービス15)
        '
        'lblサービス78
        '
        Me.lblサービス78.Location = New System.Drawing.Point(628, 22)
        Me.lblサービス78.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス78.Name = "lblサービス78"
        Me.lblサービス78.Text = "78"
        Me.Tab権限.Controls.Add(Me.lblサービス78)
        '
        'lblサービス16
        '
        Me.lblサービス16.Location = New System.Drawing.Point(666, 22)
        Me.lblサービス16.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス16.Name = "lblサービス16"
        Me.lblサービス16.Text = "16"
        Me.Tab権限.Controls.Add(Me.lblサービス16)
        '
        'lblサービス17
        '
        Me.lblサービス17.Location = New System.Drawing.Point(704, 22)
        Me.lblサービス17.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス17.Name = "lblサービス17"
        Me.lblサービス17.Text = "17"
        Me.Tab権限.Controls.Add(Me.lblサービス17)
        '
        'lblサービス71
        '
        Me.lblサービス71.Location = New System.Drawing.Point(742, 22)
        Me.lblサービス71.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス71.Name = "lblサービス71"
        Me.lblサービス71.Text = "71"
        Me.Tab権限.Controls.Add(Me.lblサービス71)
        '
        'lblサービス72
        '
        Me.lblサービス72.Location = New System.Drawing.Point(780, 22)
        Me.lblサービス72.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス72.Name = "lblサービス72"
        Me.lblサービス72.Text = "72"
        Me.Tab権限.Controls.Add(Me.lblサービス72)
        '
        'lblサービス73
        '
        Me.lblサービス73.Location = New System.Drawing.Point(818, 22)
        Me.lblサービス73.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス73.Name = "lblサービス73"
        Me.lblサービス73.Text = "73"
        Me.Tab権限.Controls.Add(Me.lblサービス73)
        '
        'lblサービス31
        '
        Me.lblサービス31.Location = New System.Drawing.Point(856, 22)
        Me.lblサービス31.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス31.Name = "lblサービス31"
        Me.lblサービス31.Text = "31"
        Me.Tab権限.Controls.Add(Me.lblサービス31)
        '
        'lblサービス76
        '
        Me.lblサービス76.Location = New System.Drawing.Point(894, 22)
        Me.lblサービス76.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス76.Name = "lblサービス76"
        Me.lblサービス76.Text = "76"
        Me.Tab権限.Controls.Add(Me.lblサービス76)
        '
        'lblサービス77
        '
        Me.lblサービス77.Location = New System.Drawing.Point(10, 53)
        Me.lblサービス77.Size = New System.Drawing.Size(28, 23)
        Me.lblサービス77.Name = "lblサービス77"
        Me.lblサービス77.Text = "77"
        Me.Tab権限.Controls.Add(Me.lblサービス77)
        '
        'grp機能毎の利用権限
        '
        Me.grp機能毎の利用権限.Location = New System.Drawing.Point(10, 70)
        Me.grp機能毎の利用権限.Size = New System.Drawing.Size(950, 330)
        Me.grp機能毎の利用権限.Name = "grp機能毎の利用権限"
        Me.grp機能毎の利用権限.Text = "機能毎の利用権限"
        Me.Tab権限.Controls.Add(Me.grp機能毎の利用権限)
        '
        'chk居宅介護支援版
        '
        Me.chk居宅介護支援版.Location = New System.Drawing.Point(10, 22)
        Me.chk居宅介護支援版.Size = New System.Drawing.Size(170, 23)
        Me.chk居宅介護支援版.Name = "chk居宅介護支援版"
        Me.chk居宅介護支援版.Tag = "権限_居宅介護支援版,varchar,1"
        Me.chk居宅介護支援版.Text = "居宅介護支援版"
        Me.chk居宅介護支援版.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk居宅介護支援版)
        '
        'chk訪問介護
        '
        Me.chk訪問介護.Location = New System.Drawing.Point(190, 22)
        Me.chk訪問介護.Size = New System.Drawing.Size(170, 23)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Tag = "権限_訪問介護,varchar,1"
        Me.chk訪問介護.Text = "訪問介護"
        Me.chk訪問介護.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk訪問介護)
        '
        'chk訪問入浴
        '
        Me.chk訪問入浴.Location = New System.Drawing.Point(370, 22)
        Me.chk訪問入浴.Size = New System.Drawing.Size(170, 23)
        Me.chk訪問入浴.Name = "chk訪問入浴"
        Me.chk訪問入浴.Tag = "権限_訪問入浴,varchar,1"
        Me.chk訪問入浴.Text = "訪問入浴"
        Me.chk訪問入浴.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk訪問入浴)
        '
        'chk訪問看護
        '
        Me.chk訪問看護.Location = New System.Drawing.Point(550, 22)
        Me.chk訪問看護.Size = New System.Drawing.Size(170, 23)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Tag = "権限_訪問看護,varchar,1"
        Me.chk訪問看護.Text = "訪問看護"
        Me.chk訪問看護.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk訪問看護)
        '
        'chk訪問リハ
        '
        Me.chk訪問リハ.Location = New System.Drawing.Point(730, 22)
        Me.chk訪問リハ.Size = New System.Drawing.Size(170, 23)
        Me.chk訪問リハ.Name = "chk訪問リハ"
        Me.chk訪問リハ.Tag = "権限_訪問リハ,varchar,1"
        Me.chk訪問リハ.Text = "訪問リハ"
        Me.chk訪問リハ.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk訪問リハ)
        '
        'chk通所介護
        '
        Me.chk通所介護.Location = New System.Drawing.Point(10, 53)
        Me.chk通所介護.Size = New System.Drawing.Size(170, 23)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Tag = "権限_通所介護,varchar,1"
        Me.chk通所介護.Text = "通所介護"
        Me.chk通所介護.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk通所介護)
        '
        'chk地域通所
        '
        Me.chk地域通所.Location = New System.Drawing.Point(190, 53)
        Me.chk地域通所.Size = New System.Drawing.Size(170, 23)
        Me.chk地域通所.Name = "chk地域通所"
        Me.chk地域通所.Tag = "権限_地域通所,varchar,1"
        Me.chk地域通所.Text = "地域通所"
        Me.chk地域通所.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk地域通所)
        '
        'chk通所リハ
        '
        Me.chk通所リハ.Location = New System.Drawing.Point(370, 53)
        Me.chk通所リハ.Size = New System.Drawing.Size(170, 23)
        Me.chk通所リハ.Name = "chk通所リハ"
        Me.chk通所リハ.Tag = "権限_通所リハ,varchar,1"
        Me.chk通所リハ.Text = "通所リハ"
        Me.chk通所リハ.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk通所リハ)
        '
        'chk福祉用具
        '
        Me.chk福祉用具.Location = New System.Drawing.Point(550, 53)
        Me.chk福祉用具.Size = New System.Drawing.Size(170, 23)
        Me.chk福祉用具.Name = "chk福祉用具"
        Me.chk福祉用具.Tag = "権限_福祉用具,varchar,1"
        Me.chk福祉用具.Text = "福祉用具"
        Me.chk福祉用具.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk福祉用具)
        '
        'chk夜間訪問
        '
        Me.chk夜間訪問.Location = New System.Drawing.Point(730, 53)
        Me.chk夜間訪問.Size = New System.Drawing.Size(170, 23)
        Me.chk夜間訪問.Name = "chk夜間訪問"
        Me.chk夜間訪問.Tag = "権限_夜間訪問,varchar,1"
        Me.chk夜間訪問.Text = "夜間訪問"
        Me.chk夜間訪問.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk夜間訪問)
        '
        'chk認知通所
        '
        Me.chk認知通所.Location = New System.Drawing.Point(10, 84)
        Me.chk認知通所.Size = New System.Drawing.Size(170, 23)
        Me.chk認知通所.Name = "chk認知通所"
        Me.chk認知通所.Tag = "権限_認知通所,varchar,1"
        Me.chk認知通所.Text = "認知通所"
        Me.chk認知通所.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk認知通所)
        '
        'chk小規模多
        '
        Me.chk小規模多.Location = New System.Drawing.Point(190, 84)
        Me.chk小規模多.Size = New System.Drawing.Size(170, 23)
        Me.chk小規模多.Name = "chk小規模多"
        Me.chk小規模多.Tag = "権限_小規模多,varchar,1"
        Me.chk小規模多.Text = "小規模多"
        Me.chk小規模多.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk小規模多)
        '
        'chk定期巡回随時訪問介護看護
        '
        Me.chk定期巡回随時訪問介護看護.Location = New System.Drawing.Point(370, 84)
        Me.chk定期巡回随時訪問介護看護.Size = New System.Drawing.Size(170, 23)
        Me.chk定期巡回随時訪問介護看護.Name = "chk定期巡回随時訪問介護看護"
        Me.chk定期巡回随時訪問介護看護.Tag = "権限_定期巡回随時訪問介護看護,varchar,1"
        Me.chk定期巡回随時訪問介護看護.Text = "定期巡回随時訪問介護看護"
        Me.chk定期巡回随時訪問介護看護.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk定期巡回随時訪問介護看護)
        '
        'chk複合型サービス
        '
        Me.chk複合型サービス.Location = New System.Drawing.Point(550, 84)
        Me.chk複合型サービス.Size = New System.Drawing.Size(170, 23)
        Me.chk複合型サービス.Name = "chk複合型サービス"
        Me.chk複合型サービス.Tag = "権限_複合型サービス,varchar,1"
        Me.chk複合型サービス.Text = "複合型サービス"
        Me.chk複合型サービス.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk複合型サービス)
        '
        'chk療養指導
        '
        Me.chk療養指導.Location = New System.Drawing.Point(730, 84)
        Me.chk療養指導.Size = New System.Drawing.Size(170, 23)
        Me.chk療養指導.Name = "chk療養指導"
        Me.chk療養指導.Tag = "権限_療養指導,varchar,1"
        Me.chk療養指導.Text = "療養指導"
        Me.chk療養指導.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk療養指導)
        '
        'chk利用者情報機能
        '
        Me.chk利用者情報機能.Location = New System.Drawing.Point(10, 115)
        Me.chk利用者情報機能.Size = New System.Drawing.Size(170, 23)
        Me.chk利用者情報機能.Name = "chk利用者情報機能"
        Me.chk利用者情報機能.Tag = "権限_利用者情報機能,varchar,1"
        Me.chk利用者情報機能.Text = "利用者情報機能"
        Me.chk利用者情報機能.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk利用者情報機能)
        '
        'chk各種登録機能
        '
        Me.chk各種登録機能.Location = New System.Drawing.Point(190, 115)
        Me.chk各種登録機能.Size = New System.Drawing.Size(170, 23)
        Me.chk各種登録機能.Name = "chk各種登録機能"
        Me.chk各種登録機能.Tag = "権限_各種登録機能,varchar,1"
        Me.chk各種登録機能.Text = "各種登録機能"
        Me.chk各種登録機能.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk各種登録機能)
        '
        'chk職員情報機能
        '
        Me.chk職員情報機能.Location = New System.Drawing.Point(370, 115)
        Me.chk職員情報機能.Size = New System.Drawing.Size(170, 23)
        Me.chk職員情報機能.Name = "chk職員情報機能"
        Me.chk職員情報機能.Tag = "権限_職員情報機能,varchar,1"
        Me.chk職員情報機能.Text = "職員情報機能"
        Me.chk職員情報機能.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk職員情報機能)
        '
        'chkHelper_Admin
        '
        Me.chkHelper_Admin.Location = New System.Drawing.Point(550, 115)
        Me.chkHelper_Admin.Size = New System.Drawing.Size(170, 23)
        Me.chkHelper_Admin.Name = "chkHelper_Admin"
        Me.chkHelper_Admin.Tag = "権限_Helper_Admin,varchar,1"
        Me.chkHelper_Admin.Text = "Helper_Admin"
        Me.chkHelper_Admin.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chkHelper_Admin)
        '
        'chk統計情報_利用者情報
        '
        Me.chk統計情報_利用者情報.Location = New System.Drawing.Point(730, 115)
        Me.chk統計情報_利用者情報.Size = New System.Drawing.Size(170, 23)
        Me.chk統計情報_利用者情報.Name = "chk統計情報_利用者情報"
        Me.chk統計情報_利用者情報.Tag = "権限_統計情報_利用者情報,varchar,1"
        Me.chk統計情報_利用者情報.Text = "統計情報_利用者情報"
        Me.chk統計情報_利用者情報.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk統計情報_利用者情報)
        '
        'chk統計情報_アセスメント
        '
        Me.chk統計情報_アセスメント.Location = New System.Drawing.Point(10, 146)
        Me.chk統計情報_アセスメント.Size = New System.Drawing.Size(170, 23)
        Me.chk統計情報_アセスメント.Name = "chk統計情報_アセスメント"
        Me.chk統計情報_アセスメント.Tag = "権限_統計情報_アセスメント,varchar,1"
        Me.chk統計情報_アセスメント.Text = "統計情報_アセスメント"
        Me.chk統計情報_アセスメント.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk統計情報_アセスメント)
        '
        'chk統計情報_スケジュール実績
        '
        Me.chk統計情報_スケジュール実績.Location = New System.Drawing.Point(190, 146)
        Me.chk統計情報_スケジュール実績.Size = New System.Drawing.Size(170, 23)
        Me.chk統計情報_スケジュール実績.Name = "chk統計情報_スケジュール実績"
        Me.chk統計情報_スケジュール実績.Tag = "権限_統計情報_スケジュール実績,varchar,1"
        Me.chk統計情報_スケジュール実績.Text = "統計情報_スケジュール実績"
        Me.chk統計情報_スケジュール実績.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk統計情報_スケジュール実績)
        '
        'chk統計情報_各種登録情報
        '
        Me.chk統計情報_各種登録情報.Location = New System.Drawing.Point(370, 146)
        Me.chk統計情報_各種登録情報.Size = New System.Drawing.Size(170, 23)
        Me.chk統計情報_各種登録情報.Name = "chk統計情報_各種登録情報"
        Me.chk統計情報_各種登録情報.Tag = "権限_統計情報_各種登録情報,varchar,1"
        Me.chk統計情報_各種登録情報.Text = "統計情報_各種登録情報"
        Me.chk統計情報_各種登録情報.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk統計情報_各種登録情報)
        '
        'chk設定現況_サービス計画
        '
        Me.chk設定現況_サービス計画.Location = New System.Drawing.Point(550, 146)
        Me.chk設定現況_サービス計画.Size = New System.Drawing.Size(170, 23)
        Me.chk設定現況_サービス計画.Name = "chk設定現況_サービス計画"
        Me.chk設定現況_サービス計画.Tag = "権限_設定現況_サービス計画,varchar,1"
        Me.chk設定現況_サービス計画.Text = "設定現況_サービス計画"
        Me.chk設定現況_サービス計画.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk設定現況_サービス計画)
        '
        'chk設定現況_月間スケジュール
        '
        Me.chk設定現況_月間スケジュール.Location = New System.Drawing.Point(730, 146)
        Me.chk設定現況_月間スケジュール.Size = New System.Drawing.Size(170, 23)
        Me.chk設定現況_月間スケジュール.Name = "chk設定現況_月間スケジュール"
        Me.chk設定現況_月間スケジュール.Tag = "権限_設定現況_月間スケジュール,varchar,1"
        Me.chk設定現況_月間スケジュール.Text = "設定現況_月間スケジュール"
        Me.chk設定現況_月間スケジュール.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk設定現況_月間スケジュール)
        '
        'chk設定現況_スケジュール実績
        '
        Me.chk設定現況_スケジュール実績.Location = New System.Drawing.Point(10, 177)
        Me.chk設定現況_スケジュール実績.Size = New System.Drawing.Size(170, 23)
        Me.chk設定現況_スケジュール実績.Name = "chk設定現況_スケジュール実績"
        Me.chk設定現況_スケジュール実績.Tag = "権限_設定現況_スケジュール実績,varchar,1"
        Me.chk設定現況_スケジュール実績.Text = "設定現況_スケジュール実績"
        Me.chk設定現況_スケジュール実績.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk設定現況_スケジュール実績)
        '
        'chk推移グラフ_利用者別
        '
        Me.chk推移グラフ_利用者別.Location = New System.Drawing.Point(190, 177)
        Me.chk推移グラフ_利用者別.Size = New System.Drawing.Size(170, 23)
        Me.chk推移グラフ_利用者別.Name = "chk推移グラフ_利用者別"
        Me.chk推移グラフ_利用者別.Tag = "権限_推移グラフ_利用者別,varchar,1"
        Me.chk推移グラフ_利用者別.Text = "推移グラフ_利用者別"
        Me.chk推移グラフ_利用者別.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk推移グラフ_利用者別)
        '
        'chk推移グラフ_事業者別
        '
        Me.chk推移グラフ_事業者別.Location = New System.Drawing.Point(370, 177)
        Me.chk推移グラフ_事業者別.Size = New System.Drawing.Size(170, 23)
        Me.chk推移グラフ_事業者別.Name = "chk推移グラフ_事業者別"
        Me.chk推移グラフ_事業者別.Tag = "権限_推移グラフ_事業者別,varchar,1"
        Me.chk推移グラフ_事業者別.Text = "推移グラフ_事業者別"
        Me.chk推移グラフ_事業者別.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk推移グラフ_事業者別)
        '
        'chk推移グラフ_自社実績推移
        '
        Me.chk推移グラフ_自社実績推移.Location = New System.Drawing.Point(550, 177)
        Me.chk推移グラフ_自社実績推移.Size = New System.Drawing.Size(170, 23)
        Me.chk推移グラフ_自社実績推移.Name = "chk推移グラフ_自社実績推移"
        Me.chk推移グラフ_自社実績推移.Tag = "権限_推移グラフ_自社実績推移,varchar,1"
        Me.chk推移グラフ_自社実績推移.Text = "推移グラフ_自社実績推移"
        Me.chk推移グラフ_自社実績推移.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk推移グラフ_自社実績推移)
        '
        'chkMCS連携
        '
        Me.chkMCS連携.Location = New System.Drawing.Point(730, 177)
        Me.chkMCS連携.Size = New System.Drawing.Size(170, 23)
        Me.chkMCS連携.Name = "chkMCS連携"
        Me.chkMCS連携.Tag = "権限_MCS利用,varchar,1"
        Me.chkMCS連携.Text = "MCS利用"
        Me.chkMCS連携.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chkMCS連携)
        '
        'chk加減算設定
        '
        Me.chk加減算設定.Location = New System.Drawing.Point(10, 208)
        Me.chk加減算設定.Size = New System.Drawing.Size(170, 23)
        Me.chk加減算設定.Name = "chk加減算設定"
        Me.chk加減算設定.Tag = "権限_加減算設定,varchar,1"
        Me.chk加減算設定.Text = "加減算設定"
        Me.chk加減算設定.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk加減算設定)
        '
        'chkマスタ管理
        '
        Me.chkマスタ管理.Location = New System.Drawing.Point(190, 208)
        Me.chkマスタ管理.Size = New System.Drawing.Size(170, 23)
        Me.chkマスタ管理.Name = "chkマスタ管理"
        Me.chkマスタ管理.Tag = "権限_マスタ管理,varchar,1"
        Me.chkマスタ管理.Text = "マスタ管理"
        Me.chkマスタ管理.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chkマスタ管理)
        '
        'chk高齢者専用住宅版
        '
        Me.chk高齢者専用住宅版.Location = New System.Drawing.Point(370, 208)
        Me.chk高齢者専用住宅版.Size = New System.Drawing.Size(170, 23)
        Me.chk高齢者専用住宅版.Name = "chk高齢者専用住宅版"
        Me.chk高齢者専用住宅版.Tag = "権限_高齢者専用住宅版,varchar,1"
        Me.chk高齢者専用住宅版.Text = "高齢者専用住宅版"
        Me.chk高齢者専用住宅版.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk高齢者専用住宅版)
        '
        'chk居住者情報
        '
        Me.chk居住者情報.Location = New System.Drawing.Point(550, 208)
        Me.chk居住者情報.Size = New System.Drawing.Size(170, 23)
        Me.chk居住者情報.Name = "chk居住者情報"
        Me.chk居住者情報.Tag = "権限_居住者情報,varchar,1"
        Me.chk居住者情報.Text = "居住者情報"
        Me.chk居住者情報.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk居住者情報)
        '
        'chk入居状況管理
        '
        Me.chk入居状況管理.Location = New System.Drawing.Point(730, 208)
        Me.chk入居状況管理.Size = New System.Drawing.Size(170, 23)
        Me.chk入居状況管理.Name = "chk入居状況管理"
        Me.chk入居状況管理.Tag = "権限_入居状況管理,varchar,1"
        Me.chk入居状況管理.Text = "入居状況管理"
        Me.chk入居状況管理.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk入居状況管理)
        '
        'chk健康管理
        '
        Me.chk健康管理.Location = New System.Drawing.Point(10, 239)
        Me.chk健康管理.Size = New System.Drawing.Size(170, 23)
        Me.chk健康管理.Name = "chk健康管理"
        Me.chk健康管理.Tag = "権限_健康管理,varchar,1"
        Me.chk健康管理.Text = "健康管理"
        Me.chk健康管理.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk健康管理)
        '
        'chk利用管理
        '
        Me.chk利用管理.Location = New System.Drawing.Point(190, 239)
        Me.chk利用管理.Size = New System.Drawing.Size(170, 23)
        Me.chk利用管理.Name = "chk利用管理"
        Me.chk利用管理.Tag = "権限_利用管理,varchar,1"
        Me.chk利用管理.Text = "利用管理"
        Me.chk利用管理.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chk利用管理)
        '
        'CheckBox36
        '
        Me.CheckBox36.Location = New System.Drawing.Point(370, 239)
        Me.CheckBox36.Size = New System.Drawing.Size(170, 23)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Tag = "権限_事業所予定表更新機能,varchar,1"
        Me.CheckBox36.Text = "事業所予定表更新機能"
        Me.CheckBox36.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.CheckBox36)
        '
        'chkお薬手帳
        '
        Me.chkお薬手帳.Location = New System.Drawing.Point(550, 239)
        Me.chkお薬手帳.Size = New System.Drawing.Size(170, 23)
        Me.chkお薬手帳.Name = "chkお薬手帳"
        Me.chkお薬手帳.Tag = "権限_お薬手帳管理,varchar,1"
        Me.chkお薬手帳.Text = "お薬手帳管理"
        Me.chkお薬手帳.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chkお薬手帳)
        '
        'chkアサインProデータ連携
        '
        Me.chkアサインProデータ連携.Location = New System.Drawing.Point(730, 239)
        Me.chkアサインProデータ連携.Size = New System.Drawing.Size(170, 23)
        Me.chkアサインProデータ連携.Name = "chkアサインProデータ連携"
        Me.chkアサインProデータ連携.Tag = "権限_アサインPro,varchar,1"
        Me.chkアサインProデータ連携.Text = "アサインPro"
        Me.chkアサインProデータ連携.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chkアサインProデータ連携)
        '
        'chkFCP連携先管理
        '
        Me.chkFCP連携先管理.Location = New System.Drawing.Point(10, 270)
        Me.chkFCP連携先管理.Size = New System.Drawing.Size(170, 23)
        Me.chkFCP連携先管理.Name = "chkFCP連携先管理"
        Me.chkFCP連携先管理.Tag = "権限_FCP連携,varchar,1"
        Me.chkFCP連携先管理.Text = "FCP連携"
        Me.chkFCP連携先管理.UseVisualStyleBackColor = True
        Me.grp機能毎の利用権限.Controls.Add(Me.chkFCP連携先管理)
        '
        'grp請求処理機能
        '
        Me.grp請求処理機能.Location = New System.Drawing.Point(10, 405)
        Me.grp請求処理機能.Size = New System.Drawing.Size(600, 190)
        Me.grp請求処理機能.Name = "grp請求処理機能"
        Me.grp請求処理機能.Text = "請求処理機能"
        Me.Tab権限.Controls.Add(Me.grp請求処理機能)
        '
        'chk医療保険請求
        '
        Me.chk医療保険請求.Location = New System.Drawing.Point(10, 22)
        Me.chk医療保険請求.Size = New System.Drawing.Size(170, 23)
        Me.chk医療保険請求.Name = "chk医療保険請求"
        Me.chk医療保険請求.Tag = "権限_請求機能_医療保険,varchar,1"
        Me.chk医療保険請求.Text = "請求機能_医療保険"
        Me.chk医療保険請求.UseVisualStyleBackColor = True
        Me.grp請求処理機能.Controls.Add(Me.chk医療保険請求)
        '
        'chk利用者請求
        '
        Me.chk利用者請求.Location = New System.Drawing.Point(190, 22)
        Me.chk利用者請求.Size = New System.Drawing.Size(170, 23)
        Me.chk利用者請求.Name = "chk利用者請求"
        Me.chk利用者請求.Tag = "権限_請求機能_利用者,varchar,1"
        Me.chk利用者請求.Text = "請求機能_利用者"
        Me.chk利用者請求.UseVisualStyleBackColor = True
        Me.grp請求処理機能.Controls.Add(Me.chk利用者請求)
        '
        'chk売掛入金管理
        '
        Me.chk売掛入金管理.Location = New System.Drawing.Point(370, 22)
        Me.chk売掛入金管理.Size = New System.Drawing.Size(170, 23)
        Me.chk売掛入金管理.Name = "chk売掛入金管理"
        Me.chk売掛入金管理.Tag = "権限_請求機能_売掛入金管理,varchar,1"
        Me.chk売掛入金管理.Text = "請求機能_売掛入金管理"
        Me.chk売掛入金管理.UseVisualStyleBackColor = True
        Me.grp請求処理機能.Controls.Add(Me.chk売掛入金管理)
        '
        'chk売上データ出力
        '
        Me.chk売上データ出力.Location = New System.Drawing.Point(10, 53)
        Me.chk売上データ出力.Size = New System.Drawing.Size(170, 23)
        Me.chk売上データ出力.Name = "chk売上データ出力"
        Me.chk売上データ出力.Tag = "権限_請求機能_売上データ出力,varchar,1"
        Me.chk売上データ出力.Text = "請求機能_売上データ出力"
        Me.chk売上データ出力.UseVisualStyleBackColor = True
        Me.grp請求処理機能.Controls.Add(Me.chk売上データ出力)
        '
        'dgv事業所請求権限
        '
        Me.dgv事業所請求権限.Location = New System.Drawing.Point(10, 50)
        Me.dgv事業所請求権限.Size = New System.Drawing.Size(580, 130)
        Me.dgv事業所請求権限.Name = "dgv事業所請求権限"
        Me.dgv事業所請求権限.AllowUserToAddRows = False
        Me.dgv事業所請求権限.AllowUserToDeleteRows = False
        Me.dgv事業所請求権限.RowHeadersVisible = False
        Me.dgv事業所請求権限.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv事業所請求権限.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col事業所番号, Me.col区分, Me.colサービス種類, Me.col請求処理請求, Me.col請求処理FC伝送})
        Me.grp請求処理機能.Controls.Add(Me.dgv事業所請求権限)
        '
        'col事業所番号
        '
        Me.col事業所番号.HeaderText = "事業所番号"
        Me.col事業所番号.Name = "col事業所番号"
        Me.col事業所番号.DataPropertyName = "事業所番号"
        Me.col事業所番号.ReadOnly = True
        '
        'col区分
        '
        Me.col区分.HeaderText = "区分"
        Me.col区分.Name = "col区分"
        Me.col区分.DataPropertyName = "区分"
        Me.col区分.ReadOnly = True
        '
        'colサービス種類
        '
        Me.colサービス種類.HeaderText = "サービス種類"
        Me.colサービス種類.Name = "colサービス種類"
        Me.colサービス種類.Width = 180
        Me.colサービス種類.DataPropertyName = "サービス種類Text"
        Me.colサービス種類.ReadOnly = True
        '
        'col請求処理請求
        '
        Me.col請求処理請求.HeaderText = "請求"
        Me.col請求処理請求.Name = "col請求処理請求"
        Me.col請求処理請求.Width = 60
        Me.col請求処理請求.DataPropertyName = "請求"
        '
        'col請求処理FC伝送
        '
        Me.col請求処理FC伝送.HeaderText = "FC伝送"
        Me.col請求処理FC伝送.Name = "col請求処理FC伝送"
        Me.col請求処理FC伝送.Width = 60
        Me.col請求処理FC伝送.DataPropertyName = "FC伝送"
        '
        'grp日誌の閲覧
        '
        Me.grp日誌の閲覧.Location = New System.Drawing.Point(620, 405)
        Me.grp日誌の閲覧.Size = New System.Drawing.Size(340, 80)
        Me.grp日誌の閲覧.Name = "grp日誌の閲覧"
        Me.grp日誌の閲覧.Text = "日誌の閲覧"
        Me.Tab権限.Controls.Add(Me.grp日誌の閲覧)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton1.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Tag = "日誌の閲覧,varchar,20,1.すべて"
        Me.RadioButton1.Text = "すべて"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.grp日誌の閲覧.Controls.Add(Me.RadioButton1)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(170, 22)
        Me.RadioButton2.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Tag = "日誌の閲覧,varchar,20,2.担当分のみ"
        Me.RadioButton2.Text = "担当分のみ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.grp日誌の閲覧.Controls.Add(Me.RadioButton2)
        '
        'lblログイン数
        '
        Me.lblログイン数.Location = New System.Drawing.Point(10, 22)
        Me.lblログイン数.Size = New System.Drawing.Size(120, 23)
        Me.lblログイン数.Name = "lblログイン数"
        Me.lblログイン数.Text = "0 名"
        Me.lblログイン数.AutoSize = True
        Me.Tab利用状況.Controls.Add(Me.lblログイン数)
        '
        'btn選択行のPCを削除
        '
        Me.btn選択行のPCを削除.Location = New System.Drawing.Point(140, 22)
        Me.btn選択行のPCを削除.Size = New System.Drawing.Size(160, 26)
        Me.btn選択行のPCを削除.Name = "btn選択行のPCを削除"
        Me.btn選択行のPCを削除._My文字列 = "選択行のPCを削除"
        Me.Tab利用状況.Controls.Add(Me.btn選択行のPCを削除)
        '
        'MyGradSelectList1
        '
        Me.MyGradSelectList1.Location = New System.Drawing.Point(10, 50)
        Me.MyGradSelectList1.Size = New System.Drawing.Size(940, 520)
        Me.MyGradSelectList1.Name = "MyGradSelectList1"
        Me.Tab利用状況.Controls.Add(Me.MyGradSelectList1)
        '
        'f維持管理_ログインユーザー設定画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Name = "f維持管理_ログインユーザー設定画面"
        Me.Text = "ログインユーザー設定"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl姓 As System.Windows.Forms.Label
    Friend WithEvents lbl名 As System.Windows.Forms.Label
    Friend WithEvents lbl姓_かな As System.Windows.Forms.Label
    Friend WithEvents lbl名_かな As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents Tab権限 As System.Windows.Forms.TabPage
    Friend WithEvents Tab利用状況 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_パスワード As System.Windows.Forms.Label
    Friend WithEvents txtパスワード As System.Windows.Forms.TextBox
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents lblサービス43 As System.Windows.Forms.Label
    Friend WithEvents lblサービス11 As System.Windows.Forms.Label
    Friend WithEvents lblサービス12 As System.Windows.Forms.Label
    Friend WithEvents lblサービス13 As System.Windows.Forms.Label
    Friend WithEvents lblサービス14 As System.Windows.Forms.Label
    Friend WithEvents lblサービス15 As System.Windows.Forms.Label
    Friend WithEvents lblサービス78 As System.Windows.Forms.Label
    Friend WithEvents lblサービス16 As System.Windows.Forms.Label
    Friend WithEvents lblサービス17 As System.Windows.Forms.Label
    Friend WithEvents lblサービス71 As System.Windows.Forms.Label
    Friend WithEvents lblサービス72 As System.Windows.Forms.Label
    Friend WithEvents lblサービス73 As System.Windows.Forms.Label
    Friend WithEvents lblサービス31 As System.Windows.Forms.Label
    Friend WithEvents lblサービス76 As System.Windows.Forms.Label
    Friend WithEvents lblサービス77 As System.Windows.Forms.Label
    Friend WithEvents grp機能毎の利用権限 As System.Windows.Forms.GroupBox
    Friend WithEvents chk居宅介護支援版 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk地域通所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具 As System.Windows.Forms.CheckBox
    Friend WithEvents chk夜間訪問 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知通所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模多 As System.Windows.Forms.CheckBox
    Friend WithEvents chk定期巡回随時訪問介護看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk複合型サービス As System.Windows.Forms.CheckBox
    Friend WithEvents chk療養指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用者情報機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chk各種登録機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chk職員情報機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHelper_Admin As System.Windows.Forms.CheckBox
    Friend WithEvents chk統計情報_利用者情報 As System.Windows.Forms.CheckBox
    Friend WithEvents chk統計情報_アセスメント As System.Windows.Forms.CheckBox
    Friend WithEvents chk統計情報_スケジュール実績 As System.Windows.Forms.CheckBox
    Friend WithEvents chk統計情報_各種登録情報 As System.Windows.Forms.CheckBox
    Friend WithEvents chk設定現況_サービス計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chk設定現況_月間スケジュール As System.Windows.Forms.CheckBox
    Friend WithEvents chk設定現況_スケジュール実績 As System.Windows.Forms.CheckBox
    Friend WithEvents chk推移グラフ_利用者別 As System.Windows.Forms.CheckBox
    Friend WithEvents chk推移グラフ_事業者別 As System.Windows.Forms.CheckBox
    Friend WithEvents chk推移グラフ_自社実績推移 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMCS連携 As System.Windows.Forms.CheckBox
    Friend WithEvents chk加減算設定 As System.Windows.Forms.CheckBox
    Friend WithEvents chkマスタ管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk高齢者専用住宅版 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住者情報 As System.Windows.Forms.CheckBox
    Friend WithEvents chk入居状況管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk健康管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用管理 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents chkお薬手帳 As System.Windows.Forms.CheckBox
    Friend WithEvents chkアサインProデータ連携 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFCP連携先管理 As System.Windows.Forms.CheckBox
    Friend WithEvents grp請求処理機能 As System.Windows.Forms.GroupBox
    Friend WithEvents chk医療保険請求 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用者請求 As System.Windows.Forms.CheckBox
    Friend WithEvents chk売掛入金管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk売上データ出力 As System.Windows.Forms.CheckBox
    Friend WithEvents dgv事業所請求権限 As System.Windows.Forms.DataGridView
    Friend WithEvents col事業所番号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colサービス種類 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col請求処理請求 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col請求処理FC伝送 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents grp日誌の閲覧 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblログイン数 As System.Windows.Forms.Label
    Friend WithEvents btn選択行のPCを削除 As FirstCareV5.MyButton
    Friend WithEvents MyGradSelectList1 As FirstCareV5.MyGradSelectList
End Class
