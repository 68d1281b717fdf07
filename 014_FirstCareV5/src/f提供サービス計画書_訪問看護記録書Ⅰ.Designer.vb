<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_訪問看護記録書Ⅰ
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb記録書Ⅰリスト = New System.Windows.Forms.ComboBox()
        Me.My提供サービス計画書ページ切り替え_訪問看護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.lbl指示期間_表示用 = New System.Windows.Forms.Label()
        Me.lbl指示書種類_表示用 = New System.Windows.Forms.Label()
        Me.cmb脈拍 = New System.Windows.Forms.ComboBox()
        Me.cmb呼吸 = New System.Windows.Forms.ComboBox()
        Me.cmb血圧_高 = New System.Windows.Forms.ComboBox()
        Me.cmb血圧_低 = New System.Windows.Forms.ComboBox()
        Me.cmb体温 = New System.Windows.Forms.ComboBox()
        Me.cmb酸素 = New System.Windows.Forms.ComboBox()
        Me.cmb体重 = New System.Windows.Forms.ComboBox()
        Me.cmb体重_小数点第一位 = New System.Windows.Forms.ComboBox()
        Me.pnlフェイスシート_記録書Ⅰ = New System.Windows.Forms.Panel()
        Me.pnl初回訪問記録_記録書Ⅰ = New System.Windows.Forms.Panel()
        Me.Date公費_期間_開始 = New FirstCareV5.MyDate()
        Me.Date公費_期間_終了 = New FirstCareV5.MyDate()
        Me.btnパネル切り替え = New FirstCareV5.MyButton()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My医療主たる傷病1 = New FirstCareV5.My医療主たる傷病()
        Me.MyTime初回訪問時刻 = New FirstCareV5.MyTime()
        Me.Ttxt主訴 = New FirstCareV5.TransTextbox()
        Me.Ttxtバイタル_コメント = New FirstCareV5.TransTextbox()
        Me.Ttxt内服薬 = New FirstCareV5.TransTextbox()
        Me.Ttxt身体精神社会的状況による特記事項 = New FirstCareV5.TransTextbox()
        Me.Ttxtフィジカルアセスメント = New FirstCareV5.TransTextbox()
        Me.Ttxt看護指針 = New FirstCareV5.TransTextbox()
        Me.Ttxt依頼目的 = New FirstCareV5.TransTextbox()
        Me.Ttxt主介護者 = New FirstCareV5.TransTextbox()
        Me.Ttxtフェイスシート_備考 = New FirstCareV5.TransTextbox()
        Me.List公費情報 = New System.Windows.Forms.ListBox()
        Me.btn登録_公費情報 = New System.Windows.Forms.Button()
        Me.btn編集_公費情報 = New System.Windows.Forms.Button()
        Me.btn削除_公費情報 = New System.Windows.Forms.Button()
        Me.txt現在利用しているサービス_その他 = New System.Windows.Forms.TextBox()
        Me.txt紹介先_その他 = New System.Windows.Forms.TextBox()
        Me.txt在宅サービス_主介護者 = New System.Windows.Forms.TextBox()
        Me.txt仕事内容_主介護者 = New System.Windows.Forms.TextBox()
        Me.txt公費_法別番号 = New System.Windows.Forms.TextBox()
        Me.txt公費_名称 = New System.Windows.Forms.TextBox()
        Me.txt公費_給付率 = New System.Windows.Forms.TextBox()
        Me.txt公費_公費負担者番号 = New System.Windows.Forms.TextBox()
        Me.txt公費_公費受給者番号 = New System.Windows.Forms.TextBox()
        Me.Ttxt現病歴等 = New FirstCareV5.TransTextbox()
        Me.chk現在利用しているサービス_その他 = New System.Windows.Forms.CheckBox()
        Me.chk紹介先_その他 = New System.Windows.Forms.CheckBox()
        Me.rdo在宅サービス_主介護者 = New System.Windows.Forms.RadioButton()
        Me.rdo仕事有り = New System.Windows.Forms.RadioButton()
        Me.rdo家族_主介護者 = New System.Windows.Forms.RadioButton()
        Me.rdo親戚_主介護者 = New System.Windows.Forms.RadioButton()
        Me.rdo友人_主介護者 = New System.Windows.Forms.RadioButton()
        Me.rdo仕事無し = New System.Windows.Forms.RadioButton()
        Me.grp初回訪問年月日 = New System.Windows.Forms.GroupBox()
        Me.grp訪問者 = New System.Windows.Forms.GroupBox()
        Me.grp訪問職種 = New System.Windows.Forms.GroupBox()
        Me.grp現在の状況_寝たきり度 = New System.Windows.Forms.GroupBox()
        Me.grp現在の状況_認知障害の状況 = New System.Windows.Forms.GroupBox()
        Me.grp主訴 = New System.Windows.Forms.GroupBox()
        Me.grp現病歴等 = New System.Windows.Forms.GroupBox()
        Me.grpバイタル = New System.Windows.Forms.GroupBox()
        Me.grp居住環境 = New System.Windows.Forms.GroupBox()
        Me.grp既往症 = New System.Windows.Forms.GroupBox()
        Me.grp内服薬 = New System.Windows.Forms.GroupBox()
        Me.grp身体精神社会的状況による特記事項 = New System.Windows.Forms.GroupBox()
        Me.grpフィジカルアセスメント = New System.Windows.Forms.GroupBox()
        Me.grp2ADL = New System.Windows.Forms.GroupBox()
        Me.grp現在利用しているサービス = New System.Windows.Forms.GroupBox()
        Me.grp看護指針 = New System.Windows.Forms.GroupBox()
        Me.grp依頼目的 = New System.Windows.Forms.GroupBox()
        Me.grp家族図 = New System.Windows.Forms.GroupBox()
        Me.grp紹介先 = New System.Windows.Forms.GroupBox()
        Me.grp訪問前状況 = New System.Windows.Forms.GroupBox()
        Me.grp加算 = New System.Windows.Forms.GroupBox()
        Me.grp介護の状況 = New System.Windows.Forms.GroupBox()
        Me.grp関連期間 = New System.Windows.Forms.GroupBox()
        Me.grp医療被保証 = New System.Windows.Forms.GroupBox()
        Me.grp介護被保証 = New System.Windows.Forms.GroupBox()
        Me.grp公費 = New System.Windows.Forms.GroupBox()
        Me.lbl公費_法別番号 = New System.Windows.Forms.Label()
        Me.lbl公費_公費名称 = New System.Windows.Forms.Label()
        Me.lbl公費_負担者番号 = New System.Windows.Forms.Label()
        Me.lbl公費_受給者番号 = New System.Windows.Forms.Label()
        Me.lbl公費_給付率 = New System.Windows.Forms.Label()
        Me.lbl公費_給付率パーセント = New System.Windows.Forms.Label()
        Me.lbl公費_有効期間 = New System.Windows.Forms.Label()
        Me.lbl公費_から = New System.Windows.Forms.Label()
        Me.grpフェイスシート_備考 = New System.Windows.Forms.GroupBox()
        Me.txt給付割合 = New System.Windows.Forms.TextBox()
        Me.rdoJ1_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoJ2_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoA1_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoA2_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoB1_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoB2_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoC1_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoC2_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdo自立_寝たきり度 = New System.Windows.Forms.RadioButton()
        Me.rdoI_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdoⅡa_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdoⅡb_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdoⅢa_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdoⅢb_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdoⅣ_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdoM_認知症 = New System.Windows.Forms.RadioButton()
        Me.rdo自立_認知症 = New System.Windows.Forms.RadioButton()
        Me.DateS計画変更日 = New FirstCareV5.MyDate()
        Me.cmb訪問職種 = New System.Windows.Forms.ComboBox()
        Me.txt介護_保険者番号 = New System.Windows.Forms.TextBox()
        Me.txt介護_保険者名 = New System.Windows.Forms.TextBox()
        Me.txt介護_被保険者番号 = New System.Windows.Forms.TextBox()
        Me.Cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.Date介護_有効期間_開始 = New FirstCareV5.MyDate()
        Me.Date介護_有効期間_終了 = New FirstCareV5.MyDate()
        Me.rdo社保 = New System.Windows.Forms.RadioButton()
        Me.rdo国保 = New System.Windows.Forms.RadioButton()
        Me.rdo後期 = New System.Windows.Forms.RadioButton()
        Me.rdo退職者 = New System.Windows.Forms.RadioButton()
        Me.rdo本人 = New System.Windows.Forms.RadioButton()
        Me.rdo家族 = New System.Windows.Forms.RadioButton()
        Me.rdo６歳 = New System.Windows.Forms.RadioButton()
        Me.rdo高齢一 = New System.Windows.Forms.RadioButton()
        Me.rdo高齢７ = New System.Windows.Forms.RadioButton()
        Me.txt医療_保険者番号 = New System.Windows.Forms.TextBox()
        Me.txt医療_保険者名 = New System.Windows.Forms.TextBox()
        Me.txt医療_記号_番号 = New System.Windows.Forms.TextBox()
        Me.Date医療_有効期間_開始 = New FirstCareV5.MyDate()
        Me.Date医療_有効期間_終了 = New FirstCareV5.MyDate()
        Me.My家族図_画面用1 = New FirstCareV5.My家族図_画面用()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_指示書番号 = New System.Windows.Forms.Label()
        Me.txt_指示書番号 = New System.Windows.Forms.TextBox()
        Me.lbl_作成者 = New System.Windows.Forms.Label()
        Me.txt_作成者 = New System.Windows.Forms.TextBox()
        Me.lbl_初回訪問年月日 = New System.Windows.Forms.Label()
        Me.Date_初回訪問年月日 = New FirstCareV5.MyDate()
        Me.lbl_主介護者_健康状態 = New System.Windows.Forms.Label()
        Me.txt_主介護者_健康状態 = New System.Windows.Forms.TextBox()
        Me.lbl_介護_要介護度 = New System.Windows.Forms.Label()
        Me.txt_介護_要介護度 = New System.Windows.Forms.TextBox()
        Me.lbl_介護_支給限度額 = New System.Windows.Forms.Label()
        Me.txt_介護_支給限度額 = New System.Windows.Forms.TextBox()
        Me.lbl_介護_要介護認定期間_開始 = New System.Windows.Forms.Label()
        Me.Date_介護_要介護認定期間_開始 = New FirstCareV5.MyDate()
        Me.lbl_介護_要介護認定期間_終了 = New System.Windows.Forms.Label()
        Me.Date_介護_要介護認定期間_終了 = New FirstCareV5.MyDate()
        Me.lbl_既往症 = New System.Windows.Forms.Label()
        Me.txt_既往症 = New System.Windows.Forms.TextBox()
        Me.lbl_既往症_テキスト = New System.Windows.Forms.Label()
        Me.txt_既往症_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_入院歴 = New System.Windows.Forms.Label()
        Me.txt_入院歴 = New System.Windows.Forms.TextBox()
        Me.lbl_入院歴_テキスト = New System.Windows.Forms.Label()
        Me.txt_入院歴_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_輸血歴 = New System.Windows.Forms.Label()
        Me.txt_輸血歴 = New System.Windows.Forms.TextBox()
        Me.lbl_輸血歴_テキスト = New System.Windows.Forms.Label()
        Me.txt_輸血歴_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_感染症 = New System.Windows.Forms.Label()
        Me.txt_感染症 = New System.Windows.Forms.TextBox()
        Me.lbl_感染症_テキスト = New System.Windows.Forms.Label()
        Me.txt_感染症_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_アレルギー = New System.Windows.Forms.Label()
        Me.txt_アレルギー = New System.Windows.Forms.TextBox()
        Me.lbl_アレルギー_テキスト = New System.Windows.Forms.Label()
        Me.txt_アレルギー_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_既往症_その他_テキスト = New System.Windows.Forms.Label()
        Me.txt_既往症_その他_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_食事 = New System.Windows.Forms.Label()
        Me.txt_食事 = New System.Windows.Forms.TextBox()
        Me.lbl_食事_経口経管 = New System.Windows.Forms.Label()
        Me.txt_食事_経口経管 = New System.Windows.Forms.TextBox()
        Me.lbl_食事_治療食 = New System.Windows.Forms.Label()
        Me.txt_食事_治療食 = New System.Windows.Forms.TextBox()
        Me.lbl_食事_嚥下 = New System.Windows.Forms.Label()
        Me.txt_食事_嚥下 = New System.Windows.Forms.TextBox()
        Me.lbl_排泄 = New System.Windows.Forms.Label()
        Me.txt_排泄 = New System.Windows.Forms.TextBox()
        Me.lbl_排泄_ポータブル便器の使用 = New System.Windows.Forms.Label()
        Me.txt_排泄_ポータブル便器の使用 = New System.Windows.Forms.TextBox()
        Me.lbl_排泄_問題点 = New System.Windows.Forms.Label()
        Me.txt_排泄_問題点 = New System.Windows.Forms.TextBox()
        Me.lbl_整容 = New System.Windows.Forms.Label()
        Me.txt_整容 = New System.Windows.Forms.TextBox()
        Me.lbl_整容_問題点 = New System.Windows.Forms.Label()
        Me.txt_整容_問題点 = New System.Windows.Forms.TextBox()
        Me.lbl_着替 = New System.Windows.Forms.Label()
        Me.txt_着替 = New System.Windows.Forms.TextBox()
        Me.lbl_着替_問題点 = New System.Windows.Forms.Label()
        Me.txt_着替_問題点 = New System.Windows.Forms.TextBox()
        Me.lbl_入浴 = New System.Windows.Forms.Label()
        Me.txt_入浴 = New System.Windows.Forms.TextBox()
        Me.lbl_入浴_問題点 = New System.Windows.Forms.Label()
        Me.txt_入浴_問題点 = New System.Windows.Forms.TextBox()
        Me.lbl_移動 = New System.Windows.Forms.Label()
        Me.txt_移動 = New System.Windows.Forms.TextBox()
        Me.lbl_移動_問題点 = New System.Windows.Forms.Label()
        Me.txt_移動_問題点 = New System.Windows.Forms.TextBox()
        Me.lbl_意思疎通 = New System.Windows.Forms.Label()
        Me.txt_意思疎通 = New System.Windows.Forms.TextBox()
        Me.lbl_意思疎通_言語障害 = New System.Windows.Forms.Label()
        Me.txt_意思疎通_言語障害 = New System.Windows.Forms.TextBox()
        Me.lbl_意思疎通_失語 = New System.Windows.Forms.Label()
        Me.txt_意思疎通_失語 = New System.Windows.Forms.TextBox()
        Me.lbl_意思疎通_難聴 = New System.Windows.Forms.Label()
        Me.txt_意思疎通_難聴 = New System.Windows.Forms.TextBox()
        Me.lbl_家族図 = New System.Windows.Forms.Label()
        Me.txt_家族図 = New System.Windows.Forms.TextBox()
        Me.lbl_xy = New System.Windows.Forms.Label()
        Me.txt_xy = New System.Windows.Forms.TextBox()
        Me.lbl_利用サービス_その他 = New System.Windows.Forms.Label()
        Me.txt_利用サービス_その他 = New System.Windows.Forms.TextBox()
        Me.chk_利用サービス_訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_訪問入浴介護 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_訪問リハビリテーション = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_居宅療養管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_通所リハビリテーション = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_短期入所生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_短期入所療養介護 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_行政 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_民生委員 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_往診 = New System.Windows.Forms.CheckBox()
        Me.chk_利用サービス_その他_有無 = New System.Windows.Forms.CheckBox()
        Me.lbl_居住環境_福祉用具_テキスト = New System.Windows.Forms.Label()
        Me.txt_居住環境_福祉用具_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_住宅改修_テキスト = New System.Windows.Forms.Label()
        Me.txt_居住環境_住宅改修_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_居室寝室 = New System.Windows.Forms.Label()
        Me.txt_居住環境_居室寝室 = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_浴室 = New System.Windows.Forms.Label()
        Me.txt_居住環境_浴室 = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_トイレ = New System.Windows.Forms.Label()
        Me.txt_居住環境_トイレ = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_福祉用具の利用 = New System.Windows.Forms.Label()
        Me.txt_居住環境_福祉用具の利用 = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_住宅改修の要否 = New System.Windows.Forms.Label()
        Me.txt_居住環境_住宅改修の要否 = New System.Windows.Forms.TextBox()
        Me.lbl_トイレ = New System.Windows.Forms.Label()
        Me.txt_トイレ = New System.Windows.Forms.TextBox()
        Me.lbl_居住環境_その他 = New System.Windows.Forms.Label()
        Me.txt_居住環境_その他 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_体温 = New System.Windows.Forms.Label()
        Me.txt_バイタル_体温 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_脈拍 = New System.Windows.Forms.Label()
        Me.txt_バイタル_脈拍 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_呼吸 = New System.Windows.Forms.Label()
        Me.txt_バイタル_呼吸 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_血圧_高 = New System.Windows.Forms.Label()
        Me.txt_バイタル_血圧_高 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_血圧_低 = New System.Windows.Forms.Label()
        Me.txt_バイタル_血圧_低 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_酸素 = New System.Windows.Forms.Label()
        Me.txt_バイタル_酸素 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_体重 = New System.Windows.Forms.Label()
        Me.txt_バイタル_体重 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_体重_小数点以下 = New System.Windows.Forms.Label()
        Me.txt_バイタル_体重_小数点以下 = New System.Windows.Forms.TextBox()
        Me.lbl_バイタル_メモ = New System.Windows.Forms.Label()
        Me.txt_バイタル_メモ = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関１_名称 = New System.Windows.Forms.Label()
        Me.txt_関連機関１_名称 = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関１_担当者 = New System.Windows.Forms.Label()
        Me.txt_関連機関１_担当者 = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関１_TEL = New System.Windows.Forms.Label()
        Me.txt_関連機関１_TEL = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関１_FAX = New System.Windows.Forms.Label()
        Me.txt_関連機関１_FAX = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関２_名称 = New System.Windows.Forms.Label()
        Me.txt_関連機関２_名称 = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関２_担当者 = New System.Windows.Forms.Label()
        Me.txt_関連機関２_担当者 = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関２_TEL = New System.Windows.Forms.Label()
        Me.txt_関連機関２_TEL = New System.Windows.Forms.TextBox()
        Me.lbl_関連機関２_FAX = New System.Windows.Forms.Label()
        Me.txt_関連機関２_FAX = New System.Windows.Forms.TextBox()
        Me.lbl_訪問前状況 = New System.Windows.Forms.Label()
        Me.txt_訪問前状況 = New System.Windows.Forms.TextBox()
        Me.lbl_加算有無_退院時共同指導 = New System.Windows.Forms.Label()
        Me.txt_加算有無_退院時共同指導 = New System.Windows.Forms.TextBox()
        Me.lbl_加算有無_重症者 = New System.Windows.Forms.Label()
        Me.txt_加算有無_重症者 = New System.Windows.Forms.TextBox()
        Me.lbl_加算有無_２４時間 = New System.Windows.Forms.Label()
        Me.txt_加算有無_２４時間 = New System.Windows.Forms.TextBox()
        Me.chk_紹介先_医療機関_大学系 = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_医療機関_病院 = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_医療機関_診療所 = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_ケアマネジャー = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_行政_区役所 = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_行政_保健所 = New System.Windows.Forms.CheckBox()
        Me.chk_xz = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_行政_保健センター = New System.Windows.Forms.CheckBox()
        Me.chk_紹介先_行政_支援センター = New System.Windows.Forms.CheckBox()
        Me.lbl_紹介先_その他_テキスト = New System.Windows.Forms.Label()
        Me.txt_紹介先_その他_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_訪問者 = New System.Windows.Forms.Label()
        Me.txt_訪問者 = New System.Windows.Forms.TextBox()
        Me.pnlRadio_在宅サービス_主介護者 = New System.Windows.Forms.Panel()
        Me.pnlRadio_仕事有り = New System.Windows.Forms.Panel()
        Me.pnlRadio_寝たきり度 = New System.Windows.Forms.Panel()
        Me.pnlRadio_認知症 = New System.Windows.Forms.Panel()
        Me.pnlRadio_保険種別 = New System.Windows.Forms.Panel()
        Me.pnlRadio_本人家族 = New System.Windows.Forms.Panel()
        Me.pnlフェイスシート_記録書Ⅰ.SuspendLayout()
        Me.pnl初回訪問記録_記録書Ⅰ.SuspendLayout()
        Me.grp初回訪問年月日.SuspendLayout()
        Me.grp訪問職種.SuspendLayout()
        Me.grp現在の状況_寝たきり度.SuspendLayout()
        Me.grp現在の状況_認知障害の状況.SuspendLayout()
        Me.grp主訴.SuspendLayout()
        Me.grp現病歴等.SuspendLayout()
        Me.grpバイタル.SuspendLayout()
        Me.grp内服薬.SuspendLayout()
        Me.grp身体精神社会的状況による特記事項.SuspendLayout()
        Me.grpフィジカルアセスメント.SuspendLayout()
        Me.grp現在利用しているサービス.SuspendLayout()
        Me.grp看護指針.SuspendLayout()
        Me.grp依頼目的.SuspendLayout()
        Me.grp家族図.SuspendLayout()
        Me.grp紹介先.SuspendLayout()
        Me.grp介護の状況.SuspendLayout()
        Me.grp医療被保証.SuspendLayout()
        Me.grp介護被保証.SuspendLayout()
        Me.grp公費.SuspendLayout()
        Me.grpフェイスシート_備考.SuspendLayout()
        Me.gbその他の項目.SuspendLayout()
        Me.pnlRadio_在宅サービス_主介護者.SuspendLayout()
        Me.pnlRadio_仕事有り.SuspendLayout()
        Me.pnlRadio_寝たきり度.SuspendLayout()
        Me.pnlRadio_認知症.SuspendLayout()
        Me.pnlRadio_保険種別.SuspendLayout()
        Me.pnlRadio_本人家族.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 40)
        '
        'btn新規 (the 新規 and 保存 of the other visiting-nursing sheets, right of the user panel)
        '
        Me.btn新規.Location = New System.Drawing.Point(736, 45)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 22)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(799, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(59, 22)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(862, 45)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'cmb記録書Ⅰリスト
        '
        Me.cmb記録書Ⅰリスト.Location = New System.Drawing.Point(12, 88)
        Me.cmb記録書Ⅰリスト.Name = "cmb記録書Ⅰリスト"
        Me.cmb記録書Ⅰリスト.Size = New System.Drawing.Size(220, 24)
        '
        'My提供サービス計画書ページ切り替え_訪問看護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Location = New System.Drawing.Point(12, 112)
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Name = "My提供サービス計画書ページ切り替え_訪問看護1"
        Me.My提供サービス計画書ページ切り替え_訪問看護1.Size = New System.Drawing.Size(940, 42)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(240, 88)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(220, 24)
        Me.cmb対象年月.Tag = "対象年月,datetime"
        '
        'lbl指示期間_表示用
        '
        Me.lbl指示期間_表示用.Location = New System.Drawing.Point(468, 88)
        Me.lbl指示期間_表示用.Name = "lbl指示期間_表示用"
        Me.lbl指示期間_表示用.Size = New System.Drawing.Size(160, 20)
        Me.lbl指示期間_表示用.Text = "指示期間 表示用"
        '
        'lbl指示書種類_表示用
        '
        Me.lbl指示書種類_表示用.Location = New System.Drawing.Point(636, 88)
        Me.lbl指示書種類_表示用.Name = "lbl指示書種類_表示用"
        Me.lbl指示書種類_表示用.Size = New System.Drawing.Size(160, 20)
        Me.lbl指示書種類_表示用.Text = "指示書種類 表示用"
        '
        'cmb脈拍
        '
        Me.cmb脈拍.Location = New System.Drawing.Point(10, 20)
        Me.cmb脈拍.Name = "cmb脈拍"
        Me.cmb脈拍.Size = New System.Drawing.Size(100, 24)
        '
        'cmb呼吸
        '
        Me.cmb呼吸.Location = New System.Drawing.Point(118, 20)
        Me.cmb呼吸.Name = "cmb呼吸"
        Me.cmb呼吸.Size = New System.Drawing.Size(100, 24)
        '
        'cmb血圧_高
        '
        Me.cmb血圧_高.Location = New System.Drawing.Point(226, 20)
        Me.cmb血圧_高.Name = "cmb血圧_高"
        Me.cmb血圧_高.Size = New System.Drawing.Size(100, 24)
        '
        'cmb血圧_低
        '
        Me.cmb血圧_低.Location = New System.Drawing.Point(334, 20)
        Me.cmb血圧_低.Name = "cmb血圧_低"
        Me.cmb血圧_低.Size = New System.Drawing.Size(100, 24)
        '
        'cmb体温
        '
        Me.cmb体温.Location = New System.Drawing.Point(10, 50)
        Me.cmb体温.Name = "cmb体温"
        Me.cmb体温.Size = New System.Drawing.Size(100, 24)
        '
        'cmb酸素
        '
        Me.cmb酸素.Location = New System.Drawing.Point(118, 50)
        Me.cmb酸素.Name = "cmb酸素"
        Me.cmb酸素.Size = New System.Drawing.Size(100, 24)
        '
        'cmb体重
        '
        Me.cmb体重.Location = New System.Drawing.Point(226, 50)
        Me.cmb体重.Name = "cmb体重"
        Me.cmb体重.Size = New System.Drawing.Size(100, 24)
        '
        'cmb体重_小数点第一位
        '
        Me.cmb体重_小数点第一位.Location = New System.Drawing.Point(334, 50)
        Me.cmb体重_小数点第一位.Name = "cmb体重_小数点第一位"
        Me.cmb体重_小数点第一位.Size = New System.Drawing.Size(100, 24)
        '
        'pnlフェイスシート_記録書Ⅰ
        '
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp依頼目的)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp家族図)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp紹介先)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp訪問前状況)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp加算)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp介護の状況)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp関連期間)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp医療被保証)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp介護被保証)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grp公費)
        Me.pnlフェイスシート_記録書Ⅰ.Controls.Add(Me.grpフェイスシート_備考)
        Me.pnlフェイスシート_記録書Ⅰ.Location = New System.Drawing.Point(12, 158)
        Me.pnlフェイスシート_記録書Ⅰ.Name = "pnlフェイスシート_記録書Ⅰ"
        Me.pnlフェイスシート_記録書Ⅰ.Size = New System.Drawing.Size(960, 516)
        Me.pnlフェイスシート_記録書Ⅰ.AutoScroll = True
        Me.pnlフェイスシート_記録書Ⅰ.Enabled = False
        '
        'pnl初回訪問記録_記録書Ⅰ
        '
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.My医療主たる傷病1)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp初回訪問年月日)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp訪問者)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp訪問職種)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp現在の状況_寝たきり度)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp現在の状況_認知障害の状況)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp主訴)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp現病歴等)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grpバイタル)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp居住環境)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp既往症)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp内服薬)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp身体精神社会的状況による特記事項)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grpフィジカルアセスメント)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp2ADL)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp現在利用しているサービス)
        Me.pnl初回訪問記録_記録書Ⅰ.Controls.Add(Me.grp看護指針)
        Me.pnl初回訪問記録_記録書Ⅰ.Location = New System.Drawing.Point(12, 158)
        Me.pnl初回訪問記録_記録書Ⅰ.Name = "pnl初回訪問記録_記録書Ⅰ"
        Me.pnl初回訪問記録_記録書Ⅰ.Size = New System.Drawing.Size(960, 516)
        Me.pnl初回訪問記録_記録書Ⅰ.AutoScroll = True
        '
        'Date公費_期間_開始
        '
        Me.Date公費_期間_開始.Location = New System.Drawing.Point(105, 225)
        Me.Date公費_期間_開始.Name = "Date公費_期間_開始"
        Me.Date公費_期間_開始.Size = New System.Drawing.Size(150, 24)
        '
        'Date公費_期間_終了
        '
        Me.Date公費_期間_終了.Location = New System.Drawing.Point(285, 225)
        Me.Date公費_期間_終了.Name = "Date公費_期間_終了"
        Me.Date公費_期間_終了.Size = New System.Drawing.Size(150, 24)
        '
        'btnパネル切り替え
        '
        Me.btnパネル切り替え.Location = New System.Drawing.Point(800, 86)
        Me.btnパネル切り替え.Name = "btnパネル切り替え"
        Me.btnパネル切り替え.Size = New System.Drawing.Size(150, 24)
        Me.btnパネル切り替え._My文字列 = "フェイスシートへ"
        '
        'My医療主たる傷病1
        '
        Me.My医療主たる傷病1.Location = New System.Drawing.Point(10, 280)
        Me.My医療主たる傷病1.Name = "My医療主たる傷病1"
        Me.My医療主たる傷病1.Size = New System.Drawing.Size(464, 126)
        '
        'MyTime初回訪問時刻
        '
        Me.MyTime初回訪問時刻.Location = New System.Drawing.Point(10, 20)
        Me.MyTime初回訪問時刻.Name = "MyTime初回訪問時刻"
        Me.MyTime初回訪問時刻.Size = New System.Drawing.Size(90, 24)
        '
        'Ttxt主訴
        '
        Me.Ttxt主訴.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt主訴.Name = "Ttxt主訴"
        Me.Ttxt主訴.Size = New System.Drawing.Size(445, 60)
        Me.Ttxt主訴.行数 = 5
        Me.Ttxt主訴.Tag = "主訴,varchar"
        '
        'Ttxtバイタル_コメント
        '
        Me.Ttxtバイタル_コメント.Location = New System.Drawing.Point(10, 80)
        Me.Ttxtバイタル_コメント.Name = "Ttxtバイタル_コメント"
        Me.Ttxtバイタル_コメント.Size = New System.Drawing.Size(445, 60)
        Me.Ttxtバイタル_コメント.行数 = 5
        '
        'Ttxt内服薬
        '
        Me.Ttxt内服薬.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt内服薬.Name = "Ttxt内服薬"
        Me.Ttxt内服薬.Size = New System.Drawing.Size(430, 60)
        Me.Ttxt内服薬.行数 = 5
        Me.Ttxt内服薬.Tag = "内服薬,varchar"
        '
        'Ttxt身体精神社会的状況による特記事項
        '
        Me.Ttxt身体精神社会的状況による特記事項.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt身体精神社会的状況による特記事項.Name = "Ttxt身体精神社会的状況による特記事項"
        Me.Ttxt身体精神社会的状況による特記事項.Size = New System.Drawing.Size(430, 60)
        Me.Ttxt身体精神社会的状況による特記事項.行数 = 5
        '
        'Ttxtフィジカルアセスメント
        '
        Me.Ttxtフィジカルアセスメント.Location = New System.Drawing.Point(10, 20)
        Me.Ttxtフィジカルアセスメント.Name = "Ttxtフィジカルアセスメント"
        Me.Ttxtフィジカルアセスメント.Size = New System.Drawing.Size(430, 60)
        Me.Ttxtフィジカルアセスメント.行数 = 5
        Me.Ttxtフィジカルアセスメント.Tag = "フィジカルアセスメント,varchar"
        '
        'Ttxt看護指針
        '
        Me.Ttxt看護指針.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt看護指針.Name = "Ttxt看護指針"
        Me.Ttxt看護指針.Size = New System.Drawing.Size(430, 60)
        Me.Ttxt看護指針.行数 = 5
        Me.Ttxt看護指針.Tag = "看護指針,varchar"
        '
        'Ttxt依頼目的
        '
        Me.Ttxt依頼目的.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt依頼目的.Name = "Ttxt依頼目的"
        Me.Ttxt依頼目的.Size = New System.Drawing.Size(380, 60)
        Me.Ttxt依頼目的.行数 = 5
        Me.Ttxt依頼目的.Tag = "依頼目的,varchar"
        '
        'Ttxt主介護者
        '
        Me.Ttxt主介護者.Location = New System.Drawing.Point(10, 106)
        Me.Ttxt主介護者.Name = "Ttxt主介護者"
        Me.Ttxt主介護者.Size = New System.Drawing.Size(380, 60)
        Me.Ttxt主介護者.行数 = 5
        Me.Ttxt主介護者.Tag = "主介護者_備考,varchar"
        '
        'Ttxtフェイスシート_備考
        '
        Me.Ttxtフェイスシート_備考.Location = New System.Drawing.Point(10, 20)
        Me.Ttxtフェイスシート_備考.Name = "Ttxtフェイスシート_備考"
        Me.Ttxtフェイスシート_備考.Size = New System.Drawing.Size(495, 60)
        Me.Ttxtフェイスシート_備考.行数 = 5
        Me.Ttxtフェイスシート_備考.Tag = "フェイスシート_備考,varchar"
        '
        'List公費情報
        '
        Me.List公費情報.Location = New System.Drawing.Point(10, 20)
        Me.List公費情報.Name = "List公費情報"
        Me.List公費情報.Size = New System.Drawing.Size(495, 100)
        '
        'btn登録_公費情報
        '
        Me.btn登録_公費情報.Location = New System.Drawing.Point(10, 125)
        Me.btn登録_公費情報.Name = "btn登録_公費情報"
        Me.btn登録_公費情報.Size = New System.Drawing.Size(120, 28)
        Me.btn登録_公費情報.Text = "登録 公費情報"
        Me.btn登録_公費情報.UseVisualStyleBackColor = True
        '
        'btn編集_公費情報
        '
        Me.btn編集_公費情報.Location = New System.Drawing.Point(138, 125)
        Me.btn編集_公費情報.Name = "btn編集_公費情報"
        Me.btn編集_公費情報.Size = New System.Drawing.Size(120, 28)
        Me.btn編集_公費情報.Text = "編集 公費情報"
        Me.btn編集_公費情報.UseVisualStyleBackColor = True
        '
        'btn削除_公費情報
        '
        Me.btn削除_公費情報.Location = New System.Drawing.Point(266, 125)
        Me.btn削除_公費情報.Name = "btn削除_公費情報"
        Me.btn削除_公費情報.Size = New System.Drawing.Size(120, 28)
        Me.btn削除_公費情報.Text = "削除 公費情報"
        Me.btn削除_公費情報.UseVisualStyleBackColor = True
        '
        'txt現在利用しているサービス_その他
        '
        Me.txt現在利用しているサービス_その他.Location = New System.Drawing.Point(10, 20)
        Me.txt現在利用しているサービス_その他.Name = "txt現在利用しているサービス_その他"
        Me.txt現在利用しているサービス_その他.Size = New System.Drawing.Size(260, 24)
        '
        'txt紹介先_その他
        '
        Me.txt紹介先_その他.Location = New System.Drawing.Point(10, 20)
        Me.txt紹介先_その他.Name = "txt紹介先_その他"
        Me.txt紹介先_その他.Size = New System.Drawing.Size(200, 24)
        Me.txt紹介先_その他.Tag = "紹介先_その他_テキスト,varchar"
        '
        'txt在宅サービス_主介護者
        '
        Me.txt在宅サービス_主介護者.Location = New System.Drawing.Point(168, 46)
        Me.txt在宅サービス_主介護者.Name = "txt在宅サービス_主介護者"
        Me.txt在宅サービス_主介護者.Size = New System.Drawing.Size(220, 24)
        Me.txt在宅サービス_主介護者.Tag = "主介護者_テキスト,varchar"
        '
        'txt仕事内容_主介護者
        '
        Me.txt仕事内容_主介護者.Location = New System.Drawing.Point(168, 76)
        Me.txt仕事内容_主介護者.Name = "txt仕事内容_主介護者"
        Me.txt仕事内容_主介護者.Size = New System.Drawing.Size(220, 24)
        Me.txt仕事内容_主介護者.Tag = "主介護者_仕事_テキスト,varchar"
        '
        'txt公費_法別番号
        '
        Me.txt公費_法別番号.Location = New System.Drawing.Point(105, 160)
        Me.txt公費_法別番号.Name = "txt公費_法別番号"
        Me.txt公費_法別番号.Size = New System.Drawing.Size(120, 24)
        '
        'txt公費_名称
        '
        Me.txt公費_名称.Location = New System.Drawing.Point(333, 160)
        Me.txt公費_名称.Name = "txt公費_名称"
        Me.txt公費_名称.Size = New System.Drawing.Size(165, 24)
        '
        'txt公費_給付率
        '
        Me.txt公費_給付率.Location = New System.Drawing.Point(450, 195)
        Me.txt公費_給付率.Name = "txt公費_給付率"
        Me.txt公費_給付率.Size = New System.Drawing.Size(35, 24)
        '
        'txt公費_公費負担者番号
        '
        Me.txt公費_公費負担者番号.Location = New System.Drawing.Point(105, 195)
        Me.txt公費_公費負担者番号.Name = "txt公費_公費負担者番号"
        Me.txt公費_公費負担者番号.Size = New System.Drawing.Size(85, 24)
        '
        'txt公費_公費受給者番号
        '
        Me.txt公費_公費受給者番号.Location = New System.Drawing.Point(290, 195)
        Me.txt公費_公費受給者番号.Name = "txt公費_公費受給者番号"
        Me.txt公費_公費受給者番号.Size = New System.Drawing.Size(85, 24)
        '
        'Ttxt現病歴等
        '
        Me.Ttxt現病歴等.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt現病歴等.Name = "Ttxt現病歴等"
        Me.Ttxt現病歴等.Size = New System.Drawing.Size(445, 60)
        Me.Ttxt現病歴等.行数 = 5
        Me.Ttxt現病歴等.Tag = "現病歴等,varchar"
        '
        'chk現在利用しているサービス_その他
        '
        Me.chk現在利用しているサービス_その他.Location = New System.Drawing.Point(278, 20)
        Me.chk現在利用しているサービス_その他.Name = "chk現在利用しているサービス_その他"
        Me.chk現在利用しているサービス_その他.Size = New System.Drawing.Size(160, 22)
        Me.chk現在利用しているサービス_その他.Text = "現在利用しているサービス その他"
        Me.chk現在利用しているサービス_その他.UseVisualStyleBackColor = True
        '
        'chk紹介先_その他
        '
        Me.chk紹介先_その他.Location = New System.Drawing.Point(218, 20)
        Me.chk紹介先_その他.Name = "chk紹介先_その他"
        Me.chk紹介先_その他.Size = New System.Drawing.Size(160, 22)
        Me.chk紹介先_その他.Text = "紹介先 その他"
        Me.chk紹介先_その他.UseVisualStyleBackColor = True
        Me.chk紹介先_その他.Tag = "紹介先_その他,bit"
        '
        'rdo在宅サービス_主介護者
        '
        Me.rdo在宅サービス_主介護者.Location = New System.Drawing.Point(4, 28)
        Me.rdo在宅サービス_主介護者.Name = "rdo在宅サービス_主介護者"
        Me.rdo在宅サービス_主介護者.Size = New System.Drawing.Size(144, 22)
        Me.rdo在宅サービス_主介護者.Text = "在宅サービス主介護者"
        Me.rdo在宅サービス_主介護者.Tag = "主介護者,varchar,,在宅サービス"
        Me.rdo在宅サービス_主介護者.UseVisualStyleBackColor = True
        '
        'rdo仕事有り
        '
        Me.rdo仕事有り.Location = New System.Drawing.Point(76, 2)
        Me.rdo仕事有り.Name = "rdo仕事有り"
        Me.rdo仕事有り.Size = New System.Drawing.Size(72, 22)
        Me.rdo仕事有り.Text = "仕事有り"
        Me.rdo仕事有り.Tag = "主介護者_仕事,varchar,,あり"
        Me.rdo仕事有り.UseVisualStyleBackColor = True
        '
        'rdo家族_主介護者
        '
        Me.rdo家族_主介護者.Location = New System.Drawing.Point(4, 2)
        Me.rdo家族_主介護者.Name = "rdo家族_主介護者"
        Me.rdo家族_主介護者.Size = New System.Drawing.Size(46, 22)
        Me.rdo家族_主介護者.Text = "家族"
        Me.rdo家族_主介護者.Tag = "主介護者,varchar,,家族"
        '
        'rdo親戚_主介護者
        '
        Me.rdo親戚_主介護者.Location = New System.Drawing.Point(52, 2)
        Me.rdo親戚_主介護者.Name = "rdo親戚_主介護者"
        Me.rdo親戚_主介護者.Size = New System.Drawing.Size(46, 22)
        Me.rdo親戚_主介護者.Text = "親戚"
        Me.rdo親戚_主介護者.Tag = "主介護者,varchar,,親戚"
        '
        'rdo友人_主介護者
        '
        Me.rdo友人_主介護者.Location = New System.Drawing.Point(100, 2)
        Me.rdo友人_主介護者.Name = "rdo友人_主介護者"
        Me.rdo友人_主介護者.Size = New System.Drawing.Size(46, 22)
        Me.rdo友人_主介護者.Text = "友人"
        Me.rdo友人_主介護者.Tag = "主介護者,varchar,,友人"
        '
        'rdo仕事無し
        '
        Me.rdo仕事無し.Location = New System.Drawing.Point(4, 2)
        Me.rdo仕事無し.Name = "rdo仕事無し"
        Me.rdo仕事無し.Size = New System.Drawing.Size(72, 22)
        Me.rdo仕事無し.Text = "仕事無し"
        Me.rdo仕事無し.Tag = "主介護者_仕事,varchar,,なし"
        '
        'grp初回訪問年月日
        '
        Me.grp初回訪問年月日.Controls.Add(Me.MyTime初回訪問時刻)
        Me.grp初回訪問年月日.Location = New System.Drawing.Point(10, 8)
        Me.grp初回訪問年月日.Name = "grp初回訪問年月日"
        Me.grp初回訪問年月日.Size = New System.Drawing.Size(465, 58)
        Me.grp初回訪問年月日.Text = "初回訪問年月日"
        '
        'grp訪問者
        '
        Me.grp訪問者.Location = New System.Drawing.Point(10, 76)
        Me.grp訪問者.Name = "grp訪問者"
        Me.grp訪問者.Size = New System.Drawing.Size(200, 58)
        Me.grp訪問者.Text = "訪問者"
        '
        'grp訪問職種
        '
        Me.grp訪問職種.Controls.Add(Me.cmb訪問職種)
        Me.grp訪問職種.Location = New System.Drawing.Point(220, 76)
        Me.grp訪問職種.Name = "grp訪問職種"
        Me.grp訪問職種.Size = New System.Drawing.Size(255, 58)
        Me.grp訪問職種.Text = "訪問職種"
        '
        'grp現在の状況_寝たきり度
        '
        Me.grp現在の状況_寝たきり度.Controls.Add(Me.pnlRadio_寝たきり度)
        Me.grp現在の状況_寝たきり度.Location = New System.Drawing.Point(10, 144)
        Me.grp現在の状況_寝たきり度.Name = "grp現在の状況_寝たきり度"
        Me.grp現在の状況_寝たきり度.Size = New System.Drawing.Size(465, 58)
        Me.grp現在の状況_寝たきり度.Text = "寝たきり度"
        '
        'grp現在の状況_認知障害の状況
        '
        Me.grp現在の状況_認知障害の状況.Controls.Add(Me.pnlRadio_認知症)
        Me.grp現在の状況_認知障害の状況.Location = New System.Drawing.Point(10, 212)
        Me.grp現在の状況_認知障害の状況.Name = "grp現在の状況_認知障害の状況"
        Me.grp現在の状況_認知障害の状況.Size = New System.Drawing.Size(465, 58)
        Me.grp現在の状況_認知障害の状況.Text = "認知症の状況"
        '
        'grp主訴
        '
        Me.grp主訴.Controls.Add(Me.Ttxt主訴)
        Me.grp主訴.Location = New System.Drawing.Point(10, 416)
        Me.grp主訴.Name = "grp主訴"
        Me.grp主訴.Size = New System.Drawing.Size(465, 85)
        Me.grp主訴.Text = "主訴"
        '
        'grp現病歴等
        '
        Me.grp現病歴等.Controls.Add(Me.Ttxt現病歴等)
        Me.grp現病歴等.Location = New System.Drawing.Point(10, 511)
        Me.grp現病歴等.Name = "grp現病歴等"
        Me.grp現病歴等.Size = New System.Drawing.Size(465, 85)
        Me.grp現病歴等.Text = "現病歴等"
        '
        'grpバイタル
        '
        Me.grpバイタル.Controls.Add(Me.cmb脈拍)
        Me.grpバイタル.Controls.Add(Me.cmb呼吸)
        Me.grpバイタル.Controls.Add(Me.cmb血圧_高)
        Me.grpバイタル.Controls.Add(Me.cmb血圧_低)
        Me.grpバイタル.Controls.Add(Me.cmb体温)
        Me.grpバイタル.Controls.Add(Me.cmb酸素)
        Me.grpバイタル.Controls.Add(Me.cmb体重)
        Me.grpバイタル.Controls.Add(Me.cmb体重_小数点第一位)
        Me.grpバイタル.Controls.Add(Me.Ttxtバイタル_コメント)
        Me.grpバイタル.Location = New System.Drawing.Point(10, 606)
        Me.grpバイタル.Name = "grpバイタル"
        Me.grpバイタル.Size = New System.Drawing.Size(465, 154)
        Me.grpバイタル.Text = "バイタル"
        '
        'grp居住環境
        '
        Me.grp居住環境.Location = New System.Drawing.Point(10, 770)
        Me.grp居住環境.Name = "grp居住環境"
        Me.grp居住環境.Size = New System.Drawing.Size(465, 28)
        Me.grp居住環境.Text = "居住環境"
        '
        'grp既往症
        '
        Me.grp既往症.Location = New System.Drawing.Point(10, 808)
        Me.grp既往症.Name = "grp既往症"
        Me.grp既往症.Size = New System.Drawing.Size(465, 28)
        Me.grp既往症.Text = "既往症"
        '
        'grp内服薬
        '
        Me.grp内服薬.Controls.Add(Me.Ttxt内服薬)
        Me.grp内服薬.Location = New System.Drawing.Point(485, 8)
        Me.grp内服薬.Name = "grp内服薬"
        Me.grp内服薬.Size = New System.Drawing.Size(450, 85)
        Me.grp内服薬.Text = "内服薬"
        '
        'grp身体精神社会的状況による特記事項
        '
        Me.grp身体精神社会的状況による特記事項.Controls.Add(Me.Ttxt身体精神社会的状況による特記事項)
        Me.grp身体精神社会的状況による特記事項.Location = New System.Drawing.Point(485, 103)
        Me.grp身体精神社会的状況による特記事項.Name = "grp身体精神社会的状況による特記事項"
        Me.grp身体精神社会的状況による特記事項.Size = New System.Drawing.Size(450, 85)
        Me.grp身体精神社会的状況による特記事項.Text = "身体精神社会的状況による特記事項"
        '
        'grpフィジカルアセスメント
        '
        Me.grpフィジカルアセスメント.Controls.Add(Me.Ttxtフィジカルアセスメント)
        Me.grpフィジカルアセスメント.Location = New System.Drawing.Point(485, 198)
        Me.grpフィジカルアセスメント.Name = "grpフィジカルアセスメント"
        Me.grpフィジカルアセスメント.Size = New System.Drawing.Size(450, 133)
        Me.grpフィジカルアセスメント.Text = "フィジカルアセスメント"
        '
        'grp2ADL
        '
        Me.grp2ADL.Location = New System.Drawing.Point(485, 341)
        Me.grp2ADL.Name = "grp2ADL"
        Me.grp2ADL.Size = New System.Drawing.Size(450, 28)
        Me.grp2ADL.Text = "ADL"
        '
        'grp現在利用しているサービス
        '
        Me.grp現在利用しているサービス.Controls.Add(Me.txt現在利用しているサービス_その他)
        Me.grp現在利用しているサービス.Controls.Add(Me.chk現在利用しているサービス_その他)
        Me.grp現在利用しているサービス.Location = New System.Drawing.Point(485, 379)
        Me.grp現在利用しているサービス.Name = "grp現在利用しているサービス"
        Me.grp現在利用しているサービス.Size = New System.Drawing.Size(450, 58)
        Me.grp現在利用しているサービス.Text = "現在利用しているサービス"
        '
        'grp看護指針
        '
        Me.grp看護指針.Controls.Add(Me.Ttxt看護指針)
        Me.grp看護指針.Location = New System.Drawing.Point(485, 447)
        Me.grp看護指針.Name = "grp看護指針"
        Me.grp看護指針.Size = New System.Drawing.Size(450, 85)
        Me.grp看護指針.Text = "看護指針"
        '
        'grp依頼目的
        '
        Me.grp依頼目的.Controls.Add(Me.Ttxt依頼目的)
        Me.grp依頼目的.Location = New System.Drawing.Point(10, 4)
        Me.grp依頼目的.Name = "grp依頼目的"
        Me.grp依頼目的.Size = New System.Drawing.Size(400, 94)
        Me.grp依頼目的.Text = "依頼目的"
        '
        'grp家族図
        '
        Me.grp家族図.Controls.Add(Me.My家族図_画面用1)
        Me.grp家族図.Location = New System.Drawing.Point(10, 104)
        Me.grp家族図.Name = "grp家族図"
        Me.grp家族図.Size = New System.Drawing.Size(400, 58)
        Me.grp家族図.Text = "家族図"
        '
        'grp紹介先
        '
        Me.grp紹介先.Controls.Add(Me.txt紹介先_その他)
        Me.grp紹介先.Controls.Add(Me.chk紹介先_その他)
        Me.grp紹介先.Location = New System.Drawing.Point(10, 168)
        Me.grp紹介先.Name = "grp紹介先"
        Me.grp紹介先.Size = New System.Drawing.Size(400, 58)
        Me.grp紹介先.Text = "紹介先"
        '
        'grp訪問前状況
        '
        Me.grp訪問前状況.Location = New System.Drawing.Point(10, 232)
        Me.grp訪問前状況.Name = "grp訪問前状況"
        Me.grp訪問前状況.Size = New System.Drawing.Size(400, 28)
        Me.grp訪問前状況.Text = "訪問前状況"
        '
        'grp加算
        '
        Me.grp加算.Location = New System.Drawing.Point(10, 266)
        Me.grp加算.Name = "grp加算"
        Me.grp加算.Size = New System.Drawing.Size(400, 28)
        Me.grp加算.Text = "加算"
        '
        'grp介護の状況
        '
        Me.grp介護の状況.Controls.Add(Me.Ttxt主介護者)
        Me.grp介護の状況.Controls.Add(Me.txt在宅サービス_主介護者)
        Me.grp介護の状況.Controls.Add(Me.txt仕事内容_主介護者)
        Me.grp介護の状況.Controls.Add(Me.pnlRadio_在宅サービス_主介護者)
        Me.grp介護の状況.Controls.Add(Me.pnlRadio_仕事有り)
        Me.grp介護の状況.Location = New System.Drawing.Point(10, 300)
        Me.grp介護の状況.Name = "grp介護の状況"
        Me.grp介護の状況.Size = New System.Drawing.Size(400, 150)
        Me.grp介護の状況.Text = "介護の状況"
        '
        'grp関連期間
        '
        Me.grp関連期間.Location = New System.Drawing.Point(420, 4)
        Me.grp関連期間.Name = "grp関連期間"
        Me.grp関連期間.Size = New System.Drawing.Size(515, 28)
        Me.grp関連期間.Text = "関連期間"
        '
        'grp医療被保証
        '
        Me.grp医療被保証.Controls.Add(Me.txt給付割合)
        Me.grp医療被保証.Controls.Add(Me.txt医療_保険者番号)
        Me.grp医療被保証.Controls.Add(Me.txt医療_保険者名)
        Me.grp医療被保証.Controls.Add(Me.txt医療_記号_番号)
        Me.grp医療被保証.Controls.Add(Me.Date医療_有効期間_開始)
        Me.grp医療被保証.Controls.Add(Me.Date医療_有効期間_終了)
        Me.grp医療被保証.Controls.Add(Me.pnlRadio_保険種別)
        Me.grp医療被保証.Controls.Add(Me.pnlRadio_本人家族)
        Me.grp医療被保証.Location = New System.Drawing.Point(420, 42)
        Me.grp医療被保証.Name = "grp医療被保証"
        Me.grp医療被保証.Size = New System.Drawing.Size(515, 206)
        Me.grp医療被保証.Text = "医療保険"
        '
        'grp介護被保証
        '
        Me.grp介護被保証.Controls.Add(Me.txt介護_保険者番号)
        Me.grp介護被保証.Controls.Add(Me.txt介護_保険者名)
        Me.grp介護被保証.Controls.Add(Me.txt介護_被保険者番号)
        Me.grp介護被保証.Controls.Add(Me.Cmb要介護度)
        Me.grp介護被保証.Controls.Add(Me.Date介護_有効期間_開始)
        Me.grp介護被保証.Controls.Add(Me.Date介護_有効期間_終了)
        Me.grp介護被保証.Location = New System.Drawing.Point(420, 258)
        Me.grp介護被保証.Name = "grp介護被保証"
        Me.grp介護被保証.Size = New System.Drawing.Size(515, 112)
        Me.grp介護被保証.Text = "介護保険"
        '
        'grp公費
        '
        Me.grp公費.Controls.Add(Me.Date公費_期間_開始)
        Me.grp公費.Controls.Add(Me.Date公費_期間_終了)
        Me.grp公費.Controls.Add(Me.List公費情報)
        Me.grp公費.Controls.Add(Me.btn登録_公費情報)
        Me.grp公費.Controls.Add(Me.btn編集_公費情報)
        Me.grp公費.Controls.Add(Me.btn削除_公費情報)
        Me.grp公費.Controls.Add(Me.txt公費_法別番号)
        Me.grp公費.Controls.Add(Me.txt公費_名称)
        Me.grp公費.Controls.Add(Me.txt公費_給付率)
        Me.grp公費.Controls.Add(Me.txt公費_公費負担者番号)
        Me.grp公費.Controls.Add(Me.txt公費_公費受給者番号)
        Me.grp公費.Controls.Add(Me.lbl公費_法別番号)
        Me.grp公費.Controls.Add(Me.lbl公費_公費名称)
        Me.grp公費.Controls.Add(Me.lbl公費_負担者番号)
        Me.grp公費.Controls.Add(Me.lbl公費_受給者番号)
        Me.grp公費.Controls.Add(Me.lbl公費_給付率)
        Me.grp公費.Controls.Add(Me.lbl公費_給付率パーセント)
        Me.grp公費.Controls.Add(Me.lbl公費_有効期間)
        Me.grp公費.Controls.Add(Me.lbl公費_から)
        Me.grp公費.Location = New System.Drawing.Point(420, 380)
        Me.grp公費.Name = "grp公費"
        Me.grp公費.Size = New System.Drawing.Size(515, 270)
        Me.grp公費.Text = "公費"
        '
        'lbl公費_法別番号
        '
        Me.lbl公費_法別番号.Location = New System.Drawing.Point(10, 165)
        Me.lbl公費_法別番号.Name = "lbl公費_法別番号"
        Me.lbl公費_法別番号.Size = New System.Drawing.Size(95, 20)
        Me.lbl公費_法別番号.Text = "公費 法別番号"
        '
        'lbl公費_公費名称
        '
        Me.lbl公費_公費名称.Location = New System.Drawing.Point(233, 165)
        Me.lbl公費_公費名称.Name = "lbl公費_公費名称"
        Me.lbl公費_公費名称.Size = New System.Drawing.Size(95, 20)
        Me.lbl公費_公費名称.Text = "公費 公費名称"
        '
        'lbl公費_負担者番号
        '
        Me.lbl公費_負担者番号.Location = New System.Drawing.Point(10, 200)
        Me.lbl公費_負担者番号.Name = "lbl公費_負担者番号"
        Me.lbl公費_負担者番号.Size = New System.Drawing.Size(95, 20)
        Me.lbl公費_負担者番号.Text = "公費 負担者番号"
        '
        'lbl公費_受給者番号
        '
        Me.lbl公費_受給者番号.Location = New System.Drawing.Point(195, 200)
        Me.lbl公費_受給者番号.Name = "lbl公費_受給者番号"
        Me.lbl公費_受給者番号.Size = New System.Drawing.Size(95, 20)
        Me.lbl公費_受給者番号.Text = "公費 受給者番号"
        '
        'lbl公費_給付率
        '
        Me.lbl公費_給付率.Location = New System.Drawing.Point(380, 200)
        Me.lbl公費_給付率.Name = "lbl公費_給付率"
        Me.lbl公費_給付率.Size = New System.Drawing.Size(70, 20)
        Me.lbl公費_給付率.Text = "公費 給付率"
        '
        'lbl公費_給付率パーセント
        '
        Me.lbl公費_給付率パーセント.Location = New System.Drawing.Point(487, 200)
        Me.lbl公費_給付率パーセント.Name = "lbl公費_給付率パーセント"
        Me.lbl公費_給付率パーセント.Size = New System.Drawing.Size(16, 20)
        Me.lbl公費_給付率パーセント.Text = "％"
        '
        'lbl公費_有効期間
        '
        Me.lbl公費_有効期間.Location = New System.Drawing.Point(10, 230)
        Me.lbl公費_有効期間.Name = "lbl公費_有効期間"
        Me.lbl公費_有効期間.Size = New System.Drawing.Size(95, 20)
        Me.lbl公費_有効期間.Text = "公費 有効期間"
        '
        'lbl公費_から
        '
        Me.lbl公費_から.Location = New System.Drawing.Point(260, 230)
        Me.lbl公費_から.Name = "lbl公費_から"
        Me.lbl公費_から.Size = New System.Drawing.Size(20, 20)
        Me.lbl公費_から.Text = "～"
        '
        'grpフェイスシート_備考
        '
        Me.grpフェイスシート_備考.Controls.Add(Me.Ttxtフェイスシート_備考)
        Me.grpフェイスシート_備考.Location = New System.Drawing.Point(420, 660)
        Me.grpフェイスシート_備考.Name = "grpフェイスシート_備考"
        Me.grpフェイスシート_備考.Size = New System.Drawing.Size(515, 94)
        Me.grpフェイスシート_備考.Text = "備考"
        '
        'txt給付割合
        '
        Me.txt給付割合.Location = New System.Drawing.Point(258, 50)
        Me.txt給付割合.Name = "txt給付割合"
        Me.txt給付割合.Size = New System.Drawing.Size(240, 24)
        '
        'rdoJ1_寝たきり度
        '
        Me.rdoJ1_寝たきり度.Location = New System.Drawing.Point(4, 2)
        Me.rdoJ1_寝たきり度.Name = "rdoJ1_寝たきり度"
        Me.rdoJ1_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoJ1_寝たきり度.Text = "J1"
        Me.rdoJ1_寝たきり度.Tag = "寝たきり度,varchar,,J1"
        Me.rdoJ1_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoJ2_寝たきり度
        '
        Me.rdoJ2_寝たきり度.Location = New System.Drawing.Point(51, 2)
        Me.rdoJ2_寝たきり度.Name = "rdoJ2_寝たきり度"
        Me.rdoJ2_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoJ2_寝たきり度.Text = "J2"
        Me.rdoJ2_寝たきり度.Tag = "寝たきり度,varchar,,J2"
        Me.rdoJ2_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoA1_寝たきり度
        '
        Me.rdoA1_寝たきり度.Location = New System.Drawing.Point(98, 2)
        Me.rdoA1_寝たきり度.Name = "rdoA1_寝たきり度"
        Me.rdoA1_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoA1_寝たきり度.Text = "A1"
        Me.rdoA1_寝たきり度.Tag = "寝たきり度,varchar,,A1"
        Me.rdoA1_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoA2_寝たきり度
        '
        Me.rdoA2_寝たきり度.Location = New System.Drawing.Point(145, 2)
        Me.rdoA2_寝たきり度.Name = "rdoA2_寝たきり度"
        Me.rdoA2_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoA2_寝たきり度.Text = "A2"
        Me.rdoA2_寝たきり度.Tag = "寝たきり度,varchar,,A2"
        Me.rdoA2_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoB1_寝たきり度
        '
        Me.rdoB1_寝たきり度.Location = New System.Drawing.Point(192, 2)
        Me.rdoB1_寝たきり度.Name = "rdoB1_寝たきり度"
        Me.rdoB1_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoB1_寝たきり度.Text = "B1"
        Me.rdoB1_寝たきり度.Tag = "寝たきり度,varchar,,B1"
        Me.rdoB1_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoB2_寝たきり度
        '
        Me.rdoB2_寝たきり度.Location = New System.Drawing.Point(239, 2)
        Me.rdoB2_寝たきり度.Name = "rdoB2_寝たきり度"
        Me.rdoB2_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoB2_寝たきり度.Text = "B2"
        Me.rdoB2_寝たきり度.Tag = "寝たきり度,varchar,,B2"
        Me.rdoB2_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoC1_寝たきり度
        '
        Me.rdoC1_寝たきり度.Location = New System.Drawing.Point(286, 2)
        Me.rdoC1_寝たきり度.Name = "rdoC1_寝たきり度"
        Me.rdoC1_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoC1_寝たきり度.Text = "C1"
        Me.rdoC1_寝たきり度.Tag = "寝たきり度,varchar,,C1"
        Me.rdoC1_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoC2_寝たきり度
        '
        Me.rdoC2_寝たきり度.Location = New System.Drawing.Point(333, 2)
        Me.rdoC2_寝たきり度.Name = "rdoC2_寝たきり度"
        Me.rdoC2_寝たきり度.Size = New System.Drawing.Size(46, 22)
        Me.rdoC2_寝たきり度.Text = "C2"
        Me.rdoC2_寝たきり度.Tag = "寝たきり度,varchar,,C2"
        Me.rdoC2_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdo自立_寝たきり度
        '
        Me.rdo自立_寝たきり度.Location = New System.Drawing.Point(380, 2)
        Me.rdo自立_寝たきり度.Name = "rdo自立_寝たきり度"
        Me.rdo自立_寝たきり度.Size = New System.Drawing.Size(50, 22)
        Me.rdo自立_寝たきり度.Text = "自立"
        Me.rdo自立_寝たきり度.Tag = "寝たきり度,varchar,,自立"
        Me.rdo自立_寝たきり度.UseVisualStyleBackColor = True
        '
        'rdoI_認知症
        '
        Me.rdoI_認知症.Location = New System.Drawing.Point(4, 2)
        Me.rdoI_認知症.Name = "rdoI_認知症"
        Me.rdoI_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoI_認知症.Text = "I"
        Me.rdoI_認知症.Tag = "認知障害の状況,varchar,,Ⅰ"
        Me.rdoI_認知症.UseVisualStyleBackColor = True
        '
        'rdoⅡa_認知症
        '
        Me.rdoⅡa_認知症.Location = New System.Drawing.Point(57, 2)
        Me.rdoⅡa_認知症.Name = "rdoⅡa_認知症"
        Me.rdoⅡa_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoⅡa_認知症.Text = "Ⅱa"
        Me.rdoⅡa_認知症.Tag = "認知障害の状況,varchar,,Ⅱa"
        Me.rdoⅡa_認知症.UseVisualStyleBackColor = True
        '
        'rdoⅡb_認知症
        '
        Me.rdoⅡb_認知症.Location = New System.Drawing.Point(110, 2)
        Me.rdoⅡb_認知症.Name = "rdoⅡb_認知症"
        Me.rdoⅡb_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoⅡb_認知症.Text = "Ⅱb"
        Me.rdoⅡb_認知症.Tag = "認知障害の状況,varchar,,Ⅱb"
        Me.rdoⅡb_認知症.UseVisualStyleBackColor = True
        '
        'rdoⅢa_認知症
        '
        Me.rdoⅢa_認知症.Location = New System.Drawing.Point(163, 2)
        Me.rdoⅢa_認知症.Name = "rdoⅢa_認知症"
        Me.rdoⅢa_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoⅢa_認知症.Text = "Ⅲa"
        Me.rdoⅢa_認知症.Tag = "認知障害の状況,varchar,,Ⅲa"
        Me.rdoⅢa_認知症.UseVisualStyleBackColor = True
        '
        'rdoⅢb_認知症
        '
        Me.rdoⅢb_認知症.Location = New System.Drawing.Point(216, 2)
        Me.rdoⅢb_認知症.Name = "rdoⅢb_認知症"
        Me.rdoⅢb_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoⅢb_認知症.Text = "Ⅲb"
        Me.rdoⅢb_認知症.Tag = "認知障害の状況,varchar,,Ⅲb"
        Me.rdoⅢb_認知症.UseVisualStyleBackColor = True
        '
        'rdoⅣ_認知症
        '
        Me.rdoⅣ_認知症.Location = New System.Drawing.Point(269, 2)
        Me.rdoⅣ_認知症.Name = "rdoⅣ_認知症"
        Me.rdoⅣ_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoⅣ_認知症.Text = "Ⅳ"
        Me.rdoⅣ_認知症.Tag = "認知障害の状況,varchar,,Ⅳ"
        Me.rdoⅣ_認知症.UseVisualStyleBackColor = True
        '
        'rdoM_認知症
        '
        Me.rdoM_認知症.Location = New System.Drawing.Point(322, 2)
        Me.rdoM_認知症.Name = "rdoM_認知症"
        Me.rdoM_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdoM_認知症.Text = "M"
        Me.rdoM_認知症.Tag = "認知障害の状況,varchar,,M"
        Me.rdoM_認知症.UseVisualStyleBackColor = True
        '
        'rdo自立_認知症
        '
        Me.rdo自立_認知症.Location = New System.Drawing.Point(375, 2)
        Me.rdo自立_認知症.Name = "rdo自立_認知症"
        Me.rdo自立_認知症.Size = New System.Drawing.Size(52, 22)
        Me.rdo自立_認知症.Text = "自立"
        Me.rdo自立_認知症.Tag = "認知障害の状況,varchar,,自立"
        Me.rdo自立_認知症.UseVisualStyleBackColor = True
        '
        'DateS計画変更日
        '
        Me.DateS計画変更日.Location = New System.Drawing.Point(220, 742)
        Me.DateS計画変更日.Name = "DateS計画変更日"
        Me.DateS計画変更日.Size = New System.Drawing.Size(150, 24)
        Me.DateS計画変更日.Tag = "作成日,datetime"
        '
        'cmb訪問職種
        '
        Me.cmb訪問職種.Location = New System.Drawing.Point(10, 20)
        Me.cmb訪問職種.Name = "cmb訪問職種"
        Me.cmb訪問職種.Size = New System.Drawing.Size(220, 24)
        '
        'txt介護_保険者番号
        '
        Me.txt介護_保険者番号.Location = New System.Drawing.Point(10, 20)
        Me.txt介護_保険者番号.Name = "txt介護_保険者番号"
        Me.txt介護_保険者番号.Size = New System.Drawing.Size(240, 24)
        Me.txt介護_保険者番号.Tag = "介護_保険者番号,varchar"
        '
        'txt介護_保険者名
        '
        Me.txt介護_保険者名.Location = New System.Drawing.Point(258, 20)
        Me.txt介護_保険者名.Name = "txt介護_保険者名"
        Me.txt介護_保険者名.Size = New System.Drawing.Size(240, 24)
        Me.txt介護_保険者名.Tag = "介護_保険者名,varchar"
        '
        'txt介護_被保険者番号
        '
        Me.txt介護_被保険者番号.Location = New System.Drawing.Point(10, 50)
        Me.txt介護_被保険者番号.Name = "txt介護_被保険者番号"
        Me.txt介護_被保険者番号.Size = New System.Drawing.Size(240, 24)
        Me.txt介護_被保険者番号.Tag = "介護_被保険者番号,varchar"
        '
        'Cmb要介護度
        '
        Me.Cmb要介護度.Location = New System.Drawing.Point(258, 50)
        Me.Cmb要介護度.Name = "Cmb要介護度"
        Me.Cmb要介護度.Size = New System.Drawing.Size(220, 24)
        '
        'Date介護_有効期間_開始
        '
        Me.Date介護_有効期間_開始.Location = New System.Drawing.Point(10, 80)
        Me.Date介護_有効期間_開始.Name = "Date介護_有効期間_開始"
        Me.Date介護_有効期間_開始.Size = New System.Drawing.Size(150, 24)
        '
        'Date介護_有効期間_終了
        '
        Me.Date介護_有効期間_終了.Location = New System.Drawing.Point(168, 80)
        Me.Date介護_有効期間_終了.Name = "Date介護_有効期間_終了"
        Me.Date介護_有効期間_終了.Size = New System.Drawing.Size(150, 24)
        '
        'rdo社保
        '
        Me.rdo社保.Location = New System.Drawing.Point(4, 2)
        Me.rdo社保.Name = "rdo社保"
        Me.rdo社保.Size = New System.Drawing.Size(110, 22)
        Me.rdo社保.Text = "社保"
        Me.rdo社保.Tag = "医療_保険種類,varchar,,社保"
        Me.rdo社保.UseVisualStyleBackColor = True
        '
        'rdo国保
        '
        Me.rdo国保.Location = New System.Drawing.Point(118, 2)
        Me.rdo国保.Name = "rdo国保"
        Me.rdo国保.Size = New System.Drawing.Size(110, 22)
        Me.rdo国保.Text = "国保"
        Me.rdo国保.Tag = "医療_保険種類,varchar,,国保"
        Me.rdo国保.UseVisualStyleBackColor = True
        '
        'rdo後期
        '
        Me.rdo後期.Location = New System.Drawing.Point(232, 2)
        Me.rdo後期.Name = "rdo後期"
        Me.rdo後期.Size = New System.Drawing.Size(110, 22)
        Me.rdo後期.Text = "後期"
        Me.rdo後期.Tag = "医療_保険種類,varchar,,後期"
        Me.rdo後期.UseVisualStyleBackColor = True
        '
        'rdo退職者
        '
        Me.rdo退職者.Location = New System.Drawing.Point(346, 2)
        Me.rdo退職者.Name = "rdo退職者"
        Me.rdo退職者.Size = New System.Drawing.Size(110, 22)
        Me.rdo退職者.Text = "退職者"
        Me.rdo退職者.Tag = "医療_保険種類,varchar,,退職者"
        Me.rdo退職者.UseVisualStyleBackColor = True
        '
        'rdo本人
        '
        Me.rdo本人.Location = New System.Drawing.Point(4, 2)
        Me.rdo本人.Name = "rdo本人"
        Me.rdo本人.Size = New System.Drawing.Size(110, 22)
        Me.rdo本人.Text = "本人"
        Me.rdo本人.Tag = "医療_本人_家族,varchar,,本人"
        Me.rdo本人.UseVisualStyleBackColor = True
        '
        'rdo家族
        '
        Me.rdo家族.Location = New System.Drawing.Point(118, 2)
        Me.rdo家族.Name = "rdo家族"
        Me.rdo家族.Size = New System.Drawing.Size(110, 22)
        Me.rdo家族.Text = "家族"
        Me.rdo家族.Tag = "医療_本人_家族,varchar,,家族"
        Me.rdo家族.UseVisualStyleBackColor = True
        '
        'rdo６歳
        '
        Me.rdo６歳.Location = New System.Drawing.Point(4, 32)
        Me.rdo６歳.Name = "rdo６歳"
        Me.rdo６歳.Size = New System.Drawing.Size(110, 22)
        Me.rdo６歳.Text = "６歳"
        Me.rdo６歳.Tag = "医療_本人_家族,varchar,,６歳"
        Me.rdo６歳.UseVisualStyleBackColor = True
        '
        'rdo高齢一
        '
        Me.rdo高齢一.Location = New System.Drawing.Point(118, 32)
        Me.rdo高齢一.Name = "rdo高齢一"
        Me.rdo高齢一.Size = New System.Drawing.Size(110, 22)
        Me.rdo高齢一.Text = "高齢一"
        Me.rdo高齢一.Tag = "医療_本人_家族,varchar,,高齢"
        Me.rdo高齢一.UseVisualStyleBackColor = True
        '
        'rdo高齢７
        '
        Me.rdo高齢７.Location = New System.Drawing.Point(232, 32)
        Me.rdo高齢７.Name = "rdo高齢７"
        Me.rdo高齢７.Size = New System.Drawing.Size(110, 22)
        Me.rdo高齢７.Text = "高齢７"
        Me.rdo高齢７.Tag = "医療_本人_家族,varchar,,高齢７"
        Me.rdo高齢７.UseVisualStyleBackColor = True
        '
        'txt医療_保険者番号
        '
        Me.txt医療_保険者番号.Location = New System.Drawing.Point(10, 20)
        Me.txt医療_保険者番号.Name = "txt医療_保険者番号"
        Me.txt医療_保険者番号.Size = New System.Drawing.Size(240, 24)
        Me.txt医療_保険者番号.Tag = "医療_保険者番号,varchar"
        '
        'txt医療_保険者名
        '
        Me.txt医療_保険者名.Location = New System.Drawing.Point(258, 20)
        Me.txt医療_保険者名.Name = "txt医療_保険者名"
        Me.txt医療_保険者名.Size = New System.Drawing.Size(240, 24)
        Me.txt医療_保険者名.Tag = "医療_保険者名,varchar"
        '
        'txt医療_記号_番号
        '
        Me.txt医療_記号_番号.Location = New System.Drawing.Point(10, 50)
        Me.txt医療_記号_番号.Name = "txt医療_記号_番号"
        Me.txt医療_記号_番号.Size = New System.Drawing.Size(240, 24)
        Me.txt医療_記号_番号.Tag = "医療_記号_番号,varchar"
        '
        'Date医療_有効期間_開始
        '
        Me.Date医療_有効期間_開始.Location = New System.Drawing.Point(10, 80)
        Me.Date医療_有効期間_開始.Name = "Date医療_有効期間_開始"
        Me.Date医療_有効期間_開始.Size = New System.Drawing.Size(150, 24)
        Me.Date医療_有効期間_開始.Tag = "医療_有効期間_開始,datetime"
        '
        'Date医療_有効期間_終了
        '
        Me.Date医療_有効期間_終了.Location = New System.Drawing.Point(168, 80)
        Me.Date医療_有効期間_終了.Name = "Date医療_有効期間_終了"
        Me.Date医療_有効期間_終了.Size = New System.Drawing.Size(150, 24)
        Me.Date医療_有効期間_終了.Tag = "医療_有効期間_終了,datetime"
        '
        'My家族図_画面用1
        '
        Me.My家族図_画面用1.Location = New System.Drawing.Point(10, 20)
        Me.My家族図_画面用1.Name = "My家族図_画面用1"
        Me.My家族図_画面用1.Size = New System.Drawing.Size(200, 24)
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_指示書番号)
        Me.gbその他の項目.Controls.Add(Me.txt_指示書番号)
        Me.gbその他の項目.Controls.Add(Me.lbl_作成者)
        Me.gbその他の項目.Controls.Add(Me.txt_作成者)
        Me.gbその他の項目.Controls.Add(Me.lbl_初回訪問年月日)
        Me.gbその他の項目.Controls.Add(Me.Date_初回訪問年月日)
        Me.gbその他の項目.Controls.Add(Me.lbl_主介護者_健康状態)
        Me.gbその他の項目.Controls.Add(Me.txt_主介護者_健康状態)
        Me.gbその他の項目.Controls.Add(Me.lbl_介護_要介護度)
        Me.gbその他の項目.Controls.Add(Me.txt_介護_要介護度)
        Me.gbその他の項目.Controls.Add(Me.lbl_介護_支給限度額)
        Me.gbその他の項目.Controls.Add(Me.txt_介護_支給限度額)
        Me.gbその他の項目.Controls.Add(Me.lbl_介護_要介護認定期間_開始)
        Me.gbその他の項目.Controls.Add(Me.Date_介護_要介護認定期間_開始)
        Me.gbその他の項目.Controls.Add(Me.lbl_介護_要介護認定期間_終了)
        Me.gbその他の項目.Controls.Add(Me.Date_介護_要介護認定期間_終了)
        Me.gbその他の項目.Controls.Add(Me.lbl_既往症)
        Me.gbその他の項目.Controls.Add(Me.txt_既往症)
        Me.gbその他の項目.Controls.Add(Me.lbl_既往症_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_既往症_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_入院歴)
        Me.gbその他の項目.Controls.Add(Me.txt_入院歴)
        Me.gbその他の項目.Controls.Add(Me.lbl_入院歴_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_入院歴_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_輸血歴)
        Me.gbその他の項目.Controls.Add(Me.txt_輸血歴)
        Me.gbその他の項目.Controls.Add(Me.lbl_輸血歴_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_輸血歴_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_感染症)
        Me.gbその他の項目.Controls.Add(Me.txt_感染症)
        Me.gbその他の項目.Controls.Add(Me.lbl_感染症_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_感染症_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_アレルギー)
        Me.gbその他の項目.Controls.Add(Me.txt_アレルギー)
        Me.gbその他の項目.Controls.Add(Me.lbl_アレルギー_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_アレルギー_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_既往症_その他_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_既往症_その他_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_食事)
        Me.gbその他の項目.Controls.Add(Me.txt_食事)
        Me.gbその他の項目.Controls.Add(Me.lbl_食事_経口経管)
        Me.gbその他の項目.Controls.Add(Me.txt_食事_経口経管)
        Me.gbその他の項目.Controls.Add(Me.lbl_食事_治療食)
        Me.gbその他の項目.Controls.Add(Me.txt_食事_治療食)
        Me.gbその他の項目.Controls.Add(Me.lbl_食事_嚥下)
        Me.gbその他の項目.Controls.Add(Me.txt_食事_嚥下)
        Me.gbその他の項目.Controls.Add(Me.lbl_排泄)
        Me.gbその他の項目.Controls.Add(Me.txt_排泄)
        Me.gbその他の項目.Controls.Add(Me.lbl_排泄_ポータブル便器の使用)
        Me.gbその他の項目.Controls.Add(Me.txt_排泄_ポータブル便器の使用)
        Me.gbその他の項目.Controls.Add(Me.lbl_排泄_問題点)
        Me.gbその他の項目.Controls.Add(Me.txt_排泄_問題点)
        Me.gbその他の項目.Controls.Add(Me.lbl_整容)
        Me.gbその他の項目.Controls.Add(Me.txt_整容)
        Me.gbその他の項目.Controls.Add(Me.lbl_整容_問題点)
        Me.gbその他の項目.Controls.Add(Me.txt_整容_問題点)
        Me.gbその他の項目.Controls.Add(Me.lbl_着替)
        Me.gbその他の項目.Controls.Add(Me.txt_着替)
        Me.gbその他の項目.Controls.Add(Me.lbl_着替_問題点)
        Me.gbその他の項目.Controls.Add(Me.txt_着替_問題点)
        Me.gbその他の項目.Controls.Add(Me.lbl_入浴)
        Me.gbその他の項目.Controls.Add(Me.txt_入浴)
        Me.gbその他の項目.Controls.Add(Me.lbl_入浴_問題点)
        Me.gbその他の項目.Controls.Add(Me.txt_入浴_問題点)
        Me.gbその他の項目.Controls.Add(Me.lbl_移動)
        Me.gbその他の項目.Controls.Add(Me.txt_移動)
        Me.gbその他の項目.Controls.Add(Me.lbl_移動_問題点)
        Me.gbその他の項目.Controls.Add(Me.txt_移動_問題点)
        Me.gbその他の項目.Controls.Add(Me.lbl_意思疎通)
        Me.gbその他の項目.Controls.Add(Me.txt_意思疎通)
        Me.gbその他の項目.Controls.Add(Me.lbl_意思疎通_言語障害)
        Me.gbその他の項目.Controls.Add(Me.txt_意思疎通_言語障害)
        Me.gbその他の項目.Controls.Add(Me.lbl_意思疎通_失語)
        Me.gbその他の項目.Controls.Add(Me.txt_意思疎通_失語)
        Me.gbその他の項目.Controls.Add(Me.lbl_意思疎通_難聴)
        Me.gbその他の項目.Controls.Add(Me.txt_意思疎通_難聴)
        Me.gbその他の項目.Controls.Add(Me.lbl_家族図)
        Me.gbその他の項目.Controls.Add(Me.txt_家族図)
        Me.gbその他の項目.Controls.Add(Me.lbl_xy)
        Me.gbその他の項目.Controls.Add(Me.txt_xy)
        Me.gbその他の項目.Controls.Add(Me.lbl_利用サービス_その他)
        Me.gbその他の項目.Controls.Add(Me.txt_利用サービス_その他)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_訪問介護)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_訪問入浴介護)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_訪問看護)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_訪問リハビリテーション)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_居宅療養管理指導)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_通所介護)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_通所リハビリテーション)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_短期入所生活介護)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_短期入所療養介護)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_行政)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_民生委員)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_往診)
        Me.gbその他の項目.Controls.Add(Me.chk_利用サービス_その他_有無)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_福祉用具_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_福祉用具_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_住宅改修_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_住宅改修_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_居室寝室)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_居室寝室)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_浴室)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_浴室)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_トイレ)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_トイレ)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_福祉用具の利用)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_福祉用具の利用)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_住宅改修の要否)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_住宅改修の要否)
        Me.gbその他の項目.Controls.Add(Me.lbl_トイレ)
        Me.gbその他の項目.Controls.Add(Me.txt_トイレ)
        Me.gbその他の項目.Controls.Add(Me.lbl_居住環境_その他)
        Me.gbその他の項目.Controls.Add(Me.txt_居住環境_その他)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_体温)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_体温)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_脈拍)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_脈拍)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_呼吸)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_呼吸)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_血圧_高)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_血圧_高)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_血圧_低)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_血圧_低)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_酸素)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_酸素)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_体重)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_体重)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_体重_小数点以下)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_体重_小数点以下)
        Me.gbその他の項目.Controls.Add(Me.lbl_バイタル_メモ)
        Me.gbその他の項目.Controls.Add(Me.txt_バイタル_メモ)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関１_名称)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関１_名称)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関１_担当者)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関１_担当者)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関１_TEL)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関１_TEL)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関１_FAX)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関１_FAX)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関２_名称)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関２_名称)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関２_担当者)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関２_担当者)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関２_TEL)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関２_TEL)
        Me.gbその他の項目.Controls.Add(Me.lbl_関連機関２_FAX)
        Me.gbその他の項目.Controls.Add(Me.txt_関連機関２_FAX)
        Me.gbその他の項目.Controls.Add(Me.lbl_訪問前状況)
        Me.gbその他の項目.Controls.Add(Me.txt_訪問前状況)
        Me.gbその他の項目.Controls.Add(Me.lbl_加算有無_退院時共同指導)
        Me.gbその他の項目.Controls.Add(Me.txt_加算有無_退院時共同指導)
        Me.gbその他の項目.Controls.Add(Me.lbl_加算有無_重症者)
        Me.gbその他の項目.Controls.Add(Me.txt_加算有無_重症者)
        Me.gbその他の項目.Controls.Add(Me.lbl_加算有無_２４時間)
        Me.gbその他の項目.Controls.Add(Me.txt_加算有無_２４時間)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_医療機関_大学系)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_医療機関_病院)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_医療機関_診療所)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_ケアマネジャー)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_行政_区役所)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_行政_保健所)
        Me.gbその他の項目.Controls.Add(Me.chk_xz)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_行政_保健センター)
        Me.gbその他の項目.Controls.Add(Me.chk_紹介先_行政_支援センター)
        Me.gbその他の項目.Controls.Add(Me.lbl_紹介先_その他_テキスト)
        Me.gbその他の項目.Controls.Add(Me.txt_紹介先_その他_テキスト)
        Me.gbその他の項目.Controls.Add(Me.lbl_訪問者)
        Me.gbその他の項目.Controls.Add(Me.txt_訪問者)
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 772)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 1372)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_指示書番号
        '
        Me.lbl_指示書番号.Location = New System.Drawing.Point(10, 20)
        Me.lbl_指示書番号.Name = "lbl_指示書番号"
        Me.lbl_指示書番号.Size = New System.Drawing.Size(160, 20)
        Me.lbl_指示書番号.Text = "指示書番号"
        '
        'txt_指示書番号
        '
        Me.txt_指示書番号.Location = New System.Drawing.Point(178, 20)
        Me.txt_指示書番号.Name = "txt_指示書番号"
        Me.txt_指示書番号.Size = New System.Drawing.Size(260, 24)
        Me.txt_指示書番号.Tag = "指示書番号,int"
        '
        'lbl_作成者
        '
        Me.lbl_作成者.Location = New System.Drawing.Point(446, 20)
        Me.lbl_作成者.Name = "lbl_作成者"
        Me.lbl_作成者.Size = New System.Drawing.Size(160, 20)
        Me.lbl_作成者.Text = "作成者"
        '
        'txt_作成者
        '
        Me.txt_作成者.Location = New System.Drawing.Point(614, 20)
        Me.txt_作成者.Name = "txt_作成者"
        Me.txt_作成者.Size = New System.Drawing.Size(260, 24)
        Me.txt_作成者.Tag = "作成者,varchar"
        '
        'lbl_初回訪問年月日
        '
        Me.lbl_初回訪問年月日.Location = New System.Drawing.Point(10, 50)
        Me.lbl_初回訪問年月日.Name = "lbl_初回訪問年月日"
        Me.lbl_初回訪問年月日.Size = New System.Drawing.Size(160, 20)
        Me.lbl_初回訪問年月日.Text = "初回訪問年月日"
        '
        'Date_初回訪問年月日
        '
        Me.Date_初回訪問年月日.Location = New System.Drawing.Point(178, 50)
        Me.Date_初回訪問年月日.Name = "Date_初回訪問年月日"
        Me.Date_初回訪問年月日.Size = New System.Drawing.Size(150, 24)
        Me.Date_初回訪問年月日.Tag = "初回訪問年月日,datetime"
        '
        'lbl_主介護者_健康状態
        '
        Me.lbl_主介護者_健康状態.Location = New System.Drawing.Point(772, 50)
        Me.lbl_主介護者_健康状態.Name = "lbl_主介護者_健康状態"
        Me.lbl_主介護者_健康状態.Size = New System.Drawing.Size(160, 20)
        Me.lbl_主介護者_健康状態.Text = "主介護者_健康状態"
        '
        'txt_主介護者_健康状態
        '
        Me.txt_主介護者_健康状態.Location = New System.Drawing.Point(10, 80)
        Me.txt_主介護者_健康状態.Name = "txt_主介護者_健康状態"
        Me.txt_主介護者_健康状態.Size = New System.Drawing.Size(260, 24)
        Me.txt_主介護者_健康状態.Tag = "主介護者_健康状態,varchar"
        '
        'lbl_介護_要介護度
        '
        Me.lbl_介護_要介護度.Location = New System.Drawing.Point(714, 110)
        Me.lbl_介護_要介護度.Name = "lbl_介護_要介護度"
        Me.lbl_介護_要介護度.Size = New System.Drawing.Size(160, 20)
        Me.lbl_介護_要介護度.Text = "介護_要介護度"
        '
        'txt_介護_要介護度
        '
        Me.txt_介護_要介護度.Location = New System.Drawing.Point(10, 140)
        Me.txt_介護_要介護度.Name = "txt_介護_要介護度"
        Me.txt_介護_要介護度.Size = New System.Drawing.Size(260, 24)
        Me.txt_介護_要介護度.Tag = "介護_要介護度,varchar"
        '
        'lbl_介護_支給限度額
        '
        Me.lbl_介護_支給限度額.Location = New System.Drawing.Point(278, 140)
        Me.lbl_介護_支給限度額.Name = "lbl_介護_支給限度額"
        Me.lbl_介護_支給限度額.Size = New System.Drawing.Size(160, 20)
        Me.lbl_介護_支給限度額.Text = "介護_支給限度額"
        '
        'txt_介護_支給限度額
        '
        Me.txt_介護_支給限度額.Location = New System.Drawing.Point(446, 140)
        Me.txt_介護_支給限度額.Name = "txt_介護_支給限度額"
        Me.txt_介護_支給限度額.Size = New System.Drawing.Size(260, 24)
        Me.txt_介護_支給限度額.Tag = "介護_支給限度額,varchar"
        '
        'lbl_介護_要介護認定期間_開始
        '
        Me.lbl_介護_要介護認定期間_開始.Location = New System.Drawing.Point(714, 140)
        Me.lbl_介護_要介護認定期間_開始.Name = "lbl_介護_要介護認定期間_開始"
        Me.lbl_介護_要介護認定期間_開始.Size = New System.Drawing.Size(160, 20)
        Me.lbl_介護_要介護認定期間_開始.Text = "介護_要介護認定期間_開始"
        '
        'Date_介護_要介護認定期間_開始
        '
        Me.Date_介護_要介護認定期間_開始.Location = New System.Drawing.Point(10, 170)
        Me.Date_介護_要介護認定期間_開始.Name = "Date_介護_要介護認定期間_開始"
        Me.Date_介護_要介護認定期間_開始.Size = New System.Drawing.Size(150, 24)
        Me.Date_介護_要介護認定期間_開始.Tag = "介護_要介護認定期間_開始,datetime"
        '
        'lbl_介護_要介護認定期間_終了
        '
        Me.lbl_介護_要介護認定期間_終了.Location = New System.Drawing.Point(168, 170)
        Me.lbl_介護_要介護認定期間_終了.Name = "lbl_介護_要介護認定期間_終了"
        Me.lbl_介護_要介護認定期間_終了.Size = New System.Drawing.Size(160, 20)
        Me.lbl_介護_要介護認定期間_終了.Text = "介護_要介護認定期間_終了"
        '
        'Date_介護_要介護認定期間_終了
        '
        Me.Date_介護_要介護認定期間_終了.Location = New System.Drawing.Point(336, 170)
        Me.Date_介護_要介護認定期間_終了.Name = "Date_介護_要介護認定期間_終了"
        Me.Date_介護_要介護認定期間_終了.Size = New System.Drawing.Size(150, 24)
        Me.Date_介護_要介護認定期間_終了.Tag = "介護_要介護認定期間_終了,datetime"
        '
        'lbl_既往症
        '
        Me.lbl_既往症.Location = New System.Drawing.Point(446, 200)
        Me.lbl_既往症.Name = "lbl_既往症"
        Me.lbl_既往症.Size = New System.Drawing.Size(160, 20)
        Me.lbl_既往症.Text = "既往症"
        '
        'txt_既往症
        '
        Me.txt_既往症.Location = New System.Drawing.Point(614, 200)
        Me.txt_既往症.Name = "txt_既往症"
        Me.txt_既往症.Size = New System.Drawing.Size(260, 24)
        Me.txt_既往症.Tag = "既往症,varchar"
        '
        'lbl_既往症_テキスト
        '
        Me.lbl_既往症_テキスト.Location = New System.Drawing.Point(10, 230)
        Me.lbl_既往症_テキスト.Name = "lbl_既往症_テキスト"
        Me.lbl_既往症_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_既往症_テキスト.Text = "既往症_テキスト"
        '
        'txt_既往症_テキスト
        '
        Me.txt_既往症_テキスト.Location = New System.Drawing.Point(178, 230)
        Me.txt_既往症_テキスト.Name = "txt_既往症_テキスト"
        Me.txt_既往症_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_既往症_テキスト.Tag = "既往症_テキスト,varchar"
        '
        'lbl_入院歴
        '
        Me.lbl_入院歴.Location = New System.Drawing.Point(446, 230)
        Me.lbl_入院歴.Name = "lbl_入院歴"
        Me.lbl_入院歴.Size = New System.Drawing.Size(160, 20)
        Me.lbl_入院歴.Text = "入院歴"
        '
        'txt_入院歴
        '
        Me.txt_入院歴.Location = New System.Drawing.Point(614, 230)
        Me.txt_入院歴.Name = "txt_入院歴"
        Me.txt_入院歴.Size = New System.Drawing.Size(260, 24)
        Me.txt_入院歴.Tag = "入院歴,varchar"
        '
        'lbl_入院歴_テキスト
        '
        Me.lbl_入院歴_テキスト.Location = New System.Drawing.Point(10, 260)
        Me.lbl_入院歴_テキスト.Name = "lbl_入院歴_テキスト"
        Me.lbl_入院歴_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_入院歴_テキスト.Text = "入院歴_テキスト"
        '
        'txt_入院歴_テキスト
        '
        Me.txt_入院歴_テキスト.Location = New System.Drawing.Point(178, 260)
        Me.txt_入院歴_テキスト.Name = "txt_入院歴_テキスト"
        Me.txt_入院歴_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_入院歴_テキスト.Tag = "入院歴_テキスト,varchar"
        '
        'lbl_輸血歴
        '
        Me.lbl_輸血歴.Location = New System.Drawing.Point(446, 260)
        Me.lbl_輸血歴.Name = "lbl_輸血歴"
        Me.lbl_輸血歴.Size = New System.Drawing.Size(160, 20)
        Me.lbl_輸血歴.Text = "輸血歴"
        '
        'txt_輸血歴
        '
        Me.txt_輸血歴.Location = New System.Drawing.Point(614, 260)
        Me.txt_輸血歴.Name = "txt_輸血歴"
        Me.txt_輸血歴.Size = New System.Drawing.Size(260, 24)
        Me.txt_輸血歴.Tag = "輸血歴,varchar"
        '
        'lbl_輸血歴_テキスト
        '
        Me.lbl_輸血歴_テキスト.Location = New System.Drawing.Point(10, 290)
        Me.lbl_輸血歴_テキスト.Name = "lbl_輸血歴_テキスト"
        Me.lbl_輸血歴_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_輸血歴_テキスト.Text = "輸血歴_テキスト"
        '
        'txt_輸血歴_テキスト
        '
        Me.txt_輸血歴_テキスト.Location = New System.Drawing.Point(178, 290)
        Me.txt_輸血歴_テキスト.Name = "txt_輸血歴_テキスト"
        Me.txt_輸血歴_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_輸血歴_テキスト.Tag = "輸血歴_テキスト,varchar"
        '
        'lbl_感染症
        '
        Me.lbl_感染症.Location = New System.Drawing.Point(446, 290)
        Me.lbl_感染症.Name = "lbl_感染症"
        Me.lbl_感染症.Size = New System.Drawing.Size(160, 20)
        Me.lbl_感染症.Text = "感染症"
        '
        'txt_感染症
        '
        Me.txt_感染症.Location = New System.Drawing.Point(614, 290)
        Me.txt_感染症.Name = "txt_感染症"
        Me.txt_感染症.Size = New System.Drawing.Size(260, 24)
        Me.txt_感染症.Tag = "感染症,varchar"
        '
        'lbl_感染症_テキスト
        '
        Me.lbl_感染症_テキスト.Location = New System.Drawing.Point(10, 320)
        Me.lbl_感染症_テキスト.Name = "lbl_感染症_テキスト"
        Me.lbl_感染症_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_感染症_テキスト.Text = "感染症_テキスト"
        '
        'txt_感染症_テキスト
        '
        Me.txt_感染症_テキスト.Location = New System.Drawing.Point(178, 320)
        Me.txt_感染症_テキスト.Name = "txt_感染症_テキスト"
        Me.txt_感染症_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_感染症_テキスト.Tag = "感染症_テキスト,varchar"
        '
        'lbl_アレルギー
        '
        Me.lbl_アレルギー.Location = New System.Drawing.Point(446, 320)
        Me.lbl_アレルギー.Name = "lbl_アレルギー"
        Me.lbl_アレルギー.Size = New System.Drawing.Size(160, 20)
        Me.lbl_アレルギー.Text = "アレルギー"
        '
        'txt_アレルギー
        '
        Me.txt_アレルギー.Location = New System.Drawing.Point(614, 320)
        Me.txt_アレルギー.Name = "txt_アレルギー"
        Me.txt_アレルギー.Size = New System.Drawing.Size(260, 24)
        Me.txt_アレルギー.Tag = "アレルギー,varchar"
        '
        'lbl_アレルギー_テキスト
        '
        Me.lbl_アレルギー_テキスト.Location = New System.Drawing.Point(10, 350)
        Me.lbl_アレルギー_テキスト.Name = "lbl_アレルギー_テキスト"
        Me.lbl_アレルギー_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_アレルギー_テキスト.Text = "アレルギー_テキスト"
        '
        'txt_アレルギー_テキスト
        '
        Me.txt_アレルギー_テキスト.Location = New System.Drawing.Point(178, 350)
        Me.txt_アレルギー_テキスト.Name = "txt_アレルギー_テキスト"
        Me.txt_アレルギー_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_アレルギー_テキスト.Tag = "アレルギー_テキスト,varchar"
        '
        'lbl_既往症_その他_テキスト
        '
        Me.lbl_既往症_その他_テキスト.Location = New System.Drawing.Point(446, 350)
        Me.lbl_既往症_その他_テキスト.Name = "lbl_既往症_その他_テキスト"
        Me.lbl_既往症_その他_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_既往症_その他_テキスト.Text = "既往症_その他_テキスト"
        '
        'txt_既往症_その他_テキスト
        '
        Me.txt_既往症_その他_テキスト.Location = New System.Drawing.Point(614, 350)
        Me.txt_既往症_その他_テキスト.Name = "txt_既往症_その他_テキスト"
        Me.txt_既往症_その他_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_既往症_その他_テキスト.Tag = "既往症_その他_テキスト,varchar"
        '
        'lbl_食事
        '
        Me.lbl_食事.Location = New System.Drawing.Point(10, 380)
        Me.lbl_食事.Name = "lbl_食事"
        Me.lbl_食事.Size = New System.Drawing.Size(160, 20)
        Me.lbl_食事.Text = "食事"
        '
        'txt_食事
        '
        Me.txt_食事.Location = New System.Drawing.Point(178, 380)
        Me.txt_食事.Name = "txt_食事"
        Me.txt_食事.Size = New System.Drawing.Size(260, 24)
        Me.txt_食事.Tag = "食事,varchar"
        '
        'lbl_食事_経口経管
        '
        Me.lbl_食事_経口経管.Location = New System.Drawing.Point(446, 380)
        Me.lbl_食事_経口経管.Name = "lbl_食事_経口経管"
        Me.lbl_食事_経口経管.Size = New System.Drawing.Size(160, 20)
        Me.lbl_食事_経口経管.Text = "食事_経口経管"
        '
        'txt_食事_経口経管
        '
        Me.txt_食事_経口経管.Location = New System.Drawing.Point(614, 380)
        Me.txt_食事_経口経管.Name = "txt_食事_経口経管"
        Me.txt_食事_経口経管.Size = New System.Drawing.Size(260, 24)
        Me.txt_食事_経口経管.Tag = "食事_経口経管,varchar"
        '
        'lbl_食事_治療食
        '
        Me.lbl_食事_治療食.Location = New System.Drawing.Point(10, 410)
        Me.lbl_食事_治療食.Name = "lbl_食事_治療食"
        Me.lbl_食事_治療食.Size = New System.Drawing.Size(160, 20)
        Me.lbl_食事_治療食.Text = "食事_治療食"
        '
        'txt_食事_治療食
        '
        Me.txt_食事_治療食.Location = New System.Drawing.Point(178, 410)
        Me.txt_食事_治療食.Name = "txt_食事_治療食"
        Me.txt_食事_治療食.Size = New System.Drawing.Size(260, 24)
        Me.txt_食事_治療食.Tag = "食事_治療食,varchar"
        '
        'lbl_食事_嚥下
        '
        Me.lbl_食事_嚥下.Location = New System.Drawing.Point(446, 410)
        Me.lbl_食事_嚥下.Name = "lbl_食事_嚥下"
        Me.lbl_食事_嚥下.Size = New System.Drawing.Size(160, 20)
        Me.lbl_食事_嚥下.Text = "食事_嚥下"
        '
        'txt_食事_嚥下
        '
        Me.txt_食事_嚥下.Location = New System.Drawing.Point(614, 410)
        Me.txt_食事_嚥下.Name = "txt_食事_嚥下"
        Me.txt_食事_嚥下.Size = New System.Drawing.Size(260, 24)
        Me.txt_食事_嚥下.Tag = "食事_嚥下,varchar"
        '
        'lbl_排泄
        '
        Me.lbl_排泄.Location = New System.Drawing.Point(10, 440)
        Me.lbl_排泄.Name = "lbl_排泄"
        Me.lbl_排泄.Size = New System.Drawing.Size(160, 20)
        Me.lbl_排泄.Text = "排泄"
        '
        'txt_排泄
        '
        Me.txt_排泄.Location = New System.Drawing.Point(178, 440)
        Me.txt_排泄.Name = "txt_排泄"
        Me.txt_排泄.Size = New System.Drawing.Size(260, 24)
        Me.txt_排泄.Tag = "排泄,varchar"
        '
        'lbl_排泄_ポータブル便器の使用
        '
        Me.lbl_排泄_ポータブル便器の使用.Location = New System.Drawing.Point(446, 440)
        Me.lbl_排泄_ポータブル便器の使用.Name = "lbl_排泄_ポータブル便器の使用"
        Me.lbl_排泄_ポータブル便器の使用.Size = New System.Drawing.Size(160, 20)
        Me.lbl_排泄_ポータブル便器の使用.Text = "排泄_ポータブル便器の使用"
        '
        'txt_排泄_ポータブル便器の使用
        '
        Me.txt_排泄_ポータブル便器の使用.Location = New System.Drawing.Point(614, 440)
        Me.txt_排泄_ポータブル便器の使用.Name = "txt_排泄_ポータブル便器の使用"
        Me.txt_排泄_ポータブル便器の使用.Size = New System.Drawing.Size(260, 24)
        Me.txt_排泄_ポータブル便器の使用.Tag = "排泄_ポータブル便器の使用,varchar"
        '
        'lbl_排泄_問題点
        '
        Me.lbl_排泄_問題点.Location = New System.Drawing.Point(10, 470)
        Me.lbl_排泄_問題点.Name = "lbl_排泄_問題点"
        Me.lbl_排泄_問題点.Size = New System.Drawing.Size(160, 20)
        Me.lbl_排泄_問題点.Text = "排泄_問題点"
        '
        'txt_排泄_問題点
        '
        Me.txt_排泄_問題点.Location = New System.Drawing.Point(178, 470)
        Me.txt_排泄_問題点.Name = "txt_排泄_問題点"
        Me.txt_排泄_問題点.Size = New System.Drawing.Size(260, 24)
        Me.txt_排泄_問題点.Tag = "排泄_問題点,varchar"
        '
        'lbl_整容
        '
        Me.lbl_整容.Location = New System.Drawing.Point(446, 470)
        Me.lbl_整容.Name = "lbl_整容"
        Me.lbl_整容.Size = New System.Drawing.Size(160, 20)
        Me.lbl_整容.Text = "整容"
        '
        'txt_整容
        '
        Me.txt_整容.Location = New System.Drawing.Point(614, 470)
        Me.txt_整容.Name = "txt_整容"
        Me.txt_整容.Size = New System.Drawing.Size(260, 24)
        Me.txt_整容.Tag = "整容,varchar"
        '
        'lbl_整容_問題点
        '
        Me.lbl_整容_問題点.Location = New System.Drawing.Point(10, 500)
        Me.lbl_整容_問題点.Name = "lbl_整容_問題点"
        Me.lbl_整容_問題点.Size = New System.Drawing.Size(160, 20)
        Me.lbl_整容_問題点.Text = "整容_問題点"
        '
        'txt_整容_問題点
        '
        Me.txt_整容_問題点.Location = New System.Drawing.Point(178, 500)
        Me.txt_整容_問題点.Name = "txt_整容_問題点"
        Me.txt_整容_問題点.Size = New System.Drawing.Size(260, 24)
        Me.txt_整容_問題点.Tag = "整容_問題点,varchar"
        '
        'lbl_着替
        '
        Me.lbl_着替.Location = New System.Drawing.Point(446, 500)
        Me.lbl_着替.Name = "lbl_着替"
        Me.lbl_着替.Size = New System.Drawing.Size(160, 20)
        Me.lbl_着替.Text = "着替"
        '
        'txt_着替
        '
        Me.txt_着替.Location = New System.Drawing.Point(614, 500)
        Me.txt_着替.Name = "txt_着替"
        Me.txt_着替.Size = New System.Drawing.Size(260, 24)
        Me.txt_着替.Tag = "着替,varchar"
        '
        'lbl_着替_問題点
        '
        Me.lbl_着替_問題点.Location = New System.Drawing.Point(10, 530)
        Me.lbl_着替_問題点.Name = "lbl_着替_問題点"
        Me.lbl_着替_問題点.Size = New System.Drawing.Size(160, 20)
        Me.lbl_着替_問題点.Text = "着替_問題点"
        '
        'txt_着替_問題点
        '
        Me.txt_着替_問題点.Location = New System.Drawing.Point(178, 530)
        Me.txt_着替_問題点.Name = "txt_着替_問題点"
        Me.txt_着替_問題点.Size = New System.Drawing.Size(260, 24)
        Me.txt_着替_問題点.Tag = "着替_問題点,varchar"
        '
        'lbl_入浴
        '
        Me.lbl_入浴.Location = New System.Drawing.Point(446, 530)
        Me.lbl_入浴.Name = "lbl_入浴"
        Me.lbl_入浴.Size = New System.Drawing.Size(160, 20)
        Me.lbl_入浴.Text = "入浴"
        '
        'txt_入浴
        '
        Me.txt_入浴.Location = New System.Drawing.Point(614, 530)
        Me.txt_入浴.Name = "txt_入浴"
        Me.txt_入浴.Size = New System.Drawing.Size(260, 24)
        Me.txt_入浴.Tag = "入浴,varchar"
        '
        'lbl_入浴_問題点
        '
        Me.lbl_入浴_問題点.Location = New System.Drawing.Point(10, 560)
        Me.lbl_入浴_問題点.Name = "lbl_入浴_問題点"
        Me.lbl_入浴_問題点.Size = New System.Drawing.Size(160, 20)
        Me.lbl_入浴_問題点.Text = "入浴_問題点"
        '
        'txt_入浴_問題点
        '
        Me.txt_入浴_問題点.Location = New System.Drawing.Point(178, 560)
        Me.txt_入浴_問題点.Name = "txt_入浴_問題点"
        Me.txt_入浴_問題点.Size = New System.Drawing.Size(260, 24)
        Me.txt_入浴_問題点.Tag = "入浴_問題点,varchar"
        '
        'lbl_移動
        '
        Me.lbl_移動.Location = New System.Drawing.Point(446, 560)
        Me.lbl_移動.Name = "lbl_移動"
        Me.lbl_移動.Size = New System.Drawing.Size(160, 20)
        Me.lbl_移動.Text = "移動"
        '
        'txt_移動
        '
        Me.txt_移動.Location = New System.Drawing.Point(614, 560)
        Me.txt_移動.Name = "txt_移動"
        Me.txt_移動.Size = New System.Drawing.Size(260, 24)
        Me.txt_移動.Tag = "移動,varchar"
        '
        'lbl_移動_問題点
        '
        Me.lbl_移動_問題点.Location = New System.Drawing.Point(10, 590)
        Me.lbl_移動_問題点.Name = "lbl_移動_問題点"
        Me.lbl_移動_問題点.Size = New System.Drawing.Size(160, 20)
        Me.lbl_移動_問題点.Text = "移動_問題点"
        '
        'txt_移動_問題点
        '
        Me.txt_移動_問題点.Location = New System.Drawing.Point(178, 590)
        Me.txt_移動_問題点.Name = "txt_移動_問題点"
        Me.txt_移動_問題点.Size = New System.Drawing.Size(260, 24)
        Me.txt_移動_問題点.Tag = "移動_問題点,varchar"
        '
        'lbl_意思疎通
        '
        Me.lbl_意思疎通.Location = New System.Drawing.Point(446, 590)
        Me.lbl_意思疎通.Name = "lbl_意思疎通"
        Me.lbl_意思疎通.Size = New System.Drawing.Size(160, 20)
        Me.lbl_意思疎通.Text = "意思疎通"
        '
        'txt_意思疎通
        '
        Me.txt_意思疎通.Location = New System.Drawing.Point(614, 590)
        Me.txt_意思疎通.Name = "txt_意思疎通"
        Me.txt_意思疎通.Size = New System.Drawing.Size(260, 24)
        Me.txt_意思疎通.Tag = "意思疎通,varchar"
        '
        'lbl_意思疎通_言語障害
        '
        Me.lbl_意思疎通_言語障害.Location = New System.Drawing.Point(10, 620)
        Me.lbl_意思疎通_言語障害.Name = "lbl_意思疎通_言語障害"
        Me.lbl_意思疎通_言語障害.Size = New System.Drawing.Size(160, 20)
        Me.lbl_意思疎通_言語障害.Text = "意思疎通_言語障害"
        '
        'txt_意思疎通_言語障害
        '
        Me.txt_意思疎通_言語障害.Location = New System.Drawing.Point(178, 620)
        Me.txt_意思疎通_言語障害.Name = "txt_意思疎通_言語障害"
        Me.txt_意思疎通_言語障害.Size = New System.Drawing.Size(260, 24)
        Me.txt_意思疎通_言語障害.Tag = "意思疎通_言語障害,varchar"
        '
        'lbl_意思疎通_失語
        '
        Me.lbl_意思疎通_失語.Location = New System.Drawing.Point(446, 620)
        Me.lbl_意思疎通_失語.Name = "lbl_意思疎通_失語"
        Me.lbl_意思疎通_失語.Size = New System.Drawing.Size(160, 20)
        Me.lbl_意思疎通_失語.Text = "意思疎通_失語"
        '
        'txt_意思疎通_失語
        '
        Me.txt_意思疎通_失語.Location = New System.Drawing.Point(614, 620)
        Me.txt_意思疎通_失語.Name = "txt_意思疎通_失語"
        Me.txt_意思疎通_失語.Size = New System.Drawing.Size(260, 24)
        Me.txt_意思疎通_失語.Tag = "意思疎通_失語,varchar"
        '
        'lbl_意思疎通_難聴
        '
        Me.lbl_意思疎通_難聴.Location = New System.Drawing.Point(10, 650)
        Me.lbl_意思疎通_難聴.Name = "lbl_意思疎通_難聴"
        Me.lbl_意思疎通_難聴.Size = New System.Drawing.Size(160, 20)
        Me.lbl_意思疎通_難聴.Text = "意思疎通_難聴"
        '
        'txt_意思疎通_難聴
        '
        Me.txt_意思疎通_難聴.Location = New System.Drawing.Point(178, 650)
        Me.txt_意思疎通_難聴.Name = "txt_意思疎通_難聴"
        Me.txt_意思疎通_難聴.Size = New System.Drawing.Size(260, 24)
        Me.txt_意思疎通_難聴.Tag = "意思疎通_難聴,varchar"
        '
        'lbl_家族図
        '
        Me.lbl_家族図.Location = New System.Drawing.Point(446, 650)
        Me.lbl_家族図.Name = "lbl_家族図"
        Me.lbl_家族図.Size = New System.Drawing.Size(160, 20)
        Me.lbl_家族図.Text = "家族図"
        '
        'txt_家族図
        '
        Me.txt_家族図.Location = New System.Drawing.Point(614, 650)
        Me.txt_家族図.Name = "txt_家族図"
        Me.txt_家族図.Size = New System.Drawing.Size(260, 24)
        Me.txt_家族図.Tag = "家族図,varchar"
        '
        'lbl_xy
        '
        Me.lbl_xy.Location = New System.Drawing.Point(10, 680)
        Me.lbl_xy.Name = "lbl_xy"
        Me.lbl_xy.Size = New System.Drawing.Size(160, 20)
        Me.lbl_xy.Text = "xy"
        '
        'txt_xy
        '
        Me.txt_xy.Location = New System.Drawing.Point(178, 680)
        Me.txt_xy.Name = "txt_xy"
        Me.txt_xy.Size = New System.Drawing.Size(260, 24)
        Me.txt_xy.Tag = "xy,varchar"
        '
        'lbl_利用サービス_その他
        '
        Me.lbl_利用サービス_その他.Location = New System.Drawing.Point(446, 710)
        Me.lbl_利用サービス_その他.Name = "lbl_利用サービス_その他"
        Me.lbl_利用サービス_その他.Size = New System.Drawing.Size(160, 20)
        Me.lbl_利用サービス_その他.Text = "利用サービス_その他"
        '
        'txt_利用サービス_その他
        '
        Me.txt_利用サービス_その他.Location = New System.Drawing.Point(614, 710)
        Me.txt_利用サービス_その他.Name = "txt_利用サービス_その他"
        Me.txt_利用サービス_その他.Size = New System.Drawing.Size(260, 24)
        Me.txt_利用サービス_その他.Tag = "利用サービス_その他,varchar"
        '
        'chk_利用サービス_訪問介護
        '
        Me.chk_利用サービス_訪問介護.Location = New System.Drawing.Point(10, 740)
        Me.chk_利用サービス_訪問介護.Name = "chk_利用サービス_訪問介護"
        Me.chk_利用サービス_訪問介護.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_訪問介護.Text = "利用サービス_訪問介護"
        Me.chk_利用サービス_訪問介護.UseVisualStyleBackColor = True
        Me.chk_利用サービス_訪問介護.Tag = "利用サービス_訪問介護,bit"
        '
        'chk_利用サービス_訪問入浴介護
        '
        Me.chk_利用サービス_訪問入浴介護.Location = New System.Drawing.Point(178, 740)
        Me.chk_利用サービス_訪問入浴介護.Name = "chk_利用サービス_訪問入浴介護"
        Me.chk_利用サービス_訪問入浴介護.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_訪問入浴介護.Text = "利用サービス_訪問入浴介護"
        Me.chk_利用サービス_訪問入浴介護.UseVisualStyleBackColor = True
        Me.chk_利用サービス_訪問入浴介護.Tag = "利用サービス_訪問入浴介護,bit"
        '
        'chk_利用サービス_訪問看護
        '
        Me.chk_利用サービス_訪問看護.Location = New System.Drawing.Point(346, 740)
        Me.chk_利用サービス_訪問看護.Name = "chk_利用サービス_訪問看護"
        Me.chk_利用サービス_訪問看護.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_訪問看護.Text = "利用サービス_訪問看護"
        Me.chk_利用サービス_訪問看護.UseVisualStyleBackColor = True
        Me.chk_利用サービス_訪問看護.Tag = "利用サービス_訪問看護,bit"
        '
        'chk_利用サービス_訪問リハビリテーション
        '
        Me.chk_利用サービス_訪問リハビリテーション.Location = New System.Drawing.Point(514, 740)
        Me.chk_利用サービス_訪問リハビリテーション.Name = "chk_利用サービス_訪問リハビリテーション"
        Me.chk_利用サービス_訪問リハビリテーション.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_訪問リハビリテーション.Text = "利用サービス_訪問リハビリテーション"
        Me.chk_利用サービス_訪問リハビリテーション.UseVisualStyleBackColor = True
        Me.chk_利用サービス_訪問リハビリテーション.Tag = "利用サービス_訪問リハビリテーション,bit"
        '
        'chk_利用サービス_居宅療養管理指導
        '
        Me.chk_利用サービス_居宅療養管理指導.Location = New System.Drawing.Point(682, 740)
        Me.chk_利用サービス_居宅療養管理指導.Name = "chk_利用サービス_居宅療養管理指導"
        Me.chk_利用サービス_居宅療養管理指導.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_居宅療養管理指導.Text = "利用サービス_居宅療養管理指導"
        Me.chk_利用サービス_居宅療養管理指導.UseVisualStyleBackColor = True
        Me.chk_利用サービス_居宅療養管理指導.Tag = "利用サービス_居宅療養管理指導,bit"
        '
        'chk_利用サービス_通所介護
        '
        Me.chk_利用サービス_通所介護.Location = New System.Drawing.Point(10, 768)
        Me.chk_利用サービス_通所介護.Name = "chk_利用サービス_通所介護"
        Me.chk_利用サービス_通所介護.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_通所介護.Text = "利用サービス_通所介護"
        Me.chk_利用サービス_通所介護.UseVisualStyleBackColor = True
        Me.chk_利用サービス_通所介護.Tag = "利用サービス_通所介護,bit"
        '
        'chk_利用サービス_通所リハビリテーション
        '
        Me.chk_利用サービス_通所リハビリテーション.Location = New System.Drawing.Point(178, 768)
        Me.chk_利用サービス_通所リハビリテーション.Name = "chk_利用サービス_通所リハビリテーション"
        Me.chk_利用サービス_通所リハビリテーション.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_通所リハビリテーション.Text = "利用サービス_通所リハビリテーション"
        Me.chk_利用サービス_通所リハビリテーション.UseVisualStyleBackColor = True
        Me.chk_利用サービス_通所リハビリテーション.Tag = "利用サービス_通所リハビリテーション,bit"
        '
        'chk_利用サービス_短期入所生活介護
        '
        Me.chk_利用サービス_短期入所生活介護.Location = New System.Drawing.Point(346, 768)
        Me.chk_利用サービス_短期入所生活介護.Name = "chk_利用サービス_短期入所生活介護"
        Me.chk_利用サービス_短期入所生活介護.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_短期入所生活介護.Text = "利用サービス_短期入所生活介護"
        Me.chk_利用サービス_短期入所生活介護.UseVisualStyleBackColor = True
        Me.chk_利用サービス_短期入所生活介護.Tag = "利用サービス_短期入所生活介護,bit"
        '
        'chk_利用サービス_短期入所療養介護
        '
        Me.chk_利用サービス_短期入所療養介護.Location = New System.Drawing.Point(514, 768)
        Me.chk_利用サービス_短期入所療養介護.Name = "chk_利用サービス_短期入所療養介護"
        Me.chk_利用サービス_短期入所療養介護.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_短期入所療養介護.Text = "利用サービス_短期入所療養介護"
        Me.chk_利用サービス_短期入所療養介護.UseVisualStyleBackColor = True
        Me.chk_利用サービス_短期入所療養介護.Tag = "利用サービス_短期入所療養介護,bit"
        '
        'chk_利用サービス_行政
        '
        Me.chk_利用サービス_行政.Location = New System.Drawing.Point(682, 768)
        Me.chk_利用サービス_行政.Name = "chk_利用サービス_行政"
        Me.chk_利用サービス_行政.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_行政.Text = "利用サービス_行政"
        Me.chk_利用サービス_行政.UseVisualStyleBackColor = True
        Me.chk_利用サービス_行政.Tag = "利用サービス_行政,bit"
        '
        'chk_利用サービス_民生委員
        '
        Me.chk_利用サービス_民生委員.Location = New System.Drawing.Point(10, 796)
        Me.chk_利用サービス_民生委員.Name = "chk_利用サービス_民生委員"
        Me.chk_利用サービス_民生委員.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_民生委員.Text = "利用サービス_民生委員"
        Me.chk_利用サービス_民生委員.UseVisualStyleBackColor = True
        Me.chk_利用サービス_民生委員.Tag = "利用サービス_民生委員,bit"
        '
        'chk_利用サービス_往診
        '
        Me.chk_利用サービス_往診.Location = New System.Drawing.Point(178, 796)
        Me.chk_利用サービス_往診.Name = "chk_利用サービス_往診"
        Me.chk_利用サービス_往診.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_往診.Text = "利用サービス_往診"
        Me.chk_利用サービス_往診.UseVisualStyleBackColor = True
        Me.chk_利用サービス_往診.Tag = "利用サービス_往診,bit"
        '
        'chk_利用サービス_その他_有無
        '
        Me.chk_利用サービス_その他_有無.Location = New System.Drawing.Point(346, 796)
        Me.chk_利用サービス_その他_有無.Name = "chk_利用サービス_その他_有無"
        Me.chk_利用サービス_その他_有無.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用サービス_その他_有無.Text = "利用サービス_その他_有無"
        Me.chk_利用サービス_その他_有無.UseVisualStyleBackColor = True
        Me.chk_利用サービス_その他_有無.Tag = "利用サービス_その他_有無,bit"
        '
        'lbl_居住環境_福祉用具_テキスト
        '
        Me.lbl_居住環境_福祉用具_テキスト.Location = New System.Drawing.Point(514, 796)
        Me.lbl_居住環境_福祉用具_テキスト.Name = "lbl_居住環境_福祉用具_テキスト"
        Me.lbl_居住環境_福祉用具_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_福祉用具_テキスト.Text = "居住環境_福祉用具_テキスト"
        '
        'txt_居住環境_福祉用具_テキスト
        '
        Me.txt_居住環境_福祉用具_テキスト.Location = New System.Drawing.Point(682, 796)
        Me.txt_居住環境_福祉用具_テキスト.Name = "txt_居住環境_福祉用具_テキスト"
        Me.txt_居住環境_福祉用具_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_福祉用具_テキスト.Tag = "居住環境_福祉用具_テキスト,varchar"
        '
        'lbl_居住環境_住宅改修_テキスト
        '
        Me.lbl_居住環境_住宅改修_テキスト.Location = New System.Drawing.Point(10, 826)
        Me.lbl_居住環境_住宅改修_テキスト.Name = "lbl_居住環境_住宅改修_テキスト"
        Me.lbl_居住環境_住宅改修_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_住宅改修_テキスト.Text = "居住環境_住宅改修_テキスト"
        '
        'txt_居住環境_住宅改修_テキスト
        '
        Me.txt_居住環境_住宅改修_テキスト.Location = New System.Drawing.Point(178, 826)
        Me.txt_居住環境_住宅改修_テキスト.Name = "txt_居住環境_住宅改修_テキスト"
        Me.txt_居住環境_住宅改修_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_住宅改修_テキスト.Tag = "居住環境_住宅改修_テキスト,varchar"
        '
        'lbl_居住環境_居室寝室
        '
        Me.lbl_居住環境_居室寝室.Location = New System.Drawing.Point(446, 826)
        Me.lbl_居住環境_居室寝室.Name = "lbl_居住環境_居室寝室"
        Me.lbl_居住環境_居室寝室.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_居室寝室.Text = "居住環境_居室寝室"
        '
        'txt_居住環境_居室寝室
        '
        Me.txt_居住環境_居室寝室.Location = New System.Drawing.Point(614, 826)
        Me.txt_居住環境_居室寝室.Name = "txt_居住環境_居室寝室"
        Me.txt_居住環境_居室寝室.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_居室寝室.Tag = "居住環境_居室寝室,varchar"
        '
        'lbl_居住環境_浴室
        '
        Me.lbl_居住環境_浴室.Location = New System.Drawing.Point(10, 856)
        Me.lbl_居住環境_浴室.Name = "lbl_居住環境_浴室"
        Me.lbl_居住環境_浴室.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_浴室.Text = "居住環境_浴室"
        '
        'txt_居住環境_浴室
        '
        Me.txt_居住環境_浴室.Location = New System.Drawing.Point(178, 856)
        Me.txt_居住環境_浴室.Name = "txt_居住環境_浴室"
        Me.txt_居住環境_浴室.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_浴室.Tag = "居住環境_浴室,varchar"
        '
        'lbl_居住環境_トイレ
        '
        Me.lbl_居住環境_トイレ.Location = New System.Drawing.Point(446, 856)
        Me.lbl_居住環境_トイレ.Name = "lbl_居住環境_トイレ"
        Me.lbl_居住環境_トイレ.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_トイレ.Text = "居住環境_トイレ"
        '
        'txt_居住環境_トイレ
        '
        Me.txt_居住環境_トイレ.Location = New System.Drawing.Point(614, 856)
        Me.txt_居住環境_トイレ.Name = "txt_居住環境_トイレ"
        Me.txt_居住環境_トイレ.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_トイレ.Tag = "居住環境_トイレ,varchar"
        '
        'lbl_居住環境_福祉用具の利用
        '
        Me.lbl_居住環境_福祉用具の利用.Location = New System.Drawing.Point(10, 886)
        Me.lbl_居住環境_福祉用具の利用.Name = "lbl_居住環境_福祉用具の利用"
        Me.lbl_居住環境_福祉用具の利用.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_福祉用具の利用.Text = "居住環境_福祉用具の利用"
        '
        'txt_居住環境_福祉用具の利用
        '
        Me.txt_居住環境_福祉用具の利用.Location = New System.Drawing.Point(178, 886)
        Me.txt_居住環境_福祉用具の利用.Name = "txt_居住環境_福祉用具の利用"
        Me.txt_居住環境_福祉用具の利用.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_福祉用具の利用.Tag = "居住環境_福祉用具の利用,varchar"
        '
        'lbl_居住環境_住宅改修の要否
        '
        Me.lbl_居住環境_住宅改修の要否.Location = New System.Drawing.Point(446, 886)
        Me.lbl_居住環境_住宅改修の要否.Name = "lbl_居住環境_住宅改修の要否"
        Me.lbl_居住環境_住宅改修の要否.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_住宅改修の要否.Text = "居住環境_住宅改修の要否"
        '
        'txt_居住環境_住宅改修の要否
        '
        Me.txt_居住環境_住宅改修の要否.Location = New System.Drawing.Point(614, 886)
        Me.txt_居住環境_住宅改修の要否.Name = "txt_居住環境_住宅改修の要否"
        Me.txt_居住環境_住宅改修の要否.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_住宅改修の要否.Tag = "居住環境_住宅改修の要否,varchar"
        '
        'lbl_トイレ
        '
        Me.lbl_トイレ.Location = New System.Drawing.Point(10, 916)
        Me.lbl_トイレ.Name = "lbl_トイレ"
        Me.lbl_トイレ.Size = New System.Drawing.Size(160, 20)
        Me.lbl_トイレ.Text = "トイレ"
        '
        'txt_トイレ
        '
        Me.txt_トイレ.Location = New System.Drawing.Point(178, 916)
        Me.txt_トイレ.Name = "txt_トイレ"
        Me.txt_トイレ.Size = New System.Drawing.Size(260, 24)
        Me.txt_トイレ.Tag = "トイレ,varchar"
        '
        'lbl_居住環境_その他
        '
        Me.lbl_居住環境_その他.Location = New System.Drawing.Point(446, 916)
        Me.lbl_居住環境_その他.Name = "lbl_居住環境_その他"
        Me.lbl_居住環境_その他.Size = New System.Drawing.Size(160, 20)
        Me.lbl_居住環境_その他.Text = "居住環境_その他"
        '
        'txt_居住環境_その他
        '
        Me.txt_居住環境_その他.Location = New System.Drawing.Point(614, 916)
        Me.txt_居住環境_その他.Name = "txt_居住環境_その他"
        Me.txt_居住環境_その他.Size = New System.Drawing.Size(260, 24)
        Me.txt_居住環境_その他.Tag = "居住環境_その他,varchar"
        '
        'lbl_バイタル_体温
        '
        Me.lbl_バイタル_体温.Location = New System.Drawing.Point(10, 946)
        Me.lbl_バイタル_体温.Name = "lbl_バイタル_体温"
        Me.lbl_バイタル_体温.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_体温.Text = "バイタル_体温"
        '
        'txt_バイタル_体温
        '
        Me.txt_バイタル_体温.Location = New System.Drawing.Point(178, 946)
        Me.txt_バイタル_体温.Name = "txt_バイタル_体温"
        Me.txt_バイタル_体温.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_体温.Tag = "バイタル_体温,varchar"
        '
        'lbl_バイタル_脈拍
        '
        Me.lbl_バイタル_脈拍.Location = New System.Drawing.Point(446, 946)
        Me.lbl_バイタル_脈拍.Name = "lbl_バイタル_脈拍"
        Me.lbl_バイタル_脈拍.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_脈拍.Text = "バイタル_脈拍"
        '
        'txt_バイタル_脈拍
        '
        Me.txt_バイタル_脈拍.Location = New System.Drawing.Point(614, 946)
        Me.txt_バイタル_脈拍.Name = "txt_バイタル_脈拍"
        Me.txt_バイタル_脈拍.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_脈拍.Tag = "バイタル_脈拍,varchar"
        '
        'lbl_バイタル_呼吸
        '
        Me.lbl_バイタル_呼吸.Location = New System.Drawing.Point(10, 976)
        Me.lbl_バイタル_呼吸.Name = "lbl_バイタル_呼吸"
        Me.lbl_バイタル_呼吸.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_呼吸.Text = "バイタル_呼吸"
        '
        'txt_バイタル_呼吸
        '
        Me.txt_バイタル_呼吸.Location = New System.Drawing.Point(178, 976)
        Me.txt_バイタル_呼吸.Name = "txt_バイタル_呼吸"
        Me.txt_バイタル_呼吸.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_呼吸.Tag = "バイタル_呼吸,varchar"
        '
        'lbl_バイタル_血圧_高
        '
        Me.lbl_バイタル_血圧_高.Location = New System.Drawing.Point(446, 976)
        Me.lbl_バイタル_血圧_高.Name = "lbl_バイタル_血圧_高"
        Me.lbl_バイタル_血圧_高.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_血圧_高.Text = "バイタル_血圧_高"
        '
        'txt_バイタル_血圧_高
        '
        Me.txt_バイタル_血圧_高.Location = New System.Drawing.Point(614, 976)
        Me.txt_バイタル_血圧_高.Name = "txt_バイタル_血圧_高"
        Me.txt_バイタル_血圧_高.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_血圧_高.Tag = "バイタル_血圧_高,varchar"
        '
        'lbl_バイタル_血圧_低
        '
        Me.lbl_バイタル_血圧_低.Location = New System.Drawing.Point(10, 1006)
        Me.lbl_バイタル_血圧_低.Name = "lbl_バイタル_血圧_低"
        Me.lbl_バイタル_血圧_低.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_血圧_低.Text = "バイタル_血圧_低"
        '
        'txt_バイタル_血圧_低
        '
        Me.txt_バイタル_血圧_低.Location = New System.Drawing.Point(178, 1006)
        Me.txt_バイタル_血圧_低.Name = "txt_バイタル_血圧_低"
        Me.txt_バイタル_血圧_低.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_血圧_低.Tag = "バイタル_血圧_低,varchar"
        '
        'lbl_バイタル_酸素
        '
        Me.lbl_バイタル_酸素.Location = New System.Drawing.Point(446, 1006)
        Me.lbl_バイタル_酸素.Name = "lbl_バイタル_酸素"
        Me.lbl_バイタル_酸素.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_酸素.Text = "バイタル_酸素"
        '
        'txt_バイタル_酸素
        '
        Me.txt_バイタル_酸素.Location = New System.Drawing.Point(614, 1006)
        Me.txt_バイタル_酸素.Name = "txt_バイタル_酸素"
        Me.txt_バイタル_酸素.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_酸素.Tag = "バイタル_酸素,varchar"
        '
        'lbl_バイタル_体重
        '
        Me.lbl_バイタル_体重.Location = New System.Drawing.Point(10, 1036)
        Me.lbl_バイタル_体重.Name = "lbl_バイタル_体重"
        Me.lbl_バイタル_体重.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_体重.Text = "バイタル_体重"
        '
        'txt_バイタル_体重
        '
        Me.txt_バイタル_体重.Location = New System.Drawing.Point(178, 1036)
        Me.txt_バイタル_体重.Name = "txt_バイタル_体重"
        Me.txt_バイタル_体重.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_体重.Tag = "バイタル_体重,varchar"
        '
        'lbl_バイタル_体重_小数点以下
        '
        Me.lbl_バイタル_体重_小数点以下.Location = New System.Drawing.Point(446, 1036)
        Me.lbl_バイタル_体重_小数点以下.Name = "lbl_バイタル_体重_小数点以下"
        Me.lbl_バイタル_体重_小数点以下.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_体重_小数点以下.Text = "バイタル_体重_小数点以下"
        '
        'txt_バイタル_体重_小数点以下
        '
        Me.txt_バイタル_体重_小数点以下.Location = New System.Drawing.Point(614, 1036)
        Me.txt_バイタル_体重_小数点以下.Name = "txt_バイタル_体重_小数点以下"
        Me.txt_バイタル_体重_小数点以下.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_体重_小数点以下.Tag = "バイタル_体重_小数点以下,varchar"
        '
        'lbl_バイタル_メモ
        '
        Me.lbl_バイタル_メモ.Location = New System.Drawing.Point(10, 1066)
        Me.lbl_バイタル_メモ.Name = "lbl_バイタル_メモ"
        Me.lbl_バイタル_メモ.Size = New System.Drawing.Size(160, 20)
        Me.lbl_バイタル_メモ.Text = "バイタル_メモ"
        '
        'txt_バイタル_メモ
        '
        Me.txt_バイタル_メモ.Location = New System.Drawing.Point(178, 1066)
        Me.txt_バイタル_メモ.Name = "txt_バイタル_メモ"
        Me.txt_バイタル_メモ.Size = New System.Drawing.Size(260, 24)
        Me.txt_バイタル_メモ.Tag = "バイタル_メモ,varchar"
        '
        'lbl_関連機関１_名称
        '
        Me.lbl_関連機関１_名称.Location = New System.Drawing.Point(446, 1066)
        Me.lbl_関連機関１_名称.Name = "lbl_関連機関１_名称"
        Me.lbl_関連機関１_名称.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関１_名称.Text = "関連機関１_名称"
        '
        'txt_関連機関１_名称
        '
        Me.txt_関連機関１_名称.Location = New System.Drawing.Point(614, 1066)
        Me.txt_関連機関１_名称.Name = "txt_関連機関１_名称"
        Me.txt_関連機関１_名称.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関１_名称.Tag = "関連機関１_名称,varchar"
        '
        'lbl_関連機関１_担当者
        '
        Me.lbl_関連機関１_担当者.Location = New System.Drawing.Point(10, 1096)
        Me.lbl_関連機関１_担当者.Name = "lbl_関連機関１_担当者"
        Me.lbl_関連機関１_担当者.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関１_担当者.Text = "関連機関１_担当者"
        '
        'txt_関連機関１_担当者
        '
        Me.txt_関連機関１_担当者.Location = New System.Drawing.Point(178, 1096)
        Me.txt_関連機関１_担当者.Name = "txt_関連機関１_担当者"
        Me.txt_関連機関１_担当者.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関１_担当者.Tag = "関連機関１_担当者,varchar"
        '
        'lbl_関連機関１_TEL
        '
        Me.lbl_関連機関１_TEL.Location = New System.Drawing.Point(446, 1096)
        Me.lbl_関連機関１_TEL.Name = "lbl_関連機関１_TEL"
        Me.lbl_関連機関１_TEL.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関１_TEL.Text = "関連機関１_TEL"
        '
        'txt_関連機関１_TEL
        '
        Me.txt_関連機関１_TEL.Location = New System.Drawing.Point(614, 1096)
        Me.txt_関連機関１_TEL.Name = "txt_関連機関１_TEL"
        Me.txt_関連機関１_TEL.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関１_TEL.Tag = "関連機関１_TEL,varchar"
        '
        'lbl_関連機関１_FAX
        '
        Me.lbl_関連機関１_FAX.Location = New System.Drawing.Point(10, 1126)
        Me.lbl_関連機関１_FAX.Name = "lbl_関連機関１_FAX"
        Me.lbl_関連機関１_FAX.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関１_FAX.Text = "関連機関１_FAX"
        '
        'txt_関連機関１_FAX
        '
        Me.txt_関連機関１_FAX.Location = New System.Drawing.Point(178, 1126)
        Me.txt_関連機関１_FAX.Name = "txt_関連機関１_FAX"
        Me.txt_関連機関１_FAX.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関１_FAX.Tag = "関連機関１_FAX,varchar"
        '
        'lbl_関連機関２_名称
        '
        Me.lbl_関連機関２_名称.Location = New System.Drawing.Point(446, 1126)
        Me.lbl_関連機関２_名称.Name = "lbl_関連機関２_名称"
        Me.lbl_関連機関２_名称.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関２_名称.Text = "関連機関２_名称"
        '
        'txt_関連機関２_名称
        '
        Me.txt_関連機関２_名称.Location = New System.Drawing.Point(614, 1126)
        Me.txt_関連機関２_名称.Name = "txt_関連機関２_名称"
        Me.txt_関連機関２_名称.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関２_名称.Tag = "関連機関２_名称,varchar"
        '
        'lbl_関連機関２_担当者
        '
        Me.lbl_関連機関２_担当者.Location = New System.Drawing.Point(10, 1156)
        Me.lbl_関連機関２_担当者.Name = "lbl_関連機関２_担当者"
        Me.lbl_関連機関２_担当者.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関２_担当者.Text = "関連機関２_担当者"
        '
        'txt_関連機関２_担当者
        '
        Me.txt_関連機関２_担当者.Location = New System.Drawing.Point(178, 1156)
        Me.txt_関連機関２_担当者.Name = "txt_関連機関２_担当者"
        Me.txt_関連機関２_担当者.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関２_担当者.Tag = "関連機関２_担当者,varchar"
        '
        'lbl_関連機関２_TEL
        '
        Me.lbl_関連機関２_TEL.Location = New System.Drawing.Point(446, 1156)
        Me.lbl_関連機関２_TEL.Name = "lbl_関連機関２_TEL"
        Me.lbl_関連機関２_TEL.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関２_TEL.Text = "関連機関２_TEL"
        '
        'txt_関連機関２_TEL
        '
        Me.txt_関連機関２_TEL.Location = New System.Drawing.Point(614, 1156)
        Me.txt_関連機関２_TEL.Name = "txt_関連機関２_TEL"
        Me.txt_関連機関２_TEL.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関２_TEL.Tag = "関連機関２_TEL,varchar"
        '
        'lbl_関連機関２_FAX
        '
        Me.lbl_関連機関２_FAX.Location = New System.Drawing.Point(10, 1186)
        Me.lbl_関連機関２_FAX.Name = "lbl_関連機関２_FAX"
        Me.lbl_関連機関２_FAX.Size = New System.Drawing.Size(160, 20)
        Me.lbl_関連機関２_FAX.Text = "関連機関２_FAX"
        '
        'txt_関連機関２_FAX
        '
        Me.txt_関連機関２_FAX.Location = New System.Drawing.Point(178, 1186)
        Me.txt_関連機関２_FAX.Name = "txt_関連機関２_FAX"
        Me.txt_関連機関２_FAX.Size = New System.Drawing.Size(260, 24)
        Me.txt_関連機関２_FAX.Tag = "関連機関２_FAX,varchar"
        '
        'lbl_訪問前状況
        '
        Me.lbl_訪問前状況.Location = New System.Drawing.Point(446, 1186)
        Me.lbl_訪問前状況.Name = "lbl_訪問前状況"
        Me.lbl_訪問前状況.Size = New System.Drawing.Size(160, 20)
        Me.lbl_訪問前状況.Text = "訪問前状況"
        '
        'txt_訪問前状況
        '
        Me.txt_訪問前状況.Location = New System.Drawing.Point(614, 1186)
        Me.txt_訪問前状況.Name = "txt_訪問前状況"
        Me.txt_訪問前状況.Size = New System.Drawing.Size(260, 24)
        Me.txt_訪問前状況.Tag = "訪問前状況,varchar"
        '
        'lbl_加算有無_退院時共同指導
        '
        Me.lbl_加算有無_退院時共同指導.Location = New System.Drawing.Point(10, 1216)
        Me.lbl_加算有無_退院時共同指導.Name = "lbl_加算有無_退院時共同指導"
        Me.lbl_加算有無_退院時共同指導.Size = New System.Drawing.Size(160, 20)
        Me.lbl_加算有無_退院時共同指導.Text = "加算有無_退院時共同指導"
        '
        'txt_加算有無_退院時共同指導
        '
        Me.txt_加算有無_退院時共同指導.Location = New System.Drawing.Point(178, 1216)
        Me.txt_加算有無_退院時共同指導.Name = "txt_加算有無_退院時共同指導"
        Me.txt_加算有無_退院時共同指導.Size = New System.Drawing.Size(260, 24)
        Me.txt_加算有無_退院時共同指導.Tag = "加算有無_退院時共同指導,varchar"
        '
        'lbl_加算有無_重症者
        '
        Me.lbl_加算有無_重症者.Location = New System.Drawing.Point(446, 1216)
        Me.lbl_加算有無_重症者.Name = "lbl_加算有無_重症者"
        Me.lbl_加算有無_重症者.Size = New System.Drawing.Size(160, 20)
        Me.lbl_加算有無_重症者.Text = "加算有無_重症者"
        '
        'txt_加算有無_重症者
        '
        Me.txt_加算有無_重症者.Location = New System.Drawing.Point(614, 1216)
        Me.txt_加算有無_重症者.Name = "txt_加算有無_重症者"
        Me.txt_加算有無_重症者.Size = New System.Drawing.Size(260, 24)
        Me.txt_加算有無_重症者.Tag = "加算有無_重症者,varchar"
        '
        'lbl_加算有無_２４時間
        '
        Me.lbl_加算有無_２４時間.Location = New System.Drawing.Point(10, 1246)
        Me.lbl_加算有無_２４時間.Name = "lbl_加算有無_２４時間"
        Me.lbl_加算有無_２４時間.Size = New System.Drawing.Size(160, 20)
        Me.lbl_加算有無_２４時間.Text = "加算有無_２４時間"
        '
        'txt_加算有無_２４時間
        '
        Me.txt_加算有無_２４時間.Location = New System.Drawing.Point(178, 1246)
        Me.txt_加算有無_２４時間.Name = "txt_加算有無_２４時間"
        Me.txt_加算有無_２４時間.Size = New System.Drawing.Size(260, 24)
        Me.txt_加算有無_２４時間.Tag = "加算有無_２４時間,varchar"
        '
        'chk_紹介先_医療機関_大学系
        '
        Me.chk_紹介先_医療機関_大学系.Location = New System.Drawing.Point(446, 1246)
        Me.chk_紹介先_医療機関_大学系.Name = "chk_紹介先_医療機関_大学系"
        Me.chk_紹介先_医療機関_大学系.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_医療機関_大学系.Text = "紹介先_医療機関_大学系"
        Me.chk_紹介先_医療機関_大学系.UseVisualStyleBackColor = True
        Me.chk_紹介先_医療機関_大学系.Tag = "紹介先_医療機関_大学系,bit"
        '
        'chk_紹介先_医療機関_病院
        '
        Me.chk_紹介先_医療機関_病院.Location = New System.Drawing.Point(614, 1246)
        Me.chk_紹介先_医療機関_病院.Name = "chk_紹介先_医療機関_病院"
        Me.chk_紹介先_医療機関_病院.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_医療機関_病院.Text = "紹介先_医療機関_病院"
        Me.chk_紹介先_医療機関_病院.UseVisualStyleBackColor = True
        Me.chk_紹介先_医療機関_病院.Tag = "紹介先_医療機関_病院,bit"
        '
        'chk_紹介先_医療機関_診療所
        '
        Me.chk_紹介先_医療機関_診療所.Location = New System.Drawing.Point(782, 1246)
        Me.chk_紹介先_医療機関_診療所.Name = "chk_紹介先_医療機関_診療所"
        Me.chk_紹介先_医療機関_診療所.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_医療機関_診療所.Text = "紹介先_医療機関_診療所"
        Me.chk_紹介先_医療機関_診療所.UseVisualStyleBackColor = True
        Me.chk_紹介先_医療機関_診療所.Tag = "紹介先_医療機関_診療所,bit"
        '
        'chk_紹介先_ケアマネジャー
        '
        Me.chk_紹介先_ケアマネジャー.Location = New System.Drawing.Point(10, 1276)
        Me.chk_紹介先_ケアマネジャー.Name = "chk_紹介先_ケアマネジャー"
        Me.chk_紹介先_ケアマネジャー.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_ケアマネジャー.Text = "紹介先_ケアマネジャー"
        Me.chk_紹介先_ケアマネジャー.UseVisualStyleBackColor = True
        Me.chk_紹介先_ケアマネジャー.Tag = "紹介先_ケアマネジャー,bit"
        '
        'chk_紹介先_行政_区役所
        '
        Me.chk_紹介先_行政_区役所.Location = New System.Drawing.Point(178, 1276)
        Me.chk_紹介先_行政_区役所.Name = "chk_紹介先_行政_区役所"
        Me.chk_紹介先_行政_区役所.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_行政_区役所.Text = "紹介先_行政_区役所"
        Me.chk_紹介先_行政_区役所.UseVisualStyleBackColor = True
        Me.chk_紹介先_行政_区役所.Tag = "紹介先_行政_区役所,bit"
        '
        'chk_紹介先_行政_保健所
        '
        Me.chk_紹介先_行政_保健所.Location = New System.Drawing.Point(346, 1276)
        Me.chk_紹介先_行政_保健所.Name = "chk_紹介先_行政_保健所"
        Me.chk_紹介先_行政_保健所.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_行政_保健所.Text = "紹介先_行政_保健所"
        Me.chk_紹介先_行政_保健所.UseVisualStyleBackColor = True
        Me.chk_紹介先_行政_保健所.Tag = "紹介先_行政_保健所,bit"
        '
        'chk_xz
        '
        Me.chk_xz.Location = New System.Drawing.Point(514, 1276)
        Me.chk_xz.Name = "chk_xz"
        Me.chk_xz.Size = New System.Drawing.Size(160, 22)
        Me.chk_xz.Text = "xz"
        Me.chk_xz.UseVisualStyleBackColor = True
        Me.chk_xz.Tag = "xz,bit"
        '
        'chk_紹介先_行政_保健センター
        '
        Me.chk_紹介先_行政_保健センター.Location = New System.Drawing.Point(682, 1276)
        Me.chk_紹介先_行政_保健センター.Name = "chk_紹介先_行政_保健センター"
        Me.chk_紹介先_行政_保健センター.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_行政_保健センター.Text = "紹介先_行政_保健センター"
        Me.chk_紹介先_行政_保健センター.UseVisualStyleBackColor = True
        Me.chk_紹介先_行政_保健センター.Tag = "紹介先_行政_保健センター,bit"
        '
        'chk_紹介先_行政_支援センター
        '
        Me.chk_紹介先_行政_支援センター.Location = New System.Drawing.Point(10, 1304)
        Me.chk_紹介先_行政_支援センター.Name = "chk_紹介先_行政_支援センター"
        Me.chk_紹介先_行政_支援センター.Size = New System.Drawing.Size(160, 22)
        Me.chk_紹介先_行政_支援センター.Text = "紹介先_行政_支援センター"
        Me.chk_紹介先_行政_支援センター.UseVisualStyleBackColor = True
        Me.chk_紹介先_行政_支援センター.Tag = "紹介先_行政_支援センター,bit"
        '
        'lbl_紹介先_その他_テキスト
        '
        Me.lbl_紹介先_その他_テキスト.Location = New System.Drawing.Point(178, 1304)
        Me.lbl_紹介先_その他_テキスト.Name = "lbl_紹介先_その他_テキスト"
        Me.lbl_紹介先_その他_テキスト.Size = New System.Drawing.Size(160, 20)
        Me.lbl_紹介先_その他_テキスト.Text = "紹介先_その他_テキスト"
        '
        'txt_紹介先_その他_テキスト
        '
        Me.txt_紹介先_その他_テキスト.Location = New System.Drawing.Point(346, 1304)
        Me.txt_紹介先_その他_テキスト.Name = "txt_紹介先_その他_テキスト"
        Me.txt_紹介先_その他_テキスト.Size = New System.Drawing.Size(260, 24)
        Me.txt_紹介先_その他_テキスト.Tag = "紹介先_その他_テキスト,varchar"
        '
        'lbl_訪問者
        '
        Me.lbl_訪問者.Location = New System.Drawing.Point(614, 1304)
        Me.lbl_訪問者.Name = "lbl_訪問者"
        Me.lbl_訪問者.Size = New System.Drawing.Size(160, 20)
        Me.lbl_訪問者.Text = "訪問者"
        '
        'txt_訪問者
        '
        Me.txt_訪問者.Location = New System.Drawing.Point(10, 1334)
        Me.txt_訪問者.Name = "txt_訪問者"
        Me.txt_訪問者.Size = New System.Drawing.Size(260, 24)
        Me.txt_訪問者.Tag = "訪問者,varchar"
        '
        'pnlRadio_在宅サービス_主介護者
        '
        Me.pnlRadio_在宅サービス_主介護者.Controls.Add(Me.rdo在宅サービス_主介護者)
        Me.pnlRadio_在宅サービス_主介護者.Controls.Add(Me.rdo家族_主介護者)
        Me.pnlRadio_在宅サービス_主介護者.Controls.Add(Me.rdo親戚_主介護者)
        Me.pnlRadio_在宅サービス_主介護者.Controls.Add(Me.rdo友人_主介護者)
        Me.pnlRadio_在宅サービス_主介護者.Location = New System.Drawing.Point(10, 20)
        Me.pnlRadio_在宅サービス_主介護者.Name = "pnlRadio_在宅サービス_主介護者"
        Me.pnlRadio_在宅サービス_主介護者.Size = New System.Drawing.Size(150, 52)
        '
        'pnlRadio_仕事有り
        '
        Me.pnlRadio_仕事有り.Controls.Add(Me.rdo仕事有り)
        Me.pnlRadio_仕事有り.Controls.Add(Me.rdo仕事無し)
        Me.pnlRadio_仕事有り.Location = New System.Drawing.Point(10, 76)
        Me.pnlRadio_仕事有り.Name = "pnlRadio_仕事有り"
        Me.pnlRadio_仕事有り.Size = New System.Drawing.Size(150, 26)
        '
        'pnlRadio_寝たきり度
        '
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoJ1_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoJ2_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoA1_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoA2_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoB1_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoB2_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoC1_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdoC2_寝たきり度)
        Me.pnlRadio_寝たきり度.Controls.Add(Me.rdo自立_寝たきり度)
        Me.pnlRadio_寝たきり度.Location = New System.Drawing.Point(10, 20)
        Me.pnlRadio_寝たきり度.Name = "pnlRadio_寝たきり度"
        Me.pnlRadio_寝たきり度.Size = New System.Drawing.Size(435, 26)
        '
        'pnlRadio_認知症
        '
        Me.pnlRadio_認知症.Controls.Add(Me.rdoI_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdoⅡa_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdoⅡb_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdoⅢa_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdoⅢb_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdoⅣ_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdoM_認知症)
        Me.pnlRadio_認知症.Controls.Add(Me.rdo自立_認知症)
        Me.pnlRadio_認知症.Location = New System.Drawing.Point(10, 20)
        Me.pnlRadio_認知症.Name = "pnlRadio_認知症"
        Me.pnlRadio_認知症.Size = New System.Drawing.Size(435, 26)
        '
        'pnlRadio_保険種別
        '
        Me.pnlRadio_保険種別.Controls.Add(Me.rdo社保)
        Me.pnlRadio_保険種別.Controls.Add(Me.rdo国保)
        Me.pnlRadio_保険種別.Controls.Add(Me.rdo後期)
        Me.pnlRadio_保険種別.Controls.Add(Me.rdo退職者)
        Me.pnlRadio_保険種別.Location = New System.Drawing.Point(10, 110)
        Me.pnlRadio_保険種別.Name = "pnlRadio_保険種別"
        Me.pnlRadio_保険種別.Size = New System.Drawing.Size(495, 26)
        '
        'pnlRadio_本人家族
        '
        Me.pnlRadio_本人家族.Controls.Add(Me.rdo本人)
        Me.pnlRadio_本人家族.Controls.Add(Me.rdo家族)
        Me.pnlRadio_本人家族.Controls.Add(Me.rdo６歳)
        Me.pnlRadio_本人家族.Controls.Add(Me.rdo高齢一)
        Me.pnlRadio_本人家族.Controls.Add(Me.rdo高齢７)
        Me.pnlRadio_本人家族.Location = New System.Drawing.Point(10, 140)
        Me.pnlRadio_本人家族.Name = "pnlRadio_本人家族"
        Me.pnlRadio_本人家族.Size = New System.Drawing.Size(495, 56)
        '
        'f提供サービス計画書_訪問看護記録書Ⅰ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.cmb記録書Ⅰリスト)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問看護1)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.lbl指示期間_表示用)
        Me.Controls.Add(Me.lbl指示書種類_表示用)
        Me.Controls.Add(Me.pnlフェイスシート_記録書Ⅰ)
        Me.Controls.Add(Me.pnl初回訪問記録_記録書Ⅰ)
        Me.Controls.Add(Me.btnパネル切り替え)
        Me.Controls.Add(Me.DateS計画変更日)
        Me.Controls.Add(Me.gbその他の項目)
        Me.pnl初回訪問記録_記録書Ⅰ.BringToFront()
        Me.Name = "f提供サービス計画書_訪問看護記録書Ⅰ"
        Me.Text = "訪問看護記録書Ⅰ"
        Me.pnlRadio_本人家族.ResumeLayout(False)
        Me.pnlRadio_保険種別.ResumeLayout(False)
        Me.pnlRadio_認知症.ResumeLayout(False)
        Me.pnlRadio_寝たきり度.ResumeLayout(False)
        Me.pnlRadio_仕事有り.ResumeLayout(False)
        Me.pnlRadio_在宅サービス_主介護者.ResumeLayout(False)
        Me.gbその他の項目.ResumeLayout(False)
        Me.grpフェイスシート_備考.ResumeLayout(False)
        Me.grp公費.ResumeLayout(False)
        Me.grp介護被保証.ResumeLayout(False)
        Me.grp医療被保証.ResumeLayout(False)
        Me.grp介護の状況.ResumeLayout(False)
        Me.grp紹介先.ResumeLayout(False)
        Me.grp家族図.ResumeLayout(False)
        Me.grp依頼目的.ResumeLayout(False)
        Me.grp看護指針.ResumeLayout(False)
        Me.grp現在利用しているサービス.ResumeLayout(False)
        Me.grpフィジカルアセスメント.ResumeLayout(False)
        Me.grp身体精神社会的状況による特記事項.ResumeLayout(False)
        Me.grp内服薬.ResumeLayout(False)
        Me.grpバイタル.ResumeLayout(False)
        Me.grp現病歴等.ResumeLayout(False)
        Me.grp主訴.ResumeLayout(False)
        Me.grp現在の状況_認知障害の状況.ResumeLayout(False)
        Me.grp現在の状況_寝たきり度.ResumeLayout(False)
        Me.grp訪問職種.ResumeLayout(False)
        Me.grp初回訪問年月日.ResumeLayout(False)
        Me.pnl初回訪問記録_記録書Ⅰ.ResumeLayout(False)
        Me.pnlフェイスシート_記録書Ⅰ.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents cmb記録書Ⅰリスト As System.Windows.Forms.ComboBox
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問看護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl指示期間_表示用 As System.Windows.Forms.Label
    Friend WithEvents lbl指示書種類_表示用 As System.Windows.Forms.Label
    Friend WithEvents cmb脈拍 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb呼吸 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb血圧_高 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb血圧_低 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb体温 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb酸素 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb体重 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb体重_小数点第一位 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlフェイスシート_記録書Ⅰ As System.Windows.Forms.Panel
    Friend WithEvents pnl初回訪問記録_記録書Ⅰ As System.Windows.Forms.Panel
    Friend WithEvents Date公費_期間_開始 As FirstCareV5.MyDate
    Friend WithEvents Date公費_期間_終了 As FirstCareV5.MyDate
    Friend WithEvents btnパネル切り替え As FirstCareV5.MyButton
    Friend WithEvents My医療主たる傷病1 As FirstCareV5.My医療主たる傷病
    Friend WithEvents MyTime初回訪問時刻 As FirstCareV5.MyTime
    Friend WithEvents Ttxt主訴 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxtバイタル_コメント As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt内服薬 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt身体精神社会的状況による特記事項 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxtフィジカルアセスメント As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt看護指針 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt依頼目的 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt主介護者 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxtフェイスシート_備考 As FirstCareV5.TransTextbox
    Friend WithEvents List公費情報 As System.Windows.Forms.ListBox
    Friend WithEvents btn登録_公費情報 As System.Windows.Forms.Button
    Friend WithEvents btn編集_公費情報 As System.Windows.Forms.Button
    Friend WithEvents btn削除_公費情報 As System.Windows.Forms.Button
    Friend WithEvents txt現在利用しているサービス_その他 As System.Windows.Forms.TextBox
    Friend WithEvents txt紹介先_その他 As System.Windows.Forms.TextBox
    Friend WithEvents txt在宅サービス_主介護者 As System.Windows.Forms.TextBox
    Friend WithEvents txt仕事内容_主介護者 As System.Windows.Forms.TextBox
    Friend WithEvents txt公費_法別番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt公費_名称 As System.Windows.Forms.TextBox
    Friend WithEvents txt公費_給付率 As System.Windows.Forms.TextBox
    Friend WithEvents txt公費_公費負担者番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt公費_公費受給者番号 As System.Windows.Forms.TextBox
    Friend WithEvents Ttxt現病歴等 As FirstCareV5.TransTextbox
    Friend WithEvents chk現在利用しているサービス_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents chk紹介先_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents rdo在宅サービス_主介護者 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo仕事有り As System.Windows.Forms.RadioButton
    Friend WithEvents rdo家族_主介護者 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo親戚_主介護者 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo友人_主介護者 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo仕事無し As System.Windows.Forms.RadioButton
    Friend WithEvents grp初回訪問年月日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp訪問者 As System.Windows.Forms.GroupBox
    Friend WithEvents grp訪問職種 As System.Windows.Forms.GroupBox
    Friend WithEvents grp現在の状況_寝たきり度 As System.Windows.Forms.GroupBox
    Friend WithEvents grp現在の状況_認知障害の状況 As System.Windows.Forms.GroupBox
    Friend WithEvents grp主訴 As System.Windows.Forms.GroupBox
    Friend WithEvents grp現病歴等 As System.Windows.Forms.GroupBox
    Friend WithEvents grpバイタル As System.Windows.Forms.GroupBox
    Friend WithEvents grp居住環境 As System.Windows.Forms.GroupBox
    Friend WithEvents grp既往症 As System.Windows.Forms.GroupBox
    Friend WithEvents grp内服薬 As System.Windows.Forms.GroupBox
    Friend WithEvents grp身体精神社会的状況による特記事項 As System.Windows.Forms.GroupBox
    Friend WithEvents grpフィジカルアセスメント As System.Windows.Forms.GroupBox
    Friend WithEvents grp2ADL As System.Windows.Forms.GroupBox
    Friend WithEvents grp現在利用しているサービス As System.Windows.Forms.GroupBox
    Friend WithEvents grp看護指針 As System.Windows.Forms.GroupBox
    Friend WithEvents grp依頼目的 As System.Windows.Forms.GroupBox
    Friend WithEvents grp家族図 As System.Windows.Forms.GroupBox
    Friend WithEvents grp紹介先 As System.Windows.Forms.GroupBox
    Friend WithEvents grp訪問前状況 As System.Windows.Forms.GroupBox
    Friend WithEvents grp加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp介護の状況 As System.Windows.Forms.GroupBox
    Friend WithEvents grp関連期間 As System.Windows.Forms.GroupBox
    Friend WithEvents grp医療被保証 As System.Windows.Forms.GroupBox
    Friend WithEvents grp介護被保証 As System.Windows.Forms.GroupBox
    Friend WithEvents grp公費 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl公費_法別番号 As System.Windows.Forms.Label
    Friend WithEvents lbl公費_公費名称 As System.Windows.Forms.Label
    Friend WithEvents lbl公費_負担者番号 As System.Windows.Forms.Label
    Friend WithEvents lbl公費_受給者番号 As System.Windows.Forms.Label
    Friend WithEvents lbl公費_給付率 As System.Windows.Forms.Label
    Friend WithEvents lbl公費_給付率パーセント As System.Windows.Forms.Label
    Friend WithEvents lbl公費_有効期間 As System.Windows.Forms.Label
    Friend WithEvents lbl公費_から As System.Windows.Forms.Label
    Friend WithEvents grpフェイスシート_備考 As System.Windows.Forms.GroupBox
    Friend WithEvents txt給付割合 As System.Windows.Forms.TextBox
    Friend WithEvents rdoJ1_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoJ2_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoA1_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoA2_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoB1_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoB2_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoC1_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoC2_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo自立_寝たきり度 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoI_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅡa_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅡb_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅢa_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅢb_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoⅣ_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoM_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo自立_認知症 As System.Windows.Forms.RadioButton
    Friend WithEvents DateS計画変更日 As FirstCareV5.MyDate
    Friend WithEvents cmb訪問職種 As System.Windows.Forms.ComboBox
    Friend WithEvents txt介護_保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt介護_保険者名 As System.Windows.Forms.TextBox
    Friend WithEvents txt介護_被保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents Date介護_有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents Date介護_有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents rdo社保 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo国保 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo後期 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo退職者 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo本人 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo家族 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo６歳 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo高齢一 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo高齢７ As System.Windows.Forms.RadioButton
    Friend WithEvents txt医療_保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt医療_保険者名 As System.Windows.Forms.TextBox
    Friend WithEvents txt医療_記号_番号 As System.Windows.Forms.TextBox
    Friend WithEvents Date医療_有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents Date医療_有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents My家族図_画面用1 As FirstCareV5.My家族図_画面用
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_指示書番号 As System.Windows.Forms.Label
    Friend WithEvents txt_指示書番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_作成者 As System.Windows.Forms.Label
    Friend WithEvents txt_作成者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_初回訪問年月日 As System.Windows.Forms.Label
    Friend WithEvents Date_初回訪問年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_主介護者_健康状態 As System.Windows.Forms.Label
    Friend WithEvents txt_主介護者_健康状態 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護_要介護度 As System.Windows.Forms.Label
    Friend WithEvents txt_介護_要介護度 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護_支給限度額 As System.Windows.Forms.Label
    Friend WithEvents txt_介護_支給限度額 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護_要介護認定期間_開始 As System.Windows.Forms.Label
    Friend WithEvents Date_介護_要介護認定期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lbl_介護_要介護認定期間_終了 As System.Windows.Forms.Label
    Friend WithEvents Date_介護_要介護認定期間_終了 As FirstCareV5.MyDate
    Friend WithEvents lbl_既往症 As System.Windows.Forms.Label
    Friend WithEvents txt_既往症 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_既往症_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_既往症_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_入院歴 As System.Windows.Forms.Label
    Friend WithEvents txt_入院歴 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_入院歴_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_入院歴_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_輸血歴 As System.Windows.Forms.Label
    Friend WithEvents txt_輸血歴 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_輸血歴_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_輸血歴_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_感染症 As System.Windows.Forms.Label
    Friend WithEvents txt_感染症 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_感染症_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_感染症_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_アレルギー As System.Windows.Forms.Label
    Friend WithEvents txt_アレルギー As System.Windows.Forms.TextBox
    Friend WithEvents lbl_アレルギー_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_アレルギー_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_既往症_その他_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_既往症_その他_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_食事 As System.Windows.Forms.Label
    Friend WithEvents txt_食事 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_食事_経口経管 As System.Windows.Forms.Label
    Friend WithEvents txt_食事_経口経管 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_食事_治療食 As System.Windows.Forms.Label
    Friend WithEvents txt_食事_治療食 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_食事_嚥下 As System.Windows.Forms.Label
    Friend WithEvents txt_食事_嚥下 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_排泄 As System.Windows.Forms.Label
    Friend WithEvents txt_排泄 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_排泄_ポータブル便器の使用 As System.Windows.Forms.Label
    Friend WithEvents txt_排泄_ポータブル便器の使用 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_排泄_問題点 As System.Windows.Forms.Label
    Friend WithEvents txt_排泄_問題点 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_整容 As System.Windows.Forms.Label
    Friend WithEvents txt_整容 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_整容_問題点 As System.Windows.Forms.Label
    Friend WithEvents txt_整容_問題点 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_着替 As System.Windows.Forms.Label
    Friend WithEvents txt_着替 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_着替_問題点 As System.Windows.Forms.Label
    Friend WithEvents txt_着替_問題点 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_入浴 As System.Windows.Forms.Label
    Friend WithEvents txt_入浴 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_入浴_問題点 As System.Windows.Forms.Label
    Friend WithEvents txt_入浴_問題点 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_移動 As System.Windows.Forms.Label
    Friend WithEvents txt_移動 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_移動_問題点 As System.Windows.Forms.Label
    Friend WithEvents txt_移動_問題点 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_意思疎通 As System.Windows.Forms.Label
    Friend WithEvents txt_意思疎通 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_意思疎通_言語障害 As System.Windows.Forms.Label
    Friend WithEvents txt_意思疎通_言語障害 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_意思疎通_失語 As System.Windows.Forms.Label
    Friend WithEvents txt_意思疎通_失語 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_意思疎通_難聴 As System.Windows.Forms.Label
    Friend WithEvents txt_意思疎通_難聴 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_家族図 As System.Windows.Forms.Label
    Friend WithEvents txt_家族図 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_xy As System.Windows.Forms.Label
    Friend WithEvents txt_xy As System.Windows.Forms.TextBox
    Friend WithEvents lbl_利用サービス_その他 As System.Windows.Forms.Label
    Friend WithEvents txt_利用サービス_その他 As System.Windows.Forms.TextBox
    Friend WithEvents chk_利用サービス_訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_訪問入浴介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_訪問リハビリテーション As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_居宅療養管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_通所リハビリテーション As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_短期入所生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_短期入所療養介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_行政 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_民生委員 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_往診 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用サービス_その他_有無 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_居住環境_福祉用具_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_福祉用具_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_住宅改修_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_住宅改修_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_居室寝室 As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_居室寝室 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_浴室 As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_浴室 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_トイレ As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_トイレ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_福祉用具の利用 As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_福祉用具の利用 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_住宅改修の要否 As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_住宅改修の要否 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_トイレ As System.Windows.Forms.Label
    Friend WithEvents txt_トイレ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居住環境_その他 As System.Windows.Forms.Label
    Friend WithEvents txt_居住環境_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_体温 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_体温 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_脈拍 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_脈拍 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_呼吸 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_呼吸 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_血圧_高 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_血圧_高 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_血圧_低 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_血圧_低 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_酸素 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_酸素 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_体重 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_体重 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_体重_小数点以下 As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_体重_小数点以下 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_バイタル_メモ As System.Windows.Forms.Label
    Friend WithEvents txt_バイタル_メモ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関１_名称 As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関１_名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関１_担当者 As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関１_担当者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関１_TEL As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関１_TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関１_FAX As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関１_FAX As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関２_名称 As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関２_名称 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関２_担当者 As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関２_担当者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関２_TEL As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関２_TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_関連機関２_FAX As System.Windows.Forms.Label
    Friend WithEvents txt_関連機関２_FAX As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問前状況 As System.Windows.Forms.Label
    Friend WithEvents txt_訪問前状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_加算有無_退院時共同指導 As System.Windows.Forms.Label
    Friend WithEvents txt_加算有無_退院時共同指導 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_加算有無_重症者 As System.Windows.Forms.Label
    Friend WithEvents txt_加算有無_重症者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_加算有無_２４時間 As System.Windows.Forms.Label
    Friend WithEvents txt_加算有無_２４時間 As System.Windows.Forms.TextBox
    Friend WithEvents chk_紹介先_医療機関_大学系 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_医療機関_病院 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_医療機関_診療所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_ケアマネジャー As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_行政_区役所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_行政_保健所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_xz As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_行政_保健センター As System.Windows.Forms.CheckBox
    Friend WithEvents chk_紹介先_行政_支援センター As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_紹介先_その他_テキスト As System.Windows.Forms.Label
    Friend WithEvents txt_紹介先_その他_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問者 As System.Windows.Forms.Label
    Friend WithEvents txt_訪問者 As System.Windows.Forms.TextBox
    Friend WithEvents pnlRadio_在宅サービス_主介護者 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_仕事有り As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_寝たきり度 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_認知症 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_保険種別 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_本人家族 As System.Windows.Forms.Panel
End Class
