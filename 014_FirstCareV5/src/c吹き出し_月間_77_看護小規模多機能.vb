''' <summary>
''' Drives the popup (吹き出し) editor for one combined nursing small-scale multifunctional schedule
''' entry. Overridden properties expose the form's controls to the base screen class, and screen
''' state is written back into the c介護保険_77複合型サービス record held in mData, after which the service
''' code and units are recomputed. The constructor builds mData and the per-day care-level and day
''' lists, and クライアントForm_Myプログラム開始 then runs 初期表示処理. That method loads controls from the record
''' with mIsScreen2Dataの処理中 set, so office-selection defaults are only cached, and ends with one
''' InvokeScreen2Data pass. From then on, control events go through クライアントForm_Value_Changed or
''' クライアントForm_RadioButton_Changed, which enforce the one-office-per-month rules for the emergency,
''' special-management and terminal-care additions before refreshing, and on OK the edited record is
''' pushed into the month-unit information and the other weekly and monthly schedules.
''' </summary>
Public Class c吹き出し_月間_77_看護小規模多機能
    Inherits c吹き出し_画面_共通
    ''' <summary>
    ''' Created in the constructor and also installed as Run.クライアントForm; every overridden 画面_
    ''' property reads its controls from this instance, so they are only valid while it is set.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_77_看護小規模多機能

#Region "プロパティ名"

#End Region

    ''' <summary>
    ''' Shared state for the whole popup: the control list, the user billing information, the
    ''' displayed schedule wrapper and the underlying c介護保険_77複合型サービス record that InvokeScreen2Data
    ''' writes into.
    ''' </summary>
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' True only when the constructor received a non-Nothing day list; in that case the calendar is
    ''' disabled and the day list is copied into m提供票日付リスト.
    ''' </summary>
    Private mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 As Boolean
    ''' <summary>
    ''' Care-level string per day of the month, indices 1 to 31 (index 0 is never filled);
    ''' Createサービス種類別スケジュール picks an entry by the start day and the dementia Ⅱ check scans all 31.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Redimensioned to 32 entries in the constructor and passed to 初期表示_共通; only days 1 to 31 are
    ''' ever set, and it stays all False unless a day list was supplied.
    ''' </summary>
    Private m提供票日付リスト() As Boolean

    ''' <summary>
    ''' Once set True in setサービス種別コントロール it is never reset, so the service-type radio buttons stay
    ''' locked to the current type for the rest of this popup's life.
    ''' </summary>
    Private mIsサービス種別固定フラグ As Boolean = False
    ''' <summary>
    ''' Service type captured at construction, before any edits, so the lock decision in
    ''' setサービス種別コントロール keeps using the type the popup opened with even after the user changes it.
    ''' </summary>
    Private m元のサービス種別 As en.小規模多機能サービス種別

    '★吹き出しを開く時、事業所選択処理内でのスケジュール再作成処理において、Clearした後にスケジュール作成する時、吹き出しを開く時の事業所が消えてしまわないように...2014/12/11（木）
    Private mIsScreen2Dataの処理中 As Boolean

    ''' <summary>
    ''' 過少に対する減算や初期加算などの初期値をセットする際に要となるスケジュールデータの時点での事業所を引数としてわたすため、この変数への代入は、TextChangedイベントでは行われていない。処理の流れを追うのに紛らわしい限り！
    ''' </summary>
    ''' <remarks></remarks>
    Private m選択済み_FK_事業所 As String

    ''' <summary>
    ''' Special-management category of the record, captured when an office is selected; when the
    ''' checkbox is re-checked for the owning office, 2 restores the Ⅰ radio and 3 restores Ⅱ.
    ''' </summary>
    Private m特別管理加算区分_設定済み値 As String
    ''' <summary>
    ''' Office default looked up per service type and billing month; a first character other than
    ''' "2" unchecks the emergency addition on office selection and triggers a notice when the user
    ''' checks it.
    ''' </summary>
    Private m緊急時訪問看護加算_デフォルト値 As String
    ''' <summary>
    ''' Read as a number: below 2 clears the special-management checkbox and category on office
    ''' selection, and exactly 1 triggers a notice when the user checks it.
    ''' </summary>
    Private m特別管理体制_デフォルト値 As String
    ''' <summary>
    ''' Read as a number and turned into a combo index by subtracting 1 when positive; the change
    ''' handler compares SelectedIndex + 1 back against it.
    ''' </summary>
    Private m市町村独自加算_デフォルト値 As String
    ''' <summary>
    ''' When non-empty and counted as なし by cVal.Isなし, checking the comprehensive management
    ''' addition shows a notice that the value differs from the office setting.
    ''' </summary>
    Private m総合マネジメント加算_デフォルト値 As String
    ''' <summary>
    ''' First character "3" is expected for the Ⅰ radio and "2" for Ⅱ; selecting a radio that does
    ''' not match shows a notice once an office is set.
    ''' </summary>
    Private m看護体制強化加算_デフォルト値 As String
    ''' <summary>
    ''' Same rule as the other defaults: non-empty and なし means checking the nursing-system
    ''' reduction shows a difference notice.
    ''' </summary>
    Private m看護体制減算_デフォルト値 As String
    Private m訪問体制強化加算_デフォルト値 As String
    Private mサテライト体制_デフォルト値 As String

    ''' <summary>
    ''' 数ある加算コントロールの中で最後に使ったコントールをセットし、
    ''' TextChangedで最後に使ったコントロールを判断し、
    ''' Screen→Dataでデータを反映する時、デフォルト値があればそれを優先してデータセットすることを判定する
    ''' </summary>
    ''' <remarks></remarks>
    Private mCtl_chk緊急時加算 As Control
    ''' <summary>
    ''' Set in クライアントForm_Value_Changed when the sender is the special-management checkbox or either
    ''' of its Ⅰ/Ⅱ radios; InvokeScreen2Data only syncs the month-unit owning office for this
    ''' addition while it is non-Nothing.
    ''' </summary>
    Private mCtl_chk特別管理加算 As Control
    ''' <summary>
    ''' Set when the sender is the discharge joint-guidance checkbox and cleared again right after
    ''' that handler's InvokeScreen2Data pass.
    ''' </summary>
    Private mCtl_chk退院時共同 As Control
    ''' <summary>
    ''' Set when the sender is the terminal-care checkbox and, like the other three, cleared after
    ''' the single refresh it was meant to steer.
    ''' </summary>
    Private mCtl_chkターミナル As Control

#Region "コンストラクタ"
    ''' <summary>
    ''' i提供票_日付リスト may be Nothing; when it is given, its indices 1 to 31 are read, so it must have
    ''' at least 32 entries.
    ''' </summary>
    Public Sub New(i介護保険_スケジュール情報 As c介護保険_77複合型サービス, i請求_利用者情報 As c請求_利用者情報, i提供票_日付リスト() As Boolean)

        ' The first two characters of the schedule's service-type code select which offices the
        ' office list offers.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)

        クライアントForm = New f吹き出し_77_看護小規模多機能()

        ' The current client form is saved before the new one is installed; swapping these two
        ' lines would lose the previous form reference.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' The combo is filled before AddHandler_Sub attaches handlers, so the selection changes
        ' caused by filling it are not routed into クライアントForm_Value_Changed.
        c登録_事業所画面.Make市町村独自加算Combo(クライアントForm.cmb市町村独自加算, i介護保険_スケジュール情報._intサービス種類)
        AddHandler_Sub()

        'コントロールリストの作成
        Dim xControls As List(Of cItemData) = CreateControlList()

        ' The displayed schedule wraps the same record that is also stored as 介護保険情報_スケジュールデータ
        ' below, so edits made through either reference reach the same data.
        mData = New c吹き出し_データ_共通(xControls _
                                    , i請求_利用者情報 _
                                    , New c月間スケジュール77_複合型サービス(True, i介護保険_スケジュール情報.db更新キー, i請求_利用者情報.公費リスト, i介護保険_スケジュール情報) _
                                    , Nothing)
        mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報
        mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ

        mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト
        mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト


        ' Captured here because the record's service type is overwritten by InvokeScreen2Data
        ' whenever the radios change.
        m元のサービス種別 = i介護保険_スケジュール情報._t小規模多機能系_サービス種別

        ' A supplied day list means the popup was opened from the provision-form settings heading;
        ' the calendar is then disabled and the copied days drive the display.
        mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = Not (i提供票_日付リスト Is Nothing)
        ' Always sized to 32 entries, even when no day list is given, so 初期表示_共通 never receives
        ' Nothing.
        ReDim m提供票日付リスト(31)
        If mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 Then

            クライアントForm.dateカレンダー.Enabled = False

            ' For an initial-addition entry only the first and last days of the first consecutive
            ' run are copied: with days 5,6,7,8 marked and 9 unmarked, the For loop stops at 5,
            ' and the Do loop walks 6 and 7 until day 8 is followed by an unmarked day, so only 5
            ' and 8 are set.
            If i介護保険_スケジュール情報._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.初期加算 Then
                Dim i As Integer = 1
                For i = 1 To 31
                    Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
                    If Me.m提供票日付リスト(i) Then Exit For
                Next

                ' After Exit For, i is the first marked day and this moves past it; if no day was
                ' marked the For loop leaves i at 32, this makes it 33, and the Do loop never
                ' runs.
                i += 1
                Do While i <= 31
                    ' OrElse short-circuits at day 31, so index 32 is never read; a run of a
                    ' single day copies the next (unmarked) day as False, leaving only the first
                    ' day set.
                    If 31 = i OrElse Not (i提供票_日付リスト(i)) OrElse Not (i提供票_日付リスト(i + 1)) Then
                        Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
                        Exit Do
                    End If
                    i += 1
                Loop

            Else
                ' For every other service type all 31 day flags are copied unchanged.
                For i As Integer = 1 To 31
                    Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
                Next
            End If
        End If

        ' Days 1 to 31 of the insurance card's care-level list are copied so later lookups do not
        ' depend on the billing object staying unchanged.
        For i As Integer = 1 To 31
            m要介護度リスト(i) = Me.請求_利用者情報.保険証情報.要介護リスト(i)
        Next
    End Sub
#End Region

#Region "画面プロパティ名 継承共通"
    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            Return Me.クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル As System.Windows.Forms.PictureBox
        Get
            Return Me.クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return Me.クライアントForm.dateカレンダー
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return Me.クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return Me.クライアントForm.time終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔 As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' The form has no start-day panel, so the base class receives Nothing for it; the end-day
    ''' property below does the same.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblMsg As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数 As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称 As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン As System.Windows.Forms.Button
        Get
            Return Me.クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン As System.Windows.Forms.Button
        Get
            Return Me.クライアントForm.btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン As System.Windows.Forms.Button
        Get
            Return Me.クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ As System.Windows.Forms.ToolTip
        Get
            Return Me.クライアントForm.ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_給付単位_１ヶ月 As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_給付単位_日割り As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio給付単位_日割り
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_開始日 As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb日割_開始日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_終了日 As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb日割_終了日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl日割_期間 As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl日割り期間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_なし As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio減算_職員欠員
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio減算_定員超過
        End Get
    End Property

    ''' <summary>
    ''' The designer-numbered radios map to the provision-system levels as 15 none, 14 Ⅰイ, 13 Ⅰロ, 12
    ''' Ⅱ and 17 Ⅲ; this mapping is the only place that ties them together.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton15
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton14
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton13
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton12
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton17
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As System.Windows.Forms.Panel
        Get
            Return Me.クライアントForm.Panel5
        End Get
    End Property

    ''' <summary>
    ''' Care-worker improvement radios map as 11 none, 10 Ⅰ, 9 Ⅱ, 8 Ⅲ, 16 Ⅳ, with Ⅴ on rb処遇改善加算Ⅴ.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton11
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton10
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton9
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton8
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton16
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As System.Windows.Forms.Panel
        Get
            Return Me.クライアントForm.pnl特定処遇改善加算
        End Get
    End Property

    ''' <summary>
    ''' The same-building reduction is the designer-named CheckBox5; InvokeScreen2Data reads it
    ''' directly as well.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_同一建物居住減算 As CheckBox
        Get
            Return Me.クライアントForm.CheckBox5
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ターミナルケア加算 As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chkターミナルケア
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk中山間利用者加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property
    ''' <summary>
    ''' The cast assumes mData.スケジュールデータ is always a c月間スケジュール77_複合型サービス, which the constructor and
    ''' Createサービス種類別スケジュール both ensure.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス.db曜日
        End Get
    End Property

#End Region
    ''' <summary>
    ''' Writes the start and end times into the record, takes the care level for the start day from
    ''' m要介護度リスト (the day number indexes the 1-to-31 list), then replaces mData.スケジュールデータ with a new
    ''' wrapper around the same record and returns it.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        With CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス)
            .dbサービス開始日時 = サービス開始日時
            .dbサービス終了日時 = サービス終了日時

            Dim s要介護度 As String = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
            ._pM要介護度 = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))

            ' A fresh wrapper is built every call, so any earlier reference to the old スケジュールデータ
            ' no longer reflects the current schedule.
            mData.スケジュールデータ = New c月間スケジュール77_複合型サービス(True, .db更新キー, mData.請求_利用者情報.公費リスト, CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス))
            Return mData.スケジュールデータ
        End With
    End Function

    ''' <summary>
    ''' Controls are initialised first, the weekly layout applied or the calendar shown, and only
    ''' then is 初期表示処理 run, since it reads and sets those controls.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm

            Me.InitContorols()

            If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                Me.InitControls_週間()
            Else

                .dateカレンダー.Visible = True
            End If


        End With
        Me.初期表示処理()
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    ''' <summary>
    ''' The record is refused when the care-worker improvement value is unset or the specific
    ''' improvement requirements fail; both checks come from the base class.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        '登録前の入力必要項目、妥当性をチェック

        If Me.is介護職員処遇改善加算_算定値_未設定 Then Return False
        If Me.is介護職員等特定処遇改善加算_算定要件NG Then Return False
        Return True
    End Function
    ''' <summary>
    ''' The base OK handling runs first, then the edited record is propagated to the month-unit
    ''' information and the other schedules.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()

        MyBase.btnOK_Click_Extra()
        Me.s_do吹き出しClose後のスケジュール情報を反映()

    End Sub
    ''' <summary>
    ''' Copies the record into the month-unit information and then pushes it into the other monthly
    ''' and all weekly schedules together with the per-day care levels.
    ''' </summary>
    Private Sub s_do吹き出しClose後のスケジュール情報を反映()

        mData.介護保険情報_スケジュールデータ.s_Set医療系_介護保険情報To月単位情報(mData.請求_月単位情報)

        ' A 32-entry array of Nothing strings is passed; this method never fills it.
        Dim timeちぇんじ(31) As String
        mData.介護保険情報_スケジュールデータ.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(mData.スケジュールデータ _
                                                        , mData._週間スケジュール_リスト _
                                                        , mData._月間スケジュール_リスト _
                                                        , m要介護度リスト, mData.請求_月単位情報 _
                                                        , timeちぇんじ)
    End Sub

    ''' <summary>
    ''' スケジュール変換登録,週間月間登録時に呼ばれる
    ''' DBへの登録前でのプロパティのチェック
    ''' </summary>
    ''' <returns>true:OK,false:NG</returns>
    ''' <remarks></remarks>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        FCLib.fc._Assert(Not (iキャッシュ_データ Is Nothing), "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        Dim retBool As Boolean = True
        Dim msg As String = ""
        With CType(mData.スケジュールデータ, c月間スケジュール77_複合型サービス)
            With iキャッシュ_データ
            End With
        End With
        Return retBool
    End Function

    ''' <summary>
    ''' Loads every control from the record once; mIsScreen2Dataの処理中 stays True until all values are
    ''' placed, so the office-selection call below only caches defaults instead of overwriting
    ''' loaded values.
    ''' </summary>
    Public Sub 初期表示処理()
        With クライアントForm
            mIsScreen2Dataの処理中 = True

            Dim xJigyosyo As cCashJigyosyo
            Dim xスケジュールデータ As c介護保険_77複合型サービス = CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス)
            Dim x画面表示データ As c月間スケジュール77_複合型サービス = CType(mData.スケジュールデータ, c月間スケジュール77_複合型サービス)

            ' The office defaults are looked up only when the schedule already has an office; a
            ' new entry without one keeps empty default values until the user picks an office.
            If "" <> x画面表示データ.FK_事業所 Then
                xJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(x画面表示データ.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(xJigyosyo)
            End If

            ' A record flagged to open as day-split marks the schedule as day-split; otherwise the
            ' one-month unit is selected.
            If xスケジュールデータ._pIs吹き出し表示_初期値は日割 Then
                x画面表示データ.Is日割タイプ = True
            Else
                .radio給付単位_１ヶ月.Checked = True
            End If

            ToRadioButton小規模Or複合型_サービス種別(.radioサービス種別_訪問介護サービス, .radioサービス種別_通所サービス, .radioサービス種別_宿泊サービス, .radioサービス種別_初期加算, .radioサービス種別_特別指示減算, .radioサービス種別_訪問看護サービス, Nothing, .radioサービス種別_医療訪問看護減算日割, xスケジュールデータ.dbサービス種別)

            ToRadioButton_なし_Ⅰ_Ⅱ(.RadioButton7, .RadioButton6, .RadioButton1, xスケジュールデータ.db認知症加算)
            ToCheckBox_あり(.chk過少サービスに対する減算, xスケジュールデータ.dbM過少サービス減算)
            ToCheckBox_あり(.chk若年性認知症ケア加算, xスケジュールデータ.db若年性認知症利用者受入加算)
            ToCheckBox_あり(.chk栄養スクリーニング加算, xスケジュールデータ.db栄養スクリーニング加算)
            ToCheckBox_あり(.chk訪問体制強化加算, xスケジュールデータ.db訪問体制強化加算)
            ToCheckBox_あり(.chkサテライト未整備, xスケジュールデータ.dbMサテライト体制未整備減算)
            ToCheckBox_あり(.chk総合マネジメント加算, xスケジュールデータ.db総合マネジメント体制強化加算)
            ' The stored value is read as a number: 2 selects Ⅱ, 3 selects Ⅰ, and anything else,
            ' including empty, selects none; InvokeScreen2Data writes "2.Ⅱ" and "3.Ⅰ" back,
            ' keeping this mapping consistent.
            .radio看護体制強化加算_なし.Checked = Not (2 = FCLib.fc.ToInt(xスケジュールデータ.db訪問看護体制強化加算, False) OrElse 3 = FCLib.fc.ToInt(xスケジュールデータ.db訪問看護体制強化加算, False))
            .radio看護体制強化加算_Ⅱ.Checked = (2 = FCLib.fc.ToInt(xスケジュールデータ.db訪問看護体制強化加算, False))
            .radio看護体制強化加算_Ⅰ.Checked = (3 = FCLib.fc.ToInt(xスケジュールデータ.db訪問看護体制強化加算, False))

            ToCheckBox_あり(.chk訪問看護体制減算, xスケジュールデータ.db訪問看護体制減算)

            ToCheckBox_あり(.chk医療訪問看護減算, xスケジュールデータ._p月単位_医療訪問看護減算)

            ToComboBox_選択値(.cmb市町村独自加算, xスケジュールデータ.db市町村独自加算)

            ' Runs after the service-type radio is set because it derives every enable and
            ' visibility state from which service-type radio is checked.
            setサービス種別コントロール()

            ' Checked only when a month-unit owning office is recorded and it is this record's
            ' office; an empty owner never matches.
            .chk緊急時訪問加算.Checked = ("" <> xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 AndAlso xスケジュールデータ.dbFK_サービス事業所 = xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所)
            .chk特別管理加算.Checked = (xスケジュールデータ._p13看護系_Is特別管理加算を算定() AndAlso xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所)
            ' When the addition is not held, both category radios are cleared and disabled so no
            ' category can be chosen without the checkbox.
            If .chk特別管理加算.Checked Then
                ToRadioButton_なし_Ⅰ_Ⅱ(Nothing, .rdo特別管理加算Ⅰ, .rdo特別管理加算Ⅱ, xスケジュールデータ._p13看護系_特別管理加算_区分)
            Else
                .rdo特別管理加算Ⅰ.Checked = False
                .rdo特別管理加算Ⅱ.Checked = False
                .rdo特別管理加算Ⅰ.Enabled = False
                .rdo特別管理加算Ⅱ.Enabled = .rdo特別管理加算Ⅰ.Enabled
            End If

            ToControls退院時共同指導加算(.chk退院時共同指導加算, .chk退院時共同指導加算_1回目, .date退院時共同指導加算1回目_指導日, .chk退院時共同指導加算_2回目, .date退院時共同指導加算2回目_指導日, Nothing, xスケジュールデータ)


            'ターミナルケア
            Dim isターミナル算定有り As Boolean = False
            ' Terminal care is offered only on the 実績管理 tab and only while the monthly actual
            ' information has no terminal-care office yet; once recorded, the panel stays hidden.
            If Run.MajorNo = en.タブボタン_番号.実績管理 Then
                If "" = Me.請求_利用者情報.DB月単位情報_実績.ターミナルケア算定_FK_事業所 Then
                    isターミナル算定有り = True 'まだ、算定していない時のみターミナルケア算定を許す。算定後はスケジュール再作成などの元になり修正には、月単位情報を開いてやり直し
                End If
            End If
            .panelターミナルケア.Visible = isターミナル算定有り
            .panelターミナルケア.Enabled = (Run.MajorNo = en.タブボタン_番号.実績管理)

            .date死亡日._My日付 = xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_死亡日
            ' Checked only when the record has an office and the month-unit terminal-care office
            ' equals it.
            .chkターミナルケア.Checked = (("" <> xスケジュールデータ.dbFK_サービス事業所) AndAlso (xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所))


            初期表示_共通(Me.m提供票日付リスト)

            ' The defaults and the office calendar invalid days are applied only when the
            ' small-scale multifunctional version is licensed.
            If FCLib.fc.Is小規模多機能版_認証済み Then

                Me.s_set過少や事業開始時加算のデフォルト設定()

                Me.s_Setカレンダー無効日_小規模多機能系_事業所()
            End If


            ' Cleared before events are enabled so that later office selections apply their
            ' defaults to the controls.
            Me.mIsScreen2Dataの処理中 = False

            ' Events are re-enabled and one screen-to-data pass computes the service code and
            ' units for the loaded values.
            _EnableControlEvent()
            Me.InvokeScreen2Data()

        End With
        s_set退院時共同指導加算_ツールチップ()  '上記ハンドリングイベントにより消えないので...

        ' The office list is refreshed last, after the record reflects the loaded screen.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Called from 初期表示処理 and on every InvokeScreen2Data pass, so it must depend only on the record
    ''' and the current radio states.
    ''' </summary>
    Private Sub setサービス種別コントロール()
        '最初全てのコントロールを有効にするが、
        'サービス種別の出現条件に該当する場合を除き、無効にする

        With クライアントForm
            Dim xスケジュールデータ As c介護保険_77複合型サービス = CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス)

            ' For weekly schedules the three period-less service types and the billing-unit group
            ' are never selectable.
            Dim sV_週間 As Boolean = xスケジュールデータ._pIs週間スケジュール
            Dim is期間なし As Boolean
            Dim xRadio2 As RadioButton

            .radioサービス種別_初期加算.Enabled = Not sV_週間
            .radioサービス種別_特別指示減算.Enabled = Not sV_週間
            .radioサービス種別_医療訪問看護減算日割.Enabled = Not sV_週間

            '吹き出しをまたハンドリングの取扱いを受け入れたため、サービス種別コントロールの扱いもイベントハンドリング後のサービス種別で扱うため変数ｍIsサービス種別固定するようにしてみた
            If xスケジュールデータ._pIs吹き出し_サービス種別固定化 OrElse Me.mIsサービス種別固定フラグ OrElse _
                Me.m元のサービス種別 = en.小規模多機能サービス種別.初期加算 OrElse _
                Me.m元のサービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算 OrElse Me.m元のサービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
                ' The lock is sticky: after any one pass meets these conditions, later passes keep
                ' locking even if the record's own flag is cleared.
                Me.mIsサービス種別固定フラグ = True

                xRadio2 = Nothing
                ' Types with no Case here, such as 未定義, leave xRadio2 as Nothing, which disables
                ' all seven service-type radios in the loop below.
                Select Case xスケジュールデータ._t小規模多機能系_サービス種別()
                    Case en.小規模多機能サービス種別.通所
                        xRadio2 = .radioサービス種別_通所サービス
                    Case en.小規模多機能サービス種別.訪問
                        xRadio2 = .radioサービス種別_訪問介護サービス
                    Case en.小規模多機能サービス種別.宿泊
                        xRadio2 = .radioサービス種別_宿泊サービス
                    Case en.小規模多機能サービス種別.初期加算
                        xRadio2 = .radioサービス種別_初期加算
                    Case en.小規模多機能サービス種別.訪問看護特別指示減算
                        xRadio2 = .radioサービス種別_特別指示減算
                    Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                        xRadio2 = .radioサービス種別_訪問看護サービス
                    Case en.小規模多機能サービス種別.医療訪問看護減算日割
                        xRadio2 = .radioサービス種別_医療訪問看護減算日割
                End Select

                For Each radioA As RadioButton In {.radioサービス種別_訪問介護サービス, .radioサービス種別_訪問看護サービス, .radioサービス種別_通所サービス, .radioサービス種別_宿泊サービス, .radioサービス種別_初期加算, .radioサービス種別_特別指示減算,
                                                   .radioサービス種別_医療訪問看護減算日割
                                                  }
                    ' Only the radio matching the record's current type stays enabled, so a locked
                    ' popup cannot switch service type.
                    radioA.Enabled = radioA.Equals(xRadio2)
                Next

            End If

            ' Initial addition, special-instruction reduction and per-day medical-visit reduction
            ' have no provision time period.
            is期間なし = .radioサービス種別_初期加算.Checked OrElse .radioサービス種別_特別指示減算.Checked OrElse _
            .radioサービス種別_医療訪問看護減算日割.Checked

            '訪問の場合のコントロール活性化
            .radio給付単位_１ヶ月.Parent.Parent.Enabled = Not sV_週間
            .Panel3.Enabled = Not is期間なし
            .Panel2.Enabled = True
            .Panel10.Enabled = True
            .chk退院時共同指導加算.Enabled = Not sV_週間
            .zBase退院時共同指導加算_回数など.Enabled = Not sV_週間

            .chk緊急時訪問加算.Enabled = True
            .chk特別管理加算.Enabled = True
            .Panel13.Enabled = True

            .chk医療訪問看護減算.Enabled = True
            .GroupBox3.Enabled = True
            .GroupBox1.Enabled = True
            .chkターミナルケア.Enabled = True

            ' Initial addition turns off all nursing additions that the general enable block above
            ' had just switched on.
            If .radioサービス種別_初期加算.Checked Then
                .Panel2.Enabled = False
                .Panel10.Enabled = False
                .chk退院時共同指導加算.Enabled = False
                .zBase退院時共同指導加算_回数など.Enabled = False

                .chk緊急時訪問加算.Enabled = False
                .chk特別管理加算.Enabled = False
                .Panel13.Enabled = False
                .chk医療訪問看護減算.Enabled = False
                .chkターミナルケア.Enabled = False
            ' The two reduction types keep the nursing additions but lose the GroupBox groups and
            ' terminal care.
            ElseIf .radioサービス種別_特別指示減算.Checked OrElse .radioサービス種別_医療訪問看護減算日割.Checked Then
                .GroupBox3.Enabled = False
                .GroupBox1.Enabled = False
                .chkターミナルケア.Enabled = False
            End If
            ' The death date is editable only while terminal care is checked and the type has a
            ' time period.
            .date死亡日.Enabled = (.chkターミナルケア.Checked AndAlso Not is期間なし)

            ' This repeats the Panel2 decision so that it wins over the assignments above for
            ' every service type.
            .Panel2.Enabled = Not is期間なし  '初期加算,訪問看護特別指示減算 はコントロール未表示
            .chk事業開始加算.Enabled = Not is期間なし '初期加算,訪問看護特別指示減算 はコントロール未表示
            .Label3.Enabled = Not is期間なし
            .cmb市町村独自加算.Enabled = Not is期間なし
            .chk総合マネジメント加算.Enabled = Not is期間なし
            .pnl看護体制強化加算.Enabled = Not is期間なし
            .chk訪問看護体制減算.Enabled = Not is期間なし
            .chk訪問体制強化加算.Enabled = Not is期間なし
            .chkサテライト未整備.Enabled = Not is期間なし
            .chk中山間利用者加算.Parent.Enabled = Not is期間なし
            .chk若年性認知症ケア加算.Enabled = Not is期間なし

            ' The provision-period controls are shown only for visit care, visit nursing and day
            ' service.
            Dim is提供期間を表示 As Boolean = .radioサービス種別_訪問介護サービス.Checked OrElse .radioサービス種別_訪問看護サービス.Checked OrElse _
                                                    .radioサービス種別_通所サービス.Checked
            .lbl提供期間.Visible = is提供期間を表示
            .time開始時間.Visible = is提供期間を表示
            .time終了時間.Visible = is提供期間を表示
            .lblFrom.Visible = is提供期間を表示
            .lblDuration.Visible = is提供期間を表示

            '初期加算の時の開始時間/終了時間の非表示(ｸﾘｱのみではコントロールは無効のままの値を表示するため）
            .time開始時間.Enabled = .radioサービス種別_訪問介護サービス.Checked OrElse .radioサービス種別_訪問看護サービス.Checked OrElse _
                                                    .radioサービス種別_通所サービス.Checked
            .time終了時間.Enabled = .time開始時間.Enabled

            ' For an undefined type the time texts are blanked, since hiding or disabling alone
            ' would keep showing old values.
            Select Case xスケジュールデータ._t小規模多機能系_サービス種別
                Case en.小規模多機能サービス種別.未定義
                    .time開始時間.Text = ""
                    .time終了時間.Text = ""
            End Select

            ' New schedules return here, keeping the type radios as set above; for existing
            ' schedules the three period-less types are always disabled below.
            If xスケジュールデータ._pIs新規スケジュール Then
                '新規登録の時、サービス種別を変更可能
                '新規以外の更新時の時、現在のサービス種別により可能なサービス種別を変更可能
                Exit Sub
            End If

            .radioサービス種別_初期加算.Enabled = False
            .radioサービス種別_特別指示減算.Enabled = False
            .radioサービス種別_医療訪問看護減算日割.Enabled = False
        End With
        Exit Sub

    End Sub

    ''' <summary>
    ''' The record is rebuilt from the whole screen on each call; the guard returns True without
    ''' work while the base processing flag is set, preventing re-entry from control events.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If IsScreen2Dataの処理中 Then
            Return True
        End If
        ' Events stay disabled while the controls are adjusted, and the single final
        ' _EnableControlEvent runs on every path that gets past the guard.
        Me._DisableControlEvent()
        MyBase.InvokeScreen2Data()
        With クライアントForm
            Dim xスケジュールデータ As c介護保険_77複合型サービス = CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス)

            ' OK is switched off first; s_setエラーステータス also switches it off, so any message set in
            ' this pass leaves it disabled.
            .btnOK.Enabled = False  '初期表示時、OKは使用不可

            ' One-month billing stores 0 for both days; day-split stores the combo indices, where
            ' index 0 means no day chosen.
            If .radio給付単位_１ヶ月.Checked Then
                xスケジュールデータ.dbM日割_開始日付 = 0
                xスケジュールデータ.dbM日割_終了日付 = 0
            Else
                xスケジュールデータ.dbM日割_開始日付 = .cmb日割_開始日.SelectedIndex
                xスケジュールデータ.dbM日割_終了日付 = .cmb日割_終了日.SelectedIndex
            End If

            xスケジュールデータ.dbサービス種別 = FromRadioButton小規模Or複合型_サービス種別(.radioサービス種別_訪問介護サービス, .radioサービス種別_通所サービス, .radioサービス種別_宿泊サービス, .radioサービス種別_初期加算, .radioサービス種別_特別指示減算, .radioサービス種別_訪問看護サービス, Nothing, .radioサービス種別_医療訪問看護減算日割)
            Me.setサービス種別コントロール()

            ' While a day-split combo has focus and the range is valid, the medical-visit
            ' reduction is copied from the stored slot with the same range: start 10 and end 20
            ' matching slot 2 uses slot 2's value, and a later matching slot overrides an earlier
            ' one.
            If Me.クライアントForm.radio給付単位_日割り.Checked Then
                If Me.クライアントForm.cmb日割_開始日.Focused OrElse Me.クライアントForm.cmb日割_終了日.Focused Then
                    ' Both days must be positive and the start strictly before the end, so a
                    ' one-day range such as 15 to 15 is never matched.
                    If (0 < xスケジュールデータ.dbM日割_開始日付 AndAlso 0 < xスケジュールデータ.dbM日割_終了日付) AndAlso (xスケジュールデータ.dbM日割_開始日付 < xスケジュールデータ.dbM日割_終了日付) Then
                        Dim xMスケジュールデータ As c請求_月単位情報 = 請求_利用者情報._p予定または実績_月単位情報DBデータ
                        If xMスケジュールデータ.対象_77_給付単位_日割1_開始日 = xスケジュールデータ.dbM日割_開始日付 AndAlso xMスケジュールデータ.対象_77_給付単位_日割1_終了日 = xスケジュールデータ.dbM日割_終了日付 Then
                            cVal.ToCheckBox_あり(Me.クライアントForm.chk医療訪問看護減算, xMスケジュールデータ.対象_77_医療訪問看護減算_日割1)
                        End If
                        If xMスケジュールデータ.対象_77_給付単位_日割2_開始日 = xスケジュールデータ.dbM日割_開始日付 AndAlso xMスケジュールデータ.対象_77_給付単位_日割2_終了日 = xスケジュールデータ.dbM日割_終了日付 Then
                            cVal.ToCheckBox_あり(Me.クライアントForm.chk医療訪問看護減算, xMスケジュールデータ.対象_77_医療訪問看護減算_日割2)
                        End If
                        If xMスケジュールデータ.対象_77_給付単位_日割3_開始日 = xスケジュールデータ.dbM日割_開始日付 AndAlso xMスケジュールデータ.対象_77_給付単位_日割3_終了日 = xスケジュールデータ.dbM日割_終了日付 Then
                            cVal.ToCheckBox_あり(Me.クライアントForm.chk医療訪問看護減算, xMスケジュールデータ.対象_77_医療訪問看護減算_日割3)
                        End If
                    End If
                End If
            End If

            '通常のスケジュールで「医療訪問看護減算」算定済の場合は医療訪問看護減算日割を作成する
            Dim is月単位算定済 As Boolean = False
            Dim is月間の後で算定不可 As Boolean = False '医療訪問看護減算日割の後に月間医療訪問看護減算を算定する場合は警告
            Dim is日割は先に作成する必要あり As Boolean = False '先にスケジュールしていないと この画面を開けない

            ' For the per-day medical-visit reduction type with the checkbox on: a monthly value
            ' or any day-split slot already set in the month-unit information blocks it, otherwise
            ' the user is told to turn the checkbox off.
            If .radioサービス種別_医療訪問看護減算日割.Checked Then
                If Me.クライアントForm.chk医療訪問看護減算.Checked Then
                    Dim x月単位情報_show As c請求_月単位情報 = 請求_利用者情報._p予定または実績_月単位情報DBデータ
                    If Isあり(x月単位情報_show.対象_77_医療訪問看護減算) OrElse _
                    Isあり(x月単位情報_show.対象_77_医療訪問看護減算_日割1) OrElse _
                    Isあり(x月単位情報_show.対象_77_医療訪問看護減算_日割2) OrElse _
                    Isあり(x月単位情報_show.対象_77_医療訪問看護減算_日割3) Then
                        is月単位算定済 = True

                    Else
                        'スケジュール通知表示し、スケジュールはしない！
                        is日割は先に作成する必要あり = True
                    End If
                End If


            Else
                ' For other types with the checkbox on, another schedule of the same service type
                ' and office (this one excluded by update key) with subtype 9 blocks the monthly
                ' reduction.
                If Me.クライアントForm.chk医療訪問看護減算.Checked Then
                    For Each xDBデータ As c月間DB_データ In Me.mData._月間スケジュール_リスト
                        If xスケジュールデータ._pサービス種類 = xDBデータ.Intサービス種類 AndAlso _
                                xスケジュールデータ.dbFK_サービス事業所 = xDBデータ.FK_サービス事業所 Then
                        Else
                            Continue For
                        End If

                        If xスケジュールデータ.db更新キー = xDBデータ.更新キー Then
                        Else
                            If FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 9 Then  '1=通所 2=訪問 3＝宿泊 4=日割訪問 5=初期加算 6=看護訪問　7=看護訪問減算
                                is月間の後で算定不可 = True
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If


            ' The monthly medical-visit reduction is stored as あり only when the record has an
            ' office and the checkbox is on.
            xスケジュールデータ._p月単位_医療訪問看護減算 = To_1なし_or_2あり(xスケジュールデータ.dbFK_サービス事業所 <> "" AndAlso Me.クライアントForm.chk医療訪問看護減算.Checked)

            xスケジュールデータ.db認知症加算 = FromRadioButton_なし_Ⅰ_Ⅱ(.RadioButton7, .RadioButton6, .RadioButton1)

            xスケジュールデータ.dbM同一居住減算 = To_1非該当_or_2該当(.CheckBox5.Checked)

            xスケジュールデータ.db中山間利用者加算 = To_1なし_or_2あり(.chk中山間利用者加算.Checked)

            xスケジュールデータ.dbM過少サービス減算 = To_1なし_or_2あり(.chk過少サービスに対する減算.Checked)

            xスケジュールデータ.db総合マネジメント体制強化加算 = To_1なし_or_2あり(.chk総合マネジメント加算.Checked)

            ' The value is reset to none first; a checked Ⅰ gives "3.Ⅰ" and a checked Ⅱ gives
            ' "2.Ⅱ", matching the numeric reading in 初期表示処理.
            xスケジュールデータ.db訪問看護体制強化加算 = "1.なし"
            If .radio看護体制強化加算_Ⅰ.Checked Then xスケジュールデータ.db訪問看護体制強化加算 = "3.Ⅰ"
            If .radio看護体制強化加算_Ⅱ.Checked Then xスケジュールデータ.db訪問看護体制強化加算 = "2.Ⅱ"

            xスケジュールデータ.db訪問看護体制減算 = To_1なし_or_2あり(.chk訪問看護体制減算.Checked)

            xスケジュールデータ.db市町村独自加算 = FromComboBox_選択値(.cmb市町村独自加算)

            ' The argument order (none, capacity excess, staff shortage) follows the helper's
            ' なし_定超_人欠 naming, not the radio layout.
            xスケジュールデータ.dbM減算区分 = FromRadioButton_なし_定超_人欠(Me.画面_減算指定_なし, Me.画面_減算指定_定員超過, Me.画面_減算指定_職員欠員)

            xスケジュールデータ.dbサービス提供体制加算 = FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(画面_サービス提供強化加算_なし, 画面_サービス提供強化加算_Ⅰイ, 画面_サービス提供強化加算_Ⅰロ, 画面_サービス提供強化加算_Ⅱ, 画面_サービス提供強化加算_Ⅲ)
            xスケジュールデータ.db処遇改善加算 = FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(画面_介護職員処遇改善加算_なし, 画面_介護職員処遇改善加算_Ⅰ, 画面_介護職員処遇改善加算_Ⅱ, 画面_介護職員処遇改善加算_Ⅲ,
                                                                                   Me.画面_介護職員処遇改善加算_Ⅳ,
                                                                                   画面_介護職員処遇改善加算_Ⅴ,
                                                                                   請求_利用者情報.請求年月_月初)
            xスケジュールデータ.db特定処遇改善加算 = FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_介護職員等特定処遇改善加算_なし, Me.画面_介護職員等特定処遇改善加算_Ⅰ, Me.画面_介護職員等特定処遇改善加算_Ⅱ)
            xスケジュールデータ.db訪問体制強化加算 = To_1なし_or_2あり(.chk訪問体制強化加算.Checked)
            xスケジュールデータ.db若年性認知症利用者受入加算 = To_1なし_or_2あり(.chk若年性認知症ケア加算.Checked)
            xスケジュールデータ.db栄養スクリーニング加算 = To_1なし_or_2あり(.chk栄養スクリーニング加算.Checked)
            xスケジュールデータ.dbMサテライト体制未整備減算 = To_1なし_or_2あり(.chkサテライト未整備.Checked)


            ' The emergency owner is synced only when the emergency checkbox triggered this pass:
            ' checked with no owner claims the month for this office, checked under another owner
            ' unchecks the box, unchecked while owning releases the month.
            Dim is緊急時加減 As Boolean = Not (mCtl_chk緊急時加算 Is Nothing)
            If is緊急時加減 Then
                If .chk緊急時訪問加算.Checked Then
                    If "" = xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                        xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所
                    Else
                        If xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 <> xスケジュールデータ.dbFK_サービス事業所 Then
                            .chk緊急時訪問加算.Checked = False
                        End If
                    End If
                Else
                    If xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所 Then
                        xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = ""
                    End If
                End If
            End If

            Dim is特別管理加減 As Boolean = False
            ' The same flag variable is reused to mean that the special-management checkbox or one
            ' of its radios triggered this pass.
            is緊急時加減 = Not (mCtl_chk特別管理加算 Is Nothing)
            If is緊急時加減 Then
                If .chk特別管理加算.Checked Then
                    If "" = xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                        xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所
                        ' Claiming ownership without a Ⅰ or Ⅱ choice records that a category is
                        ' still needed.
                        If .rdo特別管理加算Ⅰ.Checked OrElse Me.クライアントForm.rdo特別管理加算Ⅱ.Checked Then
                        Else
                            is特別管理加減 = True
                        End If
                    Else
                        If xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 <> xスケジュールデータ.dbFK_サービス事業所 Then
                            .chk特別管理加算.Checked = False
                        End If
                    End If
                Else
                    If xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所 Then
                        xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = ""
                    End If
                End If
            End If
            ' The category is cleared before being read back from the radios, so the record never
            ' keeps a stale value when the selection changes.
            If Me.クライアントForm.chk特別管理加算.Checked And Not ("" = Me.mData.スケジュールデータ.FK_事業所) Then
                xスケジュールデータ._p13看護系_特別管理加算_区分 = ""
                xスケジュールデータ._p13看護系_特別管理加算_区分 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Nothing, Me.クライアントForm.rdo特別管理加算Ⅰ, Me.クライアントForm.rdo特別管理加算Ⅱ)
            End If
            ' This check runs on every pass regardless of the triggering control, so the category
            ' message reappears until Ⅰ or Ⅱ is chosen.
            If Me.クライアントForm.chk特別管理加算.Checked Then
                If Me.クライアントForm.rdo特別管理加算Ⅰ.Checked OrElse Me.クライアントForm.rdo特別管理加算Ⅱ.Checked Then
                Else
                    is特別管理加減 = True
                End If
            End If

            Dim is退院1回目指導実施年月日消し As Boolean = False
            Dim is退院2回目指導実施年月日消し As Boolean = False

            ' Writing the discharge guidance into the record and immediately reloading it keeps
            ' the controls consistent with what was stored.
            If "" <> xスケジュールデータ.dbFK_サービス事業所 Then
                FromControls退院時共同指導加算(.chk退院時共同指導加算, .chk退院時共同指導加算_1回目, .date退院時共同指導加算1回目_指導日, .chk退院時共同指導加算_2回目, .date退院時共同指導加算2回目_指導日, Nothing, xスケジュールデータ)


                '「退院時共同指導加算」を算定しても「加算を算定できるサービス種別」に警告は表示されない（表示OKの為）
                '月ごとに１回(1ヶ月、2回）だけの運用あり　４月、５月 「1回目」、６月短期入所（不算定）→７月  入院  算定
                '無い場合は、「1回目」の月単位にも保存している
                ToControls退院時共同指導加算(.chk退院時共同指導加算, .chk退院時共同指導加算_1回目, .date退院時共同指導加算1回目_指導日, .chk退院時共同指導加算_2回目, .date退院時共同指導加算2回目_指導日, Nothing, xスケジュールデータ)
            End If
            ' A missing guidance date is flagged only for an occasion that is checked and owned by
            ' this service type and office.
            If .chk退院時共同指導加算.Enabled AndAlso .chk退院時共同指導加算.Checked Then
                If .chk退院時共同指導加算_1回目.Checked AndAlso _
                        xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類1 = xスケジュールデータ._pサービス種類 AndAlso _
                        xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 = xスケジュールデータ.dbFK_サービス事業所 Then
                    If FCLib.mAdo.isNullDate(.date退院時共同指導加算1回目_指導日._My日付) Then
                        is退院1回目指導実施年月日消し = True  '吹き出し再表示時更新できる残し方が必要なため
                    End If
                End If
                If .chk退院時共同指導加算_2回目.Checked AndAlso _
                        xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類2 = xスケジュールデータ._pサービス種類 AndAlso _
                        xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 = xスケジュールデータ.dbFK_サービス事業所 Then
                    If FCLib.mAdo.isNullDate(.date退院時共同指導加算2回目_指導日._My日付) Then
                        is退院2回目指導実施年月日消し = True
                    End If
                End If
            End If

            Dim isターミナルケア実施年月日消し As Boolean = False
            ' The checkbox's Visible is False whenever its hidden panel is, so outside 実績管理 or
            ' after terminal care is recorded this whole block is skipped.
            If .chkターミナルケア.Visible Then
                If .chkターミナルケア.Checked Then
                    ' Checking claims terminal care for this office; the date is stored only when
                    ' entered, otherwise the missing-date message is raised.
                    xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = xスケジュールデータ.dbFK_サービス事業所
                    If FCLib.mAdo.isNullDate(.date死亡日._My日付) Then
                        isターミナルケア実施年月日消し = True  '吹き出し再表示時更新できる残し方が必要なため
                    Else
                        xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_死亡日 = .date死亡日._My日付
                    End If
                Else
                    ' Unchecking releases the office and death date, and a filled date control is
                    ' blanked with Date.MinValue.
                    xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = ""
                    xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_死亡日 = Nothing
                    If FCLib.mAdo.isNullDate(.date死亡日._My日付) Then
                    Else
                        .date死亡日._My日付 = Date.MinValue
                    End If
                End If
            End If


            '初期加算の場合だけでも、ターミナルケア &退院時共同指導加算(http://www.facilities.gr.jp/faq/index.php?QUESTION_ID=2367)を入れた時に定期巡回、事業開始時加算等 算定時の警告を出す
            Dim is他サービス種別算定済み As Boolean = False
            ' For the three period-less types, other schedules of the same type and office are
            ' scanned: subtypes 1, 2, 3 or 6 count as normal schedules, 5 or 9 as period-less
            ' ones, and the warning stands only when period-less entries exist with no normal
            ' schedule.
            If "" <> xスケジュールデータ.dbFK_サービス事業所 Then
                If .radioサービス種別_特別指示減算.Checked OrElse .radioサービス種別_医療訪問看護減算日割.Checked OrElse .radioサービス種別_初期加算.Checked Then
                    '「訪問看護特別指示減算」「医療訪問看護減算日割」の月・日をそれと重なり「初期加算」で算定する場合、「訪問」「通所」「看護訪問(特定を含む）」「認知症」「宿泊（定回）」を算定している時は、警告（初期加算の重複算定をしている時だけ警告出す）
                    Dim is他サービス種別算定済み_通訪 As Boolean = False
                    ' The two reduction types start as already counted, so choosing
                    ' special-instruction reduction with no other schedule for the office raises
                    ' the "create the normal schedule first" message.
                    Dim is他サービス種別算定済み_初訪看宿 As Boolean = Me.クライアントForm.radioサービス種別_特別指示減算.Checked OrElse Me.クライアントForm.radioサービス種別_医療訪問看護減算日割.Checked
                    For Each xDBデータ As c月間DB_データ In Me.mData._月間スケジュール_リスト
                        If xスケジュールデータ._pサービス種類 = xDBデータ.Intサービス種類 AndAlso _
                            xスケジュールデータ.dbFK_サービス事業所 = xDBデータ.FK_サービス事業所 Then
                        Else
                            Continue For
                        End If

                        If xスケジュールデータ.db更新キー = xDBデータ.更新キー Then
                        Else
                            '1=通所 2=訪問 3＝宿泊 4=日割訪問 5=初期加算 6=看護訪問　7=看護訪問減算 9=医療訪問看護減算月単位
                            If FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 2 OrElse
                                FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 6 OrElse
                                FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 1 OrElse
                                FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 3 Then
                                is他サービス種別算定済み_通訪 = True  '通常のスケジュールは警告出さない
                            Else
                                If FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 5 OrElse
                                FCLib.fc.ToInt(xDBデータ.対象_7X_小規模多機能_サービス種別(), False) = 9 Then
                                    is他サービス種別算定済み_初訪看宿 = True
                                End If
                            End If
                        End If
                    Next
                    is他サービス種別算定済み = is他サービス種別算定済み_初訪看宿 AndAlso Not is他サービス種別算定済み_通訪
                End If
            End If

            Dim msg如何 = ""
            ' Initial addition skips the check on public expense starting mid-month against
            ' monthly services; for other types a failing check shows its message and skips
            ' recalculation.
            If Me.クライアントForm.radioサービス種別_初期加算.Checked Then
            Else
                If f_Check公費月途中と月額サービス(請求_利用者情報, Me.クライアントForm.radio給付単位_日割り.Checked, xスケジュールデータ._intサービス種類, "", False) Then
                Else
                    msg如何 = f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
                End If
            End If
            If msg如何 <> "" Then
                Me.s_setエラーステータス(msg如何)
            Else
                ' Recalculation runs first; each later s_setエラーステータス call overwrites the message,
                ' so the last applicable one (in this order, discharge first occasion before the
                ' service-type messages) is what the user sees.
                Me.クライアントForm_スケジュール再作成と単位数計算()

                If is特別管理加減 Then
                    s_setエラーステータス("特別管理加算のⅠかⅡを選択してください。")
                End If
                If isターミナルケア実施年月日消し Then
                    s_setエラーステータス("死亡日を設定してください。")
                End If
                If is退院2回目指導実施年月日消し Then
                    s_setエラーステータス("退院時共同指導加算(２回目)の指導実施年月日を指定してください。")
                End If
                If is退院1回目指導実施年月日消し Then
                    s_setエラーステータス("退院時共同指導加算(１回目)の指導実施年月日を指定してください。")
                End If

                ' An initial addition flagged by the scan gets no message here and also skips the
                ' three medical-visit messages in the Else branch.
                If is他サービス種別算定済み Then
                    If .radioサービス種別_特別指示減算.Checked Then
                        Me.s_setエラーステータス("「" & .radioサービス種別_特別指示減算.Text & "」をスケジュールする前に通常のスケジュールを作成してください。")
                    ElseIf .radioサービス種別_医療訪問看護減算日割.Checked Then
                        Me.s_setエラーステータス("「" & .radioサービス種別_医療訪問看護減算日割.Text & "」をスケジュールする前に通常のスケジュールを作成してください。")
                    End If
                Else
                    If is月単位算定済 Then
                        s_setエラーステータス("通常のスケジュールで" & .chk医療訪問看護減算.Text & "（月単位）を算定済みです。")
                    End If
                    If is月間の後で算定不可 Then
                        s_setエラーステータス(.radioサービス種別_医療訪問看護減算日割.Text & "を算定済みです。「" & .chk医療訪問看護減算.Text & "」を「なし」にしてください。")
                    End If
                    If is日割は先に作成する必要あり Then
                        s_setエラーステータス("「" & .radioサービス種別_医療訪問看護減算日割.Text & "」を算定する場合は、" & .chk医療訪問看護減算.Text & "を「なし」にしてください。")
                    End If
                End If
            End If
        End With

        _EnableControlEvent()
        Return True
    End Function



    ''' <summary>
    ''' After an office is picked from the list, the calendar invalid days are recomputed for that
    ''' office.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Me.s_Setカレンダー無効日_小規模多機能系_事業所()
    End Sub

    ''' <summary>
    ''' Shows the message, clears the unit count and title so no stale code is displayed, and
    ''' disables OK.
    ''' </summary>
    Private Sub s_setエラーステータス(iMsg As String)
        With クライアントForm
            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""
            .picタイトル.Refresh()
            .btnOK.Enabled = False
        End With
    End Sub


    ''' <summary>
    ''' Records the chosen office, caches its default values for the billing month, and, outside
    ''' initial display, applies them to the controls and the month-unit ownership fields.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim xスケジュールデータ As c月間スケジュール77_複合型サービス = CType(mData.スケジュールデータ, c月間スケジュール77_複合型サービス)
        Dim xcash利用者 As cCashRiyosya
        Dim x複合或は小規模多機能の保険証情報 As c介護保険_77複合型サービス
        Dim xCash保険証 As cCashHokensyo

        Dim iis初選択か As Boolean = ("" = Me.m選択済み_FK_事業所)
        ' Stored before anything else because s_set看護系加算のデフォルト設定 and s_set過少や事業開始時加算のデフォルト設定 both
        ' look up data by this key.
        Me.m選択済み_FK_事業所 = jjV2.PK_サービス事業者

        xスケジュールデータ.FK_事業所 = jjV2.PK_サービス事業者

        ' The defaults are fetched per service type for the billing year-month, so the same office
        ' can give different defaults in different months.
        Dim i西暦YM As Integer = FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        Me.m市町村独自加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_市町村独自加算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.m緊急時訪問看護加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_緊急時加算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.m特別管理体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_特別管理加算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.m総合マネジメント加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.m看護体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.m看護体制減算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.m訪問体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(xスケジュールデータ.intサービス種類, i西暦YM)
        Me.mサテライト体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(xスケジュールデータ.intサービス種類, i西暦YM)

        ' During 初期表示処理 only the defaults are cached; the loaded control values must not be
        ' replaced.
        If Me.mIsScreen2Dataの処理中 Then
        Else

            With クライアントForm

                ' A default of 2 gives combo index 1, while 0 or an unreadable value gives index
                ' 0.
                Dim intデフォルト As Integer = FCLib.fc.ToInt(Me.m市町村独自加算_デフォルト値, False)
                If 0 < intデフォルト Then
                    intデフォルト -= 1
                End If
                .cmb市町村独自加算.SelectedIndex = intデフォルト
            End With

            x複合或は小規模多機能の保険証情報 = xスケジュールデータ._s介護保険情報_77複合型サービス
            xcash利用者 = mCashManager.Get利用者情報(請求_利用者情報.FK_利用者)
            xCash保険証 = xcash利用者.GetHokensyoInf(請求_利用者情報.請求年月_月初, False, "")

            ' The record's office, day-split range and business start date are left untouched when
            ' the combined-service license is present and the insurance card check returns False.
            If fc_.Is複合型サービス版_認証済み AndAlso Not xCash保険証.Is小規模多機能系_他社分も自社給付管理(c請求_利用者情報.Is月途中_小規模_小規模(請求_利用者情報.FK_利用者, 請求_利用者情報.請求年月_月初)) Then
            Else
                x複合或は小規模多機能の保険証情報.dbFK_サービス事業所 = jjV2.PK_サービス事業者

                ' Only when no day-split start is chosen, the range is taken from a type 77
                ' schedule of this office: with no start date the first such schedule wins,
                ' otherwise the one whose range contains the start day, so day 12 picks 11 to 20
                ' over 1 to 10.
                If Me.クライアントForm.cmb日割_開始日.SelectedIndex <= 0 Then
                    For Each xDBデータ As c月間DB_データ In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
                        If 0 = FCLib.mAdo.Null2Int(xDBデータ.対象_XX_日割開始日) Then
                            Continue For
                        End If
                        If 77 = xDBデータ.Intサービス種類 Then
                            If x複合或は小規模多機能の保険証情報.dbFK_サービス事業所 = xDBデータ.FK_サービス事業所 Then
                                If FCLib.mAdo.isNullDate(x複合或は小規模多機能の保険証情報.dbサービス開始日時) Then
                                    '週間で未入力の時は、先頭の日割設定を優先しとく？→最後に日割り日付を入力した場合は、その事業所が選択され開始日付入力の日割り設定が優先されるべきと判断
                                    Me.クライアントForm.cmb日割_開始日.SelectedIndex = xDBデータ.対象_XX_日割開始日
                                    Me.クライアントForm.cmb日割_終了日.SelectedIndex = xDBデータ.対象_XX_日割終了日
                                    Exit For
                                Else
                                    Dim i開始日付 As Integer = FCLib.fc.d日付関係.日付D_Int(x複合或は小規模多機能の保険証情報.dbサービス開始日時)
                                    If (xDBデータ.対象_XX_日割開始日 <= i開始日付) AndAlso (i開始日付 <= xDBデータ.対象_XX_日割終了日) Then
                                        Me.クライアントForm.cmb日割_開始日.SelectedIndex = xDBデータ.対象_XX_日割開始日
                                        Me.クライアントForm.cmb日割_終了日.SelectedIndex = xDBデータ.対象_XX_日割終了日
                                        Exit For
                                    End If
                                End If

                            End If
                        End If

                    Next
                End If
                x複合或は小規模多機能の保険証情報.db事業開始日 = jjV2.f_Get事象優先_事業所体制_小規模多機能_事業開始日(Me.mData.スケジュールデータ.intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))

            End If

            '緊急時訪問看護加算
            Me.m特別管理加算区分_設定済み値 = x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_区分
            Me._DisableControlEvent()
            If Me.クライアントForm.chk緊急時訪問加算.Checked Then
                ' With other schedules outside the same time slot, a checked box is cleared when
                ' another office owns the month; with none, this office takes ownership.
                If c吹き出し_月間_13_訪問看護.f_Is同一時間帯以外のスケジュールあり(Me.データ_週間or月間, mData.スケジュールデータ, 請求_利用者情報.DB週間プラン_リスト, 請求_利用者情報._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
                    If jjV2.PK_サービス事業者 <> x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                        Me.クライアントForm.chk緊急時訪問加算.Checked = False
                    End If
                Else
                    x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
                End If
            Else
                ' An unchecked box is re-checked when this office already owns the month's
                ' emergency addition.
                If jjV2.PK_サービス事業者 = x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                    Me.クライアントForm.chk緊急時訪問加算.Checked = True
                End If
            End If

            If Me.クライアントForm.chk特別管理加算.Checked Then
                If c吹き出し_月間_13_訪問看護.f_Is同一時間帯以外のスケジュールあり(Me.データ_週間or月間, mData.スケジュールデータ, 請求_利用者情報.DB週間プラン_リスト, 請求_利用者情報._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
                    If jjV2.PK_サービス事業者 <> x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                        Me.クライアントForm.chk特別管理加算.Checked = False '同月内で複数の事業所から「特別管理加算」を算定することはできない。
                        Me.クライアントForm.rdo特別管理加算Ⅰ.Checked = False
                        Me.クライアントForm.rdo特別管理加算Ⅱ.Checked = False
                    End If
                Else
                    x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
                End If
            Else
                If jjV2.PK_サービス事業者 = x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                    ' Re-checking requires a stored category of at least 2, so an owner with no
                    ' category stays unchecked.
                    If 2 <= FCLib.fc.ToInt(x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_区分, False) Then
                        Me.クライアントForm.chk特別管理加算.Checked = True
                    End If
                End If
            End If

            'ターミナルケア
            If 2 > FCLib.fc.ToInt(jjV2.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(xスケジュールデータ.intサービス種類, i西暦YM), False) Then
                Me.クライアントForm.chkターミナルケア.Checked = False
                Me.クライアントForm.date死亡日._My日付 = Nothing
            End If



            ' The office default overrides the ownership adjustments above; the following block
            ' then claims or releases the month to match the final checkbox state.
            If 2 <> FCLib.fc.ToInt(Me.m緊急時訪問看護加算_デフォルト値, False) Then
                Me.クライアントForm.chk緊急時訪問加算.Checked = False
            End If
            If Me.クライアントForm.chk緊急時訪問加算.Checked AndAlso _
                ("" = x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 _
                OrElse jjV2.PK_サービス事業者 = x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所) Then
                x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
            Else
                If jjV2.PK_サービス事業者 = x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                    x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = ""
                End If
            End If
            ' Events are re-enabled here, so the special-management adjustments below run with
            ' events on, unlike the emergency ones above.
            Me._EnableControlEvent()


            If 2 > FCLib.fc.ToInt(Me.m特別管理体制_デフォルト値, False) Then
                Me.クライアントForm.chk特別管理加算.Checked = False

                x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_区分 = ""
            End If
            If Me.クライアントForm.chk特別管理加算.Checked AndAlso _
                ("" = x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 _
                OrElse jjV2.PK_サービス事業者 = x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所) Then
                x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
            Else
                If jjV2.PK_サービス事業者 = x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                    x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = ""

                    x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_区分 = ""
                End If
            End If

            ' These run after the office-default adjustments, so existing month-unit data for the
            ' same office overrides the checkbox states just set.
            Me.s_set看護系加算のデフォルト設定()
            Me.s_set退院時共同指導加算_デフォルト値()


            Me.s_set過少や事業開始時加算のデフォルト設定()
            Me._DisableControlEvent()
            ' One-month billing takes the monthly reduction flag; day-split takes the first stored
            ' slot whose range equals the chosen days, for example start 1 end 15 matching slot 1,
            ' and falls back to "1.なし".
            If Me.クライアントForm.radio給付単位_１ヶ月.Checked Then
                cVal.ToCheckBox_あり(Me.クライアントForm.chk医療訪問看護減算, cVal.To_1なし_or_2あり(Isあり(Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_医療訪問看護減算)))
            ElseIf Me.クライアントForm.radio給付単位_日割り.Checked Then
                Dim i開始日 As Integer = Me.クライアントForm.cmb日割_開始日.SelectedIndex
                Dim i終了日 As Integer = Me.クライアントForm.cmb日割_終了日.SelectedIndex
                ' With either day unset (index 0) the checkbox is left as it is.
                If (1 <= i開始日) AndAlso (1 <= i終了日) Then
                    Dim s保険証_医療訪問看護 As String = "1.なし"
                    If 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割1_開始日 = i開始日 AndAlso 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割1_終了日 = i終了日 Then
                        s保険証_医療訪問看護 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_医療訪問看護減算_日割1
                    ElseIf 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割2_開始日 = i開始日 AndAlso 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割2_終了日 = i終了日 Then
                        s保険証_医療訪問看護 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_医療訪問看護減算_日割2
                    ElseIf 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割3_開始日 = i開始日 AndAlso 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割3_終了日 = i終了日 Then
                        s保険証_医療訪問看護 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_77_医療訪問看護減算_日割3
                    End If
                    ToCheckBox_あり(クライアントForm.chk医療訪問看護減算, Isあり(s保険証_医療訪問看護))
                End If
            End If
            Me._EnableControlEvent()
        End If
    End Sub
    ''' <summary>
    ''' Each switch raises CheckedChanged on both buttons; acting only on the newly checked one runs
    ''' screen-to-data once per switch.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)

        With CType(sender, RadioButton)
            If .Checked = False Then Exit Sub
            If IsScreen2Dataの処理中 Then
                Exit Sub
            End If

            Me.InvokeScreen2Data() '提供期間コンボボックスデータソースセットによるControlのデータソースのchengedイベントで、ScreenへのデータがCALLされるため.....
            m事業所リスト.RefreshJigyosyoList()
        End With

    End Sub

    ''' <summary>
    ''' Validates the change against the one-office rules and the office defaults, records which
    ''' addition group the sender belongs to, runs one screen-to-data pass, then clears those
    ''' markers.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)

        If Not IsScreen2Dataの処理中 Then

            ' Cleared first so only the sender's group is marked for the coming InvokeScreen2Data
            ' pass.
            Me.mCtl_chk緊急時加算 = Nothing
            Me.mCtl_chk特別管理加算 = Nothing
            Me.mCtl_chk退院時共同 = Nothing
            Me.mCtl_chkターミナル = Nothing
            Dim xJigyosyo As cCashJigyosyo
            Dim x既存データ As c月間スケジュール77_複合型サービス = CType(mData.スケジュールデータ, c月間スケジュール77_複合型サービス)

            Dim xスケジュールデータ As c介護保険_77複合型サービス = x既存データ._s介護保険情報_77複合型サービス
            Dim xCheckBox As CheckBox
            With クライアントForm
                If TypeOf sender Is CheckBox Then
                    xCheckBox = CType(sender, CheckBox)
                    With x既存データ
                        ' Another office already owning the month's emergency addition is named in
                        ' a message and the box is unchecked; Exit Sub then skips both the refresh
                        ' and the final radio enable update.
                        If xCheckBox.Equals(クライアントForm.chk緊急時訪問加算) AndAlso クライアントForm.chk緊急時訪問加算.Checked Then
                            If "" <> xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 AndAlso xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 <> .FK_事業所 Then
                                xJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(xスケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所)
                                MsgBox("緊急時訪問加算は、同一月内で１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & xJigyosyo.GetKobetuMeisyo(FCLib.fc.ToInt(.サービス種類, False)) & "】)")
                                Me.クライアントForm.chk緊急時訪問加算.Checked = False
                                Exit Sub
                            End If
                        End If
                        ' Mid on an empty default yields "", which also differs from "2", so the
                        ' notice shows whenever no matching default exists and an office is set.
                        If xCheckBox.Equals(クライアントForm.chk緊急時訪問加算) AndAlso クライアントForm.chk緊急時訪問加算.Checked AndAlso "2" <> Mid(m緊急時訪問看護加算_デフォルト値, 1, 1) Then
                            If Me.mData.スケジュールデータ.FK_事業所 <> "" Then Me.ShowMsg("事業所情報の「緊急時訪問看護加算(" & m緊急時訪問看護加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                        If xCheckBox.Equals(クライアントForm.chk緊急時訪問加算) Then Me.mCtl_chk緊急時加算 = xCheckBox
                    End With
                    With x既存データ
                        If xCheckBox.Equals(クライアントForm.chk特別管理加算) Then
                            If クライアントForm.chk特別管理加算.Checked Then
                                If "" <> xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 AndAlso xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 <> .FK_事業所 Then
                                    xJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所)
                                    MsgBox("特別管理加算は、同一月内で１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & xJigyosyo.GetKobetuMeisyo(FCLib.fc.ToInt(.サービス種類, False)) & "】)")
                                    Me.クライアントForm.chk特別管理加算.Checked = False
                                    Exit Sub
                                End If
                                ' A default of 1 still allows the category radios but warns;
                                ' otherwise the radios are enabled and, for the owning office, the
                                ' remembered category is restored.
                                If 1 = FCLib.fc.ToInt(m特別管理体制_デフォルト値, False) Then
                                    If Me.mData.スケジュールデータ.FK_事業所 <> "" Then Me.ShowMsg("事業所情報の「特別管理体制(" & m特別管理体制_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                                    クライアントForm.rdo特別管理加算Ⅰ.Enabled = True
                                    クライアントForm.rdo特別管理加算Ⅱ.Enabled = True
                                Else
                                    クライアントForm.rdo特別管理加算Ⅰ.Enabled = True
                                    クライアントForm.rdo特別管理加算Ⅱ.Enabled = True
                                    If "" <> xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 AndAlso xスケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = .FK_事業所 Then
                                        If 2 = FCLib.fc.ToInt(m特別管理加算区分_設定済み値, False) Then
                                            クライアントForm.rdo特別管理加算Ⅰ.Checked = True
                                        ElseIf 3 = FCLib.fc.ToInt(m特別管理加算区分_設定済み値, False) Then
                                            クライアントForm.rdo特別管理加算Ⅱ.Checked = True
                                        End If
                                    End If
                                End If
                            Else
                                クライアントForm.rdo特別管理加算Ⅰ.Checked = False
                                クライアントForm.rdo特別管理加算Ⅰ.Enabled = False
                                クライアントForm.rdo特別管理加算Ⅱ.Checked = False
                                クライアントForm.rdo特別管理加算Ⅱ.Enabled = False
                            End If
                        End If
                        If xCheckBox.Equals(クライアントForm.chk特別管理加算) Then Me.mCtl_chk特別管理加算 = xCheckBox
                    End With

                    With x既存データ
                        If xCheckBox.Equals(クライアントForm.chk退院時共同指導加算) Then Me.mCtl_chk退院時共同 = xCheckBox
                    End With

                    With x既存データ
                        If xCheckBox.Equals(クライアントForm.chkターミナルケア) AndAlso クライアントForm.chkターミナルケア.Checked Then
                            If "" <> xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 AndAlso xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 <> .FK_事業所 Then
                                xJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(xスケジュールデータ._p13看護系_ターミナルケア加算_月単位情報_FK_事業所)
                                MsgBox("ターミナルケア加算は、１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & xJigyosyo.GetKobetuMeisyo(FCLib.fc.ToInt(.サービス種類, False)) & "】)")
                                クライアントForm.chkターミナルケア.Checked = False
                                Exit Sub
                            End If
                        End If
                        If xCheckBox.Equals(クライアントForm.chkターミナルケア) Then Me.mCtl_chkターミナル = xCheckBox
                    End With
                End If


                If TypeOf sender Is RadioButton Then
                    ' The Ⅰ/Ⅱ radios count as the special-management control, so choosing a
                    ' category also syncs ownership in the coming pass.
                    If (CType(sender, RadioButton)).Equals(.rdo特別管理加算Ⅰ) OrElse _
                    (CType(sender, RadioButton)).Equals(.rdo特別管理加算Ⅱ) Then
                        Me.mCtl_chk特別管理加算 = CType(sender, RadioButton)
                    End If
                End If
                If TypeOf sender Is RadioButton AndAlso (TryCast(sender, RadioButton)).Checked Then
                    ' RadioButton1 is dementia addition Ⅱ; each day's care-level string is
                    ' compared with the single value 要介護２, and with no match a Yes/No prompt
                    ' defaulting to No reverts to none with events off.
                    If (CType(sender, RadioButton)).Equals(.RadioButton1) Then
                        Dim chk要介護２以上あり As Boolean = False
                        For i As Integer = 1 To 31
                            If "要介護２" = Me.m要介護度リスト(i) Then
                                chk要介護２以上あり = True

                                Exit For
                            End If
                        Next
                        If chk要介護２以上あり Then
                        Else
                            If MsgBox("認知症加算Ⅱは「要介護２」で算定可能です。" & vbCr & vbCr & _
                                      "算定しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                                Me._DisableControlEvent()
                                .RadioButton7.Checked = True
                                Me._EnableControlEvent()
                            End If
                        End If
                    End If
                End If

                If TypeOf sender Is CheckBox AndAlso (TryCast(sender, CheckBox)).Checked Then
                    If sender.Equals(.chk事業開始加算) Then
                        With x既存データ
                            ' Twelve months after the opening month: an office opened in month 4
                            ' warns from month 4 of the next year; the computation runs before the
                            ' null check, but its result is only used for a non-null opening date.
                            Dim idate事業開始日12月 As System.DateTime = FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.月初(xスケジュールデータ.db事業開始日), 12)
                            If FCLib.mAdo.isNullDate(xスケジュールデータ.db事業開始日) Then
                            Else
                                If FCLib.fc.d日付関係.西暦YM_Int(idate事業開始日12月) <= FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) Then
                                    If MsgBox("事業開始日から12ヶ月以上経過しています。" & _
                                              " - 事業開始日：" & FCLib.fc.d日付関係.和暦YMD(xスケジュールデータ.db事業開始日, False) & _
                                              vbCr & vbCr & _
                                              "算定しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                                        Me._DisableControlEvent()
                                        CType(sender, CheckBox).Checked = False
                                        Me._EnableControlEvent()

                                    End If
                                End If
                            End If
                        End With

                    Else
                        ' For these four checkboxes a notice appears only when the office default
                        ' is non-empty and counted as なし.
                        If sender.Equals(.chk総合マネジメント加算) Then

                            If "" <> m総合マネジメント加算_デフォルト値 AndAlso _
                            cVal.Isなし(m総合マネジメント加算_デフォルト値) Then
                                Me.ShowMsg("事業所情報の「" & .chk総合マネジメント加算.Text & _
                                           "(" & m総合マネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                            End If
                        ElseIf sender.Equals(.chk訪問看護体制減算) Then

                            If "" <> m看護体制減算_デフォルト値 AndAlso _
                            cVal.Isなし(m看護体制減算_デフォルト値) Then
                                Me.ShowMsg("事業所情報の「" & .chk訪問看護体制減算.Text & _
                                           "(" & m看護体制減算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                            End If
                        ElseIf sender.Equals(.chk訪問体制強化加算) Then

                            If "" <> m訪問体制強化加算_デフォルト値 AndAlso _
                            cVal.Isなし(m訪問体制強化加算_デフォルト値) Then
                                Me.ShowMsg("事業所情報の「" & .chk訪問体制強化加算.Text & _
                                           "(" & m訪問体制強化加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                            End If
                        ElseIf sender.Equals(.chkサテライト未整備) Then

                            If "" <> mサテライト体制_デフォルト値 AndAlso _
                        cVal.Isなし(mサテライト体制_デフォルト値) Then
                                Me.ShowMsg("事業所情報の「" & .chkサテライト未整備.Text & _
                                           "(" & mサテライト体制_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                            End If
                        End If
                    End If
                End If

                If sender.Equals(.radio看護体制強化加算_Ⅰ) AndAlso .radio看護体制強化加算_Ⅰ.Checked Then
                    If "3" <> Mid(m看護体制強化加算_デフォルト値, 1, 1) Then
                        If Me.mData.スケジュールデータ.FK_事業所 <> "" Then Me.ShowMsg("事業所情報の「看護体制強化加算(月単位)(" & m看護体制強化加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
                If sender.Equals(.radio看護体制強化加算_Ⅱ) AndAlso .radio看護体制強化加算_Ⅱ.Checked Then
                    If "2" <> Mid(m看護体制強化加算_デフォルト値, 1, 1) Then
                        If Me.mData.スケジュールデータ.FK_事業所 <> "" Then Me.ShowMsg("事業所情報の「看護体制強化加算(月単位)(" & m看護体制強化加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
                ' SelectedIndex + 1 is compared with the numeric default, the inverse of the
                ' minus-one mapping used on office selection.
                If sender.Equals(.cmb市町村独自加算) AndAlso (.cmb市町村独自加算.SelectedIndex + 1) <> FCLib.fc.ToInt(m市町村独自加算_デフォルト値, False) Then
                    If Me.mData.スケジュールデータ.FK_事業所 <> "" Then Me.ShowMsg("事業所情報の「市町村独自加算(" & m市町村独自加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End With

            ' The markers set above steer exactly this refresh and are cleared right after it.
            Me.InvokeScreen2Data()

            Me.mCtl_chk緊急時加算 = Nothing
            Me.mCtl_chk特別管理加算 = Nothing
            Me.mCtl_chk退院時共同 = Nothing
            Me.mCtl_chkターミナル = Nothing
            ' Edits to either guidance date or the death date do not refresh the office list;
            ' every other change does.
            If sender.Equals(クライアントForm.date退院時共同指導加算1回目_指導日) OrElse sender.Equals(クライアントForm.date死亡日) Then
            ElseIf sender.Equals(クライアントForm.date退院時共同指導加算2回目_指導日) Then
            Else
                m事業所リスト.RefreshJigyosyoList()
            End If
        End If
        ' Runs even during processing, keeping the Ⅰ/Ⅱ radios enabled exactly while the
        ' special-management box is checked.
        Me.s_setコントロール有効_無効()
    End Sub
    ''' <summary>
    ''' Only the two billing-unit radios go to クライアントForm_RadioButton_Changed; every other control
    ''' listed here goes to クライアントForm_Value_Changed.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radioサービス種別_通所サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_訪問介護サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_宿泊サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_訪問看護サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_初期加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.time開始時間.TextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.time終了時間.TextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk過少サービスに対する減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.RadioButton7.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.RadioButton6.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.RadioButton1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk事業開始加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb市町村独自加算.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_特別指示減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_医療訪問看護減算日割.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk医療訪問看護減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk緊急時訪問加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk特別管理加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdo特別管理加算Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdo特別管理加算Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chkターミナルケア.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date死亡日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk退院時共同指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk退院時共同指導加算_1回目.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date退院時共同指導加算1回目_指導日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk退院時共同指導加算_2回目.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date退院時共同指導加算2回目_指導日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk総合マネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio看護体制強化加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio看護体制強化加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio看護体制強化加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk訪問看護体制減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chkサテライト未整備.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk訪問体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk栄養スクリーニング加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
    End Sub

    ''' <summary>
    ''' The base handler always runs; the screen-to-data refresh is skipped while the base
    ''' processing flag is set.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If IsScreen2Dataの処理中 Then
            Exit Sub
        End If
        Me.InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' As with the time fields, the base calendar handling runs first and the refresh only outside
    ''' processing.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList As Boolean())
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If IsScreen2Dataの処理中 Then Exit Sub

        Me.InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Monthly schedules only: each guidance occasion with a positive service type and an office is
    ''' checked, and its date is loaded unless the user is typing in that date box.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_デフォルト値()
        Dim xスケジュールデータ As c介護保険_77複合型サービス = CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス)
        With クライアントForm
            If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            Else
                Me._DisableControlEvent()
                If 0 < xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類1 AndAlso _
                                                "" <> xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 Then

                    .chk退院時共同指導加算_1回目.Checked = True
                    If .date退院時共同指導加算1回目_指導日.TextBox1.Focused Then
                    Else
                        .date退院時共同指導加算1回目_指導日._My日付 = xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_指導日1
                    End If
                End If
                If 0 < xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類2 AndAlso _
                                    "" <> xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 Then

                    .chk退院時共同指導加算_2回目.Checked = True
                    If .date退院時共同指導加算2回目_指導日.TextBox1.Focused Then
                    Else
                        .date退院時共同指導加算2回目_指導日._My日付 = xスケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_指導日2
                    End If
                End If

                ' The parent checkbox follows the occasions, but is never unchecked here.
                If .chk退院時共同指導加算_1回目.Checked OrElse .chk退院時共同指導加算_2回目.Checked Then
                    .chk退院時共同指導加算.Checked = True
                End If
                Me._EnableControlEvent()
            End If
        End With

        ' The tooltip is rebuilt even for weekly schedules.
        s_set退院時共同指導加算_ツールチップ()
    End Sub
    ''' <summary>
    ''' Builds a two-line tooltip, one line per guidance occasion, showing "- 指定なし -" or an
    ''' own/other office mark, the office name and the numbered service-type name.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_ツールチップ()
        Dim xスケジュールデータ As c月間スケジュール77_複合型サービス = CType(mData.スケジュールデータ, c月間スケジュール77_複合型サービス)
        Dim x複合或は小規模多機能の保険証情報 As c介護保険_77複合型サービス = xスケジュールデータ._s介護保険情報_77複合型サービス

        Dim iサービス種類 As Integer
        Dim iFK_事業所 As String

        With クライアントForm
            '退院時共同指導加算
            Dim i退院時共同指導加算メッセージ As String = ""

            iサービス種類 = x複合或は小規模多機能の保険証情報._p13看護系_退院時共同指導加算_月単位情報_サービス種類1
            iFK_事業所 = x複合或は小規模多機能の保険証情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1
            i退院時共同指導加算メッセージ += "《１回目》"
            If "" = iFK_事業所 Then
                i退院時共同指導加算メッセージ += "- 指定なし -"
            Else
                ' The occasion counts as own when its office equals the licensed own office for
                ' that service type.
                i退院時共同指導加算メッセージ += CStr(IIf(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類) = iFK_事業所, "●自社●", "○他社○"))
                i退院時共同指導加算メッセージ += " " & mCashManager.Get_サービス事業所情報_PK_Key(iFK_事業所).GetKobetuMeisyo(iサービス種類)
                i退院時共同指導加算メッセージ += " 【" & c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】"
            End If
            i退院時共同指導加算メッセージ += vbCrLf

            iサービス種類 = x複合或は小規模多機能の保険証情報._p13看護系_退院時共同指導加算_月単位情報_サービス種類2
            iFK_事業所 = x複合或は小規模多機能の保険証情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2
            i退院時共同指導加算メッセージ += "《２回目》"
            If "" = iFK_事業所 Then
                i退院時共同指導加算メッセージ += "- 指定なし -"
            Else
                i退院時共同指導加算メッセージ += CStr(IIf(mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類) = iFK_事業所, "●自社●", "○他社○"))
                i退院時共同指導加算メッセージ += " " & mCashManager.Get_サービス事業所情報_PK_Key(iFK_事業所).GetKobetuMeisyo(iサービス種類)
                i退院時共同指導加算メッセージ += " 【" & c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】"
            End If
            .ToolTip1.SetToolTip(.chk退院時共同指導加算, i退院時共同指導加算メッセージ)

        End With
    End Sub

    ''' <summary>
    ''' Loads the discharge, special-management, emergency and terminal-care controls from the
    ''' month-unit information, but only when a monthly schedule of the same service type and
    ''' selected office exists; otherwise nothing changes.
    ''' </summary>
    Private Sub s_set看護系加算のデフォルト設定()

        '同じ事業所の月単位情報とサービス内容、その他の情報
        Dim x月単位情報 As c請求_月単位情報 = 請求_利用者情報._p予定または実績_月単位情報DBデータ
        Dim x月間DBデータ_リスト As List(Of c月間DB_データ) = 請求_利用者情報._p予定または実績_月間DBデータ_リスト

        Dim x月間DB_対象データ As c月間DB_データ = Nothing

        For Each x月間DB As c月間DB_データ In x月間DBデータ_リスト
            If mData.スケジュールデータ.intサービス種類 = x月間DB.Intサービス種類 AndAlso Me.m選択済み_FK_事業所 = x月間DB.FK_サービス事業所 Then
                x月間DB_対象データ = x月間DB
                Exit For
            End If
        Next
        If (x月間DB_対象データ Is Nothing) Then
            Exit Sub
        End If

        '現スケジュールの保険証情報
        Dim x複合或は小規模多機能の保険証情報 As c介護保険_77複合型サービス = CType(mData.介護保険情報_スケジュールデータ, c介護保険_77複合型サービス)


        '月単位情報は事業所ごとの項目です。上記で月単位情報の同一事業所と、スケジュール再作成事業所が同一であること担保できています。
        '故に事業所ごとの情報である月単位情報をそのまま使っても大丈夫です。
        Me._DisableControlEvent()

        Me.クライアントForm.chk退院時共同指導加算.Checked = x月単位情報._pIs退院時共同指導加算を算定中
        Me.クライアントForm.chk退院時共同指導加算_1回目.Checked = Not ("" = x月単位情報._p退院時共同指導加算_FK_事業所_1回目)
        Me.クライアントForm.date退院時共同指導加算1回目_指導日._My日付 = x月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_1回目

        Me.クライアントForm.chk退院時共同指導加算_2回目.Checked = Not ("" = x月単位情報._p退院時共同指導加算_FK_事業所_2回目)
        Me.クライアントForm.date退院時共同指導加算2回目_指導日._My日付 = x月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_2回目

        ' The month-unit value may hold more than one office key: InStr finds this office anywhere
        ' in it, while terminal care below requires an exact match.
        Me.クライアントForm.chk特別管理加算.Checked = ("" <> x月単位情報.対象_77_特別管理 AndAlso 0 < InStr(x月単位情報.対象_77_特別管理, x月間DB_対象データ.FK_サービス事業所))
        ' Category 2 maps to Ⅰ and 3 to Ⅱ, the same encoding used throughout this class.
        Me.クライアントForm.rdo特別管理加算Ⅰ.Checked = (2 = FCLib.fc.ToInt(x月単位情報.対象_77_特別管理加算区分, False))
        Me.クライアントForm.rdo特別管理加算Ⅱ.Checked = (3 = FCLib.fc.ToInt(x月単位情報.対象_77_特別管理加算区分, False))

        ' Ownership and category are copied into the record only when the month-unit data marks
        ' this office.
        If Me.クライアントForm.chk特別管理加算.Checked Then
            x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = x月間DB_対象データ.FK_サービス事業所
            x複合或は小規模多機能の保険証情報._p13看護系_特別管理加算_区分 = x月単位情報.対象_77_特別管理加算区分
        End If

        Me.クライアントForm.chk緊急時訪問加算.Checked = ("" <> x月単位情報.対象_77_緊急時訪問 AndAlso 0 < InStr(x月単位情報.対象_77_緊急時訪問, x月間DB_対象データ.FK_サービス事業所))


        If Me.クライアントForm.chk緊急時訪問加算.Checked Then
            x複合或は小規模多機能の保険証情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = x月間DB_対象データ.FK_サービス事業所
        End If

        Me.クライアントForm.chkターミナルケア.Checked = ("" <> x月単位情報.対象_77_ターミナル AndAlso x月単位情報.対象_77_ターミナル = m選択済み_FK_事業所)

        If Me.クライアントForm.chkターミナルケア.Checked Then
            Me.クライアントForm.date死亡日._My日付 = x月単位情報.ターミナルケア_摘要_死亡日
        Else
            Me.クライアントForm.date死亡日._My日付 = Nothing
        End If

        Me._EnableControlEvent()
    End Sub

    ''' <summary>
    ''' Kept separate so it can run after every change event, including those ignored during
    ''' processing.
    ''' </summary>
    Private Sub s_setコントロール有効_無効()

        With クライアントForm
            .rdo特別管理加算Ⅰ.Enabled = .chk特別管理加算.Checked
            .rdo特別管理加算Ⅱ.Enabled = .chk特別管理加算.Checked

        End With
    End Sub

    ''' <summary>
    ''' 画面項目：小規模多機能系_ 過少サービスに対する減算 のデフォルト値
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property 画面_小規模多機能系_過少サービスに対する減算 As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk過少サービスに対する減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_総合マネジメント体制強化加算 As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk総合マネジメント加算
        End Get
    End Property

    ''' <summary>
    ''' Dementia addition radios map as RadioButton7 none, RadioButton6 Ⅰ and RadioButton1 Ⅱ; the
    ''' change handler relies on RadioButton1 being Ⅱ.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_小規模多機能系_認知症加算_なし As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton7
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_小規模多機能系_認知症加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton6
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_小規模多機能系_認知症加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_小規模多機能系_市町村独自加算 As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb市町村独自加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_事業開始加算 As CheckBox
        Get
            Return Me.クライアントForm.chk事業開始加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算_なし As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio看護体制強化加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio看護体制強化加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio看護体制強化加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_訪問看護体制減算 As CheckBox
        Get
            Return Me.クライアントForm.chk訪問看護体制減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_訪問体制強化加算 As CheckBox
        Get
            Return Me.クライアントForm.chk訪問体制強化加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_サテライト体制未整備減算 As CheckBox
        Get
            Return Me.クライアントForm.chkサテライト未整備
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_栄養スクリーニング加算 As CheckBox
        Get
            Return Me.クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property
    ''' <summary>
    ''' Delegates to the base helper with the selected office, so it must run after m選択済み_FK_事業所 is
    ''' set.
    ''' </summary>
    Private Sub s_set過少や事業開始時加算のデフォルト設定()
        s_Set小規模多機能系_加減算値(mData, Me.m選択済み_FK_事業所)

    End Sub

End Class
