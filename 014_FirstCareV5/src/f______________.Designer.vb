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
