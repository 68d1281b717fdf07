' Drives the popup editor for one community-based day care (地域密着型通所介護) schedule entry. The
' constructor builds the form, fills the 共生型 combo and wires handlers, then loads per-day record
' data and care levels. クライアントForm_Myプログラム開始 calls 初期表示処理, which copies the stored schedule
' strings and office defaults into the controls and then runs the first InvokeScreen2Data. After
' that, control changes route through the change handlers to InvokeScreen2Data, which writes the
' control state back into the schedule object, validates it and regenerates the schedule with its
' units. The shared flag mIsScreen2Dataの処理中 blocks recomputation until loading ends and stops
' nested runs, and office defaults captured on office selection drive the mismatch messages and
' the 療養型 enabling rules.
Imports FCLib

''' <summary>
''' Most overridden 画面_ properties below hand this form's concrete controls to the shared base
''' class, so the base logic works against this form's layout.
''' </summary>
Public Class c吹き出し_月間_78_地域密着型通所介護
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Created in the constructor and registered as Run.クライアントForm. クライアントForm_Nothing clears it,
    ''' and every method here reads controls through it, so nothing may touch the form after that
    ''' call.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_78_地域密着型通所介護

    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Declared with bound 31, giving indices 0 to 31. Only 1 to 31 are filled, indexed by day of
    ''' month, and index 0 is never read.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Per-day 提供票 flags. The constructor always redims this to 0..31, so it stays all False when
    ''' no 提供票 list is passed in.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' First day of the billing month, copied from the user info as the constructor's last step.
    ''' </summary>
    Private m対象年月1日 As Date
    ''' <summary>
    ''' Starts True so that handlers firing during construction and 初期表示処理 do nothing. 初期表示処理 lowers
    ''' it just before the first InvokeScreen2Data, and InvokeScreen2Data raises it while running so
    ''' that control changes it causes cannot re-enter it.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' The order matters: the form must exist before the combo is filled and handlers are attached.
    ''' mData must exist before any recompute, and the record arrays must be filled before 初期表示処理
    ''' reads the Disable flags.
    ''' </summary>
    Sub New(ByRef iスケジュールデータ As c月間スケジュール78_地域密着型通所介護, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, _
            ByVal i中山間地域利用者リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String), _
            ByVal is新規スケジュール As Boolean)

        ' Only the first two characters of the service kind string are given to the office list as
        ' its filter option.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_78_地域密着型通所介護

        ' Saves the current Run.クライアントForm before this form replaces it, so the previous form can
        ' be restored later.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' The combo is filled before AddHandler_Sub, so adding items and setting SelectedIndex
        ' here does not reach クライアントForm_cmb共生型_Changed.
        Me.init共生型Combobox()

        ' Handlers are attached while mIsScreen2Dataの処理中 is still True, so events raised during
        ' the rest of construction return at once.
        Me.AddHandler_Sub()
        'クライアントフォームのコントロール欄を作成
        Dim iControlList As List(Of cItemData) = CreateControlList()

        ' From here on, every read and write of the schedule goes through mData.スケジュールデータ, and
        ' InvokeScreen2Data may replace that object with a regenerated one.
        mData = New c吹き出し_データ_共通(iControlList, riyosyaInf, iスケジュールデータ)

        mIs新規スケジュール = is新規スケジュール

        'サービス提供記録時は日付はdisableにする
        c吹き出し_月間_78_地域密着型通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.intサービス種類, _
                        iスケジュールデータ.サービス開始_日時, m記録_〆, mIs記録による日付Disable, _
                         m記録_入浴介助加算, mIs記録による入浴介助加算Disable, _
                         m記録_機能訓練加算, mIs記録による機能訓練加算Disable, _
                         Me.クライアントForm.dateカレンダー)
        'チェックリスト作成　中山間地域利用者
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        'チェックリスト作成　スケジュール内全部の自社事業所
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト
        ' Always sized 0..31, even without a 提供票 list, so later code can index days 1 to 31
        ' safely.
        ReDim m提供票日付リスト(31)
        ' With a 提供票 list the calendar is locked and days 1 to 31 are copied; index 0 of the
        ' passed list is ignored, and that list must have at least 32 elements.
        If Not i提供票_日付リスト Is Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

        '要介護度のリスト
        For i As Integer = 1 To 31
            ' Per-day care level. Createサービス種類別スケジュール later picks the entry for the day of month
            ' of the service start.
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

        '請求年月の１日
        m対象年月1日 = riyosyaInf.請求年月_月初
    End Sub
    ''' <summary>初期化 共生型Combobox</summary>
    Private Sub init共生型Combobox()
        ' Items are added between BeginUpdate and EndUpdate, so the combo repaints once. Each item
        ' carries display text and a key; InvokeScreen2Data stores the key into _s共生型.
        With Me.クライアントForm.cmb共生型
            .BeginUpdate()
            ' The first item's key is the full text "1.なし", while items 2 to 5 use a bare digit as
            ' their key.
            .Items.Add(New cComboData("1.なし", "1.なし"))
            .Items.Add(New cComboData("2.指定生活介護事業所が行う場合", "2"))
            .Items.Add(New cComboData("3.指定自立訓練事業所が行う場合", "3"))
            .Items.Add(New cComboData("4.指定児童発達支援事業所が行う場合", "4"))
            .Items.Add(New cComboData("5.指定放課後等デイサービス事業所が行う場合", "5"))
            ' Starts on "1.なし". 初期表示処理 later reselects from the stored _s共生型, and the 療養型 branch
            ' of s_set療養通所事業所のための有効無効 clears the selection to -1.
            .SelectedIndex = 0
            .EndUpdate()
        End With
    End Sub


#Region "ClientFormアクセス"

    ''' <summary>
    ''' This property and those that follow expose the form's controls to the base class. Each
    ''' getter simply returns the matching control.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' This form has no start-date panel, so Nothing is returned.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' This form has no end-date panel either, so Nothing is returned.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk同一建物減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    '減算指定
    Public Overrides ReadOnly Property 画面_減算指定_なし() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_定員超過() As RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property

    'サービス提供強化加算体制
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As RadioButton
        Get
            ' The form uses generic designer names for these radios. This getter and the others
            ' below are the only place that ties each name to its meaning, so a layout change must
            ' update them together.
            Return クライアントForm.RadioButton395
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As RadioButton
        Get
            Return クライアントForm.RadioButton394
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As RadioButton
        Get
            Return クライアントForm.RadioButton393
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton91
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As RadioButton
        Get
            Return クライアントForm.RadioButton6
        End Get
    End Property

    '事業所提供地域
    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            ' The base class reaches the provider-area panel through this property; the form calls
            ' it Panel8.
            Return クライアントForm.Panel8
        End Get
    End Property
    '中山間地域利用者
    Public Overrides ReadOnly Property 画面_中山間地域利用者() As System.Windows.Forms.CheckBox
        Get
            ' The mountain-area user checkbox is the form's CheckBox4.
            Return クライアントForm.CheckBox4
        End Get
    End Property
    '介護職員処遇改善加算
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            ' The processing-improvement radios なし and Ⅰ to Ⅳ map to the form's RadioButton1 to
            ' RadioButton5, while Ⅴ uses a named control.
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property

    '特定処遇改善加算
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    ''' <summary>
    ''' Exposes the whole panel, not a single radio, so the base class can work with the group as
    ''' one control.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_なし() As RadioButton
        Get
            Return クライアントForm.radio送迎減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_送迎() As RadioButton
        Get
            Return クライアントForm.radio送迎減算_送迎
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_迎えのみ() As RadioButton
        Get
            Return Me.クライアントForm.radio送迎減算_迎えのみ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_送りのみ() As RadioButton
        Get
            Return Me.クライアントForm.radio送迎減算_送りのみ
        End Get
    End Property

    '生活相談員配置等加算
    Public Overrides ReadOnly Property 画面_生活相談員配置等加算() As CheckBox
        Get
            Return クライアントForm.chk生活相談員配置等加算
        End Get
    End Property
    '生活機能向上連携加算
    Public Overrides ReadOnly Property 画面_生活機能向上連携加算() As CheckBox
        Get
            Return クライアントForm.chk生活機能向上連携加算
        End Get
    End Property
    '栄養スクリーニング加算
    Public Overrides ReadOnly Property 画面_栄養スクリーニング加算() As CheckBox
        Get
            Return クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property
    '栄養スクリーニング前回算定年月
    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月() As Label
        Get
            Return クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Casts the schedule to this service's type. The cast fails if mData holds a schedule of any
    ''' other type.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh schedule object of the same type for the given start and end. The add-on
    ''' strings come from the current schedule data, which InvokeScreen2Data refreshes from the
    ''' controls, and the remaining add-ons come from base-class properties.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本

        Dim newScheduleData As c月間スケジュール78_地域密着型通所介護 = Nothing
        Dim iスケジュールデータ As c月間スケジュール78_地域密着型通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)
        ' The care level is taken for the start date's day of month. For example, a start on the
        ' 15th uses m要介護度リスト(15), so the 要介護 level in effect on that day is used.
        Dim mYoukaigodo As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
        newScheduleData = New c月間スケジュール78_地域密着型通所介護(ToInt(iスケジュールデータ.サービス種類), True, _
                                                      iスケジュールデータ.更新キー, jjV2, _
                                                      mData.請求_利用者情報.公費リスト, _
                                                      サービス開始日時, _
                                                      サービス終了日時, _
                                                      mYoukaigodo, _
                                                      iスケジュールデータ._s有無_日常生活上の世話, _
                                                      iスケジュールデータ._s有無_入浴介助, _
                                                      iスケジュールデータ._s有無_機能訓練, _
                                                      iスケジュールデータ._s有無_栄養マネジメント, _
                                                      iスケジュールデータ._s有無_口腔機能向上, _
                                                      iスケジュールデータ._s有無_認知症加算, _
                                                      iスケジュールデータ._s有無_中重度者ケア体制加算, _
                                                      iスケジュールデータ._s有無_個別送迎体制強化加算, _
                                                      iスケジュールデータ._s有無_入浴介助体制強化加算, _
                                                      iスケジュールデータ.対象_XX_減算指定, _
                                                      iスケジュールデータ.対象_XX_サービス提供体制強化, _
                                                      iスケジュールデータ.Is中山間地域_利用者加算, _
                                                      iスケジュールデータ.Is若年性認知症利用者受入加算, _
                                                      Me.加算_通所_送迎減算, _
                                                      Me.加算_介護職員処遇改善加算, _
                                                      Me.加算_生活相談員配置等加算, _
                                                      Me.加算_生活機能向上連携加算, Me.加算_栄養スクリーニング加算, _
                                                      iスケジュールデータ._sADL維持等加算, _
                                                      iスケジュールデータ._sADL維持等加算_摘要_ADL値, _
                                                      iスケジュールデータ._sADL維持等加算_摘要_ADL値測定日, _
                                                      iスケジュールデータ._s共生型, _
                                                      Me.加算_同一建物居住減算, _
                                                      FCLib.PropRes.Selected利用者, 加算_介護職員等特定処遇改善加算)
        ' The update key from the existing schedule is passed through, so the new object keeps
        ' that key.
        Return newScheduleData

    End Function

    ''' <summary>
    ''' Runs the base control initialisation and then either the weekly setup or, in monthly mode,
    ''' shows the calendar. 初期表示処理 comes last, so the controls are configured before values are
    ''' loaded into them.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            If Me.データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If

        End With
        初期表示処理()
    End Sub

    ''' <summary>
    ''' Drops the form reference. After this, any handler or getter that reads クライアントForm would
    ''' throw.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Returns the shared data object that holds the user info and the current schedule.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Runs the two base checks in order, and the first failure returns False before the ADL date
    ''' is copied. On success, the ADL measurement date is written into the schedule before
    ''' returning True.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        End If

        If is介護職員等特定処遇改善加算_算定要件NG() Then
            Return False
        End If

        ' The ADL date control has no change handler in AddHandler_Sub, so its value reaches the
        ' schedule only here and in InvokeScreen2Data.
        s_setADL維持等加算_測定日()

        Return True '入力エラーのときFalse、入力OKのときTrue
    End Function

    ''' <summary>
    ''' Compares the form's checked add-ons with the office settings in effect for the billing
    ''' month. It adds one message to errItems for each add-on that is checked while the office has
    ''' it as なし, and returns False if any message was added.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As System.Collections.Generic.List(Of String)) As Boolean
        ' Asserts that office data was supplied; this method has no other handling for a Nothing
        ' cache.
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        ' errItems is ByRef and is always replaced with a new empty list, so anything the caller
        ' had in it is discarded.
        errItems = New List(Of String)
        Dim ret As Boolean = True

        Dim mr As String = "減算指定"
        Dim iスケジュールデータ As c月間スケジュール78_地域密着型通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)
        Dim iサービス種類 As Integer
        Dim i西暦年月 As Integer

        With iキャッシュ_データ
            iサービス種類 = Me.mData.スケジュールデータ.intサービス種類
            ' Every lookup below is keyed by service kind and the Western year-month of the
            ' billing month, so it checks the office state in effect for that month.
            i西暦年月 = d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)
            ' For a 療養型-priority office, only the two strengthening checkboxes are checked. This
            ' matches s_set療養通所事業所のための有効無効, which leaves only those two enabled in that case.
            If .詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 Then
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk個別送迎体制強化加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg(Me.クライアントForm.chk個別送迎体制強化加算.Text, "なし"))
                        ret = False
                    End If
                End If
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk入浴介助体制強化加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg(Me.クライアントForm.chk入浴介助体制強化加算.Text, "なし"))
                        ret = False
                    End If
                End If
            Else
                ' Any of the three non-なし functional-training radios conflicts with an office
                ' value of なし.
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.radio個別機能訓練加算_Ⅰ.Checked OrElse _
                        Me.クライアントForm.radio個別機能訓練加算_Ⅱ.Checked OrElse _
                        Me.クライアントForm.radio個別機能訓練加算_ⅠとⅡ.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("個別機能訓練加算", "なし"))
                        ret = False
                    End If
                End If
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所系_入浴介助体制(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk入浴介助加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("入浴介助加算", "なし"))
                        ret = False
                    End If
                End If
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所系_栄養改善体制(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk栄養マネジメント加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("栄養改善加算", "なし"))
                        ret = False
                    End If
                End If
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所系_口腔機能改善体制(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk口腔機能向上加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("口腔機能向上加算", "なし"))
                        ret = False
                    End If
                End If
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所介護_認知症加算(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk認知症加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg(Me.クライアントForm.chk認知症加算.Text, "なし"))
                        ret = False
                    End If
                End If
                If cVal.Isなし(.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(iサービス種類, i西暦年月)) Then
                    If Me.クライアントForm.chk中重度者ケア体制加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg(Me.クライアントForm.chk中重度者ケア体制加算.Text, "なし"))
                        ret = False
                    End If
                End If
            End If
        End With

        Return ret
    End Function


    ''' <summary> サービス種類状況のメンバー変数を初期化する。 </summary>
    Sub 初期表示処理()

        ' Clears the facility label and hides the ADL fields first. The office-default step below
        ' makes the ADL fields visible again only in 実績 mode for the company's own office.
        With Me.クライアントForm
            .lbl施設等の区分.Text = ""
            .lblADL値.Visible = False
            .txtADL維持等加算_摘要.Visible = False
            .lblADL値測定日.Visible = False
            .dateADL維持等加算_ADL測定日.Visible = False
        End With

        Dim iスケジュールデータ As c月間スケジュール78_地域密着型通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)
        ' mIsScreen2Dataの処理中 is still True here, so the default-setting call stores the office
        ' defaults, the unit times and the ADL visibility, but returns before it overwrites any
        ' checkbox with office defaults. The stored schedule values loaded next therefore win.
        If "" <> iスケジュールデータ.FK_事業所 Then
            Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iスケジュールデータ.FK_事業所)
            クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            With Me.クライアントForm
                .lbl施設等の区分.Text = jjV2.詳細_78_通所介護_施設区分 '2016.3.7
            End With
        Else
            ' With no office chosen, the unit time radios are set up with MinValue times and empty
            ' start and end strings.
            c吹き出し_月間_16_通所リハ.Set単位別提供時間(Me.クライアントForm.radio単位1_提供時間, Me.クライアントForm.radio単位2_提供時間, Me.クライアントForm.radio単位3_提供時間, Date.MinValue, Date.MinValue, Date.MinValue, Date.MinValue, _
                    Date.MinValue, Date.MinValue, _
                    iスケジュールデータ.intサービス種類, "", "")
        End If
        Me.クライアントForm.cmb共生型.SelectedIndex = 0
        If iスケジュールデータ._s共生型 <> String.Empty Then
            ' Maps the stored key to a combo index. For example, "3" selects index 2, and values 1
            ' to 5 select indexes 0 to 4; any other number leaves index 0.
            Select Case ToInt(iスケジュールデータ._s共生型)
                Case 1
                    Me.クライアントForm.cmb共生型.SelectedIndex = 0
                Case 2
                    Me.クライアントForm.cmb共生型.SelectedIndex = 1
                Case 3
                    Me.クライアントForm.cmb共生型.SelectedIndex = 2
                Case 4
                    Me.クライアントForm.cmb共生型.SelectedIndex = 3
                Case 5
                    Me.クライアントForm.cmb共生型.SelectedIndex = 4
            End Select
        End If
     
        With Me.クライアントForm
            ' Stored flags begin with a digit code. For example, "2.あり" checks the box, and any
            ' other first character leaves it unchecked.
            .chk日常生活上の世話.Checked = ("2" = Mid(iスケジュールデータ._s有無_日常生活上の世話, 1, 1))
            ' なし is selected first, so a stored value outside 3 to 5 leaves なし on. For example,
            ' "4.加算Ⅱ" ends with Ⅱ selected.
            .radio個別機能訓練加算_なし.Checked = True
            .radio個別機能訓練加算_Ⅰ.Checked = ("3" = Mid(iスケジュールデータ._s有無_機能訓練, 1, 1))
            .radio個別機能訓練加算_Ⅱ.Checked = ("4" = Mid(iスケジュールデータ._s有無_機能訓練, 1, 1))
            .radio個別機能訓練加算_ⅠとⅡ.Checked = ("5" = Mid(iスケジュールデータ._s有無_機能訓練, 1, 1))
            .chk入浴介助加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_入浴介助, 1, 1))
            .chk栄養マネジメント加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_栄養マネジメント, 1, 1))
            .chk口腔機能向上加算.Checked = ("2" = Mid(iスケジュールデータ._s有無_口腔機能向上, 1, 1))

            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radioADL維持等加算_なし, .radioADL維持等加算_Ⅰ, .radioADL維持等加算_Ⅱ, iスケジュールデータ._sADL維持等加算)

            .chk認知症加算.Checked = cVal.Isあり(iスケジュールデータ._s有無_認知症加算)
            .chk中重度者ケア体制加算.Checked = cVal.Isあり(iスケジュールデータ._s有無_中重度者ケア体制加算)
            .chk個別送迎体制強化加算.Checked = cVal.Isあり(iスケジュールデータ._s有無_個別送迎体制強化加算)
            .chk入浴介助体制強化加算.Checked = cVal.Isあり(iスケジュールデータ._s有無_入浴介助体制強化加算)
            ' The ADL text and date are loaded only when the fields are visible; otherwise they
            ' are cleared, so hidden fields never carry stale values into InvokeScreen2Data.
            If Me.クライアントForm.txtADL維持等加算_摘要.Visible Then
                .txtADL維持等加算_摘要.Text = iスケジュールデータ._sADL維持等加算_摘要_ADL値
                .dateADL維持等加算_ADL測定日._My日付 = iスケジュールデータ._sADL維持等加算_摘要_ADL値測定日
                .dateADL維持等加算_ADL測定日._Myデフォルト年月 = 請求_利用者情報.請求年月_月初
            Else
                .txtADL維持等加算_摘要.Text = ""
                .dateADL維持等加算_ADL測定日._My日付 = Nothing
            End If


        End With

        ' Fills the ADL defaults from the month data; that method acts only for new monthly
        ' schedules.
        If "" <> iスケジュールデータ.FK_事業所 Then
            '月単位情報のデフォルト値を受け取る
            s_set新規吹き出し_月単位情報_デフォルト値()
        End If

        'DataがNothingならデータをセットする
        初期表示_共通(m提供票日付リスト)

        ' Recomputation is allowed from here on, and the first InvokeScreen2Data builds the
        ' schedule and units from the loaded controls.
        mIsScreen2Dataの処理中 = False
        InvokeScreen2Data()

        '入力モードの場合
        If fc.Isサービス提供モード Then
            ' In service-provision mode, a new schedule has its daily-care box rechecked against
            ' the time span and the time-extension default.
            If mIs新規スケジュール Then
                check日常生活上の世話()
            End If
        End If

        ' Runs after the first recompute. Any checkbox it unchecks now fires the live handlers,
        ' and each of those triggers another InvokeScreen2Data.
        s_set療養通所事業所のための有効無効()

        '====================================================================================
        'Disイベント起動　開始
        '==================================================================================== 
        Dim is入浴記録あり As Boolean = If(mIs記録による入浴介助加算Disable OrElse Me.m施設区分_優先療養型通所介護_デフォルト値 = True, True, False)
        ' A 療養型-priority office is treated like having a record, which locks the bath and training
        ' controls in the same way.
        Dim is機能訓練記録あり As Boolean = If(mIs記録による機能訓練加算Disable OrElse Me.m施設区分_優先療養型通所介護_デフォルト値 = True, True, False)
        Dim is〆記録あり As Boolean = If(mIs記録による日付Disable OrElse Me.m施設区分_優先療養型通所介護_デフォルト値 = True, True, False)

        '○記録によるDisable（変更不能にする）
        With Me.クライアントForm
            ' The bath add-on is editable only when no bath record blocks it and the office is not
            ' 療養型-priority.
            .chk入浴介助加算.Enabled = Not (is入浴記録あり)
            .Panel3.Enabled = Not (is機能訓練記録あり)
            ' The times and Panel7 depend only on the 〆 record, not on the 療養型 flag.
            .time開始時間.Enabled = Not (mIs記録による日付Disable)
            .time終了時間.Enabled = Not (mIs記録による日付Disable)
            .Panel7.Enabled = Not (mIs記録による日付Disable)

            ' The daily-care box is locked by a 〆 record or by 療養型 priority.
            .chk日常生活上の世話.Enabled = Not (is〆記録あり)

            '====================================================================================
            'Disイベント起動　終了
            '==================================================================================== 

            If fc.Isサービス提供モード AndAlso Me.mIs新規スケジュール Then
                ' For a new schedule in service-provision mode, the change handler is invoked by
                ' hand for whichever training radio is preset. This shows the mismatch message
                ' that the load skipped while handlers were muted.
                If Me.クライアントForm.radio個別機能訓練加算_Ⅰ.Checked Then
                    Me.クライアントForm_Value_Changed(Me.クライアントForm.radio個別機能訓練加算_Ⅰ, System.EventArgs.Empty)
                ElseIf Me.クライアントForm.radio個別機能訓練加算_Ⅱ.Checked Then
                    Me.クライアントForm_Value_Changed(Me.クライアントForm.radio個別機能訓練加算_Ⅱ, System.EventArgs.Empty)
                ElseIf Me.クライアントForm.radio個別機能訓練加算_ⅠとⅡ.Checked Then
                    Me.クライアントForm_Value_Changed(Me.クライアントForm.radio個別機能訓練加算_ⅠとⅡ, System.EventArgs.Empty)
                End If
                ' The dementia add-on always starts unchecked for a new schedule in
                ' service-provision mode.
                .chk認知症加算.Checked = False
            End If

        End With

        ' Refreshes the office list after all initial values are in place.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' The fields from here down hold office defaults captured by クライアントForm_事業所選択後のデフォルト値を設定. The
    ''' change handlers compare user choices with them and show a message when they differ.
    ''' </summary>
    Private m施設区分_優先療養型通所介護_デフォルト値 As Boolean
    Private m開始時間_デフォルト値 As Date
    Private m終了時間_デフォルト値 As Date
    '２０１５．７．１から 
    Private m単位1_提供時間_開始_デフォルト値 As Date
    Private m単位1_提供時間_終了_デフォルト値 As Date
    Private m単位2_提供時間_開始_デフォルト値 As Date
    Private m単位2_提供時間_終了_デフォルト値 As Date
    Private m単位3_提供時間_開始_デフォルト値 As Date
    Private m単位3_提供時間_終了_デフォルト値 As Date

    ''' <summary>
    ''' The daily-care logic tests only the first character of this value against "2".
    ''' </summary>
    Private m時間延長体制_デフォルト値 As String
    Private m個別機能訓練_デフォルト値 As String
    Private m入浴介助_デフォルト値 As String
    Private m栄養マネジメント_デフォルト値 As String
    Private m認知症ケア_デフォルト値 As String
    Private m口腔機能_デフォルト値 As String

    'サービス提供体制強化加算
    Private mサービス提供体制加算 As String
    Private m認知症加算_デフォルト値 As String
    Private m中重度者ケア体制加算_デフォルト値 As String
    Private m個別送迎体制強化加算_デフォルト値 As String
    Private m入浴介助体制強化加算_デフォルト値 As String
    Private m生活相談員配置等加算_デフォルト値 As String

    Private mＡＤＬ維持等加算_デフォルト値 As String

    '共生型
    Private m共生型_生活_デフォルト値 As String
    Private m共生型_自立_デフォルト値 As String
    Private m共生型_児童_デフォルト値 As String
    Private m共生型_デイ_デフォルト値 As String

    ''' <summary>
    ''' Per-day record arrays sized 0..31 by s_Check通所系_記録関連. An entry is Nothing on days without
    ''' the matching record.
    ''' </summary>
    Private m記録_〆() As cデータ_サービス開始終了記録
    Private m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' True when a 〆 record exists on a relevant day; it locks the times and Panel7 and, through
    ''' 初期表示処理, the daily-care box.
    ''' </summary>
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean

    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Private mIs記録による機能訓練加算Disable As Boolean

    Private mIs新規スケジュール As Boolean

    ''' <summary>
    ''' Copies the control state into the schedule strings, validates the result, and then either
    ''' regenerates the schedule with its units or shows the error and blanks the unit label. The
    ''' guard returns True at once if a run is already in progress or loading has not finished.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        'ここに追加のスクリーン処理を書く
        If Me.m施設区分_優先療養型通所介護_デフォルト値 = True Then
            ' A 療養型-priority office never bills the young-dementia add-on, so the box is cleared
            ' before the base recompute reads it.
            Me.画面_若年性認知症利用者受入加算.Checked = False
        End If
        MyBase.InvokeScreen2Data()

        Dim svKaisiJikan As String = ""
        Dim svSyuryoJikan As String = ""
        Dim hojyo_nichijyoUeNoSewa As String = "" '2018.7.10
        ' The variable names do not match their contents. svInyoWarianAri holds daily care,
        ' svOoria functional training, svNintiRitu bath, svNinti nutrition, svChudo oral care,
        ' svSyurui dementia, svTaikyode mid/heavy care, and the two sv提供体制強化加算 variables hold the
        ' transport and bath strengthening add-ons.
        Dim svInyoWarianAri As String = "1.なし"
        Dim svNinti As String = "1.非該当"
        Dim svNintiRitu As String = "1.なし"
        Dim svChudo As String = "1.非該当"
        Dim svOoria As String = "1.なし"
        Dim svSyurui As String = "1.なし"
        Dim svserviceCode As String = ""
        Dim svTaikyode As String = "1.なし"
        Dim sv提供体制強化加算_上 As String = "1.なし"
        Dim sv提供体制強化加算_定員超過上 As String = "1.なし"

        Dim svADL維持等加算 As String = "1.なし"
        Dim svADL維持等加算_摘要_ADL値 As String = "" '2018.2.24
        Dim svADL維持等加算_摘要_ADL値測定日 As Date = Nothing

        Dim s共生型 As String = "1.なし"

        Dim iスケジュールデータ As c月間スケジュール78_地域密着型通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)

        With Me.クライアントForm
            .btnOK.Enabled = False
            If .chk日常生活上の世話.Checked Then svInyoWarianAri = "2.あり"

            ' The radios are exclusive, so at most one of these assignments applies; with なし
            ' selected, "1.なし" stays.
            If .radio個別機能訓練加算_Ⅰ.Checked Then svOoria = "3.加算Ⅰ"
            If .radio個別機能訓練加算_Ⅱ.Checked Then svOoria = "4.加算Ⅱ"
            If .radio個別機能訓練加算_ⅠとⅡ.Checked Then svOoria = "5.加算ⅠとⅡ"
            If .chk入浴介助加算.Checked Then svNintiRitu = "2.あり"
            If .chk栄養マネジメント加算.Checked Then svNinti = "2.該当"
            If .chk口腔機能向上加算.Checked Then svChudo = "2.該当"

            ' A time that does not parse leaves its variable empty; svKaisiJikan and svSyuryoJikan
            ' are not written to the schedule below.
            If DateJpModule.IsDate(.time開始時間.Text) Then
                svKaisiJikan = Me.画面_text開始時間.Text
            End If
            If DateJpModule.IsDate(.time終了時間.Text) Then
                svSyuryoJikan = Me.画面_text終了時間.Text
            End If

            '2016.3.15
            svSyurui = cVal.FromCheckBox_あり(.chk認知症加算)
            svTaikyode = cVal.FromCheckBox_あり(.chk中重度者ケア体制加算)
            sv提供体制強化加算_上 = cVal.FromCheckBox_あり(.chk個別送迎体制強化加算)
            sv提供体制強化加算_定員超過上 = cVal.FromCheckBox_あり(.chk入浴介助体制強化加算)

            svADL維持等加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radioADL維持等加算_なし, .radioADL維持等加算_Ⅰ, .radioADL維持等加算_Ⅱ)
            If .txtADL維持等加算_摘要.Visible Then
                svADL維持等加算_摘要_ADL値 = .txtADL維持等加算_摘要.Text
            End If
            ' The date is taken only when the field is visible and not a null date; otherwise the
            ' schedule gets Nothing.
            If .dateADL維持等加算_ADL測定日.Visible AndAlso mAdo.isNullDate(.dateADL維持等加算_ADL測定日._My日付) = False Then
                svADL維持等加算_摘要_ADL値測定日 = .dateADL維持等加算_ADL測定日._My日付
            End If


            ' With no selection, as after the 療養型 branch sets index -1, the value stays "1.なし".
            If .cmb共生型.SelectedItem IsNot Nothing Then
                s共生型 = DirectCast(.cmb共生型.SelectedItem, FCLib.cComboData).内部キー
            End If


        End With

        With iスケジュールデータ
            ._s有無_日常生活上の世話 = svInyoWarianAri
            ._s有無_機能訓練 = svOoria
            ._s有無_入浴介助 = svNintiRitu
            ._s有無_栄養マネジメント = svNinti
            ._s有無_口腔機能向上 = svChudo

            ._sADL維持等加算 = svADL維持等加算
            ._sADL維持等加算_摘要_ADL値 = svADL維持等加算_摘要_ADL値  '2018.2.24
            ._sADL維持等加算_摘要_ADL値測定日 = svADL維持等加算_摘要_ADL値測定日

            ._s共生型 = s共生型

            ._s有無_認知症加算 = svSyurui
            ._s有無_中重度者ケア体制加算 = svTaikyode
            ._s有無_個別送迎体制強化加算 = sv提供体制強化加算_上
            ._s有無_入浴介助体制強化加算 = sv提供体制強化加算_定員超過上

            ' The service code is blanked here, before regeneration.
            .サービスコード = svserviceCode
        End With


        'ここに追加のエラーチェック
        Dim ErrMsg As String = ""
        If ErrMsg = "" Then
            ' The overlap check uses the service kind, office and times already on the schedule;
            ' any message it returns is prefixed and blocks regeneration.
            ErrMsg = Is通所系スケジュールの時間重複チェックOK(CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護).サービス種類, Me.mData.スケジュールデータ.FK_事業所, Me.mData.スケジュールデータ.サービス開始_日時, Me.mData.スケジュールデータ.サービス終了_日時)
            If ErrMsg <> "" Then
                ErrMsg = "スケジュール重複あり - " & ErrMsg
            End If
        End If
        If ErrMsg = "" Then
            ' When the stored ADL code is 3 or higher and the value field is visible, an empty ADL
            ' value is an error.
            If 3 <= FCLib.fc.ToInt(iスケジュールデータ._sADL維持等加算) Then
                If Me.クライアントForm.txtADL維持等加算_摘要.Visible AndAlso iスケジュールデータ._sADL維持等加算_摘要_ADL値 = "" Then
                    ErrMsg = "ADL値（摘要）を入力してください。  " & ErrMsg
                End If
            End If
        End If
        If ErrMsg = "" Then
            If Me.クライアントForm.txtADL維持等加算_摘要.Visible AndAlso Not String.IsNullOrEmpty(iスケジュールデータ._sADL維持等加算_摘要_ADL値) Then
                ' Anything above 100 is rejected. For example, "120" fails, while "100" passes.
                If 100 < ToInt(iスケジュールデータ._sADL維持等加算_摘要_ADL値) Then
                    ErrMsg = "ADL値（摘要）は最大100まで入力可能です。  " & ErrMsg

                End If
            End If
        End If

        ' On success the schedule object in mData is replaced, so references to the old object
        ' taken earlier in this method now point to a stale copy.
        If ErrMsg = "" Then
            '新しいスケジュールデータを作る
            Me.mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()
        Else
            'スケジュールデータにErrMsgを書き込む
            iスケジュールデータ.ErrMsg = ErrMsg

            With Me.クライアントForm
                .lblMsg.Text = ErrMsg
                .lbl単位数.Text = ""
                .picタイトル.Refresh()
            End With
        End If

        ' The guard is released before returning. The result is True whether or not validation
        ' failed, and errors are reported only through the label and ErrMsg.
        mIsScreen2Dataの処理中 = False

        Return True
    End Function

    ''' <summary>
    ''' Wired to CheckedChanged, so it runs both when a unit radio is checked and when it is
    ''' unchecked, and it copies that radio's default times each time. The times come from the
    ''' defaults stored when the office was selected.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(ByVal sender As Object, ByVal e As EventArgs)
        With Me.クライアントForm

            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = FCLib.fc.d日付関係.時間HM(Me.m単位1_提供時間_開始_デフォルト値)
                .time終了時間.Text = FCLib.fc.d日付関係.時間HM(Me.m単位1_提供時間_終了_デフォルト値)
            End If

            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = FCLib.fc.d日付関係.時間HM(Me.m単位2_提供時間_開始_デフォルト値)
                .time終了時間.Text = FCLib.fc.d日付関係.時間HM(Me.m単位2_提供時間_終了_デフォルト値)
            End If

            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = FCLib.fc.d日付関係.時間HM(Me.m単位3_提供時間_開始_デフォルト値)
                .time終了時間.Text = FCLib.fc.d日付関係.時間HM(Me.m単位3_提供時間_終了_デフォルト値)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Writes either the visible, non-null date from the control or Nothing into the schedule.
    ''' IsDataOK relies on this because the date control has no change handler.
    ''' </summary>
    Private Sub s_setADL維持等加算_測定日()
        Dim _ADL維持等加算_摘要_ADL値測定日 As Date = Nothing
        With Me.クライアントForm
            If .dateADL維持等加算_ADL測定日.Visible AndAlso mAdo.isNullDate(.dateADL維持等加算_ADL測定日._My日付) = False Then
                _ADL維持等加算_摘要_ADL値測定日 = .dateADL維持等加算_ADL測定日._My日付
            End If
        End With
        DirectCast(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)._sADL維持等加算_摘要_ADL値測定日 = _ADL維持等加算_摘要_ADL値測定日

    End Sub


    ''' <summary>
    ''' Records every office default needed by the change handlers and the 療養型 enabling rules, and
    ''' sets ADL visibility. Outside of loading, it also pushes the defaults onto the form. Most
    ''' lookups are keyed by service kind and the billing month's year-month.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim iスケジュールデータ As c月間スケジュール78_地域密着型通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)
        Dim iサービス種類 As Integer = iスケジュールデータ.intサービス種類
        Dim i西暦年月 As Integer = d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)

        'デフォルト値の記録
        m施設区分_優先療養型通所介護_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護
        m開始時間_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_開始時間
        m終了時間_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_終了時間
        '２０１５．７．１から 
        Me.m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_単位1_開始時間
        Me.m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_単位1_終了時間
        Me.m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_単位2_開始時間
        Me.m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_単位2_終了時間
        Me.m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_単位3_開始時間
        Me.m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_単位3_終了時間
        ' The unit radios are configured with the office's unit times and with the schedule's
        ' current start and end formatted as hour-minute.
        c吹き出し_月間_16_通所リハ.Set単位別提供時間(Me.クライアントForm.radio単位1_提供時間, Me.クライアントForm.radio単位2_提供時間, Me.クライアントForm.radio単位3_提供時間, Me.m単位1_提供時間_開始_デフォルト値, Me.m単位1_提供時間_終了_デフォルト値, Me.m単位2_提供時間_開始_デフォルト値, Me.m単位2_提供時間_終了_デフォルト値, _
         Me.m単位3_提供時間_開始_デフォルト値, Me.m単位3_提供時間_終了_デフォルト値, _
         iスケジュールデータ.intサービス種類, fc.d日付関係.時間HM(iスケジュールデータ.サービス開始_日時), fc.d日付関係.時間HM(iスケジュールデータ.サービス終了_日時))

        m時間延長体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所系_時間延長体制(iサービス種類, i西暦年月)

        Me.クライアントForm.lbl施設等の区分.Text = jjV2.詳細_78_通所介護_施設区分

        If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(ToInt(iスケジュールデータ.サービス種類)) AndAlso _
            jjV2.PK_サービス事業者 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(ToInt(iスケジュールデータ.サービス種類)) Then
            ' The base date is normally the service start. In weekly mode, or when either schedule
            ' time is null, the first day of the billing month is used instead.
            Dim d基準日 As Date = iスケジュールデータ.サービス開始_日時
            Dim is月初基準 As Boolean = False
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 OrElse _
                mAdo.isNull_YMD_WeekYMD(iスケジュールデータ.サービス開始_日時) OrElse _
                mAdo.isNull_YMD_WeekYMD(iスケジュールデータ.サービス終了_日時) Then
                is月初基準 = True
                d基準日 = Me.mData.請求_利用者情報.請求年月_月初
            End If
            If "1" <> Mid(mCashManager.GetJissekiJisyo_Inf_職員欠員(ToInt(iスケジュールデータ.サービス種類), is月初基準, d基準日), 1, 1) Then
            End If
        End If

        m個別機能訓練_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_機能訓練体制
        m入浴介助_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_入浴介助
        m認知症ケア_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_若年性認知症利用者受入加算
        m栄養マネジメント_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_栄養マネジメント体制
        m口腔機能_デフォルト値 = jjV2.詳細_78_地域密着型通所介護_口腔機能

        ' The trailing True argument is passed to each of these four lookups.
        m認知症加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所介護_認知症加算(iサービス種類, i西暦年月, True)
        m中重度者ケア体制加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(iサービス種類, i西暦年月, True)
        m個別送迎体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(iサービス種類, i西暦年月, True)
        m入浴介助体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(iサービス種類, i西暦年月, True)

        m生活相談員配置等加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_生活相談員配置等加算(iサービス種類.ToString())
        mＡＤＬ維持等加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_ＡＤＬ維持等加算(iサービス種類.ToString())

        '共生型
        m共生型_生活_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_生活介護事業所(iサービス種類.ToString())
        m共生型_自立_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_自立訓練事業所(iサービス種類.ToString())
        m共生型_児童_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_児童発達支援事業所(iサービス種類.ToString())
        m共生型_デイ_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_放課後等デイサービス事業所(iサービス種類.ToString())

        ' For a 療養型-priority office, every default except the two strengthening add-ons is forced
        ' to なし. Other offices get those two forced to なし instead, which mirrors which controls
        ' s_set療養通所事業所のための有効無効 enables.
        If m施設区分_優先療養型通所介護_デフォルト値 = True Then
            '優先→療養型通所介護
            m個別機能訓練_デフォルト値 = "1.なし"
            m入浴介助_デフォルト値 = "1.なし"
            m認知症ケア_デフォルト値 = "1.なし"
            m栄養マネジメント_デフォルト値 = "1.なし"
            m口腔機能_デフォルト値 = "1.なし"

            m認知症加算_デフォルト値 = "1.なし"
            m中重度者ケア体制加算_デフォルト値 = "1.なし"

            m生活相談員配置等加算_デフォルト値 = "1.なし"
            mＡＤＬ維持等加算_デフォルト値 = "1.なし"

            m共生型_デイ_デフォルト値 = "1.なし"
            m共生型_自立_デフォルト値 = "1.なし"
            m共生型_児童_デフォルト値 = "1.なし"
            m共生型_デイ_デフォルト値 = "1.なし"
        Else
            m個別送迎体制強化加算_デフォルト値 = "1.なし"
            m入浴介助体制強化加算_デフォルト値 = "1.なし"

        End If
        '自社請求か?
        Dim iIs自社Jigyosyo As Boolean = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(iスケジュールデータ.intサービス種類, jjV2.PK_サービス事業者)

        ' The ADL value and date are shown only in 実績 mode for the company's own office. Otherwise
        ' they are hidden and the text is cleared, so InvokeScreen2Data stores nothing for them.
        If _Is実績 AndAlso iIs自社Jigyosyo Then
            Me.クライアントForm.lblADL値.Visible = True
            Me.クライアントForm.txtADL維持等加算_摘要.Visible = True
            Me.クライアントForm.lblADL値測定日.Visible = True
            Me.クライアントForm.dateADL維持等加算_ADL測定日.Visible = True
        Else
            Me.クライアントForm.lblADL値.Visible = False
            Me.クライアントForm.txtADL維持等加算_摘要.Visible = False
            Me.クライアントForm.txtADL維持等加算_摘要.Text = ""
            Me.クライアントForm.lblADL値測定日.Visible = False
            Me.クライアントForm.dateADL維持等加算_ADL測定日.Visible = False
        End If

        ' During loading, the method stops here, so stored schedule values are not replaced by
        ' office defaults. Only a later office change made by the user reaches the code below.
        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        ' Month data, the 療養型 enabling and the daily-care check run in this order, so the check
        ' sees the final enabled state.
        s_set新規吹き出し_月単位情報_デフォルト値()

        s_set療養通所事業所のための有効無効()

        'チェックも初期設定
        check日常生活上の世話()

        '====================================================================================
        '１．個別機能訓練管理
        '==================================================================================== 
        Dim iva As Integer = ToInt(m個別機能訓練_デフォルト値)

        If 3 <= iva Then
            If fc.Isサービス提供モード OrElse iIs自社Jigyosyo Then
                iva = ToInt(mCashManager.m初期値情報.val対象_通所_78_個別機能訓練加算)
            End If
        End If

        '==========================================================================================
        '初期値が、日常生活上の世話、機能訓練加算を対象としている場合は、その状態を引き継ぐ
        '==========================================================================================

        Dim bln初期値入浴介助加算対象 As Boolean = (2 = ToInt(m入浴介助_デフォルト値))
        If bln初期値入浴介助加算対象 = True Then
            If fc.Isサービス提供モード OrElse iIs自社Jigyosyo Then
                bln初期値入浴介助加算対象 = (2 = ToInt(mCashManager.m初期値情報.val対象_通所_78_入浴介助加算))
            End If
        End If

        Dim bln初期値栄養マネジメント対象 As Boolean = (2 = ToInt(m栄養マネジメント_デフォルト値))
        If bln初期値栄養マネジメント対象 = True Then
            If fc.Isサービス提供モード OrElse iIs自社Jigyosyo Then
                bln初期値栄養マネジメント対象 = (2 = ToInt(mCashManager.m初期値情報.val対象_通所_78_栄養改善加算))
            End If
        End If

        Dim bln初期値口腔機能向上対象 As Boolean = (2 = ToInt(m口腔機能_デフォルト値))
        If bln初期値口腔機能向上対象 = True Then
            If fc.Isサービス提供モード OrElse iIs自社Jigyosyo Then
                bln初期値口腔機能向上対象 = (2 = ToInt(mCashManager.m初期値情報.val対象_通所_78_口腔機能向上))
            End If
        End If

        '2018.12.1
        Dim bln初期値若年性認知症利用者対象 As Boolean = (2 = ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(iスケジュールデータ.intサービス種類, 0, True)))
        If bln初期値若年性認知症利用者対象 = True Then
            If fc.Isサービス提供モード OrElse iIs自社Jigyosyo Then
                bln初期値若年性認知症利用者対象 = mCashManager.m初期値情報.val対象_通所_78_若年性認知症利用者受入加算
            Else
                bln初期値若年性認知症利用者対象 = False
            End If
        End If
        '=================================================================================================================
        With Me.クライアントForm
            .radio個別機能訓練加算_なし.Checked = True
            ' iva of 3, 4 or 5 picks Ⅰ, Ⅱ or ⅠとⅡ; any other value leaves なし checked.
            If 2 <= iva Then
                .radio個別機能訓練加算_Ⅰ.Checked = (3 = iva)
                .radio個別機能訓練加算_Ⅱ.Checked = (4 = iva)
                .radio個別機能訓練加算_ⅠとⅡ.Checked = (5 = iva)
            End If

            .chk入浴介助加算.Checked = bln初期値入浴介助加算対象
            .chk若年性認知症ケア加算.Checked = bln初期値若年性認知症利用者対象

            .chk栄養マネジメント加算.Checked = bln初期値栄養マネジメント対象
            .chk口腔機能向上加算.Checked = bln初期値口腔機能向上対象

            ' The default times are applied only when they are not null dates. Changing the text
            ' fires the time handler, which recomputes unless loading is in progress.
            If (mAdo.isNullDate(m開始時間_デフォルト値) = False) Then .time開始時間.Text = fc.d日付関係.時間HM(m開始時間_デフォルト値)
            If (mAdo.isNullDate(m終了時間_デフォルト値) = False) Then .time終了時間.Text = fc.d日付関係.時間HM(m終了時間_デフォルト値)


            ' These three add-ons and the 生活相談員 add-on follow the office defaults directly, with
            ' no initial-value override.
            .chk中重度者ケア体制加算.Checked = cVal.Isあり(m中重度者ケア体制加算_デフォルト値)
            .chk個別送迎体制強化加算.Checked = cVal.Isあり(m個別送迎体制強化加算_デフォルト値)
            .chk入浴介助体制強化加算.Checked = cVal.Isあり(m入浴介助体制強化加算_デフォルト値)

            '2018.12.28 生活相談員配置等加算_デフォルト値を追加
            .chk生活相談員配置等加算.Checked = cVal.Isあり(m生活相談員配置等加算_デフォルト値)

        End With

    End Sub

    ''' <summary>
    ''' For a 療養型-priority office, most add-ons are disabled and cleared, and only the two
    ''' strengthening checkboxes stay enabled. Otherwise the reverse applies, although those two
    ''' checkboxes are disabled without being cleared.
    ''' </summary>
    Private Sub s_set療養通所事業所のための有効無効()

        If m施設区分_優先療養型通所介護_デフォルト値 = True Then
            '優先→療養型通所介護
            Me.クライアントForm.chk日常生活上の世話.Enabled = False
            Me.クライアントForm.chk日常生活上の世話.Checked = False

            Me.クライアントForm.chk入浴介助加算.Enabled = False
            Me.クライアントForm.chk入浴介助加算.Checked = False

            Me.クライアントForm.radio個別機能訓練加算_なし.Enabled = False
            Me.クライアントForm.radio個別機能訓練加算_なし.Checked = True

            Me.クライアントForm.radio個別機能訓練加算_Ⅰ.Enabled = False
            Me.クライアントForm.radio個別機能訓練加算_Ⅱ.Enabled = False
            Me.クライアントForm.radio個別機能訓練加算_ⅠとⅡ.Enabled = False

            Me.クライアントForm.chk若年性認知症ケア加算.Enabled = False
            Me.クライアントForm.chk若年性認知症ケア加算.Checked = False

            Me.クライアントForm.chk栄養マネジメント加算.Enabled = False
            Me.クライアントForm.chk栄養マネジメント加算.Checked = False

            Me.クライアントForm.chk口腔機能向上加算.Enabled = False
            Me.クライアントForm.chk口腔機能向上加算.Checked = False

            Me.クライアントForm.chk認知症加算.Enabled = False
            Me.クライアントForm.chk認知症加算.Checked = False

            ' Disabled but not unchecked, so a value loaded earlier stays in effect.
            Me.クライアントForm.chk中重度者ケア体制加算.Enabled = False

            Me.クライアントForm.chk生活相談員配置等加算.Enabled = False
            Me.クライアントForm.chk生活相談員配置等加算.Checked = False

            Me.クライアントForm.chk生活機能向上連携加算.Enabled = False
            Me.クライアントForm.chk生活機能向上連携加算.Checked = False

            Me.クライアントForm.pnlADL維持等加算.Enabled = False
            Me.クライアントForm.radioADL維持等加算_なし.Checked = True

            Me.クライアントForm.cmb共生型.Enabled = False
            ' Index -1 means no selection, which InvokeScreen2Data stores as "1.なし".
            Me.クライアントForm.cmb共生型.SelectedIndex = -1

            '提供体制強化加算は
            Me.クライアントForm.chk個別送迎体制強化加算.Enabled = True
            Me.クライアントForm.chk入浴介助体制強化加算.Enabled = True

        Else
            Me.クライアントForm.chk日常生活上の世話.Enabled = True
            Me.クライアントForm.chk入浴介助加算.Enabled = True
            '２．個別機能訓練管理
            Me.クライアントForm.radio個別機能訓練加算_なし.Enabled = True
            Me.クライアントForm.radio個別機能訓練加算_Ⅰ.Enabled = True
            Me.クライアントForm.radio個別機能訓練加算_Ⅱ.Enabled = True
            Me.クライアントForm.radio個別機能訓練加算_ⅠとⅡ.Enabled = True
            '３．認知症ケア加算 
            Me.クライアントForm.chk若年性認知症ケア加算.Enabled = True
            '４．栄養マネジメント加算 
            Me.クライアントForm.chk栄養マネジメント加算.Enabled = True
            '５．口腔機能向上加算 
            Me.クライアントForm.chk口腔機能向上加算.Enabled = True

            Me.クライアントForm.chk認知症加算.Enabled = True
            Me.クライアントForm.chk中重度者ケア体制加算.Enabled = True

            Me.クライアントForm.chk生活相談員配置等加算.Enabled = True
            Me.クライアントForm.chk生活機能向上連携加算.Enabled = True
            Me.クライアントForm.pnlADL維持等加算.Enabled = True
            Me.クライアントForm.cmb共生型.Enabled = True
            Me.クライアントForm.chk個別送迎体制強化加算.Enabled = False
            Me.クライアントForm.chk入浴介助体制強化加算.Enabled = False
        End If
    End Sub
    


    ''' <summary>月単位情報からADL維持等加算の初期値をセットする</summary>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
        '月単位情報はあっても無くても

        Dim iスケジュールデータ As c月間スケジュール78_地域密着型通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール78_地域密着型通所介護)


        ' Acts only for a new schedule in monthly mode.
        If Me.mIs新規スケジュール AndAlso データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
            With Me.クライアントForm
                Dim 月単位 As List(Of c月間DB_データ) = Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
                For Each d As c月間DB_データ In 月単位

                    If d.Intサービス種類 = iスケジュールデータ.intサービス種類 AndAlso d.FK_サービス事業所 = iスケジュールデータ.FK_事業所 Then
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radioADL維持等加算_なし, .radioADL維持等加算_Ⅰ, .radioADL維持等加算_Ⅱ, d.対象_78_ADL維持等加算)
                        ' The value and date are written only into visible fields, which matches
                        ' how InvokeScreen2Data reads them back.
                        If .txtADL維持等加算_摘要.Visible Then .txtADL維持等加算_摘要.Text = d.対象_XX_ADL値 '2018.3.1

                        If .dateADL維持等加算_ADL測定日.Visible Then .dateADL維持等加算_ADL測定日._My日付 = d.対象_XX_ADL値_測定日

                        ' Only the first matching record is used.
                        Exit For
                    End If

                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' Sets the daily-care box from the service span. It is checked when the time-extension default
    ''' starts with "2" and the span is at least 540 minutes, and unchecked in every other case.
    ''' Unparseable times leave the box alone.
    ''' </summary>
    Private Sub check日常生活上の世話()

        Dim flg日常生活上の世話 As Boolean
        Dim span As Long
        Dim stSt As Date
        Dim stEd As Date

        With Me.クライアントForm
            If DateJpModule.IsDate(.time開始時間.Text) = False OrElse _
                DateJpModule.IsDate(.time終了時間.Text) = False Then Exit Sub    '2010.10.12

            flg日常生活上の世話 = False

            ' Both times are placed on the same fixed date, so only the clock times matter. For
            ' example, 22:00 to 07:00 gives an end before the start, so a day is added and the
            ' span becomes 540 minutes.
            stSt = DateJp.CDate("2000/1/1 " & .time開始時間.Text)
            stEd = DateJp.CDate("2000/1/1 " & .time終了時間.Text)

            If stEd < stSt Then
                stEd = DateAdd(DateInterval.Day, 1, stEd)
            End If

            span = DateDiff(DateInterval.Minute, stSt, stEd)

            ' When the service kind is not measured inclusively, one minute is taken off. For
            ' example, 9:00 to 18:00 gives 540 minutes, drops to 539, and then falls below the
            ' threshold.
            If Ver4対応_サービスコード.Isサービス提供時間_以上(CType(Me.mData.スケジュールデータ, c請求_基本).intサービス種類.ToString) = False Then
                span = span - 1
            End If


            If "2" = Mid(m時間延長体制_デフォルト値, 1, 1) Then
                If 540 <= span Then
                    If Me.クライアントForm.chk日常生活上の世話.Checked = False Then
                        Me.クライアントForm.chk日常生活上の世話.Checked = True
                    End If

                    flg日常生活上の世話 = True
                End If
            End If

            ' Clears the box if it is checked but the span rule did not set the flag; this also
            ' applies when the extension default is not "2".
            If Me.クライアントForm.chk日常生活上の世話.Checked = True AndAlso flg日常生活上の世話 = False Then
                Me.クライアントForm.chk日常生活上の世話.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows a message when a checked add-on differs from the office default, but keeps the user's
    ''' choice, then recomputes and refreshes the office list. It does nothing while loading or
    ''' while a recompute is running.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        '--------------------------------------------------------------------------------
        '単位数計算に関係ないところのイベント
        '--------------------------------------------------------------------------------
        With Me.クライアントForm
            If sender.Equals(.chk日常生活上の世話) Then
                If .chk日常生活上の世話.Checked Then
                    ' When the box is checked by hand and the time-extension default does not
                    ' start with "2", a message is shown only if the span is 540 minutes or more.
                    If "2" <> Mid(m時間延長体制_デフォルト値, 1, 1) Then
                        If DateJpModule.IsDate("2000/1/1 " & Me.画面_text開始時間.Text) AndAlso _
                            DateJpModule.IsDate("2000/1/1 " & Me.画面_text終了時間.Text) Then    '2010.10.12

                            'ここで時間の間隔が540分以上か判定する

                            Dim ss As Date = DateJp.CDate("2000/1/1 " & Me.画面_text開始時間.Text)
                            Dim ee As Date = DateJp.CDate("2000/1/1 " & Me.画面_text終了時間.Text)

                            If ee < ss Then
                                ee = DateAdd(DateInterval.Day, 1, ee)
                            End If

                            ' Here the span comes from Get時間分数_未満か以上 rather than from the
                            ' one-minute adjustment used in check日常生活上の世話.
                            Dim span As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(CType(Me.mData.スケジュールデータ, c請求_基本).intサービス種類, ss, ee)

                            If 540 <= span Then
                                MsgBox("事業所情報の時間延長体制(" & m時間延長体制_デフォルト値 & ")で「延長」が指定されました。")
                            End If
                        End If

                    End If
                End If




            ElseIf sender.Equals(.radio個別機能訓練加算_Ⅰ) AndAlso .radio個別機能訓練加算_Ⅰ.Checked OrElse _
                        sender.Equals(.radio個別機能訓練加算_Ⅱ) AndAlso .radio個別機能訓練加算_Ⅱ.Checked OrElse _
                        sender.Equals(.radio個別機能訓練加算_ⅠとⅡ) AndAlso .radio個別機能訓練加算_ⅠとⅡ.Checked Then
                ' AndAlso binds tighter than OrElse, so each clause pairs a default code with its
                ' radio. For example, a default of "3" with Ⅱ checked matches the second clause.
                If "3" <> Mid(m個別機能訓練_デフォルト値, 1, 1) AndAlso .radio個別機能訓練加算_Ⅰ.Checked OrElse _
                    "4" <> Mid(m個別機能訓練_デフォルト値, 1, 1) AndAlso .radio個別機能訓練加算_Ⅱ.Checked OrElse _
                    "5" <> Mid(m個別機能訓練_デフォルト値, 1, 1) AndAlso .radio個別機能訓練加算_ⅠとⅡ.Checked Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        ' An office default starting with "5" suppresses the message for any of
                        ' the three radios.
                        If "5" = Mid(m個別機能訓練_デフォルト値, 1, 1) Then
                        Else
                            Me.ShowMsg("事業所情報の「個別機能訓練体制(" & m個別機能訓練_デフォルト値 & ")」と異なる値を設定しました。")
                        End If
                    End If
                End If

            ElseIf sender.Equals(.chk入浴介助加算) Then
                ' The message appears only when the box is checked, the default is not code 2, and
                ' an office is set on the schedule.
                If .chk入浴介助加算.Checked AndAlso "2" <> Mid(m入浴介助_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「入浴介助体制(" & m入浴介助_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
                '4.栄養マネジメント加算
            ElseIf sender.Equals(.chk栄養マネジメント加算) Then
                If .chk栄養マネジメント加算.Checked AndAlso "2" <> Mid(m栄養マネジメント_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「栄養改善体制(" & m栄養マネジメント_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
                '5.口腔機能向上加算
            ElseIf sender.Equals(.chk口腔機能向上加算) Then
                If .chk口腔機能向上加算.Checked AndAlso "2" <> Mid(m口腔機能_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            ElseIf sender.Equals(.chk認知症加算) Then
                If .chk認知症加算.Checked AndAlso "2" <> Mid(m認知症加算_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「" & .chk認知症加算.Text & "(" & m認知症加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            ElseIf sender.Equals(.chk中重度者ケア体制加算) Then
                If .chk中重度者ケア体制加算.Checked AndAlso "2" <> Mid(m中重度者ケア体制加算_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「" & .chk中重度者ケア体制加算.Text & "(" & m中重度者ケア体制加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            ElseIf sender.Equals(.chk個別送迎体制強化加算) Then
                If .chk個別送迎体制強化加算.Checked AndAlso "2" <> Mid(m個別送迎体制強化加算_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「" & .chk個別送迎体制強化加算.Text & "(" & m個別送迎体制強化加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            ElseIf sender.Equals(.chk入浴介助体制強化加算) Then
                If .chk入浴介助体制強化加算.Checked AndAlso "2" <> Mid(m入浴介助体制強化加算_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「" & .chk入浴介助体制強化加算.Text & "(" & m入浴介助体制強化加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            ElseIf sender.Equals(.radioADL維持等加算_Ⅰ) AndAlso .radioADL維持等加算_Ⅰ.Checked OrElse _
            sender.Equals(.radioADL維持等加算_Ⅱ) AndAlso .radioADL維持等加算_Ⅱ.Checked Then

                ' For ADL, the message fires when the default starts with "1", rather than when it
                ' differs from "2" as for the other add-ons.
                If "1" = Mid(mＡＤＬ維持等加算_デフォルト値, 1, 1) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「ＡＤＬ維持等加算(" & mＡＤＬ維持等加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If

            ElseIf sender.Equals(.cmb共生型) Then
                Dim num As String
                num = .cmb共生型.SelectedItem.ToString

                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    If "2" <> Mid(m共生型_生活_デフォルト値, 1, 1) Then
                        If 0 < InStr(num, "生活介護事業所") Then
                            Me.ShowMsg("事業所情報の「共生型サービスの提供（生活介護事業所）(" & m共生型_生活_デフォルト値 & ")」と異なる値を設定しました。")
                        End If
                    End If
                    If "2" <> Mid(m共生型_自立_デフォルト値, 1, 1) Then
                        If 0 < InStr(num, "自立訓練事業所") Then
                            Me.ShowMsg("事業所情報の「共生型サービスの提供（自立訓練事業所）(" & m共生型_自立_デフォルト値 & ")」と異なる値を設定しました。")
                        End If
                    End If
                    If "2" <> Mid(m共生型_児童_デフォルト値, 1, 1) Then
                        If 0 < InStr(num, "児童発達支援事業所") Then
                            Me.ShowMsg("事業所情報の「共生型サービスの提供（児童発達支援事業所）(" & m共生型_児童_デフォルト値 & ")」と異なる値を設定しました。")
                        End If
                    End If
                    If "2" <> Mid(m共生型_デイ_デフォルト値, 1, 1) Then
                        If 0 < InStr(num, "放課後等デイサービス事業所") Then
                            Me.ShowMsg("事業所情報の「共生型サービスの提供（放課後等デイサービス事業所）(" & m共生型_デイ_デフォルト値 & ")」と異なる値を設定しました。")
                        End If
                    End If
                End If

            End If


        End With

        '----------------------------------------------------------------------------
        ' ここまで
        '----------------------------------------------------------------------------
        InvokeScreen2Data()
        ' The office list is refreshed after the recompute.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' CheckBox and RadioButton raise CheckedChanged on both check and uncheck. Switching a radio
    ''' group therefore raises two events, and each one recomputes once the guard is down.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With Me.クライアントForm
            AddHandler .chk日常生活上の世話.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .radio個別機能訓練加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio個別機能訓練加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio個別機能訓練加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio個別機能訓練加算_ⅠとⅡ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk入浴介助加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk栄養マネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            'ＡＤＬ維持等加算
            AddHandler .radioADL維持等加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radioADL維持等加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radioADL維持等加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            ' Text edits in the ADL value recompute immediately, while KeyPress limits typed keys
            ' to digits and backspace.
            AddHandler .txtADL維持等加算_摘要.TextChanged, AddressOf クライアントForm_txtADL維持等加算_摘要_Changed
            AddHandler .txtADL維持等加算_摘要.KeyPress, AddressOf クライアントForm_txtADL維持等加算_摘要_KeyPress

            '新要件
            AddHandler .radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click


            ' These four checkboxes use the same handler as the other add-ons, so each gets its
            ' own mismatch message and a recompute.
            AddHandler .chk認知症加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk中重度者ケア体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk個別送迎体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk入浴介助体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            '共生型
            AddHandler .cmb共生型.SelectedIndexChanged, AddressOf クライアントForm_cmb共生型_Changed

        End With
    End Sub
    ''' <summary>
    ''' XX_時間_TextChangedイベント発生時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        ' The base handler runs first. After the recompute, the daily-care check may toggle the
        ' box, which fires クライアントForm_Value_Changed and triggers one more recompute.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If Me.mIsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()
        Me.check日常生活上の世話()
    End Sub
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        ' The base class handles the click first; this form then recomputes unless loading is in
        ' progress.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If Me.mIsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' Cancels a day click blocked by a 〆 record. If the button reports itself as selected and the
    ''' record is 終了, the click is cancelled. If it does not report itself as selected, any record
    ''' kind other than 終了 cancels the click.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
        Dim day As Integer = ToInt(sender._My文字列)


        ' The day comes from the button text and indexes the 0..31 array; days with no 〆 record
        ' are never blocked.
        If Me.m記録_〆 IsNot Nothing AndAlso Me.m記録_〆(day) IsNot Nothing Then
            If sender._MyIs選択状態 Then
                '選択できない状態（予定一部反映）
                If Me.m記録_〆(day)._p記録区分 = en.サービス開始終了記録.終了 Then
                    MsgBox(day & "日は「〆(" & Me.m記録_〆(day)._p記録区分.ToString & ")」記録があるのでクリックできません。" _
                           , MsgBoxStyle.Exclamation)
                    isCancel = True
                End If
            Else
                '解除できない状態
                If Me.m記録_〆(day)._p記録区分 <> en.サービス開始終了記録.終了 Then
                    MsgBox(day & "日は「〆(" & Me.m記録_〆(day)._p記録区分.ToString & ")」記録があるのでクリックできません。" _
                           , MsgBoxStyle.Exclamation)
                    isCancel = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows a message when the chosen 共生型 item's office default has code 1. For example, choosing
    ''' index 2 (自立訓練) while m共生型_自立_デフォルト値 is "1" shows the message when an office is set; the
    ''' method then recomputes.
    ''' </summary>
    Private Sub クライアントForm_cmb共生型_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub

        With Me.クライアントForm.cmb共生型
            If .SelectedIndex = 1 AndAlso ToInt(m共生型_生活_デフォルト値) = 1 Then
                If Me.mData.スケジュールデータ.FK_事業所 <> String.Empty Then
                    Me.ShowMsg("事業所情報の「共生型サービスの提供（生活介護事業所）(" & m共生型_生活_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If
            If .SelectedIndex = 2 AndAlso ToInt(m共生型_自立_デフォルト値) = 1 Then
                If Me.mData.スケジュールデータ.FK_事業所 <> String.Empty Then
                    Me.ShowMsg("事業所情報の「共生型サービスの提供（自立訓練事業所）(" & m共生型_自立_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If
            If .SelectedIndex = 3 AndAlso ToInt(m共生型_児童_デフォルト値) = 1 Then
                If Me.mData.スケジュールデータ.FK_事業所 <> String.Empty Then
                    Me.ShowMsg("事業所情報の「共生型サービスの提供（児童発達支援事業所）(" & m共生型_児童_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If
            If .SelectedIndex = 4 AndAlso ToInt(m共生型_デイ_デフォルト値) = 1 Then
                If Me.mData.スケジュールデータ.FK_事業所 <> String.Empty Then
                    Me.ShowMsg("事業所情報の「共生型サービスの提供（放課後等デイサービス事業所）(" & m共生型_デイ_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If
        End With
        Me.InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Recomputes on every edit of the ADL value, so the 100 cap and the empty-value check in
    ''' InvokeScreen2Data apply at once.
    ''' </summary>
    Private Sub クライアントForm_txtADL維持等加算_摘要_Changed(sender As Object, e As EventArgs)
        If Me.mIsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Any key outside 0 to 9 is swallowed unless it is backspace.
    ''' </summary>
    Private Sub クライアントForm_txtADL維持等加算_摘要_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            If e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects per-day 〆, bath and training records for the billing month and sets the ByRef
    ''' Disable flags, which only ever change to True here. It then shows one combined information
    ''' message. In 予定 mode it returns with empty arrays.
    ''' </summary>
    Public Shared Sub s_Check通所系_記録関連(ByVal i請求_利用者情報 As c請求_利用者情報, _
                                       ByVal i提供票_日付リスト() As Boolean, _
                                       ByVal iサービス種類 As Integer, _
                                       ByVal iサービス開始日時 As Date, _
                                       ByRef o記録_〆() As cデータ_サービス開始終了記録, _
                                       ByRef oIs記録による日付Disable As Boolean, _
                                       ByRef o記録_入浴介助加算() As cデータ_入浴記録, _
                                       ByRef oIs記録による入浴介助加算Disable As Boolean, _
                                       ByRef o記録_機能訓練加算() As cデータ_機能訓練記録01_基本, _
                                       ByRef oIs記録による機能訓練加算Disable As Boolean, _
                                       ByVal i画面Ctl_カレンダー As MyCalendar)
        ' All three arrays get bound 31, giving index 0 to 31 per day, and are sized before the 予定
        ' exit, so callers always get non-Nothing arrays.
        ReDim o記録_〆(31)
        ReDim o記録_入浴介助加算(UBound(o記録_〆))
        ReDim o記録_機能訓練加算(UBound(o記録_〆))

        '記録から処理する
        If c吹き出し_画面_共通._Is予定 Then Exit Sub

        Dim lastDateNyuyoku As Integer = 0
        Dim lastDateKinou As Integer = 0

        Dim lastDateKabut As Integer = 0
        ' The loop runs to the last day of the billing month, for example 30 for a 30-day month,
        ' and looks up records only on days that have a 〆 record.
        For i As Integer = 1 To fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末)
            ' For such a day the 終了 record is stored, or else a stop or cancel record. Bath and
            ' training records are looked up only on these days.
            If i請求_利用者情報.f_Findサービス〆記録(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i)) IsNot Nothing Then
                lastDateKabut = i
                '〆を取得
                o記録_〆(i) = i請求_利用者情報.f_Findサービス終了記録(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i))
                If o記録_〆(i) Is Nothing Then
                    o記録_〆(i) = i請求_利用者情報.f_Findサービス中止かキャンセル記録(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i))
                End If

                '入浴介助
                o記録_入浴介助加算(i) = i請求_利用者情報.f_Find入浴介助記録(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i), True)
                lastDateNyuyoku = i

                '機能訓練
                o記録_機能訓練加算(i) = i請求_利用者情報.f_Find機能訓練記録(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i))
                lastDateKinou = i

            End If

        Next

        Dim sts As String = ""
        ' With a 提供票, any 提供票 day that has a record sets the matching flag. The last such day is
        ' kept for the message date.
        If Not i提供票_日付リスト Is Nothing Then
            For i As Integer = 1 To 31
                If i提供票_日付リスト(i) Then
                    '提供票がダウンロードしてある場合、提供票の日付をdate変更不能とする


                    If o記録_〆(i) IsNot Nothing Then
                        oIs記録による日付Disable = True
                        lastDateKabut = i
                        sts = o記録_〆(i)._p記録区分.ToString  'sts = 〆記録区分名
                    End If
                    If o記録_入浴介助加算(i) IsNot Nothing Then
                        oIs記録による入浴介助加算Disable = True
                        lastDateNyuyoku = i
                    End If
                    If o記録_機能訓練加算(i) IsNot Nothing Then
                        oIs記録による機能訓練加算Disable = True
                        lastDateKinou = i
                    End If

                End If
            Next

        Else
            ' Without a 提供票, only the schedule's start day is checked; a null start sets no flag.
            If mAdo.isNull_YMD_WeekYMD(iサービス開始日時) Then
            Else
                Dim day As Integer = d日付関係.日付D_Int(iサービス開始日時)
                If o記録_〆(day) IsNot Nothing Then
                    oIs記録による日付Disable = True
                    lastDateKabut = day
                    sts = o記録_〆(day)._p記録区分.ToString  'sts = 〆記録区分名
                End If
                If o記録_入浴介助加算(day) IsNot Nothing Then
                    oIs記録による入浴介助加算Disable = True
                    lastDateNyuyoku = day
                End If
                If o記録_機能訓練加算(day) IsNot Nothing Then
                    oIs記録による機能訓練加算Disable = True
                    lastDateKinou = day
                End If

            End If
        End If

        Dim addmsg As String = ""

        ' The message names the 〆 record kind and the Japanese-era date of the last blocking day.
        If oIs記録による日付Disable Then
            addmsg &= String.Format("・「〆({0})」の記録が存在するので登録・削除・時間の変更" & vbCr & _
                                    "ができません。 ({1})", sts, d日付関係.和暦MD(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, lastDateKabut)))
        End If

        '2018.10.1時点で無条件入浴介助加算表示
        If 65 = iサービス種類 OrElse 66 = iサービス種類 OrElse 99 = iサービス種類 Then
        Else
            ' For service kinds 65, 66 and 99 the bath and training lines are left out of the
            ' message, although their flags are still set.
            If oIs記録による入浴介助加算Disable Then
                ' Blank lines separate the sections when more than one applies.
                If addmsg <> "" Then addmsg &= vbCr & vbCr
                addmsg &= String.Format("・「入浴」の記録が存在するので「入浴介助加算」を変更" & vbCr & _
                                        "できません。 ({0})", d日付関係.和暦MD(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, lastDateNyuyoku)))
            End If

            If oIs記録による機能訓練加算Disable Then
                If addmsg <> "" Then addmsg &= vbCr & vbCr
                addmsg &= String.Format("・「機能訓練」の記録が存在するので「機能訓練加算」を変更" & vbCr & _
                                        "できません。 ({0})", d日付関係.和暦MD(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, lastDateKinou)))
            End If
        End If


        '2017.2.1
        If addmsg <> "" Then

            ' Shown once, with all applicable reasons, before the form is displayed.
            MsgBox(addmsg, MsgBoxStyle.Information)
        End If
    End Sub

End Class
