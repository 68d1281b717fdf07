' Backs the edit balloon for one day-service (A5) schedule entry in the monthly or weekly plan. It
' binds a dedicated form to the shared balloon base class and copies values both ways between the
' form and the schedule object held in mData. The constructor builds the form, attaches handlers,
' loads record data and per-day care levels. クライアントForm_Myプログラム開始 then calls 初期表示処理, which fills
' the controls, clears mIsScreen2Dataの処理中 and runs InvokeScreen2Data once. After that, control
' events route through InvokeScreen2Data, which writes the screen back, validates it and rebuilds
' the schedule with its units, while the same flag stops nested or premature write-backs.
Imports FCLib

''' <summary>
''' Concrete balloon screen for the A5 service type; the base class reaches this form's controls
''' only through the 画面_ property overrides below.
''' </summary>
Public Class c吹き出し_月間_A5_通所型サービス
    Inherits c吹き出し_画面_共通
#Region "Var"
    ''' <summary>
    ''' Holds the schedule being edited (always cast to c月間スケジュールA5_通所型サービス here) and the user's
    ''' billing info; InvokeScreen2Data may replace its スケジュールデータ with a rebuilt object.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Created in the constructor and also published as Run.クライアントForm, so other code reaches this
    ''' same instance.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_A5_通所型サービス '各クラスで必須
    ''' <summary>
    ''' Indexed by day of month 1 to 31 (index 0 unused); Createサービス種類別スケジュール picks the care level
    ''' for the start day from here.
    ''' </summary>
    Dim m要介護度リスト(31) As String '介護度

    ''' <summary>
    ''' Own 32-element copy of the provided-date list handed to 初期表示_共通; all False when the caller
    ''' passes Nothing.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean

    ''' <summary>
    ''' Starts True so control changes made during construction and 初期表示処理 do not trigger
    ''' write-back; it also blocks InvokeScreen2Data from re-entering itself while it changes
    ''' controls.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True

    '20171115 新規の場合、直接自社事業所の場合、週単位と月単位の時、月単位or日割りが「月単位」＆「予定」なら、事業所評価あり（3.6.1）のデフォルトが「前利用月の「〆」以降の実績」相当＝「3」なら「あり」でチェックする
    '追加・編集・削除の場合　⇒　編集時：記録区分で選択された吹き出しの状態をデフォルト表示
    Dim mIs新規吹き出し As Boolean
    ''' <summary>
    ''' Both flags are set from the monthly list in the constructor and stay False when no list is
    ''' given.
    ''' </summary>
    Dim mIs回数あり As Boolean
    Dim mIs月単位Or日割あり As Boolean

    ''' <summary>
    ''' Office default times, filled by クライアントForm_事業所選択後のデフォルト値を設定; the three unit start/end pairs
    ''' are applied when a unit radio button changes.
    ''' </summary>
    Dim m開始時間_デフォルト値 As DateTime
    Dim m終了時間_デフォルト値 As DateTime
    Dim m単位1_提供時間_開始_デフォルト値 As DateTime
    Dim m単位1_提供時間_終了_デフォルト値 As DateTime
    Dim m単位2_提供時間_開始_デフォルト値 As DateTime
    Dim m単位2_提供時間_終了_デフォルト値 As DateTime
    Dim m単位3_提供時間_開始_デフォルト値 As DateTime
    Dim m単位3_提供時間_終了_デフォルト値 As DateTime
    ''' <summary>
    ''' Raw office detail strings; their first character is compared with "2" to decide defaults and
    ''' to warn when the user checks a box the office does not support.
    ''' </summary>
    Dim m運動機能_デフォルト値 As String
    Dim m栄養改善_デフォルト値 As String
    Dim m口腔機能_デフォルト値 As String
    Dim m事業所評価_デフォルト値 As String
    Dim m生活機能向上グループ活動加算_デフォルト値 As String

#Region "記録_〆データ"
    ''' <summary>
    ''' Filled ByRef by s_Check通所系_記録関連; m記録_〆 is indexed by day number when a calendar day is
    ''' clicked.
    ''' </summary>
    Dim m記録_〆() As cデータ_サービス開始終了記録 '20150305
    Dim m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' When True, the start/end time fields and Panel8 are disabled in 初期表示処理.
    ''' </summary>
    Dim mIs記録による日付Disable As Boolean
    Dim mIs記録による入浴介助加算Disable As Boolean
    Dim m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Dim mIs記録による機能訓練加算Disable As Boolean

#End Region

#End Region ' Var


    ''' <summary>
    ''' Order matters: the form must exist and be registered in Run before handlers are attached and
    ''' mData is built from its control list; every handler stays inert until 初期表示処理 clears the
    ''' processing flag.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュールA5_通所型サービス,
               ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, ByVal i中山間地域利用者リスト As List(Of String),
               ByVal iスケジュール内全事業所リスト As List(Of String),
               ByVal is新規吹き出し As Boolean, ByVal i月間スケジュール_リスト As List(Of c月間DB_データ))
        Dim i As Integer

        ' Only read by s_set新規吹き出し_月単位情報_デフォルト値, which applies defaults just for a new balloon.
        Me.mIs新規吹き出し = is新規吹き出し

        ' The office list is filtered by the first two characters of the service type code.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_A5_通所型サービス

        ' The current Run form is saved before this balloon's form takes its place.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached now but return early because mIsScreen2Dataの処理中 is still True.
        AddHandler_Sub()

        ' mData is built after the form and its handlers exist, from the form's control list, the
        ' user info and the schedule.
        mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        ' Without a monthly list the count and month/per-day flags stay False and mData keeps its
        ' own list.
        If i月間スケジュール_リスト IsNot Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
            Me.mIs回数あり = c月間DB_データ.isA5A6_回数単位を含む(i月間スケジュール_リスト, "A5")
            Me.mIs月単位Or日割あり = c月間DB_データ.isA5A6_月単位Or日割を含む(i月間スケジュール_リスト, "A5")
        End If

        チェック用中山間地域利用者リスト = i中山間地域利用者リスト

        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' Shared day-service routine that fills the record arrays and the three disable flags
        ' through ByRef arguments and receives the calendar control.
        c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.サービス種類, iスケジュールデータ.サービス開始_日時,
                 m記録_〆, mIs記録による日付Disable, m記録_入浴介助加算, mIs記録による入浴介助加算Disable,
                 m記録_機能訓練加算, mIs記録による機能訓練加算Disable,
                 クライアントForm.dateカレンダー)
        '↑サービス提供票作成済み(が、一箇所も使われてない)の時に表示した月間予定に対する変更はＮＧとする（返しても良いが、結局、他所には反映されない）

        m提供票日付リスト = New Boolean(31) {}
        ' A provided-date list puts the calendar into display mode and copies days 1 to 31, so the
        ' source must have at least 32 elements.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False 'ディスプレイモードへ変更する
            ' Index 0 is never copied.
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

        '----
        For i = 1 To 31
            ' The insurance care-level list must also cover indices 1 to 31.
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next i

    End Sub

#Region "Override"
    ''' <summary>
    ''' Each override simply returns the matching control on this form so shared logic in the base
    ''' class can drive it.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing: this screen has no start-day panel for the base class to use.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get '追加時　または　編集時
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for the end-day panel as well.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get '追加時　または　編集時　
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblMsg As Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数 As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称 As Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン As Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン As Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_給付単位_１ヶ月 As RadioButton
        Get
            Return クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_給付単位_日割り As RadioButton
        Get
            Return クライアントForm.radio給付単位_日割り
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_開始日 As ComboBox
        Get
            Return クライアントForm.cmb日割_開始日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_終了日 As ComboBox
        Get
            Return クライアントForm.cmb日割_終了日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl日割_期間 As Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_なし As RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            Return クライアントForm.rdoサービス提供体制強化加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return クライアントForm.rdoサービス提供体制強化加算_Ⅰ1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return クライアントForm.rdoサービス提供体制強化加算_Ⅰ2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.rdoサービス提供体制強化加算_Ⅱ
        End Get
    End Property
    ''' <summary>
    ''' Panel7 is the panel the base class treats as the office service-area region.
    ''' </summary>
    Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel7
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return クライアントForm.chk居住者サービス加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.rdo介護職員処遇改善加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.rdo介護職員処遇改善加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.rdo介護職員処遇改善加算_Ⅱ
        End Get
    End Property

    '2016/07/28
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.rdo介護職員処遇改善加算_Ⅲ
        End Get
    End Property

    '2019年10月～新加算
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return クライアントForm.rdo介護職員処遇改善加算_Ⅳ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return クライアントForm.rdo処遇改善加算Ⅴ
        End Get
    End Property

    'add 20170201
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property

    '2019/06/18,add 20170201
    Public Overrides ReadOnly Property 画面_同一建物居住減算 As CheckBox
        Get
            Return クライアントForm.chk同一建物減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_なし As RadioButton
        Get
            Return クライアントForm.radio選択的サービス複数実施_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ１ As RadioButton
        Get
            Return クライアントForm.radio選択的サービス複数実施_Ⅰ1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ２ As RadioButton
        Get
            Return クライアントForm.radio選択的サービス複数実施_Ⅰ2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ３ As RadioButton
        Get
            Return クライアントForm.radio選択的サービス複数実施_Ⅰ3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.radio選択的サービス複数実施_Ⅱ
        End Get
    End Property
    '20171115

    Public Overrides ReadOnly Property 画面_生活機能向上連携加算 As CheckBox
        Get
            Return クライアントForm.chk生活機能向上連携加算
        End Get
    End Property

    'add 20180112
    Public Overrides ReadOnly Property 画面_栄養スクリーニング加算 As CheckBox
        Get
            Return クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月 As Label
        Get
            Return クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property

    ''' <summary>
    ''' Weekday text kept on the schedule object for weekly data.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh schedule object from the current one, changing only the start/end times and
    ''' office cache; the care level comes from the start day, so a start on the 15th uses
    ''' m要介護度リスト(15).
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        ' Stays Nothing only if the constructor throws.
        Dim sch As c月間スケジュールA5_通所型サービス = Nothing
        Dim 要介護度 As String

        ' Add-on flags prefixed 加算_ come from base-class members, while the other values are
        ' copied from the current schedule.
        With CType(mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)
            要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))

            sch = New c月間スケジュールA5_通所型サービス(.サービス種類,
                                        True, .更新キー, jjV2, mData.請求_利用者情報.公費リスト, 要介護度, サービス開始日時, サービス終了日時,
                                        .対象_XX_減算指定, ._s有無_運動器機能向上, ._s有無_栄養改善, ._s有無_口腔機能向上, ._s有無_事業所評価,
                                        .Is日割タイプ, .日割_サービス開始日付, .日割_サービス終了日付, .日割_月間リスト, .Is中山間地域_利用者加算,
                                        .対象_XX_サービス提供体制強化,
                                        .Is若年性認知症利用者受入加算,
                                        ._s有無_生活機能向上グループ活動加算, .対象_XX_通所_選択的サービス複数実施加算,
                                        加算_同一建物居住減算, 加算_介護職員処遇改善加算,
                                        加算_生活機能向上連携加算, 加算_栄養スクリーニング加算,
                                        ._s通所介護費区分, .Is回数タイプ, .FK_事業所, .FK_サテライト, 加算_介護職員等特定処遇改善加算,
                                        "", Nothing
                                       )
        End With
        ' Callers get a new object; mData is not changed here.
        Return sch
    End Function

    ''' <summary>
    ''' Entry point once the form is shown; it sets up controls for weekly or monthly mode, toggles
    ''' add-ons by billing month, then loads data.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Weekly mode disables the count radio, monthly mode shows the calendar.
        With クライアントForm

            InitContorols()
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
                .radio給付単位_回数.Enabled = False
            Else
                .dateカレンダー.Visible = True
            End If

            '2018/10から栄養スクリーニング加算新設
            '----------------------------------------
            If (d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) >= 201810) Then
                ' These add-on controls appear only when the billing month's yyyymm integer
                ' reaches the fixed threshold in the condition above.
                .chk生活機能向上連携加算.Visible = True
                .chk栄養スクリーニング加算.Visible = True
                .lbl栄養スクリーニング加算.Visible = True
                .lbl栄養スクリーニング前回算定年月.Visible = True
            Else
                .chk生活機能向上連携加算.Visible = False
                .chk栄養スクリーニング加算.Visible = False
                .lbl栄養スクリーニング加算.Visible = False
                .lbl栄養スクリーニング前回算定年月.Visible = False
            End If

            初期表示処理()

        End With
    End Sub

    ''' <summary>
    ''' Releases the form reference held by this object.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' The base class reads and writes the schedule through this object.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    ''' <summary>
    ''' Exposes the form for the base class to show and close.
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Fails when the treatment-improvement add-on has no value set or the specified-improvement
    ''' add-on requirements fail; isNew does not change the result.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        ' Checks are evaluated in order and stop at the first failure.
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' For each of four add-ons, a checked box whose office detail begins with "1" adds a message
    ''' and makes the result False; errItems is always replaced with a new list.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        ' The office cache must not be Nothing; the assert documents that precondition.
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)

        Dim ans As Boolean = True
        Dim tekiyou As String = ""

        With CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)
            With iキャッシュ_データ
                ' Only the first character of the office detail code is compared.
                Select Case Mid(.詳細_通所型サービスA5_運動器機能, 1, 1)
                    Case "1"
                        If クライアントForm.chk運動器機能向上加算.Checked Then
                            errItems.Add(Me.Edit事業所プロパティMsg("運動器機能向上体制", "なし"))
                            ans = False
                        End If
                End Select
                Select Case Mid(.詳細_通所型サービスA5_栄養改善体制, 1, 1)
                    Case "1"
                        If クライアントForm.chk栄養改善加算.Checked Then
                            errItems.Add(Me.Edit事業所プロパティMsg("栄養改善体制", "なし"))
                            ans = False
                        End If
                End Select
                Select Case Mid(.詳細_通所型サービスA5_口腔機能, 1, 1)
                    Case "1"
                        If クライアントForm.chk口腔機能向上加算.Checked Then
                            errItems.Add(Me.Edit事業所プロパティMsg("口腔機能向上体制", "なし"))
                            ans = False
                        End If
                End Select
                ' Group-activity is checked the same way as the three individual add-ons.
                Select Case Mid(.詳細_通所型サービスA5_生活機能向上グループ活動加算, 1, 1)
                    Case "1"
                        If クライアントForm.chk生活機能向上グループ活動加算.Checked Then
                            errItems.Add(Me.Edit事業所プロパティMsg("生活機能向上グループ活動加算", "なし"))
                            ans = False
                        End If
                End Select
            End With
        End With
        ' True only when no checked add-on conflicted with the office settings.
        Return ans

    End Function
#End Region


    ''' <summary>
    ''' Loads the stored schedule into the controls while the processing flag is still True, then
    ''' clears it and runs one write-back.
    ''' </summary>
    Public Sub 初期表示処理()
        Dim w As c月間スケジュールA5_通所型サービス, jjV2 As cCashJigyosyo
        With Me.クライアントForm

            ' w is the same object mData holds until InvokeScreen2Data rebuilds it.
            w = CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)


            '2018/06/14
            If "" <> w.FK_事業所 Then
                'add 20150302

                jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(w.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)

                ' The satellite combo is rebuilt for the office and service type before the saved
                ' satellite key is selected.
                cデータ_サテライト情報.makeItemsサテライト情報(Me.クライアントForm.cmbサテライト情報, jjV2.PK_サービス事業者, Left(Me.mData.スケジュールデータ.サービス種類, 2))
                Me.クライアントForm.cmbサテライト情報.SelectedValue = w.FK_サテライト
            Else
                ' Without an office the unit radio buttons are set up with no default times.
                c吹き出し_月間_16_通所リハ.Set単位別提供時間(.radio単位1_提供時間, .radio単位2_提供時間, .radio単位3_提供時間,
                                Nothing, Nothing, Nothing,
                                  Nothing, Nothing, Nothing, w.サービス種類, "", "")
            End If

            ' A starting selection; the monthly/weekly block below sets the real one.
            .radio給付単位_１ヶ月.Checked = True

            '20170202 move ↑へ
            '■運動器機能向上加算   
            .chk運動器機能向上加算.Checked = (Mid(w._s有無_運動器機能向上, 1, 1) = "2")
            '■栄養改善加算        
            .chk栄養改善加算.Checked = (Mid(w._s有無_栄養改善, 1, 1) = "2")
            '■口腔機能向上加算      
            .chk口腔機能向上加算.Checked = (Mid(w._s有無_口腔機能向上, 1, 1) = "2")
            '■サービス提供体制強化 
            '■介護職員処遇改善加算 
            '■中山間地域利用者加算  
            '■事業所評価加算     
            .chk事業所評価加算.Checked = (Mid(w._s有無_事業所評価, 1, 1) = "2")
            ' Unlike the lines above, group activity is judged by converting the whole stored
            ' string and comparing with 2.
            .chk生活機能向上グループ活動加算.Checked = (2 = ToInt(w._s有無_生活機能向上グループ活動加算, False))

            ' Record data can lock the times and Panel8.
            .time開始時間.Enabled = Not mIs記録による日付Disable
            .time終了時間.Enabled = Not mIs記録による日付Disable
            .Panel8.Enabled = Not mIs記録による日付Disable


            ' Restores the count billing choice before the fee category is decided.
            .radio給付単位_回数.Checked = w.Is回数タイプ

            '20160217.緊急改善依頼
            Select Case w._要介護度
                Case "要支援１"
                    .radio通所介護費区分_1.Checked = True
                    .radio通所介護費区分_2.Enabled = False '20160302
                    w._s通所介護費区分 = 1
                Case "要支援２"
                    .radio通所介護費区分_2.Checked = True
                    .radio通所介護費区分_1.Enabled = False '20160302
                    w._s通所介護費区分 = 2
                Case Else
                    ' Zero means no category was saved yet, so category 1 becomes the default.
                    If 0 = w._s通所介護費区分 Then
                        .radio通所介護費区分_1.Checked = True
                        w._s通所介護費区分 = 1
                    Else
                        ' A stored value other than 1 or 2 leaves both radios unchecked.
                        .radio通所介護費区分_1.Checked = (1 = w._s通所介護費区分)
                        w._s通所介護費区分 = IIf(1 = w._s通所介護費区分, 1, w._s通所介護費区分)
                        .radio通所介護費区分_2.Checked = (2 = w._s通所介護費区分)
                        w._s通所介護費区分 = IIf(2 = w._s通所介護費区分, 2, w._s通所介護費区分)
                    End If
            End Select

            '--- 新規吹き出しのとき、月単位情報にデフォルト値を設定する。
            s_set新規吹き出し_月単位情報_デフォルト値()

            '---
            初期表示_共通(m提供票日付リスト)

            ' Monthly mode restores per-day, count or whole-month billing; a per-day start value
            ' of 99 selects the first entry of both day combos.
            If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                If 画面_給付単位_１ヶ月 IsNot Nothing Then
                    ' Per-day billing takes precedence over count billing when both flags are set.
                    If w.Is日割タイプ Then
                        画面_給付単位_日割り.Checked = True
                        '20171102
                        If 99 = w.日割_サービス開始日付 Then
                            画面_cmb日割_開始日.SelectedIndex = 0
                            画面_cmb日割_終了日.SelectedIndex = 0
                        Else
                            画面_cmb日割_開始日.SelectedIndex = Null2Int(w.日割_サービス開始日付)
                            ' An end value beyond the list is clamped, e.g. 31 with 31 items
                            ' selects index 30.
                            If Null2Int(w.日割_サービス終了日付) < 画面_cmb日割_終了日.Items.Count Then
                                画面_cmb日割_終了日.SelectedIndex = Null2Int(w.日割_サービス終了日付)
                            Else
                                画面_cmb日割_終了日.SelectedIndex = 画面_cmb日割_終了日.Items.Count - 1
                            End If
                        End If
                    ElseIf w.Is回数タイプ Then
                        クライアントForm.radio給付単位_回数.Checked = True
                    Else
                        画面_給付単位_１ヶ月.Checked = True
                    End If
                End If
            Else
                ' Weekly mode always uses whole-month billing.
                If 画面_給付単位_１ヶ月 IsNot Nothing Then
                    画面_給付単位_１ヶ月.Checked = True
                End If
            End If


            ' Clearing the flag before the call lets InvokeScreen2Data run, so the schedule
            ' reflects the fully loaded screen.
            mIsScreen2Dataの処理中 = False
            Me.InvokeScreen2Data()

        End With

        ' The office list is refreshed once after the initial write-back.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' 画面の値をスケジュールデータに返す
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Re-entrancy guard: control changes made inside this method fire handlers that end up
        ' here and return True at once.
        If mIsScreen2Dataの処理中 Then Return True

        mIsScreen2Dataの処理中 = True

        ' The base class writes its common fields first; the A5 fields follow.
        MyBase.InvokeScreen2Data()

        '--- 20170202 運動機能向上加算
        '運動機能向上加算があり、「サービス提供体制強化加算」、「栄養改善加算」、「介護職員処遇改善加算」、「若年性認知症利用者受入加算」が「有」である場合には、「通所介護費の算定区分（減算）」が自動算出される？？？（通所介護・地域密着通所介護の場合）
        '「通所介護費の算定区分（減算）」の「1.なし」は「介護職員人員欠如減算」、「定員超過減算」のいずれも適用しない場合に該当します
        'なおサービス提供体制強化加算を算定していなくても、運動機能向上加算・栄養改善加算・口腔機能向上加算を算定している場合、「通所介護費の算定区分（減算）」は「３.減算型Ⅲ」とすることが必要ですが、介護地域の通所系サービスに係る届出の場合は後日届出となっています。（単位数は「なし」としてください）
        '20170914 栄養改善
        Call s_set選択的サービス関連()

        '-------------------------------------------
        '---事業所体制登録画面の情報で初期値を決定
        '-------------------------------------------
        Dim tanisuu As Integer
        ' b処理中 ends up True only when per-day billing is selected.
        Dim s開始時間 As String = "", b処理中 As Boolean
        Dim s終了時間 As String = ""
        Dim err As String
        Dim s栄養改善 As String
        Dim service_code As String


        ' kaisu and tanisuu hold the start and end day combo indexes for per-day billing and stay
        ' 0 otherwise.
        b処理中 = False
        tanisuu = 0

        Dim kaisu As Integer = 0
        Dim s運動 As String
        Dim s口腔 As String
        Dim s事業所評価 As String
        Dim s生活機能向上グループ活動加算 As String

        Dim w As c月間スケジュールA5_通所型サービス
        w = CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)

        ' Each add-on defaults to "1.非該当" and becomes "2.該当" only if its box is checked, the form
        ' 初期表示処理 reads back.
        s運動 = "1.非該当"
        s栄養改善 = "1.非該当"
        s口腔 = "1.非該当"
        s事業所評価 = "1.非該当"
        s生活機能向上グループ活動加算 = "1.非該当"
        service_code = ""

        With Me.クライアントForm
            ' OK is disabled here; whether it is re-enabled is decided outside this method.
            .btnOK.Enabled = False

            '20160217

            If .radio通所介護費区分_1.Checked = True Then
                ' If neither category radio is checked, the stored category is left unchanged.
                CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)._s通所介護費区分 = 1
            ElseIf .radio通所介護費区分_2.Checked = True Then
                CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)._s通所介護費区分 = 2
            End If

            If .radio給付単位_１ヶ月.Checked = True OrElse .radio給付単位_回数.Checked = True Then
                b処理中 = False
            End If
            ' Per-day billing takes the selected combo indexes as the start and end days.
            If .radio給付単位_日割り.Checked = True Then
                b処理中 = True
                kaisu = .cmb日割_開始日.SelectedIndex
                tanisuu = .cmb日割_終了日.SelectedIndex
            End If
            If .chk運動器機能向上加算.Checked = True Then
                s運動 = "2.該当"
            End If
            If .chk栄養改善加算.Checked = True Then
                s栄養改善 = "2.該当"
            End If
            If .chk口腔機能向上加算.Checked = True Then
                s口腔 = "2.該当"
            End If
            If .chk事業所評価加算.Checked = True Then
                s事業所評価 = "2.該当"
            End If
            If .chk生活機能向上グループ活動加算.Checked = True Then
                s生活機能向上グループ活動加算 = "2.該当"
            End If

            ' Time text is read only when it parses as a date.
            If DateJpModule.IsDate(.time開始時間.Text) Then
                s開始時間 = Me.画面_text開始時間.Text
            End If
            If DateJpModule.IsDate(.time終了時間.Text) Then
                s終了時間 = Me.画面_text終了時間.Text
            End If

            ' Count billing is stored straight from its radio.
            CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス).Is回数タイプ = .radio給付単位_回数.Checked
        End With

        '加算算定rules--------------
        w.Is日割タイプ = b処理中
        ' Day count is end index minus start index, plus one when the start index is above 0:
        ' start 5, end 10 gives 6 days; start 0, end 10 gives 10.
        w.日割_サービス開始日付 = kaisu
        w.日割_サービス終了日付 = tanisuu
        w.日割_日数 = tanisuu - kaisu
        If kaisu > 0 Then
            w.日割_日数 += 1
        End If
        ' Add-on strings are written back even when validation below fails.
        w._s有無_運動器機能向上 = s運動
        w._s有無_栄養改善 = s栄養改善
        w._s有無_口腔機能向上 = s口腔
        w._s有無_事業所評価 = s事業所評価
        w._s有無_生活機能向上グループ活動加算 = s生活機能向上グループ活動加算

        ' Service code is cleared before validation and rebuild.
        w.サービスコード = service_code

        err = ""

        '月間データだけど、ここでの表示は１ヶ月と日割りの時だけ
        If c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報, w.Is日割タイプ, Mid(mData.スケジュールデータ.サービス種類, 1, 2), "", (Me.クライアントForm.radio給付単位_１ヶ月.Checked OrElse Me.クライアントForm.radio給付単位_日割り.Checked)) Then
        Else
            ' Month-start/end public-funding check: on failure its message becomes the error and
            ' the overlap check is skipped.
            err = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
        End If

        ' Overlap with other day-service schedules is checked only when no earlier error exists,
        ' and any hit gets a prefix.
        If "" = err Then
            err = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類, mData.スケジュールデータ.FK_事業所, mData.スケジュールデータ.サービス開始_日時, mData.スケジュールデータ.サービス終了_日時)

            If "" <> err Then
                err = "スケジュール重複あり - " & err
            End If
        End If

        ' On error the message is shown, the unit label cleared and the schedule is not rebuilt;
        ' otherwise mData gets a rebuilt schedule and its satellite key.
        If err <> "" Then
            w.ErrMsg = err
            With クライアントForm
                .lblMsg.Text = err
                .lbl単位数.Text = ""
                .picタイトル.Refresh()
            End With
        Else
            '送迎情報から迎単位数を再計算する　通所系
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

            'サテライト情報更新
            mData.スケジュールデータ.FK_サテライト = selectedValueCmbサテライト情報(Me.クライアントForm.cmbサテライト情報)
        End If

        '---
        mIsScreen2Dataの処理中 = False

        ' Always reports True; errors are shown on screen and kept in ErrMsg, not returned.
        Return True

    End Function

    ''' <summary>
    ''' Copies the chosen unit's default start and end times into the time fields; it does not test
    ''' Checked, so it also runs when a unit radio is unchecked.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(sender As System.Object, e As System.EventArgs)
        With Me.クライアントForm

            ' The sender is matched against each of the three unit radios in turn.
            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位1_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位1_提供時間_終了_デフォルト値, False)
            End If
            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位2_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位2_提供時間_終了_デフォルト値, False)
            End If
            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位3_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位3_提供時間_終了_デフォルト値, False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' 事業所が選択された直後にデフォルト値を設定
    '''
    ''' 時間設定
    ''' 運動
    ''' 口腔
    ''' etc
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim w As c月間スケジュールA5_通所型サービス

        w = CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)
        ' The office key is written to the schedule before the satellite list is rebuilt for it.
        w.FK_事業所 = jjV2.PK_サービス事業者
        cデータ_サテライト情報.makeItemsサテライト情報(クライアントForm.cmbサテライト情報, jjV2.PK_サービス事業者, Left(mData.スケジュールデータ.サービス種類, 2))

        '20170119 共通入力ありき 有に変更　　無と有は同じ肩で　20171116 無⇒有
        '20160930 いったん無に
        '20170902修正 無⇒有
        m開始時間_デフォルト値 = jjV2.詳細_通所型サービスA5_開始時間
        ' The three per-unit time pairs feed Set単位別提供時間 and the unit radio handler.
        m終了時間_デフォルト値 = jjV2.詳細_通所型サービスA5_終了時間
        m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA5_単位1_開始時間
        m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA5_単位1_終了時間
        m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA5_単位2_開始時間
        m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA5_単位2_終了時間
        m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA5_単位3_開始時間
        m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA5_単位3_終了時間

        '---
        c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間,
                        m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値,
                        m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値,
                        m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値, w.サービス種類,
                        d日付関係.時間HM(w.サービス開始_日時, False), d日付関係.時間HM(w.サービス終了_日時, False))

        '------------------------------------
        'フォームを変更
        '------------------------------------

        With Me.クライアントForm
            ' cd最終 and isD2のみ are set only for the own-office case and are not read later in this
            ' method.
            Dim cd最終 As Date
            Dim isD2のみ = False

            '2018/06/14
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(w.サービス種類) AndAlso jjV2.PK_サービス事業者 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(w.サービス種類) Then
                cd最終 = w.サービス開始_日時
                isD2のみ = False

                If データ_週間or月間 = en.吹き出し_週間or月間.週間 OrElse
                    isNull_YMD_WeekYMD(w.サービス開始_日時) OrElse
                    isNull_YMD_WeekYMD(w.サービス終了_日時) Then
                    '週間なら、事業所選択した時の時間
                    isD2のみ = True
                    cd最終 = mData.請求_利用者情報.請求年月_月初
                End If

            End If

            ' Detail strings are stored before the early exit so warnings and later defaults can
            ' use them during initial load.
            m事業所評価_デフォルト値 = jjV2.詳細_通所型サービスA5_事業所評価
            m運動機能_デフォルト値 = jjV2.詳細_通所型サービスA5_運動器機能
            m栄養改善_デフォルト値 = jjV2.詳細_通所型サービスA5_栄養改善体制
            m口腔機能_デフォルト値 = jjV2.詳細_通所型サービスA5_口腔機能
            m生活機能向上グループ活動加算_デフォルト値 = jjV2.詳細_通所型サービスA5_生活機能向上グループ活動加算

            '20170914
            If mIsScreen2Dataの処理中 Then
                ' During initial load this exit keeps the saved check boxes and times instead of
                ' office defaults.
                Exit Sub
            End If

            Dim b自社サービス提供時間W As Boolean
            ' True when this office is one of the company's own providers for the service type.
            b自社サービス提供時間W = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(w.サービス種類, jjV2.PK_サービス事業者)

            Dim b運動, b栄養, b口腔, b事業所評価, b有年, b収納 As Boolean

            ' Each add-on starts from the office value (2 means on); when on and in service mode
            ' or for an own office, the system initial value decides instead. Office "2" with
            ' neither condition stays checked.
            b運動 = (ToInt(m運動機能_デフォルト値, False) = 2)
            If b運動 AndAlso (Isサービス提供モード OrElse b自社サービス提供時間W) Then
                '自社の時は　介護データシステムの設定に従う
                b運動 = (ToInt(mCashManager.m初期値情報.val対象_A5_運動器機能向上, False) = 2)
            End If

            b栄養 = (ToInt(m栄養改善_デフォルト値, False) = 2)
            If b栄養 AndAlso (Isサービス提供モード OrElse b自社サービス提供時間W) Then
                '自社の時は　介護データシステムの設定に従う
                b栄養 = (ToInt(mCashManager.m初期値情報.val対象_A5_栄養改善加算, False) = 2)
            End If

            b口腔 = (ToInt(m口腔機能_デフォルト値, False) = 2)
            If b口腔 AndAlso (Isサービス提供モード OrElse b自社サービス提供時間W) Then
                '自社の時は　介護データシステムの設定に従う
                b口腔 = (ToInt(mCashManager.m初期値情報.val対象_A5_口腔機能向上, False) = 2)
            End If
            b事業所評価 = (ToInt(m事業所評価_デフォルト値, False) = 2)
            If b事業所評価 AndAlso (Isサービス提供モード OrElse b自社サービス提供時間W) Then
                '自社の時は　介護データシステムの設定に従う
                b事業所評価 = (ToInt(mCashManager.m初期値情報.val対象_A5_事業所評価, False) = 2)
            End If
            ' The young-onset dementia add-on is on only when the office value is 2 and service
            ' mode or own office applies, in which case the system initial value is used; all
            ' other cases give False.
            b有年 = (ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(Mid(w.サービス種類, 1, 2), 0, True), False) = 2)
            If b有年 AndAlso (Isサービス提供モード OrElse b自社サービス提供時間W) Then
                '自社の時は　介護データシステムの設定に従う
                b有年 = mCashManager.m初期値情報.val対象_A5_若年性認知症利用者受入加算
            Else
                '自社以外の時はFalse
                b有年 = False
            End If

            ' Group activity defaults on only if none of the three individual add-ons is on, the
            ' same exclusion s_set選択的サービス関連 enforces.
            b収納 = ToInt(m生活機能向上グループ活動加算_デフォルト値, False) = 2 AndAlso
                 Not (b運動 OrElse b栄養 OrElse b口腔)
            If b収納 AndAlso (Isサービス提供モード OrElse b自社サービス提供時間W) Then
                '自社の時は　介護データシステムの設定に従う
                b収納 = (ToInt(mCashManager.m初期値情報.val対象_A5_グループ活動加算, False) = 2)
            End If

            ' With the flag cleared, each changed box fires クライアントForm_Value_Changed, which may
            ' warn and run a write-back.
            .chk運動器機能向上加算.Checked = b運動
            .chk栄養改善加算.Checked = b栄養
            .chk口腔機能向上加算.Checked = b口腔
            .chk事業所評価加算.Checked = b事業所評価
            .chk若年性認知症ケア加算.Checked = b有年
            .chk生活機能向上グループ活動加算.Checked = b収納

            '事業所情報のデフォルト時間を設定する
            If Not isNullDate(m開始時間_デフォルト値) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m開始時間_デフォルト値, False)
            End If
            If Not isNullDate(m終了時間_デフォルト値) Then
                .time終了時間.Text = fc.d日付関係.時間HM(m終了時間_デフォルト値, False)
            End If
            '-----------------------------
            '新規吹き出し and 月間セット
            '-----------------------------
            s_set新規吹き出し_月単位情報_デフォルト値()
        End With
    End Sub

    ''' <summary>
    ''' デフォルト値を返します
    ''' </summary>
    ''' <remarks>
    ''' 【仕様】
    ''' 20171115 新規の場合、直接自社事業所の場合、週単位と月単位の時、月単位or日割りが「月単位」＆「予定」なら、事業所評価あり（3.6.1）のデフォルトが「前利用月の「〆」以降の実績」相当＝「3」なら「あり」でチェックする
    ''' </remarks>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
        ' Only for a new balloon: finds the first plan entry, weekly or monthly, with the same
        ' service type and office and copies its office-evaluation value into the check box; no
        ' match leaves the box alone.
        Dim w As c月間スケジュールA5_通所型サービス
        w = CType(Me.mData.スケジュールデータ, c月間スケジュールA5_通所型サービス)

        With Me.クライアントForm
            If Me.mIs新規吹き出し Then
                '週間
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    ' Weekly mode searches the user's weekly plan list.
                    For Each w1 In 請求_利用者情報.DB週間プラン_リスト
                        If w1.対象_サービス種類 = w.サービス種類 AndAlso
                            w1.FK_サービス事業所 = w.FK_事業所 Then
                            cVal.ToCheckBox_あり(.chk事業所評価加算, w1.対象_6X_事業所評価)
                            ' Only the first matching entry is used.
                            Exit For
                        End If
                    Next
                    '月間
                ElseIf データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                    ' Monthly mode searches the planned-or-actual monthly list.
                    For Each w1 In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
                        If w1.対象_サービス種類 = w.サービス種類 AndAlso
                            w1.FK_サービス事業所 = w.FK_事業所 Then
                            cVal.ToCheckBox_あり(.chk事業所評価加算, w1.対象_6X_事業所評価)
                            Exit For
                        End If
                    Next
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Ignores the unchecked half of a radio pair so one selection runs one write-back, and does
    ''' nothing during initial load or write-back.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)
        Dim w2 As RadioButton = CType(sender, RadioButton)
        If Not w2.Checked Then Exit Sub
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        Else
            '-------------------------------
            'cls使用時に、画面⇒cls 時 不具合解消
            '-------------------------------
            Call InvokeScreen2Data()

            ' The office list is refreshed after each write-back.
            m事業所リスト.RefreshJigyosyoList()
        End If
    End Sub

    ''' <summary>
    ''' checkboxの値が変更された時に加算表示エリアを更新するためのイベント関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        ' Also handles the day combos and satellite combo; those senders match no check box, so
        ' they only trigger the write-back.
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        Else

            With Me.クライアントForm
                If sender.Equals(.chk運動器機能向上加算) Then
                    ' Warns only when the box is checked, the office detail does not start with
                    ' "2", and an office is selected; the box stays checked.
                    If .chk運動器機能向上加算.Checked AndAlso
                       "2" <> Mid(m運動機能_デフォルト値, 1, 1) AndAlso
                       "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「運動器機能向上体制(" & m運動機能_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
                If sender.Equals(.chk栄養改善加算) Then
                    If .chk栄養改善加算.Checked AndAlso
                       "2" <> Mid(m栄養改善_デフォルト値, 1, 1) AndAlso
                       "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「栄養改善体制(" & m栄養改善_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
                If sender.Equals(.chk口腔機能向上加算) Then
                    If .chk口腔機能向上加算.Checked AndAlso
                          "2" <> Mid(m口腔機能_デフォルト値, 1, 1) AndAlso
                          "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
                If sender.Equals(.chk事業所評価加算) Then
                    If .chk事業所評価加算.Checked AndAlso
                        "2" <> Mid(m事業所評価_デフォルト値, 1, 1) AndAlso
                        "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「事業所評価加算(" & m事業所評価_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
                If sender.Equals(.chk生活機能向上グループ活動加算) Then
                    If .chk生活機能向上グループ活動加算.Checked AndAlso
                        "2" <> Mid(m生活機能向上グループ活動加算_デフォルト値, 1, 1) AndAlso
                        "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「生活機能向上グループ活動加算(" & m生活機能向上グループ活動加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End With

            ' Write-back runs after any warning, whichever control sent the event.
            Call InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End If

    End Sub

    ''' <summary>
    ''' Attached in the constructor, before mData exists, so every handler depends on the processing
    ''' flag to stay inert until 初期表示処理 finishes.
    ''' </summary>
    Private Sub AddHandler_Sub()

        '--- ラジオボタン

        AddHandler クライアントForm.radio通所介護費区分_1.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio通所介護費区分_2.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

        AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_回数.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

        ' Add-on boxes share the warning plus write-back handler.
        AddHandler クライアントForm.chk運動器機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk栄養改善加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk事業所評価加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

        ' Per-day combos run write-back so the day count is recomputed on each selection.
        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        '--- 単位別サービス提供時間
        AddHandler Me.クライアントForm.radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler Me.クライアントForm.radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler Me.クライアントForm.radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click

        'add 20170202
        AddHandler Me.クライアントForm.chk生活機能向上グループ活動加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        '-----------
        AddHandler Me.クライアントForm.cmbサテライト情報.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
    End Sub

    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As System.Object, e As System.EventArgs)
        ' Base handling runs first; write-back is skipped during initial load or an active
        ' write-back.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If mIsScreen2Dataの処理中 Then
            Exit Sub
        Else
            Call InvokeScreen2Data()
        End If
    End Sub

    '20150302

    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, ByVal dayList() As Boolean)
        ' The base updates the calendar selection before the schedule is written back.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If mIsScreen2Dataの処理中 Then
            Exit Sub
        Else
            Call InvokeScreen2Data()
        End If
    End Sub

    '20150302
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
        ' Day number parsed from the calendar button's text; the record array must cover that
        ' index.
        Dim d As Integer

        'クライアントForm.dateカレンダー Disable状態にした場合
        d = ToInt(sender._My文字列, False)

        ' No record array means no day is blocked.
        If Not m記録_〆 Is Nothing Then
            ' A day with a 〆-type record cannot be toggled; the message shows that record's class
            ' value.
            If Not m記録_〆(d) Is Nothing Then
                '記録区分 1:〆 2:シ 3:死

                MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", d,
                                     m記録_〆(d)._p記録区分.ToString()),
                                     vbExclamation)
                ' Tells the caller to cancel the click.
                isCancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps add-ons mutually exclusive using the control that has focus, so only user-driven
    ''' changes trigger it; it runs inside InvokeScreen2Data while the flag is True, so its own
    ''' changes do not recurse.
    ''' </summary>
    Private Sub s_set選択的サービス関連()
        With クライアントForm
            '選択的サービス複数
            If (.radio選択的サービス複数実施_Ⅰ1.Checked AndAlso .radio選択的サービス複数実施_Ⅰ1.Focused) OrElse _
               (.radio選択的サービス複数実施_Ⅰ2.Checked AndAlso .radio選択的サービス複数実施_Ⅰ2.Focused) OrElse _
               (.radio選択的サービス複数実施_Ⅰ3.Checked AndAlso .radio選択的サービス複数実施_Ⅰ3.Focused) OrElse _
               (.radio選択的サービス複数実施_Ⅱ.Checked AndAlso .radio選択的サービス複数実施_Ⅱ.Focused) OrElse _
                (.chk生活機能向上グループ活動加算.Checked AndAlso .chk生活機能向上グループ活動加算.Focused) Then
                '     共通処理を通らないのでここに組み込み 　           共通処理を通らないのでここに組み込み 
                .chk運動器機能向上加算.Checked = False
                ' A focused multi-service radio or group-activity box clears all three individual
                ' add-ons.
                .chk栄養改善加算.Checked = False
                .chk口腔機能向上加算.Checked = False

                ' If group activity was the focused choice, the multi-service radio goes to none;
                ' otherwise a focused multi-service radio clears group activity.
                If .chk生活機能向上グループ活動加算.Checked AndAlso .chk生活機能向上グループ活動加算.Focused Then
                    .radio選択的サービス複数実施_なし.Checked = True
                Else
                    .chk生活機能向上グループ活動加算.Checked = False
                End If

            ElseIf (.chk運動器機能向上加算.Checked AndAlso .chk運動器機能向上加算.Focused) OrElse _
                   (.chk栄養改善加算.Checked AndAlso .chk栄養改善加算.Focused) OrElse _
                  (.chk口腔機能向上加算.Checked AndAlso .chk口腔機能向上加算.Focused) Then
                ' A focused individual add-on (e.g. checking 栄養改善) sets multi-service to none and
                ' clears group activity, leaving the other individual boxes as they are.
                .radio選択的サービス複数実施_なし.Checked = True
                .chk生活機能向上グループ活動加算.Checked = False
            End If
        End With
    End Sub


End Class
