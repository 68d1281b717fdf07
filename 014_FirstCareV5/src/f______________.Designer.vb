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

    ' The plainest form of this screen: every control the controller uses is created and placed on the form
    ' (the two tab pages on tab一覧や単位数情報); the controller sizes, moves and fills them.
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
        Me.SuspendLayout()
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.baseプラン状態)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.grpショート関連情報)
        Me.Controls.Add(Me.lbl継続利用分)
        Me.Controls.Add(Me.lbl当月初連続利用分)
        Me.Controls.Add(Me.lbl前月末連続利用分)
        Me.Controls.Add(Me.grp負担額情報)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.grp単位数情報)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lbl単位数情報_利用分)
        Me.Controls.Add(Me.lbl単位数_11)
        Me.Controls.Add(Me.lbl単位数_12)
        Me.Controls.Add(Me.lbl単位数_14)
        Me.Controls.Add(Me.lbl単位数_13)
        Me.Controls.Add(Me.lbl単位数_17)
        Me.Controls.Add(Me.lbl単位数_72)
        Me.Controls.Add(Me.lbl単位数_16)
        Me.Controls.Add(Me.lbl単位数_15)
        Me.Controls.Add(Me.lbl単位数_23)
        Me.Controls.Add(Me.lbl単位数_22)
        Me.Controls.Add(Me.lbl単位数_21)
        Me.Controls.Add(Me.lbl単位数_99)
        Me.Controls.Add(Me.lbl単位数_73)
        Me.Controls.Add(Me.lbl単位数_71)
        Me.Controls.Add(Me.lbl単位数_31)
        Me.Controls.Add(Me.btn種類_11)
        Me.Controls.Add(Me.btn種類_12)
        Me.Controls.Add(Me.btn種類_14)
        Me.Controls.Add(Me.btn種類_13)
        Me.Controls.Add(Me.btn種類_17)
        Me.Controls.Add(Me.btn種類_72)
        Me.Controls.Add(Me.btn種類_16)
        Me.Controls.Add(Me.btn種類_15)
        Me.Controls.Add(Me.btn種類_23)
        Me.Controls.Add(Me.btn種類_22)
        Me.Controls.Add(Me.btn種類_21)
        Me.Controls.Add(Me.btn種類_73)
        Me.Controls.Add(Me.btn種類_71)
        Me.Controls.Add(Me.btn種類_31)
        Me.Controls.Add(Me.btn種類_99)
        Me.Controls.Add(Me.btn状態_試算)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.picプラン状態_結合バー_1)
        Me.Controls.Add(Me.btn状態_確定)
        Me.Controls.Add(Me.btn状態_暫定)
        Me.Controls.Add(Me.picプラン状態_結合バー_2)
        Me.Controls.Add(Me.btn表示形式_週間)
        Me.Controls.Add(Me.btn表示形式_提供票)
        Me.Controls.Add(Me.btn表示形式_カレンダー)
        Me.Controls.Add(Me.btn表示形式_月間)
        Me.Controls.Add(Me.chk計画書参照)
        Me.Controls.Add(Me.単位数_利用分)
        Me.Controls.Add(Me.単位数_限度額)
        Me.Controls.Add(Me.日数_継続利用分)
        Me.Controls.Add(Me.日数_当月初からの連続利用分)
        Me.Controls.Add(Me.日数_前月末までの連続利用分)
        Me.Controls.Add(Me.金額_利用者負担分)
        Me.Controls.Add(Me.金額_公費分)
        Me.Controls.Add(Me.金額_保険分)
        Me.Controls.Add(Me.baseビュー)
        Me.Controls.Add(Me.My週間ビュー1)
        Me.Controls.Add(Me.pic曜日_日付ゲージ)
        Me.Controls.Add(Me.lst週間活動_提供回数)
        Me.Controls.Add(Me.picゲージ_24時間)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.lst事業所別_単位数)
        Me.Controls.Add(Me.pic事業所別_単位数)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lbl自費優先)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pic計画活動_提供回数)
        Me.Controls.Add(Me.base事業所別_単位数)
        Me.Controls.Add(Me.pic月間_日単位)
        Me.Controls.Add(Me.base月間_スケジュール)
        Me.Controls.Add(Me.lst種類別_月間スケジュール)
        Me.Controls.Add(Me.lbl月間スケジュール_単位数)
        Me.Controls.Add(Me.lbl月間スケジュール_件数)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic種類別_月間スケジュール)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.My月間_スケジュールビュー1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.My月間_短期系_福祉用具ビュー1)
        Me.Controls.Add(Me.lst月間_短期系_福祉用具)
        Me.Controls.Add(Me.Myビュー_月間_カレンダー1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Myビュー_提供票1)
        Me.Controls.Add(Me.btn自費優先1)
        Me.Controls.Add(Me.btn自費優先3)
        Me.Controls.Add(Me.btn自費優先2)
        Me.Controls.Add(Me.btn自費優先4)
        Me.Controls.Add(Me.btnプランの一括削除)
        Me.Controls.Add(Me.btn自費優先順位のクリア)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn種類_38)
        Me.Controls.Add(Me.lbl単位数_38)
        Me.Controls.Add(Me.lbl請求対象外)
        Me.Controls.Add(Me.lbl実施ﾁｪｯｸ)
        Me.Controls.Add(Me.btn制限給付4)
        Me.Controls.Add(Me.btn制限給付3)
        Me.Controls.Add(Me.btn制限給付2)
        Me.Controls.Add(Me.btn制限給付1)
        Me.Controls.Add(Me.btn実績からプラン)
        Me.Controls.Add(Me.lbl事業所別単位数_計画分)
        Me.Controls.Add(Me.btn_療養費明細情報)
        Me.Controls.Add(Me.grp医療訪問看護情報)
        Me.Controls.Add(Me.lbl指示書期間)
        Me.Controls.Add(Me.btn種類_73_11)
        Me.Controls.Add(Me.btn種類_73_21)
        Me.Controls.Add(Me.lbl単位数_73_21)
        Me.Controls.Add(Me.lbl単位数_73_11)
        Me.Controls.Add(Me.lbl単位数_73_15)
        Me.Controls.Add(Me.lbl単位数_73_73)
        Me.Controls.Add(Me.btn種類_73_73)
        Me.Controls.Add(Me.btn種類_73_15)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btn確定ロック中)
        Me.Controls.Add(Me.tab一覧や単位数情報)
        Me.tab一覧や単位数情報.Controls.Add(Me.TabPage1)
        Me.tab一覧や単位数情報.Controls.Add(Me.TabPage2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btn種類_73_13)
        Me.Controls.Add(Me.lbl単位数_73_13)
        Me.Controls.Add(Me.btn種類_76)
        Me.Controls.Add(Me.lbl単位数_76)
        Me.Controls.Add(Me.btn種類_73_22)
        Me.Controls.Add(Me.lbl単位数_73_22)
        Me.Controls.Add(Me.lbl負担割合)
        Me.Controls.Add(Me.btn区分支給限度額変更)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btn管理外超過_総合事業定率定額4)
        Me.Controls.Add(Me.btn管理外超過_総合事業定率定額3)
        Me.Controls.Add(Me.btn管理外超過_総合事業定率定額2)
        Me.Controls.Add(Me.btn管理外超過_総合事業定率定額1)
        Me.Controls.Add(Me.btn締め一括削除)
        Me.Controls.Add(Me.btn種類_他社_73)
        Me.Name = "f予定管理_スケジュール_画面"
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
