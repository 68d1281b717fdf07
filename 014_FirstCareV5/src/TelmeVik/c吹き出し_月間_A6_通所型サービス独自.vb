' Adapts one shared popup editor to a day-service schedule entry: the 画面_ overrides hand the base
' class the controls of its own form, and the remaining members move values between that form and
' the schedule held in mData. The constructor creates the form, wires its handlers and copies the
' per-day provider-slip and care-level lists. クライアントForm_Myプログラム開始 then calls 初期表示処理, which fills
' the controls from the schedule, clears mIsScreen2Dataの処理中 and runs InvokeScreen2Data once. After
' that, most control events call InvokeScreen2Data. It writes the controls back into the schedule
' and then either shows an error message or replaces the schedule with a recalculated one.
' mIsScreen2Dataの処理中 starts True, so events raised while the form is being filled or rewritten
' return early instead of recursing.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports FCLib.en

''' <summary>
''' The base class reaches this form's controls through the 画面_ overrides below. A control that this
''' screen does not have is reported as Nothing.
''' </summary>
Public Class c吹き出し_月間_A6_通所型サービス独自
    Inherits c吹き出し_画面_共通
    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property

    ''' <summary>
    ''' Set only in the constructor and cleared by クライアントForm_Nothing. Every 画面_ getter dereferences
    ''' it, so those getters throw after the clear.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_A6_通所型サービス_独自
    ''' <summary>
    ''' Holds the schedule being edited. InvokeScreen2Data replaces its スケジュールデータ with the
    ''' recalculated object, so code should read it again rather than keep an old reference.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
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
    ''' This screen has no start-date or end-date panels, so the base class receives Nothing for
    ''' both.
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
            ' The base slot for the young-onset dementia addition is backed by the checkbox named
            ' 若年性認知症ケア加算 on this form.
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
            ' The base class's Ⅰイ and Ⅰロ slots map to the radios suffixed Ⅰ1 and Ⅰ2 on the form.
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

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel7
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            ' The mountain-area user slot is backed by chk居住者サービス加算, so the names differ between
            ' the base class and the form.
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

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.rdo介護職員処遇改善加算_Ⅲ
        End Get
    End Property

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

    Public Overrides ReadOnly Property 画面_生活機能向上連携加算 As CheckBox
        Get
            Return クライアントForm.chk生活機能向上連携加算
        End Get
    End Property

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
    ''' Uses CType on the schedule, so it throws if mData holds a schedule that is not the A6
    ''' day-service type.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' ByRef is declared but no parameter is reassigned. riyosyaInf must not be Nothing, because
    ''' its insurance card's per-day care-level list is read unconditionally below.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュールA6_通所型サービス独自, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, i中山間地域利用者リスト As List(Of String), iスケジュール内全事業所リスト As List(Of String), is新規吹き出し As Boolean, i月間スケジュール_リスト As List(Of c月間DB_データ))

        mIs新規吹き出し = is新規吹き出し
        ' Keeps the first two characters of the service type, for example "A6" from a longer code,
        ' to filter the office list shown for this popup.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_A6_通所型サービス_独自()
        ' Remembers the previously active client form before installing this one. This must happen
        ' before the handlers are wired and mData is built.
        Run.SaveクライアントForm = Run.クライアントForm : Run.クライアントForm = クライアントForm
        AddHandler_Sub()
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)
        ' When no monthly list is passed, mIs回数あり and mIs月単位Or日割あり keep their default False.
        If i月間スケジュール_リスト IsNot Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
            mIs回数あり = c月間DB_データ.isA5A6_回数単位を含む(i月間スケジュール_リスト, "A6")
            mIs月単位Or日割あり = c月間DB_データ.isA5A6_月単位Or日割を含む(i月間スケジュール_リスト, "A6")
        End If
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト
        ' This call receives the close-out records and their disable flag. Nothing else in this
        ' class assigns m記録_〆 or mIs記録による日付Disable, which later lock the time inputs and veto
        ' calendar clicks.
        c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.サービス種類, iスケジュールデータ.サービス開始_日時, _
                                            m記録_〆, mIs記録による日付Disable, _
                                           m記録_入浴介助加算, mIs記録による入浴介助加算Disable, _
                                            m記録_機能訓練加算, Me.mIs記録による機能訓練加算Disable,
                                            クライアントForm.dateカレンダー)
        ' New Boolean(31) gives indices 0 to 31, so days 1 to 31 index directly and index 0 stays
        ' unused. A passed slip list must have at least 32 elements.
        m提供票日付リスト = New Boolean(31) {}
        ' When a provider-slip day list is supplied, the days come from it and the calendar cannot
        ' be clicked.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            For i_date As Integer = 1 To 31
                m提供票日付リスト(i_date) = i提供票_日付リスト(i_date)
            Next
        End If

        For i_date As Integer = 1 To 31
            ' Copies the care level for each day of the month. Createサービス種類別スケジュール later picks the
            ' entry for the start day.
            m要介護度リスト(i_date) = riyosyaInf.保険証情報.要介護リスト(i_date)
        Next
    End Sub
    ''' <summary>
    ''' Indexed by day of month, 1 to 31. Index 0 is never filled.
    ''' </summary>
    Private m要介護度リスト(31) As String
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Starts True so that the CheckedChanged and TextChanged events raised while 初期表示処理 fills the
    ''' form return immediately. It is cleared only at the end of 初期表示処理 and after each
    ''' InvokeScreen2Data pass.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True
    Private mIs新規吹き出し As Boolean


    ''' <summary>回数処理有りの期間があればTrue</summary>
    Private mIs回数あり As Boolean
    ''' <summary>月単位or日割処理有りの期間があればTrue</summary>
    Private mIs月単位Or日割あり As Boolean


    ''' <summary>開始時間のデフォルト値</summary>
    Private m開始時間_デフォルト値 As Date
    ''' <summary>終了時間のデフォルト値</summary>
    Private m終了時間_デフォルト値 As Date
    ''' <summary>単位1_提供時間_開始のデフォルト値</summary>
    Private m単位1_提供時間_開始_デフォルト値 As Date
    ''' <summary>単位1_提供時間_終了のデフォルト値</summary>
    Private m単位1_提供時間_終了_デフォルト値 As Date
    ''' <summary>単位2_提供時間_開始のデフォルト値</summary>
    Private m単位2_提供時間_開始_デフォルト値 As Date
    ''' <summary>単位2_提供時間_終了のデフォルト値</summary>
    Private m単位2_提供時間_終了_デフォルト値 As Date
    ''' <summary>単位3_提供時間_開始のデフォルト値</summary>
    Private m単位3_提供時間_開始_デフォルト値 As Date
    ''' <summary>単位3_提供時間_終了のデフォルト値</summary>
    Private m単位3_提供時間_終了_デフォルト値 As Date

    ''' <summary>運動機能_デフォルト値（1 or 2）</summary>
    Private m運動機能_デフォルト値 As String
    ''' <summary>栄養改善_デフォルト値（1 or 2）</summary>
    Private m栄養改善_デフォルト値 As String
    ''' <summary>口腔機能_デフォルト値（1 or 2）</summary>
    Private m口腔機能_デフォルト値 As String
    ''' <summary>事業所評価_デフォルト値（1 or 2）</summary>
    Private m事業所評価_デフォルト値 As String
    ''' <summary>生活機能向上グループ活動加算_デフォルト値（1 or 2）</summary>
    Private m生活機能向上グループ活動加算_デフォルト値 As String


    '記録による制限
    Private m記録_〆() As cデータ_サービス開始終了記録
    Private m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' When True, 初期表示処理 disables the start and end time inputs and Panel8.
    ''' </summary>
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean
    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Private mIs記録による機能訓練加算Disable As Boolean

    ''' <summary>
    ''' Builds a new A6 schedule for the given start and end times. It copies pattern, addition
    ''' flags, pro-rata settings and insurer fields from the schedule being edited, and takes the
    ''' 加算_ values from the base class.
    ''' </summary>
    Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本

        Dim i_new_c請求_基本 As c月間スケジュールA6_通所型サービス独自 = Nothing
        Dim s_要介護度 As String
        With CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
            ' The day number of the start date indexes the per-day care-level list. A visit on the
            ' 15th therefore uses m要介護度リスト(15), even if the care level changes later in the month.
            s_要介護度 = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))    '実際の提供時間は要介護度別なので、適正な要介護度で書く
            i_new_c請求_基本 = New c月間スケジュールA6_通所型サービス独自(
                .サービス種類, True, .更新キー,
                jjV2,
                mData.請求_利用者情報.公費リスト,
                s_要介護度,
                サービス開始日時, サービス終了日時,
                ._sパターン, .対象_XX_減算指定,
                ._s有無_運動器機能向上, ._s有無_栄養改善, ._s有無_口腔機能向上, ._s有無_事業所評価,
                .Is日割タイプ,
                .日割_サービス開始日付, .日割_サービス終了日付,
                .日割_月間リスト,
                .Is中山間地域_利用者加算,
                .対象_XX_サービス提供体制強化,
                .Is若年性認知症利用者受入加算,
                ._s有無_生活機能向上グループ活動加算,
                .対象_XX_通所_選択的サービス複数実施加算,
                加算_同一建物居住減算, 加算_介護職員処遇改善加算, 加算_生活機能向上連携加算, 加算_栄養スクリーニング加算,
                ._s通所介護費区分,
                .Is回数タイプ,
                ._対象_総合事業_保険者番号, ._対象_総合事業_適用開始年月,
                PropRes.Selected利用者,
                加算_介護職員等特定処遇改善加算,
                "",
                ._sパターン_サービス提供加算,
                Nothing)

        End With
        Return i_new_c請求_基本
    End Function


    ''' <summary>
    ''' Runs InitContorols first and mode-specific setup next. 初期表示処理 runs last, after the
    ''' visibility of the newer addition controls is decided.
    ''' </summary>
    Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            ' In weekly mode the per-visit benefit unit is disabled. In monthly mode the calendar
            ' is shown.
            If データ_週間or月間 = 吹き出し_週間or月間.週間 Then
                InitControls_週間()
                .radio給付単位_回数.Enabled = False
            Else
                .dateカレンダー.Visible = True
            End If
            ' Compares the billing month as a yyyymm integer. A month earlier than the threshold
            ' hides the life-function collaboration and nutrition screening controls, together
            ' with their labels.
            If d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201810 Then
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

    Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    ''' <summary>
    ''' isNew is not used. Either base-class check failing makes the data invalid.
    ''' </summary>
    Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If is介護職員処遇改善加算_算定値_未設定() Then Return False

        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Compares each addition checkbox with the office's configured value, where a leading "1"
    ''' counts as unavailable. It does not stop at the first mismatch: each conflict appends its own
    ''' message to errItems and the result becomes False, so one call reports every conflict.
    ''' </summary>
    Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        Call _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        ' A new list replaces whatever the caller passed in, so earlier contents are discarded.
        errItems = New List(Of String)
        事業所情報_プロパティ_確認 = True
        Dim s_事業所名 As String = ""
        With CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
            With iキャッシュ_データ
                If "1" = Mid(.詳細_通所型サービスA6_運動器機能, 1, 1) Then
                    If クライアントForm.chk運動器機能向上加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("運動器機能向上体制", "なし")) : 事業所情報_プロパティ_確認 = False
                    End If
                End If

                If "1" = Mid(.詳細_通所型サービスA6_栄養改善体制, 1, 1) Then
                    If クライアントForm.chk栄養改善加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("栄養改善体制", "なし")) : 事業所情報_プロパティ_確認 = False
                    End If
                End If

                If "1" = Mid(.詳細_通所型サービスA6_口腔機能, 1, 1) Then
                    If クライアントForm.chk口腔機能向上加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("口腔機能向上体制", "なし")) : 事業所情報_プロパティ_確認 = False
                    End If
                End If

                If "1" = Mid(.詳細_通所型サービスA6_生活機能向上グループ活動加算, 1, 1) Then
                    If クライアントForm.chk生活機能向上グループ活動加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("生活機能向上グループ活動加算", "なし")) : 事業所情報_プロパティ_確認 = False
                    End If
                End If

            End With
        End With
    End Function

    ''' <summary>
    ''' Fills the controls from the saved schedule. It runs while mIsScreen2Dataの処理中 is still True,
    ''' so none of the value-changed handlers fire during it.
    ''' </summary>
    Sub 初期表示処理()
        With クライアントForm
            Dim iスケジュールデータ As c月間スケジュールA6_通所型サービス独自 = CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
            ' For a known office this applies the office defaults. Because the processing flag is
            ' still True, that step skips overwriting the addition checkboxes and the saved
            ' choices survive. Without an office, only the time-slot radios are set up, with no
            ' times.
            If "" <> iスケジュールデータ.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iスケジュールデータ.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            Else
                c吹き出し_月間_16_通所リハ.Set単位別提供時間(.radio単位1_提供時間, .radio単位2_提供時間, .radio単位3_提供時間, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, iスケジュールデータ.サービス種類, "", "")
            End If

            ' This provisional choice is overwritten by the benefit-unit branch further down.
            .radio給付単位_１ヶ月.Checked = True
            ' Any pattern outside 1 to 5, such as 0 on a new entry, falls back to pattern 1.
            If 1 = iスケジュールデータ._sパターン Then
                .radioパターン1.Checked = True
            ElseIf 2 = iスケジュールデータ._sパターン Then
                .radioパターン2.Checked = True
            ElseIf 3 = iスケジュールデータ._sパターン Then
                .radioパターン3.Checked = True
            ElseIf 4 = iスケジュールデータ._sパターン Then
                .radioパターン4.Checked = True
            ElseIf 5 = iスケジュールデータ._sパターン Then
                .radioパターン5.Checked = True
            Else
                .radioパターン1.Checked = True
            End If


            ' Tests only the first character, so "2.該当", as written by InvokeScreen2Data, gives
            ' True and "1.非該当" gives False.
            .chk運動器機能向上加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_運動器機能向上, 1, 1))
            .chk栄養改善加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_栄養改善, 1, 1))
            .chk口腔機能向上加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_口腔機能向上, 1, 1))

            .chk事業所評価加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_事業所評価, 1, 1))
            .chk生活機能向上グループ活動加算.Checked = (2 = ToInt(iスケジュールデータ._s有無_生活機能向上グループ活動加算, False))

            ' A close-out record locks the time inputs and Panel8.
            .time開始時間.Enabled = Not mIs記録による日付Disable
            .time終了時間.Enabled = Not mIs記録による日付Disable
            .Panel8.Enabled = Not mIs記録による日付Disable
            .radio給付単位_回数.Checked = iスケジュールデータ.Is回数タイプ

            ' 要支援１ forces section 1 and disables section 2, and 要支援２ does the reverse. For other
            ' levels, a stored 0 means unset and becomes section 1; otherwise the stored section's
            ' radio is checked.
            If "要支援１" = iスケジュールデータ._要介護度 Then
                .radio通所介護費区分_1.Checked = True
                .radio通所介護費区分_2.Enabled = False
                iスケジュールデータ._s通所介護費区分 = 1
            ElseIf "要支援２" = iスケジュールデータ._要介護度 Then
                .radio通所介護費区分_2.Checked = True
                .radio通所介護費区分_1.Enabled = False
                iスケジュールデータ._s通所介護費区分 = 2
            ElseIf iスケジュールデータ._s通所介護費区分 = 0 Then   '要支援 未設定
                .radio通所介護費区分_1.Checked = True
                iスケジュールデータ._s通所介護費区分 = 1
            Else
                .radio通所介護費区分_1.Checked = (1 = iスケジュールデータ._s通所介護費区分)
                iスケジュールデータ._s通所介護費区分 = IIf(1 = iスケジュールデータ._s通所介護費区分, 1, iスケジュールデータ._s通所介護費区分)
                .radio通所介護費区分_2.Checked = (2 = iスケジュールデータ._s通所介護費区分)
                iスケジュールデータ._s通所介護費区分 = IIf(2 = iスケジュールデータ._s通所介護費区分, 2, iスケジュールデータ._s通所介護費区分)
            End If

            ' For a new popup, this may copy the office-evaluation setting from an existing weekly
            ' or monthly plan.
            s_set新規吹き出し_月単位情報_デフォルト値()
            初期表示_共通(m提供票日付リスト)
            If データ_週間or月間 = 吹き出し_週間or月間.月間 Then
                If 画面_給付単位_１ヶ月 IsNot Nothing Then
                    If iスケジュールデータ.Is日割タイプ Then
                        画面_給付単位_日割り.Checked = True
                        ' A stored start day of 99 selects the first item in both combos.
                        ' Otherwise the stored day becomes the index.
                        If 99 = iスケジュールデータ.日割_サービス開始日付 Then
                            画面_cmb日割_開始日.SelectedIndex = 0
                            画面_cmb日割_終了日.SelectedIndex = 0
                        Else
                            画面_cmb日割_開始日.SelectedIndex = mAdo.Null2Int(iスケジュールデータ.日割_サービス開始日付)
                            ' The end index is clamped to the last item. If the combo holds 31
                            ' items, a stored 31 becomes index 30.
                            If mAdo.Null2Int(iスケジュールデータ.日割_サービス終了日付) < 画面_cmb日割_終了日.Items.Count Then
                                画面_cmb日割_終了日.SelectedIndex = mAdo.Null2Int(iスケジュールデータ.日割_サービス終了日付)
                            Else
                                画面_cmb日割_終了日.SelectedIndex = 画面_cmb日割_終了日.Items.Count - 1
                            End If
                        End If
                    ElseIf iスケジュールデータ.Is回数タイプ Then
                        クライアントForm.radio給付単位_回数.Checked = True
                    Else
                        画面_給付単位_１ヶ月.Checked = True
                    End If
                End If
            Else
                If 画面_給付単位_１ヶ月 IsNot Nothing Then
                    画面_給付単位_１ヶ月.Checked = True
                End If
            End If
            ' The flag is cleared before the single recalculation; otherwise InvokeScreen2Data
            ' would return at once.
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()
        End With
        ' Refreshes the office list after the first recalculation.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Reads the controls back into the schedule and recalculates it. The flag is set first, so
    ''' changes made below, including the checkbox changes in s_set選択的サービス関連, do not re-enter
    ''' through the handlers.
    ''' </summary>
    Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True
        MyBase.InvokeScreen2Data()

        s_set選択的サービス関連()

        Dim s_開始時間 As String = ""
        Dim b_日割 As Boolean = False
        Dim i_日割_開始日付 As Integer = 0
        Dim i_日割_終了日付 As Integer = 0
        Dim s_終了時間 As String = ""
        Dim i_パターン_新 As Integer
        Dim s_運動器機能向上加算_新 As String
        Dim s_栄養改善加算_新 As String
        Dim s_口腔機能向上加算_新 As String
        Dim s_事業所評価加算_新 As String
        Dim s_生活機能向上グループ活動加算_新 As String
        Dim サービスコード_新 As String
        With CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
            set保険者情報(mData.スケジュールデータ, "A6", mData.請求_利用者情報.請求年月_月初, クライアントForm.lbl証記載保険者, クライアントForm.lbl事業所所在地保険者, クライアントForm.grp事業所所在地保険者)

            ' Pattern 0 is stored when no pattern radio is checked.
            i_パターン_新 = 0
            ' Additions default to "1.非該当" and become "2.該当" only for checked boxes. 初期表示処理 reads
            ' these strings back by their first character.
            s_栄養改善加算_新 = "1.非該当" : s_事業所評価加算_新 = "1.非該当" : s_口腔機能向上加算_新 = "1.非該当" : s_運動器機能向上加算_新 = "1.非該当" : s_生活機能向上グループ活動加算_新 = "1.非該当"
            サービスコード_新 = ""
            With クライアントForm
                ' OK is disabled at this point, and nothing in this method enables it again. On
                ' the error path it therefore stays disabled, which パターン変更_Click relies on.
                .btnOK.Enabled = False
                If .radioパターン1.Checked Then
                    i_パターン_新 = 1
                ElseIf .radioパターン2.Checked Then
                    i_パターン_新 = 2
                ElseIf .radioパターン3.Checked Then
                    i_パターン_新 = 3
                ElseIf .radioパターン4.Checked Then
                    i_パターン_新 = 4
                ElseIf .radioパターン5.Checked Then
                    i_パターン_新 = 5
                End If

                '通所介護費区分
                If .radio通所介護費区分_1.Checked Then
                    CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)._s通所介護費区分 = 1
                ElseIf .radio通所介護費区分_2.Checked Then
                    CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)._s通所介護費区分 = 2
                End If
                If .radio給付単位_１ヶ月.Checked OrElse .radio給付単位_回数.Checked Then
                    b_日割 = False
                End If
                ' Pro-rata mode takes the selected combo indices as the start and end days.
                ' Otherwise both stay 0.
                If .radio給付単位_日割り.Checked Then
                    b_日割 = True
                    i_日割_開始日付 = .cmb日割_開始日.SelectedIndex
                    i_日割_終了日付 = .cmb日割_終了日.SelectedIndex
                End If
                If .chk運動器機能向上加算.Checked Then s_運動器機能向上加算_新 = "2.該当"
                If .chk栄養改善加算.Checked Then s_栄養改善加算_新 = "2.該当"
                If .chk口腔機能向上加算.Checked Then s_口腔機能向上加算_新 = "2.該当"
                If .chk事業所評価加算.Checked Then s_事業所評価加算_新 = "2.該当"
                If .chk生活機能向上グループ活動加算.Checked Then s_生活機能向上グループ活動加算_新 = "2.該当"
                If DateJpModule.IsDate(.time開始時間.Text) Then
                    s_開始時間 = 画面_text開始時間.Text
                End If
                If DateJpModule.IsDate(.time終了時間.Text) Then
                    s_終了時間 = 画面_text終了時間.Text
                End If
                CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自).Is回数タイプ = .radio給付単位_回数.Checked
            End With
            ._sパターン = i_パターン_新
            .Is日割タイプ = b_日割
            .日割_サービス開始日付 = i_日割_開始日付
            .日割_サービス終了日付 = i_日割_終了日付
            ' The day count is end minus start, plus one when the start index is above 0. Start 9
            ' and end 18 gives 9 + 1 = 10. Start 0 and end 0 gives 0.
            .日割_日数 = i_日割_終了日付 - i_日割_開始日付
            If i_日割_開始日付 > 0 Then .日割_日数 += 1 '開始９日以降で、終了１日は１０日扱い（１／１～１／９＝９日間ですから）
            ._s有無_運動器機能向上 = s_運動器機能向上加算_新
            ._s有無_栄養改善 = s_栄養改善加算_新
            ._s有無_口腔機能向上 = s_口腔機能向上加算_新
            ._s有無_事業所評価 = s_事業所評価加算_新
            ._s有無_生活機能向上グループ活動加算 = s_生活機能向上グループ活動加算_新
            .サービスコード = サービスコード_新


            Dim msg As String = ""
            ' The public-expense check runs first, and only if it passes is the time-overlap check
            ' run. Any message stops recalculation: it is stored in ErrMsg, shown in lblMsg, and
            ' the unit count is cleared.
            If c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報(), .Is日割タイプ, Mid(mData.スケジュールデータ.サービス種類, 1, 2), "", クライアントForm.radio給付単位_１ヶ月.Checked OrElse クライアントForm.radio給付単位_日割り.Checked) = False Then
                msg = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報())
            End If
            If "" = msg Then
                msg = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類, mData.スケジュールデータ.FK_事業所, mData.スケジュールデータ.サービス開始_日時, mData.スケジュールデータ.サービス終了_日時)
                If "" <> msg Then msg = "スケジュール重複あり - " & msg
            End If
            If msg <> "" Then
                .ErrMsg = msg
                With クライアントForm
                    .lblMsg.Text = msg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                ' On success the schedule is replaced by the recalculated object from the base
                ' class.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
            End If

        End With

        ' Runs after recalculation so that the label reflects the pattern just stored.
        s_setサービス提供強化加算のパターン()

        mIsScreen2Dataの処理中 = False
        Return True

    End Function

    ''' <summary>
    ''' Copies the chosen time slot's default start and end times into the time inputs. The handler
    ''' does not test Checked, so it also runs for the radio being unchecked.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(sender As Object, e As EventArgs)
        With (クライアントForm)
            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = FCLib.fc.d日付関係.時間HM(m単位1_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = FCLib.fc.d日付関係.時間HM(m単位1_提供時間_終了_デフォルト値, False)
            End If
            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = FCLib.fc.d日付関係.時間HM(m単位2_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = FCLib.fc.d日付関係.時間HM(m単位2_提供時間_終了_デフォルト値, False)
            End If
            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = FCLib.fc.d日付関係.時間HM(m単位3_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = FCLib.fc.d日付関係.時間HM(m単位3_提供時間_終了_デフォルト値, False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Records the chosen office on the schedule and stores its default times and time-slot times.
    ''' It then sets up the slot radios using the schedule's current start and end times as text.
    ''' </summary>
    Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim iスケジュールデータ As c月間スケジュールA6_通所型サービス独自 = CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
        iスケジュールデータ.FK_事業所 = jjV2.PK_サービス事業者
        m開始時間_デフォルト値 = jjV2.詳細_通所型サービスA6_開始時間
        m終了時間_デフォルト値 = jjV2.詳細_通所型サービスA6_終了時間

        '単位別サービス提供時間 __________
        m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA6_単位1_開始時間
        m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA6_単位1_終了時間
        m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA6_単位2_開始時間
        m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA6_単位2_終了時間
        m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA6_単位3_開始時間
        m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA6_単位3_終了時間
        c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間, _
                    m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値, m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値, m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値, iスケジュールデータ.サービス種類, _
                    d日付関係.時間HM(iスケジュールデータ.サービス開始_日時, False), d日付関係.時間HM(iスケジュールデータ.サービス終了_日時, False))


        '事業所情報 ------------------------------------------------------------------------------------------------------------
        With クライアントForm
            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iスケジュールデータ.サービス種類) AndAlso jjV2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iスケジュールデータ.サービス種類) Then
                'カレンダー操作、入力制限がある時、オリジナル運動器等の表示年月は請求年月
                Dim d表示日付 As Date = iスケジュールデータ.サービス開始_日時
                Dim is体制加算リロードの必要あり As Boolean = False
                If データ_週間or月間 = 吹き出し_週間or月間.週間 Then
                Else
                    If FCLib.mAdo.isNull_YMD_WeekYMD(iスケジュールデータ.サービス開始_日時) Then
                    ElseIf FCLib.mAdo.isNull_YMD_WeekYMD(iスケジュールデータ.サービス終了_日時) Then
                    Else
                        is体制加算リロードの必要あり = True
                        d表示日付 = mData.請求_利用者情報.請求年月_月初
                    End If
                End If

            End If

            ' These defaults are stored on every call. クライアントForm_Value_Changed compares them with
            ' the user's ticks to decide whether to warn.
            m事業所評価_デフォルト値 = jjV2.詳細_通所型サービスA6_事業所評価
            m運動機能_デフォルト値 = jjV2.詳細_通所型サービスA6_運動器機能
            m栄養改善_デフォルト値 = jjV2.詳細_通所型サービスA6_栄養改善体制
            m口腔機能_デフォルト値 = jjV2.詳細_通所型サービスA6_口腔機能
            m生活機能向上グループ活動加算_デフォルト値 = jjV2.詳細_通所型サービスA6_生活機能向上グループ活動加算
            ' The office defaults overwrite the checkboxes only when the processing flag is clear,
            ' that is, on an interactive change of office rather than during initial display.
            If mIsScreen2Dataの処理中 Then
            Else
                Dim is自社_サービス提供事業所 As Boolean = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(iスケジュールデータ.サービス種類, jjV2.PK_サービス事業者)
                ' An addition is pre-ticked when the office value is 2. In service-provision mode,
                ' or for the company's own office, the initial-value setting must also be 2. For
                ' example, office 2 with an initial value of 1 leaves the box unticked.
                Dim b運動器 As Boolean = (2 = ToInt(m運動機能_デフォルト値, False))
                If b運動器 Then
                    If Isサービス提供モード OrElse is自社_サービス提供事業所 Then
                        b運動器 = (2 = ToInt(mCashManager.m初期値情報.val対象_A6_運動器機能向上, False))
                    End If
                End If
                Dim b栄養改善 As Boolean = (2 = ToInt(m栄養改善_デフォルト値, False))
                If b栄養改善 Then
                    If Isサービス提供モード OrElse is自社_サービス提供事業所 Then
                        b栄養改善 = (2 = ToInt(mCashManager.m初期値情報.val対象_A6_栄養改善加算, False))
                    End If
                End If
                Dim b口腔機能 As Boolean = (2 = ToInt(m口腔機能_デフォルト値, False))
                If b口腔機能 Then
                    If Isサービス提供モード OrElse is自社_サービス提供事業所 Then
                        b口腔機能 = (2 = ToInt(mCashManager.m初期値情報.val対象_A6_口腔機能向上, False))
                    End If
                End If
                Dim b事業所評価 As Boolean = (2 = ToInt(m事業所評価_デフォルト値, False))
                If b事業所評価 Then
                    If Isサービス提供モード OrElse is自社_サービス提供事業所 Then
                        b事業所評価 = (2 = ToInt(mCashManager.m初期値情報.val対象_A6_事業所評価, False))
                    End If
                End If

                ' Unlike the other additions, this one is forced to False when the form is neither
                ' in service-provision mode nor editing the company's own office.
                Dim b若年性認知症利用者受入加算 As Boolean = (2 = ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(Mid(iスケジュールデータ.サービス種類, 1, 2), 0, True), False))
                If b若年性認知症利用者受入加算 Then
                    If Isサービス提供モード OrElse is自社_サービス提供事業所 Then
                        b若年性認知症利用者受入加算 = mCashManager.m初期値情報.val対象_A6_若年性認知症利用者受入加算
                    Else
                        b若年性認知症利用者受入加算 = False
                    End If
                End If
                ' Group activity is pre-ticked only if none of the motor, nutrition or oral
                ' additions were pre-ticked, which keeps these choices mutually exclusive.
                Dim b生活機能向上グループ活動加算 As Boolean = (2 = ToInt(m生活機能向上グループ活動加算_デフォルト値, False) AndAlso b運動器 = False AndAlso b栄養改善 = False AndAlso b口腔機能 = False)
                If b生活機能向上グループ活動加算 Then
                    If Isサービス提供モード OrElse is自社_サービス提供事業所 Then
                        b生活機能向上グループ活動加算 = (2 = ToInt(mCashManager.m初期値情報.val対象_A6_グループ活動加算, False))
                    End If
                End If

                .chk運動器機能向上加算.Checked = b運動器
                .chk栄養改善加算.Checked = b栄養改善
                .chk口腔機能向上加算.Checked = b口腔機能
                .chk事業所評価加算.Checked = b事業所評価
                .chk若年性認知症ケア加算.Checked = b若年性認知症利用者受入加算
                .chk生活機能向上グループ活動加算.Checked = b生活機能向上グループ活動加算
            End If


            '開始時間などのデフォルト値(事業所情報のデフォルト時間)
            If Not mAdo.isNullDate(m開始時間_デフォルト値) Then .time開始時間.Text = FCLib.fc.d日付関係.時間HM(m開始時間_デフォルト値, False)
            If Not mAdo.isNullDate(m終了時間_デフォルト値) Then .time終了時間.Text = FCLib.fc.d日付関係.時間HM(m終了時間_デフォルト値, False)

            s_set新規吹き出し_月単位情報_デフォルト値()

        End With
    End Sub
    ''' <summary>
    ''' Runs only for new popups. It takes the first weekly or monthly plan row with the same
    ''' service type and office and copies its office-evaluation value into the checkbox. When no
    ''' row matches, the checkbox is left as it is.
    ''' </summary>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
        Dim iスケジュールデータ As c月間スケジュールA6_通所型サービス独自 = CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
        With (クライアントForm)
            If mIs新規吹き出し Then
                If データ_週間or月間 = 吹き出し_週間or月間.週間 Then
                    Dim i_list週間DBデータ As List(Of c週間DB_データ) = 請求_利用者情報().DB週間プラン_リスト
                    For Each jjV5 As c週間DB_データ In i_list週間DBデータ
                        If jjV5.対象_サービス種類 = iスケジュールデータ.サービス種類 AndAlso jjV5.FK_サービス事業所 = iスケジュールデータ.FK_事業所 Then
                            cVal.ToCheckBox_あり(.chk事業所評価加算, jjV5.対象_6X_事業所評価)
                            Exit For
                        End If
                    Next
                ElseIf データ_週間or月間 = 吹き出し_週間or月間.月間 Then
                    Dim i_list月間DBデータ As List(Of c月間DB_データ) = 請求_利用者情報()._p予定または実績_月間DBデータ_リスト
                    For Each jjV6 As c月間DB_データ In i_list月間DBデータ
                        If jjV6.対象_サービス種類 = iスケジュールデータ.サービス種類 AndAlso jjV6.FK_サービス事業所 = iスケジュールデータ.FK_事業所 Then
                            cVal.ToCheckBox_あり(.chk事業所評価加算, jjV6.対象_6X_事業所評価)
                            Exit For
                        End If
                    Next
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each radio switch raises CheckedChanged twice, so the uncheck event is ignored, as are
    ''' events raised while the form is being rewritten.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)
        Dim rad As RadioButton = CType(sender, RadioButton)
        If Not rad.Checked Then Return
        If mIsScreen2Dataの処理中 Then Return

        With クライアントForm
            If sender.Equals(.radioパターン1) OrElse sender.Equals(.radioパターン2) OrElse sender.Equals(.radioパターン3) OrElse sender.Equals(.radioパターン4) OrElse sender.Equals(.radioパターン5) Then
                Dim iスケジュールデータ As c月間スケジュールA6_通所型サービス独自 = CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
                ' While the service-strength pattern equals the base pattern, it follows the newly
                ' clicked pattern. A pattern the user set differently through the dialog is kept.
                ' For example, with both at 2, clicking pattern 3 sets both to 3; with 4 and 2,
                ' clicking 3 leaves the strength pattern at 4. _sパターン is still the old value here
                ' because InvokeScreen2Data runs afterwards.
                If iスケジュールデータ._sパターン_サービス提供加算 = iスケジュールデータ._sパターン Then
                    '意図的に「サービス提供体制強化加算のパターン」をクリックして変える場合、通常の「パターン１～パターン５」クリック時に上書き（スケジュールデータ着地時の「クリックしたパターンに更新」動作）
                    Dim i_patern As Integer
                    If .radioパターン1.Checked Then
                        i_patern = 1
                    ElseIf .radioパターン2.Checked Then
                        i_patern = 2
                    ElseIf .radioパターン3.Checked Then
                        i_patern = 3
                    ElseIf .radioパターン4.Checked Then
                        i_patern = 4
                    ElseIf .radioパターン5.Checked Then
                        i_patern = 5
                    End If
                    iスケジュールデータ._sパターン_サービス提供加算 = i_patern
                End If
            End If
        End With


        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' Warns when a box is ticked against the office setting, meaning its value does not start with
    ''' "2", but only when an office is chosen. Unticking never warns. The pro-rata combos also
    ''' arrive here only to trigger recalculation.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Return
        With クライアントForm
            If sender.Equals(.chk運動器機能向上加算) Then
                If .chk運動器機能向上加算.Checked AndAlso "2" <> Mid(m運動機能_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「運動器機能向上体制(" & m運動機能_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            If sender.Equals(.chk栄養改善加算) Then
                If .chk栄養改善加算.Checked AndAlso "2" <> Mid(m栄養改善_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「栄養改善体制(" & m栄養改善_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            If sender.Equals(.chk口腔機能向上加算) Then
                If .chk口腔機能向上加算.Checked AndAlso "2" <> Mid(m口腔機能_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then

                        ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            If sender.Equals(.chk事業所評価加算) Then
                If .chk事業所評価加算.Checked AndAlso "2" <> Mid(m事業所評価_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「事業所評価加算(" & m事業所評価_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            If sender.Equals(.chk生活機能向上グループ活動加算) Then
                If .chk生活機能向上グループ活動加算.Checked AndAlso "2" <> Mid(m生活機能向上グループ活動加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then

                        ShowMsg("事業所情報の「生活機能向上グループ活動加算(" & m生活機能向上グループ活動加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End With
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' Called from the constructor before mData exists. Every handler is safe because
    ''' mIsScreen2Dataの処理中 is still True until 初期表示処理 finishes.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .radioパターン1.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン2.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン3.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン4.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン5.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio通所介護費区分_1.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio通所介護費区分_2.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_回数.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

            AddHandler .chk運動器機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk栄養改善加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk事業所評価加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .chk生活機能向上グループ活動加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            ' Clicking the service-strength label opens the pattern dialog.
            AddHandler .lblサービス提供体制強化加算.Click, AddressOf クライアントForm_パターン変更_Click
        End With
    End Sub

    ''' <summary>
    ''' The base class processes the time text first. Recalculation is skipped while the form is
    ''' being rewritten.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then Return
        InvokeScreen2Data()
    End Sub
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then Return
        InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' The clicked button's text gives the day, so "15" checks m記録_〆(15). A close-out record on
    ''' that day cancels the click. When no record array exists, every day is clickable.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
        Dim day As Integer = ToInt(sender._My文字列, False)
        If Not (m記録_〆 Is Nothing) Then
            If m記録_〆(day) IsNot Nothing Then
                MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", day, m記録_〆(day)._p記録区分.ToString), MsgBoxStyle.Exclamation)
                isCancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focused identifies the control the user just changed, and that choice wins. A selective
    ''' multi-service radio clears the three individual additions and group activity. Group activity
    ''' clears the three and resets the selective radios to なし. Any of the three clears both.
    ''' AndAlso binds tighter than OrElse, so the unparenthesized first term groups the same way as
    ''' the others.
    ''' </summary>
    Private Sub s_set選択的サービス関連()
        With クライアントForm
            If .radio選択的サービス複数実施_Ⅰ1.Checked AndAlso .radio選択的サービス複数実施_Ⅰ1.Focused _
            OrElse (.radio選択的サービス複数実施_Ⅰ2.Checked AndAlso .radio選択的サービス複数実施_Ⅰ2.Focused) _
            OrElse (.radio選択的サービス複数実施_Ⅰ3.Checked AndAlso .radio選択的サービス複数実施_Ⅰ3.Focused) _
            OrElse (.radio選択的サービス複数実施_Ⅱ.Checked AndAlso .radio選択的サービス複数実施_Ⅱ.Focused) _
            OrElse (.chk生活機能向上グループ活動加算.Checked AndAlso .chk生活機能向上グループ活動加算.Focused) Then
                .chk運動器機能向上加算.Checked = False
                .chk栄養改善加算.Checked = False
                .chk口腔機能向上加算.Checked = False
                If .chk生活機能向上グループ活動加算.Checked AndAlso .chk生活機能向上グループ活動加算.Focused Then
                    .radio選択的サービス複数実施_なし.Checked = True
                Else
                    .chk生活機能向上グループ活動加算.Checked = False
                End If

            ElseIf (.chk運動器機能向上加算.Checked AndAlso .chk運動器機能向上加算.Focused) OrElse (.chk栄養改善加算.Checked AndAlso .chk栄養改善加算.Focused) OrElse (.chk口腔機能向上加算.Checked AndAlso .chk口腔機能向上加算.Focused) Then
                .radio選択的サービス複数実施_なし.Checked = True
                .chk生活機能向上グループ活動加算.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' A disabled OK button serves as the sign that the schedule has errors, and the dialog is
    ''' refused in that case. The dialog is created before the なし check, so it is disposed on both
    ''' exit paths.
    ''' </summary>
    Private Sub クライアントForm_パターン変更_Click(sender As Object, e As EventArgs)
        If Not クライアントForm.btnOK.Enabled Then
            MsgBox("スケジュールの内容にエラーがあるためパターンの設定はできません。")
            Return
        End If
        Dim lbl As Label = CType(sender, Label)
        Dim ubt As dlg加算別パターン設定
        With CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)

            'パターンを選択してください
            ubt = New dlg加算別パターン設定(mData.スケジュールデータ, lbl.Text)
            If sender.Equals(クライアントForm.lblサービス提供体制強化加算) Then
                If cVal.Isなし(.対象_XX_サービス提供体制強化) Then
                    MsgBox(String.Format("{0}が「なし」に設定されているため{1}パターンの設定はできません。", lbl.Text, vbNewLine))
                    ubt.Dispose()
                    Return
                End If
            End If
            ' Only a confirmed dialog changes the service-strength pattern, and only then is the
            ' schedule recalculated.
            If ubt.ShowDialog(Getフォーム_クライアント()) = DialogResult.OK Then
                If sender.Equals(クライアントForm.lblサービス提供体制強化加算) Then
                    ._sパターン_サービス提供加算 = ubt.mPattern
                End If
                InvokeScreen2Data()
            End If
            ubt.Dispose()
        End With

    End Sub
    ''' <summary>
    ''' When the addition is なし, Integer.MinValue is stored as the "no pattern" marker. A marker
    ''' value or a pattern equal to the base pattern shows "基本単位に従う". Otherwise the number is shown,
    ''' so base pattern 2 with strength pattern 4 displays 4.
    ''' </summary>
    Private Sub s_setサービス提供強化加算のパターン()
        With CType(mData.スケジュールデータ, c月間スケジュールA6_通所型サービス独自)
            Dim s As String = "基本単位に従う"
            If cVal.Isなし(.対象_XX_サービス提供体制強化) Then
                ._sパターン_サービス提供加算 = Integer.MinValue
                s = "なし"
            Else
                If ._sパターン_サービス提供加算 <> Integer.MinValue Then
                    If ._sパターン_サービス提供加算 <> ._sパターン Then
                        s = ._sパターン_サービス提供加算.ToString
                    End If
                End If
            End If
            クライアントForm.lblサービス提供体制強化加算のパターン.Text = String.Format("（現在の加算のパターン：{0}）", s)
        End With
    End Sub
End Class
