' f登録_初期情報画面: the opening part of InitializeComponent (creation of the controls that Part2-Part26 lay out, then the calls to those parts), written from the parts themselves and from the controls the controller c登録_初期値情報画面 reads
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_初期情報画面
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

    Friend WithEvents 訪問入浴介護 As System.Windows.Forms.TabPage
    Friend WithEvents 訪問看護 As System.Windows.Forms.TabPage
    Friend WithEvents 訪問リハビリ As System.Windows.Forms.TabPage
    Friend WithEvents 通所介護 As System.Windows.Forms.TabPage
    Friend WithEvents chk機能ボタンクリック時に一覧表示画面を表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chk保存確認 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ComboBox33 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox34 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ComboBox35 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox39 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox40 As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ComboBox41 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox42 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox43 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox44 As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ComboBox45 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox46 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ComboBox47 As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ComboBox48 As System.Windows.Forms.ComboBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ComboBox49 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox50 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox51 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox52 As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ComboBox53 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox54 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox55 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox56 As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ComboBox57 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox58 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ComboBox59 As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents ComboBox60 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox61 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox62 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox63 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox64 As System.Windows.Forms.ComboBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ComboBox65 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox66 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox67 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox68 As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents ComboBox69 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox70 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents ComboBox71 As System.Windows.Forms.ComboBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents ComboBox72 As System.Windows.Forms.ComboBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ComboBox73 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox74 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox75 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox76 As System.Windows.Forms.ComboBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents ComboBox77 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox78 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox79 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox80 As System.Windows.Forms.ComboBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents ComboBox81 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox82 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents ComboBox83 As System.Windows.Forms.ComboBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents ComboBox84 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox85 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox86 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox87 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox88 As System.Windows.Forms.ComboBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents ComboBox89 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox90 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox91 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox92 As System.Windows.Forms.ComboBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents ComboBox93 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox94 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl6 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ComboBox95 As System.Windows.Forms.ComboBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents ComboBox96 As System.Windows.Forms.ComboBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents ComboBox97 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox98 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox99 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox100 As System.Windows.Forms.ComboBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents ComboBox101 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox102 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox103 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox104 As System.Windows.Forms.ComboBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents ComboBox105 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox106 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents ComboBox107 As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents ComboBox108 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox109 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox110 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox111 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox112 As System.Windows.Forms.ComboBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents ComboBox113 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox114 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox115 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox116 As System.Windows.Forms.ComboBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents ComboBox117 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox118 As System.Windows.Forms.ComboBox

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.共通 = New System.Windows.Forms.TabPage()
        Me.居宅介護支援 = New System.Windows.Forms.TabPage()
        Me.訪問介護 = New System.Windows.Forms.TabPage()
        Me.訪問入浴介護 = New System.Windows.Forms.TabPage()
        Me.訪問看護 = New System.Windows.Forms.TabPage()
        Me.訪問リハビリ = New System.Windows.Forms.TabPage()
        Me.通所介護 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.zTab_共通 = New System.Windows.Forms.TabControl()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage経過記録 = New System.Windows.Forms.TabPage()
        Me.tabPage食事関係 = New System.Windows.Forms.TabPage()
        Me.tabPageバイタル = New System.Windows.Forms.TabPage()
        Me.TabPage排泄関係 = New System.Windows.Forms.TabPage()
        Me.TabPage入浴関係 = New System.Windows.Forms.TabPage()
        Me.TabPage勤務帯 = New System.Windows.Forms.TabPage()
        Me.TabPage消費税 = New System.Windows.Forms.TabPage()
        Me.TabPage表示条件設定 = New System.Windows.Forms.TabPage()
        Me.GroupBox67 = New System.Windows.Forms.GroupBox()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.zBase高齢者住宅版_経過記録への反映オプション = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grp印刷位置調整 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.chk機能ボタンクリック時に一覧表示画面を表示 = New System.Windows.Forms.CheckBox()
        Me.chk保存確認 = New System.Windows.Forms.CheckBox()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.btnロゴ設定 = New System.Windows.Forms.Button()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox70 = New System.Windows.Forms.GroupBox()
        Me.btn支援経過_文例 = New System.Windows.Forms.Button()
        Me.btn支援経過_場所 = New System.Windows.Forms.Button()
        Me.btn支援経過_分類 = New System.Windows.Forms.Button()
        Me.dgv経過記録_場所 = New System.Windows.Forms.DataGridView()
        Me.Label385 = New System.Windows.Forms.Label()
        Me.dgv経過記録_文例 = New System.Windows.Forms.DataGridView()
        Me.dgv経過記録_分類 = New System.Windows.Forms.DataGridView()
        Me.Label386 = New System.Windows.Forms.Label()
        Me.Label387 = New System.Windows.Forms.Label()
        Me.chk履歴有無 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.btnその他水分摂取_内容 = New System.Windows.Forms.Button()
        Me.dgvその他水分摂取_内容 = New System.Windows.Forms.DataGridView()
        Me.Label388 = New System.Windows.Forms.Label()
        Me.GroupBox68 = New System.Windows.Forms.GroupBox()
        Me.gb食事時間 = New System.Windows.Forms.GroupBox()
        Me.rdbおやつ_午前と午後 = New System.Windows.Forms.RadioButton()
        Me.rdbおやつ_午後のみ = New System.Windows.Forms.RadioButton()
        Me.Label363 = New System.Windows.Forms.Label()
        Me.Label362 = New System.Windows.Forms.Label()
        Me.Label361 = New System.Windows.Forms.Label()
        Me.lbl食事時間_amおやつ = New System.Windows.Forms.Label()
        Me.Label359 = New System.Windows.Forms.Label()
        Me.GroupBox81 = New System.Windows.Forms.GroupBox()
        Me.Label397 = New System.Windows.Forms.Label()
        Me.Label396 = New System.Windows.Forms.Label()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label373 = New System.Windows.Forms.Label()
        Me.Label372 = New System.Windows.Forms.Label()
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label370 = New System.Windows.Forms.Label()
        Me.Label324 = New System.Windows.Forms.Label()
        Me.Label365 = New System.Windows.Forms.Label()
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label369 = New System.Windows.Forms.Label()
        Me.LabelIconEx = New System.Windows.Forms.Label()
        Me.btn排泄_アイコン = New System.Windows.Forms.Button()
        Me.排泄記録_排泄アイコンリスト = New System.Windows.Forms.DataGridView()
        Me.Label394 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label389 = New System.Windows.Forms.Label()
        Me.btn排泄記録_排泄用具 = New System.Windows.Forms.Button()
        Me.dgv排泄記録_排泄用具 = New System.Windows.Forms.DataGridView()
        Me.Label390 = New System.Windows.Forms.Label()
        Me.btn排泄記録_排便形態 = New System.Windows.Forms.Button()
        Me.dgv排泄記録_排便形態 = New System.Windows.Forms.DataGridView()
        Me.Label391 = New System.Windows.Forms.Label()
        Me.btn排泄記録_排便量 = New System.Windows.Forms.Button()
        Me.dgv排泄記録_排便量 = New System.Windows.Forms.DataGridView()
        Me.Label392 = New System.Windows.Forms.Label()
        Me.btn排泄記録_排尿形態 = New System.Windows.Forms.Button()
        Me.dgv排泄記録_排尿形態 = New System.Windows.Forms.DataGridView()
        Me.Label393 = New System.Windows.Forms.Label()
        Me.btn排泄記録_排尿量 = New System.Windows.Forms.Button()
        Me.dgv排泄記録_排尿量 = New System.Windows.Forms.DataGridView()
        Me.btn入浴記録_入浴方法 = New System.Windows.Forms.Button()
        Me.dgv入浴記録_入浴方法 = New System.Windows.Forms.DataGridView()
        Me.Label395 = New System.Windows.Forms.Label()
        Me.GroupBox85 = New System.Windows.Forms.GroupBox()
        Me.Label537 = New System.Windows.Forms.Label()
        Me.Label536 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label540 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label539 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label538 = New System.Windows.Forms.Label()
        Me.cmb掲載期間3 = New System.Windows.Forms.ComboBox()
        Me.cmb掲載期間1 = New System.Windows.Forms.ComboBox()
        Me.cmb掲載期間2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox88 = New System.Windows.Forms.GroupBox()
        Me.GroupBox87 = New System.Windows.Forms.GroupBox()
        Me.txt消費税_インボイス番号 = New System.Windows.Forms.TextBox()
        Me.Label548 = New System.Windows.Forms.Label()
        Me.chk消費税_インボイス番号出力 = New System.Windows.Forms.CheckBox()
        Me.GroupBox130 = New System.Windows.Forms.GroupBox()
        Me.GroupBox129 = New System.Windows.Forms.GroupBox()
        Me.Label550 = New System.Windows.Forms.Label()
        Me.Label549 = New System.Windows.Forms.Label()
        Me.rdb消費税_端数処理_四捨五入 = New System.Windows.Forms.RadioButton()
        Me.rdb消費税_端数処理_切り上げ = New System.Windows.Forms.RadioButton()
        Me.rdb消費税_端数処理_切り捨て = New System.Windows.Forms.RadioButton()
        Me.Label547 = New System.Windows.Forms.Label()
        Me.Link消費税外税計算単位 = New System.Windows.Forms.LinkLabel()
        Me.Label1008 = New System.Windows.Forms.Label()
        Me.rdb消費税_計算単位_保険外のみ別 = New System.Windows.Forms.RadioButton()
        Me.rdb消費税_計算単位_サービス種類別 = New System.Windows.Forms.RadioButton()
        Me.rdb消費税_計算単位_全サービス種類 = New System.Windows.Forms.RadioButton()
        Me.grp標準アセスメント_表示モード制御 = New System.Windows.Forms.GroupBox()
        Me.chk標準アセスメント_表示モード変更 = New System.Windows.Forms.CheckBox()
        Me.chk標準アセスメント_表示モード制御 = New System.Windows.Forms.CheckBox()
        Me.gb居宅介護支援_包括請求 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk様式第7の3は出力しない = New System.Windows.Forms.CheckBox()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel149 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label446 = New System.Windows.Forms.Label()
        Me.lbl係数_暫定_事業 = New System.Windows.Forms.Label()
        Me.lbl係数_暫定_要支援 = New System.Windows.Forms.Label()
        Me.lbl係数_暫定_要介護 = New System.Windows.Forms.Label()
        Me.lbl係数_全事業2 = New System.Windows.Forms.Label()
        Me.lbl係数_全要支援2 = New System.Windows.Forms.Label()
        Me.lbl係数_全事業 = New System.Windows.Forms.Label()
        Me.lbl係数_全要支援 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.介護給付 = New System.Windows.Forms.TabPage()
        Me.予防給付 = New System.Windows.Forms.TabPage()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.TabPage31 = New System.Windows.Forms.TabPage()
        Me.GroupBox90 = New System.Windows.Forms.GroupBox()
        Me.GroupBox61 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label563 = New System.Windows.Forms.Label()
        Me.ComboBox361 = New System.Windows.Forms.ComboBox()
        Me.Label564 = New System.Windows.Forms.Label()
        Me.Label565 = New System.Windows.Forms.Label()
        Me.ComboBox362 = New System.Windows.Forms.ComboBox()
        Me.Label566 = New System.Windows.Forms.Label()
        Me.ComboBox363 = New System.Windows.Forms.ComboBox()
        Me.ComboBox364 = New System.Windows.Forms.ComboBox()
        Me.ComboBox365 = New System.Windows.Forms.ComboBox()
        Me.ComboBox366 = New System.Windows.Forms.ComboBox()
        Me.Label567 = New System.Windows.Forms.Label()
        Me.Label568 = New System.Windows.Forms.Label()
        Me.Label569 = New System.Windows.Forms.Label()
        Me.Label570 = New System.Windows.Forms.Label()
        Me.ComboBox367 = New System.Windows.Forms.ComboBox()
        Me.ComboBox368 = New System.Windows.Forms.ComboBox()
        Me.ComboBox369 = New System.Windows.Forms.ComboBox()
        Me.ComboBox370 = New System.Windows.Forms.ComboBox()
        Me.Label571 = New System.Windows.Forms.Label()
        Me.Label572 = New System.Windows.Forms.Label()
        Me.Label573 = New System.Windows.Forms.Label()
        Me.Label574 = New System.Windows.Forms.Label()
        Me.ComboBox371 = New System.Windows.Forms.ComboBox()
        Me.ComboBox372 = New System.Windows.Forms.ComboBox()
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label349 = New System.Windows.Forms.Label()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmb分類 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox91 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label575 = New System.Windows.Forms.Label()
        Me.ComboBox373 = New System.Windows.Forms.ComboBox()
        Me.Label576 = New System.Windows.Forms.Label()
        Me.Label577 = New System.Windows.Forms.Label()
        Me.Label578 = New System.Windows.Forms.Label()
        Me.ComboBox374 = New System.Windows.Forms.ComboBox()
        Me.ComboBox375 = New System.Windows.Forms.ComboBox()
        Me.ComboBox376 = New System.Windows.Forms.ComboBox()
        Me.ComboBox377 = New System.Windows.Forms.ComboBox()
        Me.ComboBox378 = New System.Windows.Forms.ComboBox()
        Me.Label579 = New System.Windows.Forms.Label()
        Me.Label580 = New System.Windows.Forms.Label()
        Me.Label581 = New System.Windows.Forms.Label()
        Me.Label582 = New System.Windows.Forms.Label()
        Me.ComboBox379 = New System.Windows.Forms.ComboBox()
        Me.ComboBox380 = New System.Windows.Forms.ComboBox()
        Me.ComboBox381 = New System.Windows.Forms.ComboBox()
        Me.ComboBox382 = New System.Windows.Forms.ComboBox()
        Me.Label583 = New System.Windows.Forms.Label()
        Me.Label584 = New System.Windows.Forms.Label()
        Me.Label585 = New System.Windows.Forms.Label()
        Me.Label586 = New System.Windows.Forms.Label()
        Me.ComboBox383 = New System.Windows.Forms.ComboBox()
        Me.ComboBox384 = New System.Windows.Forms.ComboBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.GroupBox92 = New System.Windows.Forms.GroupBox()
        Me.GroupBox71 = New System.Windows.Forms.GroupBox()
        Me.Label587 = New System.Windows.Forms.Label()
        Me.ComboBox385 = New System.Windows.Forms.ComboBox()
        Me.Label588 = New System.Windows.Forms.Label()
        Me.Label589 = New System.Windows.Forms.Label()
        Me.Label590 = New System.Windows.Forms.Label()
        Me.ComboBox386 = New System.Windows.Forms.ComboBox()
        Me.ComboBox387 = New System.Windows.Forms.ComboBox()
        Me.ComboBox388 = New System.Windows.Forms.ComboBox()
        Me.ComboBox389 = New System.Windows.Forms.ComboBox()
        Me.ComboBox390 = New System.Windows.Forms.ComboBox()
        Me.Label591 = New System.Windows.Forms.Label()
        Me.Label592 = New System.Windows.Forms.Label()
        Me.Label593 = New System.Windows.Forms.Label()
        Me.Label594 = New System.Windows.Forms.Label()
        Me.ComboBox391 = New System.Windows.Forms.ComboBox()
        Me.ComboBox392 = New System.Windows.Forms.ComboBox()
        Me.ComboBox393 = New System.Windows.Forms.ComboBox()
        Me.ComboBox394 = New System.Windows.Forms.ComboBox()
        Me.Label595 = New System.Windows.Forms.Label()
        Me.Label596 = New System.Windows.Forms.Label()
        Me.Label597 = New System.Windows.Forms.Label()
        Me.Label598 = New System.Windows.Forms.Label()
        Me.ComboBox395 = New System.Windows.Forms.ComboBox()
        Me.ComboBox396 = New System.Windows.Forms.ComboBox()
        Me.Label422 = New System.Windows.Forms.Label()
        Me.cmb付帯_A1_分類4 = New System.Windows.Forms.ComboBox()
        Me.Label423 = New System.Windows.Forms.Label()
        Me.Label424 = New System.Windows.Forms.Label()
        Me.Label425 = New System.Windows.Forms.Label()
        Me.cmb付帯_A1_分類1 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_名称6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_名称1 = New System.Windows.Forms.ComboBox()
        Me.Label426 = New System.Windows.Forms.Label()
        Me.Label427 = New System.Windows.Forms.Label()
        Me.Label428 = New System.Windows.Forms.Label()
        Me.Label429 = New System.Windows.Forms.Label()
        Me.cmb付帯_A1_分類3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_分類6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_分類5 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_分類2 = New System.Windows.Forms.ComboBox()
        Me.Label430 = New System.Windows.Forms.Label()
        Me.Label431 = New System.Windows.Forms.Label()
        Me.Label432 = New System.Windows.Forms.Label()
        Me.Label433 = New System.Windows.Forms.Label()
        Me.cmb付帯_A1_名称2 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A1_名称5 = New System.Windows.Forms.ComboBox()
        Me.GroupBox93 = New System.Windows.Forms.GroupBox()
        Me.GroupBox77 = New System.Windows.Forms.GroupBox()
        Me.Label599 = New System.Windows.Forms.Label()
        Me.ComboBox397 = New System.Windows.Forms.ComboBox()
        Me.Label600 = New System.Windows.Forms.Label()
        Me.Label601 = New System.Windows.Forms.Label()
        Me.Label602 = New System.Windows.Forms.Label()
        Me.ComboBox398 = New System.Windows.Forms.ComboBox()
        Me.ComboBox399 = New System.Windows.Forms.ComboBox()
        Me.ComboBox400 = New System.Windows.Forms.ComboBox()
        Me.ComboBox401 = New System.Windows.Forms.ComboBox()
        Me.ComboBox402 = New System.Windows.Forms.ComboBox()
        Me.Label603 = New System.Windows.Forms.Label()
        Me.Label604 = New System.Windows.Forms.Label()
        Me.Label605 = New System.Windows.Forms.Label()
        Me.Label606 = New System.Windows.Forms.Label()
        Me.ComboBox403 = New System.Windows.Forms.ComboBox()
        Me.ComboBox404 = New System.Windows.Forms.ComboBox()
        Me.ComboBox405 = New System.Windows.Forms.ComboBox()
        Me.ComboBox406 = New System.Windows.Forms.ComboBox()
        Me.Label607 = New System.Windows.Forms.Label()
        Me.Label608 = New System.Windows.Forms.Label()
        Me.Label609 = New System.Windows.Forms.Label()
        Me.Label610 = New System.Windows.Forms.Label()
        Me.ComboBox407 = New System.Windows.Forms.ComboBox()
        Me.ComboBox408 = New System.Windows.Forms.ComboBox()
        Me.Label464 = New System.Windows.Forms.Label()
        Me.cmb付帯_A2_分類4 = New System.Windows.Forms.ComboBox()
        Me.Label465 = New System.Windows.Forms.Label()
        Me.Label466 = New System.Windows.Forms.Label()
        Me.Label467 = New System.Windows.Forms.Label()
        Me.cmb付帯_A2_分類1 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_名称6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_名称1 = New System.Windows.Forms.ComboBox()
        Me.Label468 = New System.Windows.Forms.Label()
        Me.Label469 = New System.Windows.Forms.Label()
        Me.Label470 = New System.Windows.Forms.Label()
        Me.Label471 = New System.Windows.Forms.Label()
        Me.cmb付帯_A2_分類3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_分類6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_分類5 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_分類2 = New System.Windows.Forms.ComboBox()
        Me.Label472 = New System.Windows.Forms.Label()
        Me.Label473 = New System.Windows.Forms.Label()
        Me.Label474 = New System.Windows.Forms.Label()
        Me.Label475 = New System.Windows.Forms.Label()
        Me.cmb付帯_A2_名称2 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A2_名称5 = New System.Windows.Forms.ComboBox()
        Me.GroupBox94 = New System.Windows.Forms.GroupBox()
        Me.GroupBox80 = New System.Windows.Forms.GroupBox()
        Me.Label611 = New System.Windows.Forms.Label()
        Me.ComboBox409 = New System.Windows.Forms.ComboBox()
        Me.Label612 = New System.Windows.Forms.Label()
        Me.Label613 = New System.Windows.Forms.Label()
        Me.Label614 = New System.Windows.Forms.Label()
        Me.ComboBox410 = New System.Windows.Forms.ComboBox()
        Me.ComboBox411 = New System.Windows.Forms.ComboBox()
        Me.ComboBox412 = New System.Windows.Forms.ComboBox()
        Me.ComboBox413 = New System.Windows.Forms.ComboBox()
        Me.ComboBox414 = New System.Windows.Forms.ComboBox()
        Me.Label615 = New System.Windows.Forms.Label()
        Me.Label616 = New System.Windows.Forms.Label()
        Me.Label617 = New System.Windows.Forms.Label()
        Me.Label618 = New System.Windows.Forms.Label()
        Me.ComboBox415 = New System.Windows.Forms.ComboBox()
        Me.ComboBox416 = New System.Windows.Forms.ComboBox()
        Me.ComboBox417 = New System.Windows.Forms.ComboBox()
        Me.ComboBox418 = New System.Windows.Forms.ComboBox()
        Me.Label619 = New System.Windows.Forms.Label()
        Me.Label620 = New System.Windows.Forms.Label()
        Me.Label621 = New System.Windows.Forms.Label()
        Me.Label622 = New System.Windows.Forms.Label()
        Me.ComboBox419 = New System.Windows.Forms.ComboBox()
        Me.ComboBox420 = New System.Windows.Forms.ComboBox()
        Me.Label488 = New System.Windows.Forms.Label()
        Me.cmb付帯_A3_分類4 = New System.Windows.Forms.ComboBox()
        Me.Label489 = New System.Windows.Forms.Label()
        Me.Label490 = New System.Windows.Forms.Label()
        Me.Label491 = New System.Windows.Forms.Label()
        Me.cmb付帯_A3_分類1 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_名称6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_名称1 = New System.Windows.Forms.ComboBox()
        Me.Label492 = New System.Windows.Forms.Label()
        Me.Label493 = New System.Windows.Forms.Label()
        Me.Label494 = New System.Windows.Forms.Label()
        Me.Label495 = New System.Windows.Forms.Label()
        Me.cmb付帯_A3_分類3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_分類6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_分類5 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_分類2 = New System.Windows.Forms.ComboBox()
        Me.Label496 = New System.Windows.Forms.Label()
        Me.Label497 = New System.Windows.Forms.Label()
        Me.Label498 = New System.Windows.Forms.Label()
        Me.Label499 = New System.Windows.Forms.Label()
        Me.cmb付帯_A3_名称2 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A3_名称5 = New System.Windows.Forms.ComboBox()
        Me.GroupBox95 = New System.Windows.Forms.GroupBox()
        Me.GroupBox82 = New System.Windows.Forms.GroupBox()
        Me.Label623 = New System.Windows.Forms.Label()
        Me.ComboBox421 = New System.Windows.Forms.ComboBox()
        Me.Label624 = New System.Windows.Forms.Label()
        Me.Label625 = New System.Windows.Forms.Label()
        Me.Label626 = New System.Windows.Forms.Label()
        Me.ComboBox422 = New System.Windows.Forms.ComboBox()
        Me.ComboBox423 = New System.Windows.Forms.ComboBox()
        Me.ComboBox424 = New System.Windows.Forms.ComboBox()
        Me.ComboBox425 = New System.Windows.Forms.ComboBox()
        Me.ComboBox426 = New System.Windows.Forms.ComboBox()
        Me.Label627 = New System.Windows.Forms.Label()
        Me.Label628 = New System.Windows.Forms.Label()
        Me.Label629 = New System.Windows.Forms.Label()
        Me.Label630 = New System.Windows.Forms.Label()
        Me.ComboBox427 = New System.Windows.Forms.ComboBox()
        Me.ComboBox428 = New System.Windows.Forms.ComboBox()
        Me.ComboBox429 = New System.Windows.Forms.ComboBox()
        Me.ComboBox430 = New System.Windows.Forms.ComboBox()
        Me.Label631 = New System.Windows.Forms.Label()
        Me.Label632 = New System.Windows.Forms.Label()
        Me.Label633 = New System.Windows.Forms.Label()
        Me.Label634 = New System.Windows.Forms.Label()
        Me.ComboBox431 = New System.Windows.Forms.ComboBox()
        Me.ComboBox432 = New System.Windows.Forms.ComboBox()
        Me.Label500 = New System.Windows.Forms.Label()
        Me.cmb付帯_A4_分類4 = New System.Windows.Forms.ComboBox()
        Me.Label501 = New System.Windows.Forms.Label()
        Me.Label502 = New System.Windows.Forms.Label()
        Me.Label503 = New System.Windows.Forms.Label()
        Me.cmb付帯_A4_分類1 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_名称6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_名称1 = New System.Windows.Forms.ComboBox()
        Me.Label504 = New System.Windows.Forms.Label()
        Me.Label505 = New System.Windows.Forms.Label()
        Me.Label506 = New System.Windows.Forms.Label()
        Me.Label507 = New System.Windows.Forms.Label()
        Me.cmb付帯_A4_分類3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_分類6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_分類5 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_分類2 = New System.Windows.Forms.ComboBox()
        Me.Label508 = New System.Windows.Forms.Label()
        Me.Label509 = New System.Windows.Forms.Label()
        Me.Label510 = New System.Windows.Forms.Label()
        Me.Label511 = New System.Windows.Forms.Label()
        Me.cmb付帯_A4_名称2 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A4_名称5 = New System.Windows.Forms.ComboBox()
        Me.GroupBox131 = New System.Windows.Forms.GroupBox()
        Me.Label1010 = New System.Windows.Forms.Label()
        Me.chk土曜日も休日 = New System.Windows.Forms.CheckBox()
        Me.Label1009 = New System.Windows.Forms.Label()
        Me.Label1007 = New System.Windows.Forms.Label()
        Me.cmb賃金計算締日 = New System.Windows.Forms.ComboBox()
        Me.chk賃金計算締め日基準 = New System.Windows.Forms.CheckBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox96 = New System.Windows.Forms.GroupBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label635 = New System.Windows.Forms.Label()
        Me.ComboBox433 = New System.Windows.Forms.ComboBox()
        Me.Label636 = New System.Windows.Forms.Label()
        Me.Label637 = New System.Windows.Forms.Label()
        Me.ComboBox434 = New System.Windows.Forms.ComboBox()
        Me.Label638 = New System.Windows.Forms.Label()
        Me.ComboBox435 = New System.Windows.Forms.ComboBox()
        Me.ComboBox436 = New System.Windows.Forms.ComboBox()
        Me.ComboBox437 = New System.Windows.Forms.ComboBox()
        Me.ComboBox438 = New System.Windows.Forms.ComboBox()
        Me.Label639 = New System.Windows.Forms.Label()
        Me.Label640 = New System.Windows.Forms.Label()
        Me.Label641 = New System.Windows.Forms.Label()
        Me.Label642 = New System.Windows.Forms.Label()
        Me.ComboBox439 = New System.Windows.Forms.ComboBox()
        Me.ComboBox440 = New System.Windows.Forms.ComboBox()
        Me.ComboBox441 = New System.Windows.Forms.ComboBox()
        Me.ComboBox442 = New System.Windows.Forms.ComboBox()
        Me.Label643 = New System.Windows.Forms.Label()
        Me.Label644 = New System.Windows.Forms.Label()
        Me.Label645 = New System.Windows.Forms.Label()
        Me.Label646 = New System.Windows.Forms.Label()
        Me.ComboBox443 = New System.Windows.Forms.ComboBox()
        Me.ComboBox444 = New System.Windows.Forms.ComboBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.GroupBox97 = New System.Windows.Forms.GroupBox()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label647 = New System.Windows.Forms.Label()
        Me.ComboBox445 = New System.Windows.Forms.ComboBox()
        Me.Label648 = New System.Windows.Forms.Label()
        Me.Label649 = New System.Windows.Forms.Label()
        Me.Label650 = New System.Windows.Forms.Label()
        Me.ComboBox446 = New System.Windows.Forms.ComboBox()
        Me.ComboBox447 = New System.Windows.Forms.ComboBox()
        Me.ComboBox448 = New System.Windows.Forms.ComboBox()
        Me.ComboBox449 = New System.Windows.Forms.ComboBox()
        Me.ComboBox450 = New System.Windows.Forms.ComboBox()
        Me.Label651 = New System.Windows.Forms.Label()
        Me.Label652 = New System.Windows.Forms.Label()
        Me.Label653 = New System.Windows.Forms.Label()
        Me.Label654 = New System.Windows.Forms.Label()
        Me.ComboBox451 = New System.Windows.Forms.ComboBox()
        Me.ComboBox452 = New System.Windows.Forms.ComboBox()
        Me.ComboBox453 = New System.Windows.Forms.ComboBox()
        Me.ComboBox454 = New System.Windows.Forms.ComboBox()
        Me.Label655 = New System.Windows.Forms.Label()
        Me.Label656 = New System.Windows.Forms.Label()
        Me.Label657 = New System.Windows.Forms.Label()
        Me.Label658 = New System.Windows.Forms.Label()
        Me.ComboBox455 = New System.Windows.Forms.ComboBox()
        Me.ComboBox456 = New System.Windows.Forms.ComboBox()
        Me.chk職員３人 = New System.Windows.Forms.CheckBox()
        Me.chk清拭 = New System.Windows.Forms.CheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.ComboBox37 = New System.Windows.Forms.ComboBox()
        Me.ComboBox38 = New System.Windows.Forms.ComboBox()
        Me.ComboBox39 = New System.Windows.Forms.ComboBox()
        Me.ComboBox40 = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ComboBox41 = New System.Windows.Forms.ComboBox()
        Me.ComboBox42 = New System.Windows.Forms.ComboBox()
        Me.ComboBox43 = New System.Windows.Forms.ComboBox()
        Me.ComboBox44 = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ComboBox45 = New System.Windows.Forms.ComboBox()
        Me.ComboBox46 = New System.Windows.Forms.ComboBox()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.tpg医療保険 = New System.Windows.Forms.TabPage()
        Me.GroupBox98 = New System.Windows.Forms.GroupBox()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label659 = New System.Windows.Forms.Label()
        Me.ComboBox457 = New System.Windows.Forms.ComboBox()
        Me.Label660 = New System.Windows.Forms.Label()
        Me.Label661 = New System.Windows.Forms.Label()
        Me.ComboBox458 = New System.Windows.Forms.ComboBox()
        Me.Label662 = New System.Windows.Forms.Label()
        Me.ComboBox459 = New System.Windows.Forms.ComboBox()
        Me.ComboBox460 = New System.Windows.Forms.ComboBox()
        Me.ComboBox461 = New System.Windows.Forms.ComboBox()
        Me.ComboBox462 = New System.Windows.Forms.ComboBox()
        Me.Label663 = New System.Windows.Forms.Label()
        Me.Label664 = New System.Windows.Forms.Label()
        Me.Label665 = New System.Windows.Forms.Label()
        Me.Label666 = New System.Windows.Forms.Label()
        Me.ComboBox463 = New System.Windows.Forms.ComboBox()
        Me.ComboBox464 = New System.Windows.Forms.ComboBox()
        Me.ComboBox465 = New System.Windows.Forms.ComboBox()
        Me.ComboBox466 = New System.Windows.Forms.ComboBox()
        Me.Label667 = New System.Windows.Forms.Label()
        Me.Label668 = New System.Windows.Forms.Label()
        Me.Label669 = New System.Windows.Forms.Label()
        Me.Label670 = New System.Windows.Forms.Label()
        Me.ComboBox467 = New System.Windows.Forms.ComboBox()
        Me.ComboBox468 = New System.Windows.Forms.ComboBox()
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label352 = New System.Windows.Forms.Label()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb看護_資格者区分 = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ComboBox47 = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ComboBox48 = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.ComboBox49 = New System.Windows.Forms.ComboBox()
        Me.ComboBox50 = New System.Windows.Forms.ComboBox()
        Me.ComboBox51 = New System.Windows.Forms.ComboBox()
        Me.ComboBox52 = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.ComboBox53 = New System.Windows.Forms.ComboBox()
        Me.ComboBox54 = New System.Windows.Forms.ComboBox()
        Me.ComboBox55 = New System.Windows.Forms.ComboBox()
        Me.ComboBox56 = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox57 = New System.Windows.Forms.ComboBox()
        Me.ComboBox58 = New System.Windows.Forms.ComboBox()
        Me.GroupBox99 = New System.Windows.Forms.GroupBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label671 = New System.Windows.Forms.Label()
        Me.ComboBox469 = New System.Windows.Forms.ComboBox()
        Me.Label672 = New System.Windows.Forms.Label()
        Me.Label673 = New System.Windows.Forms.Label()
        Me.Label674 = New System.Windows.Forms.Label()
        Me.ComboBox470 = New System.Windows.Forms.ComboBox()
        Me.ComboBox471 = New System.Windows.Forms.ComboBox()
        Me.ComboBox472 = New System.Windows.Forms.ComboBox()
        Me.ComboBox473 = New System.Windows.Forms.ComboBox()
        Me.ComboBox474 = New System.Windows.Forms.ComboBox()
        Me.Label675 = New System.Windows.Forms.Label()
        Me.Label676 = New System.Windows.Forms.Label()
        Me.Label677 = New System.Windows.Forms.Label()
        Me.Label678 = New System.Windows.Forms.Label()
        Me.ComboBox475 = New System.Windows.Forms.ComboBox()
        Me.ComboBox476 = New System.Windows.Forms.ComboBox()
        Me.ComboBox477 = New System.Windows.Forms.ComboBox()
        Me.ComboBox478 = New System.Windows.Forms.ComboBox()
        Me.Label679 = New System.Windows.Forms.Label()
        Me.Label680 = New System.Windows.Forms.Label()
        Me.Label681 = New System.Windows.Forms.Label()
        Me.Label682 = New System.Windows.Forms.Label()
        Me.ComboBox479 = New System.Windows.Forms.ComboBox()
        Me.ComboBox480 = New System.Windows.Forms.ComboBox()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.ComboBox239 = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ComboBox59 = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.ComboBox60 = New System.Windows.Forms.ComboBox()
        Me.ComboBox61 = New System.Windows.Forms.ComboBox()
        Me.ComboBox62 = New System.Windows.Forms.ComboBox()
        Me.ComboBox63 = New System.Windows.Forms.ComboBox()
        Me.ComboBox64 = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.ComboBox65 = New System.Windows.Forms.ComboBox()
        Me.ComboBox66 = New System.Windows.Forms.ComboBox()
        Me.ComboBox67 = New System.Windows.Forms.ComboBox()
        Me.ComboBox68 = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.ComboBox69 = New System.Windows.Forms.ComboBox()
        Me.ComboBox70 = New System.Windows.Forms.ComboBox()
        Me.grp情報提供書 = New System.Windows.Forms.GroupBox()
        Me.grp医療訪問看護 = New System.Windows.Forms.GroupBox()
        Me.GroupBox86 = New System.Windows.Forms.GroupBox()
        Me.chk医療看護_情報提供書_様式番号 = New System.Windows.Forms.CheckBox()
        Me.Label545 = New System.Windows.Forms.Label()
        Me.txt情報提供書_宛先_敬称_共有先 = New System.Windows.Forms.TextBox()
        Me.Label544 = New System.Windows.Forms.Label()
        Me.txt情報提供書_宛先_敬称_医療機関 = New System.Windows.Forms.TextBox()
        Me.Label543 = New System.Windows.Forms.Label()
        Me.txt情報提供書_宛先_敬称_学校 = New System.Windows.Forms.TextBox()
        Me.Label542 = New System.Windows.Forms.Label()
        Me.txt情報提供書_宛先_敬称_保健所 = New System.Windows.Forms.TextBox()
        Me.Label541 = New System.Windows.Forms.Label()
        Me.txt情報提供書_宛先_敬称_市町村 = New System.Windows.Forms.TextBox()
        Me.lbl主治医_敬称 = New System.Windows.Forms.Label()
        Me.grpオプション_第三 = New System.Windows.Forms.GroupBox()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.grpオプション_第二 = New System.Windows.Forms.GroupBox()
        Me.GroupBox58 = New System.Windows.Forms.GroupBox()
        Me.rdo両方_医療_様式三_請求先 = New System.Windows.Forms.RadioButton()
        Me.rdo保険者番号_医療_様式三_請求先 = New System.Windows.Forms.RadioButton()
        Me.rdo保険者名_医療_様式三_請求先 = New System.Windows.Forms.RadioButton()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.grp訪問開始年月日_医療_様式四 = New System.Windows.Forms.GroupBox()
        Me.grp記号出力設定_医療_様式四 = New System.Windows.Forms.GroupBox()
        Me.rdo変更日_医療_訪問開始日変更 = New System.Windows.Forms.RadioButton()
        Me.rdo変更後初日_医療_訪問開始日変更 = New System.Windows.Forms.RadioButton()
        Me.Label348 = New System.Windows.Forms.Label()
        Me.Label347 = New System.Windows.Forms.Label()
        Me.Label346 = New System.Windows.Forms.Label()
        Me.Label345 = New System.Windows.Forms.Label()
        Me.Label344 = New System.Windows.Forms.Label()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.rdo医療_様式四_記号_一 = New System.Windows.Forms.RadioButton()
        Me.cmb第六優先_医療_訪問日記号 = New System.Windows.Forms.ComboBox()
        Me.rdo医療_様式四_記号_右 = New System.Windows.Forms.RadioButton()
        Me.rdo医療_様式四_記号_重 = New System.Windows.Forms.RadioButton()
        Me.cmb第五優先_医療_訪問日記号 = New System.Windows.Forms.ComboBox()
        Me.cmb第一優先_医療_訪問日記号 = New System.Windows.Forms.ComboBox()
        Me.cmb第二優先_医療_訪問日記号 = New System.Windows.Forms.ComboBox()
        Me.cmb第三優先_医療_訪問日記号 = New System.Windows.Forms.ComboBox()
        Me.cmb第四優先_医療_訪問日記号 = New System.Windows.Forms.ComboBox()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.chk医療_様式二_公費_80優先 = New System.Windows.Forms.CheckBox()
        Me.rdo両方_医療_様式二_請求先 = New System.Windows.Forms.RadioButton()
        Me.rdo保険者番号_医療_様式二_請求先 = New System.Windows.Forms.RadioButton()
        Me.rdo保険者名_医療_様式二_請求先 = New System.Windows.Forms.RadioButton()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox100 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label683 = New System.Windows.Forms.Label()
        Me.ComboBox481 = New System.Windows.Forms.ComboBox()
        Me.Label684 = New System.Windows.Forms.Label()
        Me.Label685 = New System.Windows.Forms.Label()
        Me.ComboBox482 = New System.Windows.Forms.ComboBox()
        Me.Label686 = New System.Windows.Forms.Label()
        Me.ComboBox483 = New System.Windows.Forms.ComboBox()
        Me.ComboBox484 = New System.Windows.Forms.ComboBox()
        Me.ComboBox485 = New System.Windows.Forms.ComboBox()
        Me.ComboBox486 = New System.Windows.Forms.ComboBox()
        Me.Label687 = New System.Windows.Forms.Label()
        Me.Label688 = New System.Windows.Forms.Label()
        Me.Label689 = New System.Windows.Forms.Label()
        Me.Label690 = New System.Windows.Forms.Label()
        Me.ComboBox487 = New System.Windows.Forms.ComboBox()
        Me.ComboBox488 = New System.Windows.Forms.ComboBox()
        Me.ComboBox489 = New System.Windows.Forms.ComboBox()
        Me.ComboBox490 = New System.Windows.Forms.ComboBox()
        Me.Label691 = New System.Windows.Forms.Label()
        Me.Label692 = New System.Windows.Forms.Label()
        Me.Label693 = New System.Windows.Forms.Label()
        Me.Label694 = New System.Windows.Forms.Label()
        Me.ComboBox491 = New System.Windows.Forms.ComboBox()
        Me.ComboBox492 = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.ComboBox71 = New System.Windows.Forms.ComboBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.ComboBox72 = New System.Windows.Forms.ComboBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.ComboBox73 = New System.Windows.Forms.ComboBox()
        Me.ComboBox74 = New System.Windows.Forms.ComboBox()
        Me.ComboBox75 = New System.Windows.Forms.ComboBox()
        Me.ComboBox76 = New System.Windows.Forms.ComboBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ComboBox77 = New System.Windows.Forms.ComboBox()
        Me.ComboBox78 = New System.Windows.Forms.ComboBox()
        Me.ComboBox79 = New System.Windows.Forms.ComboBox()
        Me.ComboBox80 = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.ComboBox81 = New System.Windows.Forms.ComboBox()
        Me.ComboBox82 = New System.Windows.Forms.ComboBox()
        Me.GroupBox101 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label695 = New System.Windows.Forms.Label()
        Me.ComboBox493 = New System.Windows.Forms.ComboBox()
        Me.Label696 = New System.Windows.Forms.Label()
        Me.Label697 = New System.Windows.Forms.Label()
        Me.Label698 = New System.Windows.Forms.Label()
        Me.ComboBox494 = New System.Windows.Forms.ComboBox()
        Me.ComboBox495 = New System.Windows.Forms.ComboBox()
        Me.ComboBox496 = New System.Windows.Forms.ComboBox()
        Me.ComboBox497 = New System.Windows.Forms.ComboBox()
        Me.ComboBox498 = New System.Windows.Forms.ComboBox()
        Me.Label699 = New System.Windows.Forms.Label()
        Me.Label700 = New System.Windows.Forms.Label()
        Me.Label701 = New System.Windows.Forms.Label()
        Me.Label702 = New System.Windows.Forms.Label()
        Me.ComboBox499 = New System.Windows.Forms.ComboBox()
        Me.ComboBox500 = New System.Windows.Forms.ComboBox()
        Me.ComboBox501 = New System.Windows.Forms.ComboBox()
        Me.ComboBox502 = New System.Windows.Forms.ComboBox()
        Me.Label703 = New System.Windows.Forms.Label()
        Me.Label704 = New System.Windows.Forms.Label()
        Me.Label705 = New System.Windows.Forms.Label()
        Me.Label706 = New System.Windows.Forms.Label()
        Me.ComboBox503 = New System.Windows.Forms.ComboBox()
        Me.ComboBox504 = New System.Windows.Forms.ComboBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ComboBox83 = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.ComboBox84 = New System.Windows.Forms.ComboBox()
        Me.ComboBox85 = New System.Windows.Forms.ComboBox()
        Me.ComboBox86 = New System.Windows.Forms.ComboBox()
        Me.ComboBox87 = New System.Windows.Forms.ComboBox()
        Me.ComboBox88 = New System.Windows.Forms.ComboBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.ComboBox89 = New System.Windows.Forms.ComboBox()
        Me.ComboBox90 = New System.Windows.Forms.ComboBox()
        Me.ComboBox91 = New System.Windows.Forms.ComboBox()
        Me.ComboBox92 = New System.Windows.Forms.ComboBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.ComboBox93 = New System.Windows.Forms.ComboBox()
        Me.ComboBox94 = New System.Windows.Forms.ComboBox()
        Me.TabControl6 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.GroupBox89 = New System.Windows.Forms.GroupBox()
        Me.GroupBox63 = New System.Windows.Forms.GroupBox()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label551 = New System.Windows.Forms.Label()
        Me.ComboBox349 = New System.Windows.Forms.ComboBox()
        Me.Label552 = New System.Windows.Forms.Label()
        Me.Label553 = New System.Windows.Forms.Label()
        Me.ComboBox350 = New System.Windows.Forms.ComboBox()
        Me.Label554 = New System.Windows.Forms.Label()
        Me.ComboBox351 = New System.Windows.Forms.ComboBox()
        Me.ComboBox352 = New System.Windows.Forms.ComboBox()
        Me.ComboBox353 = New System.Windows.Forms.ComboBox()
        Me.ComboBox354 = New System.Windows.Forms.ComboBox()
        Me.Label555 = New System.Windows.Forms.Label()
        Me.Label556 = New System.Windows.Forms.Label()
        Me.Label557 = New System.Windows.Forms.Label()
        Me.Label558 = New System.Windows.Forms.Label()
        Me.ComboBox355 = New System.Windows.Forms.ComboBox()
        Me.ComboBox356 = New System.Windows.Forms.ComboBox()
        Me.ComboBox357 = New System.Windows.Forms.ComboBox()
        Me.ComboBox358 = New System.Windows.Forms.ComboBox()
        Me.Label559 = New System.Windows.Forms.Label()
        Me.Label560 = New System.Windows.Forms.Label()
        Me.Label561 = New System.Windows.Forms.Label()
        Me.Label562 = New System.Windows.Forms.Label()
        Me.ComboBox359 = New System.Windows.Forms.ComboBox()
        Me.ComboBox360 = New System.Windows.Forms.ComboBox()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.Label354 = New System.Windows.Forms.Label()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chk栄養マネジメント加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk口腔機能向上加算 = New System.Windows.Forms.CheckBox()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.radio個別機能訓練加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio個別機能訓練加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio個別機能訓練加算_なし = New System.Windows.Forms.RadioButton()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.ComboBox95 = New System.Windows.Forms.ComboBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.ComboBox96 = New System.Windows.Forms.ComboBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.ComboBox97 = New System.Windows.Forms.ComboBox()
        Me.ComboBox98 = New System.Windows.Forms.ComboBox()
        Me.ComboBox99 = New System.Windows.Forms.ComboBox()
        Me.ComboBox100 = New System.Windows.Forms.ComboBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.ComboBox101 = New System.Windows.Forms.ComboBox()
        Me.ComboBox102 = New System.Windows.Forms.ComboBox()
        Me.ComboBox103 = New System.Windows.Forms.ComboBox()
        Me.ComboBox104 = New System.Windows.Forms.ComboBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.ComboBox105 = New System.Windows.Forms.ComboBox()
        Me.ComboBox106 = New System.Windows.Forms.ComboBox()
        Me.GroupBox102 = New System.Windows.Forms.GroupBox()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label707 = New System.Windows.Forms.Label()
        Me.ComboBox505 = New System.Windows.Forms.ComboBox()
        Me.Label708 = New System.Windows.Forms.Label()
        Me.Label709 = New System.Windows.Forms.Label()
        Me.Label710 = New System.Windows.Forms.Label()
        Me.ComboBox506 = New System.Windows.Forms.ComboBox()
        Me.ComboBox507 = New System.Windows.Forms.ComboBox()
        Me.ComboBox508 = New System.Windows.Forms.ComboBox()
        Me.ComboBox509 = New System.Windows.Forms.ComboBox()
        Me.ComboBox510 = New System.Windows.Forms.ComboBox()
        Me.Label711 = New System.Windows.Forms.Label()
        Me.Label712 = New System.Windows.Forms.Label()
        Me.Label713 = New System.Windows.Forms.Label()
        Me.Label714 = New System.Windows.Forms.Label()
        Me.ComboBox511 = New System.Windows.Forms.ComboBox()
        Me.ComboBox512 = New System.Windows.Forms.ComboBox()
        Me.ComboBox513 = New System.Windows.Forms.ComboBox()
        Me.ComboBox514 = New System.Windows.Forms.ComboBox()
        Me.Label715 = New System.Windows.Forms.Label()
        Me.Label716 = New System.Windows.Forms.Label()
        Me.Label717 = New System.Windows.Forms.Label()
        Me.Label718 = New System.Windows.Forms.Label()
        Me.ComboBox515 = New System.Windows.Forms.ComboBox()
        Me.ComboBox516 = New System.Windows.Forms.ComboBox()
        Me.chk65_事業所評価 = New System.Windows.Forms.CheckBox()
        Me.chk65_若年性認知症 = New System.Windows.Forms.CheckBox()
        Me.chk65_グループ活動 = New System.Windows.Forms.CheckBox()
        Me.chk65_口腔機能 = New System.Windows.Forms.CheckBox()
        Me.chk65_運動器機能 = New System.Windows.Forms.CheckBox()
        Me.chk65_栄養改善 = New System.Windows.Forms.CheckBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.ComboBox107 = New System.Windows.Forms.ComboBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.ComboBox108 = New System.Windows.Forms.ComboBox()
        Me.ComboBox109 = New System.Windows.Forms.ComboBox()
        Me.ComboBox110 = New System.Windows.Forms.ComboBox()
        Me.ComboBox111 = New System.Windows.Forms.ComboBox()
        Me.ComboBox112 = New System.Windows.Forms.ComboBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.ComboBox113 = New System.Windows.Forms.ComboBox()
        Me.ComboBox114 = New System.Windows.Forms.ComboBox()
        Me.ComboBox115 = New System.Windows.Forms.ComboBox()
        Me.ComboBox116 = New System.Windows.Forms.ComboBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.ComboBox117 = New System.Windows.Forms.ComboBox()
        Me.ComboBox118 = New System.Windows.Forms.ComboBox()
        Me.GroupBox103 = New System.Windows.Forms.GroupBox()
        Me.GroupBox72 = New System.Windows.Forms.GroupBox()
        Me.GroupBox73 = New System.Windows.Forms.GroupBox()
        Me.Label719 = New System.Windows.Forms.Label()
        Me.ComboBox517 = New System.Windows.Forms.ComboBox()
        Me.Label720 = New System.Windows.Forms.Label()
        Me.Label721 = New System.Windows.Forms.Label()
        Me.Label722 = New System.Windows.Forms.Label()
        Me.ComboBox518 = New System.Windows.Forms.ComboBox()
        Me.ComboBox519 = New System.Windows.Forms.ComboBox()
        Me.ComboBox520 = New System.Windows.Forms.ComboBox()
        Me.ComboBox521 = New System.Windows.Forms.ComboBox()
        Me.ComboBox522 = New System.Windows.Forms.ComboBox()
        Me.Label723 = New System.Windows.Forms.Label()
        Me.Label724 = New System.Windows.Forms.Label()
        Me.Label725 = New System.Windows.Forms.Label()
        Me.Label726 = New System.Windows.Forms.Label()
        Me.ComboBox523 = New System.Windows.Forms.ComboBox()
        Me.ComboBox524 = New System.Windows.Forms.ComboBox()
        Me.ComboBox525 = New System.Windows.Forms.ComboBox()
        Me.ComboBox526 = New System.Windows.Forms.ComboBox()
        Me.Label727 = New System.Windows.Forms.Label()
        Me.Label728 = New System.Windows.Forms.Label()
        Me.Label729 = New System.Windows.Forms.Label()
        Me.Label730 = New System.Windows.Forms.Label()
        Me.ComboBox527 = New System.Windows.Forms.ComboBox()
        Me.ComboBox528 = New System.Windows.Forms.ComboBox()
        Me.chkA5_事業所評価 = New System.Windows.Forms.CheckBox()
        Me.chkA5_若年性認知症 = New System.Windows.Forms.CheckBox()
        Me.chkA5_グループ活動 = New System.Windows.Forms.CheckBox()
        Me.chkA5_口腔機能 = New System.Windows.Forms.CheckBox()
        Me.chkA5_運動器機能 = New System.Windows.Forms.CheckBox()
        Me.chkA5_栄養改善 = New System.Windows.Forms.CheckBox()
        Me.Label434 = New System.Windows.Forms.Label()
        Me.cmb付帯_A5_分類4 = New System.Windows.Forms.ComboBox()
        Me.Label435 = New System.Windows.Forms.Label()
        Me.Label436 = New System.Windows.Forms.Label()
        Me.Label437 = New System.Windows.Forms.Label()
        Me.cmb付帯_A5_分類1 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_名称6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_名称1 = New System.Windows.Forms.ComboBox()
        Me.Label438 = New System.Windows.Forms.Label()
        Me.Label439 = New System.Windows.Forms.Label()
        Me.Label440 = New System.Windows.Forms.Label()
        Me.Label441 = New System.Windows.Forms.Label()
        Me.cmb付帯_A5_分類3 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_分類6 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_分類5 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯_A5_分類2 = New System.Windows.Forms.ComboBox()
        Me.Label442 = New System.Windows.Forms.Label()
        Me.Label443 = New System.Windows.Forms.Label()
        Me.Label444 = New System.Windows.Forms.Label()
        Me.Label445 = New System.Windows.Forms.Label()
        Me.cmb付帯_A5_名称2 = New System.Windows.Forms.ComboBox()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
        Me.InitializeComponentPart13()
        Me.InitializeComponentPart14()
        Me.InitializeComponentPart15()
        Me.InitializeComponentPart16()
        Me.InitializeComponentPart17()
        Me.InitializeComponentPart18()
        Me.InitializeComponentPart19()
        Me.InitializeComponentPart20()
        Me.InitializeComponentPart21()
        Me.InitializeComponentPart22()
        Me.InitializeComponentPart23()
        Me.InitializeComponentPart24()
        Me.InitializeComponentPart25()
        Me.InitializeComponentPart26()
    End Sub

End Class
