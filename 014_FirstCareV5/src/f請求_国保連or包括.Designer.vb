<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f請求_国保連or包括
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.base1 = New System.Windows.Forms.Panel()
        Me.base対象者リスト = New System.Windows.Forms.PictureBox()
        Me.base対象者リスト_行 = New System.Windows.Forms.Panel()
        Me.btnValderiaProgress = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn委託手数料 = New System.Windows.Forms.Button()
        Me.btn給付管理票の結合 = New System.Windows.Forms.Button()
        Me.btn請求データ保存先の指定と出力 = New MyButton()
        Me.btn請求データ印刷_一覧 = New System.Windows.Forms.Button()
        Me.btn請求データ印刷_様式 = New System.Windows.Forms.Button()
        Me.btn請求対象として登録 = New System.Windows.Forms.Button()
        Me.btn請求計算 = New System.Windows.Forms.Button()
        Me.btn選択先へ出力 = New System.Windows.Forms.Button()
        Me.chk委託先専門員番号の省略 = New System.Windows.Forms.CheckBox()
        Me.chk様式11 = New System.Windows.Forms.CheckBox()
        Me.chk様式2_3_6_8 = New System.Windows.Forms.CheckBox()
        Me.chk様式7 = New System.Windows.Forms.CheckBox()
        Me.cmb請求対象年月 = New System.Windows.Forms.ComboBox()
        Me.grpデータ出力先の選択 = New System.Windows.Forms.GroupBox()
        Me.grp請求データ出力先の状態 = New System.Windows.Forms.GroupBox()
        Me.grp請求計算対象の登録と計算 = New System.Windows.Forms.GroupBox()
        Me.lbl提供数 = New System.Windows.Forms.Label()
        Me.lbl給付数 = New System.Windows.Forms.Label()
        Me.lbl表示利用者数 = New System.Windows.Forms.Label()
        Me.lbl計画数 = New System.Windows.Forms.Label()
        Me.lbl選択利用者数 = New System.Windows.Forms.Label()
        Me.lst請求JOB = New FirstCareV5.MySelectList()
        Me.pnl_請求計算対象 = New System.Windows.Forms.Panel()
        Me.scrl対象者リスト = New System.Windows.Forms.VScrollBar()
        Me.btnMO_フロッピィ再表示 = New System.Windows.Forms.Button()
        Me.btnドライブ再表示 = New System.Windows.Forms.Button()
        Me.btnファイル削除 = New System.Windows.Forms.Button()
        Me.btn請求計算対象の登録と計算 = New FirstCareV5.MyButton()
        Me.chkMOに出力 = New System.Windows.Forms.CheckBox()
        Me.chk提供費01 = New System.Windows.Forms.CheckBox()
        Me.chk複数メディア分割 = New System.Windows.Forms.CheckBox()
        Me.chk計画費01 = New System.Windows.Forms.CheckBox()
        Me.cmbドライブ_国保連 = New System.Windows.Forms.ComboBox()
        Me.cmb事業所番号 = New System.Windows.Forms.ComboBox()
        Me.lbl氏名01 = New System.Windows.Forms.Label()
        Me.lbl被保番号01 = New System.Windows.Forms.Label()
        Me.lstフォルダ内容 = New FirstCareV5.MySelectList()
        Me.lst国保連ファイル = New System.Windows.Forms.ListBox()
        Me.pnl区分01 = New System.Windows.Forms.Panel()
        Me.radioCD_R用データ作成 = New System.Windows.Forms.RadioButton()
        Me.radioMOフロッピィ = New System.Windows.Forms.RadioButton()
        Me.radioTMSへ引き継ぎ = New System.Windows.Forms.RadioButton()
        Me.radioファーストケア伝送へ引き継ぎ = New System.Windows.Forms.RadioButton()
        Me.radio一括 = New System.Windows.Forms.RadioButton()
        Me.radio個別 = New System.Windows.Forms.RadioButton()
        Me.radio国保連伝送ソフトへ引継ぎ = New System.Windows.Forms.RadioButton()
        Me.radio国保連伝送ソフトへ引継ぎ_インターネット請求 = New System.Windows.Forms.RadioButton()
        Me.radioなし01 = New System.Windows.Forms.RadioButton()
        Me.radio修正01 = New System.Windows.Forms.RadioButton()
        Me.radio取消01 = New System.Windows.Forms.RadioButton()
        Me.radio新規01 = New System.Windows.Forms.RadioButton()
        Me.base対象者リスト_行.SuspendLayout()
        Me.grpデータ出力先の選択.SuspendLayout()
        Me.grp請求データ出力先の状態.SuspendLayout()
        Me.grp請求計算対象の登録と計算.SuspendLayout()
        Me.pnl_請求計算対象.SuspendLayout()
        Me.pnl区分01.SuspendLayout()
        CType(Me.base対象者リスト, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(8, 34)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(400, 40)
        '
        'base1
        '
        Me.base1.Location = New System.Drawing.Point(416, 8)
        Me.base1.Name = "base1"
        Me.base1.Size = New System.Drawing.Size(60, 20)
        '
        'base対象者リスト
        '
        Me.base対象者リスト.Location = New System.Drawing.Point(0, 0)
        Me.base対象者リスト.Name = "base対象者リスト"
        Me.base対象者リスト.Size = New System.Drawing.Size(588, 60)
        '
        'base対象者リスト_行
        '
        Me.base対象者リスト_行.Controls.Add(Me.chk提供費01)
        Me.base対象者リスト_行.Controls.Add(Me.chk計画費01)
        Me.base対象者リスト_行.Controls.Add(Me.lbl氏名01)
        Me.base対象者リスト_行.Controls.Add(Me.lbl被保番号01)
        Me.base対象者リスト_行.Controls.Add(Me.pnl区分01)
        Me.base対象者リスト_行.Controls.Add(Me.base対象者リスト)
        Me.base対象者リスト_行.Location = New System.Drawing.Point(8, 74)
        Me.base対象者リスト_行.Name = "base対象者リスト_行"
        Me.base対象者リスト_行.Size = New System.Drawing.Size(588, 240)
        '
        'btnValderiaProgress
        '
        Me.btnValderiaProgress.Location = New System.Drawing.Point(614, 74)
        Me.btnValderiaProgress.Name = "btnValderiaProgress"
        Me.btnValderiaProgress.Size = New System.Drawing.Size(150, 28)
        Me.btnValderiaProgress.Text = "ValderiaProgress"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(772, 74)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'btn委託手数料
        '
        Me.btn委託手数料.Location = New System.Drawing.Point(324, 330)
        Me.btn委託手数料.Name = "btn委託手数料"
        Me.btn委託手数料.Size = New System.Drawing.Size(150, 28)
        Me.btn委託手数料.Text = "委託手数料"
        '
        'btn給付管理票の結合
        '
        Me.btn給付管理票の結合.Location = New System.Drawing.Point(166, 330)
        Me.btn給付管理票の結合.Name = "btn給付管理票の結合"
        Me.btn給付管理票の結合.Size = New System.Drawing.Size(150, 28)
        Me.btn給付管理票の結合.Text = "給付管理票の結合"
        '
        'btn請求データ保存先の指定と出力
        '
        Me.btn請求データ保存先の指定と出力.Location = New System.Drawing.Point(640, 364)
        Me.btn請求データ保存先の指定と出力.Name = "btn請求データ保存先の指定と出力"
        Me.btn請求データ保存先の指定と出力.Size = New System.Drawing.Size(150, 28)
        Me.btn請求データ保存先の指定と出力.Text = "請求データ保存先の指定と出力"
        '
        'btn請求データ印刷_一覧
        '
        Me.btn請求データ印刷_一覧.Location = New System.Drawing.Point(166, 364)
        Me.btn請求データ印刷_一覧.Name = "btn請求データ印刷_一覧"
        Me.btn請求データ印刷_一覧.Size = New System.Drawing.Size(150, 28)
        Me.btn請求データ印刷_一覧.Text = "請求データ印刷_一覧"
        '
        'btn請求データ印刷_様式
        '
        Me.btn請求データ印刷_様式.Location = New System.Drawing.Point(324, 364)
        Me.btn請求データ印刷_様式.Name = "btn請求データ印刷_様式"
        Me.btn請求データ印刷_様式.Size = New System.Drawing.Size(150, 28)
        Me.btn請求データ印刷_様式.Text = "請求データ印刷_様式"
        '
        'btn請求対象として登録
        '
        Me.btn請求対象として登録.Location = New System.Drawing.Point(8, 330)
        Me.btn請求対象として登録.Name = "btn請求対象として登録"
        Me.btn請求対象として登録.Size = New System.Drawing.Size(150, 28)
        Me.btn請求対象として登録.Text = "請求対象として登録"
        '
        'btn請求計算
        '
        Me.btn請求計算.Location = New System.Drawing.Point(8, 364)
        Me.btn請求計算.Name = "btn請求計算"
        Me.btn請求計算.Size = New System.Drawing.Size(150, 28)
        Me.btn請求計算.Text = "請求計算"
        '
        'btn選択先へ出力
        '
        Me.btn選択先へ出力.Location = New System.Drawing.Point(482, 364)
        Me.btn選択先へ出力.Name = "btn選択先へ出力"
        Me.btn選択先へ出力.Size = New System.Drawing.Size(150, 28)
        Me.btn選択先へ出力.Text = "選択先へ出力"
        '
        'chk委託先専門員番号の省略
        '
        Me.chk委託先専門員番号の省略.Location = New System.Drawing.Point(632, 406)
        Me.chk委託先専門員番号の省略.Name = "chk委託先専門員番号の省略"
        Me.chk委託先専門員番号の省略.Size = New System.Drawing.Size(200, 22)
        Me.chk委託先専門員番号の省略.Text = "委託先専門員番号の省略"
        '
        'chk様式11
        '
        Me.chk様式11.Location = New System.Drawing.Point(8, 406)
        Me.chk様式11.Name = "chk様式11"
        Me.chk様式11.Size = New System.Drawing.Size(200, 22)
        Me.chk様式11.Text = "様式11"
        '
        'chk様式2_3_6_8
        '
        Me.chk様式2_3_6_8.Location = New System.Drawing.Point(424, 406)
        Me.chk様式2_3_6_8.Name = "chk様式2_3_6_8"
        Me.chk様式2_3_6_8.Size = New System.Drawing.Size(200, 22)
        Me.chk様式2_3_6_8.Text = "様式2_3_6_8"
        '
        'chk様式7
        '
        Me.chk様式7.Location = New System.Drawing.Point(216, 406)
        Me.chk様式7.Name = "chk様式7"
        Me.chk様式7.Size = New System.Drawing.Size(200, 22)
        Me.chk様式7.Text = "様式7"
        '
        'cmb請求対象年月
        '
        Me.cmb請求対象年月.Location = New System.Drawing.Point(8, 436)
        Me.cmb請求対象年月.Name = "cmb請求対象年月"
        Me.cmb請求対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'grpデータ出力先の選択
        '
        Me.grpデータ出力先の選択.Controls.Add(Me.radioCD_R用データ作成)
        Me.grpデータ出力先の選択.Controls.Add(Me.radioMOフロッピィ)
        Me.grpデータ出力先の選択.Controls.Add(Me.radioTMSへ引き継ぎ)
        Me.grpデータ出力先の選択.Controls.Add(Me.radioファーストケア伝送へ引き継ぎ)
        Me.grpデータ出力先の選択.Controls.Add(Me.radio国保連伝送ソフトへ引継ぎ)
        Me.grpデータ出力先の選択.Controls.Add(Me.radio国保連伝送ソフトへ引継ぎ_インターネット請求)
        Me.grpデータ出力先の選択.Location = New System.Drawing.Point(424, 436)
        Me.grpデータ出力先の選択.Name = "grpデータ出力先の選択"
        Me.grpデータ出力先の選択.Size = New System.Drawing.Size(424, 106)
        Me.grpデータ出力先の選択.Text = "データ出力先の選択"
        '
        'grp請求データ出力先の状態
        '
        Me.grp請求データ出力先の状態.Controls.Add(Me.btnMO_フロッピィ再表示)
        Me.grp請求データ出力先の状態.Controls.Add(Me.btnドライブ再表示)
        Me.grp請求データ出力先の状態.Controls.Add(Me.btnファイル削除)
        Me.grp請求データ出力先の状態.Controls.Add(Me.chkMOに出力)
        Me.grp請求データ出力先の状態.Controls.Add(Me.chk複数メディア分割)
        Me.grp請求データ出力先の状態.Controls.Add(Me.cmbドライブ_国保連)
        Me.grp請求データ出力先の状態.Controls.Add(Me.lstフォルダ内容)
        Me.grp請求データ出力先の状態.Controls.Add(Me.lst国保連ファイル)
        Me.grp請求データ出力先の状態.Location = New System.Drawing.Point(8, 548)
        Me.grp請求データ出力先の状態.Name = "grp請求データ出力先の状態"
        Me.grp請求データ出力先の状態.Size = New System.Drawing.Size(524, 296)
        Me.grp請求データ出力先の状態.Text = "請求データ出力先の状態"
        '
        'grp請求計算対象の登録と計算
        '
        Me.grp請求計算対象の登録と計算.Controls.Add(Me.btn請求計算対象の登録と計算)
        Me.grp請求計算対象の登録と計算.Controls.Add(Me.cmb事業所番号)
        Me.grp請求計算対象の登録と計算.Location = New System.Drawing.Point(8, 466)
        Me.grp請求計算対象の登録と計算.Name = "grp請求計算対象の登録と計算"
        Me.grp請求計算対象の登録と計算.Size = New System.Drawing.Size(374, 56)
        Me.grp請求計算対象の登録と計算.Text = "請求計算対象の登録と計算"
        '
        'lbl提供数
        '
        Me.lbl提供数.Location = New System.Drawing.Point(8, 850)
        Me.lbl提供数.Name = "lbl提供数"
        Me.lbl提供数.Size = New System.Drawing.Size(150, 20)
        Me.lbl提供数.Text = "提供数"
        '
        'lbl給付数
        '
        Me.lbl給付数.Location = New System.Drawing.Point(166, 850)
        Me.lbl給付数.Name = "lbl給付数"
        Me.lbl給付数.Size = New System.Drawing.Size(150, 20)
        Me.lbl給付数.Text = "給付数"
        '
        'lbl表示利用者数
        '
        Me.lbl表示利用者数.Location = New System.Drawing.Point(324, 850)
        Me.lbl表示利用者数.Name = "lbl表示利用者数"
        Me.lbl表示利用者数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示利用者数.Text = "表示利用者数"
        '
        'lbl計画数
        '
        Me.lbl計画数.Location = New System.Drawing.Point(482, 850)
        Me.lbl計画数.Name = "lbl計画数"
        Me.lbl計画数.Size = New System.Drawing.Size(150, 20)
        Me.lbl計画数.Text = "計画数"
        '
        'lbl選択利用者数
        '
        Me.lbl選択利用者数.Location = New System.Drawing.Point(640, 850)
        Me.lbl選択利用者数.Name = "lbl選択利用者数"
        Me.lbl選択利用者数.Size = New System.Drawing.Size(150, 20)
        Me.lbl選択利用者数.Text = "選択利用者数"
        '
        'lst請求JOB
        '
        Me.lst請求JOB.Location = New System.Drawing.Point(540, 548)
        Me.lst請求JOB.Name = "lst請求JOB"
        Me.lst請求JOB.Size = New System.Drawing.Size(300, 150)
        '
        'pnl_請求計算対象
        '
        Me.pnl_請求計算対象.Controls.Add(Me.radio一括)
        Me.pnl_請求計算対象.Controls.Add(Me.radio個別)
        Me.pnl_請求計算対象.Location = New System.Drawing.Point(540, 704)
        Me.pnl_請求計算対象.Name = "pnl_請求計算対象"
        Me.pnl_請求計算対象.Size = New System.Drawing.Size(424, 50)
        '
        'scrl対象者リスト
        '
        Me.scrl対象者リスト.Location = New System.Drawing.Point(596, 74)
        Me.scrl対象者リスト.Name = "scrl対象者リスト"
        Me.scrl対象者リスト.Size = New System.Drawing.Size(17, 22)
        '
        'btnMO_フロッピィ再表示
        '
        Me.btnMO_フロッピィ再表示.Location = New System.Drawing.Point(8, 20)
        Me.btnMO_フロッピィ再表示.Name = "btnMO_フロッピィ再表示"
        Me.btnMO_フロッピィ再表示.Size = New System.Drawing.Size(150, 28)
        Me.btnMO_フロッピィ再表示.Text = "MO_フロッピィ再表示"
        '
        'btnドライブ再表示
        '
        Me.btnドライブ再表示.Location = New System.Drawing.Point(166, 20)
        Me.btnドライブ再表示.Name = "btnドライブ再表示"
        Me.btnドライブ再表示.Size = New System.Drawing.Size(150, 28)
        Me.btnドライブ再表示.Text = "ドライブ再表示"
        '
        'btnファイル削除
        '
        Me.btnファイル削除.Location = New System.Drawing.Point(324, 20)
        Me.btnファイル削除.Name = "btnファイル削除"
        Me.btnファイル削除.Size = New System.Drawing.Size(150, 28)
        Me.btnファイル削除.Text = "ファイル削除"
        '
        'btn請求計算対象の登録と計算
        '
        Me.btn請求計算対象の登録と計算.Location = New System.Drawing.Point(8, 20)
        Me.btn請求計算対象の登録と計算.Name = "btn請求計算対象の登録と計算"
        Me.btn請求計算対象の登録と計算.Size = New System.Drawing.Size(150, 28)
        Me.btn請求計算対象の登録と計算.Text = "請求計算対象の登録と計算"
        '
        'chkMOに出力
        '
        Me.chkMOに出力.Location = New System.Drawing.Point(8, 54)
        Me.chkMOに出力.Name = "chkMOに出力"
        Me.chkMOに出力.Size = New System.Drawing.Size(200, 22)
        Me.chkMOに出力.Text = "MOに出力"
        '
        'chk提供費01
        '
        Me.chk提供費01.Location = New System.Drawing.Point(530, 1)
        Me.chk提供費01.Name = "chk提供費01"
        Me.chk提供費01.Size = New System.Drawing.Size(56, 18)
        Me.chk提供費01.Text = "提供費"
        '
        'chk複数メディア分割
        '
        Me.chk複数メディア分割.Location = New System.Drawing.Point(216, 54)
        Me.chk複数メディア分割.Name = "chk複数メディア分割"
        Me.chk複数メディア分割.Size = New System.Drawing.Size(200, 22)
        Me.chk複数メディア分割.Text = "複数メディア分割"
        '
        'chk計画費01
        '
        Me.chk計画費01.Location = New System.Drawing.Point(474, 1)
        Me.chk計画費01.Name = "chk計画費01"
        Me.chk計画費01.Size = New System.Drawing.Size(56, 18)
        Me.chk計画費01.Text = "計画費"
        '
        'cmbドライブ_国保連
        '
        Me.cmbドライブ_国保連.Location = New System.Drawing.Point(8, 82)
        Me.cmbドライブ_国保連.Name = "cmbドライブ_国保連"
        Me.cmbドライブ_国保連.Size = New System.Drawing.Size(200, 22)
        '
        'cmb事業所番号
        '
        Me.cmb事業所番号.Location = New System.Drawing.Point(166, 20)
        Me.cmb事業所番号.Name = "cmb事業所番号"
        Me.cmb事業所番号.Size = New System.Drawing.Size(200, 22)
        '
        'lbl氏名01
        '
        Me.lbl氏名01.Location = New System.Drawing.Point(4, 3)
        Me.lbl氏名01.Name = "lbl氏名01"
        Me.lbl氏名01.Size = New System.Drawing.Size(130, 15)
        Me.lbl氏名01.Text = ""
        '
        'lbl被保番号01
        '
        Me.lbl被保番号01.Location = New System.Drawing.Point(138, 3)
        Me.lbl被保番号01.Name = "lbl被保番号01"
        Me.lbl被保番号01.Size = New System.Drawing.Size(90, 15)
        Me.lbl被保番号01.Text = ""
        '
        'lstフォルダ内容
        '
        Me.lstフォルダ内容.Location = New System.Drawing.Point(216, 82)
        Me.lstフォルダ内容.Name = "lstフォルダ内容"
        Me.lstフォルダ内容.Size = New System.Drawing.Size(300, 100)
        '
        'lst国保連ファイル
        '
        Me.lst国保連ファイル.Location = New System.Drawing.Point(8, 188)
        Me.lst国保連ファイル.Name = "lst国保連ファイル"
        Me.lst国保連ファイル.Size = New System.Drawing.Size(300, 100)
        '
        'pnl区分01
        '
        Me.pnl区分01.Controls.Add(Me.radioなし01)
        Me.pnl区分01.Controls.Add(Me.radio修正01)
        Me.pnl区分01.Controls.Add(Me.radio取消01)
        Me.pnl区分01.Controls.Add(Me.radio新規01)
        Me.pnl区分01.Location = New System.Drawing.Point(232, 0)
        Me.pnl区分01.Name = "pnl区分01"
        Me.pnl区分01.Size = New System.Drawing.Size(240, 20)
        '
        'radioCD_R用データ作成
        '
        Me.radioCD_R用データ作成.Location = New System.Drawing.Point(8, 20)
        Me.radioCD_R用データ作成.Name = "radioCD_R用データ作成"
        Me.radioCD_R用データ作成.Size = New System.Drawing.Size(200, 22)
        Me.radioCD_R用データ作成.Text = "CD_R用データ作成"
        '
        'radioMOフロッピィ
        '
        Me.radioMOフロッピィ.Location = New System.Drawing.Point(216, 20)
        Me.radioMOフロッピィ.Name = "radioMOフロッピィ"
        Me.radioMOフロッピィ.Size = New System.Drawing.Size(200, 22)
        Me.radioMOフロッピィ.Text = "MOフロッピィ"
        '
        'radioTMSへ引き継ぎ
        '
        Me.radioTMSへ引き継ぎ.Location = New System.Drawing.Point(8, 48)
        Me.radioTMSへ引き継ぎ.Name = "radioTMSへ引き継ぎ"
        Me.radioTMSへ引き継ぎ.Size = New System.Drawing.Size(200, 22)
        Me.radioTMSへ引き継ぎ.Text = "TMSへ引き継ぎ"
        '
        'radioファーストケア伝送へ引き継ぎ
        '
        Me.radioファーストケア伝送へ引き継ぎ.Location = New System.Drawing.Point(216, 48)
        Me.radioファーストケア伝送へ引き継ぎ.Name = "radioファーストケア伝送へ引き継ぎ"
        Me.radioファーストケア伝送へ引き継ぎ.Size = New System.Drawing.Size(200, 22)
        Me.radioファーストケア伝送へ引き継ぎ.Text = "ファーストケア伝送へ引き継ぎ"
        '
        'radio一括
        '
        Me.radio一括.Location = New System.Drawing.Point(8, 20)
        Me.radio一括.Name = "radio一括"
        Me.radio一括.Size = New System.Drawing.Size(200, 22)
        Me.radio一括.Text = "一括"
        '
        'radio個別
        '
        Me.radio個別.Location = New System.Drawing.Point(216, 20)
        Me.radio個別.Name = "radio個別"
        Me.radio個別.Size = New System.Drawing.Size(200, 22)
        Me.radio個別.Text = "個別"
        '
        'radio国保連伝送ソフトへ引継ぎ
        '
        Me.radio国保連伝送ソフトへ引継ぎ.Location = New System.Drawing.Point(8, 76)
        Me.radio国保連伝送ソフトへ引継ぎ.Name = "radio国保連伝送ソフトへ引継ぎ"
        Me.radio国保連伝送ソフトへ引継ぎ.Size = New System.Drawing.Size(200, 22)
        Me.radio国保連伝送ソフトへ引継ぎ.Text = "国保連伝送ソフトへ引継ぎ"
        '
        'radio国保連伝送ソフトへ引継ぎ_インターネット請求
        '
        Me.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Location = New System.Drawing.Point(216, 76)
        Me.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Name = "radio国保連伝送ソフトへ引継ぎ_インターネット請求"
        Me.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Size = New System.Drawing.Size(200, 22)
        Me.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Text = "国保連伝送ソフトへ引継ぎ_インターネット請求"
        '
        'radioなし01
        '
        Me.radioなし01.Location = New System.Drawing.Point(180, 1)
        Me.radioなし01.Name = "radioなし01"
        Me.radioなし01.Size = New System.Drawing.Size(58, 18)
        Me.radioなし01.Text = "なし"
        '
        'radio修正01
        '
        Me.radio修正01.Location = New System.Drawing.Point(60, 1)
        Me.radio修正01.Name = "radio修正01"
        Me.radio修正01.Size = New System.Drawing.Size(58, 18)
        Me.radio修正01.Text = "修正"
        '
        'radio取消01
        '
        Me.radio取消01.Location = New System.Drawing.Point(120, 1)
        Me.radio取消01.Name = "radio取消01"
        Me.radio取消01.Size = New System.Drawing.Size(58, 18)
        Me.radio取消01.Text = "取消"
        '
        'radio新規01
        '
        Me.radio新規01.Location = New System.Drawing.Point(0, 1)
        Me.radio新規01.Name = "radio新規01"
        Me.radio新規01.Size = New System.Drawing.Size(58, 18)
        Me.radio新規01.Text = "新規"
        '
        'f請求_国保連or包括
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.base1)
        Me.Controls.Add(Me.base対象者リスト_行)
        Me.Controls.Add(Me.btnValderiaProgress)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn委託手数料)
        Me.Controls.Add(Me.btn給付管理票の結合)
        Me.Controls.Add(Me.btn請求データ保存先の指定と出力)
        Me.Controls.Add(Me.btn請求データ印刷_一覧)
        Me.Controls.Add(Me.btn請求データ印刷_様式)
        Me.Controls.Add(Me.btn請求対象として登録)
        Me.Controls.Add(Me.btn請求計算)
        Me.Controls.Add(Me.btn選択先へ出力)
        Me.Controls.Add(Me.chk委託先専門員番号の省略)
        Me.Controls.Add(Me.chk様式11)
        Me.Controls.Add(Me.chk様式2_3_6_8)
        Me.Controls.Add(Me.chk様式7)
        Me.Controls.Add(Me.cmb請求対象年月)
        Me.Controls.Add(Me.grpデータ出力先の選択)
        Me.Controls.Add(Me.grp請求データ出力先の状態)
        Me.Controls.Add(Me.grp請求計算対象の登録と計算)
        Me.Controls.Add(Me.lbl提供数)
        Me.Controls.Add(Me.lbl給付数)
        Me.Controls.Add(Me.lbl表示利用者数)
        Me.Controls.Add(Me.lbl計画数)
        Me.Controls.Add(Me.lbl選択利用者数)
        Me.Controls.Add(Me.lst請求JOB)
        Me.Controls.Add(Me.pnl_請求計算対象)
        Me.Controls.Add(Me.scrl対象者リスト)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f請求_国保連or包括"
        Me.ShowInTaskbar = False
        Me.Text = "f請求_国保連or包括"
        CType(Me.base対象者リスト, System.ComponentModel.ISupportInitialize).EndInit()
        Me.base対象者リスト_行.ResumeLayout(False)
        Me.grpデータ出力先の選択.ResumeLayout(False)
        Me.grp請求データ出力先の状態.ResumeLayout(False)
        Me.grp請求計算対象の登録と計算.ResumeLayout(False)
        Me.pnl_請求計算対象.ResumeLayout(False)
        Me.pnl区分01.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents base1 As System.Windows.Forms.Panel
    Friend WithEvents base対象者リスト As System.Windows.Forms.PictureBox
    Friend WithEvents base対象者リスト_行 As System.Windows.Forms.Panel
    Friend WithEvents btnValderiaProgress As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn委託手数料 As System.Windows.Forms.Button
    Friend WithEvents btn給付管理票の結合 As System.Windows.Forms.Button
    Friend WithEvents btn請求データ保存先の指定と出力 As MyButton
    Friend WithEvents btn請求データ印刷_一覧 As System.Windows.Forms.Button
    Friend WithEvents btn請求データ印刷_様式 As System.Windows.Forms.Button
    Friend WithEvents btn請求対象として登録 As System.Windows.Forms.Button
    Friend WithEvents btn請求計算 As System.Windows.Forms.Button
    Friend WithEvents btn選択先へ出力 As System.Windows.Forms.Button
    Friend WithEvents chk委託先専門員番号の省略 As System.Windows.Forms.CheckBox
    Friend WithEvents chk様式11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk様式2_3_6_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chk様式7 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb請求対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents grpデータ出力先の選択 As System.Windows.Forms.GroupBox
    Friend WithEvents grp請求データ出力先の状態 As System.Windows.Forms.GroupBox
    Friend WithEvents grp請求計算対象の登録と計算 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl提供数 As System.Windows.Forms.Label
    Friend WithEvents lbl給付数 As System.Windows.Forms.Label
    Friend WithEvents lbl表示利用者数 As System.Windows.Forms.Label
    Friend WithEvents lbl計画数 As System.Windows.Forms.Label
    Friend WithEvents lbl選択利用者数 As System.Windows.Forms.Label
    Friend WithEvents lst請求JOB As FirstCareV5.MySelectList
    Friend WithEvents pnl_請求計算対象 As System.Windows.Forms.Panel
    Friend WithEvents scrl対象者リスト As System.Windows.Forms.VScrollBar
    Friend WithEvents btnMO_フロッピィ再表示 As System.Windows.Forms.Button
    Friend WithEvents btnドライブ再表示 As System.Windows.Forms.Button
    Friend WithEvents btnファイル削除 As System.Windows.Forms.Button
    Friend WithEvents btn請求計算対象の登録と計算 As FirstCareV5.MyButton
    Friend WithEvents chkMOに出力 As System.Windows.Forms.CheckBox
    Friend WithEvents chk提供費01 As System.Windows.Forms.CheckBox
    Friend WithEvents chk複数メディア分割 As System.Windows.Forms.CheckBox
    Friend WithEvents chk計画費01 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbドライブ_国保連 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb事業所番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl氏名01 As System.Windows.Forms.Label
    Friend WithEvents lbl被保番号01 As System.Windows.Forms.Label
    Friend WithEvents lstフォルダ内容 As FirstCareV5.MySelectList
    Friend WithEvents lst国保連ファイル As System.Windows.Forms.ListBox
    Friend WithEvents pnl区分01 As System.Windows.Forms.Panel
    Friend WithEvents radioCD_R用データ作成 As System.Windows.Forms.RadioButton
    Friend WithEvents radioMOフロッピィ As System.Windows.Forms.RadioButton
    Friend WithEvents radioTMSへ引き継ぎ As System.Windows.Forms.RadioButton
    Friend WithEvents radioファーストケア伝送へ引き継ぎ As System.Windows.Forms.RadioButton
    Friend WithEvents radio一括 As System.Windows.Forms.RadioButton
    Friend WithEvents radio個別 As System.Windows.Forms.RadioButton
    Friend WithEvents radio国保連伝送ソフトへ引継ぎ As System.Windows.Forms.RadioButton
    Friend WithEvents radio国保連伝送ソフトへ引継ぎ_インターネット請求 As System.Windows.Forms.RadioButton
    Friend WithEvents radioなし01 As System.Windows.Forms.RadioButton
    Friend WithEvents radio修正01 As System.Windows.Forms.RadioButton
    Friend WithEvents radio取消01 As System.Windows.Forms.RadioButton
    Friend WithEvents radio新規01 As System.Windows.Forms.RadioButton
End Class
