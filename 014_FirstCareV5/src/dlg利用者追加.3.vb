' Declares the state behind a Windows Forms dialog: its designer controls, the data it holds while
' adding a user record, and a fixed table of database tables and date columns. Every field here is
' Private or Friend instance state, shared with the other parts of this partial class. The
' constructor must call InitializeComponent before any control field is used, because until then
' each control field is Nothing. Dispose releases the designer's component container and then
' hands off to the base form, so the fields in this file live exactly as long as the dialog
' instance.
Imports FcStandardReports.SessionInfo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    '=========================================================
    ' ここへ入れる
    '   クラス変数
    '   コンストラクタ ( New() )
    '   テスト用に出力する処理
    '   初期設定のメソッド
    '   データ保存のメソッド
    '   キャンセル 処理
    '   即下に入るイベント処理
    '   その他
    '=========================================================

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses elsewhere in the class bind to
    ''' whatever instance InitializeComponent assigns; replacing a field at run time moves those
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents grp特定条件の利用者作成 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents btn複合型サービス As System.Windows.Forms.Button
    Friend WithEvents btn特定条件の利用者を生成 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox47 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox46 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox45 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox44 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox49 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox48 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox43 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox53 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox51 As System.Windows.Forms.CheckBox
    Friend WithEvents btnトータルテストデータ複写 As System.Windows.Forms.Button
    Friend WithEvents grpトータルテスト年月更新 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl実績開始年月 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt複写月数 As System.Windows.Forms.TextBox
    Friend WithEvents chkテーブル名称1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn更新テーブル_全チェック As System.Windows.Forms.Button
    Friend WithEvents chkトータルテスト年月更新_表示 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

#Region "クラス変数"
    ''' <summary>
    ''' These strings start as Nothing, and birth starts as DateTime's default value, until other
    ''' code in the class assigns them.
    ''' </summary>
    Private sei As String
    Private seiKana As String
    Private mei As String
    Private meiKana As String
    Private seibetu As String
    Private birth As DateTime
    Private mデータ_保険者 As cデータ_保険者
    Private mデータ_事業者 As cCashJigyosyo
    ''' <summary>
    ''' New String(100) {} creates 101 slots, indexes 0 through 100, and every slot starts as
    ''' Nothing, so a reader must check for Nothing before using an entry.
    ''' </summary>
    Private mサービス種類_FK_事業所() As String = New String(100) {}
    Private m居宅支援事業所情報 As cCashJigyosyo
    ''' <summary>
    ''' Holds 38 names, each "種類" plus a two-digit code, an underscore and a label. The order is not
    ''' numeric (61 to 66 come after 73, and 24 to 26 come after 67), so any code that pairs
    ''' positions in this array with other data depends on this exact sequence.
    ''' </summary>
    Private m事業所情報_サービス種類_項目名List As String() = New String() {"種類11_訪問介護", "種類12_訪問入浴", "種類13_訪問看護",
      "種類14_訪問リハ", "種類15_通所介護", "種類16_通所リハ", "種類17_用具貸与", "種類21_短期生活", "種類22_短期老健", "種類23_短期医療",
      "種類31_療養指導", "種類32_痴呆共同", "種類33_特定施設", "種類38_短期痴呆共同", "種類43_サービス計画", "種類51_老人福祉施設",
      "種類71_夜間対応型訪問介護", "種類72_地域密着通所介護", "種類73_小規模多機能",
      "種類61_介護予防訪問介護", "種類62_介護予防訪問入浴", "種類63_介護予防訪問看護", "種類64_介護予防訪問リハ", "種類65_介護予防通所介護", "種類66_介護予防通所リハ",
      "種類67_介護予防用具貸与", "種類24_介護予防短期生活", "種類25_介護予防短期老健", "種類26_介護予防短期医療", "種類34_介護予防療養指導", "種類37_介護予防痴呆共同", "種類35_介護予防特定施設", "種類39_介護予防短期痴呆共同",
      "種類46_介護予防支援", "種類75_介護予防小規模多機能", "種類76_定期巡回随時訪問介護看護", "種類77_複合型サービス", "種類99_保険外サービス"}
    ''' <summary>
    ''' Both lists start empty rather than Nothing, so callers can Add or iterate without a null
    ''' check; each element is a whole String array.
    ''' </summary>
    Private w処遇改善_提供体制加算リスト As New List(Of String())
    Private w処遇改善_提供体制加算_特定施設リスト As New List(Of String())
    ''' <summary>
    ''' These registration flags all default to False and only become True where other code in the
    ''' class sets them, so a fresh dialog treats every item as not yet registered.
    ''' </summary>
    Private mIs職員情報_登録済み As Boolean
    Private mIs自社情報_登録済み As Boolean
    Private mIs保険者情報_登録済み As Boolean
    Private mIs事業所情報_登録済み As Boolean
    Private mIs課金情報_登録済み As Boolean
    Private mIs初期値情報_登録済み As Boolean
    Private mIs保険外単独サービス未登録 As Boolean
    Private mIsデイの食費未登録 As Boolean
    ''' <summary>
    ''' Holds values from a user who has just been registered. Until they are assigned, the strings
    ''' are Nothing and the Date fields hold Date's default (1 January of year 1), so comparing one
    ''' of these Date fields with a real date only makes sense after assignment.
    ''' </summary>
    Private m利用者登録後の更新キー As String
    Private m利用者登録後の保険者番号 As String
    Private m利用者登録後の被保険者番号 As String
    Private m利用者登録後の要介護度 As String
    Private m利用者登録後の認定の有効期間開始 As Date
    Private m利用者登録後の認定の有効期間終了 As Date
    Private m利用者登録後の申請区分 As String
    Private m対象年月1日 As Date

    ''' <summary>
    ''' Starts False; the name marks it as a guard around TextChanged handling, but its effect
    ''' depends on where other parts of the class read and set it.
    ''' </summary>
    Private isIgnoreTextChanged As Boolean

#End Region

    ''' <summary>
    ''' Declared without New, so it stays Nothing until other code creates the progress dialog.
    ''' </summary>
    Private dlg進行状況 As d請求計算_進行状況

    ''' <summary>
    ''' Eleven fixed entries, built by field initialisation when the instance is constructed, before
    ''' the constructor body calls InitializeComponent. Each entry passes a display label, a table
    ''' name, an optional list of date or datetime columns, an optional list of year-month columns
    ''' and an optional key column name. For example, "(予定)月単位情報" passes Nothing for the first list,
    ''' {"ケアプラン_対象年月"} for the second and "PK_プラン_メイン" as the key, while "週間スケジュール" passes only the
    ''' key "FK_プラン_メイン". The planning tables use the プラン_メイン key names and the results tables use
    ''' 実績_メイン, so changing one key name without the matching one breaks that pairing. Adding a
    ''' table means adding one entry here in the same argument order.
    ''' </summary>
    Private mトータルテスト年月更新データ() As cトータルテスト年月更新 = {
        New cトータルテスト年月更新("利用者基本情報", "M_利用者_個人", {"サービス開始日", "サービス終了日"}, Nothing, Nothing),
        New cトータルテスト年月更新("被保険者証情報", "M_利用者情報_被保険者証", {"認定の有効期間_開始", "認定の有効期間_終了", "表示_有効期間_開始", "表示_有効期間_終了",
                                                   "支援事業者_名称1_届出年月日", "支援事業者_名称2_届出年月日", "支援事業者_名称3_届出年月日",
                                                   "給付制限_内容1開始日付", "給付制限_内容1終了日付", "給付制限_内容2開始日付", "給付制限_内容2終了日付", "給付制限_内容3開始日付", "給付制限_内容3終了日付"}, Nothing, Nothing),
        New cトータルテスト年月更新("利用者公費情報", "M_利用者情報_公費", {"有効期間_開始", "有効期間_終了"}, Nothing, Nothing),
        New cトータルテスト年月更新("利用者負担額減額", "T_利用者情報_負担額", {"有効期間_開始", "有効期間_終了"}, Nothing, Nothing),
        New cトータルテスト年月更新("(予定)月単位情報", "T_予定管理_月単位情報", Nothing, {"ケアプラン_対象年月"}, "PK_プラン_メイン"),
        New cトータルテスト年月更新("週間スケジュール", "T_予定管理_居宅週間", Nothing, Nothing, "FK_プラン_メイン"),
        New cトータルテスト年月更新("(予定)月間スケジュール", "T_予定管理_居宅月間", {"サービス開始日時", "サービス終了日時", "対象_個別項目01", "対象_個別項目02", "対象_個別項目03", "対象_個別項目04", "対象_個別項目05", "対象_個別項目06", "対象_個別項目07", "対象_個別項目08", "対象_個別項目09", "対象_個別項目10",
                                              "対象_個別項目11", "対象_個別項目12", "対象_個別項目13", "対象_個別項目14", "対象_個別項目15"}, Nothing, "FK_プラン_メイン"),
        New cトータルテスト年月更新("(実績)月単位情報", "T_実績管理_月単位情報", Nothing, {"実績_対象年月"}, "PK_実績_メイン"),
        New cトータルテスト年月更新("(実績)月間スケジュール", "T_実績管理_居宅_月間", {"サービス開始日時", "サービス終了日時", "対象_個別項目01", "対象_個別項目02", "対象_個別項目03", "対象_個別項目04", "対象_個別項目05", "対象_個別項目06", "対象_個別項目07", "対象_個別項目08", "対象_個別項目09", "対象_個別項目10",
                                              "対象_個別項目11", "対象_個別項目12", "対象_個別項目13", "対象_個別項目14", "対象_個別項目15"}, Nothing, "FK_実績_メイン"),
        New cトータルテスト年月更新("居住サービス割当て", "T_実績管理_居住サービス割当", Nothing, {"対象年月"}, Nothing),
        New cトータルテスト年月更新("部屋予約情報", "T_入居管理_入居期間管理_部屋予約情報", {"開始日", "終了日"}, Nothing, Nothing)
    }

    ''' <summary>
    ''' Field initialisers, including the table above, have already run by the time this body
    ''' starts, so InitializeComponent can rely on them.
    ''' </summary>
    Public Sub New()
        'この呼び出しはデザイナーで必要です。
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone. A form whose designer created no container components leaves
            ' components as Nothing, and the check covers that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
