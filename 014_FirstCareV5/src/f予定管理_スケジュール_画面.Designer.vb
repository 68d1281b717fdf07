<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予定管理_スケジュール_画面
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Placed as the controller implies: a borderless screen like the others (1020 x 667); the views inside
    ' baseビュー (Top 178, its Left/Width/Height set per view), the 提供票 view at (34, 214), the month list and
    ' the 単位数/負担額 groups in the left column's tab (copied to 30/264, 488 for the 提供票 view), the units by
    ' office at 542 under the views, the service-type buttons above them; the controller moves the rest.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New PictureBox()
        Me.Panel1 = New Panel()
        Me.baseプラン状態 = New Panel()
        Me.cmb対象年月 = New ComboBox()
        Me.grpショート関連情報 = New GroupBox()
        Me.lbl継続利用分 = New Label()
        Me.lbl当月初連続利用分 = New Label()
        Me.lbl前月末連続利用分 = New Label()
        Me.grp負担額情報 = New GroupBox()
        Me.Label8 = New Label()
        Me.Label7 = New Label()
        Me.Label39 = New Label()
        Me.grp単位数情報 = New GroupBox()
        Me.Label42 = New Label()
        Me.lbl単位数情報_利用分 = New Label()
        Me.lbl単位数_11 = New Label()
        Me.lbl単位数_12 = New Label()
        Me.lbl単位数_14 = New Label()
        Me.lbl単位数_13 = New Label()
        Me.lbl単位数_17 = New Label()
        Me.lbl単位数_72 = New Label()
        Me.lbl単位数_16 = New Label()
        Me.lbl単位数_15 = New Label()
        Me.lbl単位数_23 = New Label()
        Me.lbl単位数_22 = New Label()
        Me.lbl単位数_21 = New Label()
        Me.lbl単位数_99 = New Label()
        Me.lbl単位数_73 = New Label()
        Me.lbl単位数_71 = New Label()
        Me.lbl単位数_31 = New Label()
        Me.btn種類_11 = New MyButton()
        Me.btn種類_12 = New MyButton()
        Me.btn種類_14 = New MyButton()
        Me.btn種類_13 = New MyButton()
        Me.btn種類_17 = New MyButton()
        Me.btn種類_72 = New MyButton()
        Me.btn種類_16 = New MyButton()
        Me.btn種類_15 = New MyButton()
        Me.btn種類_23 = New MyButton()
        Me.btn種類_22 = New MyButton()
        Me.btn種類_21 = New MyButton()
        Me.btn種類_73 = New MyButton()
        Me.btn種類_71 = New MyButton()
        Me.btn種類_31 = New MyButton()
        Me.btn種類_99 = New MyButton()
        Me.btn状態_試算 = New MyButton()
        Me.btn保存 = New Button()
        Me.picプラン状態_結合バー_1 = New PictureBox()
        Me.btn状態_確定 = New MyButton()
        Me.btn状態_暫定 = New MyButton()
        Me.picプラン状態_結合バー_2 = New PictureBox()
        Me.btn表示形式_週間 = New MyButton()
        Me.btn表示形式_提供票 = New MyButton()
        Me.btn表示形式_カレンダー = New MyButton()
        Me.btn表示形式_月間 = New MyButton()
        Me.chk計画書参照 = New CheckBox()
        Me.単位数_利用分 = New Label()
        Me.単位数_限度額 = New Label()
        Me.日数_継続利用分 = New Label()
        Me.日数_当月初からの連続利用分 = New Label()
        Me.日数_前月末までの連続利用分 = New Label()
        Me.金額_利用者負担分 = New Label()
        Me.金額_公費分 = New Label()
        Me.金額_保険分 = New Label()
        Me.baseビュー = New Panel()
        Me.My週間ビュー1 = New Myビュー_週間_スケジュール()
        Me.pic曜日_日付ゲージ = New PictureBox()
        Me.lst週間活動_提供回数 = New MyGradSelectList()
        Me.picゲージ_24時間 = New PictureBox()
        Me.PictureBox7 = New PictureBox()
        Me.lst事業所別_単位数 = New MyGradSelectList()
        Me.pic事業所別_単位数 = New PictureBox()
        Me.Label2 = New Label()
        Me.Label14 = New Label()
        Me.lbl自費優先 = New Label()
        Me.Label12 = New Label()
        Me.Label11 = New Label()
        Me.Label10 = New Label()
        Me.Label9 = New Label()
        Me.Label5 = New Label()
        Me.pic計画活動_提供回数 = New PictureBox()
        Me.base事業所別_単位数 = New Panel()
        Me.pic月間_日単位 = New PictureBox()
        Me.base月間_スケジュール = New Panel()
        Me.lst種類別_月間スケジュール = New MyGradSelectList()
        Me.lbl月間スケジュール_単位数 = New Label()
        Me.lbl月間スケジュール_件数 = New Label()
        Me.Label1 = New Label()
        Me.pic種類別_月間スケジュール = New PictureBox()
        Me.Label15 = New Label()
        Me.My月間_スケジュールビュー1 = New Myビュー_月間_スケジュール()
        Me.Label16 = New Label()
        Me.My月間_短期系_福祉用具ビュー1 = New Myビュー_月間_短期系_福祉用具()
        Me.lst月間_短期系_福祉用具 = New MyGradSelectList()
        Me.Myビュー_月間_カレンダー1 = New Myビュー_カレンダー()
        Me.Label17 = New Label()
        Me.Myビュー_提供票1 = New Myビュー_提供票()
        Me.btn自費優先1 = New MyButton()
        Me.btn自費優先3 = New MyButton()
        Me.btn自費優先2 = New MyButton()
        Me.btn自費優先4 = New MyButton()
        Me.btnプランの一括削除 = New Button()
        Me.btn自費優先順位のクリア = New Button()
        Me.btn印刷 = New Button()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.My利用者パネル1 = New My利用者パネル()
        Me.btn種類_38 = New MyButton()
        Me.lbl単位数_38 = New Label()
        Me.lbl請求対象外 = New Label()
        Me.lbl実施ﾁｪｯｸ = New Label()
        Me.btn制限給付4 = New MyButton()
        Me.btn制限給付3 = New MyButton()
        Me.btn制限給付2 = New MyButton()
        Me.btn制限給付1 = New MyButton()
        Me.btn実績からプラン = New Button()
        Me.lbl事業所別単位数_計画分 = New Label()
        Me.btn_療養費明細情報 = New MyButton()
        Me.grp医療訪問看護情報 = New GroupBox()
        Me.lbl指示書期間 = New Label()
        Me.btn種類_73_11 = New MyButton()
        Me.btn種類_73_21 = New MyButton()
        Me.lbl単位数_73_21 = New Label()
        Me.lbl単位数_73_11 = New Label()
        Me.lbl単位数_73_15 = New Label()
        Me.lbl単位数_73_73 = New Label()
        Me.btn種類_73_73 = New MyButton()
        Me.btn種類_73_15 = New MyButton()
        Me.Panel2 = New Panel()
        Me.btn確定ロック中 = New MyButton()
        Me.tab一覧や単位数情報 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.Label13 = New Label()
        Me.Label18 = New Label()
        Me.Label4 = New Label()
        Me.Label6 = New Label()
        Me.Label43 = New Label()
        Me.LinkLabel1 = New LinkLabel()
        Me.Label3 = New Label()
        Me.Label19 = New Label()
        Me.btn種類_73_13 = New MyButton()
        Me.lbl単位数_73_13 = New Label()
        Me.btn種類_76 = New MyButton()
        Me.lbl単位数_76 = New Label()
        Me.btn種類_73_22 = New MyButton()
        Me.lbl単位数_73_22 = New Label()
        Me.lbl負担割合 = New Label()
        Me.btn区分支給限度額変更 = New Button()
        Me.Label20 = New Label()
        Me.btn管理外超過_総合事業定率定額4 = New MyButton()
        Me.btn管理外超過_総合事業定率定額3 = New MyButton()
        Me.btn管理外超過_総合事業定率定額2 = New MyButton()
        Me.btn管理外超過_総合事業定率定額1 = New MyButton()
        Me.btn締め一括削除 = New Button()
        Me.btn種類_他社_73 = New MyButton()
        Me.baseプラン状態.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.baseビュー.SuspendLayout()
        Me.tab一覧や単位数情報.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.base月間_スケジュール.SuspendLayout()
        Me.grp単位数情報.SuspendLayout()
        Me.grp負担額情報.SuspendLayout()
        Me.grpショート関連情報.SuspendLayout()
        Me.grp医療訪問看護情報.SuspendLayout()
        Me.base事業所別_単位数.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_3_プラン
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn表示形式_週間)
        Me.Panel2.Controls.Add(Me.btn表示形式_月間)
        Me.Panel2.Controls.Add(Me.btn表示形式_カレンダー)
        Me.Panel2.Controls.Add(Me.btn表示形式_提供票)
        Me.Panel2.Location = New System.Drawing.Point(736, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(162, 58)
        '
        'btn表示形式_週間
        '
        Me.btn表示形式_週間._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn表示形式_週間._My文字列 = "週間"
        Me.btn表示形式_週間.Location = New System.Drawing.Point(2, 2)
        Me.btn表示形式_週間.Name = "btn表示形式_週間"
        Me.btn表示形式_週間.Size = New System.Drawing.Size(78, 26)
        '
        'btn表示形式_月間
        '
        Me.btn表示形式_月間._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn表示形式_月間._My文字列 = "月間"
        Me.btn表示形式_月間.Location = New System.Drawing.Point(82, 2)
        Me.btn表示形式_月間.Name = "btn表示形式_月間"
        Me.btn表示形式_月間.Size = New System.Drawing.Size(78, 26)
        '
        'btn表示形式_カレンダー
        '
        Me.btn表示形式_カレンダー._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn表示形式_カレンダー._My文字列 = "カレンダー"
        Me.btn表示形式_カレンダー.Location = New System.Drawing.Point(2, 30)
        Me.btn表示形式_カレンダー.Name = "btn表示形式_カレンダー"
        Me.btn表示形式_カレンダー.Size = New System.Drawing.Size(78, 26)
        '
        'btn表示形式_提供票
        '
        Me.btn表示形式_提供票._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn表示形式_提供票._My文字列 = "提供票"
        Me.btn表示形式_提供票.Location = New System.Drawing.Point(82, 30)
        Me.btn表示形式_提供票.Name = "btn表示形式_提供票"
        Me.btn表示形式_提供票.Size = New System.Drawing.Size(78, 26)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.Location = New System.Drawing.Point(30, 108)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(112, 20)
        '
        'baseプラン状態
        '
        Me.baseプラン状態.Controls.Add(Me.btn状態_試算)
        Me.baseプラン状態.Controls.Add(Me.btn状態_暫定)
        Me.baseプラン状態.Controls.Add(Me.btn状態_確定)
        Me.baseプラン状態.Controls.Add(Me.picプラン状態_結合バー_1)
        Me.baseプラン状態.Controls.Add(Me.picプラン状態_結合バー_2)
        Me.baseプラン状態.Location = New System.Drawing.Point(148, 104)
        Me.baseプラン状態.Name = "baseプラン状態"
        Me.baseプラン状態.Size = New System.Drawing.Size(152, 28)
        '
        'btn状態_試算
        '
        Me.btn状態_試算._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn状態_試算._My文字列 = "試算"
        Me.btn状態_試算.Location = New System.Drawing.Point(2, 3)
        Me.btn状態_試算.Name = "btn状態_試算"
        Me.btn状態_試算.Size = New System.Drawing.Size(44, 22)
        '
        'btn状態_暫定
        '
        Me.btn状態_暫定._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn状態_暫定._My文字列 = "暫定"
        Me.btn状態_暫定.Location = New System.Drawing.Point(54, 3)
        Me.btn状態_暫定.Name = "btn状態_暫定"
        Me.btn状態_暫定.Size = New System.Drawing.Size(44, 22)
        '
        'btn状態_確定
        '
        Me.btn状態_確定._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn状態_確定._My文字列 = "確定"
        Me.btn状態_確定.Location = New System.Drawing.Point(106, 3)
        Me.btn状態_確定.Name = "btn状態_確定"
        Me.btn状態_確定.Size = New System.Drawing.Size(44, 22)
        '
        'picプラン状態_結合バー_1
        '
        Me.picプラン状態_結合バー_1.Location = New System.Drawing.Point(46, 13)
        Me.picプラン状態_結合バー_1.Name = "picプラン状態_結合バー_1"
        Me.picプラン状態_結合バー_1.Size = New System.Drawing.Size(8, 3)
        '
        'picプラン状態_結合バー_2
        '
        Me.picプラン状態_結合バー_2.Location = New System.Drawing.Point(98, 13)
        Me.picプラン状態_結合バー_2.Name = "picプラン状態_結合バー_2"
        Me.picプラン状態_結合バー_2.Size = New System.Drawing.Size(8, 3)
        '
        'btn確定ロック中
        '
        Me.btn確定ロック中._My文字列 = "確定ロック中"
        Me.btn確定ロック中.Location = New System.Drawing.Point(304, 106)
        Me.btn確定ロック中.Name = "btn確定ロック中"
        Me.btn確定ロック中.Size = New System.Drawing.Size(86, 24)
        '
        'chk計画書参照
        '
        Me.chk計画書参照.Location = New System.Drawing.Point(530, 108)
        Me.chk計画書参照.Name = "chk計画書参照"
        Me.chk計画書参照.Size = New System.Drawing.Size(206, 20)
        Me.chk計画書参照.Text = "実績の同時表示"
        '
        'btn実績からプラン
        '
        Me.btn実績からプラン.Location = New System.Drawing.Point(640, 122)
        Me.btn実績からプラン.Name = "btn実績からプラン"
        Me.btn実績からプラン.Size = New System.Drawing.Size(96, 24)
        Me.btn実績からプラン.Text = "実績からプラン"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(740, 106)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(76, 26)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(820, 106)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(76, 26)
        Me.btn保存.Text = "保存"
        '
        'btn種類_11
        '
        Me.btn種類_11._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_11._My文字列 = "訪問介護"
        Me.btn種類_11.Location = New System.Drawing.Point(30, 131)
        Me.btn種類_11.Name = "btn種類_11"
        Me.btn種類_11.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_11
        '
        Me.lbl単位数_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_11.AutoSize = False
        Me.lbl単位数_11.Location = New System.Drawing.Point(30, 153)
        Me.lbl単位数_11.Name = "lbl単位数_11"
        Me.lbl単位数_11.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_12
        '
        Me.btn種類_12._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_12._My文字列 = "訪問入浴"
        Me.btn種類_12.Location = New System.Drawing.Point(83, 131)
        Me.btn種類_12.Name = "btn種類_12"
        Me.btn種類_12.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_12
        '
        Me.lbl単位数_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_12.AutoSize = False
        Me.lbl単位数_12.Location = New System.Drawing.Point(83, 153)
        Me.lbl単位数_12.Name = "lbl単位数_12"
        Me.lbl単位数_12.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_13
        '
        Me.btn種類_13._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_13._My文字列 = "訪問看護"
        Me.btn種類_13.Location = New System.Drawing.Point(136, 131)
        Me.btn種類_13.Name = "btn種類_13"
        Me.btn種類_13.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_13
        '
        Me.lbl単位数_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_13.AutoSize = False
        Me.lbl単位数_13.Location = New System.Drawing.Point(136, 153)
        Me.lbl単位数_13.Name = "lbl単位数_13"
        Me.lbl単位数_13.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_14
        '
        Me.btn種類_14._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_14._My文字列 = "訪問リハ"
        Me.btn種類_14.Location = New System.Drawing.Point(189, 131)
        Me.btn種類_14.Name = "btn種類_14"
        Me.btn種類_14.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_14
        '
        Me.lbl単位数_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_14.AutoSize = False
        Me.lbl単位数_14.Location = New System.Drawing.Point(189, 153)
        Me.lbl単位数_14.Name = "lbl単位数_14"
        Me.lbl単位数_14.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_15
        '
        Me.btn種類_15._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_15._My文字列 = "通所介護"
        Me.btn種類_15.Location = New System.Drawing.Point(242, 131)
        Me.btn種類_15.Name = "btn種類_15"
        Me.btn種類_15.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_15
        '
        Me.lbl単位数_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_15.AutoSize = False
        Me.lbl単位数_15.Location = New System.Drawing.Point(242, 153)
        Me.lbl単位数_15.Name = "lbl単位数_15"
        Me.lbl単位数_15.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_16
        '
        Me.btn種類_16._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_16._My文字列 = "通所リハ"
        Me.btn種類_16.Location = New System.Drawing.Point(295, 131)
        Me.btn種類_16.Name = "btn種類_16"
        Me.btn種類_16.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_16
        '
        Me.lbl単位数_16.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_16.AutoSize = False
        Me.lbl単位数_16.Location = New System.Drawing.Point(295, 153)
        Me.lbl単位数_16.Name = "lbl単位数_16"
        Me.lbl単位数_16.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_17
        '
        Me.btn種類_17._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_17._My文字列 = "福祉用具"
        Me.btn種類_17.Location = New System.Drawing.Point(348, 131)
        Me.btn種類_17.Name = "btn種類_17"
        Me.btn種類_17.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_17
        '
        Me.lbl単位数_17.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_17.AutoSize = False
        Me.lbl単位数_17.Location = New System.Drawing.Point(348, 153)
        Me.lbl単位数_17.Name = "lbl単位数_17"
        Me.lbl単位数_17.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_21
        '
        Me.btn種類_21._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_21._My文字列 = "短期生活"
        Me.btn種類_21.Location = New System.Drawing.Point(401, 131)
        Me.btn種類_21.Name = "btn種類_21"
        Me.btn種類_21.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_21
        '
        Me.lbl単位数_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_21.AutoSize = False
        Me.lbl単位数_21.Location = New System.Drawing.Point(401, 153)
        Me.lbl単位数_21.Name = "lbl単位数_21"
        Me.lbl単位数_21.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_22
        '
        Me.btn種類_22._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_22._My文字列 = "短期老健"
        Me.btn種類_22.Location = New System.Drawing.Point(454, 131)
        Me.btn種類_22.Name = "btn種類_22"
        Me.btn種類_22.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_22
        '
        Me.lbl単位数_22.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_22.AutoSize = False
        Me.lbl単位数_22.Location = New System.Drawing.Point(454, 153)
        Me.lbl単位数_22.Name = "lbl単位数_22"
        Me.lbl単位数_22.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_23
        '
        Me.btn種類_23._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_23._My文字列 = "短期医療"
        Me.btn種類_23.Location = New System.Drawing.Point(507, 131)
        Me.btn種類_23.Name = "btn種類_23"
        Me.btn種類_23.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_23
        '
        Me.lbl単位数_23.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_23.AutoSize = False
        Me.lbl単位数_23.Location = New System.Drawing.Point(507, 153)
        Me.lbl単位数_23.Name = "lbl単位数_23"
        Me.lbl単位数_23.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_38
        '
        Me.btn種類_38._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_38._My文字列 = "(他)短期"
        Me.btn種類_38.Location = New System.Drawing.Point(560, 131)
        Me.btn種類_38.Name = "btn種類_38"
        Me.btn種類_38.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_38
        '
        Me.lbl単位数_38.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_38.AutoSize = False
        Me.lbl単位数_38.Location = New System.Drawing.Point(560, 153)
        Me.lbl単位数_38.Name = "lbl単位数_38"
        Me.lbl単位数_38.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_31
        '
        Me.btn種類_31._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_31._My文字列 = "療養指導"
        Me.btn種類_31.Location = New System.Drawing.Point(613, 131)
        Me.btn種類_31.Name = "btn種類_31"
        Me.btn種類_31.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_31
        '
        Me.lbl単位数_31.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_31.AutoSize = False
        Me.lbl単位数_31.Location = New System.Drawing.Point(613, 153)
        Me.lbl単位数_31.Name = "lbl単位数_31"
        Me.lbl単位数_31.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_72
        '
        Me.btn種類_72._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_72._My文字列 = "地域通所"
        Me.btn種類_72.Location = New System.Drawing.Point(666, 131)
        Me.btn種類_72.Name = "btn種類_72"
        Me.btn種類_72.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_72
        '
        Me.lbl単位数_72.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_72.AutoSize = False
        Me.lbl単位数_72.Location = New System.Drawing.Point(666, 153)
        Me.lbl単位数_72.Name = "lbl単位数_72"
        Me.lbl単位数_72.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_73
        '
        Me.btn種類_73._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73._My文字列 = "地域密着"
        Me.btn種類_73.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73.Name = "btn種類_73"
        Me.btn種類_73.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73
        '
        Me.lbl単位数_73.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73.AutoSize = False
        Me.lbl単位数_73.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73.Name = "lbl単位数_73"
        Me.lbl単位数_73.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_71
        '
        Me.btn種類_71._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_71._My文字列 = "夜間訪問"
        Me.btn種類_71.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_71.Name = "btn種類_71"
        Me.btn種類_71.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_71
        '
        Me.lbl単位数_71.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_71.AutoSize = False
        Me.lbl単位数_71.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_71.Name = "lbl単位数_71"
        Me.lbl単位数_71.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_76
        '
        Me.btn種類_76._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_76._My文字列 = "定期巡回"
        Me.btn種類_76.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_76.Name = "btn種類_76"
        Me.btn種類_76.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_76
        '
        Me.lbl単位数_76.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_76.AutoSize = False
        Me.lbl単位数_76.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_76.Name = "lbl単位数_76"
        Me.lbl単位数_76.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_99
        '
        Me.btn種類_99._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_99._My文字列 = "保険外"
        Me.btn種類_99.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_99.Name = "btn種類_99"
        Me.btn種類_99.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_99
        '
        Me.lbl単位数_99.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_99.AutoSize = False
        Me.lbl単位数_99.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_99.Name = "lbl単位数_99"
        Me.lbl単位数_99.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_他社_73
        '
        Me.btn種類_他社_73._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_他社_73._My文字列 = "(他)小多機"
        Me.btn種類_他社_73.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_他社_73.Name = "btn種類_他社_73"
        Me.btn種類_他社_73.Size = New System.Drawing.Size(50, 22)
        '
        'btn種類_73_73
        '
        Me.btn種類_73_73._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73_73._My文字列 = "初期加算"
        Me.btn種類_73_73.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73_73.Name = "btn種類_73_73"
        Me.btn種類_73_73.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73_73
        '
        Me.lbl単位数_73_73.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73_73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73_73.AutoSize = False
        Me.lbl単位数_73_73.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73_73.Name = "lbl単位数_73_73"
        Me.lbl単位数_73_73.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_73_11
        '
        Me.btn種類_73_11._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73_11._My文字列 = "訪問"
        Me.btn種類_73_11.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73_11.Name = "btn種類_73_11"
        Me.btn種類_73_11.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73_11
        '
        Me.lbl単位数_73_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73_11.AutoSize = False
        Me.lbl単位数_73_11.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73_11.Name = "lbl単位数_73_11"
        Me.lbl単位数_73_11.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_73_15
        '
        Me.btn種類_73_15._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73_15._My文字列 = "通所"
        Me.btn種類_73_15.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73_15.Name = "btn種類_73_15"
        Me.btn種類_73_15.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73_15
        '
        Me.lbl単位数_73_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73_15.AutoSize = False
        Me.lbl単位数_73_15.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73_15.Name = "lbl単位数_73_15"
        Me.lbl単位数_73_15.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_73_21
        '
        Me.btn種類_73_21._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73_21._My文字列 = "宿泊"
        Me.btn種類_73_21.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73_21.Name = "btn種類_73_21"
        Me.btn種類_73_21.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73_21
        '
        Me.lbl単位数_73_21.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73_21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73_21.AutoSize = False
        Me.lbl単位数_73_21.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73_21.Name = "lbl単位数_73_21"
        Me.lbl単位数_73_21.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_73_22
        '
        Me.btn種類_73_22._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73_22._My文字列 = "短期利用"
        Me.btn種類_73_22.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73_22.Name = "btn種類_73_22"
        Me.btn種類_73_22.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73_22
        '
        Me.lbl単位数_73_22.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73_22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73_22.AutoSize = False
        Me.lbl単位数_73_22.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73_22.Name = "lbl単位数_73_22"
        Me.lbl単位数_73_22.Size = New System.Drawing.Size(50, 13)
        '
        'btn種類_73_13
        '
        Me.btn種類_73_13._Myボタンタイプ = FCLib.en.ButtonType.Option
        Me.btn種類_73_13._My文字列 = "訪問看護"
        Me.btn種類_73_13.Location = New System.Drawing.Point(719, 131)
        Me.btn種類_73_13.Name = "btn種類_73_13"
        Me.btn種類_73_13.Size = New System.Drawing.Size(50, 22)
        '
        'lbl単位数_73_13
        '
        Me.lbl単位数_73_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl単位数_73_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl単位数_73_13.AutoSize = False
        Me.lbl単位数_73_13.Location = New System.Drawing.Point(719, 153)
        Me.lbl単位数_73_13.Name = "lbl単位数_73_13"
        Me.lbl単位数_73_13.Size = New System.Drawing.Size(50, 13)
        '
        'btnプランの一括削除
        '
        Me.btnプランの一括削除.Location = New System.Drawing.Point(776, 131)
        Me.btnプランの一括削除.Name = "btnプランの一括削除"
        Me.btnプランの一括削除.Size = New System.Drawing.Size(120, 22)
        Me.btnプランの一括削除.Text = "プランのクリア"
        '
        'btn締め一括削除
        '
        Me.btn締め一括削除.Location = New System.Drawing.Point(776, 154)
        Me.btn締め一括削除.Name = "btn締め一括削除"
        Me.btn締め一括削除.Size = New System.Drawing.Size(120, 22)
        Me.btn締め一括削除.Text = "締め一括削除"
        '
        'lbl請求対象外
        '
        Me.lbl請求対象外.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl請求対象外.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.lbl請求対象外.AutoSize = False
        Me.lbl請求対象外.Location = New System.Drawing.Point(30, 166)
        Me.lbl請求対象外.Name = "lbl請求対象外"
        Me.lbl請求対象外.Size = New System.Drawing.Size(110, 12)
        Me.lbl請求対象外.Text = "※請求対象外"
        '
        'baseビュー
        '
        Me.baseビュー.Controls.Add(Me.PictureBox7)
        Me.baseビュー.Controls.Add(Me.pic曜日_日付ゲージ)
        Me.baseビュー.Controls.Add(Me.pic計画活動_提供回数)
        Me.baseビュー.Controls.Add(Me.picゲージ_24時間)
        Me.baseビュー.Controls.Add(Me.My週間ビュー1)
        Me.baseビュー.Controls.Add(Me.lst週間活動_提供回数)
        Me.baseビュー.Controls.Add(Me.My月間_スケジュールビュー1)
        Me.baseビュー.Controls.Add(Me.pic月間_日単位)
        Me.baseビュー.Controls.Add(Me.My月間_短期系_福祉用具ビュー1)
        Me.baseビュー.Controls.Add(Me.lst月間_短期系_福祉用具)
        Me.baseビュー.Controls.Add(Me.Myビュー_月間_カレンダー1)
        Me.baseビュー.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.baseビュー.Location = New System.Drawing.Point(246, 178)
        Me.baseビュー.Name = "baseビュー"
        Me.baseビュー.Size = New System.Drawing.Size(720, 361)
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 34)
        '
        'pic曜日_日付ゲージ
        '
        Me.pic曜日_日付ゲージ.Location = New System.Drawing.Point(18, 0)
        Me.pic曜日_日付ゲージ.Name = "pic曜日_日付ゲージ"
        Me.pic曜日_日付ゲージ.Size = New System.Drawing.Size(651, 34)
        '
        'pic計画活動_提供回数
        '
        Me.pic計画活動_提供回数.Location = New System.Drawing.Point(669, 0)
        Me.pic計画活動_提供回数.Name = "pic計画活動_提供回数"
        Me.pic計画活動_提供回数.Size = New System.Drawing.Size(48, 34)
        '
        'picゲージ_24時間
        '
        Me.picゲージ_24時間.Location = New System.Drawing.Point(0, 34)
        Me.picゲージ_24時間.Name = "picゲージ_24時間"
        Me.picゲージ_24時間.Size = New System.Drawing.Size(18, 272)
        '
        'My週間ビュー1
        '
        Me.My週間ビュー1.Location = New System.Drawing.Point(18, 34)
        Me.My週間ビュー1.Name = "My週間ビュー1"
        Me.My週間ビュー1.Size = New System.Drawing.Size(545, 408)
        '
        'lst週間活動_提供回数
        '
        Me.lst週間活動_提供回数.Location = New System.Drawing.Point(669, 34)
        Me.lst週間活動_提供回数.Name = "lst週間活動_提供回数"
        Me.lst週間活動_提供回数.Size = New System.Drawing.Size(48, 272)
        '
        'My月間_スケジュールビュー1
        '
        Me.My月間_スケジュールビュー1.Location = New System.Drawing.Point(18, 34)
        Me.My月間_スケジュールビュー1.Name = "My月間_スケジュールビュー1"
        Me.My月間_スケジュールビュー1.Size = New System.Drawing.Size(652, 272)
        '
        'pic月間_日単位
        '
        Me.pic月間_日単位.Location = New System.Drawing.Point(0, 306)
        Me.pic月間_日単位.Name = "pic月間_日単位"
        Me.pic月間_日単位.Size = New System.Drawing.Size(18, 52)
        '
        'My月間_短期系_福祉用具ビュー1
        '
        Me.My月間_短期系_福祉用具ビュー1.Location = New System.Drawing.Point(18, 307)
        Me.My月間_短期系_福祉用具ビュー1.Name = "My月間_短期系_福祉用具ビュー1"
        Me.My月間_短期系_福祉用具ビュー1.Size = New System.Drawing.Size(652, 52)
        '
        'lst月間_短期系_福祉用具
        '
        Me.lst月間_短期系_福祉用具.Location = New System.Drawing.Point(669, 307)
        Me.lst月間_短期系_福祉用具.Name = "lst月間_短期系_福祉用具"
        Me.lst月間_短期系_福祉用具.Size = New System.Drawing.Size(48, 51)
        '
        'Myビュー_月間_カレンダー1
        '
        Me.Myビュー_月間_カレンダー1.Location = New System.Drawing.Point(0, 18)
        Me.Myビュー_月間_カレンダー1.Name = "Myビュー_月間_カレンダー1"
        Me.Myビュー_月間_カレンダー1.Size = New System.Drawing.Size(717, 346)
        '
        'Myビュー_提供票1
        '
        Me.Myビュー_提供票1.Location = New System.Drawing.Point(34, 214)
        Me.Myビュー_提供票1.Name = "Myビュー_提供票1"
        Me.Myビュー_提供票1.Size = New System.Drawing.Size(930, 267)
        '
        'tab一覧や単位数情報
        '
        Me.tab一覧や単位数情報.Controls.Add(Me.TabPage1)
        Me.tab一覧や単位数情報.Controls.Add(Me.TabPage2)
        Me.tab一覧や単位数情報.Location = New System.Drawing.Point(26, 178)
        Me.tab一覧や単位数情報.Name = "tab一覧や単位数情報"
        Me.tab一覧や単位数情報.Size = New System.Drawing.Size(216, 428)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.base月間_スケジュール)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(208, 402)
        Me.TabPage1.Text = "一覧"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grp単位数情報)
        Me.TabPage2.Controls.Add(Me.grp負担額情報)
        Me.TabPage2.Controls.Add(Me.grpショート関連情報)
        Me.TabPage2.Controls.Add(Me.btn区分支給限度額変更)
        Me.TabPage2.Controls.Add(Me.LinkLabel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(208, 402)
        Me.TabPage2.Text = "単位数情報"
        '
        'base月間_スケジュール
        '
        Me.base月間_スケジュール.Controls.Add(Me.Label1)
        Me.base月間_スケジュール.Controls.Add(Me.lbl月間スケジュール_件数)
        Me.base月間_スケジュール.Controls.Add(Me.lbl月間スケジュール_単位数)
        Me.base月間_スケジュール.Controls.Add(Me.lst種類別_月間スケジュール)
        Me.base月間_スケジュール.Controls.Add(Me.pic種類別_月間スケジュール)
        Me.base月間_スケジュール.Location = New System.Drawing.Point(0, 0)
        Me.base月間_スケジュール.Name = "base月間_スケジュール"
        Me.base月間_スケジュール.Size = New System.Drawing.Size(208, 402)
        '
        'pic種類別_月間スケジュール
        '
        Me.pic種類別_月間スケジュール.Location = New System.Drawing.Point(0, 0)
        Me.pic種類別_月間スケジュール.Name = "pic種類別_月間スケジュール"
        Me.pic種類別_月間スケジュール.Size = New System.Drawing.Size(208, 20)
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 12)
        Me.Label1.Text = "サービス"
        '
        'lbl月間スケジュール_件数
        '
        Me.lbl月間スケジュール_件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl月間スケジュール_件数.AutoSize = False
        Me.lbl月間スケジュール_件数.Location = New System.Drawing.Point(70, 4)
        Me.lbl月間スケジュール_件数.Name = "lbl月間スケジュール_件数"
        Me.lbl月間スケジュール_件数.Size = New System.Drawing.Size(50, 12)
        '
        'lbl月間スケジュール_単位数
        '
        Me.lbl月間スケジュール_単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl月間スケジュール_単位数.AutoSize = False
        Me.lbl月間スケジュール_単位数.Location = New System.Drawing.Point(122, 4)
        Me.lbl月間スケジュール_単位数.Name = "lbl月間スケジュール_単位数"
        Me.lbl月間スケジュール_単位数.Size = New System.Drawing.Size(82, 12)
        '
        'lst種類別_月間スケジュール
        '
        Me.lst種類別_月間スケジュール.Location = New System.Drawing.Point(0, 20)
        Me.lst種類別_月間スケジュール.Name = "lst種類別_月間スケジュール"
        Me.lst種類別_月間スケジュール.Size = New System.Drawing.Size(208, 382)
        '
        'grp単位数情報
        '
        Me.grp単位数情報.Controls.Add(Me.lbl単位数情報_利用分)
        Me.grp単位数情報.Controls.Add(Me.Label42)
        Me.grp単位数情報.Controls.Add(Me.Label18)
        Me.grp単位数情報.Controls.Add(Me.Label6)
        Me.grp単位数情報.Controls.Add(Me.Label3)
        Me.grp単位数情報.Controls.Add(Me.単位数_利用分)
        Me.grp単位数情報.Controls.Add(Me.単位数_限度額)
        Me.grp単位数情報.Controls.Add(Me.Label13)
        Me.grp単位数情報.Controls.Add(Me.Label4)
        Me.grp単位数情報.Controls.Add(Me.Label19)
        Me.grp単位数情報.Location = New System.Drawing.Point(4, 4)
        Me.grp単位数情報.Name = "grp単位数情報"
        Me.grp単位数情報.Size = New System.Drawing.Size(200, 100)
        Me.grp単位数情報.Text = "単位数情報"
        '
        'lbl単位数情報_利用分
        '
        Me.lbl単位数情報_利用分.AutoSize = False
        Me.lbl単位数情報_利用分.Location = New System.Drawing.Point(6, 16)
        Me.lbl単位数情報_利用分.Name = "lbl単位数情報_利用分"
        Me.lbl単位数情報_利用分.Size = New System.Drawing.Size(88, 15)
        Me.lbl単位数情報_利用分.Text = "予定分"
        '
        'Label42
        '
        Me.Label42.AutoSize = False
        Me.Label42.Location = New System.Drawing.Point(6, 32)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 15)
        Me.Label42.Text = "支給限度"
        '
        'Label18
        '
        Me.Label18.AutoSize = False
        Me.Label18.Location = New System.Drawing.Point(6, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 15)
        Me.Label18.Text = "限度内"
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Location = New System.Drawing.Point(6, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 15)
        Me.Label6.Text = "限度対象外"
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Location = New System.Drawing.Point(6, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 15)
        Me.Label3.Text = "超過分"
        '
        '単位数_利用分
        '
        Me.単位数_利用分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.単位数_利用分.AutoSize = False
        Me.単位数_利用分.Location = New System.Drawing.Point(96, 16)
        Me.単位数_利用分.Name = "単位数_利用分"
        Me.単位数_利用分.Size = New System.Drawing.Size(100, 15)
        '
        '単位数_限度額
        '
        Me.単位数_限度額.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.単位数_限度額.AutoSize = False
        Me.単位数_限度額.Location = New System.Drawing.Point(96, 32)
        Me.単位数_限度額.Name = "単位数_限度額"
        Me.単位数_限度額.Size = New System.Drawing.Size(100, 15)
        '
        'Label13
        '
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.AutoSize = False
        Me.Label13.Location = New System.Drawing.Point(96, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 15)
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(96, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        '
        'Label19
        '
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.AutoSize = False
        Me.Label19.Location = New System.Drawing.Point(96, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 15)
        '
        'grp負担額情報
        '
        Me.grp負担額情報.Controls.Add(Me.lbl負担割合)
        Me.grp負担額情報.Controls.Add(Me.Label39)
        Me.grp負担額情報.Controls.Add(Me.Label7)
        Me.grp負担額情報.Controls.Add(Me.Label8)
        Me.grp負担額情報.Controls.Add(Me.金額_保険分)
        Me.grp負担額情報.Controls.Add(Me.金額_公費分)
        Me.grp負担額情報.Controls.Add(Me.金額_利用者負担分)
        Me.grp負担額情報.Location = New System.Drawing.Point(4, 126)
        Me.grp負担額情報.Name = "grp負担額情報"
        Me.grp負担額情報.Size = New System.Drawing.Size(200, 66)
        Me.grp負担額情報.Text = "負担額情報"
        '
        'lbl負担割合
        '
        Me.lbl負担割合.AutoSize = False
        Me.lbl負担割合.Location = New System.Drawing.Point(60, 0)
        Me.lbl負担割合.Name = "lbl負担割合"
        Me.lbl負担割合.Size = New System.Drawing.Size(192, 15)
        '
        'Label39
        '
        Me.Label39.AutoSize = False
        Me.Label39.Location = New System.Drawing.Point(6, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 15)
        Me.Label39.Text = "保険負担額"
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Location = New System.Drawing.Point(6, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 15)
        Me.Label7.Text = "公費負担額"
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Location = New System.Drawing.Point(6, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 15)
        Me.Label8.Text = "利用者負担額"
        '
        '金額_保険分
        '
        Me.金額_保険分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.金額_保険分.AutoSize = False
        Me.金額_保険分.Location = New System.Drawing.Point(96, 16)
        Me.金額_保険分.Name = "金額_保険分"
        Me.金額_保険分.Size = New System.Drawing.Size(100, 15)
        '
        '金額_公費分
        '
        Me.金額_公費分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.金額_公費分.AutoSize = False
        Me.金額_公費分.Location = New System.Drawing.Point(96, 32)
        Me.金額_公費分.Name = "金額_公費分"
        Me.金額_公費分.Size = New System.Drawing.Size(100, 15)
        '
        '金額_利用者負担分
        '
        Me.金額_利用者負担分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.金額_利用者負担分.AutoSize = False
        Me.金額_利用者負担分.Location = New System.Drawing.Point(96, 48)
        Me.金額_利用者負担分.Name = "金額_利用者負担分"
        Me.金額_利用者負担分.Size = New System.Drawing.Size(100, 15)
        '
        'grpショート関連情報
        '
        Me.grpショート関連情報.Controls.Add(Me.lbl前月末連続利用分)
        Me.grpショート関連情報.Controls.Add(Me.lbl当月初連続利用分)
        Me.grpショート関連情報.Controls.Add(Me.lbl継続利用分)
        Me.grpショート関連情報.Controls.Add(Me.日数_前月末までの連続利用分)
        Me.grpショート関連情報.Controls.Add(Me.日数_当月初からの連続利用分)
        Me.grpショート関連情報.Controls.Add(Me.日数_継続利用分)
        Me.grpショート関連情報.Location = New System.Drawing.Point(4, 202)
        Me.grpショート関連情報.Name = "grpショート関連情報"
        Me.grpショート関連情報.Size = New System.Drawing.Size(200, 66)
        Me.grpショート関連情報.Text = "短期入所の連続利用日数"
        '
        'lbl前月末連続利用分
        '
        Me.lbl前月末連続利用分.AutoSize = False
        Me.lbl前月末連続利用分.Location = New System.Drawing.Point(6, 16)
        Me.lbl前月末連続利用分.Name = "lbl前月末連続利用分"
        Me.lbl前月末連続利用分.Size = New System.Drawing.Size(140, 15)
        Me.lbl前月末連続利用分.Text = "前月末までの連続利用"
        '
        'lbl当月初連続利用分
        '
        Me.lbl当月初連続利用分.AutoSize = False
        Me.lbl当月初連続利用分.Location = New System.Drawing.Point(6, 32)
        Me.lbl当月初連続利用分.Name = "lbl当月初連続利用分"
        Me.lbl当月初連続利用分.Size = New System.Drawing.Size(140, 15)
        Me.lbl当月初連続利用分.Text = "当月初からの連続利用"
        '
        'lbl継続利用分
        '
        Me.lbl継続利用分.AutoSize = False
        Me.lbl継続利用分.Location = New System.Drawing.Point(6, 48)
        Me.lbl継続利用分.Name = "lbl継続利用分"
        Me.lbl継続利用分.Size = New System.Drawing.Size(140, 15)
        Me.lbl継続利用分.Text = "継続利用"
        '
        '日数_前月末までの連続利用分
        '
        Me.日数_前月末までの連続利用分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.日数_前月末までの連続利用分.AutoSize = False
        Me.日数_前月末までの連続利用分.Location = New System.Drawing.Point(146, 16)
        Me.日数_前月末までの連続利用分.Name = "日数_前月末までの連続利用分"
        Me.日数_前月末までの連続利用分.Size = New System.Drawing.Size(50, 15)
        '
        '日数_当月初からの連続利用分
        '
        Me.日数_当月初からの連続利用分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.日数_当月初からの連続利用分.AutoSize = False
        Me.日数_当月初からの連続利用分.Location = New System.Drawing.Point(146, 32)
        Me.日数_当月初からの連続利用分.Name = "日数_当月初からの連続利用分"
        Me.日数_当月初からの連続利用分.Size = New System.Drawing.Size(50, 15)
        '
        '日数_継続利用分
        '
        Me.日数_継続利用分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.日数_継続利用分.AutoSize = False
        Me.日数_継続利用分.Location = New System.Drawing.Point(146, 48)
        Me.日数_継続利用分.Name = "日数_継続利用分"
        Me.日数_継続利用分.Size = New System.Drawing.Size(50, 15)
        '
        'btn区分支給限度額変更
        '
        Me.btn区分支給限度額変更.Location = New System.Drawing.Point(4, 272)
        Me.btn区分支給限度額変更.Name = "btn区分支給限度額変更"
        Me.btn区分支給限度額変更.Size = New System.Drawing.Size(200, 36)
        Me.btn区分支給限度額変更.Text = "区分支給限度額変更"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = False
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 314)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(120, 14)
        Me.LinkLabel1.Text = "単位数の説明"
        '
        'grp医療訪問看護情報
        '
        Me.grp医療訪問看護情報.Controls.Add(Me.lbl指示書期間)
        Me.grp医療訪問看護情報.Controls.Add(Me.btn_療養費明細情報)
        Me.grp医療訪問看護情報.Location = New System.Drawing.Point(30, 610)
        Me.grp医療訪問看護情報.Name = "grp医療訪問看護情報"
        Me.grp医療訪問看護情報.Size = New System.Drawing.Size(200, 50)
        Me.grp医療訪問看護情報.Text = "医療訪問看護"
        '
        'lbl指示書期間
        '
        Me.lbl指示書期間.AutoSize = False
        Me.lbl指示書期間.Location = New System.Drawing.Point(6, 14)
        Me.lbl指示書期間.Name = "lbl指示書期間"
        Me.lbl指示書期間.Size = New System.Drawing.Size(188, 14)
        '
        'btn_療養費明細情報
        '
        Me.btn_療養費明細情報._My文字列 = "療養費明細情報"
        Me.btn_療養費明細情報.Location = New System.Drawing.Point(6, 29)
        Me.btn_療養費明細情報.Name = "btn_療養費明細情報"
        Me.btn_療養費明細情報.Size = New System.Drawing.Size(120, 18)
        '
        'base事業所別_単位数
        '
        Me.base事業所別_単位数.Controls.Add(Me.Label2)
        Me.base事業所別_単位数.Controls.Add(Me.Label5)
        Me.base事業所別_単位数.Controls.Add(Me.lbl実施ﾁｪｯｸ)
        Me.base事業所別_単位数.Controls.Add(Me.Label9)
        Me.base事業所別_単位数.Controls.Add(Me.lbl事業所別単位数_計画分)
        Me.base事業所別_単位数.Controls.Add(Me.Label10)
        Me.base事業所別_単位数.Controls.Add(Me.Label11)
        Me.base事業所別_単位数.Controls.Add(Me.Label12)
        Me.base事業所別_単位数.Controls.Add(Me.lbl自費優先)
        Me.base事業所別_単位数.Controls.Add(Me.Label14)
        Me.base事業所別_単位数.Controls.Add(Me.lst事業所別_単位数)
        Me.base事業所別_単位数.Controls.Add(Me.btn管理外超過_総合事業定率定額1)
        Me.base事業所別_単位数.Controls.Add(Me.btn制限給付1)
        Me.base事業所別_単位数.Controls.Add(Me.btn自費優先1)
        Me.base事業所別_単位数.Controls.Add(Me.btn管理外超過_総合事業定率定額2)
        Me.base事業所別_単位数.Controls.Add(Me.btn制限給付2)
        Me.base事業所別_単位数.Controls.Add(Me.btn自費優先2)
        Me.base事業所別_単位数.Controls.Add(Me.btn管理外超過_総合事業定率定額3)
        Me.base事業所別_単位数.Controls.Add(Me.btn制限給付3)
        Me.base事業所別_単位数.Controls.Add(Me.btn自費優先3)
        Me.base事業所別_単位数.Controls.Add(Me.btn管理外超過_総合事業定率定額4)
        Me.base事業所別_単位数.Controls.Add(Me.btn制限給付4)
        Me.base事業所別_単位数.Controls.Add(Me.btn自費優先4)
        Me.base事業所別_単位数.Controls.Add(Me.btn自費優先順位のクリア)
        Me.base事業所別_単位数.Controls.Add(Me.pic事業所別_単位数)
        Me.base事業所別_単位数.Location = New System.Drawing.Point(246, 542)
        Me.base事業所別_単位数.Name = "base事業所別_単位数"
        Me.base事業所別_単位数.Size = New System.Drawing.Size(720, 104)
        '
        'pic事業所別_単位数
        '
        Me.pic事業所別_単位数.Location = New System.Drawing.Point(0, 0)
        Me.pic事業所別_単位数.Name = "pic事業所別_単位数"
        Me.pic事業所別_単位数.Size = New System.Drawing.Size(720, 18)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(14, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.Text = "サービス種類"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label5.AutoSize = False
        Me.Label5.Location = New System.Drawing.Point(100, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.Text = "事業所番号"
        '
        'lbl実施ﾁｪｯｸ
        '
        Me.lbl実施ﾁｪｯｸ.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl実施ﾁｪｯｸ.AutoSize = False
        Me.lbl実施ﾁｪｯｸ.Location = New System.Drawing.Point(150, 3)
        Me.lbl実施ﾁｪｯｸ.Name = "lbl実施ﾁｪｯｸ"
        Me.lbl実施ﾁｪｯｸ.Size = New System.Drawing.Size(56, 13)
        Me.lbl実施ﾁｪｯｸ.Text = "実施ﾁｪｯｸ"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label9.AutoSize = False
        Me.Label9.Location = New System.Drawing.Point(210, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 13)
        Me.Label9.Text = "事業所名"
        '
        'lbl事業所別単位数_計画分
        '
        Me.lbl事業所別単位数_計画分.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl事業所別単位数_計画分.AutoSize = False
        Me.lbl事業所別単位数_計画分.Location = New System.Drawing.Point(420, 3)
        Me.lbl事業所別単位数_計画分.Name = "lbl事業所別単位数_計画分"
        Me.lbl事業所別単位数_計画分.Size = New System.Drawing.Size(50, 13)
        Me.lbl事業所別単位数_計画分.Text = "計画分"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label10.AutoSize = False
        Me.Label10.Location = New System.Drawing.Point(476, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.Text = "予定分"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label11.AutoSize = False
        Me.Label11.Location = New System.Drawing.Point(524, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.Text = "国保請求"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label12.AutoSize = False
        Me.Label12.Location = New System.Drawing.Point(576, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.Text = "給付管理"
        '
        'lbl自費優先
        '
        Me.lbl自費優先.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.lbl自費優先.AutoSize = False
        Me.lbl自費優先.Location = New System.Drawing.Point(620, 3)
        Me.lbl自費優先.Name = "lbl自費優先"
        Me.lbl自費優先.Size = New System.Drawing.Size(100, 13)
        Me.lbl自費優先.Text = "超過分"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.Label14.AutoSize = False
        Me.Label14.Location = New System.Drawing.Point(700, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 13)
        Me.Label14.Text = ""
        '
        'lst事業所別_単位数
        '
        Me.lst事業所別_単位数.Location = New System.Drawing.Point(0, 18)
        Me.lst事業所別_単位数.Name = "lst事業所別_単位数"
        Me.lst事業所別_単位数.Size = New System.Drawing.Size(706, 68)
        '
        'btn管理外超過_総合事業定率定額1
        '
        Me.btn管理外超過_総合事業定率定額1._My文字列 = ""
        Me.btn管理外超過_総合事業定率定額1.Location = New System.Drawing.Point(522, 19)
        Me.btn管理外超過_総合事業定率定額1.Name = "btn管理外超過_総合事業定率定額1"
        Me.btn管理外超過_総合事業定率定額1.Size = New System.Drawing.Size(48, 15)
        '
        'btn制限給付1
        '
        Me.btn制限給付1._My文字列 = ""
        Me.btn制限給付1.Location = New System.Drawing.Point(574, 19)
        Me.btn制限給付1.Name = "btn制限給付1"
        Me.btn制限給付1.Size = New System.Drawing.Size(48, 15)
        '
        'btn自費優先1
        '
        Me.btn自費優先1._My文字列 = "1"
        Me.btn自費優先1.Location = New System.Drawing.Point(706, 19)
        Me.btn自費優先1.Name = "btn自費優先1"
        Me.btn自費優先1.Size = New System.Drawing.Size(14, 15)
        '
        'btn管理外超過_総合事業定率定額2
        '
        Me.btn管理外超過_総合事業定率定額2._My文字列 = ""
        Me.btn管理外超過_総合事業定率定額2.Location = New System.Drawing.Point(522, 36)
        Me.btn管理外超過_総合事業定率定額2.Name = "btn管理外超過_総合事業定率定額2"
        Me.btn管理外超過_総合事業定率定額2.Size = New System.Drawing.Size(48, 15)
        '
        'btn制限給付2
        '
        Me.btn制限給付2._My文字列 = ""
        Me.btn制限給付2.Location = New System.Drawing.Point(574, 36)
        Me.btn制限給付2.Name = "btn制限給付2"
        Me.btn制限給付2.Size = New System.Drawing.Size(48, 15)
        '
        'btn自費優先2
        '
        Me.btn自費優先2._My文字列 = "2"
        Me.btn自費優先2.Location = New System.Drawing.Point(706, 36)
        Me.btn自費優先2.Name = "btn自費優先2"
        Me.btn自費優先2.Size = New System.Drawing.Size(14, 15)
        '
        'btn管理外超過_総合事業定率定額3
        '
        Me.btn管理外超過_総合事業定率定額3._My文字列 = ""
        Me.btn管理外超過_総合事業定率定額3.Location = New System.Drawing.Point(522, 53)
        Me.btn管理外超過_総合事業定率定額3.Name = "btn管理外超過_総合事業定率定額3"
        Me.btn管理外超過_総合事業定率定額3.Size = New System.Drawing.Size(48, 15)
        '
        'btn制限給付3
        '
        Me.btn制限給付3._My文字列 = ""
        Me.btn制限給付3.Location = New System.Drawing.Point(574, 53)
        Me.btn制限給付3.Name = "btn制限給付3"
        Me.btn制限給付3.Size = New System.Drawing.Size(48, 15)
        '
        'btn自費優先3
        '
        Me.btn自費優先3._My文字列 = "3"
        Me.btn自費優先3.Location = New System.Drawing.Point(706, 53)
        Me.btn自費優先3.Name = "btn自費優先3"
        Me.btn自費優先3.Size = New System.Drawing.Size(14, 15)
        '
        'btn管理外超過_総合事業定率定額4
        '
        Me.btn管理外超過_総合事業定率定額4._My文字列 = ""
        Me.btn管理外超過_総合事業定率定額4.Location = New System.Drawing.Point(522, 70)
        Me.btn管理外超過_総合事業定率定額4.Name = "btn管理外超過_総合事業定率定額4"
        Me.btn管理外超過_総合事業定率定額4.Size = New System.Drawing.Size(48, 15)
        '
        'btn制限給付4
        '
        Me.btn制限給付4._My文字列 = ""
        Me.btn制限給付4.Location = New System.Drawing.Point(574, 70)
        Me.btn制限給付4.Name = "btn制限給付4"
        Me.btn制限給付4.Size = New System.Drawing.Size(48, 15)
        '
        'btn自費優先4
        '
        Me.btn自費優先4._My文字列 = "4"
        Me.btn自費優先4.Location = New System.Drawing.Point(706, 70)
        Me.btn自費優先4.Name = "btn自費優先4"
        Me.btn自費優先4.Size = New System.Drawing.Size(14, 15)
        '
        'btn自費優先順位のクリア
        '
        Me.btn自費優先順位のクリア.Location = New System.Drawing.Point(590, 86)
        Me.btn自費優先順位のクリア.Name = "btn自費優先順位のクリア"
        Me.btn自費優先順位のクリア.Size = New System.Drawing.Size(126, 18)
        Me.btn自費優先順位のクリア.Text = "自費優先順位のクリア"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 0)
        Me.Panel1.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = False
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 0)
        Me.Label15.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 0)
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = False
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(0, 0)
        Me.Label17.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = False
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(0, 0)
        Me.Label20.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = False
        Me.Label43.Location = New System.Drawing.Point(0, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(0, 0)
        Me.Label43.Visible = False
        '
        'f予定管理_スケジュール_画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.baseプラン状態)
        Me.Controls.Add(Me.btn確定ロック中)
        Me.Controls.Add(Me.chk計画書参照)
        Me.Controls.Add(Me.btn実績からプラン)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn種類_11)
        Me.Controls.Add(Me.lbl単位数_11)
        Me.Controls.Add(Me.btn種類_12)
        Me.Controls.Add(Me.lbl単位数_12)
        Me.Controls.Add(Me.btn種類_13)
        Me.Controls.Add(Me.lbl単位数_13)
        Me.Controls.Add(Me.btn種類_14)
        Me.Controls.Add(Me.lbl単位数_14)
        Me.Controls.Add(Me.btn種類_15)
        Me.Controls.Add(Me.lbl単位数_15)
        Me.Controls.Add(Me.btn種類_16)
        Me.Controls.Add(Me.lbl単位数_16)
        Me.Controls.Add(Me.btn種類_17)
        Me.Controls.Add(Me.lbl単位数_17)
        Me.Controls.Add(Me.btn種類_21)
        Me.Controls.Add(Me.lbl単位数_21)
        Me.Controls.Add(Me.btn種類_22)
        Me.Controls.Add(Me.lbl単位数_22)
        Me.Controls.Add(Me.btn種類_23)
        Me.Controls.Add(Me.lbl単位数_23)
        Me.Controls.Add(Me.btn種類_38)
        Me.Controls.Add(Me.lbl単位数_38)
        Me.Controls.Add(Me.btn種類_31)
        Me.Controls.Add(Me.lbl単位数_31)
        Me.Controls.Add(Me.btn種類_72)
        Me.Controls.Add(Me.lbl単位数_72)
        Me.Controls.Add(Me.btn種類_73)
        Me.Controls.Add(Me.lbl単位数_73)
        Me.Controls.Add(Me.btn種類_71)
        Me.Controls.Add(Me.lbl単位数_71)
        Me.Controls.Add(Me.btn種類_76)
        Me.Controls.Add(Me.lbl単位数_76)
        Me.Controls.Add(Me.btn種類_99)
        Me.Controls.Add(Me.lbl単位数_99)
        Me.Controls.Add(Me.btn種類_他社_73)
        Me.Controls.Add(Me.btn種類_73_73)
        Me.Controls.Add(Me.lbl単位数_73_73)
        Me.Controls.Add(Me.btn種類_73_11)
        Me.Controls.Add(Me.lbl単位数_73_11)
        Me.Controls.Add(Me.btn種類_73_15)
        Me.Controls.Add(Me.lbl単位数_73_15)
        Me.Controls.Add(Me.btn種類_73_21)
        Me.Controls.Add(Me.lbl単位数_73_21)
        Me.Controls.Add(Me.btn種類_73_22)
        Me.Controls.Add(Me.lbl単位数_73_22)
        Me.Controls.Add(Me.btn種類_73_13)
        Me.Controls.Add(Me.lbl単位数_73_13)
        Me.Controls.Add(Me.btnプランの一括削除)
        Me.Controls.Add(Me.btn締め一括削除)
        Me.Controls.Add(Me.lbl請求対象外)
        Me.Controls.Add(Me.baseビュー)
        Me.Controls.Add(Me.Myビュー_提供票1)
        Me.Controls.Add(Me.tab一覧や単位数情報)
        Me.Controls.Add(Me.grp医療訪問看護情報)
        Me.Controls.Add(Me.base事業所別_単位数)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予定管理_スケジュール_画面"
        Me.ShowInTaskbar = False
        Me.Text = "f予定管理_スケジュール_画面"
        Me.baseプラン状態.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.baseビュー.ResumeLayout(False)
        Me.tab一覧や単位数情報.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.base月間_スケジュール.ResumeLayout(False)
        Me.grp単位数情報.ResumeLayout(False)
        Me.grp負担額情報.ResumeLayout(False)
        Me.grpショート関連情報.ResumeLayout(False)
        Me.grp医療訪問看護情報.ResumeLayout(False)
        Me.base事業所別_単位数.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents baseプラン状態 As Panel
    Friend WithEvents cmb対象年月 As ComboBox
    Friend WithEvents grpショート関連情報 As GroupBox
    Friend WithEvents lbl継続利用分 As Label
    Friend WithEvents lbl当月初連続利用分 As Label
    Friend WithEvents lbl前月末連続利用分 As Label
    Friend WithEvents grp負担額情報 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents grp単位数情報 As GroupBox
    Friend WithEvents Label42 As Label
    Friend WithEvents lbl単位数情報_利用分 As Label
    Friend WithEvents lbl単位数_11 As Label
    Friend WithEvents lbl単位数_12 As Label
    Friend WithEvents lbl単位数_14 As Label
    Friend WithEvents lbl単位数_13 As Label
    Friend WithEvents lbl単位数_17 As Label
    Friend WithEvents lbl単位数_72 As Label
    Friend WithEvents lbl単位数_16 As Label
    Friend WithEvents lbl単位数_15 As Label
    Friend WithEvents lbl単位数_23 As Label
    Friend WithEvents lbl単位数_22 As Label
    Friend WithEvents lbl単位数_21 As Label
    Friend WithEvents lbl単位数_99 As Label
    Friend WithEvents lbl単位数_73 As Label
    Friend WithEvents lbl単位数_71 As Label
    Friend WithEvents lbl単位数_31 As Label
    Friend WithEvents btn種類_11 As MyButton
    Friend WithEvents btn種類_12 As MyButton
    Friend WithEvents btn種類_14 As MyButton
    Friend WithEvents btn種類_13 As MyButton
    Friend WithEvents btn種類_17 As MyButton
    Friend WithEvents btn種類_72 As MyButton
    Friend WithEvents btn種類_16 As MyButton
    Friend WithEvents btn種類_15 As MyButton
    Friend WithEvents btn種類_23 As MyButton
    Friend WithEvents btn種類_22 As MyButton
    Friend WithEvents btn種類_21 As MyButton
    Friend WithEvents btn種類_73 As MyButton
    Friend WithEvents btn種類_71 As MyButton
    Friend WithEvents btn種類_31 As MyButton
    Friend WithEvents btn種類_99 As MyButton
    Friend WithEvents btn状態_試算 As MyButton
    Friend WithEvents btn保存 As Button
    Friend WithEvents picプラン状態_結合バー_1 As PictureBox
    Friend WithEvents btn状態_確定 As MyButton
    Friend WithEvents btn状態_暫定 As MyButton
    Friend WithEvents picプラン状態_結合バー_2 As PictureBox
    Friend WithEvents btn表示形式_週間 As MyButton
    Friend WithEvents btn表示形式_提供票 As MyButton
    Friend WithEvents btn表示形式_カレンダー As MyButton
    Friend WithEvents btn表示形式_月間 As MyButton
    Friend WithEvents chk計画書参照 As CheckBox
    Friend WithEvents 単位数_利用分 As Label
    Friend WithEvents 単位数_限度額 As Label
    Friend WithEvents 日数_継続利用分 As Label
    Friend WithEvents 日数_当月初からの連続利用分 As Label
    Friend WithEvents 日数_前月末までの連続利用分 As Label
    Friend WithEvents 金額_利用者負担分 As Label
    Friend WithEvents 金額_公費分 As Label
    Friend WithEvents 金額_保険分 As Label
    Friend WithEvents baseビュー As Panel
    Friend WithEvents My週間ビュー1 As Myビュー_週間_スケジュール
    Friend WithEvents pic曜日_日付ゲージ As PictureBox
    Friend WithEvents lst週間活動_提供回数 As MyGradSelectList
    Friend WithEvents picゲージ_24時間 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents lst事業所別_単位数 As MyGradSelectList
    Friend WithEvents pic事業所別_単位数 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lbl自費優先 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents pic計画活動_提供回数 As PictureBox
    Friend WithEvents base事業所別_単位数 As Panel
    Friend WithEvents pic月間_日単位 As PictureBox
    Friend WithEvents base月間_スケジュール As Panel
    Friend WithEvents lst種類別_月間スケジュール As MyGradSelectList
    Friend WithEvents lbl月間スケジュール_単位数 As Label
    Friend WithEvents lbl月間スケジュール_件数 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pic種類別_月間スケジュール As PictureBox
    Friend WithEvents Label15 As Label
    Friend WithEvents My月間_スケジュールビュー1 As Myビュー_月間_スケジュール
    Friend WithEvents Label16 As Label
    Friend WithEvents My月間_短期系_福祉用具ビュー1 As Myビュー_月間_短期系_福祉用具
    Friend WithEvents lst月間_短期系_福祉用具 As MyGradSelectList
    Friend WithEvents Myビュー_月間_カレンダー1 As Myビュー_カレンダー
    Friend WithEvents Label17 As Label
    Friend WithEvents Myビュー_提供票1 As Myビュー_提供票
    Friend WithEvents btn自費優先1 As MyButton
    Friend WithEvents btn自費優先3 As MyButton
    Friend WithEvents btn自費優先2 As MyButton
    Friend WithEvents btn自費優先4 As MyButton
    Friend WithEvents btnプランの一括削除 As Button
    Friend WithEvents btn自費優先順位のクリア As Button
    Friend WithEvents btn印刷 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents My利用者パネル1 As My利用者パネル
    Friend WithEvents btn種類_38 As MyButton
    Friend WithEvents lbl単位数_38 As Label
    Friend WithEvents lbl請求対象外 As Label
    Friend WithEvents lbl実施ﾁｪｯｸ As Label
    Friend WithEvents btn制限給付4 As MyButton
    Friend WithEvents btn制限給付3 As MyButton
    Friend WithEvents btn制限給付2 As MyButton
    Friend WithEvents btn制限給付1 As MyButton
    Friend WithEvents btn実績からプラン As Button
    Friend WithEvents lbl事業所別単位数_計画分 As Label
    Friend WithEvents btn_療養費明細情報 As MyButton
    Friend WithEvents grp医療訪問看護情報 As GroupBox
    Friend WithEvents lbl指示書期間 As Label
    Friend WithEvents btn種類_73_11 As MyButton
    Friend WithEvents btn種類_73_21 As MyButton
    Friend WithEvents lbl単位数_73_21 As Label
    Friend WithEvents lbl単位数_73_11 As Label
    Friend WithEvents lbl単位数_73_15 As Label
    Friend WithEvents lbl単位数_73_73 As Label
    Friend WithEvents btn種類_73_73 As MyButton
    Friend WithEvents btn種類_73_15 As MyButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btn確定ロック中 As MyButton
    Friend WithEvents tab一覧や単位数情報 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label13 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents btn種類_73_13 As MyButton
    Friend WithEvents lbl単位数_73_13 As Label
    Friend WithEvents btn種類_76 As MyButton
    Friend WithEvents lbl単位数_76 As Label
    Friend WithEvents btn種類_73_22 As MyButton
    Friend WithEvents lbl単位数_73_22 As Label
    Friend WithEvents lbl負担割合 As Label
    Friend WithEvents btn区分支給限度額変更 As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents btn管理外超過_総合事業定率定額4 As MyButton
    Friend WithEvents btn管理外超過_総合事業定率定額3 As MyButton
    Friend WithEvents btn管理外超過_総合事業定率定額2 As MyButton
    Friend WithEvents btn管理外超過_総合事業定率定額1 As MyButton
    Friend WithEvents btn締め一括削除 As Button
    Friend WithEvents btn種類_他社_73 As MyButton
End Class
